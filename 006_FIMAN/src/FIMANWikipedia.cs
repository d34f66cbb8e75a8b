using System;
using System.Collections.Generic;
using System.Data.Common;
using Newtonsoft.Json;
using System.IO;
using System.Net;

using FIMANHelper;

namespace FIMAN
{
    /// <summary>
    /// Fetches an article's plain-text extract and returns it as simple HTML. Result, Query and
    /// Page mirror the JSON response shape, and their lowercase names must match the JSON keys.
    /// </summary>
    public class FIMANWikipedia
    {
        public class Result
        {
            public Query query { get; set; }
        }

        public class Query
        {
            public Dictionary<string, Page> pages { get; set; }
        }

        public class Page
        {
            public string extract { get; set; }
            public string title { get; set; }
        }

        /// <summary>
        /// An empty query skips the request and returns "". The title is escaped before it is
        /// appended to the URL. With several pages in the result,
        /// only the last one is kept.
        /// </summary>
        public static string Abfrage(string LStr_Abfragetext)
        {
            string LStr_Rueck = "";
            string title = "";

            try
            {
                if (LStr_Abfragetext != "")
                {
                    using (WebClient client = new WebClient())
                    {
                        using (Stream stream = client.OpenRead("https://de.wikipedia.org/w/api.php?format=json&action=query&prop=extracts&explaintext=1&titles=" + Uri.EscapeDataString(LStr_Abfragetext)))
                        {
                            using (StreamReader streamReader = new StreamReader(stream))
                            {
                                JsonSerializer serializer = new JsonSerializer();
                                Result result = serializer.Deserialize<Result>(new JsonTextReader(streamReader));

                                foreach (var page in result.query.pages.Values)
                                {
                                    // The text is HTML-encoded before tags are added, so the
                                    // article text cannot inject markup while the generated
                                    // headings still render.
                                    LStr_Rueck = WebUtility.HtmlEncode(page.extract);
                                    title = WebUtility.HtmlEncode(page.title);
                                }
                            }
                        }
                    }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANWikipedia:Abfrage", ex);
                throw;
            }

            // The title heading goes first. Headings in the text begin with a newline, so the
            // first text line is never turned into a heading.
            if (title.Trim() != "") { LStr_Rueck = "<h1>" + title + "</h1>" + LStr_Rueck; }

            return WIKI_Wandler(LStr_Rueck);
        }
        /// <summary>
        /// The longest markers are replaced first: "\n==== " contains "\n=== ", so the reverse
        /// order would produce broken tags. For example "x\n== A ==\ny" becomes
        /// "x&lt;h2&gt;A&lt;/h2&gt;y". Remaining newlines then become &lt;br/&gt;.
        /// </summary>
        public static string WIKI_Wandler(string LStr_Text)
        {
            LStr_Text = LStr_Text.Replace("\n==== ", "<h4>");
            LStr_Text = LStr_Text.Replace(" ====\n", "</h4>");
            LStr_Text = LStr_Text.Replace("\n=== ", "<h3>");
            LStr_Text = LStr_Text.Replace(" ===\n", "</h3>");
            LStr_Text = LStr_Text.Replace("\n== ", "<h2>");
            LStr_Text = LStr_Text.Replace(" ==\n", "</h2>");
            LStr_Text = LStr_Text.Replace("\n", "<br/>");

            return LStr_Text;
        }
    }
}
