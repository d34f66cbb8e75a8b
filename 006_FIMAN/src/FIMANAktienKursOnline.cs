using System;
using System.Data.Common;


namespace FIMAN
{
    /// <summary>
    /// Snapshot of one fetched share price, filled by addWeb from a FIMANAktienKurs and stamped
    /// with the local fetch time and a fresh UID.
    /// </summary>
    public class FIMANAktienKursOnline
    {
        private String mAktienfirma;

        public long ID { get; set; }
        /// <summary>
        /// The setter cuts names to their first 40 characters, so a longer firm name is stored
        /// shortened; a null value throws on the Length check.
        /// </summary>
        public String Aktienfirma { get => mAktienfirma; set { mAktienfirma = value; if (mAktienfirma.Length > 40) { mAktienfirma = mAktienfirma.Substring(0, 40); } } }
        public String WKN { get; set; }
        public String ISIN { get; set; }
        public String Ticker { get; set; }
        public String Provider { get; set; }
        public Double KursClose { get; set; }
        public Double KursOpen { get; set; }
        public Double KursHigh { get; set; }
        public Double KursLow { get; set; }
        public Double Splittingfaktor { get; set; }
        public DateTime Datum { get; set; }
        public String Waehrung { get; set; }
        public DateTime Uhrzeit { get; set; }
        public TageskursArt KursArt { get; set; }
        public String Info { get; set; }
        public Double Eurofaktor { get; set; }
        public String UID { get; set; }

        public enum TageskursArt
        {
            EOD_0 = 0,
            IntradayKurs_1 = 1,
        }

        public FIMANAktienKursOnline()
        {

        }

        /// <summary>
        /// Only copies values into this object and always returns true; the database handle is not
        /// used and nothing is written.
        /// </summary>
        public bool addWeb(SQLDatenbank LSQLServer, FIMANAktienKurs neuerKurs, TageskursArt kursArt)
        {
            this.Aktienfirma = neuerKurs.AKTIENFIRMA;
            this.ISIN = neuerKurs.ISIN;
            this.WKN = neuerKurs.WKN;
            this.Provider = neuerKurs.PROVIDER;
            this.KursClose = neuerKurs.KursClose;
            this.KursOpen = neuerKurs.KursOpen;
            this.KursHigh = neuerKurs.KursHigh;
            this.KursLow = neuerKurs.KursLow;
            this.Splittingfaktor = neuerKurs.SPLITTINGFAKTOR;
            this.Datum = neuerKurs.KursDatum;
            // Uhrzeit records when the snapshot was taken on this machine, while Datum keeps the
            // price date from the source.
            this.Uhrzeit = DateTime.Now;
            this.Waehrung = neuerKurs.Waehrung;
            this.Ticker = neuerKurs.TICKER;
            this.KursArt = kursArt;
            this.Info = neuerKurs.Info;
            this.Eurofaktor = neuerKurs.Eurofaktor;
            // Each call gives a new random UID, so calling addWeb twice on the same price yields
            // two distinct identities.
            this.UID = Guid.NewGuid().ToString();
            return true;
        }

    }
}
