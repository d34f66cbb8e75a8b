using System;
using System.Collections.Generic;
using System.Data.Common;

namespace FIMAN
{
    /// <summary>
    /// Currency settings held in static fields shared by the whole process. An instance describes
    /// one currency by name, code and security identifiers.
    /// </summary>
    public class FIMANWaehrung
    {
        public const Int32 CInt_Währung_Max = 1;
        public static List<FIMANWaehrung> WaehrungsListe = new List<FIMANWaehrung>();
        /// <summary>
        /// Fixed arrays of six slots. Index values used with them must stay below 6.
        /// </summary>
        public static string[] GStr_Währung_Name = new string[6];
        public static string[] GStr_Währung_Textausgabe = new string[6];
        public static double[] GDou_Währung_Textausgabe_X = new double[6];
        public static double[] GDou_Währung_Textausgabe_Y = new double[6];

        /// <summary>
        /// Default currency selections for the different program areas. These are shared mutable
        /// state, so a change applies to every caller.
        /// </summary>
        public static Int32 GInt_Währung_Vorgabe_Buchen = 2;
        public static Int32 GInt_Währung_Vorgabe_aktienkurse = 2;
        public static Int32 GInt_Währung_Vorgabe_import_aktienkurse = 2;
        public static Int32 GInt_Währung_Vorgabe_Aktiendepot = 2;
        public static Int32 GInt_Währungsangabe_drucken = 0;
        
        public static Int32 GInt_Währung_Vorgabe_Intraday = 2;
        
        public static Int32 GInt_Währung_Vorgabe_Rest = 2;
        public string Name { get; set; }
        public long ID { get; set; }
        public string Kennung { get; set; }
        public string ISIN { get; set; }
        public string WKN { get; set; }
        public string Ticker { get; set; }
    }
}
