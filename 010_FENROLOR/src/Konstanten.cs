using System.Collections.Generic;
using System;

namespace FENROLOR
{
    /// <summary>
    /// All public const fields here are copied into every calling assembly at compile time, so
    /// changing a value only takes effect in callers that are rebuilt against this library.
    /// </summary>
    public class Konstanten
    {
        // Variablen
        public const bool CBoo_EURO_ZAHL_FALSE = false;
        public const bool CBoo_EURO_ZAHL_TRUE = true;
        // Kinds of log and message lines
        public const string ERROR = "ERROR", ERROR_KZ = "ERROR", INFO = "INFO", DEBUG_KZ = "DEBUG";
        /// <summary>
        /// Upper limit for the number of data fields of a stock record. The stock-news limit below
        /// uses the same value, 255.
        /// </summary>
        public const int CInt_Aktien_Datenfelder_maxAnzahl = 255;
        public const int CInt_AktienNews_Datenfelder_maxAnzahl = 255;

        /// <summary>
        /// Row limit for the plan; 330 rows spread over at most 9 classes (GCInt_Plan_Max_Klassen).
        /// </summary>
        public const int GCInt_Plan_Max_Zeilen = 330;

        public const int GCInt_Plan_Max_Klassen = 9;

        /// <summary>
        /// Number of days a stock price may be old before it counts as outdated.
        /// </summary>
        public const int GCInt_maximales_Kursalter_in_Tage = 8;

        /// <summary>
        /// Account numbers longer than 15 characters do not fit into the field.
        /// </summary>
        public const int GCInt_max_Laenge_Kontonummer = 15;

        // AktienKurse
        public const int GCInt_AKTIENKURSE_AKTIENFIRMA = 40;
        public const int GCInt_AKTIENKURSE_INFO = 40;
        public const int GCInt_AKTIENKURSE_PROVIDER = 40;
        public const int GCInt_AKTIENKURSE_ERSATZ1 = 40;
        public const int GCInt_AKTIENKURSE_ERSATZ2 = 40;
        /// <summary>
        /// WKN, ISIN and ticker allow 250 characters here, while the AKTIEN table uses 30 for its
        /// ISIN, so values copied from here into AKTIEN may not fit.
        /// </summary>
        public const int GCInt_AKTIENKURSE_WKN = 250;
        public const int GCInt_AKTIENKURSE_ISIN = 250;
        public const int GCInt_AKTIENKURSE_KUERZEL = 250;
        // Aktienkurse Umstellung ab EURO Einführung
        public const int GCInt_AKTIENKURSE_WAEHRUNG = 3;
        // ab 04022008 UID;Das Tabellenfeld diente früher um im Historischen Import eine Versionsnummer anzuzeigen
        public const int GCInt_AKTIENKURSE_UID = 50;
        public const int GCInt_AKTIENKURSE_TICKER = 250;

