using System;
using System.Collections.Generic;

using System.Data.SqlServerCe;


using Newtonsoft.Json;

using System.Net;
using static FIMAN.Farben;
using System.Windows.Forms;
using System.Security;
using static FIMAN.ENUMs;
using Controls = System.Windows.Forms.Control.ControlCollection;
using System.Dynamic;
using System.Net.Http.Headers;
using System.Net.Http;
using System.Net.NetworkInformation;
using System.ComponentModel.Design;
using Microsoft.Win32;
using System.Security.Principal;
using System.Security.Cryptography;

namespace FIMAN
{
    public class APILeeway
    {
        [JsonProperty("Code")]
        public string Code { get; set; }

        [JsonProperty("Exchange")]
        public string Exchange { get; set; }

        [JsonProperty("Name")]
        public string Aktienname { get; set; }

        [JsonProperty("Type")]
        public string Type { get; set; }

        [JsonProperty("ISIN")]
        public string ISIN { get; set; }

        [JsonProperty("previousClose")]
        public double KursClose { get; set; }

        [JsonProperty("previousCloseDate")]
        public string previousCloseDate { get; set; }

        [JsonProperty("countryName")]
        public string countryName { get; set; }

        [JsonProperty("currencyCode")]
        public string Waehrung { get; set; }

        public DateTime Datum { get; set; }

        /// <summary>
        /// Appends every quote to the caller's list and returns that list. "[]" is compared as an
        /// exact string, so whitespace around it still goes through deserialization.
        /// </summary>
        public static List<APILeeway> API_read(string Link, List<APILeeway> Kursliste)
        {

            // A WebException from the download is thrown inside the try, so it goes through
            // the logging below, including the 429 check.
            try
            {
                string webData;
                using (WebClient client = new WebClient())
                {
                    webData = client.DownloadString(Link);
                }

                if (webData != "[]")
                {
                    List<APILeeway> list = JsonConvert.DeserializeObject<List<APILeeway>>(webData);

                    foreach (APILeeway d in list)
                    {
                        d.Aktienname = Help.HTML_Wandler(d.Aktienname);

                        // A null or shorter-than-ten-character previousCloseDate throws, and any
                        // quotes already added from this response stay in Kursliste.
                        d.Datum = Helper.ConvertToDate(d.previousCloseDate.Substring(0, 10));

                        Kursliste.Add(d);
                    }
                }
            }
            catch (Exception ex)
            {
                // Only a message containing the 429 text after its first character is logged as an
                // exceeded licence. Everything else gets the generic entry.
                if (ex.Message.IndexOf("(429) Too Many Requests.") > 0)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "APILeeway:API_read/Die Lizenz wurde überschritten", ex);
                }
                else
                {
                    FIMANLogging.WriteErrorLog("ERROR", "APILeeway:API_read", ex);
                }

                throw;
            }

            return Kursliste;
        }

        /// <summary>
        /// Same as the other overload, but it keeps only entries whose countryName equals LStr_Land
        /// exactly, case-sensitively. A null LStr_Land keeps only entries without a country.
        /// </summary>
        public static List<APILeeway> API_read(string LStr_Land, string Link, List<APILeeway> Kursliste)
        {
            string webData;
            using (WebClient client = new WebClient())
            {
                webData = client.DownloadString(Link);
            }

            try
            {
                if (webData != "[]")
                {
                    List<APILeeway> list = JsonConvert.DeserializeObject<List<APILeeway>>(webData);

                    foreach (APILeeway d in list)
                    {
                        // Filtering happens before the name and date are converted, so bad dates
                        // on other countries' entries never throw.
                        if (d.countryName == LStr_Land)
                        {
                            d.Aktienname = Help.HTML_Wandler(d.Aktienname);

                            d.Datum = Helper.ConvertToDate(d.previousCloseDate.Substring(0, 10));

                            Kursliste.Add(d);
                        }
                    }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "APILeeway:API_read-Land", ex);
                throw;
            }

            return Kursliste;
        }



    }
}
