/*
 * Loads and saves the program's settings for the current client into public static fields that the
 * rest of the program reads directly. Values come from three stores: INI profiles through INI.Read
 * and INI.Write, the settings table through the Get_Parameter_Mandant_DB and
 * Set_Parameter_Mandant_DB overloads, and one text file of numbers. Parameter_Laden runs the
 * loaders in a fixed order. It first builds the database description, because every later table
 * read depends on it. Most loaders catch and show their own errors. Some rethrow, which cuts the
 * rest of the calling sequence short.
 */
using FIMANHelper;
using ObteNix;
using System;
using System.Collections.Generic;
using System.Data.SqlClient;
using System.Data.SqlServerCe;
using System.IO;
using System.Windows.Forms;


namespace FIMAN
{
    /// <summary>
    /// Holds no instance state. Every setting is a static field, so a value loaded once is seen
    /// everywhere until the next load or a direct assignment replaces it. The initializers here
    /// only count until the matching loader runs. Loaders that pass the field itself as the read
    /// default keep the initializer when no stored entry exists.
    /// </summary>
    public class FIMANParameter
    {
        /// <summary>
        /// Menu visibility flags. MenueAnzeige_Standard_setzen turns this one on together with four
        /// module flags. Menue_Anzeige_Option_Parameter_laden reads the module flags from the
        /// MODULE section but never touches this overall flag, so it only changes in memory.
        /// </summary>
        public static bool GBoo_Menues_anzeigen_alle;           // Alle Menues anzeigen
        public static bool GBoo_Menues_anzeigen_FIBU;           // Menues Fibu-Allgemein anzeigen
        public static int GInt_Menues_anzeigen_FIBU_Nutzung;    // Menues/Finanzbuchhaltung zeigen privat=0, gewerblich=1 und freiberuflich=2
        public static bool GBoo_Menues_anzeigen_FIBU_UST;       // Menues Fibu-UST anzeigen
        public static bool GBoo_Menues_anzeigen_AKTIEN;         // Menues Aktien-Allgemein anzeigen
        public static bool GBoo_Menues_anzeigen_Aktien_DirektUpdate; // Menues Aktien-Direktupdate anzeigen
        public static bool GBoo_Menues_anzeigen_Anlagen;        // Menues Anlagen-Allgemein anzeigen
        public static int GInt_Menues_Ansichten_Kontrollcenter_Breite;   // 0=alle anzeigen, 1=Buttons und Uhrzeit anzeigen, 2=nur Uhrzeit anzeigen
        public static int GInt_Menues_Ribbon_Menue_ArtDarstellung;   // 0= normale Form; 1= in Formelement aufklappbar; 2= über der Statusleiste ausklappbar
        public static bool GBoo_Menues_anzeigen_Sonstiges;      // Menues Sonstiges anzeigen
        public static bool GBoo_Menues_anzeigen_Online;         // Menues Online anzeigen
        public static bool GBoo_Menues_anzeigen_HBCI;           // Menues Online HBCI anzeigen
        public static bool GBoo_Menues_anzeigen_DTA;            // Menues Online DTA anzeigen
        /// <summary>
        /// Read again by Parameter_laden_WCF from the per-user profile under Host_Name, using the
        /// same text as its default, and written back by Parameter_speichern. The initializer only
        /// matters before that loader has run.
        /// </summary>
        public static string GStr_Host = "net.tcp://localhost/FIMAN";
        /// <summary>
        /// Both start off and are only set from Host_verwenden and Client_verwenden in
        /// Parameter_laden_WCF, with false as the read default.
        /// </summary>
        public static bool GBoo_Host = false;
        public static bool GBoo_Client = false;
        /// <summary>
        /// Notification mail options, read and written as a group by
        /// Parameter_MailBenachrichtigung_laden and Parameter_MailBenachrichtigung_speichern in the
        /// per-user profile. When no entry exists, the address and text fall back to fixed defaults
        /// given in the loader.
        /// </summary>
        public static bool GBoo_BenachrichtigungsMail = false;
        public static string GStr_BenachtigungsMailadresse;
        public static string GStr_BenachtigungsMailtext;
        /// <summary>
        /// Read from Info_Zeile_Log in Parameter_laden_Standard with true as the default, which
        /// matches this initializer.
        /// </summary>
        public static bool GBoo_Info_Zeile_Log = true;
        public static int GInt_FIMAN_Anzahl_Konten = 0;
        public static int GInt_FIMAN_Anzahl_Klasse = 0;
        /// <summary>
        /// These two are not read or written by any method in this class.
        /// </summary>
        public static bool GBoo_Sbk_aus_Ebk_bilden = false;
        public static bool GBoo_Sortierte_Ausgabe = false;
        public static bool GBoo_Kontoauszug_mehrzeilig_anzeigen = false; // σ nur für Kontoauszug-Pdf
        public static bool GBoo_alte_Termine_sichern;
        public static KontoArt GEnu_KontoArt;
        /// <summary>
        /// Font name and size per view. Schrift_Laden fills each FONT and SIZE pair from the
        /// Schrift section of profile 0, and Schrift_Speichern writes them back under the same
        /// keys. A new entry here therefore needs a matching key in both methods, or it will load
        /// as the default and never be saved.
        /// </summary>
        public static SCHRIFT GStr_SchriftTextboxen;
        public static SCHRIFT GStr_SchriftListen_Standard;
        public static SCHRIFT GStr_SchriftListen_AufEinenBlick;
        public static SCHRIFT GStr_SchriftListen_Saldenliste;
        public static SCHRIFT GStr_SchriftListen_Kursverwaltung;
        public static SCHRIFT GStr_SchriftListen_BoerseHeute;
        public static SCHRIFT GStr_SchriftListen_Depotverwaltung;
        public static SCHRIFT GStr_SchriftListen_Kursliste;
        public static SCHRIFT GStr_SchriftListen_Nachrichten;
        public static SCHRIFT GStr_SchriftListen_Ueberweisungen;
        public static SCHRIFT GStr_SchriftButtons;
        public static SCHRIFT GStr_SchriftListenUeberschriften;
        /// <summary>
        /// Upper bounds for stock views. Parameter_Aktien_laden replaces both, passing 6 as the
        /// read default for each. With no stored entry the Schnellchart limit therefore becomes 6,
        /// not the 0 set here.
        /// </summary>
        public static int GInt_max_Anzahl_AktienZeitRaum = 6;
        public static int GInt_max_Anzahl_Schnellchart = 0;
        public static double GDou_Nummer;          // Bestellnummern
        public static double GDou_MWST_1;          // allgemeiner MWST-Satz
        public static double GDou_MWST_2;          // ermäßigter MWST-Satz
        /// <summary>
        /// Read in Parameter_laden_Assistenten from the per-user profile with true as the default,
        /// and written in Parameter_Assistent_Speichern.
        /// </summary>
        public static bool GBoo_Auto_Update_Berechnung;
        /// <summary>
        /// The tax text defaults to X when the table has no STEUER_TEXT row. The viewer path
        /// defaults to the boot path. Both are read in Parameter_laden_Fibu.
        /// </summary>
        public static string GStr_Steuer_Text;
        public static string GStr_T_Online_Viewer_Pfad;
        /// <summary>
        /// Stored in the table as KONTO_ANZEIGE, as the text of a bool, and read in
        /// parameter_laden_gitter with false as the default.
        /// </summary>
        public static bool GBoo_KontoNummer_Anzeige_oder_Namen = false;
        public static bool GBoo_Bitte_warten_anzeigen;
        /// <summary>
        /// Sized 13, 5 and 13, so indices up to 12, 4 and 12 are valid. No method in this class
        /// fills them.
        /// </summary>
        public static string[] GStrF_Monate = new string[13];
        public static string[] GStrF_Quartal = new string[5];
        public static int[] GIntF_MonatsLaenge = new int[13];
        public static string 
            GStr_HinweisTextAlt,
            GStr_PlatzVorSpalte = "  ";
        /// <summary>
        /// Booking field options: Beleg, Datum, Soll, Haben and Text. Parameter_Allgemein_Laden
        /// reads them from the client-prefixed Allgemein section, with Beleg and Datum defaulting
        /// to true and the other three to false. Parameter_speichern writes all five back under
        /// Buchen_Beleg, Buchen_Datum, Buchen_Soll, Buchen_Haben and Buchen_Text.
        /// </summary>
        public static bool 
            GBoo_Buchen_BelegText_lassen,
            GBoo_Buchen_DatumText_lassen,
            GBoo_Buchen_SollText_lassen = false,
            GBoo_Buchen_HabenText_lassen = false,
            GBoo_Buchen_BuchungsText_lassen = false;
        /// <summary>
        /// Read from BS_Hauptmenue with default 1, and from untere_Statusleiste_Art with default 0,
        /// in the per-user profile.
        /// </summary>
        public static int GInt_untere_Statusleiste;
        public static int GInt_untere_Statusleiste_Art = 0;
        public static bool GBoo_Toolbars_Anzeige = true;
        /// <summary>
        /// Read in Parameter_laden_Standard with false as the default and written in
        /// Parameter_speichern. The last flag is stored under the key auf_einen_Blick, not under
        /// its field name.
        /// </summary>
        public static bool 
            GBoo_Fehler_unterdruecken_Fehler1 = false,
            GBoo_Fehler_unterdruecken_Fehler2 = false,
            GBoo_Fehler_unterdruecken_Fehler3 = false,
            GBoo_auf_einen_Blick_unterdrücken = false;
        /// <summary>
        /// The only Allgemein-section options of Parameter_Allgemein_Laden that use the plain
        /// section name, without the client prefix. The background file name defaults to backgr.
        /// </summary>
        public static bool GBoo_Hauptmenue_HinterGrundBild;
        public static string GStr_Hauptmenue_HinterGrundBild_Datei;
        /// <summary>
        /// Both read from the client-prefixed Allgemein section: BS_Saldenliste with default false
        /// and Zwi_Bi_erweitert with default true.
        /// </summary>
        public static bool GBoo_Saldenliste_nachBuchung_korrigieren;
        public static int GInt_3D_Register_Anzeige;
        public static bool GBoo_ZwischenBilanz_im_ErweitertemModus;


        public static bool GBoo_GitterAnzeige_KontoAuszug_SpezialAbstand = false;
        public static int GInt_GITTER_Anzeige_AktienDepot;

        /// <summary>
        /// Read from Spalte_Kontoauszug in parameter_laden_gitter with default 1, and written under
        /// the same key by Parameter_speichern.
        /// </summary>
        public static int GInt_Kontoauszug_Spalte_ZwischenSumme;   // Kontoauszug-Anzeige: Spalte, die die Zwischensumme aller Vorgänge anzeigt

        /// <summary>
        /// Only the time of day is stored, as short time text. After loading, the date part is
        /// therefore the current day, because DateTime.Parse fills a missing date with today.
        /// </summary>
        public static DateTime GDat_Standard_Uhrzeit;
        public static bool GBoo_Neu_Start = false;
        public static int GInt_Art = 0;
        public static int
            GInt_Konto_Suche_Zeile = 0,
            GInt_Konto_Suche_Klasse = 0;
        public static string GStr_Konto;
        public static int GInt_Gewähltes_Jahr = 0;
        public static long GLon_AEndern = 0;
        public static int
            aendern_ds = 0;
        public static int
            GInt_Journal_Änderungen_gegenüber_HGB = 0;   //HGB-konform =0, nicht konform = 1
        public static string GStr_Datum_HGB_Verstoss; // Datum und Uhrzeit wenn Buchung / Änderung nicht konform zu HGB ist

        public const string GC_Str_Leerstring = "                                                         ";
        public const int CInt_ZahlLen = 13;
        /// <summary>
        /// Print range bounds. Parameter_laden_Fibu reads them from the client's Drucken section
        /// with defaults day 1, month 1 to day 31, month 12. Parameter_speichern writes them back.
        /// The 0 here for the start month only holds until that load.
        /// </summary>
        public static int GInt_VMonat = 0, GInt_BMonat, GInt_VTag, GInt_BTag;
        // Druckrand Rechts/unten
        public static double GDou_DruckSeite_max_Breite_X;
        public static double GDou_DruckSeite_max_Höhe_Y;

        /// <summary>
        /// Assistant flags. They are read in Parameter_laden_Assistenten from the per-user profile,
        /// each with default true, and saved by Parameter_Assistent_Speichern. GBoo_Microfon is the
        /// exception: it lives in the client-prefixed Allgemein section of profile 2 and has its
        /// own load and save pair.
        /// </summary>
        public static bool GBoo_Anzeige_Assistent_Start, GBoo_Anzeige_Assistent_EBK,
                    GBoo_Assistent_Aktien,
                    GBoo_Assistent_Aktien_Intraday,
                    GBoo_Assistent_Buchen,
                    GBoo_Assistent_Konto_anlegen,
                    GBoo_Microfon = false;
        public static string GStr_Fibu_Informationen;

        /// <summary>
        /// Cash and giro account numbers with their class and row position in the chart of
        /// accounts. parameter_laden_kassenkonto reads all six from the settings table, using empty
        /// text and 0 when a row is missing. Parameter_speichern writes them under KASSENKONTO,
        /// KASSEX, KASSEY, GIROKONTO, GIROx and GIROy.
        /// </summary>
        public static string
            GStr_KassenKonto,
            GStr_GiroKonto;
        public static int
            GInt_KassenKonto_Klasse = 0, GInt_KassenKonto_Zeile = 0,
            GInt_GiroKonto_Klasse = 0, GInt_GiroKonto_Zeile = 0;
        public static int
            GInt_Fehler_Suche = 0;
        public const string GCStr_FKonten_DAT = "fkonten.dat";
        public const string GCStr_FKonten_REL = "fkonten.rel";
        /// <summary>
        /// The double-booking text is read from BUCHUNG_DOP_TEXT with its own fixed default. The
        /// booking-year field is not set in this class.
        /// </summary>
        public static string
            GStr_Buchung_doppelText,    // Bei doppelter Buchung Text vom Beleg
            GStr_BuchungsJahr;

        public static string
           GStr_Programmpfad,
           GStr_Dateiname,           // Parameterdatei
           GStr_Datei_Namen,       // übergebene Datei
           GStr_DateiPfad,         // übergebener Pfad
           GStr_Datei_Name;
        public const string
            GCStr_BankenBLZ_FinTS = "fints_institute.csv",    // Banken-BLZ für PCEASY-Programm für Banking FinTS
            GCStr_BankenBLZ_Custom = "custom_institute.csv";    // Banken-BLZ für PCEASY-Programm für Banking FinTS
        public static string
            GStr_Datenpfad_Buchungsjahr;   // Unterordner des Buchungsjahres    
        public static string
            GStr_Datenzusatz_Pfad;
        public const string
            GCStr_Pfad_HTML = "HTML/",
            GCStr_Pfad_Bilder = "Bilder/";

        public const string GCStr_Grundliste_Aktien = "HTML/Grundliste.html";
        public const string GCStr_Grundliste_Fonds = "HTML/GrundlisteFonds.html";
        public const string GCStr_MarkteAKM = "Maerkte.AKM";
        public static double
            GDou_AktienKurs_Datum;
        public static int GInt_Durchschnitts_Zeiträume_Auswahl = 0;

        /// <summary>
        /// In this class, only Parameter_FiBuPfad_speichern touches this pair. It writes the path
        /// under Fibu_Pfad. No loader here reads it back.
        /// </summary>
        public static string
            GStr_FiBu_Pfad,
            GStr_FiBu_Datei;
        public static string
            GStr_FIMAN_Pfad,
            GStr_FIMAN_Datei;
        /// <summary>
        /// Most *_Pfad fields below are filled by Parameter_Pfade_laden from the settings table.
        /// When a row is missing, they fall back to the client base path passed into
        /// Parameter_Laden. The *_Datei fields are not assigned in this class.
        /// </summary>
        public static string
            GStr_Budget_Pfad,
            GStr_Budget_Datei;
        public static string
            GStr_Draveno_Pfad,
            GStr_Draveno_Datei;
        public static string
            GStr_Op_d_Pfad,
            GStr_Op_d_Datei;
        public static string
            GStr_Op_k_Pfad,
            GStr_Op_k_Datei;
        public static string
            GStr_DarlehensEntwicklung_Pfad,
            GStr_DarlehensEntwicklung_Datei;
        /// <summary>
        /// Loaded by Parameter_laden_Überweisungen with the boot path as the default, not the
        /// client base path, and saved under Überweisungen_Pfad by two methods.
        /// </summary>
        public static string
            GStr_Überweisungen_Pfad,
            GStr_Überweisungen_Datei;
        public static string
            GStr_WirtschaftsDB_Pfad,
            GStr_WirtschaftsDB_Datei;

        /// <summary>
        /// Resolved as a chain. The standard path defaults to Konstante.Boot_EigeneDateien().
        /// Aktien_Pfad defaults to whatever the standard path resolved to. With neither row stored,
        /// both end up equal.
        /// </summary>
        public static string
            GStr_AktienDatenbank_Standard_Pfad,
            GStr_Aktien_Pfad,
            GStr_Aktien_Datei;
        public static string
            GStr_Steuern_Datei,
            GStr_Steuern_Pfad;
        public static string
            GStr_Intraday_Pfad,
            GStr_Intraday_Datei;
        public static string
            GStr_AktienIntraday_Pfad,
            GStr_AktienIntraday_Datei,
            GStr_AktienIntraday_Liste_Datei;

        public static string
            GStr_Internet_Pfad;
        public static string
            GStr_Immobilien_Pfad,
            GStr_Immobilien_Datei;
        public static string
            GStr_Fonds_Pfad,
            GStr_Fonds_Datei,
            GStr_Fonds_Bestand_Datei;


        public static string
            GStr_Bankleitzahlen_Pfad,
            GStr_Bankleitzahlen_Datei;
        public static string
            GStr_Standard_Datei = "FIMAN";


        public static bool
            GBoo_Modale_Ansicht = false;

        public static double
            _GDou_max_Darstellung_Artikel;
        /// <summary>
        /// Read and written under Aktien and max_Darstellung_Aktien in the client-prefixed section.
        /// The loader passes this field as its default, so 10000 stays in force until an entry is
        /// stored.
        /// </summary>
        public static double
            GDou_max_Darstellung_Aktien = 10000d;
        public static bool   // Update wird nur dann durchgeführt, wenn der Kurse akt ist!
            GBoo_KursListen_Nicht_Loeschen = false,
            GBoo_keine_Übernahme = false;
        /// <summary>
        /// Speculation period in days and tax rate. Both are read with their current values as
        /// defaults, so 365 and 25 apply until a stored entry exists.
        /// </summary>
        public static double
            GDou_Tage_Spekulationsfrist = 365,
            GDou_Spekulationsteuer_Satz = 25;

        public static bool GBoo_Assistent = false;
        public static int
          GInt_Titel_Einleitung = 0, GInt_Menue_Leiste_Anzeige = 0;   // Darstellungsart der Menüs

        /// <summary>
        /// Read in Parameter_Einleitung_laden from the per-user profile, each with default true,
        /// and written back by Parameter_Einleitung_speichern.
        /// </summary>
        public static bool
          GBoo_Einleitung_Anzeige = false,
          GBoo_Begruessung_Anzeige = false,
          GBoo_Lizenz_Anzeige = false;

        /// <summary>
        /// The Update flags are read in Parameter_laden_Standard with default false, and written in
        /// Parameter_speichern. Update_Zeit defaults to 5 there. GBoo_Netzwerk_vorhanden is not set
        /// in this class.
        /// </summary>
        public static bool
                GBoo_Netzwerk_vorhanden = false,
                GBoo_Update_Saldenliste = false,
                GBoo_Update_Vermoegensuebersicht = false,
                GBoo_Update_Depotverwaltung = false,
                GBoo_Update_Monatsabschluss = false,
                GBoo_Update_Budget = false,
                GBoo_Update_OnlineBanking = false,
                GBoo_Update_Internet = false,
                GBoo_Update_Journal = false;
        public static int
                GInt_Update_Zeit = 0,
                GInt_JournalVersion = 0,
                GInt_KontoauszugVersion = 0;
        /// <summary>
        /// Read and written as NachrichtenUhrzeitDarstellen in the client-prefixed Aktien section,
        /// with false as the default.
        /// </summary>
        public static bool
                GBoo_AktienNews_UhrzeitDarstellen = false;  // Datum und Uhrzeit bei News
        /// <summary>
        /// Not read or written by any method in this class.
        /// </summary>
        public static int GInt_Spekulationsteuer_Art;     // 0 = pauschal, 1 = individuell, 2 = auswertung

        public static bool GBoo_AktienDatenbank_geprueft = false;

        /// <summary>
        /// Set by Parameter_AktienDB_Check_laden from the per-user profile, with false as the
        /// default. The intraday counterparts below are not assigned in this class.
        /// </summary>
        public static bool
            GBoo_AktienDatenbank_beiStart_geprueft_Datenfelder1 = false,
            GBoo_AktienDatenbank_beiStart_geprueft_Indizierung = false;

