namespace FIMAN
{
    /// <summary>
    /// Shared state of the overview screen, held in static fields for the whole application.
    /// </summary>
    public class FIMANAufEinenBlick
    {
        public const int GCInt_AufEinenBlick_SchnellAnsicht_Max = 24;
        /// <summary>
        /// The size is Max + 1, so indices 0 to 24 are all valid.
        /// </summary>
        public static bool[] GBoo_AufEinenBlick_SchnellAnsicht_FensterAnzeige = new bool[GCInt_AufEinenBlick_SchnellAnsicht_Max + 1];

        public const int GCInt_AufEinenBlick_Top_Wert_Max = 9;

        /// <summary>
        /// Holds 10 entries, indices 0 to 9.
        /// </summary>
        public static TYPE_DEF_AUFEINENBLICK_TOP_WERT[] T_AufEinenBlick_Top_Wert = new TYPE_DEF_AUFEINENBLICK_TOP_WERT[GCInt_AufEinenBlick_Top_Wert_Max + 1];
        public static string GStr_AufEinenBlick_Top_Chart_Name;
        public static string GStr_AufEinenBlick_Top_Chart_Nummer;
        public static bool GBoo_AufEinenBlick_ist_geladen;
    }
}
