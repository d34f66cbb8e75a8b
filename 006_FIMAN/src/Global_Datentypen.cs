using System;
namespace FIMAN;
/// <summary>
/// The explicit numbers fix the identity of each module, so renumbering changes what any stored or
/// compared number refers to. Add new modules at the end.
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
    EXTRAS_Wiki = 73
}
/// <summary>
/// beenden = 0 is also what default(Auswahl) yields.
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
    Grafik = 22
}
public enum Suchmuster
{
    Aktienname = 0,
    AktiennameNr = 1,
    AktiennameNrIsinWknKuerzel = 2
}
public struct NAMEN_DEF
{
    public string KÜRZEL;
    public string NAMEN;
    public string DURCHWAHL;
    public string DRAVENO_SCHLÜSSEL;
}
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
    /// <summary>
    /// Held as a number rather than a DateTime, so any conversion is up to the caller.
    /// </summary>
    public double GEBURTSTAG;
    public string BANK_BIC;
    public string BANK_IBAN;
}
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
/// <summary>
/// The print settings are ints, not bools. For all ten entries, pfad is set to the client data path
/// by Datenpfad_ermitteln.
/// </summary>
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
/// Carries the quote fields as text. TYPE_DEF_BOERSE_HEUTE_ABFRAGE carries the same quotes as
/// numbers.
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
    Keine = 0, unknownFormat = 0, un_definiert = 0,
    SQLExpress = 1, SQLServerExpress = 1, SQLServerName_Express = 1, SQL_Express = 1, SQL_EXPRESS2012 = 1, SQL_LOCALDB = 1,
    SQL2000 = 1, SQL_2005 = 1, SQL_2014 = 1, SQLExpress_2016 = 1, SQLServer2008_10 = 1, SQLServer_2008 = 1,
    AccessOLEDB_2000 = 1, SQLCompact_4 = 1, SQLCompact_4_2 = 1,
    SQLServer = 2, SQL_Server = 2, SQLServerFull = 2, SQLServerName_lokal = 2, MICROSOFT_SQL_SERVER = 2, MS_SQL_Server = 2, SQL2016 = 2,
    SQL2005 = 2, SQL_2008 = 2, SQL_2019 = 2, MYSQL_5 = 2, SQLServer2010_10 = 2, SQLServer_2014 = 2,
    AccessOLEDB_2007 = 2, SQLCompact_4_3 = 2, SQLServer_BACPAC = 1,
    SQLCompact = 5, SQLServerCompact = 5, SQLServerName_Compact = 5, SQL_Compact = 5, MS_SQL_CE = 5, msSQLce = 5,
    SQLite = 6,
    SQLCompact_35 = 3,
    Access = 7, Access97 = 7, ACCESS2007 = 8,
    FIREBIRD = 9, SQLServerName_FirebirdDb = 9,
    MariaDB = 10, MICROSOFT_TRANSACTION_SERVER = 11, Excel = 12
}
public enum KontoArt
{
    Kontoauszug = 0,
    Monatsabschluss = 1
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
    TICKER = 2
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

/// <summary>
/// The int underlying type is the default and changes nothing.
/// </summary>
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
/// One slot of FIMANMandant.MandantListe. A slot that was never loaded has null strings, not "".
/// Index is not set by Mandant_laden.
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
