namespace FIMAN
{
    /// <summary>
    /// Die Nummernwerte zwischenspeichern
    /// Damit müssen Sie zwischendurch nic immer wieder hochgezählt werden
    /// </summary>
    public class FIMANNummern
    {
        // 0= FirmaStamm
        // 1= Buchung
        // 2= Geldkonto
        // 3= Einkauf
        // 4= Fibu_Rechnung
        // 5= Fibu_Aufträge
        // 6= Fibu_Auftragsbestätigungen
        // 7= Fibu_Lieferscheine
        // 8= Fibu_Angebote
        // 9= FIbu_Projekt
        // 10= Inventur
        // 11= Fibu_Proformarechnungen
        // 12= Fibu_Leistung
        // 13= Asset
        // 14= Fibu_Stempelzeit     
        // 15 Fibu_Anlagen
        public static long[] FLon_NR_Rechn = new long[16];

        /// <summary>
        ///     1 = KD
        ///     2 = KTO_M
        ///     3 = KST
        ///     4 = KTR
        ///     5 = BVV
        ///     6 = RE_BWV
        ///     7 = Konto_Aus
        ///     8 = BV
        ///     9 = Geldkonten
        ///     10= Kasse/AP
        ///     11= EIKA
        ///     12= Konten
        /// </summary>
        public static NAMEN_DEF[] FStr_Namen = new NAMEN_DEF[83];


        /// <summary>
        ///     alle Rechnungen und sonstige Aufträge
        /// </summary>
        public static RECHNUNGS_ART[] T_RE_ART = new RECHNUNGS_ART[10];

        /// <summary>
        ///     Musterdrucken
        /// </summary>
        public static MUSTER_AUSDRUCK[] T_MUSTER = new MUSTER_AUSDRUCK[4];


        /// <summary>
        ///     letzte bearbeitete Nummer
        /// </summary>
        public static int GInt_NR_KD;
    }
}
