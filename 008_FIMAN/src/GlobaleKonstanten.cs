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
        save
    }
    public enum ZAHLFORMAT_ART : int
    {
        KOMMA = 0,
        PUNKT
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
        KursFavoriten
    }
    public enum FormArt { Standard, Einstellungen, Ueberweisung, KontenklasseAnzeige }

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
        ohne_Form_3 = 3
    }
}
