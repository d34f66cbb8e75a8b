using System;
using System.Collections.Generic;

namespace FIMAN
{
    /// <summary>
    /// One entry of the intraday favourite lists (table FavoritenWerte): the share and its latest price.
    /// </summary>
    public class KursWert
    {
        public int NR { get; set; }
        public int NR_AKTIE { get; set; }
        public int AKTIENART { get; set; }
        public string AKTIE { get; set; }
        public DateTime DATUM { get; set; }
        public DateTime DATUM_ALT { get; set; }
        public string ISIN { get; set; }
        public string WKN { get; set; }
        public string TICKER { get; set; }
        public string WAEHRUNG { get; set; }
        public string IntradayConsorsbank { get; set; }
        public string IntradayYahoo { get; set; }
        public double KURSCLOSE { get; set; }
        public double KURSOPEN { get; set; }
        public double KURSHIGH { get; set; }
        public double KURSLOW { get; set; }
        public double KURS_ALT { get; set; }
        public double UMSATZ { get; set; }
        public double SPLITTINGFAKTOR { get; set; }

        /// <summary>
        /// Takes the newest intraday price of the share into the entry; without one the entry stays as it is.
        /// </summary>
        public static KursWert Intraday_Listen_Wert(KursWert LKursWert, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANIntraday> liste = FIMANIntraday.ReadListeNrAktieKursclose(LKursWert.NR_AKTIE, LSQLServer, LMandant);
            if (liste.Count > 0)
            {
                FIMANIntraday kurs = liste[0];
                LKursWert.DATUM = kurs.DATUM;
                LKursWert.KURSCLOSE = kurs.KURSCLOSE;
                LKursWert.KURSOPEN = kurs.KURSOPEN;
                LKursWert.KURSHIGH = kurs.KURSHIGH;
                LKursWert.KURSLOW = kurs.KURSLOW;
                LKursWert.UMSATZ = kurs.UMSATZ;
            }
            return LKursWert;
        }
    }
}
