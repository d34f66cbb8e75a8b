using System;
using Newtonsoft.Json;
using FIMAN;

namespace FIMAN
{
    /// <summary>
    /// An in-memory copy of a wiki entry. AddWeb only copies fields and performs no network or
    /// database call, so it always returns true.
    /// </summary>
    public class FIMANWikiOnline
    {
        public long ID { get; set; }
        private string mInfo;

        public string Info
        {
            get { return mInfo; }
            set
            {
                mInfo = value;
                if (mInfo != null && mInfo.Length > 50000) { mInfo = mInfo.Substring(0, 50000); }
            }
        }

        public string Bezeichnung { get; set; }
        public string Quelle { get; set; }
        public string Kategorie { get; set; }
        public DateTime Datum { get; set; }
        public string UID { get; set; }

        public FIMANWikiOnline()
        {
        }

        public bool AddWeb(SQLDatenbank LSQLServer, FIMAN.FIMANWiki neueWiki)
        {
            this.Bezeichnung = neueWiki.Bezeichnung;
            this.Info =  neueWiki.Info;
            this.Quelle = neueWiki.Quelle;
            this.Kategorie = neueWiki.Kategorie;
            this.Datum = neueWiki.Datum;
            this.UID = neueWiki.UID;
            return true;
        }
    }
}
