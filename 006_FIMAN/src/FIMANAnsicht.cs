namespace FIMAN
{
    /// <summary>
    /// Settings for one screen. The Group flags switch toolbar groups on or off, and the Text
    /// properties hold the captions for the matching buttons.
    /// </summary>
    public class FIMANAnsicht 
    {
        public string Titel { get; set; }
        public bool TabStart { get; set; }
        public bool GroupModul { get; set; }
        public bool GroupEditieren { get; set; }
        public bool GroupEditierenNeu { get; set; }
        public bool GroupEditierenHinzufuegen { get; set; }
        public bool GroupEditierenAendern { get; set; }
        public bool GroupEditierenLoeschen { get; set; }
        public bool GroupAnsichtDrucken { get; set; }
        public bool GroupAnsichtGrafik { get; set; }
        public bool GroupAktualisieren { get; set; }
        public bool GroupAktionen { get; set; }
        /// <summary>
        /// The twelve numbered action groups pair by number with TextAktion1 to TextAktion12.
        /// </summary>
        public bool GroupAktion1 { get; set; }
        public bool GroupAktion2 { get; set; }
        public bool GroupAktion3 { get; set; }
        public bool GroupAktion4 { get; set; }
        public bool GroupAktion5 { get; set; }
        public bool GroupAktion6 { get; set; }
        public bool GroupAktion7 { get; set; }
        public bool GroupAktion8 { get; set; }
        public bool GroupAktion9 { get; set; }
        public bool GroupAktion10 { get; set; }
        public bool GroupAktion11 { get; set; }
        public bool GroupAktion12 { get; set; }
        public bool GroupEinstellungen { get; set; }
        public bool GroupHilfe { get; set; }
        public bool Hilfe { get; set; }
        public bool Assistent { get; set; }
        public bool GroupAssistent { get; set; }
        /// <summary>
        /// Caption strings can be null if never set, so code that reads them has to allow for that.
        /// </summary>
        public string TextExit { get; set; }
        public string TextNeu { get; set; }
        public string TextHinzufuegen { get; set; }
        public string TextAendern { get; set; }
        public string TextLoeschen { get; set; }
        public string TextAktion1 { get; set; }
        public string TextAktion2 { get; set; }
        public string TextAktion3 { get; set; }
        public string TextAktion4 { get; set; }
        public string TextAktion5 { get; set; }
        public string TextAktion6 { get; set; }
        public string TextAktion7 { get; set; }
        public string TextAktion8 { get; set; }
        public string TextAktion9 { get; set; }
        public string TextAktion10 { get; set; }
        public string TextAktion11 { get; set; }
        public string TextAktion12 { get; set; }
        public string TextEinstellungen { get; set; }
        public string TextHilfe { get; set; }
        public string TextAssistent { get; set; }
        public string TextAktualisieren { get; set; }
        public string TextGrafik { get; set; }
    }
}
