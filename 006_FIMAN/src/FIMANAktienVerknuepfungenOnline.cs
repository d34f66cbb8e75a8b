using System;


namespace FIMAN
{
    /// <summary>
    /// A copy of a link used for online transfer. ID is a long and is separate from the link's NR,
    /// which is never copied over.
    /// </summary>
    public class FIMANAktienVerknuepfungenOnline
    {
        #region CLASS VARIABLE

        #region IDs
        public long ID { get; set; }

        #endregion


        #region Aktien Haupt

        public string HAUPT_ISIN { get; set; }
        public string HAUPT_WKN { get; set; }
        public string HAUPT_TICKER { get; set; }
        public string HAUPT_NAME { get; set; }

        #endregion

        #region Aktien Tochter
        public string TOCHTER_ISIN { get; set; }
        public string TOCHTER_WKN { get; set; }
        public string TOCHTER_TICKER { get; set; }
        public string TOCHTER_NAME { get; set; }
        #endregion
        #region Zusätzliche Informationen

        public DateTime Datum { get; set; }
        public string Bemerkungen { get; set; }
        public string UID { get; set; }

        #endregion

        #endregion

        #region KONSTRUKTOR/DESTRUKTOR

        public FIMANAktienVerknuepfungenOnline()
        {

        }

        #endregion


        #region Add
        /// <summary>
        /// Copies every field except NR into this object and always returns true. LSQLServer is not
        /// used, and a null neueVerknuepfung throws NullReferenceException.
        /// </summary>
        public bool AddWeb(SQLDatenbank LSQLServer, FIMANAktienVerknuepfungen neueVerknuepfung)
        {
            this.HAUPT_ISIN = neueVerknuepfung.HAUPT_ISIN;
            this.HAUPT_WKN = neueVerknuepfung.HAUPT_WKN;
            this.HAUPT_TICKER = neueVerknuepfung.HAUPT_TICKER;
            this.HAUPT_NAME = neueVerknuepfung.HAUPT_NAME;
            this.TOCHTER_ISIN = neueVerknuepfung.TOCHTER_ISIN;
            this.TOCHTER_WKN = neueVerknuepfung.TOCHTER_WKN;
            this.TOCHTER_TICKER = neueVerknuepfung.TOCHTER_TICKER;
            this.TOCHTER_NAME = neueVerknuepfung.TOCHTER_NAME;
            this.Datum = neueVerknuepfung.Datum;
            this.Bemerkungen = neueVerknuepfung.Bemerkungen;
            this.UID = neueVerknuepfung.UID;

            return true;
        }
        #endregion


    }
}