        public static bool
                GBoo_IntradayDatenbank_geprueft = false,
                GBoo_IntradayDatenbank_beiStart_geprueft_Datenfelder1 = false,
                GBoo_IntradayDatenbank_beiStart_geprueft_Indizierung = false;

        public static bool GBoo_EBK_neuangelegt = false;

        /// <summary>
        /// Capacities for intraday data. The favorites array below gets one extra row, so indices 0
        /// through GCInt_IntradayKurse_Favoriten_MAX are valid. GCInt_KursListen gives one column
        /// per list, six in all.
        /// </summary>
        public const int
                GCInt_IntradayKurse_Index_MAX = 20,
                GCInt_IntradayKurse_Favoriten_MAX = 100,
                GCInt_IntradayKurse_NeueWerte_MAX = 20,
                GCInt_IntradayKurse_Grafik_MAX = 1,
                GCInt_IntradayKurse_MiniGrafik_MAX = 20,
                GCInt_IntradayKurse_MetroKurse_MAX = 20,
                GCInt_KursListen = 6,
                GCInt_IntradayMaxListen = 5;

        /// <summary>
        /// Indexed by row, then by list. The count array on the next line is sized by the same list
        /// constant, so both share list indices 0 to 5.
        /// </summary>
        public static KursWert[,] GKla_IntradayKurse_Favoriten_Inhalt = new KursWert[GCInt_IntradayKurse_Favoriten_MAX + 1, GCInt_KursListen];
        public static int[] GInt_IntradayKurse_Favoriten_Anzahl = new int[GCInt_KursListen];
        public static List<FIMANAktienName> GKla_IntradayKurse_NeueWerte_Inhalt = new List<FIMANAktienName>();
        /// <summary>
        /// Prefix and suffix text for up to seven quote sources. Parameter_laden_Intraday loads
        /// them and Parameter_speichern_Intraday saves them. Slot 2 is stored under the key
        /// Anbieter_Kurse_Link2a in both directions, and the suffixes mostly default to empty text.
        /// </summary>
        public static string
            GStr_Anbieter_Kurse_Link1,
            GStr_Anbieter_Kurse_Link2,
            GStr_Anbieter_Kurse_Link3,
            GStr_Anbieter_Kurse_Link4,
            GStr_Anbieter_Kurse_Link5,
            GStr_Anbieter_Kurse_Link6,
            GStr_Anbieter_Kurse_Link7,
            GStr_Anbieter_Kurse_LinkEnde1,
            GStr_Anbieter_Kurse_LinkEnde2,
            GStr_Anbieter_Kurse_LinkEnde3,
            GStr_Anbieter_Kurse_LinkEnde4,
            GStr_Anbieter_Kurse_LinkEnde5,
            GStr_Anbieter_Kurse_LinkEnde6,
            GStr_Anbieter_Kurse_LinkEnde7;
        /// <summary>
        /// All four are read in Parameter_laden_Intraday with default 0.
        /// Parameter_speichern_Intraday writes back the last three, but not GInt_Anbieter_Kennung.
        /// </summary>
        public static int GInt_Anbieter_Kennung = 0;
        public static int GInt_Schlußkurse_Automatik = 0;
        public static int GInt_Update_Automatik = 0;
        public static int GInt_Update_Quelle = 0;
        /// <summary>
        /// The intraday interval defaults to 1 when loaded. The two refresh intervals default to 0.
        /// </summary>
        public static int GInt_Boerse_heute_Update_Intervall_Intraday;
        public static int GInt_Boerse_heute_Update_Intervall_AktualisierungNachrichten = 0;
        public static int GInt_Boerse_heute_Update_Intervall_AktualisierungKurse = 0;
        public static bool GBoo_Boerse_heute_Update_AutoImport = false;
        public static bool GBoo_Boerse_heute_Update_FTP = false;
        public static int GInt_Boerse_heute_BoersenzeitName = 0;
        /// <summary>
        /// Closing times are kept as text and default to 18:15 and 22:15 when no row is stored.
        /// </summary>
        public static string
            GStr_Boerse_heute_BoersenschlussZeit1,
            GStr_Boerse_heute_BoersenschlussZeit2;
        /// <summary>
        /// Exchange selection values per source. Each is read from a key ending in _Boersenplatz,
        /// with default 0, and saved one at a time by its own small saver. The TageZurueck field
        /// defaults to 1 under its own key instead. The download time is stored as
        /// Intraday_Update_Boerse_ab.
        /// </summary>
        public static int
            GInt_Boerse_heute_BoersenschlussZeit_AktienBoerseDe = 0,
            GInt_Boerse_heute_BoersenschlussZeit_CortalConsorsDe = 0,
            GInt_Boerse_heute_BoersenschlussZeit_KurseDe = 0,
            GInt_Boerse_heute_BoersenschlussZeit_DownloadYahooDe = 0,
            GInt_Boerse_heute_BoersenschlussZeit_FinanzpartnerDe = 0,
            GInt_Boerse_heute_BoersenschlussZeit_MsciCom = 0,
            GInt_TageZurueck_MsciCom,
            GInt_Boerse_heute_BoersenschlussZeit_FinanznachrichtenDe = 0,
            GInt_Boerse_heute_BoersenschlussZeit_BoerseFrankfurtDe = 0,
            GInt_Boerse_heute_BoersenschlussZeit_ArivaDe_Indexes = 0,
            GInt_Boerse_heute_BoersenschlussZeit_OnvistaDe = 0,
            GInt_Boerse_heute_BoersenschlussZeit_FinanzenNet = 0,
            GInt_Boerse_heute_BoersenschlussZeit_Marketstack = 0,
            GInt_Boerse_heute_BoersenschlussZeit_Leeway = 0,
            GInt_Boerse_heute_BoersenschlussZeit_NtvDe = 0,
            GInt_Boerse_heute_BoersenschlussZeit_WaehrungsanbieterECB = 0,
            GInt_Boerse_heute_BoersenschlussDownloadzeit = 0;
        public static string
            GStr_Boerse_heute_Update_Pfad;
        /// <summary>
        /// Not kept in the table. It is read from and written to profile 0, under the Intraday
        /// section with the client prefix "Mandant-&lt;name&gt;-".
        /// </summary>
        public static int GInt_Boerse_heute_Update_Rolle_SERVER_WORKSTATION = 0;
        public static TYPE_DEF_BOERSE_HEUTE_ABFRAGE GT_Boerse_heute_Abfrage;

        /// <summary>
        /// Source switches, each read with default false by Parameter_laden_Intraday_Anbieter, and
        /// written under the same key by Parameter_speichern_Intraday_Anbieter.
        /// </summary>
        public static bool
                GBoo_Anbieter_BoerseFrankfurtDe = false,
                GBoo_Anbieter_AktienBoerseDe = false,
                GBoo_Anbieter_CortalConsorsDe_Liste = false,
                GBoo_Anbieter_ArivaDe_Indexes = false,
                GBoo_Anbieter_OnVistaDe = false,
                GBoo_Anbieter_FinanzenNet = false;
        public const int GCInt_IntradayNews_Max_Links = 200;
        public static TYPE_DEF_NEWS[] GStr_IntradayNews = new TYPE_DEF_NEWS[GCInt_IntradayNews_Max_Links + 1]; // max. 200 Links + 1
        public static int GInt_IntradayNews_Links_Anzahl = 0;
        public static bool GBoo_Intraday_alte_Kurse_loeschen;
        public static bool GBoo_Internet_Updates_Aufruf_Automatik = false;  // während Update Internet im Hintergrund starten
        /// <summary>
        /// Read from the unprefixed Intraday section of profile 0 with default false, and written
        /// back by Parameter_speichern_Intraday.
        /// </summary>
        public static bool GBoo_Kurs_Direkt_Update_heute = false;
        /// <summary>
        /// Not assigned in this class. The Parameter_letztes_Update_* methods store and return the
        /// last-update stamps as text instead.
        /// </summary>
        public static DateTime GDat_Kurs_Direkt_Update_letztes_Update_Date, GDat_Kurs_Direkt_Update_letztes_Update_Time, GDat_Kurs_Direkt_Update_letztes_Update_Ende;

        public static bool GBoo_ProgrammGeStartet = false;

        /// <summary>
        /// Window mode per view. Parameter_laden_Standard reads the first five from the
        /// client-prefixed Fenster section of profile 4, each with default true, and
        /// Parameter_speichern writes the same five. The document flag is neither loaded nor saved
        /// here.
        /// </summary>
        public static bool
                GBoo_FensterMDIDarstellung_BoerseHeute = true,
                GBoo_FensterMDIDarstellung_Depotverwaltung = true,
                GBoo_FensterMDIDarstellung_Kursvergleich = true,
                GBoo_FensterMDIDarstellung_Kursverwaltung = true,
                GBoo_FensterMDIDarstellung_Kursfavoriten = true,
                GBoo_FensterMDIDarstellung_DokumentAnzeige = false;

