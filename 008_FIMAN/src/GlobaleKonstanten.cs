using System.CodeDom;
using System.Windows.Forms;

namespace FIMAN
{
    /// <summary>
    /// Members carry explicit values, so the number stored or cast for each size is fixed; Standard
    /// is 14.
    /// </summary>
    public enum FontSize { Small = 10, Standard = 14, Big = 20 };
    /// <summary>
    /// The values look like flag bits (regular 0, bold 1, underline 4), but the enum has no Flags
    /// attribute, so a combined value prints as a number.
    /// </summary>
    public enum FontTyp : int
    {
        bold = 1,
        regular = 0,
        underline = 4
    }
    public enum WaehrungDB : int
    {
        show = 0,
        save,
        Aktien = 2, Datenbank = 3, EUR = 4, EZB = 5, Einlesen = 6, Euro = 7, Fimanwaehrung = 8,
        Frankfurt = 9, Importtabelle = 10, Kurs = 11, SQLServer = 12, Standard = 13
    }
    public enum ZAHLFORMAT_ART : int
    {
        KOMMA = 0,
        PUNKT,
        Bereinigten_Kurs = 2, COMMAVALUE_7_DEFAULT = 3, Code_von_Datenbank = 4, Dezimal = 5,
        Dezimal_0_Stellen = 6, Dezimalzahl = 7, EURO = 8, EURO_ohne_Symbol = 9, EuroStellen = 10,
        FESTKOMMA = 11, GANZ = 12, Geldbetrag = 13, Global_mit_Tausender = 14, KURSE = 15, Komma1 = 16,
        Komma2 = 17, MaxNachkommastellen = 18, normal = 19, OHNEVZ = 20, S = 21, Standard = 22,
        Standard_2Stellen = 23, TausenderPunkt = 24, WAEHRUNG = 25, WAEHRUNGSFORMAT = 26,
        WAEHRUNG_AUS_BETRAG = 27, WAEHRUNG_mit_Nachkommastellen = 28, WKN = 29, Wahl = 30, ZAHL = 31,
        ZAHLFORMATZ_GELD = 32, ZA_BuchungsSaldo = 33, Zahl_mit_Tausenderpunkt = 34, iWaehrung = 35,
        ohne_Währung = 36
    }
    public enum FormName : int
    {
        Standard = 0,
        AufEinenBlick,
        Saldenliste,
        Kursverwaltung,
        BoerseHeute,
        Depotverwaltung,
        Kursliste,
        Nachrichten,
        Ueberweisungen,
        KursFavoriten,
        Abgleich_FIMAN = 10, AktienKurse_verwalten4 = 11, Aktien_Depot_Dauerauftraege = 12,
        Aktien_Depot_Limits = 13, Aktien_Kursliste = 14, Allgemein = 15, Bilanzgliederung = 16,
        Block_leer = 17, DravenoMan = 18, Eingabe = 19, Einstellungen = 20, FIMANMandantenAnlegen = 21,
        FavoritenChartsVerwalten = 22, GR = 23, KassenE = 24, Keine = 25, Keiner = 26,
        Kurseverwaltung = 27, Normal = 28, RSSVerwalten = 29, RentenSimulationen = 30, Ribbon = 31,
        Standard_0 = 0, Standart = 32, Termin_Anzeige = 33, Uebersicht = 34, Vermoegensspiegel = 35,
        none = 36, Überweisungs_Datenbank = 37
    }
    /// <summary>
    /// One definition for C# and Visual Basic: the names both use, each with a number of its own
    /// (a name ending in _n has the number n).
    /// </summary>
    public enum FormArt
    {
        Standard, Einstellungen, Ueberweisung, KontenklasseAnzeige,
        ART_ABOUT_BOX = 4, Aktien = 5, Aktienkurse = 6, Anderes = 7, Ansicht = 8, Assistent = 9,
        Assistent_ = 10, Auftraggeber = 11, Auswertung = 12, BWL = 13, Beleg = 14, Beschriftung = 15,
        Bildschirmmaske = 16, Buchungen = 17, DatenEingabe = 18, Dauerbuchungen = 19, Desktop = 20,
        Dialog = 21, DialogRechts = 22, ENTRY = 23, Eingabe = 24, Eingabe_Einfach_TwoColor = 25,
        Eingabeform = 26, Eingabeformulare = 27, Einstellung = 28, Einstellungsdialog = 29,
        Einstellungsform = 30, Empfaenger = 31, F0_Anzeigeform = 33, FENROLOR_Normal = 34,
        FIMAN_Professional = 35, FarbigerNamedForm = 36, Fenster = 37, Fenster_Groesse_Allgemein = 38,
        FibuForm = 39, FormART_HAUPT = 40, Formular = 41, FreieForm = 42, Gross = 43, Haupt = 44,
        Haupteinstellungen = 45, Hauptmasken = 46, Hauptmenue = 47, Inputbox = 48, KeineFarbe = 49,
        Kleiner = 50, Klient = 51, LAYOUTFORM = 52, LeereForm = 53, ListenForm = 54,
        MANDANTEN_ANLEGEN_ASSISTENT = 55, MDI_Children = 56, MDI_Form = 57, MDI_Kind = 58,
        Meldung_Speziell = 59, Metro = 60, Modul = 61, Module_normalerText = 62, Nacht = 63,
        Neuanlage = 64, Neutral = 65, NonAssistent = 66, Normal = 67, NormalKeine = 68, Normal_32 = 32,
        NurContext = 69, Optionsfenster = 70, P = 71, Persoenlich = 72, RibbonForm = 73, RibbonList = 74,
        SonderMeldungAnzeige = 75, Sonstige = 76, SpecialButton = 77, Startformular = 78,
        Systemmeldung = 79, Tablet = 80, TabletRund_0 = 0, Tablet_ = 81, Tablet_Einstellungen = 82,
        Tage = 83, Termin_Anzeige = 84, Tochterformular = 85, Transparent = 86, Untergeordnet = 87,
        Verwaltung = 88, Vollbild = 89, Vorlage = 90
    }

    public enum ModulArten { Haushaltsbuch, Aktienverwaltung, OnlineBanking, Anlagenverwaltung, Sonstiges, Info, Verwenden }
    /// <summary>
    /// Members are numbered implicitly from Undefiniert = 0, so inserting or reordering one shifts
    /// every stored value after it.
    /// </summary>
    public enum Buchungsquelle_ART : int
    {
        Undefiniert,
        NormalBuchung,
        NormalBuchung_UST,
        Doppelbuchung,
        Doppelbuchung_UST,
        Dauerbuchung,
        Ueberweisung,
        OPD,
        OPK,
        AFA,
        SBK,
        EBK,
        EBK_aus_SBK,
        EBK_Abschluss,
        Konvertierung,
        Aendern,
        KalkMAN,
        Korrektur,
        Stapelbuchung
    }

    /// <summary>
    /// Numbering starts at 1 here, so a default of 0 matches no member.
    /// </summary>
    public enum ImportFenster
    {
        Form_InternetUpdates_1 = 1,
        Form_AktienKurseImport_2 = 2,
        ohne_Form_3 = 3,
        Aktie = 4, Aktienkurse = 5, Aktienstammdatenverwaltung = 6, AutoUpdate = 7,
        FENSTER_AKTIENIMPORT = 8, FENSTER_INTERNET_UPDATES = 9, Internet = 10, InternetUpdates = 11,
        Intraday_NewsQuellen = 12, KursWert = 13, Kurse = 14, Steuer = 15
    }
}