        // Aktien
        public const int GCInt_AKTIEN_AKTIE = 250;
        public const int GCInt_AKTIEN_INFO = 200;
        public const int GCInt_AKTIEN_TICKER = 255;
        public const int GCInt_AKTIEN_NAME2 = 20;
        public const int GCInt_AKTIEN_KENNNR = 20;
        public const int GCInt_AKTIEN_SEGMENT = 20;
        public const int GCInt_AKTIEN_TICKER2 = 255;
        // Nachname/Vorname - sortierbar
        public const int GCInt_AKTIEN_SUCHNAME = 255;
        public const int GCInt_AKTIEN_ISIN = 30; // ISIN nach P Angabe 10
        public const int GCInt_AKTIEN_SEGMENT2 = 20;
        public const int GCInt_AKTIEN_SEGMENT3 = 20;
        public const int GCInt_AKTIEN_AKTIENTYP = 20; // z.B. Acitio Aktientyp
        public const int GCInt_AKTIEN_BRANCHE = 20; // z.B.aus Acitio Aktienliste 
        /// <summary>
        /// Three characters, matching a three-letter code such as "EUR" from Waehrung_Standard. A
        /// longer value would not fit into the field.
        /// </summary>
        public const int GCInt_AKTIEN_WAEHRUNG = 3;
        // Aktien - nur in der Tabelle AKTIEN gibt es auch noch "DOUBLE"-Felder
        public const int GCInt_AKTIEN_DIVIDENDE = 15;
        public const int GCInt_AKTIEN_GEWINN = 15;
        public const int GCInt_AKTIEN_CASHFLOW = 15;
        public const int GCInt_AKTIEN_STAMMKAPITAL = 15;
        public const int GCInt_AKTIEN_STREUBESITZ = 15;
        /// <summary>
        /// Date-like fields get 10 characters, which is the length of a date in the form
        /// dd.mm.yyyy.
        /// </summary>
        public const int GCInt_AKTIEN_NEUEMISSION = 10;
        public const int GCInt_AKTIEN_HVLAST = 10;
        public const int GCInt_AKTIEN_HVNEXT = 10;
        public const int GCInt_AKTIEN_WKNBASIS = 20;
        public const int GCInt_AKTIEN_AUSGABEAUFSCHLAG = 5;
        public const int GCInt_AKTIEN_INVENTARWERT = 15;
        public const int GCInt_AKTIEN_EMISSIONSJAHR = 10;
        public const int GCInt_AKTIEN_EMISSIONSPREIS = 15;
        public const int GCInt_AKTIEN_EMISSIONSTAG = 10;
        public const int GCInt_AKTIEN_EMISSIONSKAPITAL = 15;
        public const int GCInt_AKTIEN_USKUERZEL = 20;
        public const int GCInt_AKTIEN_WWW = 255;
        public const int GCInt_AKTIEN_BOERSENSTART = 10;
        public const int GCInt_AKTIEN_LETZTERHANDELSTAG = 10;
        public const int GCInt_AKTIEN_NETTOKONZERNUMSATZ = 15;
        public const int GCInt_AKTIEN_BUCHWERT = 15;
        public const int GCInt_AKTIEN_MARKTKAPITALISIERUNG = 15;
        public const int GCInt_AKTIEN_BOERSENWERT = 15;
        public const int GCInt_AKTIEN_ZUSCHL_KAUF = 20; //param name='@BOERSENKURSE_ZUSCHL_KAUF
        public const int GCInt_AKTIEN_ZUSCHL_VERW = 20; //param name='@BOERSENKURSE_ZUSCHL_VERW
        public const int GCInt_AKTIEN_SPEKULATION = 30;  // Spekulationsfrist (Segnung OGAW-Fonds 25.09.2016) 3 x Vermerk aktiv gem. §23 EStG steuerfrei bei mehr als 25% Aktienanteil

        public const int GCInt_AKTIEN_UMSATZTEXT = 100;
        // Nachname/Vorname ab Anfang  - Alphanumerisch - ab 04022008 UID;

        public const int GCInt_AKTIEN_UID = 50;

        // String mit Intraday
        public const int GCInt_AKTIEN_IntradayConsorsbank = 255;
        public const int GCInt_AKTIEN_IntradayYahoo = 255;

        // Wikipedia Kennung
        public const int GCInt_AKTIEN_KennungWikipedia = 100;

        // AktienImport
        public const int GCInt_AKTIENImport_TageZurueck = 7;

        // Programmnamen
        public static string NewsEmpfaenger()
        {
            return "news@newsdesk.example";
        }

        public static string Depot_Export()
        {
            // The trailing underscore shows this is a file-name prefix; callers append the rest of
            // the name.
            return "FENROLOR_Depot_Export_";
        }

        public static string Programmname()
        {
            return "FENROLOR";
        }
        public static string ProgrammnameTool()
        {
            return "GarraVel";
        }
        public static string ProgrammnameFTP()
        {
            return "FENROLORFtp";
        }
        public static string ProgrammnameFtpDirectoryListe()
        {
            return "FENROLORFtpDL"; 
        }
        public static string ProgrammnameHelper()
        {
            return "FENROLORHelper";
        }
        public static string ProgrammnameFassade()
        {
            return "FENROLORFass";
        }

        // Hilfe: FENROLOR
        public static string fenrolor_htm()
        {
           return "fenrolor.htm";
        }


        // Hilfe: kopf
        public static string kopf_jpg()
        {
            return "kopf.jpg";
        }

