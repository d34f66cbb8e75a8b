namespace FIMANFTP
{
    /// <summary>
    /// Values of FIMANMandant.GInt_Mandanten_Auswahl for HelperFTP.Mandanten: 0 creates a client
    /// (or picks one when clients exist), 1 picks one.
    /// </summary>
    public enum Mandantenauswahl
    {
        Anlegen = 0,
        Auswaehlen = 1
    }

    /// <summary>
    /// FIMANMandant.GInt_neue_Mandanten = 0: no client yet, so the create dialog opens.
    /// </summary>
    public enum neuer_Mandant
    {
        Kopieren = 0
    }
}