        /// <summary>
        /// Startup loader. It runs each settings group in a fixed order under one catch. The
        /// language switch comes first. The database description must exist before any table read,
        /// and Parameter_Pfade_laden takes the server from FIMANDatenbank.GSQLServer rather than
        /// from a parameter. Loaders that rethrow, such as Parameter_laden_Fibu and
        /// Parameter_laden_Überweisungen, end the sequence. When one does, every later step is
        /// skipped.
        /// </summary>
        public static void Parameter_Laden(bool LBoo_Meldung, string LStr_Mandanten_Pfad, System.Windows.Forms.NotifyIcon NotifyIcon1)
        {
            try
            {
                // Runs first, so the chosen language is switched before any other group loads.
                Parameter_Einleitung_laden(NotifyIcon1);

                // Builds the database description from the client's Datenbank section and
                // publishes it globally. Every table read after this goes through it. With format
                // keineDatenbank_0, each of those reads just returns its default.
                FIMANDatenbank.GSQLServer = Parameter_Datenbanken_laden(INI.INI_Mandanten_Namen(), NotifyIcon1);
                SQLDatenbank LSQLServer = FIMANDatenbank.GSQLServer;
                // Catches its own errors without rethrowing, so a failure inside it does not stop
                // the steps below.
                Parameter_Allgemein_Laden(NotifyIcon1, LSQLServer);
                parameter_laden_gitter(NotifyIcon1, LSQLServer);
                Parameter_laden_Assistenten(NotifyIcon1);
                FIMANStammdaten.Parameter_laden_Stamm(NotifyIcon1);
                Parameter_Pfade_laden(LStr_Mandanten_Pfad, NotifyIcon1);
                // Logs and rethrows. A failed read here ends Parameter_Laden before the Fibu, MWST
                // and later groups load.
                Parameter_laden_Überweisungen(LSQLServer);

                // Rethrows after showing its own message. The error is then shown a second time by
                // the catch below, and the groups after it are skipped.
                Parameter_laden_Fibu(NotifyIcon1, LSQLServer);
                Parameter_laden_MWST(LSQLServer, NotifyIcon1);
                parameter_laden_kassenkonto(NotifyIcon1, LSQLServer);
                // Reads the numbers file from disk rather than the table, so it does not depend on
                // the database description.
                Parameter_laden_Nummern(NotifyIcon1);
                FIMANOp.Parameter_laden_OP(INI.INI_Mandanten_Namen(), NotifyIcon1);
                // LBoo_Meldung is only passed on to this call.
                FENROLORModule.Module_laden(LBoo_Meldung, NotifyIcon1);
                // Rethrows after its message, so a failure here skips the mail settings on the
                // next line.
                Parameter_laden_Intraday(NotifyIcon1, LSQLServer);
                FIMANMail.Parameter_eMail_laden(NotifyIcon1);
            }
            catch (Exception ex)
            {
                // Shows the error and returns normally. Fields not loaded by then keep their
                // initializers or earlier values.
                FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Parameter_Laden", ex, ex.Message, true, true, false);
            }
        }
        /// <summary>
        /// Reads general per-client options, the default time, the standard user options and the
        /// stock settings. Most INI keys sit in the client-prefixed Allgemein section of profile 2.
        /// The background-image and top-chart keys use the plain Allgemein section. A failure at
        /// any step is shown and the remaining steps are skipped. Nothing is rethrown.
        /// </summary>
        public static void Parameter_Allgemein_Laden(System.Windows.Forms.NotifyIcon NotifyIcon1, SQLDatenbank LSQLServer)
        {
            FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
            try
            {
                // The Sort key is written back under the same section by Parameter_speichern, with
                // the field of the same meaning.
                GBoo_Sortierte_Ausgabe = INI.Read(INI.INI_Mandanten_Namen() + "Allgemein", "Sort", false, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                GBoo_alte_Termine_sichern = INI.Read(INI.INI_Mandanten_Namen() + "Allgemein", "Alte_Termine", true, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                GBoo_Buchen_BelegText_lassen = INI.Read(INI.INI_Mandanten_Namen() + "Allgemein", "Buchen_Beleg", true, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);

                GBoo_Kontoauszug_mehrzeilig_anzeigen = INI.Read(INI.INI_Mandanten_Namen() + "Allgemein", "Kontoauszug_mehrzeilig_anzeigen", false, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                GBoo_Buchen_DatumText_lassen = INI.Read(INI.INI_Mandanten_Namen() + "Allgemein", "Buchen_Datum", true, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                GBoo_Buchen_SollText_lassen = INI.Read(INI.INI_Mandanten_Namen() + "Allgemein", "Buchen_Soll", false, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                GBoo_Buchen_HabenText_lassen = INI.Read(INI.INI_Mandanten_Namen() + "Allgemein", "Buchen_Haben", false, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                GBoo_Buchen_BuchungsText_lassen = INI.Read(INI.INI_Mandanten_Namen() + "Allgemein", "Buchen_Text", false, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                // The plain section name is used here and at the next line, and
                // Parameter_speichern writes the same plain section, so the two stay paired.
                GBoo_Hauptmenue_HinterGrundBild = INI.Read("Allgemein", "Hauptmenue_HinterGrundBild", true, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                GStr_Hauptmenue_HinterGrundBild_Datei = INI.Read("Allgemein", "Hauptmenue_HinterGrundBild_Datei", "backgr", INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                GBoo_Saldenliste_nachBuchung_korrigieren = INI.Read(INI.INI_Mandanten_Namen() + "Allgemein", "BS_Saldenliste", false, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                GBoo_ZwischenBilanz_im_ErweitertemModus = INI.Read(INI.INI_Mandanten_Namen() + "Allgemein", "Zwi_Bi_erweitert", true, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                // The standard time is stored as short time text and read back as such; without a row it is midnight.
                GDat_Standard_Uhrzeit = DateTime.Parse(Get_Parameter_Mandant_DB("Standard_Uhrzeit", "00:00", LSQLServer, LFIM_Mandant));
                // Loads the per-user options. It is reached only after the time above has parsed.
                Parameter_laden_Standard(NotifyIcon1);
                // Goes through the double overload of the table reader. With no row or no
                // database, the address limit is 10000.
                FIMANAdresse.Max_Darstellung_Adressen = Get_Parameter_Mandant_DB("max_Darstellung_Adressen", (double)10000, LSQLServer, LFIM_Mandant);
                // Both top-chart values default to empty text and are written back to the same
                // plain Allgemein section by Parameter_speichern.
                FIMANAufEinenBlick.GStr_AufEinenBlick_Top_Chart_Name = INI.Read("Allgemein", "Auf_Einen_Blick_Top_Chart_Name", "", INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                FIMANAufEinenBlick.GStr_AufEinenBlick_Top_Chart_Nummer = INI.Read("Allgemein", "Auf_Einen_Blick_Top_Chart_Nummer", "", INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                // Parameter_Aktien_laden rethrows after its own message. The catch below then
                // shows the error again, and the check flags and chart colours after it are not
                // set.
                Parameter_Aktien_laden(INI.INI_Mandanten_Namen(), NotifyIcon1);
                // Has no catch of its own, so its errors land in the catch of this method.
                FIMANParameter.Parameter_AktienDB_Check_laden();
                FIMANFarben.Farben_Chart_festlegen();
            }
            catch (Exception ex)
            {
                FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Parameter_Laden_Allgemein", ex, ex.Message, true, true, false);
            }
        }
        /// <summary>
        /// Builds a new SQLDatenbank from the client's Datenbank section in profile 1 and returns
        /// it even when a read fails. In that case, properties set before the failure keep their
        /// read values. The rest keep whatever the new object held. Parameter_Datenbanken_speichern
        /// writes the same keys back.
        /// </summary>
        public static SQLDatenbank Parameter_Datenbanken_laden(string LStr_INI_Mandanten_Namen, System.Windows.Forms.NotifyIcon NotifyIcon1)
        {
            FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
            SQLDatenbank LSQLServer = new SQLDatenbank();
            try
            {
                // The server name defaults to localhost. Instance, user name, password, database
                // name, file name and path default to empty text. Integrated security defaults to
                // true.
                LSQLServer.SQLServerName = INI.Read(LStr_INI_Mandanten_Namen + "Datenbank", "SQLServerName", "localhost", INI.INIPROFIL.SERVER_MANDANT_1, LFIM_Mandant);
                LSQLServer.SQLServerInstanz = INI.Read(LStr_INI_Mandanten_Namen + "Datenbank", "SQLServerInstanz", "", INI.INIPROFIL.SERVER_MANDANT_1, LFIM_Mandant);
                LSQLServer.SQLServerUsername = INI.Read(LStr_INI_Mandanten_Namen + "Datenbank", "SQLServerUsername", "", INI.INIPROFIL.SERVER_MANDANT_1, LFIM_Mandant);
                LSQLServer.SQLServerUserPW = INI.Read(LStr_INI_Mandanten_Namen + "Datenbank", "SQLServerUserPW", "", INI.INIPROFIL.SERVER_MANDANT_1, LFIM_Mandant);
                LSQLServer.SQLServerintegrierteSicherheit = INI.Read(LStr_INI_Mandanten_Namen + "Datenbank", "SQLServerintegrierteSicherheit", true, INI.INIPROFIL.SERVER_MANDANT_1, LFIM_Mandant);
                LSQLServer.SQLServerFIMANgefunden = INI.Read(LStr_INI_Mandanten_Namen + "Datenbank", "SQLServerFIMANgefunden", false, INI.INIPROFIL.SERVER_MANDANT_1, LFIM_Mandant);
                LSQLServer.SQLServerDatabaseName = INI.Read(LStr_INI_Mandanten_Namen + "Datenbank", "SQLServerDatabaseName", "", INI.INIPROFIL.SERVER_MANDANT_1, LFIM_Mandant);
                LSQLServer.Dateiname = INI.Read(LStr_INI_Mandanten_Namen + "Datenbank", "Dateiname", "", INI.INIPROFIL.SERVER_MANDANT_1, LFIM_Mandant);
                LSQLServer.DateiPfad = INI.Read(LStr_INI_Mandanten_Namen + "Datenbank", "DateiPfad", "", INI.INIPROFIL.SERVER_MANDANT_1, LFIM_Mandant);
                // The format is stored as an integer and starts at 0, which the cast below turns
                // into keineDatenbank_0 when no entry exists.
                int
            LInt_Fomat = 0;
                LInt_Fomat = INI.Read(LStr_INI_Mandanten_Namen + "Datenbank", "Format", LInt_Fomat, INI.INIPROFIL.SERVER_MANDANT_1, LFIM_Mandant);
                // The stored integer is cast straight to the enum. For example, 5 gives
                // SQLCompact_5 and, through the switch, SQLCompact access.
                LSQLServer.SQLDatenbankFormat = (DatenbankFormat)LInt_Fomat;
                // Format decides the access route. A format with no case below leaves Zugriffsart
                // as the new object set it, because there is no default branch.
                switch (LSQLServer.SQLDatenbankFormat)
                {
                    case DatenbankFormat.keineDatenbank_0:
                        // No database: every Get_Parameter_Mandant_DB call then returns its
                        // default without a table read.
                        LSQLServer.Zugriffsart = ENUM_DB.NICHT_FESTGELEGT;
                        break;
                    case DatenbankFormat.SQL2005Express_1:
                    // Both server formats share one access route.
                    case DatenbankFormat.SQL2005Server_2:
                        LSQLServer.Zugriffsart = ENUM_DB.SQLSERVER;
                        break;
                    case DatenbankFormat.SQLCompact_5: // V.4
                        LSQLServer.Zugriffsart = ENUM_DB.SQLCompact;
                        break;
                    case DatenbankFormat.SQLite_6:
                        LSQLServer.Zugriffsart = ENUM_DB.SQLite;
                        break;

                }
            }
            catch (Exception ex)
            {
                FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Parameter_laden_Datenbanken", ex, ex.Message, true, true, false);
            }
            return LSQLServer;
        }
        /// <summary>
        /// Reads the print range from the client's Drucken section in profile 2. It then reads the
        /// tax text, viewer path, currency settings and double-booking text from the settings
        /// table. Unlike most loaders here, it rethrows, so Parameter_Laden stops once it fails.
        /// </summary>
        public static void Parameter_laden_Fibu(System.Windows.Forms.NotifyIcon NotifyIcon1, SQLDatenbank LSQLServer)
        {
            FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
            try
            {
                // An unset range covers the whole year: day 1 of month 1 to day 31 of month 12.
                GInt_VTag = INI.Read(INI.INI_Mandanten_Namen(FIMANMandant.GMandant) + "Drucken", "Von_Tag", 1, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                GInt_VMonat = INI.Read(INI.INI_Mandanten_Namen(FIMANMandant.GMandant) + "Drucken", "Von_Monat", 1, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                GInt_BTag = INI.Read(INI.INI_Mandanten_Namen(FIMANMandant.GMandant) + "Drucken", "Bis_Tag", 31, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                GInt_BMonat = INI.Read(INI.INI_Mandanten_Namen(FIMANMandant.GMandant) + "Drucken", "Bis_Monat", 12, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                GStr_Steuer_Text = Get_Parameter_Mandant_DB("STEUER_TEXT", "X", LSQLServer, LFIM_Mandant);
                GStr_T_Online_Viewer_Pfad = Get_Parameter_Mandant_DB("T_Online_Viewer", Konstante.BootPfad(), LSQLServer, LFIM_Mandant);
                // Parameter_Währung_Laden rethrows. A failure there leaves GStr_Buchung_doppelText
                // unread and passes through this method's catch.
                Parameter_Währung_Laden(INI.INI_Mandanten_Namen(FIMANMandant.GMandant), LSQLServer);
                GStr_Buchung_doppelText = Get_Parameter_Mandant_DB("BUCHUNG_DOP_TEXT", "-DoB-", LSQLServer, LFIM_Mandant);
            }
            catch (Exception ex)
            {
                FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Parameter_Laden_Fibu", ex, ex.Message, true, true, false);
                throw;
            }
        }
        /// <summary>
        /// Reads the column for the running total in the account statement, with default 1, and
        /// whether accounts are shown by number or by name, with default false. Errors are shown
        /// and not rethrown.
        /// </summary>
        public static void parameter_laden_gitter(System.Windows.Forms.NotifyIcon NotifyIcon1, SQLDatenbank LSQLServer)
        {
            FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
            try
            {
                GInt_Kontoauszug_Spalte_ZwischenSumme = INI.Read(INI.INI_Mandanten_Namen(FIMANMandant.GMandant) + "Allgemein", "Spalte_Kontoauszug", 1, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                GBoo_KontoNummer_Anzeige_oder_Namen = Get_Parameter_Mandant_DB("KONTO_ANZEIGE", false, LSQLServer, LFIM_Mandant);
            }
            catch (Exception ex)
            {
                FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Parameter_Laden_Gitter", ex, ex.Message, true, true, false);
            }
        }
        /// <summary>
        /// Reads the language and the three intro flags from the per-user profile, then switches
        /// the language. The switch sits outside the try, so it still runs after a failed read,
        /// using whatever GInt_Sprache held at that point.
        /// </summary>
        public static void Parameter_Einleitung_laden(System.Windows.Forms.NotifyIcon NotifyIcon1)
        {
            FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
            try
            {
                FIMANSprache.GInt_Sprache = INI.Read("Allgemein", "Sprache", 0, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                GBoo_Einleitung_Anzeige = INI.Read("Allgemein", "Einleitung_Anzeigen", true, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                GBoo_Begruessung_Anzeige = INI.Read("Allgemein", "Begruessung_Anzeigen", true, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                GBoo_Lizenz_Anzeige = INI.Read("Allgemein", "Lizenzhinweis_Anzeigen", true, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
            }
            catch (Exception ex) { FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "FIMANParameter:Parameter_Einleitung_laden", ex, ex.Message, true, true, false); }
            // Runs on every path through this method, success or failure.
            FIMANSprache.SpracheUmschalten(FIMANSprache.GInt_Sprache, NotifyIcon1);
        }
        /// <summary>
        /// Writes the same four keys that Parameter_Einleitung_laden reads, to the per-user
        /// profile. It rethrows after showing the error, so the caller learns when saving failed.
        /// </summary>
        public static void Parameter_Einleitung_speichern(System.Windows.Forms.NotifyIcon NotifyIcon1)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                INI.Write("Allgemein", "Sprache", FIMANSprache.GInt_Sprache, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                INI.Write("Allgemein", "Einleitung_Anzeigen", GBoo_Einleitung_Anzeige, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                INI.Write("Allgemein", "Begruessung_Anzeigen", GBoo_Begruessung_Anzeige, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                INI.Write("Allgemein", "Lizenzhinweis_Anzeigen", GBoo_Lizenz_Anzeige, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
            }
            catch (Exception ex) { FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "FIMANParameter:Parameter_Einleitung_speichern", ex, ex.Message, true, true, false); throw; }
        }
        /// <summary>
        /// Reads the AFA section of profile 5. With no entry, the limit is 410 and the info text is
        /// the fixed default. Parameter_Laden does not call this method.
        /// </summary>
        public static void Parameter_laden_AFA(System.Windows.Forms.NotifyIcon NotifyIcon1)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                FIMANAfa.AFA_Grenze = INI.Read("AFA", "AFA_Grenze", 410d, INI.INIPROFIL.LOKALE_GLOBALE_EINSTELLUNGEN_5, LFIM_Mandant);
                FIMANAfa.AFA_Info = INI.Read("AFA", "AFA_Info", "gültig seit 01.01.2008", INI.INIPROFIL.LOKALE_GLOBALE_EINSTELLUNGEN_5, LFIM_Mandant);
            }
            catch (Exception ex) { FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Parameter_laden_AFA", ex, ex.Message, true, true, false); }
        }
        /// <summary>
        /// Reads the assistant flags, the language and two help flags from the per-user profile,
        /// then the microphone option from the client section. Every flag defaults to true when no
        /// entry exists. Errors are shown and not rethrown.
        /// </summary>
        public static void Parameter_laden_Assistenten(System.Windows.Forms.NotifyIcon NotifyIcon1)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                GBoo_Anzeige_Assistent_EBK = INI.Read("Allgemein", "Anzeige_Assistent_EBK", true, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                GBoo_Anzeige_Assistent_Start = INI.Read("Allgemein", "Anzeige_Assistent_Start", true, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                // Same key as in Parameter_Einleitung_laden, so it normally yields the same value.
                // The language is not switched again here.
                FIMANSprache.GInt_Sprache = INI.Read("Allgemein", "Sprache", 0, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                GBoo_Assistent_Aktien = INI.Read("Allgemein", "Assistent_Aktien", true, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                GBoo_Assistent_Aktien_Intraday = INI.Read("Allgemein", "Assistent_Aktien_Intraday", true, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                // These two flags live on Help, not on this class, but are kept with the assistant
                // options. Parameter_Assistent_Speichern writes them back.
                Help.GBoo_Anzeige_Assistent_Merlin = INI.Read("Allgemein", "Merlin", true, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                Help.GBoo_Anzeige_Fehler404 = INI.Read("Allgemein", "Fehler404", true, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                GBoo_Auto_Update_Berechnung = INI.Read("Allgemein", "Auto_Update_Berechnung", true, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                GBoo_Assistent_Buchen = INI.Read("Allgemein", "Assistent_Buchen", true, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                GBoo_Assistent_Konto_anlegen = INI.Read("Allgemein", "Assistent_Konto_anlegen", true, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                // Catches its own errors, so a microphone read failure never reaches the catch of
                // this method.
                Parameter_laden_Microfon(NotifyIcon1);
            }
            catch (Exception ex) { FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Parameter_laden_Assistenten", ex, ex.Message, true, true, false); }
        }
        /// <summary>
        /// Reads the microphone flag from the client-prefixed Allgemein section of profile 2, with
        /// default false. The error label it passes names the assistants loader.
        /// </summary>
        public static void Parameter_laden_Microfon(System.Windows.Forms.NotifyIcon NotifyIcon1)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                GBoo_Microfon = INI.Read(INI.INI_Mandanten_Namen(FIMANMandant.GMandant) + "Allgemein", "Microfon", false, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
            }
            catch (Exception ex) { FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Parameter_laden_Assistenten", ex, ex.Message, true, true, false); }
        }
        /// <summary>
        /// Keeps one format per booking year: the year text is appended to Kontenplan_Format_, so
        /// each year has its own row. With no row or no database, the format is 0. There is no
        /// catch, so table errors reach the caller.
        /// </summary>
        public static void Parameter_Laden_Kontenplan_Format(string LStr_Buchungsjahr, SQLDatenbank LSQLServer)
        {
            FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
            int
                LInt_Default = 0; //bis zum Jahr 2,147,483,647 (umgestellt auf int)
            FIMANKontenplan.GInt_Kontenplan_Format = FIMANParameter.Get_Parameter_Mandant_DB("Kontenplan_Format_" + LStr_Buchungsjahr, LInt_Default, LSQLServer, LFIM_Mandant);
        }
        /// <summary>
        /// Writes the per-year key read by Parameter_Laden_Kontenplan_Format. The description text
        /// carries the same year suffix.
        /// </summary>
        public static void Parameter_speichern_Kontenplan_Format(string LStr_Buchungsjahr, SQLDatenbank LSQLServer)
        {
            FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
            FIMANParameter.Set_Parameter_Mandant_DB("Kontenplan_Format_" + LStr_Buchungsjahr, "Kontenplan-Format-" + LStr_Buchungsjahr, FIMANKontenplan.GInt_Kontenplan_Format, LSQLServer, LFIM_Mandant);
        }
        /// <summary>
        /// Reads two banking options from the client-prefixed Banking section of profile 0. The
        /// monitor defaults to off and the amount to 100. Parameter_Laden does not call this
        /// method.
        /// </summary>
        public static void Parameter_Laden_Banking(System.Windows.Forms.NotifyIcon NotifyIcon1)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                FIMANUeberweisung.GBoo_HBCI_Monitor_anzeigen = INI.Read(INI.INI_Mandanten_Namen(FIMANMandant.GMandant) + "Banking", "HBCI_Monitor_anzeigen", false, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
                FIMANUeberweisung.GDou_BetragSicherheitsabfrageBanking = INI.Read(INI.INI_Mandanten_Namen(FIMANMandant.GMandant) + "Banking", "BetragSicherheitsabfrageBanking", 100, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
            }
            catch (Exception ex) { FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Parameter_Laden_Banking", ex, ex.Message, true, true, false); }
        }
        /// <summary>
        /// Counterpart of Parameter_Laden_Banking: the same two keys and profile. Errors are shown
        /// and not rethrown.
        /// </summary>
        public static void Parameter_Speichern_Banking(System.Windows.Forms.NotifyIcon NotifyIcon1)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                INI.Write(INI.INI_Mandanten_Namen(FIMANMandant.GMandant) + "Banking", "HBCI_Monitor_anzeigen", FIMANUeberweisung.GBoo_HBCI_Monitor_anzeigen, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
                INI.Write(INI.INI_Mandanten_Namen(FIMANMandant.GMandant) + "Banking", "BetragSicherheitsabfrageBanking", FIMANUeberweisung.GDou_BetragSicherheitsabfrageBanking, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
            }
            catch (Exception ex) { FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Parameter_Speichern_Banking", ex, ex.Message, true, true, false); }
        }
        /// <summary>
        /// Reads the two quick-display options of the price view from the client-prefixed Boerse
        /// section of profile 0. Both default to true.
        /// </summary>
        public static void Parameter_Laden_Boerse(System.Windows.Forms.NotifyIcon NotifyIcon1)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                FIMANAktienName.Kursverwaltung_Schnellanzeige_Chart = INI.Read(INI.INI_Mandanten_Namen(FIMANMandant.GMandant) + "Boerse", "Kursverwaltung_Schnellanzeige_Chart", true, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
                FIMANAktienName.Kursverwaltung_Schnellanzeige_News = INI.Read(INI.INI_Mandanten_Namen(FIMANMandant.GMandant) + "Boerse", "Kursverwaltung_Schnellanzeige_News", true, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
            }
            catch (Exception ex) { FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Parameter_Laden_Boerse", ex, ex.Message, true, true, false); }
        }
        /// <summary>
        /// Writes the two keys read by Parameter_Laden_Boerse back to the same section and profile.
        /// </summary>
        public static void Parameter_Speichern_Boerse(System.Windows.Forms.NotifyIcon NotifyIcon1)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                INI.Write(INI.INI_Mandanten_Namen(FIMANMandant.GMandant) + "Boerse", "Kursverwaltung_Schnellanzeige_Chart", FIMANAktienName.Kursverwaltung_Schnellanzeige_Chart, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
                INI.Write(INI.INI_Mandanten_Namen(FIMANMandant.GMandant) + "Boerse", "Kursverwaltung_Schnellanzeige_News", FIMANAktienName.Kursverwaltung_Schnellanzeige_News, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);

            }
            catch (Exception ex) { FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Parameter_Speichern_Boerse", ex, ex.Message, true, true, false); }
        }
        /// <summary>
        /// Loads the cash and giro account numbers and their positions from the settings table.
        /// Numbers default to empty text and positions to 0. Errors are shown and not rethrown.
        /// </summary>
        public static void parameter_laden_kassenkonto(System.Windows.Forms.NotifyIcon NotifyIcon1, SQLDatenbank LSQLServer)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                GStr_KassenKonto = Get_Parameter_Mandant_DB("KASSENKONTO", "", LSQLServer, LFIM_Mandant);
                GInt_KassenKonto_Klasse = Get_Parameter_Mandant_DB("KASSEX", 0, LSQLServer, LFIM_Mandant);
                GInt_KassenKonto_Zeile = Get_Parameter_Mandant_DB("KASSEY", 0, LSQLServer, LFIM_Mandant);
                GStr_GiroKonto = Get_Parameter_Mandant_DB("GIROKONTO", "", LSQLServer, LFIM_Mandant);
                GInt_GiroKonto_Klasse = Get_Parameter_Mandant_DB("GIROx", 0, LSQLServer, LFIM_Mandant);
                GInt_GiroKonto_Zeile = Get_Parameter_Mandant_DB("GIROy", 0, LSQLServer, LFIM_Mandant);
            }
            catch (Exception ex) { FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Parameter_Laden_Kassenkonto", ex, ex.Message, true, true, false); }
        }
        /// <summary>
        /// Fills every font field from the Schrift section of profile 0. There is no try/catch, so
        /// a failing read, or a size Convert.ToSingle cannot convert, propagates to the caller and
        /// leaves later fonts unread. Every font falls back to the same default face, and every
        /// size to LFlo_default.
        /// </summary>
        public static void Schrift_Laden()
        {
            FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
            // Shared default size for all twelve font entries below.
            float LFlo_default=12;
            //Textboxen
            GStr_SchriftTextboxen.FONT = INI.Read("Schrift", "TextboxenFont", "Microsoft Sans Serif", INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
            GStr_SchriftTextboxen.SIZE = Convert.ToSingle(INI.Read("Schrift", "TextboxenSize", LFlo_default, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant));
            //Alle Listen
            GStr_SchriftListen_Standard.FONT = INI.Read("Schrift", "ListenFont_Standard", "Microsoft Sans Serif", INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
            GStr_SchriftListen_Standard.SIZE = Convert.ToSingle(INI.Read("Schrift", "ListenSize_Standard", LFlo_default, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant));

            //Alle Listen
            GStr_SchriftListen_AufEinenBlick.FONT = INI.Read("Schrift", "ListenFont_AufEinenBlick", "Microsoft Sans Serif", INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
            GStr_SchriftListen_AufEinenBlick.SIZE = Convert.ToSingle(INI.Read("Schrift", "ListenSize_AufEinenBlick", LFlo_default, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant));

            //Saldenliste
            GStr_SchriftListen_Saldenliste.FONT = INI.Read("Schrift", "ListenFont_Saldenliste", "Microsoft Sans Serif", INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
            GStr_SchriftListen_Saldenliste.SIZE = Convert.ToSingle(INI.Read("Schrift", "ListenSize_Saldenliste", LFlo_default, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant));
            // Kursverwaltung
            GStr_SchriftListen_Kursverwaltung.FONT = INI.Read("Schrift", "ListenFont_Kursverwaltung", "Microsoft Sans Serif", INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
            GStr_SchriftListen_Kursverwaltung.SIZE = Convert.ToSingle(INI.Read("Schrift", "ListenSize_Kursverwaltung", LFlo_default, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant));
            //Intraday heute
            GStr_SchriftListen_BoerseHeute.FONT = INI.Read("Schrift", "ListenFont_BoerseHeute", "Microsoft Sans Serif", INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
            GStr_SchriftListen_BoerseHeute.SIZE = Convert.ToSingle(INI.Read("Schrift", "ListenSize_BoerseHeute", LFlo_default, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant));
            // Depotverwltung
            GStr_SchriftListen_Depotverwaltung.FONT = INI.Read("Schrift", "ListenFont_Depotverwaltung", "Microsoft Sans Serif", INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
            GStr_SchriftListen_Depotverwaltung.SIZE = Convert.ToSingle(INI.Read("Schrift", "ListenSize_Depotverwaltung", LFlo_default, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant));
            //Kursliste
            GStr_SchriftListen_Kursliste.FONT = INI.Read("Schrift", "ListenFont_Kursliste", "Microsoft Sans Serif", INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
            GStr_SchriftListen_Kursliste.SIZE = Convert.ToSingle(INI.Read("Schrift", "ListenSize_Kursliste", LFlo_default, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant));
            // The Nachrichten entry has no heading comment but follows the same FONT and SIZE
            // pattern.
            GStr_SchriftListen_Nachrichten.FONT = INI.Read("Schrift", "ListenFont_Nachrichten", "Microsoft Sans Serif", INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
            GStr_SchriftListen_Nachrichten.SIZE = Convert.ToSingle(INI.Read("Schrift", "ListenSize_Nachrichten", LFlo_default, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant));
            //Überweisungen
            GStr_SchriftListen_Ueberweisungen.FONT = INI.Read("Schrift", "ListenFont_Ueberweisungen", "Microsoft Sans Serif", INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
            GStr_SchriftListen_Ueberweisungen.SIZE = Convert.ToSingle(INI.Read("Schrift", "ListenSize_Ueberweisungen", LFlo_default, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant));
            //Buttons
            GStr_SchriftButtons.FONT = INI.Read("Schrift", "ButtonsFont", "Microsoft Sans Serif", INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
            GStr_SchriftButtons.SIZE = Convert.ToSingle(INI.Read("Schrift", "ButtonsSize", LFlo_default, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant));
            //Überschriften im Grid 
            GStr_SchriftListenUeberschriften.FONT = INI.Read("Schrift", "ListenUeberschriftenFont", "Microsoft Sans Serif", INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
            GStr_SchriftListenUeberschriften.SIZE = Convert.ToSingle(INI.Read("Schrift", "ListenUeberschriftenSize", LFlo_default, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant));
        }


        /// <summary>
        /// Writes back every key that Schrift_Laden reads, in the same order and profile. There is
        /// no try/catch, so a write failure stops the remaining fonts from being saved and reaches
        /// the caller.
        /// </summary>
        public static void Schrift_Speichern()
        {
            FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
            //Textboxen
            INI.Write("Schrift", "TextboxenFont", GStr_SchriftTextboxen.FONT, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
            INI.Write("Schrift", "TextboxenSize", GStr_SchriftTextboxen.SIZE, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
            // Alle Listen

            INI.Write("Schrift", "ListenFont_Standard", GStr_SchriftListen_Standard.FONT, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
            INI.Write("Schrift", "ListenSize_Standard", GStr_SchriftListen_Standard.SIZE, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);

            // Alle Listen

            INI.Write("Schrift", "ListenFont_AufEinenBlick", GStr_SchriftListen_AufEinenBlick.FONT, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
            INI.Write("Schrift", "ListenSize_AufEinenBlick", GStr_SchriftListen_AufEinenBlick.SIZE, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);

            // Saldenliste
            INI.Write("Schrift", "ListenFont_Saldenliste", GStr_SchriftListen_Saldenliste.FONT, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
            INI.Write("Schrift", "ListenSize_Saldenliste", GStr_SchriftListen_Saldenliste.SIZE, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
            // Kursverwaltung
            INI.Write("Schrift", "ListenFont_Kursverwaltung", GStr_SchriftListen_Kursverwaltung.FONT, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
            INI.Write("Schrift", "ListenSize_Kursverwaltung", GStr_SchriftListen_Kursverwaltung.SIZE, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
            //Intraday heute
            INI.Write("Schrift", "ListenFont_BoerseHeute", GStr_SchriftListen_BoerseHeute.FONT, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
            INI.Write("Schrift", "ListenSize_BoerseHeute", GStr_SchriftListen_BoerseHeute.SIZE, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
            // Depotverwltung
            INI.Write("Schrift", "ListenFont_Depotverwaltung", GStr_SchriftListen_Depotverwaltung.FONT, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
            INI.Write("Schrift", "ListenSize_Depotverwaltung", GStr_SchriftListen_Depotverwaltung.SIZE, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
            //Kursliste
            INI.Write("Schrift", "ListenFont_Kursliste", GStr_SchriftListen_Kursliste.FONT, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
            INI.Write("Schrift", "ListenSize_Kursliste", GStr_SchriftListen_Kursliste.SIZE, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
            INI.Write("Schrift", "ListenFont_Nachrichten", GStr_SchriftListen_Nachrichten.FONT, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
            INI.Write("Schrift", "ListenSize_Nachrichten", GStr_SchriftListen_Nachrichten.SIZE, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
            //Überweisungen
            INI.Write("Schrift", "ListenFont_Ueberweisungen", GStr_SchriftListen_Ueberweisungen.FONT, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
            INI.Write("Schrift", "ListenSize_Ueberweisungen", GStr_SchriftListen_Ueberweisungen.SIZE, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
            //Buttons
            INI.Write("Schrift", "ButtonsFont", GStr_SchriftButtons.FONT, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
            INI.Write("Schrift", "ButtonsSize", GStr_SchriftButtons.SIZE, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
            // Überschriften im Grid
            INI.Write("Schrift", "ListenUeberschriftenFont", GStr_SchriftListenUeberschriften.FONT, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
            INI.Write("Schrift", "ListenUeberschriftenSize", GStr_SchriftListenUeberschriften.SIZE, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
        }
        /// <summary>
        /// Loads both VAT rates from the settings table. The defaults 16 and 7 apply when a row is
        /// missing or no database is configured. Errors are shown and not rethrown.
        /// </summary>
        public static void Parameter_laden_MWST(SQLDatenbank LSQLServer, System.Windows.Forms.NotifyIcon NotifyIcon1)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                GDou_MWST_1 = FIMANParameter.Get_Parameter_Mandant_DB("MWST_1", (double)(16), LSQLServer, LFIM_Mandant);
                GDou_MWST_2 = FIMANParameter.Get_Parameter_Mandant_DB("MWST_2", (double)(7), LSQLServer, LFIM_Mandant);
            }
            catch (Exception ex) { FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Parameter_Laden_MWST", ex, ex.Message, true, true, false); }
        }
        /// <summary>
        /// Private saver, called from Parameter_speichern. It takes the client explicitly instead
        /// of reading FIMANMandant.GMandant.
        /// </summary>
        private static void Parameter_speichern_MWST(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            FIMANParameter.Set_Parameter_Mandant_DB("MWST_1", "Haupt-Mehrwertsteuer-Satz", GDou_MWST_1, LSQLServer, LMandant);
            FIMANParameter.Set_Parameter_Mandant_DB("MWST_2", "vermindeter Mehrwertsteuer-Satz", GDou_MWST_2, LSQLServer, LMandant);
        }
        /// <summary>
        /// Reads order and address numbers, plus a block of name records, from a text file beside
        /// the program. The expected layout is: a header line; two lines of which the second
        /// becomes the address number; eight order numbers; a second header line; then 80 records
        /// of four lines each. Errors, including a missing header line, are shown and not rethrown.
        /// Values read before a failure stay assigned.
        /// </summary>
        public static void Parameter_laden_Nummern(System.Windows.Forms.NotifyIcon NotifyIcon1)
        {
            try
            {
                string LStr_Inhalt; // --- Textdatei einlesen --- 
                // For a client named Nord, the file is MNord.NUR in the boot path. An empty client
                // name gives M.NUR.
                string LStr_NUR = "M" + FIMANMandant.GStr_Mandant_Name;
                string Lstr_DateiName = Konstante.BootPfad() + LStr_NUR + ".NUR";
                // The file is only opened when Helper.Disk_Test2 returns true. Otherwise all
                // number fields keep their earlier values.
                if (Helper.Disk_Test2(Lstr_DateiName, false, NotifyIcon1))
                {
                    // The finally below disposes the reader on every path, including the
                    // exceptions thrown by the number conversions.
                    StreamReader sr = new StreamReader(Lstr_DateiName); // Datei wird zum Lesen geöffnet
                    try
                    {
                        LStr_Inhalt = sr.ReadLine(); // aus der Datei wird eine Zeile gelesen
                        // Culture-aware string comparison: any header sorting at or after
                        // Nummern01 is accepted. Nummern02 passes, Nummern00 fails. An empty file
                        // makes ReadLine return null, and CompareTo on null throws, which ends up
                        // in the outer catch.
                        if (LStr_Inhalt.CompareTo("Nummern01") >= 0)
                        {
                            // Skips one line, then converts the next one, the third line of the
                            // file, into the address number.
                            LStr_Inhalt = sr.ReadLine();        // Datum
                            LStr_Inhalt = sr.ReadLine();        // Uhrzeit
                            FIMANNummern.GInt_NR_KD = Helper.ConvertToInteger(LStr_Inhalt);            // Adress-Nr
                            for (int LInt_i = 0; LInt_i < 8; LInt_i++)
                            {
                                LStr_Inhalt = sr.ReadLine();
                                FIMANNummern.FLon_NR_Rechn[LInt_i] = Convert.ToInt32(LStr_Inhalt);     // Bestell-Nummern
                            }
                            LStr_Inhalt = sr.ReadLine();        // Datum
                            if (LStr_Inhalt.CompareTo("Nummern01") >= 0)
                            {
                                for (int LInt_i = 0; LInt_i < 80; LInt_i++)
                                {  // Namen
                                    FIMANNummern.FStr_Namen[LInt_i].KÜRZEL = sr.ReadLine();
                                    FIMANNummern.FStr_Namen[LInt_i].NAMEN = sr.ReadLine();
                                    FIMANNummern.FStr_Namen[LInt_i].DURCHWAHL = sr.ReadLine();
                                    FIMANNummern.FStr_Namen[LInt_i].DRAVENO_SCHLÜSSEL = sr.ReadLine();
                                }
                            }
                        }
                    }
                    finally
                    {
                        sr.Dispose();
                    }
                }
            }
            catch (Exception ex) { FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Parameter_Laden_Nummern", ex, ex.Message, true, true, false); }
        }
        /// <summary>
        /// Loads the module paths from the settings table. It uses the global
        /// FIMANDatenbank.GSQLServer, so it must run after Parameter_Datenbanken_laden has set it.
        /// Most paths fall back to the client base path passed in. Errors are shown and not
        /// rethrown.
        /// </summary>
        public static void Parameter_Pfade_laden(string LStr_Mandant_Grund_Pfad, System.Windows.Forms.NotifyIcon NotifyIcon1)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                SQLDatenbank LSQLServer = FIMANDatenbank.GSQLServer;

                GStr_Budget_Pfad = Get_Parameter_Mandant_DB("Budget_Pfad", LStr_Mandant_Grund_Pfad, LSQLServer, LFIM_Mandant);

                // The address path is read from Adressen_Pfad, the key Parameter_Pfade_Speichern
                // also writes.
                GStr_Draveno_Pfad = Get_Parameter_Mandant_DB("Adressen_Pfad", LStr_Mandant_Grund_Pfad, LSQLServer, LFIM_Mandant);

                GStr_Op_d_Pfad = Get_Parameter_Mandant_DB("OP_Debitoren_Pfad", LStr_Mandant_Grund_Pfad, LSQLServer, LFIM_Mandant);

                GStr_Op_k_Pfad = Get_Parameter_Mandant_DB("OP_Kreditoren_Pfad", LStr_Mandant_Grund_Pfad, LSQLServer, LFIM_Mandant);

                GStr_DarlehensEntwicklung_Pfad = Get_Parameter_Mandant_DB("DarlehensEntwicklung_Pfad", LStr_Mandant_Grund_Pfad, LSQLServer, LFIM_Mandant);

                GStr_WirtschaftsDB_Pfad = Get_Parameter_Mandant_DB("WirtschaftsDB_Pfad", LStr_Mandant_Grund_Pfad, LSQLServer, LFIM_Mandant);

                // The order matters: Aktien_Pfad on the next line uses the standard path just
                // resolved as its default.
                GStr_AktienDatenbank_Standard_Pfad = Get_Parameter_Mandant_DB("AktienDatenbank_Standard_Pfad", Konstante.Boot_EigeneDateien(), LSQLServer, LFIM_Mandant);
                GStr_Aktien_Pfad = Get_Parameter_Mandant_DB("Aktien_Pfad", GStr_AktienDatenbank_Standard_Pfad, LSQLServer, LFIM_Mandant);
                // The intraday path falls back to the client base path, unlike the stock paths
                // above.
                GStr_AktienIntraday_Pfad = Get_Parameter_Mandant_DB("AktienIntraday_Pfad", LStr_Mandant_Grund_Pfad, LSQLServer, LFIM_Mandant);

                GStr_Internet_Pfad = Get_Parameter_Mandant_DB("Internet_Pfad", LStr_Mandant_Grund_Pfad, LSQLServer, LFIM_Mandant);

                GStr_Fonds_Pfad = Get_Parameter_Mandant_DB("Fonds_Pfad", LStr_Mandant_Grund_Pfad, LSQLServer, LFIM_Mandant);
                GStr_Immobilien_Pfad = Get_Parameter_Mandant_DB("Immobilien_Pfad", LStr_Mandant_Grund_Pfad, LSQLServer, LFIM_Mandant);
            }
            catch (Exception ex) { FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Parameter_Laden_Pfade", ex, ex.Message, true, true, false); }
        }
        /// <summary>
        /// Reads the history source settings from the KurseHistory section of profile 0. The source
        /// defaults to 0 and the identifier to 3, and the link has a fixed default. Parameter_Laden
        /// does not call this method.
        /// </summary>
        public static void Parameter_laden_KursHistory(System.Windows.Forms.NotifyIcon NotifyIcon1)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                FIMANAktienName.GInt_HistoryUpdate_Quelle = INI.Read("KurseHistory", "Quelle", 0, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant); // 0 = Yahoo, 1 = WallStreetCode
                FIMANAktienName.GInt_HistoryUpdate_QuelleYahoo_Kennung = INI.Read("KurseHistory", "QuelleYahooKennung", 3, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
                FIMANAktienName.GStr_HistoryUpdate_QuelleFinanceYahooCom_Link = INI.Read("KurseHistory", "QuelleYahooLink", "http://ichart.finance.yahoo.com/table.csv?s=", INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
            }
            catch (Exception ex) { FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Parameter_laden_KursHistory", ex, ex.Message, true, true, false); }
        }
        /// <summary>
        /// Writes the three KurseHistory keys back to profile 0. The identifier is passed as its
        /// ToString text, while the loader reads it with an int default.
        /// </summary>
        public static void Parameter_speichern_KursHistory(System.Windows.Forms.NotifyIcon NotifyIcon1)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                INI.Write("KurseHistory", "Quelle", FIMANAktienName.GInt_HistoryUpdate_Quelle, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
                INI.Write("KurseHistory", "QuelleYahooKennung", FIMANAktienName.GInt_HistoryUpdate_QuelleYahoo_Kennung.ToString(), INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
                INI.Write("KurseHistory", "QuelleYahooLink", FIMANAktienName.GStr_HistoryUpdate_QuelleFinanceYahooCom_Link, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
            }
            catch (Exception ex) { FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Parameter_speichern_KursHistory", ex, ex.Message, true, true, false); }
        }
        /// <summary>
        /// Reads the host and client switches and the host address from the per-user profile. It
        /// rethrows after showing the error, so Parameter_laden_Standard, which calls it, drops
        /// into its own catch.
        /// </summary>
        public static void Parameter_laden_WCF(System.Windows.Forms.NotifyIcon NotifyIcon1)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                GBoo_Host = INI.Read("Allgemein", "Host_verwenden", false, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                GBoo_Client = INI.Read("Allgemein", "Client_verwenden", false, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                GStr_Host = INI.Read("Allgemein", "Host_Name", "net.tcp://localhost/FIMAN", INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
            }
            catch (Exception ex) { FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "FIMANParameter:Parameter_laden_WCF", ex, ex.Message, true, true, false); throw; }
        }
        /// <summary>
        /// Reads the notification mail switch, address and text from the per-user profile. It
        /// rethrows after showing the error. Parameter_Laden does not call it.
        /// </summary>
        public static void Parameter_MailBenachrichtigung_laden(System.Windows.Forms.NotifyIcon NotifyIcon1)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                GBoo_BenachrichtigungsMail = INI.Read("Allgemein", "Mail_BenachrichtigungsMail", false, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                GStr_BenachtigungsMailadresse = INI.Read("Allgemein", "Mail_BenachtigungsMailadresse", "empfaenger@mailadresse.de", INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                GStr_BenachtigungsMailtext = INI.Read("Allgemein", "Mail_BenachtigungsMailtext", "Der Datenimport wurde durchgeführt.", INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
            }
            catch (Exception ex) { FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "FIMANParameter:Parameter_MailBenachrichtigung_laden", ex, ex.Message, true, true, false); throw; }
        }
        /// <summary>
        /// Reads the per-user display and update options. A failure anywhere, including the rethrow
        /// from Parameter_laden_WCF, is shown, and every later option in this method keeps its
        /// previous value.
        /// </summary>
        public static void Parameter_laden_Standard(System.Windows.Forms.NotifyIcon NotifyIcon1)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                GBoo_Bitte_warten_anzeigen = INI.Read("Allgemein", "Bitte_Warten", true, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                // A failure here skips every option below and is shown twice, once by each catch.
                Parameter_laden_WCF(NotifyIcon1);
                GBoo_Info_Zeile_Log = INI.Read("Allgemein", "Info_Zeile_Log", true, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                GInt_untere_Statusleiste = INI.Read("Allgemein", "BS_Hauptmenue", 1, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                GInt_untere_Statusleiste_Art = INI.Read("Allgemein", "untere_Statusleiste_Art", 0, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                // Uses the field's current value as the default, so true from the initializer
                // unless something changed it earlier.
                GBoo_Toolbars_Anzeige = INI.Read("Allgemein", "Toolbars_Anzeige", GBoo_Toolbars_Anzeige, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                GInt_Menues_Ribbon_Menue_ArtDarstellung = INI.Read("Allgemein", "Menues_Ribbon_Menue_ArtDarstellung", 0, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                GBoo_Fehler_unterdruecken_Fehler1 = INI.Read("Allgemein", "Fehler_unterdruecken_Fehler1", false, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                GBoo_Fehler_unterdruecken_Fehler2 = INI.Read("Allgemein", "Fehler_unterdruecken_Fehler2", false, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                GBoo_Fehler_unterdruecken_Fehler3 = INI.Read("Allgemein", "Fehler_unterdruecken_Fehler3", false, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                GBoo_auf_einen_Blick_unterdrücken = INI.Read("Allgemein", "auf_einen_Blick", false, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                // Reads 25 window switches, keys auf_einen_Blick_FensterAnzeige0 to 24, each with
                // default true. The array must hold at least 25 entries.
                for (int LInt_i = 0; LInt_i <= 24; LInt_i++)
                {
                    FIMANAufEinenBlick.GBoo_AufEinenBlick_SchnellAnsicht_FensterAnzeige[LInt_i] = INI.Read("Allgemein", "auf_einen_Blick_FensterAnzeige" + LInt_i.ToString().Trim(), true, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                }
                // Windows 9 and 11 are read again with default false. A stored value gives the
                // same result as the loop. With no entry, these two end up false while the other
                // 23 stay true.
                FIMANAufEinenBlick.GBoo_AufEinenBlick_SchnellAnsicht_FensterAnzeige[9] = INI.Read("Allgemein", "auf_einen_Blick_FensterAnzeige9", false, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                FIMANAufEinenBlick.GBoo_AufEinenBlick_SchnellAnsicht_FensterAnzeige[11] = INI.Read("Allgemein", "auf_einen_Blick_FensterAnzeige11", false, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);

                // The tab style defaults to 1 and the control center width to 0.
                // Parameter_speichern writes both back.
                GInt_3D_Register_Anzeige = INI.Read("Allgemein", "Register_3D", 1, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                GInt_Menues_Ansichten_Kontrollcenter_Breite = INI.Read("Allgemein", "Menues_Ansichten_Kontrollcenter_Breite", 0, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);

                GBoo_Update_Saldenliste = INI.Read("Allgemein", "Update_Saldenliste", false, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                GBoo_Update_Vermoegensuebersicht = INI.Read("Allgemein", "Update_Vermoegensuebersicht", false, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                GBoo_Update_Depotverwaltung = INI.Read("Allgemein", "Update_Depotverwaltung", false, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                GBoo_Update_Monatsabschluss = INI.Read("Allgemein", "Update_Monatsabschluss", false, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                GBoo_Update_Budget = INI.Read("Allgemein", "Update_Budget", false, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                GBoo_Update_OnlineBanking = INI.Read("Allgemein", "Update_OnlineBanking", false, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                GBoo_Update_Internet = INI.Read("Allgemein", "Update_Internet", false, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                GBoo_Update_Journal = INI.Read("Allgemein", "Update_Journal", false, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                GInt_Update_Zeit = INI.Read("Allgemein", "Update_Zeit", 5, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                // The window mode keys use the client-prefixed Fenster section while staying in
                // the per-user profile, so they differ per client and per user.
                GBoo_FensterMDIDarstellung_BoerseHeute = INI.Read(INI.INI_Mandanten_Namen() + "Fenster", "DarstellungMDI_BoerseHeute", true, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                GBoo_FensterMDIDarstellung_Depotverwaltung = INI.Read(INI.INI_Mandanten_Namen() + "Fenster", "DarstellungMDI_Depotverwaltung", true, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                GBoo_FensterMDIDarstellung_Kursvergleich = INI.Read(INI.INI_Mandanten_Namen() + "Fenster", "DarstellungMDI_Kursvergleich", true, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                GBoo_FensterMDIDarstellung_Kursverwaltung = INI.Read(INI.INI_Mandanten_Namen() + "Fenster", "DarstellungMDI_Kursverwaltung", true, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                GBoo_FensterMDIDarstellung_Kursfavoriten = INI.Read(INI.INI_Mandanten_Namen() + "Fenster", "DarstellungMDI_Kursfavoriten", true, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
            }
            catch (Exception ex) { FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Parameter_Laden_Standard", ex, ex.Message, true, true, false); }
        }
        /// <summary>
        /// Turns on the overall flag and four module flags in memory only. Nothing is written. The
        /// UST, direct-update, HBCI, DTA and online flags keep their values.
        /// </summary>
        public static void MenueAnzeige_Standard_setzen()
        {
            GBoo_Menues_anzeigen_alle = true;
            GBoo_Menues_anzeigen_FIBU = true;
            GBoo_Menues_anzeigen_AKTIEN = true;
            GBoo_Menues_anzeigen_Anlagen = true;
            GBoo_Menues_anzeigen_Sonstiges = true;
        }
        /// <summary>
        /// Loads the module menu switches from the MODULE section of profile 2. The defaults differ
        /// per module: FIBU, UST, DTA, Sonstiges and Online default to shown; stocks, direct
        /// update, HBCI and assets default to hidden.
        /// </summary>
        public static void Menue_Anzeige_Option_Parameter_laden(System.Windows.Forms.NotifyIcon NotifyIcon1)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                // Clearing all flags first means a read failure part way leaves the remaining
                // modules hidden rather than at stale values. The exception is then rethrown to
                // the caller.
                GBoo_Menues_anzeigen_FIBU = false;

                GBoo_Menues_anzeigen_FIBU_UST = false;
                GBoo_Menues_anzeigen_AKTIEN = false;
                GBoo_Menues_anzeigen_Aktien_DirektUpdate = false;
                GBoo_Menues_anzeigen_HBCI = false;
                GBoo_Menues_anzeigen_DTA = false;
                GBoo_Menues_anzeigen_Anlagen = false;
                GBoo_Menues_anzeigen_Sonstiges = false;
                GBoo_Menues_anzeigen_Online = false;

                GBoo_Menues_anzeigen_FIBU = INI.Read("MODULE", "FIBU_ALLGEMEIN", true, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);

                GBoo_Menues_anzeigen_FIBU_UST = INI.Read("MODULE", "FIBU_UST", true, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                GBoo_Menues_anzeigen_AKTIEN = INI.Read("MODULE", "AKTIEN_ALLGEMEIN", false, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);

                GBoo_Menues_anzeigen_Aktien_DirektUpdate = INI.Read("MODULE", "AKTIEN_UPDATE", false, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                GBoo_Menues_anzeigen_HBCI = INI.Read("MODULE", "BANKING_HBCI", false, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                GBoo_Menues_anzeigen_DTA = INI.Read("MODULE", "BANKING_DTA", true, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                GBoo_Menues_anzeigen_Anlagen = INI.Read("MODULE", "ANLAGEN_ALLGEMEIN", false, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);

                GBoo_Menues_anzeigen_Sonstiges = INI.Read("MODULE", "SONSTIGES_ALLGEMEIN", true, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                GBoo_Menues_anzeigen_Online = INI.Read("MODULE", "ONLINE", true, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
            }
            catch (Exception ex) { FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Menue_Anzeige_Option_Parameter_laden", ex, ex.Message, true, true, false); throw; }
        }
        /// <summary>
        /// Writes seven of the module switches. FIBU_UST and AKTIEN_UPDATE are read by the loader
        /// but not written here, so they only change through other code. Errors are shown and not
        /// rethrown.
        /// </summary>
        public static void Menue_Anzeige_Option_Parameter_speichern(System.Windows.Forms.NotifyIcon NotifyIcon1)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                INI.Write("MODULE", "FIBU_ALLGEMEIN", GBoo_Menues_anzeigen_FIBU, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                INI.Write("MODULE", "AKTIEN_ALLGEMEIN", GBoo_Menues_anzeigen_AKTIEN, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                INI.Write("MODULE", "ANLAGEN_ALLGEMEIN", GBoo_Menues_anzeigen_Anlagen, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                INI.Write("MODULE", "SONSTIGES_ALLGEMEIN", GBoo_Menues_anzeigen_Sonstiges, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                INI.Write("MODULE", "BANKING_HBCI", GBoo_Menues_anzeigen_HBCI, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                INI.Write("MODULE", "BANKING_DTA", GBoo_Menues_anzeigen_DTA, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                INI.Write("MODULE", "ONLINE", GBoo_Menues_anzeigen_Online, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
            }
            catch (Exception ex) { FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Menue_Anzeige_Option_Parameter_speichern", ex, ex.Message, true, true, false); }
        }
        /// <summary>
        /// Main saver. It writes general options to the client sections of profile 2, user options
        /// to profile 4, and table values through Set_Parameter_Mandant_DB, calling the group
        /// savers in between. Several of those savers rethrow. The catch here shows the error and
        /// rethrows too, so nothing after the failing step is saved, and the caller sees the
        /// exception.
        /// </summary>
        public static void Parameter_speichern(System.Windows.Forms.NotifyIcon NotifyIcon1, SQLDatenbank LSQLServer)
        {
            try
            {
                int LInt_i = 0;
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                INI.Write(INI.INI_Mandanten_Namen() + "Allgemein", "Sort", GBoo_Sortierte_Ausgabe, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Allgemein", "Alte_Termine", GBoo_alte_Termine_sichern, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Allgemein", "Buchen_Beleg", GBoo_Buchen_BelegText_lassen, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Allgemein", "Kontoauszug_mehrzeilig_anzeigen", GBoo_Kontoauszug_mehrzeilig_anzeigen, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Allgemein", "Buchen_Datum", GBoo_Buchen_DatumText_lassen, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Allgemein", "Buchen_Soll", GBoo_Buchen_SollText_lassen, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Allgemein", "Buchen_Haben", GBoo_Buchen_HabenText_lassen, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Allgemein", "Buchen_Text", GBoo_Buchen_BuchungsText_lassen, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                // The user options from here on go to the per-user profile, matching where
                // Parameter_laden_Standard reads them.
                INI.Write("Allgemein", "BS_Hauptmenue", GInt_untere_Statusleiste, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                INI.Write("Allgemein", "untere_Statusleiste_Art", GInt_untere_Statusleiste_Art, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                INI.Write("Allgemein", "Toolbars_Anzeige", GBoo_Toolbars_Anzeige, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                INI.Write("Allgemein", "Menues_Ribbon_Menue_ArtDarstellung", GInt_Menues_Ribbon_Menue_ArtDarstellung, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                INI.Write("Allgemein", "Menues_Ansichten_Kontrollcenter_Breite", GInt_Menues_Ansichten_Kontrollcenter_Breite, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                INI.Write("Allgemein", "Fehler_unterdruecken_Fehler1", GBoo_Fehler_unterdruecken_Fehler1, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                INI.Write("Allgemein", "Fehler_unterdruecken_Fehler2", GBoo_Fehler_unterdruecken_Fehler2, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                INI.Write("Allgemein", "Fehler_unterdruecken_Fehler3", GBoo_Fehler_unterdruecken_Fehler3, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                INI.Write("Allgemein", "auf_einen_Blick", GBoo_auf_einen_Blick_unterdrücken, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                // Mirrors the 25-entry read loop in Parameter_laden_Standard, so windows 9 and 11
                // are saved with their current values like all the others.
                for (LInt_i = 0; LInt_i <= 24; LInt_i++)
                {
                    INI.Write("Allgemein", "auf_einen_Blick_FensterAnzeige" + LInt_i.ToString().Trim(), FIMANAufEinenBlick.GBoo_AufEinenBlick_SchnellAnsicht_FensterAnzeige[LInt_i], INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                }
                // Plain Allgemein section in profile 2, matching the two reads in
                // Parameter_Allgemein_Laden.
                INI.Write("Allgemein", "Hauptmenue_HinterGrundBild", GBoo_Hauptmenue_HinterGrundBild, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                INI.Write("Allgemein", "Hauptmenue_HinterGrundBild_Datei", GStr_Hauptmenue_HinterGrundBild_Datei, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                Set_Parameter_Mandant_DB("Kontenplan_Format", "Kontenplan-Format", FIMANKontenplan.GInt_Kontenplan_Format, LSQLServer, LFIM_Mandant);
                INI.Write("Allgemein", "Register_3D", GInt_3D_Register_Anzeige, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Allgemein", "BS_Saldenliste", GBoo_Saldenliste_nachBuchung_korrigieren, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Allgemein", "Zwi_Bi_erweitert", GBoo_ZwischenBilanz_im_ErweitertemModus, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Allgemein", "Spalte_Kontoauszug", GInt_Kontoauszug_Spalte_ZwischenSumme, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                INI.Write("Allgemein", "Bitte_Warten", GBoo_Bitte_warten_anzeigen, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                INI.Write("Allgemein", "Host_verwenden", GBoo_Host, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                INI.Write("Allgemein", "Client_verwenden", GBoo_Client, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                INI.Write("Allgemein", "Host_Name", GStr_Host, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                INI.Write("Allgemein", "Info_Zeile_Log", GBoo_Info_Zeile_Log, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                // Rethrows on failure, which stops the rest of this save.
                Parameter_Assistent_Speichern(NotifyIcon1);
                // The time is stored as short time text, which Parameter_Laden parses back.
                Set_Parameter_Mandant_DB("Standard_Uhrzeit", "Standard-Uhrzeit", GDat_Standard_Uhrzeit.ToShortTimeString(), LSQLServer, LFIM_Mandant);
                // Stored through the double overload, so the number goes through ToString in the
                // current culture.
                Set_Parameter_Mandant_DB("max_Darstellung_Adressen", "max. Darstellung von Adressen", FIMANAdresse.Max_Darstellung_Adressen, LSQLServer, LFIM_Mandant);
                // Shows, logs and rethrows, so a stock settings failure stops the save here.
                Parameter_Aktien_speichern(NotifyIcon1);
                FIMANStammdaten.Parameter_speichern_Stammdaten(NotifyIcon1);
                INI.Write(INI.INI_Mandanten_Namen() + "Drucken", "Von_Tag", GInt_VTag, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Drucken", "Von_Monat", GInt_VMonat, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Drucken", "Bis_Tag", GInt_BTag, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Drucken", "Bis_Monat", GInt_BMonat, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                // Also saves the transfer and stock paths, and rethrows on failure.
                Parameter_Pfade_Speichern(NotifyIcon1, LSQLServer);
                Set_Parameter_Mandant_DB("STEUER_TEXT", "Steuer-Text", GStr_Steuer_Text, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("T_Online_Viewer", "T-online-Viewer", GStr_T_Online_Viewer_Pfad, LSQLServer, LFIM_Mandant);
                // Rethrows after its message, so the VAT rates and account settings below are not
                // saved after a currency failure.
                Parameter_Speichern_Währung(NotifyIcon1, LSQLServer);
                Parameter_speichern_MWST(LSQLServer, LFIM_Mandant);
                // Kontoanzeige soll wahlweise als Nummer oder als Groß- und Kleinschrift angezeigt werden

                Set_Parameter_Mandant_DB("KONTO_ANZEIGE", "Konto-Anzeige", GBoo_KontoNummer_Anzeige_oder_Namen, LSQLServer, LFIM_Mandant);

                Set_Parameter_Mandant_DB("KASSENKONTO", "Kassenkonto-Nummer", GStr_KassenKonto, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("KASSEX", "Position des Kassenkonto im Kontenplan X", GInt_KassenKonto_Klasse, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("KASSEY", "Position des Kassenkonto im Kontenplan Y", GInt_KassenKonto_Zeile, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("GIROKONTO", "Girokonto-Nummer", GStr_GiroKonto, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("GIROx", "Position des Girokonto im Kontenplan X", GInt_GiroKonto_Klasse, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("GIROy", "Position des Girokonto im Kontenplan Y", GInt_GiroKonto_Zeile, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("BUCHUNG_DOP_TEXT", "Text für Doppelbuchungen", GStr_Buchung_doppelText, LSQLServer, LFIM_Mandant);

                // ---------------------- Auf einen Blick Top-Chart -------------

                INI.Write("Allgemein", "Auf_Einen_Blick_Top_Chart_Name", FIMANAufEinenBlick.GStr_AufEinenBlick_Top_Chart_Name, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                INI.Write("Allgemein", "Auf_Einen_Blick_Top_Chart_Nummer", FIMANAufEinenBlick.GStr_AufEinenBlick_Top_Chart_Nummer, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                //------------------------------------Update------------------------------

                INI.Write("Allgemein", "Update_Saldenliste", GBoo_Update_Saldenliste, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                INI.Write("Allgemein", "Update_Vermoegensuebersicht", GBoo_Update_Vermoegensuebersicht, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                INI.Write("Allgemein", "Update_Depotverwaltung", GBoo_Update_Depotverwaltung, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                INI.Write("Allgemein", "Update_Monatsabschluss", GBoo_Update_Monatsabschluss, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                INI.Write("Allgemein", "Update_Budget", GBoo_Update_Budget, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                INI.Write("Allgemein", "Update_OnlineBanking", GBoo_Update_OnlineBanking, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                INI.Write("Allgemein", "Update_Internet", GBoo_Update_Internet, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                INI.Write("Allgemein", "Update_Journal", GBoo_Update_Journal, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                INI.Write("Allgemein", "Update_Zeit", GInt_Update_Zeit, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);

                //---- Fensteranzeige ----
                INI.Write(INI.INI_Mandanten_Namen() + "Fenster", "DarstellungMDI_BoerseHeute", GBoo_FensterMDIDarstellung_BoerseHeute, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Fenster", "DarstellungMDI_Depotverwaltung", GBoo_FensterMDIDarstellung_Depotverwaltung, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Fenster", "DarstellungMDI_Kursvergleich", GBoo_FensterMDIDarstellung_Kursvergleich, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Fenster", "DarstellungMDI_Kursverwaltung", GBoo_FensterMDIDarstellung_Kursverwaltung, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Fenster", "DarstellungMDI_Kursfavoriten", GBoo_FensterMDIDarstellung_Kursfavoriten, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                // Rethrows on failure, so the OP texts after it would not be written.
                Parameter_MailBenachrichtigung_speichern(NotifyIcon1);
                Parameter_speichern_kalkman();
                // Logs and rethrows on failure, which reaches the catch below.
                FIMANParameter.Parameter_speichern_op();
            }
            catch (Exception ex) { FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "FIMANParameter:Parameter_Speichern", ex, ex.Message, true, true, false); throw; }
        }
        /// <summary>
        /// Writes the three notification mail keys to the per-user profile. It rethrows after
        /// showing the error.
        /// </summary>
        public static void Parameter_MailBenachrichtigung_speichern(System.Windows.Forms.NotifyIcon NotifyIcon1)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                INI.Write("Allgemein", "Mail_BenachrichtigungsMail", GBoo_BenachrichtigungsMail, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                INI.Write("Allgemein", "Mail_BenachtigungsMailadresse", GStr_BenachtigungsMailadresse, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                INI.Write("Allgemein", "Mail_BenachtigungsMailtext", GStr_BenachtigungsMailtext, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
            }
            catch (Exception ex) { FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "FIMANParameter:Parameter_MailBenachrichtigung_speichern", ex, ex.Message, true, true, false); throw; }

        }
        /// <summary>
        /// Saves the transfer path and stock path first, then each module path under the key
        /// Parameter_Pfade_laden reads. It rethrows after showing the error, so the caller can tell
        /// a partial save happened.
        /// </summary>
        public static void Parameter_Pfade_Speichern(System.Windows.Forms.NotifyIcon NotifyIcon1, SQLDatenbank LSQLServer)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;

                // Parameter_speichern_Überweisungen only logs before rethrowing. The failure
                // reaches this catch, which shows it and rethrows.
                Parameter_speichern_Überweisungen(LSQLServer);
                Parameter_DatenbankPfad_speichern(NotifyIcon1, LSQLServer);

                Set_Parameter_Mandant_DB("Budget_Pfad", "Verzeichnispfad für Budgetverwaltung", GStr_Budget_Pfad, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("Adressen_Pfad", "Verzeichnispfad für Adressenverwaltung", GStr_Draveno_Pfad, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("OP_Debitoren_Pfad", "Verzeichnispfad für Debitorenverwaltung", GStr_Op_d_Pfad, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("OP_Kreditoren_Pfad", "Verzeichnispfad für Kreditorenverwaltung", GStr_Op_k_Pfad, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("DarlehensEntwicklung_Pfad", "Verzeichnispfad für Darlehensentwicklungsverwaltung", GStr_DarlehensEntwicklung_Pfad, LSQLServer, LFIM_Mandant);
             
                Set_Parameter_Mandant_DB("WirtschaftsDB_Pfad", "Verzeichnispfad für Wirtschafts-DB", GStr_WirtschaftsDB_Pfad, LSQLServer, LFIM_Mandant);

                // Saves the standard stock path under the same description text that
                // Parameter_DatenbankPfad_speichern uses for Aktien_Pfad. The two differ only in
                // the key.
                Set_Parameter_Mandant_DB("AktienDatenbank_Standard_Pfad", "Verzeichnispfad für Aktienverwaltung", GStr_AktienDatenbank_Standard_Pfad, LSQLServer, LFIM_Mandant);

                Set_Parameter_Mandant_DB("AktienIntraday_Pfad", "Verzeichnispfad für Intradayverwaltung", GStr_AktienIntraday_Pfad, LSQLServer, LFIM_Mandant);

                Set_Parameter_Mandant_DB("Internet_Pfad", "Verzeichnispfad für Internetbrowser", GStr_Internet_Pfad, LSQLServer, LFIM_Mandant);

                Set_Parameter_Mandant_DB("Fonds_Pfad", "Verzeichnispfad für Fondsverwaltung", GStr_Fonds_Pfad, LSQLServer, LFIM_Mandant);

                Set_Parameter_Mandant_DB("Immobilien_Pfad", "Verzeichnispfad für Immobilienverwaltung", GStr_Immobilien_Pfad, LSQLServer, LFIM_Mandant);
            }
            catch (Exception ex) { FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Parameter_Speichern_Pfad", ex, ex.Message, true, true, false); throw; }
        }
        /// <summary>
        /// Writes the FiBu path alone under Fibu_Pfad and rethrows on failure.
        /// </summary>
        public static void Parameter_FiBuPfad_speichern(System.Windows.Forms.NotifyIcon NotifyIcon1, SQLDatenbank LSQLServer)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                Set_Parameter_Mandant_DB("Fibu_Pfad", "Verzeichnis für Finanzbuchhaltung", GStr_FiBu_Pfad, LSQLServer, LFIM_Mandant);
            }
            catch (Exception ex) { FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Parameter_Speichern_FiBuPfad", ex, ex.Message, true, true, false); throw; }
        }
        /// <summary>
        /// Despite its name, this saves the stock path under Aktien_Pfad. Parameter_Pfade_laden
        /// reads that key with the standard stock path as its default.
        /// </summary>
        public static void Parameter_DatenbankPfad_speichern(System.Windows.Forms.NotifyIcon NotifyIcon1, SQLDatenbank LSQLServer)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                Set_Parameter_Mandant_DB("Aktien_Pfad", "Verzeichnispfad für Aktienverwaltung", GStr_Aktien_Pfad, LSQLServer, LFIM_Mandant);
            }
            catch (Exception ex) { FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Parameter_Speichern_Aktienpfad", ex, ex.Message, true, true, false); throw; }
        }

        /// <summary>
        /// Writes the intraday path under the key Parameter_Pfade_laden reads. Unlike the
        /// neighbouring path savers, it does not rethrow, so callers never see a failure.
        /// </summary>
        public static void Parameter_IntradayPfad_speichern(System.Windows.Forms.NotifyIcon NotifyIcon1, SQLDatenbank LSQLServer)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                Set_Parameter_Mandant_DB("AktienIntraday_Pfad", "Pfad für Intraday", GStr_AktienIntraday_Pfad, LSQLServer, LFIM_Mandant);
            }
            catch (Exception ex) { FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Parameter_Speichern_Intradaypfad", ex, ex.Message, true, true, false); }
        }
        /// <summary>
        /// Writes the budget path alone. Parameter_Pfade_Speichern writes the same key and
        /// description as part of the full save.
        /// </summary>
        public static void Parameter_BudgetPfad_speichern(System.Windows.Forms.NotifyIcon NotifyIcon1, SQLDatenbank LSQLServer)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                Set_Parameter_Mandant_DB("Budget_Pfad", "Verzeichnispfad für Budgetverwaltung", GStr_Budget_Pfad, LSQLServer, LFIM_Mandant);
            }
            catch (Exception ex) { FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Parameter_Speichern_Budgetpfad", ex, ex.Message, true, true, false); throw; }
        }
        /// <summary>
        /// Writes the property path alone, with a shorter description than the full save uses for
        /// the same key.
        /// </summary>
        public static void Parameter_ImmobilienPfad_speichern(System.Windows.Forms.NotifyIcon NotifyIcon1, SQLDatenbank LSQLServer)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                Set_Parameter_Mandant_DB("Immobilien_Pfad", "Pfad für Immobilienverwaltung", GStr_Immobilien_Pfad, LSQLServer, LFIM_Mandant);
            }
            catch (Exception ex) { FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Parameter_Speichern_Immobilienpfad", ex, ex.Message, true, true, false); throw; }
        }
        /// <summary>
        /// Writes the same key as Parameter_speichern_Überweisungen, but shows the error before
        /// rethrowing instead of only logging.
        /// </summary>
        public static void Parameter_UeberweisungsDBPfad_speichern(System.Windows.Forms.NotifyIcon NotifyIcon1, SQLDatenbank LSQLServer)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                Set_Parameter_Mandant_DB("Überweisungen_Pfad", "Verzeichnisname für Überweisungsverwaltung", GStr_Überweisungen_Pfad, LSQLServer, LFIM_Mandant);
            }
            catch (Exception ex) { FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Parameter_speichern_UeberweisungsDBPfad", ex, ex.Message, true, true, false); throw; }
        }
        /// <summary>
        /// Writes under "Draveno_Pfad". Parameter_Pfade_laden reads the address path from
        /// "Adressen_Pfad".
        /// </summary>
        public static void Parameter_DravenoPfad_speichern(System.Windows.Forms.NotifyIcon NotifyIcon1, SQLDatenbank LSQLServer)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                Set_Parameter_Mandant_DB("Draveno_Pfad", "Pfad für Adressenverwaltung", GStr_Draveno_Pfad, LSQLServer, LFIM_Mandant);
            }
            catch (Exception ex) { FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Parameter_Speichern_DravenoPfad", ex, ex.Message, true, true, false); throw; }
        }
        /// <summary>
        /// Writes back every per-user key that Parameter_laden_Assistenten reads, except the
        /// microphone option, which has its own saver. It rethrows after showing the error.
        /// </summary>
        public static void Parameter_Assistent_Speichern(System.Windows.Forms.NotifyIcon NotifyIcon1)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                INI.Write("Allgemein", "Anzeige_Assistent_EBK", GBoo_Anzeige_Assistent_EBK, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                INI.Write("Allgemein", "Anzeige_Assistent_Start", GBoo_Anzeige_Assistent_Start, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                INI.Write("Allgemein", "Sprache", FIMANSprache.GInt_Sprache, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                INI.Write("Allgemein", "Assistent_Aktien", GBoo_Assistent_Aktien, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                INI.Write("Allgemein", "Assistent_Aktien_Intraday", GBoo_Assistent_Aktien_Intraday, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                INI.Write("Allgemein", "Merlin", Help.GBoo_Anzeige_Assistent_Merlin, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                INI.Write("Allgemein", "Fehler404", Help.GBoo_Anzeige_Fehler404, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                INI.Write("Allgemein", "Auto_Update_Berechnung", GBoo_Auto_Update_Berechnung, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                INI.Write("Allgemein", "Assistent_Buchen", GBoo_Assistent_Buchen, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
                INI.Write("Allgemein", "Assistent_Konto_anlegen", GBoo_Assistent_Konto_anlegen, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
            }
            catch (Exception ex) { FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Parameter_Speichern_Assistent", ex, ex.Message, true, true, false); throw; }
        }
        /// <summary>
        /// Writes the microphone flag to the client-prefixed Allgemein section of profile 2, where
        /// Parameter_laden_Microfon reads it. It rethrows on failure.
        /// </summary>
        public static void Parameter_Microfon_Speichern(System.Windows.Forms.NotifyIcon NotifyIcon1)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                INI.Write(INI.INI_Mandanten_Namen(FIMANMandant.GMandant) + "Allgemein", "Microfon", GBoo_Microfon, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
            }
            catch (Exception ex) { FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Parameter_Speichern_Microfon", ex, ex.Message, true, true, false); throw; }
        }
        /// <summary>
        /// Stores the format as the enum's integer value, which Parameter_Datenbanken_laden casts
        /// back. For example, SQLite_6 is stored as 6.
        /// </summary>
        public static void Parameter_Datenbanken_Format_speichern(SQLDatenbank LSQLServer, System.Windows.Forms.NotifyIcon NotifyIcon1)
        {
            //Parameter Format für Datenbank
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                INI.Write(INI.INI_Mandanten_Namen() + "Datenbank", "Format", Convert.ToInt32(LSQLServer.SQLDatenbankFormat), INI.INIPROFIL.SERVER_MANDANT_1, LFIM_Mandant);
            }
            catch (Exception ex) { FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Parameter_speichern_Datenbanken_Format", ex, ex.Message, true, true, false); throw; }
        }
        /// <summary>
        /// Writes the full database description under the current client's Datenbank section in
        /// profile 1, the keys Parameter_Datenbanken_laden reads. It rethrows after showing the
        /// error.
        /// </summary>
        public static void Parameter_Datenbanken_speichern(SQLDatenbank LSQLServer, System.Windows.Forms.NotifyIcon NotifyIcon1)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                Parameter_Datenbanken_Format_speichern(LSQLServer, NotifyIcon1);
                string LStr_INI_Mandanten_Namen = INI.INI_Mandanten_Namen(FIMANMandant.GMandant);
                INI.Write(LStr_INI_Mandanten_Namen + "Datenbank", "SQLServerName", LSQLServer.SQLServerName, INI.INIPROFIL.SERVER_MANDANT_1, LFIM_Mandant);
                INI.Write(LStr_INI_Mandanten_Namen + "Datenbank", "SQLServerInstanz", LSQLServer.SQLServerInstanz, INI.INIPROFIL.SERVER_MANDANT_1, LFIM_Mandant);
                INI.Write(LStr_INI_Mandanten_Namen + "Datenbank", "SQLServerUsername", LSQLServer.SQLServerUsername, INI.INIPROFIL.SERVER_MANDANT_1, LFIM_Mandant);
                INI.Write(LStr_INI_Mandanten_Namen + "Datenbank", "SQLServerUserPW", LSQLServer.SQLServerUserPW, INI.INIPROFIL.SERVER_MANDANT_1, LFIM_Mandant);
                INI.Write(LStr_INI_Mandanten_Namen + "Datenbank", "SQLServerintegrierteSicherheit", LSQLServer.SQLServerintegrierteSicherheit, INI.INIPROFIL.SERVER_MANDANT_1, LFIM_Mandant);
                INI.Write(LStr_INI_Mandanten_Namen + "Datenbank", "SQLServerFIMANgefunden", LSQLServer.SQLServerFIMANgefunden, INI.INIPROFIL.SERVER_MANDANT_1, LFIM_Mandant);
                INI.Write(LStr_INI_Mandanten_Namen + "Datenbank", "SQLServerDatabaseName", LSQLServer.SQLServerDatabaseName, INI.INIPROFIL.SERVER_MANDANT_1, LFIM_Mandant);
                INI.Write(LStr_INI_Mandanten_Namen + "Datenbank", "Dateiname", LSQLServer.Dateiname, INI.INIPROFIL.SERVER_MANDANT_1, LFIM_Mandant);
                INI.Write(LStr_INI_Mandanten_Namen + "Datenbank", "DateiPfad", LSQLServer.DateiPfad, INI.INIPROFIL.SERVER_MANDANT_1, LFIM_Mandant);
                INI.Write(LStr_INI_Mandanten_Namen + "Datenbank", "Format", Convert.ToInt32(LSQLServer.SQLDatenbankFormat), INI.INIPROFIL.SERVER_MANDANT_1, LFIM_Mandant);
                // Zugriffsart is written as an integer, but Parameter_Datenbanken_laden does not
                // read it back. It derives the access route from Format.
                INI.Write(LStr_INI_Mandanten_Namen + "Datenbank", "Zugriffsart", Convert.ToInt32(LSQLServer.Zugriffsart), INI.INIPROFIL.SERVER_MANDANT_1, LFIM_Mandant);
            }
            catch (Exception ex) { FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Parameter_speichern_Datenbanken", ex, ex.Message, true, true, false); throw; }
        }
        /// <summary>
        /// Same as the overload above, but the section prefix comes from the caller.
        /// Parameter_Datenbanken_Format_speichern still writes the format under the current
        /// client's prefix before the keys below are written under the given one.
        /// </summary>
        public static void Parameter_Datenbanken_speichern(string LStr_INI_Mandanten_Namen, SQLDatenbank LSQLServer, System.Windows.Forms.NotifyIcon NotifyIcon1)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                Parameter_Datenbanken_Format_speichern(LSQLServer, NotifyIcon1);
                INI.Write(LStr_INI_Mandanten_Namen + "Datenbank", "SQLServerName", LSQLServer.SQLServerName, INI.INIPROFIL.SERVER_MANDANT_1, LFIM_Mandant);
                INI.Write(LStr_INI_Mandanten_Namen + "Datenbank", "SQLServerInstanz", LSQLServer.SQLServerInstanz, INI.INIPROFIL.SERVER_MANDANT_1, LFIM_Mandant);
                INI.Write(LStr_INI_Mandanten_Namen + "Datenbank", "SQLServerUsername", LSQLServer.SQLServerUsername, INI.INIPROFIL.SERVER_MANDANT_1, LFIM_Mandant);
                INI.Write(LStr_INI_Mandanten_Namen + "Datenbank", "SQLServerUserPW", LSQLServer.SQLServerUserPW, INI.INIPROFIL.SERVER_MANDANT_1, LFIM_Mandant);
                INI.Write(LStr_INI_Mandanten_Namen + "Datenbank", "SQLServerintegrierteSicherheit", LSQLServer.SQLServerintegrierteSicherheit, INI.INIPROFIL.SERVER_MANDANT_1, LFIM_Mandant);
                INI.Write(LStr_INI_Mandanten_Namen + "Datenbank", "SQLServerFIMANgefunden", LSQLServer.SQLServerFIMANgefunden, INI.INIPROFIL.SERVER_MANDANT_1, LFIM_Mandant);
                INI.Write(LStr_INI_Mandanten_Namen + "Datenbank", "SQLServerDatabaseName", LSQLServer.SQLServerDatabaseName, INI.INIPROFIL.SERVER_MANDANT_1, LFIM_Mandant);
                INI.Write(LStr_INI_Mandanten_Namen + "Datenbank", "Dateiname", LSQLServer.Dateiname, INI.INIPROFIL.SERVER_MANDANT_1, LFIM_Mandant);
                INI.Write(LStr_INI_Mandanten_Namen + "Datenbank", "DateiPfad", LSQLServer.DateiPfad, INI.INIPROFIL.SERVER_MANDANT_1, LFIM_Mandant);
                INI.Write(LStr_INI_Mandanten_Namen + "Datenbank", "Format", Convert.ToInt32(LSQLServer.SQLDatenbankFormat), INI.INIPROFIL.SERVER_MANDANT_1, LFIM_Mandant);
                INI.Write(LStr_INI_Mandanten_Namen + "Datenbank", "Zugriffsart", Convert.ToInt32(LSQLServer.Zugriffsart), INI.INIPROFIL.SERVER_MANDANT_1, LFIM_Mandant);
            }
            catch (Exception ex) { FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Parameter_speichern_Datenbanken", ex, ex.Message, true, true, false); throw; }
        }
        /// <summary>
        /// Loads the transfer path with the boot path as its default. It only logs before
        /// rethrowing, so no message is shown here, and Parameter_Laden stops at this step.
        /// </summary>
        public static void Parameter_laden_Überweisungen(SQLDatenbank LSQLServer)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;

                GStr_Überweisungen_Pfad = Get_Parameter_Mandant_DB("Überweisungen_Pfad", Konstante.BootPfad(), LSQLServer, LFIM_Mandant);
            }
            catch (Exception ex) { FIMANLogging.WriteErrorLog("ERROR", "FIMANParameter:Parameter_laden_Überweisungen", ex); throw; }
        }
        /// <summary>
        /// Writes the transfer path. It only logs before rethrowing, so the caller shows the
        /// message.
        /// </summary>
        public static void Parameter_speichern_Überweisungen(SQLDatenbank LSQLServer)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;

                Set_Parameter_Mandant_DB("Überweisungen_Pfad", "Verzeichnispfad für Überweisungen", GStr_Überweisungen_Pfad, LSQLServer, LFIM_Mandant);
            }
            catch (Exception ex) { FIMANLogging.WriteErrorLog("ERROR", "FIMANParameter:Parameter_speichern_Überweisungen", ex); throw; }
        }
        public static void Parameter_speichern_kalkman()
        {
        }
        /// <summary>
        /// Writes the reminder texts from indices 1 to 7 under Mahntext1 to Mahntext7 in the
        /// client-prefixed OP section. Index 0 is not written. It logs and rethrows on failure.
        /// </summary>
        public static void Parameter_speichern_op()
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                for (int LInt_i = 1; LInt_i < 8; LInt_i++)
                {
                    INI.Write(INI.INI_Mandanten_Namen() + "OP", "Mahntext" + LInt_i.ToString().Trim(), FIMANOp.GStr_Mahntext[LInt_i], INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                }
            }
            catch (Exception ex) { FIMANLogging.WriteErrorLog("ERROR", "FIMANParameter:Parameter_speichern_op", ex); throw; }
        }


        /// <summary>
        /// Writes the stock options that Parameter_Aktien_laden reads, in the same client-prefixed
        /// section. It shows, logs and rethrows, so Parameter_speichern stops here on failure.
        /// </summary>
        public static void Parameter_Aktien_speichern(System.Windows.Forms.NotifyIcon NotifyIcon1)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                INI.Write(INI.INI_Mandanten_Namen() + "Aktien", "max_Darstellung_Aktien", GDou_max_Darstellung_Aktien, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Aktien", "KursListen_Nicht_Loeschen", GBoo_KursListen_Nicht_Loeschen, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Aktien", "Tage_Spekulationsfrist", GDou_Tage_Spekulationsfrist, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Aktien", "Spekulationsteuer_Satz", GDou_Spekulationsteuer_Satz, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Aktien", "max_Anzahl_AktienZeitRaum", GInt_max_Anzahl_AktienZeitRaum, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Aktien", "max_Anzahl_Schnellchart", GInt_max_Anzahl_Schnellchart, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Aktien", "Durchschnitts_Zeiträume_Auswahl", GInt_Durchschnitts_Zeiträume_Auswahl, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Aktien", "NachrichtenUhrzeitDarstellen", GBoo_AktienNews_UhrzeitDarstellen, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
            }
            catch (Exception ex) { FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Parameter_Aktien_speichern", ex, ex.Message, true, true, false); FIMANLogging.WriteErrorLog("ERROR", "FIMANParameter:Parameter_Aktien_speichern", ex); throw; }
        }

        /// <summary>
        /// Writes each currency in the list under keys prefixed with its Kennung. For example, an
        /// entry with Kennung USD gives USD_ID, USD_Name, USD_Kennung and so on, which
        /// Parameter_Aktien_laden reads back. Entries with other codes are written, but that loader
        /// only reads the USD keys.
        /// </summary>
        public static void Parameter_AktienWaehrung_speichern(System.Windows.Forms.NotifyIcon NotifyIcon1)
        {
            //Aktien-Währungen
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                foreach (FIMANWaehrung LWaehrung in FIMANWaehrung.WaehrungsListe)
                {
                    INI.Write(INI.INI_Mandanten_Namen() + "Aktien", LWaehrung.Kennung + "_ID", LWaehrung.ID, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                    INI.Write(INI.INI_Mandanten_Namen() + "Aktien", LWaehrung.Kennung + "_Name", LWaehrung.Name, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                    INI.Write(INI.INI_Mandanten_Namen() + "Aktien", LWaehrung.Kennung + "_Kennung", LWaehrung.Kennung, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                    INI.Write(INI.INI_Mandanten_Namen() + "Aktien", LWaehrung.Kennung + "_ISIN", LWaehrung.ISIN, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                    INI.Write(INI.INI_Mandanten_Namen() + "Aktien", LWaehrung.Kennung + "_WKN", LWaehrung.WKN, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                    INI.Write(INI.INI_Mandanten_Namen() + "Aktien", LWaehrung.Kennung + "_Ticker", LWaehrung.Ticker, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                }
            }
            catch (Exception ex) { FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Parameter_AktienWaehrung_speichern", ex, ex.Message, true, true, false); throw; }
        }

        /// <summary>
        /// Writes the currency number and the defaults per area to the settings table, then the
        /// entries of index 0 in the name, position and text arrays. It rethrows after showing the
        /// error.
        /// </summary>
        public static void Parameter_Speichern_Währung(System.Windows.Forms.NotifyIcon NotifyIcon1, SQLDatenbank LSQLServer)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                Set_Parameter_Mandant_DB("GInt_Währung_Nr", "Währung_Nr", Help.Waehrung_Nr, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("GInt_Währung_Vorgabe_Buchen", "Währung_Vorgabe_Buchen", FIMANWaehrung.GInt_Währung_Vorgabe_Buchen, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("GInt_Währung_Vorgabe_Rest", "Währung_Vorgabe_Rest", FIMANWaehrung.GInt_Währung_Vorgabe_Rest, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("GInt_Währung_Vorgabe_Aktienkurse", "Währung_Vorgabe_Aktienkurse", FIMANWaehrung.GInt_Währung_Vorgabe_aktienkurse, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("GInt_Währung_Vorgabe_Import_Aktienkurse", "Währung_Vorgabe_Import_Aktienkurse", FIMANWaehrung.GInt_Währung_Vorgabe_import_aktienkurse, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("GInt_Währung_Vorgabe_Aktiendepot", "Währung_Vorgabe_Aktiendepot", FIMANWaehrung.GInt_Währung_Vorgabe_Aktiendepot, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("GInt_Währung_Vorgabe_Intraday", "Währung_Vorgabe_Intraday", FIMANWaehrung.GInt_Währung_Vorgabe_Intraday, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("GInt_Währungsangabe_drucken ", "Währungsangabe_drucken ", FIMANWaehrung.GInt_Währungsangabe_drucken, LSQLServer, LFIM_Mandant);
                // Runs once, for index 0 only. Names 1 to 4 and text 1 are not written here.
                for (int LInt_i = 0; LInt_i < 1; LInt_i++)
                {
                    Set_Parameter_Mandant_DB("GInt_Währung_Name" + LInt_i.ToString().Trim(), "Währung_Name" + LInt_i.ToString().Trim(), FIMANWaehrung.GStr_Währung_Name[LInt_i], LSQLServer, LFIM_Mandant);
                    Set_Parameter_Mandant_DB("GDou_Währung_Textausgabe_X" + LInt_i.ToString().Trim(), "Währung_Textausgabe_X" + LInt_i.ToString().Trim(), FIMANWaehrung.GDou_Währung_Textausgabe_X[LInt_i], LSQLServer, LFIM_Mandant);
                    Set_Parameter_Mandant_DB("GDou_Währung_Textausgabe_Y" + LInt_i.ToString().Trim(), "Währung_Textausgabe_Y" + LInt_i.ToString().Trim(), FIMANWaehrung.GDou_Währung_Textausgabe_Y[LInt_i], LSQLServer, LFIM_Mandant);
                    // Writes under "GStr_Währung_Textausgabe0", the key the loader reads the text
                    // from.
                    Set_Parameter_Mandant_DB("GStr_Währung_Textausgabe" + LInt_i.ToString().Trim(), "Währung_Text" + LInt_i.ToString().Trim(), FIMANWaehrung.GStr_Währung_Textausgabe[LInt_i], LSQLServer, LFIM_Mandant);
                }
            }
            catch (Exception ex) { FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Parameter_Speichern_Währung", ex, ex.Message, true, true, false); throw; }
        }
        /// <summary>
        /// Loads the currency settings from the settings table. Most reads use the field's current
        /// value as default, so an unset row keeps what was there. It logs and rethrows, and
        /// Parameter_laden_Fibu shows the error to the user.
        /// </summary>
        public static void Parameter_Währung_Laden(string LStr_INI, SQLDatenbank LSQLServer)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                Help.Waehrung_Nr = Get_Parameter_Mandant_DB("GInt_Währung_Nr", Help.Waehrung_Nr, LSQLServer, LFIM_Mandant);
                FIMANWaehrung.GInt_Währung_Vorgabe_Buchen = Get_Parameter_Mandant_DB("GInt_Währung_Vorgabe_Buchen", FIMANWaehrung.GInt_Währung_Vorgabe_Buchen, LSQLServer, LFIM_Mandant);
                FIMANWaehrung.GInt_Währung_Vorgabe_Rest = Get_Parameter_Mandant_DB("GInt_Währung_Vorgabe_Rest", FIMANWaehrung.GInt_Währung_Vorgabe_Rest, LSQLServer, LFIM_Mandant);
                FIMANWaehrung.GInt_Währung_Vorgabe_aktienkurse = Get_Parameter_Mandant_DB("GInt_Währung_Vorgabe_Aktienkurse", FIMANWaehrung.GInt_Währung_Vorgabe_aktienkurse, LSQLServer, LFIM_Mandant);
                FIMANWaehrung.GInt_Währung_Vorgabe_import_aktienkurse = Get_Parameter_Mandant_DB("GInt_Währung_Vorgabe_Import_Aktienkurse", FIMANWaehrung.GInt_Währung_Vorgabe_import_aktienkurse, LSQLServer, LFIM_Mandant);
                FIMANWaehrung.GInt_Währung_Vorgabe_Aktiendepot = Get_Parameter_Mandant_DB("GInt_Währung_Vorgabe_Aktiendepot", FIMANWaehrung.GInt_Währung_Vorgabe_Aktiendepot, LSQLServer, LFIM_Mandant);
                FIMANWaehrung.GInt_Währung_Vorgabe_Intraday = Get_Parameter_Mandant_DB("GInt_Währung_Vorgabe_Intraday", FIMANWaehrung.GInt_Währung_Vorgabe_Intraday, LSQLServer, LFIM_Mandant);
                // Unlike the reads above, the print option defaults to 0 rather than to its
                // current value.
                FIMANWaehrung.GInt_Währungsangabe_drucken = Get_Parameter_Mandant_DB("GInt_Währungsangabe_drucken", 0, LSQLServer, LFIM_Mandant);
                // Runs once, for index 0. The text position defaults to X 5 and Y 27.
                for (int LInt_i = 0; LInt_i < 1; LInt_i++)
                {
                    FIMANWaehrung.GDou_Währung_Textausgabe_X[LInt_i] = Get_Parameter_Mandant_DB("GDou_Währung_Textausgabe_X" + LInt_i.ToString().Trim(), (double)5, LSQLServer, LFIM_Mandant);
                    FIMANWaehrung.GDou_Währung_Textausgabe_Y[LInt_i] = Get_Parameter_Mandant_DB("GDou_Währung_Textausgabe_Y" + LInt_i.ToString().Trim(), (double)27, LSQLServer, LFIM_Mandant);
                }

                // Fills five names, indices 0 to 4, each with its own default text when no row
                // exists.
                FIMANWaehrung.GStr_Währung_Name[0] = Get_Parameter_Mandant_DB("GInt_Währung_Name0", "DM", LSQLServer, LFIM_Mandant);
                FIMANWaehrung.GStr_Währung_Name[1] = Get_Parameter_Mandant_DB("GInt_Währung_Name1", "EURO", LSQLServer, LFIM_Mandant);
                FIMANWaehrung.GStr_Währung_Name[2] = Get_Parameter_Mandant_DB("GInt_Währung_Name2", "Francs", LSQLServer, LFIM_Mandant);
                FIMANWaehrung.GStr_Währung_Name[3] = Get_Parameter_Mandant_DB("GInt_Währung_Name3", "Schill", LSQLServer, LFIM_Mandant);
                FIMANWaehrung.GStr_Währung_Name[4] = Get_Parameter_Mandant_DB("GInt_Währung_Name4", "Peseta", LSQLServer, LFIM_Mandant);
                // These two are refreshed here, after the currency number and names have been
                // loaded.
                Konstanten.EuroFaktor = Konstanten.Euro_Faktor();
                Konstanten.WaehrungListe = Konstanten.Waehrung_Liste();
                FIMANWaehrung.GStr_Währung_Textausgabe[0] = Get_Parameter_Mandant_DB("GStr_Währung_Textausgabe0", "Die aktuelle Währung ist Deutsche Mark", LSQLServer, LFIM_Mandant);
                FIMANWaehrung.GStr_Währung_Textausgabe[1] = Get_Parameter_Mandant_DB("GStr_Währung_Textausgabe1", "Die aktuelle Währung ist EURO", LSQLServer, LFIM_Mandant);
            }
            catch (Exception ex) { FIMANLogging.WriteErrorLog("ERROR", "FIMANParameter:Parameter_Laden_Währung", ex); throw; }
        }
        /// <summary>
        /// Loads the stock options from the section given by LStr_INI in profile 2, then rebuilds
        /// the currency list with a single entry read from the USD_ keys. It rethrows after showing
        /// the error.
        /// </summary>
        public static void Parameter_Aktien_laden(string LStr_INI, System.Windows.Forms.NotifyIcon NotifyIcon1)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                // These four reads pass the field itself as the default, so an unset entry keeps
                // the current value.
                GDou_max_Darstellung_Aktien = INI.Read(LStr_INI + "Aktien", "max_Darstellung_Aktien", GDou_max_Darstellung_Aktien, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                GBoo_KursListen_Nicht_Loeschen = INI.Read(LStr_INI + "Aktien", "KursListen_Nicht_Loeschen", GBoo_KursListen_Nicht_Loeschen, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                GDou_Tage_Spekulationsfrist = INI.Read(LStr_INI + "Aktien", "Tage_Spekulationsfrist", GDou_Tage_Spekulationsfrist, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                GDou_Spekulationsteuer_Satz = INI.Read(LStr_INI + "Aktien", "Spekulationsteuer_Satz", GDou_Spekulationsteuer_Satz, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                GInt_max_Anzahl_AktienZeitRaum = INI.Read(LStr_INI + "Aktien", "max_Anzahl_AktienZeitRaum", 6, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                GInt_max_Anzahl_Schnellchart = INI.Read(LStr_INI + "Aktien", "max_Anzahl_Schnellchart", 6, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                GInt_Durchschnitts_Zeiträume_Auswahl = INI.Read(LStr_INI + "Aktien", "Durchschnitts_Zeiträume_Auswahl", 0, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                GBoo_AktienNews_UhrzeitDarstellen = INI.Read(LStr_INI + "Aktien", "NachrichtenUhrzeitDarstellen", false, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);

                //Aktien-Währungen
                FIMANWaehrung.WaehrungsListe = FIMANWaehrung.WaehrungsListe = new List<FIMANWaehrung>(); //Falls z.B. schon Währungen in der Liste vorhanden sind. diese löschen.
                FIMANWaehrung LWaehrung = new FIMANWaehrung();
                LWaehrung.ID = INI.Read(LStr_INI + "Aktien", "USD_ID", 0, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                LWaehrung.Name = INI.Read(LStr_INI + "Aktien", "USD_Name", "", INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                // The code defaults to USD, so with nothing stored the list holds one USD entry
                // with ID 0 and empty name, ISIN, WKN and ticker.
                LWaehrung.Kennung = INI.Read(LStr_INI + "Aktien", "USD_Kennung", "USD", INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                LWaehrung.ISIN = INI.Read(LStr_INI + "Aktien", "USD_ISIN", "", INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                LWaehrung.WKN = INI.Read(LStr_INI + "Aktien", "USD_WKN", "", INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                LWaehrung.Ticker = INI.Read(LStr_INI + "Aktien", "USD_Ticker", "", INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LFIM_Mandant);
                FIMANWaehrung.WaehrungsListe.Add(LWaehrung);

            }
            catch (Exception ex) { FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Parameter_Aktien_laden", ex, ex.Message, true, true, false); throw; }
        }
        /// <summary>
        /// Reads the two start-check flags of the stock database from the per-user profile. The
        /// section carries a client prefix built here rather than by INI. There is no try/catch, so
        /// errors reach the caller.
        /// </summary>
        public static void Parameter_AktienDB_Check_laden()
        {
            // Aktienverwaltung geänderte Datenfelder neu einlesen und Indizierung neu vornehmen
            string LStr_Mandant = "";
            if (FIMANMandant.GStr_Mandant_Name != "")
            {
                // For a client named Nord, the prefix is Mandant-Nord-, giving the section
                // Mandant-Nord-Aktien. Without a client name, the section is plain Aktien.
                LStr_Mandant = "Mandant-" + FIMANMandant.GStr_Mandant_Name + "-";
            }
            else { LStr_Mandant = ""; }
            FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
            GBoo_AktienDatenbank_beiStart_geprueft_Datenfelder1 = INI.Read(LStr_Mandant + "Aktien", "AktienDatenbank_beiStart_geprueft_Datenfelder1", false, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
            GBoo_AktienDatenbank_beiStart_geprueft_Indizierung = INI.Read(LStr_Mandant + "Aktien", "AktienDatenbank_beiStart_geprueft_Indizierung", false, INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4, LFIM_Mandant);
        }
        /// <summary>
        /// Reads the six source switches from the settings table with default false. It logs and
        /// rethrows, so Parameter_laden_Intraday shows the error.
        /// </summary>
        public static void Parameter_laden_Intraday_Anbieter(SQLDatenbank LSQLServer)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                GBoo_Anbieter_BoerseFrankfurtDe = Get_Parameter_Mandant_DB("Anbieter_Kurse_BoerseFrankfurtDe", false, LSQLServer, LFIM_Mandant);
                GBoo_Anbieter_AktienBoerseDe = Get_Parameter_Mandant_DB("Anbieter_Kurse_AktienBoerseDe", false, LSQLServer, LFIM_Mandant);
                GBoo_Anbieter_CortalConsorsDe_Liste = Get_Parameter_Mandant_DB("Anbieter_Kurse_CortalConsorsDe_Liste", false, LSQLServer, LFIM_Mandant);
                GBoo_Anbieter_ArivaDe_Indexes = Get_Parameter_Mandant_DB("Anbieter_Kurse_ArivaDe_Indexes", false, LSQLServer, LFIM_Mandant);
                GBoo_Anbieter_OnVistaDe = Get_Parameter_Mandant_DB("Anbieter_Kurse_OnvistaDe", false, LSQLServer, LFIM_Mandant);
                GBoo_Anbieter_FinanzenNet = Get_Parameter_Mandant_DB("Anbieter_Kurse_FinanzenNet", false, LSQLServer, LFIM_Mandant);
            }
            catch (Exception ex) { FIMANLogging.WriteErrorLog("ERROR", "FIMANParameter:Parameter_laden_Intraday_Anbieter", ex); throw; }
        }
        /// <summary>
        /// Writes the six source switches under the same keys, using the key text as the
        /// description. It logs and rethrows.
        /// </summary>
        public static void Parameter_speichern_Intraday_Anbieter(SQLDatenbank LSQLServer)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                Set_Parameter_Mandant_DB("Anbieter_Kurse_BoerseFrankfurtDe", "Anbieter_Kurse_BoerseFrankfurtDe", GBoo_Anbieter_BoerseFrankfurtDe, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("Anbieter_Kurse_AktienBoerseDe", "Anbieter_Kurse_AktienBoerseDe", GBoo_Anbieter_AktienBoerseDe, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("Anbieter_Kurse_CortalConsorsDe_Liste", "Anbieter_Kurse_CortalConsorsDe_Liste", GBoo_Anbieter_CortalConsorsDe_Liste, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("Anbieter_Kurse_ArivaDe_Indexes", "Anbieter_Kurse_ArivaDe_Indexes", GBoo_Anbieter_ArivaDe_Indexes, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("Anbieter_Kurse_OnvistaDe", "Anbieter_Kurse_OnvistaDe", GBoo_Anbieter_OnVistaDe, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("Anbieter_Kurse_FinanzenNet", "Anbieter_Kurse_FinanzenNet", GBoo_Anbieter_FinanzenNet, LSQLServer, LFIM_Mandant);
            }
            catch (Exception ex) { FIMANLogging.WriteErrorLog("ERROR", "FIMANParameter:Parameter_speichern_Intraday_Anbieter", ex); throw; }
        }
        /// <summary>
        /// Most intraday options go to the settings table. Direct update goes to profile 0, and the
        /// server/workstation role goes to profile 0 under the client-prefixed section.
        /// </summary>
        public static void Parameter_speichern_Intraday(SQLDatenbank LSQLServer)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                // The same client prefix as in Parameter_AktienDB_Check_laden. It is only used for
                // the role entry in profile 0.
                string LStr_Mandant = "";
                if (FIMANMandant.GStr_Mandant_Name != "")
                {
                    LStr_Mandant = "Mandant-" + FIMANMandant.GStr_Mandant_Name + "-";
                }
                else { LStr_Mandant = ""; }

                Set_Parameter_Mandant_DB("Schlußkurse_Automatik", "Schlußkurse_Automatik", GInt_Schlußkurse_Automatik, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("Update_Automatik", "Update_Automatik", GInt_Update_Automatik, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("Update_Quelle", "Update_Quelle", GInt_Update_Quelle, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("Intraday_Update_Intervall", "Intraday_Update_Intervall", GInt_Boerse_heute_Update_Intervall_Intraday, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("Intraday_Update_Intervall_AktualisierungNachrichten", "Intraday_Update_Intervall_AktualisierungNachrichten", GInt_Boerse_heute_Update_Intervall_AktualisierungNachrichten, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("Intraday_Update_Intervall_AktualisierungKurse", "Intraday_Update_Intervall_AktualisierungKurse", GInt_Boerse_heute_Update_Intervall_AktualisierungKurse, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("Intraday_Update_AutoImport", "Intraday_Update_AutoImport", GBoo_Boerse_heute_Update_AutoImport, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("Intraday_Update_FTP", "Intraday_Update_FTP", GBoo_Boerse_heute_Update_FTP, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("Intraday_Update_BoersenzeitName", "Intraday_Update_BoersenzeitName", GInt_Boerse_heute_BoersenzeitName, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("Intraday_BoersenschlussZeit1", "Intraday_BoersenschlussZeit1", GStr_Boerse_heute_BoersenschlussZeit1, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("Intraday_BoersenschlussZeit2", "Intraday_BoersenschlussZeit2", GStr_Boerse_heute_BoersenschlussZeit2, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("Intraday_Update_Boerse_ab", "Intraday_Update_Boerse_ab", GInt_Boerse_heute_BoersenschlussDownloadzeit, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("Intraday_Update_Pfad", "Intraday_Update_Pfad", GStr_Boerse_heute_Update_Pfad, LSQLServer, LFIM_Mandant);
                INI.Write("Intraday", "Kurs_Direkt_Update_heute", GBoo_Kurs_Direkt_Update_heute, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
                INI.Write(LStr_Mandant + "Intraday", "Intraday_Update_Rolle_Server_Workstation", GInt_Boerse_heute_Update_Rolle_SERVER_WORKSTATION, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
                Set_Parameter_Mandant_DB("Anbieter_Kurse_Link1", "Anbieter_Kurse_Link1", GStr_Anbieter_Kurse_Link1, LSQLServer, LFIM_Mandant);
                // Slot 2 goes under Link2a, the key Parameter_laden_Intraday reads it from.
                Set_Parameter_Mandant_DB("Anbieter_Kurse_Link2a", "Anbieter_Kurse_Link2a", GStr_Anbieter_Kurse_Link2, LSQLServer, LFIM_Mandant);

                Set_Parameter_Mandant_DB("Anbieter_Kurse_Link3", "Anbieter_Kurse_Link3", GStr_Anbieter_Kurse_Link3, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("Anbieter_Kurse_Link4", "Anbieter_Kurse_Link4", GStr_Anbieter_Kurse_Link4, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("Anbieter_Kurse_Link5", "Anbieter_Kurse_Link5", GStr_Anbieter_Kurse_Link5, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("Anbieter_Kurse_Link6", "Anbieter_Kurse_Link6", GStr_Anbieter_Kurse_Link6, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("Anbieter_Kurse_Link7", "Anbieter_Kurse_Link7", GStr_Anbieter_Kurse_Link7, LSQLServer, LFIM_Mandant);

                Set_Parameter_Mandant_DB("Anbieter_Kurse_LinkEnde1", "Anbieter_Kurse_LinkEnde1", GStr_Anbieter_Kurse_LinkEnde1, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("Anbieter_Kurse_LinkEnde2", "Anbieter_Kurse_LinkEnde2", GStr_Anbieter_Kurse_LinkEnde2, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("Anbieter_Kurse_LinkEnde3", "Anbieter_Kurse_LinkEnde3", GStr_Anbieter_Kurse_LinkEnde3, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("Anbieter_Kurse_LinkEnde4", "Anbieter_Kurse_LinkEnde4", GStr_Anbieter_Kurse_LinkEnde4, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("Anbieter_Kurse_LinkEnde5", "Anbieter_Kurse_LinkEnde5", GStr_Anbieter_Kurse_LinkEnde5, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("Anbieter_Kurse_LinkEnde6", "Anbieter_Kurse_LinkEnde6", GStr_Anbieter_Kurse_LinkEnde6, LSQLServer, LFIM_Mandant);
                Set_Parameter_Mandant_DB("Anbieter_Kurse_LinkEnde7", "Anbieter_Kurse_LinkEnde7", GStr_Anbieter_Kurse_LinkEnde7, LSQLServer, LFIM_Mandant);
            }
            catch (Exception ex) { FIMANLogging.WriteErrorLog("ERROR", "FIMANParameter:Parameter_speichern_Intraday", ex); throw; }
        }

        /// <summary>
        /// Reads the source switches, automation settings, intervals, closing times, per-source
        /// exchange choices and link parts from the settings table, plus two values from profile 0.
        /// It rethrows after showing the error, which ends Parameter_Laden's sequence before the
        /// mail settings load.
        /// </summary>
        public static void Parameter_laden_Intraday(System.Windows.Forms.NotifyIcon NotifyIcon1, SQLDatenbank LSQLServer)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                string LStr_Mandant = "";
                if (FIMANMandant.GStr_Mandant_Name != "")
                {
                    LStr_Mandant = "Mandant-" + FIMANMandant.GStr_Mandant_Name + "-";
                }
                else { LStr_Mandant = ""; }
                // Rethrows on failure, which skips everything below and lands in this method's
                // catch.
                Parameter_laden_Intraday_Anbieter(LSQLServer);
                GInt_Anbieter_Kennung = Get_Parameter_Mandant_DB("Anbieter_Kennung", 0, LSQLServer, LFIM_Mandant);

                GInt_Schlußkurse_Automatik = Get_Parameter_Mandant_DB("Schlußkurse_Automatik", 0, LSQLServer, LFIM_Mandant);
                GInt_Update_Automatik = Get_Parameter_Mandant_DB("Update_Automatik", 0, LSQLServer, LFIM_Mandant);

                GInt_Update_Quelle = Get_Parameter_Mandant_DB("Update_Quelle", 0, LSQLServer, LFIM_Mandant);
                GInt_Boerse_heute_Update_Intervall_Intraday = Get_Parameter_Mandant_DB("Intraday_Update_Intervall", 1, LSQLServer, LFIM_Mandant);
                GInt_Boerse_heute_Update_Intervall_AktualisierungNachrichten = Get_Parameter_Mandant_DB("Intraday_Update_Intervall_AktualisierungNachrichten", 0, LSQLServer, LFIM_Mandant);
                GInt_Boerse_heute_Update_Intervall_AktualisierungKurse = Get_Parameter_Mandant_DB("Intraday_Update_Intervall_AktualisierungKurse", 0, LSQLServer, LFIM_Mandant);
                GBoo_Boerse_heute_Update_AutoImport = Get_Parameter_Mandant_DB("Intraday_Update_AutoImport", false, LSQLServer, LFIM_Mandant);
                GBoo_Boerse_heute_Update_FTP = Get_Parameter_Mandant_DB("Intraday_Update_FTP", false, LSQLServer, LFIM_Mandant);
                GInt_Boerse_heute_BoersenzeitName = Get_Parameter_Mandant_DB("Intraday_Update_BoersenzeitName", 0, LSQLServer, LFIM_Mandant);
                GStr_Boerse_heute_BoersenschlussZeit1 = Get_Parameter_Mandant_DB("Intraday_BoersenschlussZeit1", "18:15", LSQLServer, LFIM_Mandant);
                GStr_Boerse_heute_BoersenschlussZeit2 = Get_Parameter_Mandant_DB("Intraday_BoersenschlussZeit2", "22:15", LSQLServer, LFIM_Mandant);
                // Each _Boersenplatz key defaults to 0. The per-source savers further down each
                // write back one of these keys.
                GInt_Boerse_heute_BoersenschlussZeit_AktienBoerseDe = Get_Parameter_Mandant_DB("AktienBoerseDe_Boersenplatz", 0, LSQLServer, LFIM_Mandant);
                GInt_Boerse_heute_BoersenschlussZeit_CortalConsorsDe = Get_Parameter_Mandant_DB("CortalConsorsDe_Boersenplatz", 0, LSQLServer, LFIM_Mandant);
                GInt_Boerse_heute_BoersenschlussZeit_ArivaDe_Indexes = Get_Parameter_Mandant_DB("ArivaDe_Boersenplatz", 0, LSQLServer, LFIM_Mandant);
                GInt_Boerse_heute_BoersenschlussZeit_DownloadYahooDe = Get_Parameter_Mandant_DB("DownloadYahooDe_Boersenplatz", 0, LSQLServer, LFIM_Mandant);
                GInt_Boerse_heute_BoersenschlussZeit_FinanzpartnerDe = Get_Parameter_Mandant_DB("FinanzpartnerDe_Boersenplatz", 0, LSQLServer, LFIM_Mandant);
                GInt_Boerse_heute_BoersenschlussZeit_OnvistaDe = Get_Parameter_Mandant_DB("OnvistaDe_Boersenplatz", 0, LSQLServer, LFIM_Mandant);
                GInt_Boerse_heute_BoersenschlussZeit_FinanzenNet = Get_Parameter_Mandant_DB("FinanzenNet_Boersenplatz", 0, LSQLServer, LFIM_Mandant);
                GInt_Boerse_heute_BoersenschlussZeit_MsciCom = Get_Parameter_Mandant_DB("MsciCom_Boersenplatz", 0, LSQLServer, LFIM_Mandant);
                // The only value in this block that defaults to 1 instead of 0.
                GInt_TageZurueck_MsciCom = Get_Parameter_Mandant_DB("MsciCom_Tagezurueck", 1, LSQLServer, LFIM_Mandant);
                GInt_Boerse_heute_BoersenschlussZeit_KurseDe = Get_Parameter_Mandant_DB("KurseDe_Boersenplatz", 0, LSQLServer, LFIM_Mandant);
                GInt_Boerse_heute_BoersenschlussZeit_FinanznachrichtenDe = Get_Parameter_Mandant_DB("FinanznachrichtenDe_Boersenplatz", 0, LSQLServer, LFIM_Mandant);
                GInt_Boerse_heute_BoersenschlussZeit_BoerseFrankfurtDe = Get_Parameter_Mandant_DB("BoerseFrankfurtDe_Boersenplatz", 0, LSQLServer, LFIM_Mandant);
                GInt_Boerse_heute_BoersenschlussZeit_Marketstack = Get_Parameter_Mandant_DB("Marketstack_Boersenplatz", 0, LSQLServer, LFIM_Mandant);
                GInt_Boerse_heute_BoersenschlussZeit_Leeway = Get_Parameter_Mandant_DB("Leeway_Boersenplatz", 0, LSQLServer, LFIM_Mandant);
                GInt_Boerse_heute_BoersenschlussZeit_NtvDe = Get_Parameter_Mandant_DB("n-tv.de_Boersenplatz", 0, LSQLServer, LFIM_Mandant);
                GInt_Boerse_heute_BoersenschlussZeit_WaehrungsanbieterECB = Get_Parameter_Mandant_DB("WaehrungsanbieterECB_Boersenplatz", 0, LSQLServer, LFIM_Mandant);

                // Stored under Intraday_Update_Boerse_ab, the same key
                // Parameter_speichern_Intraday writes.
                GInt_Boerse_heute_BoersenschlussDownloadzeit = Get_Parameter_Mandant_DB("Intraday_Update_Boerse_ab", 0, LSQLServer, LFIM_Mandant);
                // The update folder defaults to the boot path.
                GStr_Boerse_heute_Update_Pfad = Get_Parameter_Mandant_DB("Intraday_Update_Pfad", Konstante.BootPfad(), LSQLServer, LFIM_Mandant);
                GBoo_Kurs_Direkt_Update_heute = INI.Read("Intraday", "Kurs_Direkt_Update_heute", false, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);
                // Read with the client prefix from profile 0, matching where
                // Parameter_speichern_Intraday writes it.
                GInt_Boerse_heute_Update_Rolle_SERVER_WORKSTATION = INI.Read(LStr_Mandant + "Intraday", "Intraday_Update_Rolle_Server_Workstation", 0, INI.INIPROFIL.LOKAL_Registry_0, LFIM_Mandant);

                GStr_Anbieter_Kurse_Link1 = Get_Parameter_Mandant_DB("Anbieter_Kurse_Link1", "http://info.consors.de/financeinfos/search.do?pattern=", LSQLServer, LFIM_Mandant);
                // Link defaults come from the *_Standard helpers at the end of this class, so one
                // change there applies to every client without a stored row.
                GStr_Anbieter_Kurse_Link2 = Get_Parameter_Mandant_DB("Anbieter_Kurse_Link2a", Anbieter_Kurse_Link2_Standard(), LSQLServer, LFIM_Mandant);

                GStr_Anbieter_Kurse_Link3 = Get_Parameter_Mandant_DB("Anbieter_Kurse_Link3", "https://www.n-tv.de/wirtschaft/", LSQLServer, LFIM_Mandant);
                GStr_Anbieter_Kurse_Link4 = Get_Parameter_Mandant_DB("Anbieter_Kurse_Link4", "http://www.finanzen.net/news/", LSQLServer, LFIM_Mandant);
                GStr_Anbieter_Kurse_Link5 = Get_Parameter_Mandant_DB("Anbieter_Kurse_Link5", "https://de.finance.yahoo.com/q?s=", LSQLServer, LFIM_Mandant);
                GStr_Anbieter_Kurse_Link5 = Get_Parameter_Mandant_DB("Anbieter_Kurse_Link5", Anbieter_Kurse_YahooDe_Standard(), LSQLServer, LFIM_Mandant);
                GStr_Anbieter_Kurse_Link6 = Get_Parameter_Mandant_DB("Anbieter_Kurse_Link6", Anbieter_Kurse_Link6_Standard(), LSQLServer, LFIM_Mandant);
                GStr_Anbieter_Kurse_Link7 = Get_Parameter_Mandant_DB("Anbieter_Kurse_Link7", Anbieter_Kurse_Link7_Standard(), LSQLServer, LFIM_Mandant);

                // Suffix 1 and suffixes 3 and 4 default to empty text.
                GStr_Anbieter_Kurse_LinkEnde1 = Get_Parameter_Mandant_DB("Anbieter_Kurse_LinkEnde1", "", LSQLServer, LFIM_Mandant);
                GStr_Anbieter_Kurse_LinkEnde2 = Get_Parameter_Mandant_DB("Anbieter_Kurse_LinkEnde2", Anbieter_Kurse_LinkEnde2_Standard(), LSQLServer, LFIM_Mandant);
                GStr_Anbieter_Kurse_LinkEnde3 = Get_Parameter_Mandant_DB("Anbieter_Kurse_LinkEnde3", "", LSQLServer, LFIM_Mandant);
                GStr_Anbieter_Kurse_LinkEnde4 = Get_Parameter_Mandant_DB("Anbieter_Kurse_LinkEnde4", "", LSQLServer, LFIM_Mandant);
                GStr_Anbieter_Kurse_LinkEnde5 = Get_Parameter_Mandant_DB("Anbieter_Kurse_LinkEnde5", ".DE", LSQLServer, LFIM_Mandant);
                GStr_Anbieter_Kurse_LinkEnde6 = Get_Parameter_Mandant_DB("Anbieter_Kurse_LinkEnde6", Anbieter_Kurse_LinkEnde6_Standard(), LSQLServer, LFIM_Mandant);
                GStr_Anbieter_Kurse_LinkEnde7 = Get_Parameter_Mandant_DB("Anbieter_Kurse_LinkEnde7", Anbieter_Kurse_LinkEnde7_Standard(), LSQLServer, LFIM_Mandant);

            }
            catch (Exception ex) { FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Parameter_laden_Intraday", ex, ex.Message, true, true, false); throw; }
        }


        /// <summary>
        /// Writes one exchange choice. Among these per-source savers, only this one has a try
        /// block: it logs and rethrows.
        /// </summary>
        public static void Parameter_speichern_BoersenschlussZeit_AktienBoerseDe(SQLDatenbank LSQLServer)
        {
            try
            {
                FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
                Set_Parameter_Mandant_DB("AktienBoerseDe_Boersenplatz", "Börsenplatz für Aktien.boerse.de", GInt_Boerse_heute_BoersenschlussZeit_AktienBoerseDe, LSQLServer, LFIM_Mandant);
            }
            catch (Exception ex) { FIMANLogging.WriteErrorLog("ERROR", "FIMANParameter:Parameter_speichern_BoersenschlussZeit_AktienBoerseDe", ex); throw; }
        }
        /// <summary>
        /// This and the following one-value savers have no try block, so table errors reach the
        /// caller directly. Each writes the key that Parameter_laden_Intraday reads for the same
        /// field.
        /// </summary>
        public static void Parameter_speichern_BoersenschlussZeit_CortalConsorsDe(SQLDatenbank LSQLServer)
        {
            FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
            Set_Parameter_Mandant_DB("CortalConsorsDe_Boersenplatz", "Börsenplatz für CortalConsors.de", GInt_Boerse_heute_BoersenschlussZeit_CortalConsorsDe, LSQLServer, LFIM_Mandant);
        }
        public static void Parameter_speichern_BoersenschlussZeit_DownloadYahooDe(SQLDatenbank LSQLServer)
        {
            FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
            Set_Parameter_Mandant_DB("DownloadYahooDe_Boersenplatz", "Börsenplatz für Yahoo.de", GInt_Boerse_heute_BoersenschlussZeit_DownloadYahooDe, LSQLServer, LFIM_Mandant);
        }
        public static void Parameter_speichern_BoersenschlussZeit_FinanzpartnerDe(SQLDatenbank LSQLServer)
        {
            FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
            Set_Parameter_Mandant_DB("FinanzpartnerDe_Boersenplatz", "Börsenplatz für Finanzpartner.de", GInt_Boerse_heute_BoersenschlussZeit_FinanzpartnerDe, LSQLServer, LFIM_Mandant);
        }
        public static void Parameter_speichern_BoersenschlussZeit_MsciCom(SQLDatenbank LSQLServer)
        {
            FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
            Set_Parameter_Mandant_DB("MsciCom_Boersenplatz", "Börsenplatz für MSCI.com", GInt_Boerse_heute_BoersenschlussZeit_MsciCom, LSQLServer, LFIM_Mandant);
        }
        /// <summary>
        /// Writes the days-back value that Parameter_laden_Intraday reads with default 1.
        /// </summary>
        public static void Parameter_speichern_Tagezurueck_MsciCom(SQLDatenbank LSQLServer)
        {
            FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
            Set_Parameter_Mandant_DB("MsciCom_Tagezurueck", "MSCI.com, wieviele Tage zurück Kurse holen", GInt_TageZurueck_MsciCom, LSQLServer, LFIM_Mandant);
        }

        public static void Parameter_speichern_BoersenschlussZeit_FinanznachrichtenDe(SQLDatenbank LSQLServer)
        {
            FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
            Set_Parameter_Mandant_DB("FinanznachrichtenDe_Boersenplatz", "Börsenplatz für Finanznachrichten.de", GInt_Boerse_heute_BoersenschlussZeit_FinanznachrichtenDe, LSQLServer, LFIM_Mandant);
        }
        public static void Parameter_speichern_BoersenschlussZeit_BoerseFrankfurtDe(SQLDatenbank LSQLServer)
        {
            FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
            Set_Parameter_Mandant_DB("BoerseFrankfurtDe_Boersenplatz", "Börsenplatz für Boersefrankfurt.de", GInt_Boerse_heute_BoersenschlussZeit_BoerseFrankfurtDe, LSQLServer, LFIM_Mandant);
        }
        public static void Parameter_BoersenschlussZeit_ArivaDe_Indexes_speichern(SQLDatenbank LSQLServer)
        {
            FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
            Set_Parameter_Mandant_DB("ArivaDe_Boersenplatz", "Börsenplatz für Ariva.de", GInt_Boerse_heute_BoersenschlussZeit_ArivaDe_Indexes, LSQLServer, LFIM_Mandant);
        }
        public static void Parameter_BoersenschlussZeit_OnvistaDe_speichern(SQLDatenbank LSQLServer)
        {
            FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
            Set_Parameter_Mandant_DB("OnvistaDe_Boersenplatz", "Börsenplatz für Onvista.de", GInt_Boerse_heute_BoersenschlussZeit_OnvistaDe, LSQLServer, LFIM_Mandant);
        }
        public static void Parameter_BoersenschlussZeit_Marketstack_speichern(SQLDatenbank LSQLServer)
        {
            FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
            Set_Parameter_Mandant_DB("Marketstack_Boersenplatz", "Börsenplatz für Marketstack", GInt_Boerse_heute_BoersenschlussZeit_Marketstack, LSQLServer, LFIM_Mandant);
        }
        public static void Parameter_BoersenschlussZeit_Leeway_speichern(SQLDatenbank LSQLServer)
        {
            FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
            Set_Parameter_Mandant_DB("Leeway_Boersenplatz", "Börsenplatz für Leeway", GInt_Boerse_heute_BoersenschlussZeit_Leeway, LSQLServer, LFIM_Mandant);
        }
        public static void Parameter_BoersenschlussZeit_NtvDe_speichern(SQLDatenbank LSQLServer)
        {
            FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
            Set_Parameter_Mandant_DB("n-tv.de_Boersenplatz", "Börsenplatz für n-tv.de", GInt_Boerse_heute_BoersenschlussZeit_NtvDe, LSQLServer, LFIM_Mandant);
        }
        public static void Parameter_BoersenschlussZeit_WaehrungsanbieterECB_speichern(SQLDatenbank LSQLServer)
        {
            FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
            Set_Parameter_Mandant_DB("WaehrungsanbieterECB_Boersenplatz", "Börsenplatz für Währungsanbieter ECB", GInt_Boerse_heute_BoersenschlussZeit_WaehrungsanbieterECB, LSQLServer, LFIM_Mandant);
        }


        /// <summary>
        /// Stores three text stamps. Date holds the day passed in; Ende and Time hold the current
        /// day and time. All use current-culture short date and long time formats, so they read
        /// back as culture-formatted text.
        /// </summary>
        public static void Parameter_letztes_Update_speichern(DateTime LDat_Heute, SQLDatenbank LSQLServer)
        {
            FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
            Set_Parameter_Mandant_DB("Kurs_Direkt_Update_letztes_Update_Date", "Kurs_Direkt_Update_letztes_Update_Date", LDat_Heute.ToShortDateString(), LSQLServer, LFIM_Mandant);
            Set_Parameter_Mandant_DB("Kurs_Direkt_Update_letztes_Update_Ende", "Kurs_Direkt_Update_letztes_Update_Ende", DateTime.Now.ToShortDateString(), LSQLServer, LFIM_Mandant);
            Set_Parameter_Mandant_DB("Kurs_Direkt_Update_letztes_Update_Time", "Kurs_Direkt_Update_letztes_Update_Time", DateTime.Now.ToLongTimeString(), LSQLServer, LFIM_Mandant);

        }
        /// <summary>
        /// Returns the stored text, or empty text when no row exists or no database is configured.
        /// </summary>
        public static string Parameter_letztes_Update_Date_laden(SQLDatenbank LSQLServer)
        {
            FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
            return Get_Parameter_Mandant_DB("Kurs_Direkt_Update_letztes_Update_Date", "", LSQLServer, LFIM_Mandant);
        }
        public static string Parameter_letztes_Update_Time_laden(SQLDatenbank LSQLServer)
        {
            FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
            return Get_Parameter_Mandant_DB("Kurs_Direkt_Update_letztes_Update_Time", "", LSQLServer, LFIM_Mandant);
        }

        public static string Parameter_letztes_Update_Ende_laden(SQLDatenbank LSQLServer)
        {
            FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
            return Get_Parameter_Mandant_DB("Kurs_Direkt_Update_letztes_Update_Ende", "", LSQLServer, LFIM_Mandant);
        }


        public static void Parameter_BoersenschlussZeit_FinanzenNet_speichern(SQLDatenbank LSQLServer)
        {
            FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
            Set_Parameter_Mandant_DB("FinanzenNet_Boersenplatz", "Börsenplatz für Finanzen.net", GInt_Boerse_heute_BoersenschlussZeit_FinanzenNet, LSQLServer, LFIM_Mandant);
        }
        public static void Parameter_BoersenschlussZeit_KurseDe_speichern(SQLDatenbank LSQLServer)
        {
            FIMANMandant LFIM_Mandant = FIMANMandant.GMandant;
            Set_Parameter_Mandant_DB("KurseDe_Boersenplatz", "Börsenplatz für KurseDe", GInt_Boerse_heute_BoersenschlussZeit_KurseDe, LSQLServer, LFIM_Mandant);
        }
        /// <summary>
        /// Default link parts, used only as read defaults in Parameter_laden_Intraday.
        /// </summary>
        public static string Anbieter_Kurse_Link2_Standard()
        {
            return "https://www.consorsbank.de/Wertpapierhandel/Aktien/Kurs-Snapshot/Kurs-Snapshot/";
        }
        public static string Anbieter_Kurse_YahooDe_Standard()
        {
            return "https://download.finance.yahoo.com/d/quotes.csv?s=";
        }
        public static string Anbieter_Kurse_Link6_Standard()
        {
            return "http://www.boerse-frankfurt.de/DE/index.aspx?pageID=35&ISIN=";
        }
        public static string Anbieter_Kurse_Link7_Standard()
        {
            return "http://www.n24.de/boerse/Aktie/";
        }
        /// <summary>
        /// The three suffix defaults return empty text.
        /// </summary>
        public static string Anbieter_Kurse_LinkEnde2_Standard()
        {
            return "";
        }
        public static string Anbieter_Kurse_LinkEnde7_Standard()
        {
            return "";
        }
        public static string Anbieter_Kurse_LinkEnde6_Standard()
        {
            return "";
        }
        /// <summary>
        /// Chooses the client's documents folder. It tries the user's personal folder, falling back
        /// to the boot path if that lookup throws. It appends FIMAN and uses the folder if it
        /// exists, creating it if not. If creation fails, it falls back to the boot path. The
        /// chosen path is qualified once more at the end.
        /// </summary>
        public static void Boot_Suche()
        {
            string LStr_Boot_EigeneDateien = "";
            try
            {
                LStr_Boot_EigeneDateien = Helper.QualifyPath(System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal));
            }
            catch (Exception)
            {
                LStr_Boot_EigeneDateien = Helper.QualifyPath(Konstante.BootPfad());
            }

            // The result is qualified before FIMAN is appended.
            LStr_Boot_EigeneDateien = LStr_Boot_EigeneDateien + "FIMAN";
            if (System.IO.Directory.Exists(LStr_Boot_EigeneDateien))
            {
                FIMANMandant.GMandant.Boot_EigeneDateien = LStr_Boot_EigeneDateien;
            }
            else
            {
                try
                {
                    System.IO.Directory.CreateDirectory(LStr_Boot_EigeneDateien);
                    FIMANMandant.GMandant.Boot_EigeneDateien = LStr_Boot_EigeneDateien;
                }
                catch (Exception)
                {
                    // The boot path is used unqualified here. The line after the try qualifies it
                    // like the other outcomes.
                    FIMANMandant.GMandant.Boot_EigeneDateien = Konstante.BootPfad();
                }
            }
            FIMANMandant.GMandant.Boot_EigeneDateien = Helper.QualifyPath(FIMANMandant.GMandant.Boot_EigeneDateien);
        }
        /// <summary>
        /// These four readers give the currency-source options. Each returns the stored value or
        /// its default, and none writes to a field.
        /// </summary>
        public static string Parameter_Intraday_WaehrungsanbieterECB_Link_laden(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            return Get_Parameter_Mandant_DB("WaehrungsanbieterECBLink", "http://www.ecb.europa.eu/stats/eurofxref/eurofxref-daily.xml", LSQLServer, LMandant);
        }
        public static string Parameter_Intraday_WaehrungsanbieterECB_WaehrungHinten_laden(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            return Get_Parameter_Mandant_DB("WaehrungsanbieterECBWaehrungHinten", "", LSQLServer, LMandant);
        }
        public static bool Parameter_Intraday_WaehrungsanbieterECB_MailFehler_laden(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            return Get_Parameter_Mandant_DB("WaehrungsanbieterECB_MailFehler", false, LSQLServer, LMandant);
        }
        public static string Parameter_Intraday_WaehrungsanbieterECB_WaehrungVorne_laden(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            return Get_Parameter_Mandant_DB("WaehrungsanbieterECBWaehrungVorne", "EUR", LSQLServer, LMandant);
        }

        /// <summary>
        /// Core reader behind every table-backed setting. With format keineDatenbank_0, it returns
        /// the default without touching the database. Otherwise it reads the row for SettingKEYID
        /// for the given client, and falls back to the default when FENROLORSettings.Read returns
        /// false.
        /// </summary>
        public static string Get_Parameter_Mandant_DB(string SettingKEYID, string LStr_Vogabewert, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_Wert = LStr_Vogabewert;
            if (LSQLServer.SQLDatenbankFormat == DatenbankFormat.keineDatenbank_0) { LStr_Wert = LStr_Vogabewert; }
            else
            {
                FENROLORSettings LFIM_Settings = new FENROLORSettings();
                LFIM_Settings.NR = 0;
                LFIM_Settings.Setting_KeyID = SettingKEYID;
                if (LFIM_Settings.Read(SettingKEYID, LSQLServer, LMandant)) { LStr_Wert = LFIM_Settings.Setting_KeyValue; }
                else { LStr_Wert = LStr_Vogabewert; }
            }
            return LStr_Wert;
        }

        /// <summary>
        /// Same lookup as the string overload, with the stored text converted by
        /// Helper.ConvertToDouble. The default is returned only when no row is found, not when the
        /// stored text fails to convert.
        /// </summary>
        public static double Get_Parameter_Mandant_DB(string SettingKEYID, double LDou_Vogabewert, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            double LDou_Wert = LDou_Vogabewert;
            if (LSQLServer.SQLDatenbankFormat == DatenbankFormat.keineDatenbank_0) { LDou_Wert = LDou_Vogabewert; }
            else
            {
                FENROLORSettings LFIM_Settings = new FENROLORSettings();
                LFIM_Settings.NR = 0;
                LFIM_Settings.Setting_KeyID = SettingKEYID;
                if (LFIM_Settings.Read(SettingKEYID, LSQLServer, LMandant)) { LDou_Wert = Helper.ConvertToDouble(LFIM_Settings.Setting_KeyValue); }
                else { LDou_Wert = LDou_Vogabewert; }
            }
            return LDou_Wert;
        }
        /// <summary>
        /// Same lookup, with the stored text converted by Helper.ConvertToInteger. Integer callers
        /// pick this overload through their int defaults.
        /// </summary>
        public static int Get_Parameter_Mandant_DB(string SettingKEYID, int LInt_Vogabewert, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            int LInt_Wert = LInt_Vogabewert;
            if (LSQLServer.SQLDatenbankFormat == DatenbankFormat.keineDatenbank_0) { LInt_Wert = LInt_Vogabewert; }
            else
            {
                FENROLORSettings LFIM_Settings = new FENROLORSettings();
                LFIM_Settings.NR = 0;
                LFIM_Settings.Setting_KeyID = SettingKEYID;
                if (LFIM_Settings.Read(SettingKEYID, LSQLServer, LMandant)) { LInt_Wert = Helper.ConvertToInteger(LFIM_Settings.Setting_KeyValue); }
                else { LInt_Wert = LInt_Vogabewert; }
            }
            return LInt_Wert;
        }
        /// <summary>
        /// Same lookup, with the stored text, written by the bool saver as True or False, converted
        /// by Help.ConvertToBoolean.
        /// </summary>
        public static bool Get_Parameter_Mandant_DB(string SettingKEYID, bool LBoo_Vogabewert, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool LBoo_Wert = LBoo_Vogabewert;
            if (LSQLServer.SQLDatenbankFormat == DatenbankFormat.keineDatenbank_0) { LBoo_Wert = LBoo_Vogabewert; }
            else
            {
                FENROLORSettings LFIM_Settings = new FENROLORSettings();
                LFIM_Settings.NR = 0;
                LFIM_Settings.Setting_KeyID = SettingKEYID;
                if (LFIM_Settings.Read(SettingKEYID, LSQLServer, LMandant))
                {
                    LBoo_Wert = Help.ConvertToBoolean(LFIM_Settings.Setting_KeyValue);
                }
                else { LBoo_Wert = LBoo_Vogabewert; }
            }
            return LBoo_Wert;
        }

        /// <summary>
        /// Writes the number as ToString text in the current culture. For example, 7.5 is stored as
        /// 7,5 under a German culture, and Helper.ConvertToDouble reads it back. Integer values
        /// also arrive here through implicit conversion to double.
        /// </summary>
        public static void Set_Parameter_Mandant_DB(string SettingKEYID, string Setting_KeyBez, double LDou_Wert, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            FENROLORSettings.SettingSchreiben(SettingKEYID, Setting_KeyBez, LSQLServer, LDou_Wert.ToString(), LMandant);

        }
        /// <summary>
        /// Stores True or False, the text the bool reader expects.
        /// </summary>
        public static void Set_Parameter_Mandant_DB(string SettingKEYID, string Setting_KeyBez, bool LBoo_Wert, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            FENROLORSettings.SettingSchreiben(SettingKEYID, Setting_KeyBez, LSQLServer, LBoo_Wert.ToString(), LMandant);

        }
        /// <summary>
        /// All typed savers end in this call. The key, the description and the value text go to
        /// FENROLORSettings.SettingSchreiben for the given client.
        /// </summary>
        public static void Set_Parameter_Mandant_DB(string SettingKEYID, string Setting_KeyBez, string LStr_Wert, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            FENROLORSettings.SettingSchreiben(SettingKEYID, Setting_KeyBez, LSQLServer, LStr_Wert, LMandant);
        }

    }
}
