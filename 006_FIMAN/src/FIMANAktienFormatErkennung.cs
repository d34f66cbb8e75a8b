namespace FIMAN
{
    /// <summary>
    /// Description of a line format used for imports. All fields are strings, including
    /// Startposition and Laenge, so readers must parse them themselves.
    /// </summary>
    public class FIMANAktienFormatErkennung
    {
        public string Zeile { get; set; }
        public string Erkennungstext { get; set; }
        public string Startposition { get; set; }
        public string Laenge { get; set; }
        public string Zeichenersatzung { get; set; }
        public string Anbieter { get; set; }
        public string Zusatzinfo { get; set; }
        public string Formatkennung { get; set; }
        public string FormatRoutine { get; set; }
        public string Datum_aus_Dateiname { get; set; }
        public string Datumsformat { get; set; }
        public string HTML_Wandler_Erkennungszeile { get; set; }
    }
}
