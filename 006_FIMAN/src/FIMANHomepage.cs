namespace FIMAN
{
      /// <summary>
      /// Holds only strings and has no logic of its own, so every value must be set by whoever
      /// creates or fills the instance. With Newtonsoft.Json a JSON key matching a property name
      /// fills it, and keys left out keep the null default.
      /// </summary>
      public class FIMANHomepage
      {
        /// <summary>
        /// Every property starts as null, so a caller must check for null before building a request
        /// or path from any of these values.
        /// </summary>
        public string Domain { get; set; } = null;
        public string UpdatePfad { get; set; } = null;
        public string TippsDatei { get; set; } = null;
        public string FormatErkennung { get; set; } = null;
        public string NewsDatei { get; set; } = null;

        public string NewsMelden { get; set; } = null;
        public string WikiMelden { get; set; } = null;
        public string WikiAendern { get; set; } = null;
        public string VotumMelden { get; set; } = null;
        public string AktienAnlegen { get; set; } = null;
        public string AktienAendern { get; set; } = null;
        public string AktienKursMelden { get; set; } = null;
        public string AktienDividendeMelden { get; set; } = null;
        public string AktienDividendeAendern { get; set; } = null;
        public string AktienVerknuepfungMelden { get; set; } = null;
        public string AktienVerknuepfungAendern { get; set; } = null;

        /// <summary>
        /// Segment_Datei and MarktSegmentDatei are separate properties, and setting one leaves the
        /// other unchanged.
        /// </summary>
        public string Segment_Datei { get; set; } = null;
        public string MarktSegmentDatei{ get; set; } = null;

        public string KursePfad { get; set; } = null;
        public string NewsPfad { get; set; } = null;
        public string TerminePfad { get; set; } = null;

        public string StandardAboLink { get; set; } = null;

        public string DAX30Kursliste { get; set; } = null;
        public string NEMAXKursliste { get; set; } = null;
        public string NEMAX50Kursliste { get; set; } = null;
        public string DDBacEXEPfad { get; set; } = null;
        public string DDBacEXE { get; set; } = null;
        
        public string AktienKursService { get; set; } = null;
        public string MarketstackKursService { get; set; } = null;
        public string LeewayKursService { get; set; } = null;
        public string DividendeService { get; set; } = null;
        public string WikiService { get; set; } = null;
        public string AktienService { get; set; } = null;
        public string MaerkteService { get; set; } = null;
        public string NewsService { get; set; } = null;
        public string KategorienService { get; set; } = null;
        public string SettingsService { get; set; } = null;
        public string VotumService { get; set; } = null;
        public string TermineListe { get; set; } = null;
        
        public string Shop_Homepage { get; set; } = null;

    }
   
}
