/*
 * Declares the shared enums and structs that the modules pass around: module and ribbon action
 * numbers, search and price kinds, database formats and access types, and records for company
 * master data, invoice kinds, price queries and client slots. Several enums give one number many
 * names, so comparisons, switch cases and stored values go by the number. Enum.ToString or
 * Enum.GetName on such a value may return any of its names. FtpProgressEventHandler is the only
 * delegate, and no type here has methods.
 */
using System;
namespace FIMAN;
/// <summary>
/// Every number from 0 to 73 already names a module, so a new module needs a number above 73. The
/// aliases below cover all of them except 0, 13, 28 and 68 to 72.
/// </summary>
public enum Modul
{
    kein_Modul = 0,
    FIBU_OPD = 1,
    FIBU_Monatsabschluß = 2,
    FIBU_Kontenplan = 3,
    FIBU_Kontoauszug = 4,
    FIBU_Journal = 5,
    FIBU_Saldenliste = 6,
    EXTRAS_Termine = 7,
    FIBU_Vorbuchungen = 8,
    FIBU_AFA = 9,
    FIBU_Statistiken = 10,
    FIBU_Kontenvergleich = 11,
    FIBU_Vermögensspiegel = 12,
    FIBU_ZwischenbilanzErstellen = 13,
    FIBU_OPK = 14,
    ALLGEMEIN_Stammdaten = 15,
    FIBU_Budgetübersicht = 16,
    FIBU_Erfolgskonten = 17,
    FIBU_ExportKontenplan = 18,
    FIBU_BilanzVerhältnisse = 19,
    ONLINEBANKING_Banking = 20,
    FIBU_Buchen = 21,
    FIBU_Kassenbuch = 22,
    ALLGEMEIN_Briefkopf = 23,
    ONLINEBANKING_Datenbank = 24,
    FIBU_GesamtUebersichtErfolgskonten = 25,
    EXTRAS_DravenoMANager = 26,
    FIBU_EBK = 27,
    FIBU_Inventur = 28,
    FIBU_KontenDetail = 29,
    EXTRAS_Wirtschaftsdatenbank = 30,
    FIBU_Budgetplanung = 31,
    FIBU_Zwischenbilanz = 32,
    EXTRAS_Internet = 33,
    EXTRAS_InternetWebView = 34,
    ALLGEMEIN_Druckansicht = 35,
    BOERSE_KursFavoriten = 36,
    ALLGEMEIN_AufEinenBlick = 37,
    EXTRAS_TippsTricks = 38,
    FIBU_Monatsübersicht = 39,
    FIBU_Umsatzsteuer = 40,
    FIBU_USTVoranmeldung = 41,
    BOERSE_Depotverwaltung = 42,
    BOERSE_Kursverwaltung = 43,
    ANLAGEN_Immobilien = 44,
    ANLAGEN_Fuhrpark = 45,
    ALLGEMEIN_Benutzerverwaltung = 46,
    FIBU_Monatsabschluß_Grafik = 47,
    FIBU_BörseHeute = 48,
    BOERSE_NewsVerwalten = 49,
    BOERSE_Depotübersicht = 50,
    BOERSE_Chartvergleich = 51,
    FIBU_Bilanzkennzahlen = 52,
    FIBU_Schlußbilanz = 53,
    BOERSE_Wachstumswerte = 54,
    EXTRAS_InternetTV = 55,
    EXTRAS_Weltkarte = 56,
    FIBU_BuchungsAssistent = 57,
    ONLINEBANKING_BankkontenVerwalten = 58,
    ALLGEMEIN_ScriptEditor = 59,
    BOERSE_Kursliste = 60,
    BOERSE_InternetUpdate = 61,
    BOERSE_KI = 62,
    ALLGEMEIN_Einstellungen = 63,
    EXTRAS_Logging = 64,
    EXTRAS_RentenUebersicht = 65,
    EXTRAS_RentenSimulation = 66,
    ANLAGEN_Lager = 67,
    FTP_Syncronisieren = 68,
    FTP_Verzeichnisse_pflegen = 69,
    FTP_Hauptmenue = 70,
    Mandanten_anlegen = 71,
    Mandanten_auswaehlen = 72,
    EXTRAS_Wiki = 73,
    // The names the Visual Basic program uses: each stands for the module of the same number above.
    // FIBU is what Eröffnungsbilanz passes; it counts as the EBK. Internet is the
    // WebView browser, INTERNETAPP the plain one.
    OPD_Modul = 1, mOPD = 1, Monatsabschluß_Modul = 2, KONTENPLAN_Modul = 3, KONTOAUSZUG_Modul = 4, Journal_Modul = 5, FIBUJournal = 5,
    SALDENLISTEN_Modul = 6, Salden = 6, TERMINE_Modul = 7, Termine = 7, VORBUCHUNG_Modul = 8, Module_Vorbuchungen = 8, AFA_LISTE_Modul = 9, AFA = 9,
    STATISTIKEN_Modul = 10, Statistik = 10, KONTENVERGLEICH_Modul = 11, Kontenvergleich = 11, VERMÖGENSSPIEGEL_MODUL = 12, VERM = 12,
    OPK_Modul = 14, Offene_Posten = 14, STAMMDATEN_Modul = 15, Stammdaten = 15, BUDGET_Modul = 16, ERFOLGSKONTEN_MODUL = 17, KONTENPLAN_ERSTELLEN = 18,
    BILANZ_VERHÄLTNISSE = 19, ONLINE_BANKING = 20, Banking = 20, BUCHEN = 21, Buchen_Eingabe_Modul = 21, Kassenbuch = 22, Kassenbuch_Form = 22,
    Analyse_Konto_Zuordnung = 23, BANKING_DB = 24, Message = 24, GESAMTÜBERSICHT_ERFOLGSKONTEN = 25, ROHBILANZ_GRAFIK = 26, EBK = 27, FIBU = 27,
    KontenDetailsAnzeigen = 29, Kontendeatil = 29, WIRTSCHAFTSDATENBANK = 30, BUDGETPLANUNG = 31, SBK = 32, INTERNETAPP = 33, Browser_WebApp = 34, Internet = 34,
    CHART = 35, BOERSE = 36, Auf_einen_Blick = 37, AufEinenBlick = 37, TIPPS = 38, TippsUndNews = 38, Offset_Monat = 39, UMSATZ_S = 40, UST_Voranmeldung = 41,
    Aktien_Depot = 42, Depotverwaltung = 42, Kurse_einlesen = 43, Kurse = 43, Immobilien_Modul = 44, Fahrzeuge_Modul = 45, PRGINI_Fahrzeug_Verwaltung = 45,
    STAND_ERFOLGSKONTEN = 46, Monatsabschluß_Grafik = 47, News_intraday = 48, News_Liste = 49, Aktiendepot_Limits = 50, Depot = 50,
    Vergleich_Chart = 51, ModulChart_Kursvergleich = 51, Bilanzkennzahlen = 52, Buchhaltung = 52, Schlussbilanz = 53, Wachstumswerte = 54,
    OrderEingabe = 55, Weltkarte = 56, Boersen_Globus = 56, BuchenAssi = 57, Bankkonten = 58, ScriptEditor = 59, Aktien_Kursliste = 60,
    const_Modul_Kurslisten = 60, InternetUpdates_Ribbon = 61, KI = 62, Einstellungen_Ribbon = 63, Einstellungen = 63, Logging_Ribbon = 64, Logging = 64,
    Rentenübersicht = 65, MODUL_RentenUebersicht = 65, Rentenantrag = 66, Renten = 66, Lager_Modul = 67, Wiki = 73
}
/// <summary>
/// The numbers 0 to 22 are the buttons. The plain names, the E names and the module names below are
/// three spellings of that set; ändern, E3AENDERN, Editieren and Wiki_Ändern are all 3.
/// </summary>
public enum Auswahl
{
    beenden = 0,
    neu = 1,
    hinzufügen = 2,
    ändern = 3,
    löschen = 4,
    Aktion1 = 5,
    Aktion2 = 6,
    Aktion3 = 7,
    Aktion4 = 8,
    Aktion5 = 9,
    Aktion6 = 10,
    Aktion7 = 11,
    Aktion8 = 12,
    Aktion9 = 13,
    Aktion10 = 14,
    Aktion11 = 15,
    Aktion12 = 16,
    Einstellungen = 17,
    Hilfe = 18,
    Drucken = 19,
    Aktualisieren = 20,
    Assistent = 21,
    Grafik = 22,
    // The ribbon buttons send E0EXIT to E22GRAFIK; each module reads the number under names of its own.
    E0EXIT = 0, E1NEU = 1, E2HINZUFUEGEN = 2, E3AENDERN = 3, E4LOESCHEN = 4, E5LVSOFORTANZEIGE = 5,
    E6LVDETAILANZEIGE = 6, E7LVABSCHLUSSANZEIGE = 7, E8LVOHNEABSCHLUSSANZEIGE = 8, E9LVMITSALDENANZEIGE = 9,
    E10LVOHNESALDENANZEIGE = 10, E11LVKONTOAUSZUGANZEIGE = 11, E12LVSACHKONTENBUECHER = 12,
    E13LVJAHRSUEBERSICHT = 13, E14LVMONATSUEBERSICHT = 14, E15LVQUARTALSANZEIGE = 15, E16LVSAHLWERT = 16,
    E17EINSTELLUNGEN = 17, E18HELP = 18, E19DRUCKEN = 19, E20AKTUALISIEREN = 20, E21ASSISTENT = 21,
    E22GRAFIK = 22,
    // Module names whose number the order of the cases in the Visual Basic evaluations and the ribbon texts
    // of the modules fix. A name shared by several modules has one number, so in some modules it answers
    // another button than its name says.
    Aktien_Modul_beenden = 0, Close = 0, Programm_Reiter_Beenden = 0, Programmende = 0, Programmstart = 0,
    Schließen = 0, Verlassen = 0, WikiBeenden = 0, Allgemein = 1, EBK_neu = 1, KontenVergleichEditNeu = 1,
    NeueEingabe = 1, Neueingabe = 1, NeuO = 1, News_auflisten_Abfrage = 1, Reiter_File_Neu = 1,
    VorbuchungNeu = 1, Wiki_Neu = 1, EBK_nur_Einzelbuchung_durchfühnrem = 2, Hinzufuegen = 2, HinzufügenO = 2,
    KontenVergleichEditHinzufügen = 2, Neuanlegen = 2, News_neu = 2, Reiter_File_Oeffnen = 2,
    Rentabilität = 2, VorbuchungZufuegen = 2, Wiki_Hinzufügen = 2, Öffnen = 2,
    Aendern = 3, CashFlow = 3, Editieren = 3, KontenVergleichEditÄndern = 3, News_wird_abgerufen = 3, NotizenAendern = 3,
    Reiter_File_Drucken = 3, VorbuchungAendern = 3, Wiki_Ändern = 3, ÄndernO = 3, BudgetLoeschen = 4,
    KontenVergleichEditLöschen = 4, KontoLoeschen = 4, Liste_bearbeiten = 4, Loeschen = 4, LöschenO = 4,
    News_aendern = 4, Reiter_File_Loeschen = 4, VorbuchungLoeschen = 4, Wiki_Löschen = 4,
    Wirtschaftlichkeit = 4, BudgetPlanungGrafik = 5, EBK_neues_Konto = 5, Favoriten_berechnen = 5,
    Hilfe_Monat = 5, KontoAnlegen = 5, KontoInfo = 5, KontoZeigen = 5, KursChartsÖffnen = 5,
    Kurse_aktualisieren = 5, Liquidität = 5, News_loeschen = 5, NewsMelden = 5, ProfiCHarts = 5,
    Reiter_File_Laden = 5, Suchen = 5, Uebersicht = 5, Ueberweisung_durchfuehren = 5, VorbuchenAusfuehren = 5, Anlagendeckung = 6,
    AnzeigeGrafik = 6, Berechnen = 6, Berechnen_Alle = 6, BudgetSpeichernLaden = 6, ChartsListe = 6,
    EBK_abschliessen = 6, Formular = 6, Hilfe_Quartal = 6, KontenPlanStruktur = 6, kontoauszugsgrafik = 6,
    Laden = 6, News_Einstellungen = 6, Offline_Hilfe_anzeigen = 6, Reiter_File_Speichern = 6,
    SaldenSummenZeigen = 6, Sortierung = 6, VorbuchungenEinstellungen = 6, Berechnen_Push = 7,
    BudgetGesamtuebersicht = 7, DTA = 7, EXCEL_vorbereiten_Tab = 7, Hilfe_Halbjahr = 7, Importieren = 7,
    journal = 7, Kategorien = 7, KontoMarkiert = 7, News_aufrufen = 7, Reiter_File_Suchen_Finden = 7,
    Vermoegensspiegel = 7, Werteingabe = 7, Zwischenspeichern = 7, Ausdrucken = 8, BudgetVergleichen = 8,
    GesamtÜbersichtErfolgskonten = 8, Info = 8, Infos = 8, Kontoauszug = 8, KontoSuchen = 8, News_suchen = 8,
    /// <summary>
    /// Wachstumswerte is 8 here but 54 in Modul, and Einstellungen is 17 here but 63 in Modul, so a
    /// name stands for its number only within its own enum.
    /// </summary>
    Reiter_Einstellungen_Programm = 8, SaldenNeuberechnen = 8, Stapelbuchungen = 8, Wachstumswerte = 8,
    zuruecksetzen = 8, Anmeldung = 9, BudgetGleichsetzen = 9, GrafikErfolgskonten = 9,
    Hilfe_Assistent_Dialog = 9, KontenplanSortieren = 9, Kurse_einrichten = 9, NewsGemeldet = 9,
    Reiter_Hilfe_Hilfe = 9, Speichern = 9, StandardBreiten = 9, Anbieter = 10, CopyZwischenablage = 10,
    Halt = 10, KontoKopieren = 10, Reiter_Info_Ausdruck = 10, Ueberweisungen_ausfuehren = 10,
    VotumGemeldet = 10, ÜbersichtObersicht = 10, Chart_aufrufen = 11, KontenplanExport = 11,
    Letzter_Auszug = 11, Reiter_Info_Assistenten = 11, Datenbank = 12, Einstellungen_aufrufen = 12,
    Depotauszug = 13, Liste_drucken = 14, Berechnen_Workstation = 15, InternetEinstellungen = 17,
    Hilfe_Inhalt = 18, Offline_Hilfe = 18, OffLineHilfe = 18, KIChat = 18, aktualis = 20, AktualisierenO = 20,
    Anzeige_aktualisieren = 20, EBK_Assstent = 21, FIMANAssistent = 21, Hilfe_Assistent = 21, HilfeAssistent = 21,
    // Module names whose number nothing in the code fixes: no ribbon button sends them, so their cases do
    // nothing when clicked.
    Abbruch = 100, Auflisten = 101, DarstellungEntwicklung = 102, Dividenden = 103,
    Drucken_Druckansicht = 104, EBK_Drucken = 105, Hilfe_Hilfeassistent = 107,
    Hilfe_Kontext = 108, Hilfe_neuen_Bericht_Anlegen = 109, Hilfe_Offline = 110, Hilfe_Offline_Hilfe = 111,
    Hilfe_Online = 112, KaufVerkauf = 113, Mustereintraege = 115,
    OK = 117, Protokoll = 118, Splitting = 119, Umsatztext = 120, WebHilfe = 121
}
/// <summary>
/// EXACT, KURSNUMMER and ISIN_WKN_TICKER_AKTIE are defined through the three names above, so they
/// follow those names if their numbers change.
/// </summary>
public enum Suchmuster
{
    Aktienname = 0,
    AktiennameNr = 1,
    AktiennameNrIsinWknKuerzel = 2,
    EXACT = Aktienname,
    KURSNUMMER = AktiennameNr,
    ISIN_WKN_TICKER_AKTIE = AktiennameNrIsinWknKuerzel
}
public struct NAMEN_DEF
{
    public string KÜRZEL;
    public string NAMEN;
    public string DURCHWAHL;
    public string DRAVENO_SCHLÜSSEL;
}
/// <summary>
/// Every field is a string except GEBURTSTAG, which is a double; a default STAMM therefore holds
/// null strings and 0.
/// </summary>
public struct STAMM
{
    public string name1;
    public string NAME2;
    public string STRAßE;
    public string POSTFACH;
    public string PLZ;
    public string Ort;
    public string TELEFON;
    public string TELEFAX;
    public string FINANZAMT;
    public string steuernr;
    public string BANK_NAME;
    public string BANK_BLZ;
    public string BANK_KONTO;
    public string INFOZEILE1;
    public string INFOZEILE2;
    public string INFOZEILE3;
    public string INFOZEILE4;
    public string INFOZEILE5;
    public string GESCHÄFTSFÜHRER;
    public string HGB_EINTRAG;
    public string GRÜNDUNG;
    public string BUCHFÜHRUNG;
    public string WIRTSCHAFTSJAHR;
    public string E_MAIL;
    public string HOMEPAGE;
    public string GEGENSTAND;
    public string IDENTIFIKATIONSNUMMER;
    public double GEBURTSTAG;
    public string BANK_BIC;
    public string BANK_IBAN;
}
/// <summary>
/// Holds one bool for each STAMM field from name1 to HGB_EINTRAG, with the same names in the same
/// order. The STAMM fields from GRÜNDUNG on have no bool here.
/// </summary>
public struct STAMM_DRUCKEN
{
    public bool name1;
    public bool NAME2;
    public bool STRAßE;
    public bool POSTFACH;
    public bool PLZ;
    public bool Ort;
    public bool TELEFON;
    public bool TELEFAX;
    public bool FINANZAMT;
    public bool steuernr;
    public bool BANK_NAME;
    public bool BANK_BLZ;
    public bool BANK_KONTO;
    public bool INFOZEILE1;
    public bool INFOZEILE2;
    public bool INFOZEILE3;
    public bool INFOZEILE4;
    public bool INFOZEILE5;
    public bool GESCHÄFTSFÜHRER;
    public bool HGB_EINTRAG;
}
public struct SCHRIFT
{
    public string FONT;
    public float SIZE;
    public int BOLD;
    public int ITALIC;
}
public struct RECHNUNGS_ART
{
    public string TEXT;
    public int EP;
    public int MENGE;
    public int GP;
    public int MIETE_EP;
    public int MIETE_GP;
    public int MIETE_SUMME;
    public int Kalk;
    public string kurz;
    public int KOPIEN;
    public int MUSTER;
    public int ART_DRUCKEN;
    public int ART_POS;
    public int ART_TITEL;
    /// <summary>
    /// FIMANMandant.Datenpfad_ermitteln sets this to the client folder for entries 0 to 9 of
    /// FIMANNummern.T_RE_ART. It assigns through the array element, so the stored struct changes;
    /// assigning through a copied local would leave the array untouched.
    /// </summary>
    public string pfad;
    public int ARTIKEL_NR_DRUCKEN;
    public int KOSTEN_AUFSCHLÜSSELUNG;
    public string PFAD_ANFANG;
    public int PFAD_ANFANG_DRUCKEN;
    public string PFAD_ENDE;
    public int PFAD_ENDE_DRUCKEN;
}
public struct MUSTER_AUSDRUCK
{
    public int ARTIKEL;
    public int pos;
    public int TITEL;

}
/// <summary>
/// Holds a price row as text, with KorrekterDownload as its success flag.
/// TYPE_DEF_BOERSE_HEUTE_ABFRAGE holds the same prices as doubles and the date as a DateTime,
/// together with the share's number, name, WKN, ISIN, split factor and currency.
/// </summary>
public struct TYPE_DEF_BOERSE_HEUTE_KURSABFRAGE
{
    public string KursClose;
    public string KursOpen;
    public string KursHigh;
    public string KursLow;
    public string Umsatz;
    public string Datum;
    public string Uhrzeit;
    public bool KorrekterDownload;
    public string Waehrung;
}

