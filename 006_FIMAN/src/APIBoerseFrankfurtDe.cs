using System;
using System.Collections.Generic;
using System.Data.SqlServerCe;
using System.Net;
using System.Security;
using System.Windows.Forms;
using Newtonsoft.Json;

namespace FIMAN
{
    public class APIBoerseFrankfurtDe
    {
        [JsonProperty("isin")]
        public string isin { get; set; }

        [JsonProperty("lastPrice")]
        public double lastPrice { get; set; }

        [JsonProperty("timestampLastPrice")]
        public string timestampLastPrice { get; set; }

        [JsonProperty("changeToPrevDayAbsolute")]
        public double changeToPrevDayAbsolute { get; set; }

        [JsonProperty("changeToPrevDayInPercent")]
        public double changeToPrevDayInPercent { get; set; }

        [JsonProperty("closingPricePrevTradingDay")]
        public double closingPricePrevTradingDay { get; set; }

        public string mic { get; set; }

        public string Waehrung { get; set; }

        public DateTime Datum { get; set; }

        public string Uhrzeit { get; set; }


        /// <summary>
        /// Appends to the caller's list and returns that same list. An empty JSON array "[]" adds
        /// nothing, and an exception is logged and then rethrown to the caller.
        /// </summary>
        public static  List<APIBoerseFrankfurtDe> API_read(string Link, List<APIBoerseFrankfurtDe> Kursliste, SQLDatenbank LSQLServer)
        {
            string webData;

            // The download sits outside the try, so network errors reach the caller without being
            // logged here.
            using (WebClient client = new WebClient())
            {
                webData = client.DownloadString(Link);
            }

            try
            {
                if (webData != "[]")
                {
                    List<APIBoerseFrankfurtDe> list = JsonConvert.DeserializeObject<List<APIBoerseFrankfurtDe>>(webData);

                    foreach (APIBoerseFrankfurtDe d in list)
                    {
                        // The timestamp must have at least 16 characters, with the date in the
                        // first ten and the time starting at index 11. A shorter or null value
                        // throws and aborts the whole batch.
                        d.Datum = Helper.ConvertToDate(d.timestampLastPrice.Substring(0, 10));

                        d.Uhrzeit = d.timestampLastPrice.Substring(11, 5);


                        FIMANAktienName Info = new FIMANAktienName();

                        // The currency comes from the local share table for the current client,
                        // not from the response. If the ISIN is unknown, euro is used.
                        if (Info.ReadISIN(d.isin, LSQLServer, FIMANMandant.GMandant))
                        {
                            d.Waehrung = Info.WAEHRUNG;
                        } else
                        {
                            d.Waehrung = "EUR";
                        }

                        Kursliste.Add(d);
                    }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "APIBoerseFrankfurtDe:API_read", ex);
                throw;
            }

            return Kursliste;
        }



    }
}
