using System;
using FIMAN;

namespace FIMAN
{
    /// <summary>
    /// Dividend record taken over from a web source. It only holds values; nothing here writes it
    /// to the database.
    /// </summary>
    public class FIMANAktienDividendeOnline
    {
        private string mInfo;

        public Int64 ID { get; set; }
        public string Info
        {
            get { return mInfo; }
            // Cuts Info to its first 250 characters, so a 300-character text keeps characters 0 to
            // 249.
            set { mInfo = value; if (mInfo != null && mInfo.Length > 250) { mInfo = mInfo.Substring(0, 250); } }
        }
        public string AktienFirma { get; set; }
        public string WKN { get; set; }
        public string ISIN { get; set; }
        public string Ticker { get; set; }
        public string Provider { get; set; }
        public string Link { get; set; }
        public double Dividende { get; set; }
        public int Monat { get; set; }
        public int Jahr { get; set; }
        public DateTime Datum { get; set; }
        public DateTime DatumEintrag { get; set; }
        public string Waehrung { get; set; }
        public DateTime Uhrzeit { get; set; }
        public string UID { get; set; }

        public FIMANAktienDividendeOnline()
        {

        }


        /// <summary>
        /// Copies every field from the given dividend and always returns true. Info passes through
        /// its setter, so it is cut to 250 characters.
        /// </summary>
        public bool AddWeb(SQLDatenbank LSQLServer, FIMANAktienDividende neueDividende)
        {
            
            AktienFirma = neueDividende.AktienFirma;
            ISIN = neueDividende.ISIN;
            WKN = neueDividende.WKN;
            Provider = neueDividende.PROVIDER;
            Link = neueDividende.Link;
            Dividende = neueDividende.Dividende;
            Datum = neueDividende.Datum;
            DatumEintrag = neueDividende.DatumEintrag;
            Jahr = neueDividende.Jahr;
            Monat = neueDividende.Monat;
            Waehrung = neueDividende.Waehrung;
            Ticker = neueDividende.TICKER;
            Info = neueDividende.Info;
            UID = neueDividende.UID;

            return true;
        }
    }
}