        // Hilfe: kiosk
        public static string kiosk_htm()
        {
            return "kiosk.htm";
        }
        public static string ProgrammNameZusatz()
        {
            return "Professional";
        }
        public static string INI_Ablage()
        {
            return "ABLAGE.INI";
        }
        public static string BOERSE_FAVORITEN()
        {
            return "BOERSE_FAVORITEN.IDL";
        }
        // Datei FENROLOR K_pro.INI mit Positionen von Fenstern neben den Maße aus der FENROLOR_S.INI
        public static string INI_Koordinaten()
        {
            return "FENROLOR_K_PRO.INI";
        }

        // Datei FENROLOR_S.INI mit DokumentArt und Dokumentname, ...
        public static string INI_Standard()
        {
            return "FENROLOR_S.INI";
        }

        // Datei "FENROLOR.INI" mit Schriftart, Druckabstand, Provider, Banken, ... (abhängig vom Mandanten)
        public static string INI_Parameter()
        {
            return "FENROLOR.INI";
        }

        // Datei "FENROLOR_M.INI" ab 16.04.2017 - Mandanten-Einstellungen aus FENROLOR.INI mit Aktienserver, Aktientabellen
        public static string INI_Mandanten_Einstellungen()
        {
            return "FENROLOR_M.INI";
        }

        // Datei "FENROLOR_Internet.INI" Standard-Einstellung - wird bei Mandantenanlage kopiert
        public static string INI_Standard_Internet_Einstellungen()
        {
            return "FENROLOR_INTERNET.INI";
        }
        
        // Datei "FENROLOR_HOMEPAGE.INI" Standard-Einstellung - wird bei Mandantanlage kopiert
        public static string INI_Standard_Homepage_Einstellungen()
        {
            return "FENROLOR_HOMEPAGE.INI";
        }

        // Datei "KURSE_INTERNET.INI" Standard-Einstellung - wird bei Mandantenanlage kopiert
        public static string INI_Standard_Internet_Einstellungen_Kurse()
        {
            return "KURSE_INTERNET.INI";
        }

        // Fehler_Log
        public static string Fehler_Log()
        {
            return "Fehler_Anzeige.LOG";
        }

        // APIBoerseFrankfurtDe
        public static string APIBoerseFrankfurtDe_Link()
        {
            // The link ends with "isinsWithOptionalMic=", so callers append the ISIN, with an
            // optional MIC, directly to this string.
            return "https://api.boerse-frankfurt.de/v1/data/price_information/shortStatic?isinsWithOptionalMic=";
        }

        // FinTS - Produktregistrierungsnummer
        public static string FinTS_Produktregistrierungsnummer()
        {
            return "YOUR_FINTS_PRODUCT_REGISTRATION_ID";
        }

        // Waehrungen Umrechnungsfaktor EURO
        public static List<double> EuroFaktor = new List<double>();
        public static List<double> Euro_Faktor()
        {
            // A new list is built on every call, so a caller may change or sort its copy without
            // touching what other callers receive. The order of the entries is part of the
            // contract (that of FIMANWaehrung.GStr_Währung_Name: 0 DM, 1 EURO); inserting a value
            // shifts the index of every later factor.
            List<double> returnList = new List<double>() { 1.95583, 1, 3.35385, 7.03553, 85.07181 };
            return returnList;
        }

        public static List<string> WaehrungListe = new List<string>();
        public static List<string> Waehrung_Liste()
        {
            // Fresh list per call, like Euro_Faktor. The first entry is an empty string, so index
            // 0 stands for no currency and "EUR" sits at index 1.
            List<string> returnList = new List<string>() { "", "EUR" };
            return returnList;
        }

        /// <summary>
        /// The default currency is the second entry of Waehrung_Liste.
        /// </summary>
        public static string Waehrung_Standard()
        {
            return "EUR";
        }

        // Standardsortierungen
        public static string DepotSortierung_Standard()
        {
            // Comma-separated column list in priority order: rows are sorted by AKTIENFIRMA first,
            // and KAUFDATUM and VERKAUFSDATUM only break ties. Changing the order changes the
            // depot display.
            return "AKTIENFIRMA,KAUFDATUM,VERKAUFSDATUM";
        }

        public static string UeberweisungSortierung_Standard()
        {
            return "EMPFAENGER_NAME";
        }

        // Assembly-Version des FENROLOR-Programms
        public static string FassadeVersion()
        {
            // GetExecutingAssembly returns the assembly that holds this code, so this reports the
            // version of the constants library itself, not of whichever program calls it.
            return System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString();
        }
    }
}
