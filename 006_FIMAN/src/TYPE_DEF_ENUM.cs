namespace FIMAN
{
    public enum eDokumentenart
    {
        /// <summary>
        /// As the first member this is 0, the value of an unassigned field of this type.
        /// </summary>
        keineZuweisung,
        Bild,
        Word,
        Excel,
        PDF
    }

    public enum eQuelle
    {
        /// <summary>
        /// Members take implicit values by position, so inserting or reordering one changes the
        /// number of every later member.
        /// </summary>
        keineZuweisung,
        Buchung,
        Aktie,
        Immobilie,
        Auto,
        Inventur,
        Ueberweisung,
        AFA,
        Dauerbuchung,
        Vorbuchen,
        Versicherung,
        DoppelVorbuchung,
        DauerUeberweisung,
        Fuhrpark,
        Bausparvertrag,
        SonstigeVertraege,
        Kreditvertraege,
        Freistellungen,
        Sparvertraege,
        Einkommensspiegel,
        Zeitschriften,
        Investitionsplan,
        Gehaltsspiegel,
        Konto,
        Einkommenssteuererklaerung
    }
}
