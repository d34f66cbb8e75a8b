/*
 * Keeps the client state of the program in static fields: the client slots, the active client's
 * name, its paths and its booking year. Mandantenliste_laden fills MandantListe slots 0 to 7
 * through Mandant_laden from the Mandanten section of the INI store, and Mandantenliste_speichern
 * writes them back through Mandant_speichern under the same keys. Datenpfad_ermitteln parses a
 * start parameter "path,client,year", can look the client up in MandantListe, and sets GStr_Pfad,
 * GMandant.Datenpfad and the year fields of FIMANParameter. Mandant_Anlegen creates the data
 * folder of one slot.
 */
using System;
using System.Windows.Forms;
namespace FIMAN;
public class FIMANMandant
{
    public static string GStr_Mandant_Name = "";
    public static int GInt_neue_Mandanten;
    public static int GInt_MAX_Buchungs_Jahre = (DateTime.Now.Year - 1990 + 5);
    /// <summary>
    /// Gets GInt_MAX_Buchungs_Jahre plus one slot, where that maximum is the current year minus
    /// 1985 at first use, so indices 0 to the maximum are valid. Static initializers run in the
    /// order written, so this line must stay below GInt_MAX_Buchungs_Jahre; above it the array
    /// would get length 1.
    /// </summary>
    public static string[] FStr_Jahr = new string[GInt_MAX_Buchungs_Jahre + 1];
    /// <summary>
    /// Slots 0 to 1000 exist, but the methods here load, save and search only slots 0 to 7. Entries
    /// are structs, so a slot not yet loaded holds null strings; Datenpfad_ermitteln with
    /// LBoo_Suchen calls ToUpper on them and needs Mandantenliste_laden first.
    /// </summary>
    public static Mandant_Stamm[] MandantListe = new Mandant_Stamm[1001];
    public const int CInt_Max_Mandanten_Dimensionierung = 1000;
    public const int CInt_Max_Mandanten = 7;
    public static bool GBoo_Mandanten_Anlegen = false;
    public static int GInt_Mandanten_NR;
    public static string GStr_Mandanten_Anlegen_Jahr;
    public const string CStr_FIMAN_DatenbankFilename = "FIMAN";
    public static FIMANMandant GMandant = new FIMANMandant();
    public static FIMANHomepage GHomepage = new FIMANHomepage();
    public string Name { get; set; }
    public string Datenpfad { get; set; }
    public string Boot_EigeneDateien { get; set; }
    public string Datenpfad_Dokumente { get; set; }
    public string INI_Mandant { get; set; }
    public string ProgrammName { get; set; }
    public string ProgrammNameFTP { get; set; }
    public string ProgrammVollbezeichnung { get; set; }
    public string ProgrammNameZusatz { get; set; }
    public string ProgrammNameZusatzFTP { get; set; }
    public string ProgrammNameVersionZusatz { get; set; }
    public string ProgrammNameVersionZusatzBetaText { get; set; }
    public string Internet_Global_FIMAN_Kennung { get; set; }
    public static string Command_Mandant;
    public static int GInt_ProgId;
    public static string GStr_Pfad;
    public static int GInt_Mandanten_Auswahl;
    public static bool GBoo_Mandanten_geladen;
    /// <summary>
    /// Returns the third part only when the text splits into exactly three parts:
    /// "path,client,year" gives "year", while "a,b" or "a,b,c,d" give an empty string. A null
    /// argument throws at IndexOf, and the catch passes that on unchanged.
    /// </summary>
    public static string Datenpfad_Jahr_ermitteln(string LStr_Com)
    {
        string functionReturnValue = "";
        try
        {
            if (LStr_Com.IndexOf(",") >= 0)
            {
                string[] s = LStr_Com.Split(',');
                if (s.Length == 3)
                {
                    functionReturnValue = s[2];
                }
            }
        }
        catch (Exception)
        {
            throw;
        }
        return functionReturnValue;
    }
    /// <summary>
    /// Splits the start parameter "path,client,year" into GStr_Pfad, GStr_Mandant_Name
    /// and the booking year, then derives the data paths. It returns true only if the parameter
    /// holds a comma. Errors are shown and then rethrown.
    /// </summary>
    public static bool Datenpfad_ermitteln(string LStr_Command, bool LBoo_Suchen, ListBox lbFehler, NotifyIcon NotifyIcon1)
    {
        int Datenbank;
        int i;
        int Index1;
        int Index2;
        string J = "";
        int auswahl;
        int fehler;
        bool functionReturnValue = false;
        try
        {
            FIMANParameter.GStr_Datenpfad_Buchungsjahr = "";
            Datenbank = 1;
            //Ermitteln die Position des ersten "," 
            Index1 = LStr_Command.IndexOf(",", Datenbank - 1) + 1;
            if (Index1 != 0)
            {
                GStr_Pfad = Helper.LeftS(LStr_Command, Index1 - 1);
                //Ermitteln die Position des zweiten "," 
                Index2 = LStr_Command.IndexOf(",", Index1) + 1;
                if (Index2 != 0)
                {
                    //den Mandanten ermitteln!
                    if (LStr_Command.IndexOf(",") >= 0)
                    {
                        //den Mandanten ermitteln!
                        string[] s = LStr_Command.Split(',');
                        if (s.Length == 3)
                        {
                            GStr_Mandant_Name = s[1];
                        }
                    }
                    J = FIMANMandant.Datenpfad_Jahr_ermitteln(LStr_Command);
                    if (LBoo_Suchen)
                    {
                        // The loop runs from 7 down to 0 and overwrites i on each match, so the
                        // lowest matching slot wins, and i stays 9 when no slot matches. Only the
                        // list names are trimmed, so spaces around the name in the command prevent
                        // a match.
                        i = 9;
                        for (fehler = 7; fehler >= 0; fehler--)
                        {
                            if (GStr_Mandant_Name.ToUpper() == MandantListe[fehler].MANDANTEN_NAME.ToUpper().Trim())
                            {
                                i = fehler;
                            }
                        }
                        GMandant.INI_Mandant = Konstante.INI_Mandant_suche(i);
                    }
                }
                functionReturnValue = true;
            }
            GStr_Pfad = Helper.QualifyPath(GStr_Pfad);
            FIMANParameter.GStr_Datenpfad_Buchungsjahr = GStr_Pfad + Helper.QualifyPath(GStr_Mandant_Name) + J;
            GMandant.Datenpfad = Helper.QualifyPath((GStr_Pfad + GStr_Mandant_Name));
            
            //### Hier für die RE Nummern
            for (auswahl = 0; auswahl <= 9; auswahl++)
            {
                FIMANNummern.T_RE_ART[auswahl].pfad = GMandant.Datenpfad;
            }

            // The last index whose FStr_Jahr entry equals J becomes the selected year. With no
            // match GInt_Gewähltes_Jahr keeps its earlier value, while GStr_BuchungsJahr is still
            // set to J, even when J is empty.
            for (auswahl = 0; auswahl <= GInt_MAX_Buchungs_Jahre; auswahl++)
            {
                if (J == FStr_Jahr[auswahl])
                {
                    FIMANParameter.GInt_Gewähltes_Jahr = auswahl;
                }
            }
            FIMANParameter.GStr_BuchungsJahr = J;
        }
        catch (Exception ex)
        {
            FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Datenpfad_ermitteln", ex, ex.Message, true, true, false);
            throw;
        }
        return functionReturnValue;
    }
    /// <summary>
    /// Resets GInt_neue_Mandanten and counts the slots whose trimmed name is not empty. An
    /// exception stops the loop at the failing slot: later slots keep their old contents, the count
    /// covers only the slots read, and the error goes to a message box without being passed on.
    /// </summary>
    public static void Mandantenliste_laden()
    {
        GInt_neue_Mandanten = 0;
        FIMANMandant GM = FIMANMandant.GMandant;
        try
        {
            for (int i = 0; i <= 7; i++)
            {
                MandantListe[i] = Mandant_laden(i);
                if (Helper.Trim(MandantListe[i].MANDANTEN_NAME) != "")
                {
                    GInt_neue_Mandanten = GInt_neue_Mandanten + 1;
                }
            }
        }
        catch (System.Security.SecurityException ex)
        {
            MessageBox.Show("Die Berechtigung für das Lesen der INI-Datei fehlt:" + ex.Message);
        }
        catch (Exception ex)
        {
            MessageBox.Show("Benutzer lesen:" + ex.Message);
        }
    }
    /// <summary>
    /// For slot 3 the keys are "Mand 3", "Pfad 3" and "Name 3". "Mand" fills MANDANTEN_NAME and
    /// "Name" fills MANDANTEN_ZUSATZINFO, and Mandant_speichern writes the same keys, so change
    /// both methods together. Konstante.BootPfad() is passed as the default for the path and an
    /// empty string for the others. Index is not set.
    /// </summary>
    public static Mandant_Stamm Mandant_laden(int LInt_Nummer)
    {
        FIMANMandant GM = FIMANMandant.GMandant;
        return new Mandant_Stamm()
        {
            MANDANTEN_NAME = Helper.Trim(INI.Read("Mandanten", ("Mand " + Helper.Trim(LInt_Nummer.ToString())), "", INI.INIPROFIL.LOKAL_IN_INI_PARAMETER_Registry_3, GM)),
            MANDANTEN_PFAD = Helper.Trim(INI.Read("Mandanten", ("Pfad " + Helper.Trim(LInt_Nummer.ToString())), Konstante.BootPfad(), INI.INIPROFIL.LOKAL_IN_INI_PARAMETER_Registry_3, GM)),
            MANDANTEN_ZUSATZINFO = Helper.Trim(INI.Read("Mandanten", ("Name " + Helper.Trim(LInt_Nummer.ToString())), "", INI.INIPROFIL.LOKAL_IN_INI_PARAMETER_Registry_3, GM))
        };
    }
    public static void Mandantenliste_speichern()
    {
        FIMANMandant GM = FIMANMandant.GMandant;
        for (int i = 0; i <= 7; i++)
        {
            Mandant_speichern(MandantListe[i], i);
        }
    }
    public static void Mandant_speichern(Mandant_Stamm EinMandant, int LInt_Nummer)
    {
        FIMANMandant GM = FIMANMandant.GMandant;
        INI.Write("Mandanten", ("Mand " + Helper.Trim(LInt_Nummer.ToString())), Helper.Trim(EinMandant.MANDANTEN_NAME), INI.INIPROFIL.LOKAL_IN_INI_PARAMETER_Registry_3, GM);
        INI.Write("Mandanten", ("Pfad " + Helper.Trim(LInt_Nummer.ToString())), Helper.Trim(EinMandant.MANDANTEN_PFAD), INI.INIPROFIL.LOKAL_IN_INI_PARAMETER_Registry_3, GM);
        INI.Write("Mandanten", ("Name " + Helper.Trim(LInt_Nummer.ToString())), Helper.Trim(EinMandant.MANDANTEN_ZUSATZINFO), INI.INIPROFIL.LOKAL_IN_INI_PARAMETER_Registry_3, GM);
    }
    /// <summary>
    /// Sets GStr_Pfad to the slot's qualified path as a side effect, then creates the folder named
    /// path plus client name if it is missing; Directory.CreateDirectory also creates missing
    /// parent folders.
    /// </summary>
    public static void Mandant_Anlegen(int LInt_Mandant_Nr)
    {
        string Pfad;
        string LStr_Pfad;
        LStr_Pfad = Helper.LeftS(MandantListe[LInt_Mandant_Nr].MANDANTEN_PFAD, 2);
        Pfad = Helper.QualifyPath(MandantListe[LInt_Mandant_Nr].MANDANTEN_PFAD.Trim());
        GStr_Pfad = Pfad;
        Pfad = Pfad + MandantListe[LInt_Mandant_Nr].MANDANTEN_NAME;
        if (!System.IO.Directory.Exists(Pfad))
        {
            System.IO.Directory.CreateDirectory(Pfad);
        }
    }
}
