using System;
using System.Net;
using System.Xml;

namespace FIMAN
{
    /// <summary>
    /// Reads one RSS feed and stores its items as news of the provider.
    /// </summary>
    public static class FIMANRSSFeed
    {
        /// <summary>
        /// Downloads the RSS 2.0 feed at LStr_Link and adds every item whose guid (or link, when it
        /// has no guid) is not stored yet to the NEWS table under LStr_Anbieter. Returns the number
        /// of items added.
        /// </summary>
        public static int DownloadRSS(string LStr_Link, string LStr_Anbieter, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            int LInt_Anzahl = 0;
            XmlDocument LDoc = new XmlDocument();
            using (WebClient LWeb = new WebClient())
            {
                LWeb.Encoding = System.Text.Encoding.UTF8;
                LDoc.LoadXml(LWeb.DownloadString(LStr_Link));
            }
            foreach (XmlNode LItem in LDoc.SelectNodes("//item"))
            {
                FIMANNews LNews = new FIMANNews();
                LNews.Anbieter = LStr_Anbieter;
                LNews.Titel = LItem.SelectSingleNode("title")?.InnerText ?? "";
                LNews.Nachricht = LItem.SelectSingleNode("description")?.InnerText ?? "";
                LNews.Link = LItem.SelectSingleNode("link")?.InnerText ?? "";
                LNews.Guid = LItem.SelectSingleNode("guid")?.InnerText ?? LNews.Link;
                LNews.Category = LItem.SelectSingleNode("category")?.InnerText ?? "";
                LNews.PubDate = LItem.SelectSingleNode("pubDate")?.InnerText ?? "";
                LNews.Datum = DateTime.TryParse(LNews.PubDate, out DateTime LDat_Datum) ? LDat_Datum.ToOADate() : DateTime.Now.ToOADate();
                LNews.Reserve3 = ""; LNews.WKN = ""; LNews.ISIN = "";
                if (LNews.Guid == "" || FIMANNews.ReadGuid(LNews.Guid, LSQLServer, LMandant)) continue;
                if (LNews.Add(LSQLServer, LMandant)) LInt_Anzahl++;
            }
            return LInt_Anzahl;
        }
    }
}