/// <summary>
/// Uses the usual sender plus event args shape of .NET events, and handlers get the progress in a
/// FIMANFtpProgressEventArgs.
/// </summary>
public delegate void FtpProgressEventHandler(object sender, FIMANFtpProgressEventArgs e);

public struct TYPE_DEF_BOERSE_HEUTE_ABFRAGE
{
    public double KURSCLOSE;
    public double KURSOPEN;
    public double KURSHIGH;
    public double KURSLOW;
    public double UMSATZ;
    public DateTime DATUM;
    public double NR_AKTIE;
    public string AKTIE;
    public string WKN;
    public string ISIN;
    public double SPLITTINGFAKTOR;
    public string WAEHRUNG;
}
public struct TYPE_DEF_AUFEINENBLICK_TOP_WERT
{
    public long NR;
    public string NAME;
}
/// <summary>
/// The values skip 3 and 4, and the suffix of each name repeats its number, so keep the two equal
/// when editing.
/// </summary>
/// <summary>
/// Stored as a number (INI key Format). The other names are the ones the parts use for the same
/// formats: the first of each server pair is the Express format 1, the second the server format 2,
/// the compact names are 5; formats the program cannot open have numbers of their own.
/// </summary>
public enum DatenbankFormat
{
    keineDatenbank_0 = 0,
    SQL2005Express_1 = 1,
    SQL2005Server_2 = 2,
    SQLCompact_5 = 5,
    SQLite_6 = 6,
    /// <summary>
    /// Digits in the alias names are not their values: SQLCompact_4 is 1, SQLCompact_4_3 and
    /// MYSQL_5 are 2, and SQLServer_BACPAC is 1 although it stands among the 2s. The number 4 has
    /// no member, so casting 4 gives a value without a name.
    /// </summary>
    Keine = 0, unknownFormat = 0, un_definiert = 0,
    SQLExpress = 1, SQLServerExpress = 1, SQLServerName_Express = 1, SQL_Express = 1, SQL_EXPRESS2012 = 1, SQL_LOCALDB = 1,
    SQL2000 = 1, SQL_2005 = 1, SQL_2014 = 1, SQLExpress_2016 = 1, SQLServer2008_10 = 1, SQLServer_2008 = 1,
    AccessOLEDB_2000 = 1, SQLCompact_4 = 1, SQLCompact_4_2 = 1,
    SQLServer = 2, SQL_Server = 2, SQLServerFull = 2, SQLServerName_lokal = 2, MICROSOFT_SQL_SERVER = 2, MS_SQL_Server = 2, SQL2016 = 2,
    SQL2005 = 2, SQL_2008 = 2, SQL_2019 = 2, MYSQL_5 = 2, SQLServer2010_10 = 2, SQLServer_2014 = 2,
    AccessOLEDB_2007 = 2, SQLCompact_4_3 = 2, SQLServer_BACPAC = 1,
    SQLCompact = 5, SQLServerCompact = 5, SQLServerName_Compact = 5, SQL_Compact = 5, MS_SQL_CE = 5, msSQLce = 5,
    SQLite = 6,
    /// <summary>
    /// SQLCompact_35 has 3, a number of its own, while the other compact names are 5, or 1 or 2
    /// when their name holds a 4.
    /// </summary>
    SQLCompact_35 = 3,
    Access = 7, Access97 = 7, ACCESS2007 = 8,
    FIREBIRD = 9, SQLServerName_FirebirdDb = 9,
    MariaDB = 10, MICROSOFT_TRANSACTION_SERVER = 11, Excel = 12
}
/// <summary>
/// AnzeigeGrafik is 2 here but 6 in Auswahl, so values of the two enums cannot be exchanged by
/// name.
/// </summary>
public enum KontoArt
{
    Kontoauszug = 0,
    Monatsabschluss = 1,
    AnzeigeGrafik = 2
}
/// <summary>
/// The numbers differ from DatenbankFormat, e.g. SQLite is 4 here and 6 there, so a cast between
/// the two enums gives the wrong member.
/// </summary>
/// <summary>
/// Kind of a log line; its name is what the log writes.
/// </summary>
public enum ENUM_Exception_Typ { ERROR, INFO }
/// <summary>
/// Icon of an assistant balloon. None, ERROR, Info and WARNING are the numbers 0 to 3 that callers pass
/// as plain numbers; the other icons have no balloon icon of their own.
/// </summary>
public enum AgentenSpeakIcons
{
    None = 0, ERROR = 1, Info = 2, WARNING = 3,
    /// <summary>
    /// The names from Achtung on take 4, 5, 6 and so on in the order written, so inserting or
    /// sorting names renumbers every later one. Keine is one of them, not 0 like None.
    /// </summary>
    Achtung, AgentIcon, agsIConAusrufezeichen, agsIConGestures, Arrow, Asistent, Asterik, Ausrufezeichen,
    Bestaetigung, Caution, Computing, Done, Erfolg, ERFOLGREICH, Err, ERRORS, ErrorSpeak, Error_, Error_16x16,
    Error_32, Exc, ExclamationMark, Fehler, GCI_Icon_Hand, Glaskugel, Harp, HERE_IS_YOUR_OPINION, Hidden_16x16,
    HINWEIS, Informaion, INFORMATION, Info_0, Keine, Krititsch, LinksOben, MagicWand, Nachdenklich, NotOK,
    ok_16x16, POPUP_VOLUME, Right, SpeakIconExclamationPoint, SpeakIconMouseUp, Standard, Standard_32, Stern,
    Stop, Success, Suche, Unsichere_Aktion, verwirrt, Warnung
}
/// <summary>
/// Kind of share as stored in AKTIENART.
/// </summary>
public enum ENUM_Aktienart { Rohstoff_8 = 8 }
/// <summary>
/// SQLCompact is 3 here but 5 in DatenbankFormat, where 3 is SQLCompact_35.
/// SQLDatenbank.Zugriffsart uses these numbers, and SQLDatenbankFormat uses the others.
/// </summary>
public enum ENUM_DB
{
    NICHT_FESTGELEGT = 0,
    OLEDB = 1,
    SQLSERVER = 2,
    SQLCompact = 3,
    SQLite = 4
}
public enum KURSTYP
{
    ISIN = 0,
    WKN = 1,
    TICKER = 2,
    // Kinds of price that the price imports pass on (Import_Kurs, AktienStamm_anlegen).
    Tageskurse = 3,
    Intradaykurse = 4,
    FIXKURS = 5,
    ST = 6,
    DISAGIO = 7,
    Forex_Intraday = 8,
    /// <summary>
    /// Tageskurs (9) and Tageskurse (3) are different values despite their similar names.
    /// </summary>
    Tageskurs = 9
}



public enum DpiType
{
    Effective = 0,
    Angular = 1,
    Raw = 2
}

public enum ButtonKlickArt
{
    Abbrechen = 0,
    Ok = 1,
    Uebernehmen = 2
}

public enum ButtonArt: int
{
    Standard = 0,
    Suchzeile = 1,
    Kontennummer = 2,
    Zuweisungen = 3
}


public enum FarbGruppeMetroButtons
{
    Info = 0
}

/// <summary>
/// One slot of FIMANMandant.MandantListe: MANDANTEN_NAME comes from INI key "Mand n",
/// MANDANTEN_ZUSATZINFO from "Name n" and MANDANTEN_PFAD from "Pfad n". Index is neither read nor
/// written by the slot methods.
/// </summary>
public struct Mandant_Stamm
{
    public string MANDANTEN_PFAD;
    public string MANDANTEN_NAME;
    public string MANDANTEN_ZUSATZINFO;

    public int Index;
}

public struct Programm
{
    public string Name;
    public string Zusatz;
}
