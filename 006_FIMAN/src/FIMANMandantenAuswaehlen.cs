/*
 * Lets the user pick one of up to seven clients (Mandanten) from the shared list in
 * FIMANMandant.MandantListe, choose a booking year, and then either open that year's data folder
 * or create it. Two interchangeable layouts do this: the beginner panel PanEinsteiger, which pages
 * through Panel4, Panel6 and Panel8 via BenutzerModul_Anzeige, and the advanced panel ProfilProfi;
 * MBoo_Mandanten_Profil decides which one is visible and is kept in the local registry profile
 * between runs. Selecting a row loads that client's database settings by section name, shows them,
 * and checks on disk whether its path and year folder exist, which in turn enables open or create.
 * Opening and creating both end in FIMANMandant.Datenpfad_ermitteln with a comma-joined
 * "path,name,year" string, then load the parameters and close the form. Much state is shared
 * through static members of FIMANMandant and FIMANParameter, so the selected index written to
 * GInt_Mandanten_NR is what later steps read.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using FIMAN.Properties;

namespace FIMAN;

public class FIMANMandantenAuswaehlen : Form
{
    /// <summary>
    /// Client number taken from FIMANMandant.GInt_Mandanten_NR when a year is created;
    /// Mandanten_anlegen later relists with it, and it stays 0 until Mandant_anlegen has run.
    /// </summary>
    private int MInt_Mandant_Nr;

    /// <summary>
    /// Index into FIMANMandant.MandantListe of the client whose details are currently shown; set by
    /// both selection paths and read by the change, server and year steps.
    /// </summary>
    private int MInt_aendern;

    private const int CInt_Jahr_Max = 50;

    /// <summary>
    /// These four flags record whether the change/delete controls were already enabled for the
    /// current listing; Mandanten_auflisten clears them together with disabling the controls, so
    /// the next selection enables them once again.
    /// </summary>
    private bool MBoo_Menue_aendern_hinzugefuegt;

    private bool MBoo_Menue_loeschen_hinzugefuegt;

    private bool MBoo_Menue_aendern2_hinzugefuegt;

    private bool MBoo_Menue_loeschen2_hinzugefuegt;

    /// <summary>
    /// True shows the advanced layout ProfilProfi, false the beginner layout; read from and written
    /// back to the local registry profile, and it also decides which text boxes or labels supply
    /// name, path and year.
    /// </summary>
    private bool MBoo_Mandanten_Profil;

    /// <summary>
    /// Page number of the beginner layout handed to BenutzerModul_Anzeige: 1 start tiles, 2 client
    /// list, 3 year selection.
    /// </summary>
    private int MInt_AnfaengerMenueNummer;

    private IContainer components;

    internal Panel PanEinsteiger;

    internal ListBox lbFehler;

    internal PictureBox btnHilfe;

    internal PictureBox PictureBox2;

    internal Label Label5;

    internal CheckBox CbBenutzerAssistentFortgeschrittene;

    internal Label Label24;

    internal Panel Panel8;

    internal Label Label20;

    internal Label Label21;

    internal NumericUpDown nudJahr;

    internal Button btnOeffnen;

    internal Button btnAnlegen;

    internal Label Label22;

    internal Button btnHeute;

    internal Panel Panel4;

    internal Panel Panel6;

    internal Panel Panel7;

    internal Label lblSQLServerUserPW;

    internal Label lblSQLServerUsername;

    internal CheckBox chkSQLServerintegrierteSicherheit;

    internal Button btnServer;

    internal Label lblDatenbankName;

    internal Label Label28;

    internal Label lblDatenbankServer;

    internal Label Label26;

    internal Label lblDatenbankArt;

    internal Label Label10;

    internal Label lblAnmerkungen;

    internal Label Label17;

    internal Label lblBenutzername;

    internal Label lblPfad;

    internal Label Label14;

    internal Label PfadInfo3;

    internal Label Label12;

    internal Button btnLoeschen;

    internal Button btnAendern;

    internal Button btnZurueck;

    internal Button btnWeiter;

    internal Label Label13;

    internal Panel ProfilProfi;

    internal CheckBox CheckBox5;

    internal Panel PanProfiMandantWaehlen;

    internal Label Label1;

    internal ListBox LbMandantenProfi;

    internal Panel PanProfiMandantinfo;

    internal Label PfadInfo;

    internal Button btnWeiterAssistent;

    internal Button BtnPfadProfi;

    internal TextBox Text3;

    internal TextBox TxtPfad;

    internal TextBox TxtBenutzer;

    internal Label Label4;

    internal Label Label3;

    internal Label Label2;

    internal Panel Panel5;

    internal Label Label11;

    internal Panel PanProfiMandantJahr;

    internal Label PfadInfo2;

    internal Label Label8;

    internal NumericUpDown NudJahrProfi;

    internal Button BtnOeffnenProfi;

    internal Button BtnAnlegenProfi;

    internal Button BtnProfiLoeschen;

    internal Label Label9;

    internal ListBox List2;

    internal Button Button8;

    internal Label Label7;

    internal Label Label6;

    internal ToolTip ToolTip1;

    internal HelpProvider HelpProvider1;

    /// <summary>
    /// Database settings loaded for the displayed client by Mandant_List; BtnServer_Click uses them
    /// to prefill the settings dialog.
    /// </summary>
    private SQLDatenbank MSQLServer;

    /// <summary>
    /// Edited copy of the database settings filled only when the server dialog ends with OK;
    /// BtnAendern_Click writes this object, not MSQLServer.
    /// </summary>
    private SQLDatenbank MSQLServer_aendern;

    private NotifyIcon NotifyIcon1;

    private StatusStrip statusStrip1;

    private ToolStripStatusLabel tssInfo;

    private ListView LvBenutzer;

    private ColumnHeader columnHeader1;

    private Ribbon ribbon1;

    private RibbonTab RtBenutzer;

    private RibbonPanel ribbonPanel1;

    private RibbonButton RbBenutzerAssistent;

    private RibbonButton RbAendern;

    private RibbonButton RbLoeschen;

    private RibbonPanel ribbonPanel2;

    private RibbonButton RbDemo;

    private RibbonButton RbHilfe;

    private RibbonPanel ribbonPanel3;

    private RibbonButton BtnModul;

    private ListBox LbBuchungsjahre;

    internal Panel PanInfo;

    internal Label Label16;

    internal PictureBox PictureBox1;

    internal Panel PanFortsetzenMetro;

    internal Label LblFortsetzenText;

    internal Label LblFortsetzenTitel;

    internal PictureBox PicFortsetzen;

    internal Panel PanAnlegenMetro;

    internal Label LblAnlegenText;

    internal Label LblAnlegenTitel;

    internal PictureBox PicAnlegen;

    internal Panel PanDemoKopieren;

    internal Label LblDemoText;

    internal Label LblDemoTitel;

    internal PictureBox PicDemo;

    public bool Abbruch { get; set; }

    private string[] MStr_Jahre = new string[50];

    /// <summary>
    /// InitializeComponent must run first because FarbenFestlegen styles the controls it creates.
    /// </summary>
    public FIMANMandantenAuswaehlen()
    {
        InitializeComponent();
        FarbenFestlegen();
    }

    private void BtnHeute_Click(object sender, EventArgs e)
    {
        // Setting the value raises NudJahr_ValueChanged when the year actually changes, which
        // refreshes the open/create buttons.
        nudJahr.Value = Convert.ToDecimal(DateTime.Now.Year);
    }

    private void BtnAnlegen_Click(object sender, EventArgs e)
    {
        Mandant_anlegen();
    }

    private void BtnOeffnen_Click(object sender, EventArgs e)
    {
        // Both open buttons load an existing year; the flag is passed through but the loading path
        // shown does not branch on it.
        bool LBoo_Neuanlage = false;
        Mandant_laden(LBoo_Neuanlage);
    }

    private void BtnAnlegenMetro_Click(object sender, EventArgs e)
    {
        Mandanten_anlegen();
    }

    private void BtnFortsetzenMetro_Click(object sender, EventArgs e)
    {
        // The start tile moves the beginner layout to page 2, the client list.
        MInt_AnfaengerMenueNummer = 2;
        BenutzerModul_Anzeige(MInt_AnfaengerMenueNummer);
    }

    private void MetoDemoKopieren_Click(object sender, EventArgs e)
    {
    }

    private void BtnAendern_Click(object sender, EventArgs e)
    {
        try
        {
            // Datenpfad becomes the qualified client folder: the stored path, qualified, followed
            // by the trimmed client name, qualified again.
            FIMANMandant.GMandant.Datenpfad = Helper.QualifyPath(Helper.QualifyPath(FIMANMandant.MandantListe[MInt_aendern].MANDANTEN_PFAD.Trim()) + FIMANMandant.MandantListe[MInt_aendern].MANDANTEN_NAME.Trim());
            // The settings section prefix is "Mandant-" + name + "-", e.g. client "Demo" gives
            // "Mandant-Demo-"; Mandant_List reads from the same prefix, so both must be built the
            // same way.
            string SektionsNamensteil = "Mandant-" + FIMANMandant.MandantListe[MInt_aendern].MANDANTEN_NAME.Trim() + "-";
            // Without a database format the warning is shown and nothing is written.
            if (MSQLServer_aendern.SQLDatenbankFormat == DatenbankFormat.keineDatenbank_0)
            {
                Helper.Info_Zeile(tssInfo, NotifyIcon1, "WARNING", "Es wurde kein Datenbank-Format ausgewählt.", "", false);
                return;
            }
            // The format is saved before the per-client database parameters; both use the edited
            // MSQLServer_aendern values.
            FIMANParameter.Parameter_Datenbanken_Format_speichern(MSQLServer_aendern, NotifyIcon1);
            FIMANParameter.Parameter_Datenbanken_speichern(SektionsNamensteil, MSQLServer_aendern, NotifyIcon1);
        }
        catch (Exception ex)
        {
            // Any failure while building the path or saving is reported through FIMANFehler and
            // leaves the form open.
            FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Mandanten_Auswahl:btnAendern_Click", ex, ex.Message, true, true, false);
        }
    }

    private void BtnLoeschen_Click(object sender, EventArgs e)
    {
        Mandanten_loeschen();
    }

    private void BtnZurueck_Click(object sender, EventArgs e)
    {
        // Going back returns the beginner layout to the start tiles on page 1.
        MInt_AnfaengerMenueNummer = 1;
        BenutzerModul_Anzeige(MInt_AnfaengerMenueNummer);
    }

    private void BtnWeiter_Click(object sender, EventArgs e)
    {
        // With FIBU menus the user must still pick a booking year on page 3; otherwise the client
        // is opened at once and Mandant_laden uses the current year.
        if (FIMANParameter.GBoo_Menues_anzeigen_FIBU)
        {
            MInt_AnfaengerMenueNummer = 3;
            BenutzerModul_Anzeige(MInt_AnfaengerMenueNummer);
        }
        else
        {
            bool LBoo_Neuanlage = false;
            Mandant_laden(LBoo_Neuanlage);
        }
    }

    private void TlvBuchungsjahre_Click(object sender, EventArgs e)
    {
        // An empty year list gives nothing to copy into nudJahr.
        if (LbBuchungsjahre.Items.Count <= 0)
        {
            return;
        }
        try
        {
            // Convert.ToDecimal throws on text that is not a number, and an out-of-range value is
            // rejected by the NumericUpDown; both end in the catch below.
            nudJahr.Value = Convert.ToDecimal(LbBuchungsjahre.Text);
            // Called explicitly because assigning the value that nudJahr already holds raises no
            // ValueChanged, and the button state must still be refreshed.
            NudJahr_ValueChanged(sender, e);
        }
        catch (Exception ex)
        {
            FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "tlvBuchungsjahre_Click", ex, ex.Message, true, true, false);
        }
    }

    private void CbBenutzerAssistentFortgeschrittene_Click(object sender, EventArgs e)
    {
        // This handler only switches to the advanced layout; the reverse switch happens only
        // through Mandanten_Profil_auswaehlen at load.
        MBoo_Mandanten_Profil = true;
        Mandanten_Profil_auswaehlen();
    }

    private void BtnHilfe_Click(object sender, EventArgs e)
    {
        FIMANHilfe.aufrufen("OFFLINE_HILFE_Benutzer_anlegen");
    }

    /// <summary>
    /// Creates a new booking year for the selected client: the layout picks the name and path
    /// source, the year is stored in GStr_Mandanten_Anlegen_Jahr, and Datenpfad_ermitteln receives
    /// "path,name,year"; only when that succeeds are the parameters loaded and the client marked as
    /// loaded.
    /// </summary>
    private void Mandant_anlegen()
    {
        string str = "";
        string mandant;
        if (!MBoo_Mandanten_Profil)
        {
            mandant = lblBenutzername.Text;
            str = lblPfad.Text;
        }
        else
        {
            mandant = TxtBenutzer.Text;
            str = TxtPfad.Text;
        }
        // The create flag and INI_Mandant must be set before Datenpfad_ermitteln runs; INI_Mandant
        // is looked up from the currently selected client number.
        FIMANMandant.GBoo_Mandanten_Anlegen = true;
        FIMANMandant.GMandant.INI_Mandant = Konstante.INI_Mandant_suche(FIMANMandant.GInt_Mandanten_NR);
        MInt_Mandant_Nr = FIMANMandant.GInt_Mandanten_NR;
        if (!MBoo_Mandanten_Profil)
        {
            FIMANMandant.GStr_Mandanten_Anlegen_Jahr = Convert.ToString(nudJahr.Value).Trim();
            FIMANMandant.GStr_Mandant_Name = lblBenutzername.Text.Trim();
        }
        else
        {
            FIMANMandant.GStr_Mandanten_Anlegen_Jahr = Convert.ToString(NudJahrProfi.Value).Trim();
            FIMANMandant.GStr_Mandant_Name = TxtBenutzer.Text.Trim();
        }
        // Normalises the pieces so they join to one path: "C:\Daten" becomes "C:\Daten\", and a
        // name "Demo\" loses its trailing backslash, giving "C:\Daten\,Demo,<year>" for
        // Datenpfad_ermitteln and "C:\Daten\Demo" for Parameter_Laden.
        if (!string.Equals(Helper.RightS(str, 1), "\\"))
        {
            str += "\\";
        }
        if (string.Equals(Helper.RightS(mandant, 1), "\\"))
        {
            mandant = Helper.LeftS(mandant, mandant.Length - 1);
        }
        if (FIMANMandant.Datenpfad_ermitteln(str.Trim() + "," + mandant.Trim() + "," + FIMANMandant.GStr_Mandanten_Anlegen_Jahr.Trim(), false, lbFehler, NotifyIcon1))
        {
            _ = FIMANDatenbank.GSQLServer;
            // The first argument true and the path+name folder select which parameters
            // Parameter_Laden reads.
            FIMANParameter.Parameter_Laden(true, str.Trim() + mandant.Trim(), NotifyIcon1);
            FIMANMandant.GBoo_Mandanten_geladen = true;
        }
        // The form closes whether or not the path could be resolved; callers see the result only
        // through GBoo_Mandanten_geladen.
        Close();
        Hide();
    }

    /// <summary>
    /// Opens the separate create dialog modally and then rebuilds both client lists so a newly
    /// added entry shows up.
    /// </summary>
    private void Mandanten_anlegen()
    {
        // At most seven clients are allowed, matching the seven list rows built in
        // Mandanten_auflisten; from the seventh on only a message is shown.
        if (FIMANMandant.GInt_neue_Mandanten < 7)
        {
            try
            {
                Helper.Info_Zeile(tssInfo, NotifyIcon1, "INFO", "Mandanten anlegen", "", false);
                // TopMost is needed because this form itself is set TopMost at load; otherwise the
                // dialog could open behind it.
                new FIMANMandantenAnlegen
                {
                    TopMost = true
                }.ShowDialog();
                Mandant_List(MInt_Mandant_Nr);
                Mandanten_auflisten(MInt_Mandant_Nr);
            }
            catch (Exception ex)
            {
                FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Mandanten_Auswahl_Command1", ex, ex.Message, true, true, false);
            }
        }
        else
        {
            Helper.Agenten_Speak(NotifyIcon1, "Benutzer", "Die max. Anzahl von Benutzern (" + 7 + ") ist erreicht.", true, true, AgentenSpeakIcons.Info_0);
        }
    }

    /// <summary>
    /// Enables exactly one of open or create for the beginner layout, depending on whether the year
    /// folder already exists on disk.
    /// </summary>
    private void NudJahr_ValueChanged(object sender, EventArgs e)
    {
        try
        {
            string bvNETPro = lblBenutzername.Text;
            string bvNETPro2 = lblPfad.Text;
            string bvNETPro3 = Convert.ToString(nudJahr.Value).Trim();
            // Example: path "C:\Daten", name "Demo\" and year value Y test the folder
            // "C:\Daten\Demo\Y"; if it exists only open is enabled, otherwise only create.
            if (!string.Equals(Helper.RightS(bvNETPro2, 1), "\\"))
            {
                bvNETPro2 += "\\";
            }
            if (string.Equals(Helper.RightS(bvNETPro, 1), "\\"))
            {
                bvNETPro = Helper.LeftS(bvNETPro, bvNETPro.Length - 1);
            }
            if (System.IO.Directory.Exists(bvNETPro2 + bvNETPro + "\\" + bvNETPro3.Trim()))
            {
                btnOeffnen.Enabled = true;
                btnAnlegen.Enabled = false;
            }
            else
            {
                btnOeffnen.Enabled = false;
                btnAnlegen.Enabled = true;
            }
        }
        catch (Exception ex)
        {
            FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Mandanten_Auswahl:Text5b_ValueChanged", ex, ex.Message, true, true, false);
        }
    }

    /// <summary>
    /// Shows exactly one of the two full-size layouts; the beginner layout is also reset to its
    /// start page so it never opens mid-way.
    /// </summary>
    private void Mandanten_Profil_auswaehlen()
    {
        if (!MBoo_Mandanten_Profil)
        {
            ProfilProfi.Visible = false;
            PanEinsteiger.Visible = true;
            PanEinsteiger.BringToFront();
            MInt_AnfaengerMenueNummer = 1;
            BenutzerModul_Anzeige(MInt_AnfaengerMenueNummer);
        }
        else
        {
            ProfilProfi.Visible = true;
            PanEinsteiger.Visible = false;
            ProfilProfi.BringToFront();
        }
    }

    /// <summary>
    /// Hides all beginner pages first so that only the requested one is visible, since Panel4,
    /// Panel6 and Panel8 sit at the same position.
    /// </summary>
    private void BenutzerModul_Anzeige(int LInt_Nummer)
    {
        Module_ausblenden();
        switch (LInt_Nummer)
        {
            // Unknown numbers leave every page hidden.
            default:
                return;
            // Page 0 closes the whole form instead of showing a page.
            case 0:
                Close();
                return;
            case 1:
                Panel4.Visible = true;
                Label24.Text = "Einstiegshilfe";
                return;
            case 2:
                Panel6.Visible = true;
                Label24.Text = "Benutzer auswählen";
                return;
            case 3:
                // Page 3 first refreshes the details of MInt_aendern so the year check and the
                // name label match the selected client.
                BenutzerAnzeige_Einsteiger(MInt_aendern);
                Panel8.Visible = true;
                Label24.Text = "Buchungsjahr auswählen";
                return;
        }
    }

    private void Module_ausblenden()
    {
        Panel4.Visible = false;
        Panel6.Visible = false;
        Panel8.Visible = false;
    }

    /// <summary>
    /// Refills both client lists with exactly seven rows from MandantListe and resets all
    /// selection-dependent controls to disabled before re-selecting a row.
    /// </summary>
    private void Mandanten_auflisten(int Index)
    {
        LbMandantenProfi.Items.Clear();
        LvBenutzer.Items.Clear();
        for (int i = 0; i < 7; i++)
        {
            string text = Helper.Trim(FIMANMandant.MandantListe[i].MANDANTEN_NAME);
            // Empty slots still get a row with a placeholder, so row numbers always equal indexes
            // into MandantListe.
            if (text == "")
            {
                text = "<-nicht festgelegt->";
            }
            LbMandantenProfi.Items.Add(text);
            ListViewItem item = new ListViewItem(text);
            LvBenutzer.Items.Add(item);
        }
        // Continuing is offered only when at least one client has been created.
        if (FIMANMandant.GInt_neue_Mandanten < 1)
        {
            PanFortsetzenMetro.Enabled = false;
        }
        else
        {
            PanFortsetzenMetro.Enabled = true;
        }
        btnLoeschen.Enabled = false;
        Panel7.Visible = false;
        btnWeiter.Enabled = false;
        MBoo_Menue_aendern2_hinzugefuegt = false;
        MBoo_Menue_loeschen2_hinzugefuegt = false;
        RbAendern.Enabled = false;
        RbLoeschen.Enabled = false;
        btnWeiterAssistent.Enabled = false;
        Panel5.Visible = false;
        MBoo_Menue_aendern_hinzugefuegt = false;
        MBoo_Menue_loeschen_hinzugefuegt = false;
        // The list always has seven rows here, so the first row is selected and shown in the
        // advanced layout.
        if (LbMandantenProfi.Items.Count > 0)
        {
            LbMandantenProfi.SelectedIndex = 0;
            BenutzerAnzeige_Profi();
        }
        if (LvBenutzer.Items.Count > 0)
        {
            LvBenutzer.Select();
            // MInt_aendern is set to 1 first; BenutzerAnzeige_Einsteiger() overwrites it only when
            // the list view has a selected item.
            MInt_aendern = 1;
            BenutzerAnzeige_Einsteiger();
        }
    }

    /// <summary>
    /// Points Datenpfad at the client with this index, loads its database settings from the
    /// "Mandant-&lt;name&gt;-" section into MSQLServer, and displays them; errors are reported and
    /// leave MSQLServer unchanged.
    /// </summary>
    private void Mandant_List(int LInt_Aendern)
    {
        try
        {
            FIMANMandant.GMandant.Datenpfad = Helper.QualifyPath(Helper.QualifyPath(Helper.Trim(FIMANMandant.MandantListe[LInt_Aendern].MANDANTEN_PFAD)) + Helper.Trim(FIMANMandant.MandantListe[LInt_Aendern].MANDANTEN_NAME));
            string SektionsNamensteil = "Mandant-" + FIMANMandant.MandantListe[LInt_Aendern].MANDANTEN_NAME.Trim() + "-";
            MSQLServer = FIMANParameter.Parameter_Datenbanken_laden(SektionsNamensteil, NotifyIcon1);
            Mandant_anzeigen(LInt_Aendern, MSQLServer);
        }
        catch (Exception ex)
        {
            FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Mandant_List", ex, ex.Message, true, true, false);
        }
    }

    /// <summary>
    /// Copies the client's name, path and note into both layouts and shows the database settings;
    /// callers pass either the loaded or the edited settings.
    /// </summary>
    private void Mandant_anzeigen(int LInt_aendern, SQLDatenbank LSQLServer)
    {
        TxtBenutzer.Text = Helper.Trim(FIMANMandant.MandantListe[LInt_aendern].MANDANTEN_NAME);
        TxtPfad.Text = Helper.Trim(FIMANMandant.MandantListe[LInt_aendern].MANDANTEN_PFAD);
        Text3.Text = Helper.Trim(FIMANMandant.MandantListe[LInt_aendern].MANDANTEN_ZUSATZINFO);
        lblBenutzername.Text = Helper.Trim(FIMANMandant.MandantListe[LInt_aendern].MANDANTEN_NAME);
        lblPfad.Text = Helper.Trim(FIMANMandant.MandantListe[LInt_aendern].MANDANTEN_PFAD);
        lblAnmerkungen.Text = FIMANMandant.MandantListe[LInt_aendern].MANDANTEN_ZUSATZINFO;
        FIMANMandant.GMandant.Datenpfad = Helper.QualifyPath(Helper.QualifyPath(Helper.Trim(FIMANMandant.MandantListe[LInt_aendern].MANDANTEN_PFAD)) + Helper.Trim(FIMANMandant.MandantListe[LInt_aendern].MANDANTEN_NAME));
        // Server and database labels are cleared first so a format without those values does not
        // keep the previous client's text.
        lblDatenbankArt.Text = FIMANDatenbank.DatenbankArt(LSQLServer.SQLDatenbankFormat);
        lblDatenbankServer.Text = "";
        lblDatenbankName.Text = "";
        switch (LSQLServer.SQLDatenbankFormat)
        {
            // Formats other than the two server formats and SQL Compact show only the database
            // type.
            default:
                return;
            case DatenbankFormat.SQL2005Express_1:
            case DatenbankFormat.SQL2005Server_2:
                lblDatenbankServer.Text = LSQLServer.SQLServerName;
                lblDatenbankName.Text = LSQLServer.SQLServerDatabaseName;
                chkSQLServerintegrierteSicherheit.Checked = LSQLServer.SQLServerintegrierteSicherheit;
                lblSQLServerUsername.Text = LSQLServer.SQLServerUsername;
                lblSQLServerUserPW.Text = LSQLServer.SQLServerUserPW;
                return;
            // For SQL Compact the server label shows the database file name instead of a server.
            case DatenbankFormat.SQLCompact_5:
                lblDatenbankServer.Text = LSQLServer.Dateiname;
                return;
        }
    }

    /// <summary>
    /// Reads the clicked row of LvBenutzer and shows that client; with no selected item nothing
    /// changes.
    /// </summary>
    private void BenutzerAnzeige_Einsteiger()
    {
        try
        {
            if (LvBenutzer.SelectedItems.Count > 0)
            {
                int lInt_aendern = Helper.Get_Zeile(LvBenutzer);
                BenutzerAnzeige_Einsteiger(lInt_aendern);
            }
        }
        catch (Exception ex)
        {
            FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "BenutzerAnzeige_Einsteiger", ex, ex.Message, true, true, false);
        }
    }

    /// <summary>
    /// Shows the client selected in LbMandantenProfi in the advanced layout and checks its folder,
    /// enabling Weiter only if the path test passes.
    /// </summary>
    private void BenutzerAnzeige_Profi()
    {
        try
        {
            if (!MBoo_Menue_aendern_hinzugefuegt)
            {
                RbAendern.Enabled = true;
                MBoo_Menue_aendern_hinzugefuegt = true;
            }
            if (!MBoo_Menue_loeschen_hinzugefuegt)
            {
                RbLoeschen.Enabled = true;
                MBoo_Menue_loeschen_hinzugefuegt = true;
            }
            // The client number equals the list position, so the first row selects
            // MandantListe[0].
            MInt_aendern = LbMandantenProfi.SelectedIndex;
            FIMANMandant.GInt_Mandanten_NR = LbMandantenProfi.SelectedIndex;
            Mandant_List(MInt_aendern);
            string text = Helper.Trim(FIMANMandant.MandantListe[MInt_aendern].MANDANTEN_PFAD);
            Label9.Text = FIMANMandant.MandantListe[MInt_aendern].MANDANTEN_NAME;
            // Setting 1900 first guarantees a real change when the current year is assigned next,
            // so NudJahrProfi_ValueChanged runs and the open/create buttons match this client even
            // if the year was already current.
            NudJahrProfi.Value = new decimal(1900);
            NudJahrProfi.Value = Convert.ToDecimal(DateTime.Now.Year);
            btnWeiterAssistent.Enabled = true;
            PanProfiMandantWaehlen.Visible = true;
            PanProfiMandantinfo.Visible = false;
            // The path test runs on path + "\" + name; on failure the hint appears and Weiter
            // stays disabled, so this client cannot go on to the year step.
            if (!Helper.Pfad_Test(text + "\\" + FIMANMandant.MandantListe[MInt_aendern].MANDANTEN_NAME, false, NotifyIcon1))
            {
                PfadInfo.Visible = true;
                btnWeiterAssistent.Enabled = false;
            }
            else
            {
                PfadInfo.Visible = false;
                btnWeiterAssistent.Enabled = true;
            }
        }
        catch (Exception ex)
        {
            FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "BenutzerAnzeige_Profi", ex, ex.Message, true, true, false);
        }
    }

    /// <summary>
    /// Beginner-layout counterpart of BenutzerAnzeige_Profi for a given row index: makes it the
    /// current client, loads its settings, resets the year and checks the folder before showing the
    /// detail panel.
    /// </summary>
    private void BenutzerAnzeige_Einsteiger(int LInt_aendern)
    {
        try
        {
            if (!MBoo_Menue_aendern2_hinzugefuegt)
            {
                btnAendern.Enabled = true;
                MBoo_Menue_aendern2_hinzugefuegt = true;
            }
            if (!MBoo_Menue_loeschen2_hinzugefuegt)
            {
                btnLoeschen.Enabled = true;
                MBoo_Menue_loeschen2_hinzugefuegt = true;
            }
            MInt_aendern = LInt_aendern;
            FIMANMandant.GInt_Mandanten_NR = MInt_aendern;
            Mandant_List(MInt_aendern);
            string text = Helper.Trim(FIMANMandant.MandantListe[MInt_aendern].MANDANTEN_PFAD);
            Label22.Text = FIMANMandant.MandantListe[MInt_aendern].MANDANTEN_NAME;
            // The detour via 1900 forces NudJahr_ValueChanged to run for the current year and
            // update open/create for the new client.
            nudJahr.Value = new decimal(1900);
            nudJahr.Value = Convert.ToDecimal(DateTime.Now.Year);
            btnWeiter.Enabled = true;
            // A failed path test disables Weiter, which also blocks the double-click shortcut in
            // LvBenutzer_DoubleClick.
            if (!Helper.Pfad_Test(text + "\\" + FIMANMandant.MandantListe[MInt_aendern].MANDANTEN_NAME, false, NotifyIcon1))
            {
                PfadInfo3.Visible = true;
                btnWeiter.Enabled = false;
            }
            else
            {
                PfadInfo3.Visible = false;
                btnWeiter.Enabled = true;
            }
            Panel7.Visible = true;
        }
        catch (Exception ex)
        {
            FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Mandanten_Auswahl:BenutzerAnzeige_Einsteiger", ex, ex.Message, true, true, false);
        }
    }

    /// <summary>
    /// Opens an existing booking year: builds "path,name,year", resolves it with
    /// Datenpfad_ermitteln, loads the parameters on success and closes the form.
    /// </summary>
    private void Mandant_laden(bool LBoo_Neuanlage)
    {
        string text = "";
        string text2 = "";
        string text3 = "";
        if (!MBoo_Mandanten_Profil)
        {
            text2 = lblBenutzername.Text;
            text = lblPfad.Text;
        }
        else
        {
            text2 = TxtBenutzer.Text;
            text = TxtPfad.Text;
        }
        text3 = "";
        // Without FIBU menus no year was chosen, so the current year is used.
        if (FIMANParameter.GBoo_Menues_anzeigen_FIBU)
        {
            text3 = ((!MBoo_Mandanten_Profil) ? nudJahr.Value.ToString().Trim() : NudJahrProfi.Value.ToString().Trim());
        }
        else
        {
            text3 = DateTime.Now.Year.ToString();
        }
        // Unlike Mandant_anlegen, the path is normalised here with Helper.QualifyPath instead of
        // appending a backslash.
        text = Helper.QualifyPath(text);
        if (string.Equals(Helper.RightS(text2, 1), "\\"))
        {
            text2 = Helper.LeftS(text2, text2.Length - 1);
        }
        // The form is hidden before the path is resolved, so any dialogs during resolution are not
        // covered by this TopMost form.
        Hide();
        string LPfad_einzel = text.Trim() + "," + text2.Trim() + "," + text3.Trim();
        FIMANMandant.GMandant.INI_Mandant = Konstante.INI_Mandant_suche(FIMANMandant.GInt_Mandanten_NR);
        if (FIMANMandant.Datenpfad_ermitteln(LPfad_einzel, false, lbFehler, NotifyIcon1))
        {
            _ = FIMANDatenbank.GSQLServer;
            FIMANParameter.Parameter_Laden(true, text.Trim() + text2.Trim(), NotifyIcon1);
            FIMANMandant.GBoo_Mandanten_geladen = true;
        }
        // Only without FIBU menus does a successful load also mark the program as started.
        if (!FIMANParameter.GBoo_Menues_anzeigen_FIBU && FIMANMandant.GBoo_Mandanten_geladen)
        {
            FIMANParameter.GBoo_ProgrammGeStartet = true;
        }
        Close();
    }

    /// <summary>
    /// Startup order matters: the edit object is created, client 0 is loaded and listed, the year
    /// is set, the saved layout choice and window position are read, and only then the start page
    /// and the layout are shown.
    /// </summary>
    private void FIMANMandantenAuswaehlen_Load(object sender, EventArgs e)
    {
        Helper.Info_Zeile(tssInfo, NotifyIcon1, "INFO", "Mandanten auswählen", "", false);
        TopMost = true;
        // Must exist before any change or server action can run, since BtnAendern_Click and
        // BtnServer_Click use it without checking.
        MSQLServer_aendern = new SQLDatenbank();
        // Starting with client 0 makes Mandant_List and the INI_Mandant lookup refer to the first
        // entry.
        FIMANMandant.GInt_Mandanten_NR = 0;
        Mandant_List(FIMANMandant.GInt_Mandanten_NR);
        Mandanten_auflisten(FIMANMandant.GInt_Mandanten_NR);
        NudJahrProfi.Value = Convert.ToDecimal(DateTime.Now.Year);
        nudJahr.Value = Convert.ToDecimal(DateTime.Now.Year);
        PanProfiMandantWaehlen.Width = 350;
        PanProfiMandantWaehlen.Height = 345;
        PanProfiMandantJahr.Width = 350;
        PanProfiMandantJahr.Height = 345;
        FIMANMandant c = FIMANMandant.GMandant;
        // The registry value defaults to false, i.e. the beginner layout on first start.
        MBoo_Mandanten_Profil = INI.Read("Allgemein", "Mandanten_Profil", false, INI.INIPROFIL.LOKAL_Registry_0, c);
        try
        {
            // Stored coordinates default to 100 and pass through Helper.KoordinatenCheck before
            // use; a failure is reported but does not stop the load.
            Top = Helper.KoordinatenCheck(this, INI.Read("Fenster", "NetProMandantenAuswahl_Top", 100, INI.INIPROFIL.LOKAL_Registry_0, c), -1);
            Left = Helper.KoordinatenCheck(this, INI.Read("Fenster", "NetProMandantenAuswahl_Left", 100, INI.INIPROFIL.LOKAL_Registry_0, c), -1);
        }
        catch (Exception ex)
        {
            FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "KOORD_MandantenAuswahl", ex, ex.Message, true, true, false);
        }
        MInt_AnfaengerMenueNummer = 1;
        BenutzerModul_Anzeige(MInt_AnfaengerMenueNummer);
        Mandanten_Profil_auswaehlen();
        HelpProvider1.SetHelpKeyword(this, "OFFLINE_HILFE_Benutzer_anlegen");
    }

    /// <summary>
    /// Saves the layout choice while the form is closing so it is restored on the next load.
    /// </summary>
    private void FIMANMandantenAuswaehlen_FormClosing(object sender, FormClosingEventArgs e)
    {
        FIMANMandant c = FIMANMandant.GMandant;
        INI.Write("Allgemein", "Mandanten_Profil", MBoo_Mandanten_Profil, INI.INIPROFIL.LOKAL_Registry_0, c);
    }

    /// <summary>
    /// Saves the window position after the form is closed; Load reads the same keys.
    /// </summary>
    private void FIMANMandantenAuswaehlen_FormClosed(object sender, FormClosedEventArgs e)
    {
        INI.Write("Fenster", "NetProMandantenAuswahl_Top", Top, INI.INIPROFIL.LOKAL_Registry_0, FIMANMandant.GMandant);
        INI.Write("Fenster", "NetProMandantenAuswahl_Left", Left, INI.INIPROFIL.LOKAL_Registry_0, FIMANMandant.GMandant);
    }

    /// <summary>
    /// Applies the tablet colour scheme, opacity and button, list and label styling to the
    /// designer-created controls.
    /// </summary>
    private void FarbenFestlegen()
    {
        DoubleBuffered = true;
        base.Opacity = FIMANFarben.Opacity_auslesen();
        FIMANFarben.HintergrundAnpassungForm(this, FormArt.TabletRund_0);
        FIMANFarben.SchriftanpassungenAlle(this, FormArt.TabletRund_0);
        FIMANFarben.ButtonAnpassung(btnWeiterAssistent, FormArt.TabletRund_0, false);
        FIMANFarben.ButtonAnpassung(btnAendern, FormArt.TabletRund_0, true);
        FIMANFarben.ButtonAnpassung(btnLoeschen, FormArt.TabletRund_0, true);
        FIMANFarben.ButtonAnpassung(btnAnlegen, FormArt.TabletRund_0, true);
        FIMANFarben.ButtonAnpassung(btnHeute, FormArt.TabletRund_0, false);
        FIMANFarben.ButtonAnpassung(btnWeiterAssistent, FormArt.TabletRund_0, false);
        FIMANFarben.ButtonAnpassung(BtnProfiLoeschen, FormArt.TabletRund_0, false);
        FIMANFarben.ButtonAnpassung(BtnAnlegenProfi, FormArt.TabletRund_0, false);
        FIMANFarben.ButtonAnpassung(BtnOeffnenProfi, FormArt.TabletRund_0, false);
        FIMANFarben.ButtonAnpassung(btnOeffnen, FormArt.TabletRund_0, true);
        FIMANFarben.ButtonAnpassung(btnZurueck, FormArt.TabletRund_0, true);
        FIMANFarben.ButtonAnpassung(BtnPfadProfi, FormArt.TabletRund_0, true);
        FIMANFarben.ButtonAnpassung(Button8, FormArt.TabletRund_0, false);
        FIMANFarben.ButtonAnpassung(btnWeiter, FormArt.TabletRund_0, true);
        FIMANFarben.ButtonAnpassung(btnServer, FormArt.TabletRund_0, true);
        Label5.ForeColor = FIMANFarben.Tablet_ForeColor_Beschriftung();
        CbBenutzerAssistentFortgeschrittene.ForeColor = FIMANFarben.Tablet_ForeColor_Beschriftung();
        Label12.ForeColor = FIMANFarben.Tablet_ForeColor_Beschriftung();
        lblBenutzername.ForeColor = FIMANFarben.Tablet_ForeColor_Beschriftung();
        Label7.ForeColor = FIMANFarben.Tablet_ForeColor_Beschriftung();
        lblPfad.ForeColor = FIMANFarben.Tablet_ForeColor_Beschriftung();
        Label17.ForeColor = FIMANFarben.Tablet_ForeColor_Beschriftung();
        lblAnmerkungen.ForeColor = FIMANFarben.Tablet_ForeColor_Beschriftung();
        Label24.ForeColor = FIMANFarben.Tablet_ForeColor_Beschriftung();
        Label22.ForeColor = FIMANFarben.Tablet_ForeColor_Beschriftung();
        Label21.ForeColor = FIMANFarben.Tablet_ForeColor_Beschriftung();
        Label1.ForeColor = FIMANFarben.Tablet_ForeColor_Hervorheben();
        nudJahr.BackColor = FIMANFarben.Tablet_Backcolor(FormArt.TabletRund_0);
        nudJahr.ForeColor = FIMANFarben.Tablet_ForeColor_Beschriftung();
        FIMANFarben.ListBoxAnpassung(LbBuchungsjahre, false, FormArt.TabletRund_0, BorderStyle.None, FormName.Standard_0);
        FIMANFarben.ListViewAnpassung(LvBenutzer, true, FormArt.TabletRund_0, false, false, FormName.Standard_0);
        FIMANFarben.ListBoxAnpassung(LbMandantenProfi, false, FormArt.TabletRund_0, BorderStyle.None, FormName.Standard_0);
        FIMANFarben.ListBoxAnpassung(List2, false, FormArt.TabletRund_0, BorderStyle.None, FormName.Standard_0);
        FIMANFarben.Tablet_Label_PfadInfo(PfadInfo);
        FIMANFarben.Tablet_Label_PfadInfo(PfadInfo2);
        FIMANFarben.Tablet_Label_PfadInfo(PfadInfo3);
        FIMANFarben.StatusleisteAnpassung(statusStrip1, tssInfo, FormArt.TabletRund_0);
    }

    /// <summary>
    /// After a confirmed question, removes the selected client by moving each following list entry
    /// one slot up, clearing the last slot, saving the list and relisting from the first row.
    /// </summary>
    private void Mandanten_loeschen()
    {
        try
        {
            DialogResult dialogResult = MessageBox.Show("Wollen Sie wirklich diesen Mandanten löschen ?", "Benuterverwaltung", MessageBoxButtons.YesNo, MessageBoxIcon.Question);
            // Nothing changes when the answer is No or no client number is set.
            if (FIMANMandant.GInt_Mandanten_NR >= 0 && dialogResult == DialogResult.Yes)
            {
                int num = FIMANMandant.GInt_Mandanten_NR;
                // Example: deleting index 2 moves entries 3 to 8 into 2 to 7; the loop ends with
                // num at 8, and that slot is then emptied.
                while (num <= 7)
                {
                    FIMANMandant.MandantListe[num] = FIMANMandant.MandantListe[num + 1];
                    num++;
                }
                FIMANMandant.MandantListe[num].MANDANTEN_NAME = "";
                FIMANMandant.MandantListe[num].MANDANTEN_PFAD = "";
                FIMANMandant.MandantListe[num].MANDANTEN_ZUSATZINFO = "";
                // The selected number moves to the previous entry and is clamped at 0 so it never
                // becomes negative.
                FIMANMandant.GInt_Mandanten_NR--;
                if (FIMANMandant.GInt_Mandanten_NR < 0)
                {
                    FIMANMandant.GInt_Mandanten_NR = 0;
                }
                // The created-client count drops so the seven-client limit in Mandanten_anlegen
                // counts correctly again.
                FIMANMandant.GInt_neue_Mandanten--;
                FIMANMandant.Mandantenliste_speichern();
                Mandanten_auflisten(0);
            }
        }
        catch (Exception ex)
        {
            FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Mandanten_Auswahl:Mandanten_loeschen", ex, ex.Message, true, true, false);
        }
    }

    private void BtnProfiLoeschen_Click(object sender, EventArgs e)
    {
        PanProfiMandantJahr.Visible = false;
        PanProfiMandantWaehlen.Visible = true;
    }

    /// <summary>
    /// Prefills the database settings dialog from MSQLServer; only on OK are its values copied into
    /// MSQLServer_aendern and displayed, and nothing is saved until change is pressed.
    /// </summary>
    private void BtnServer_Click(object sender, EventArgs e)
    {
        try
        {
            using FIMANEinstellungDatenbank fIMANEinstellungDatenbank = new FIMANEinstellungDatenbank();
            fIMANEinstellungDatenbank.SQLDatenbankFormat = MSQLServer.SQLDatenbankFormat;
            fIMANEinstellungDatenbank.SQLServerDatabaseName = MSQLServer.SQLServerDatabaseName;
            fIMANEinstellungDatenbank.SQLServerintegrierteSicherheit = MSQLServer.SQLServerintegrierteSicherheit;
            fIMANEinstellungDatenbank.SQLServerName = MSQLServer.SQLServerName;
            fIMANEinstellungDatenbank.SQLServerUsername = MSQLServer.SQLServerUsername;
            fIMANEinstellungDatenbank.SQLServerUserPW = MSQLServer.SQLServerUserPW;
            fIMANEinstellungDatenbank.Dateiname = MSQLServer.Dateiname;
            fIMANEinstellungDatenbank.DateiPfad = MSQLServer.DateiPfad;
            fIMANEinstellungDatenbank.ShowDialog();
            // Cancelling leaves both the shown values and MSQLServer_aendern as they were.
            if (fIMANEinstellungDatenbank.ButtonEnde == ButtonKlickArt.Ok)
            {
                MSQLServer_aendern.SQLDatenbankFormat = fIMANEinstellungDatenbank.SQLDatenbankFormat;
                MSQLServer_aendern.SQLServerDatabaseName = fIMANEinstellungDatenbank.SQLServerDatabaseName;
                MSQLServer_aendern.SQLServerintegrierteSicherheit = fIMANEinstellungDatenbank.SQLServerintegrierteSicherheit;
                MSQLServer_aendern.SQLServerName = fIMANEinstellungDatenbank.SQLServerName;
                MSQLServer_aendern.SQLServerUsername = fIMANEinstellungDatenbank.SQLServerUsername;
                MSQLServer_aendern.Dateiname = fIMANEinstellungDatenbank.Dateiname;
                MSQLServer_aendern.DateiPfad = fIMANEinstellungDatenbank.DateiPfad;
                MSQLServer_aendern.SQLServerUserPW = fIMANEinstellungDatenbank.SQLServerUserPW;
                Mandant_anzeigen(MInt_aendern, MSQLServer_aendern);
            }
        }
        catch (Exception ex)
        {
            FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Mandanten_Auswahl:btnServer_Click", ex, ex.Message, true, true, false);
        }
    }

    /// <summary>
    /// Takes the dialog's Pfadname into TxtPfad however the dialog was closed.
    /// </summary>
    private void BtnPfadProfi_Click(object sender, EventArgs e)
    {
        Helper.Info_Zeile(tssInfo, NotifyIcon1, "INFO", "Pfade festlegen", "", false);
        FIMANEinstellungenPfadauswahl fIMANEinstellungenPfadauswahl = new FIMANEinstellungenPfadauswahl();
        fIMANEinstellungenPfadauswahl.ShowDialog();
        TxtPfad.Text = fIMANEinstellungenPfadauswahl.Pfadname;
    }

    /// <summary>
    /// With FIBU menus the advanced layout switches to the year panel after updating its buttons;
    /// otherwise the client is opened immediately for the current year.
    /// </summary>
    private void BtnWeiterAssistent_Click(object sender, EventArgs e)
    {
        if (FIMANParameter.GBoo_Menues_anzeigen_FIBU)
        {
            Jahr_Profi();
            PanProfiMandantJahr.Visible = true;
            PanProfiMandantWaehlen.Visible = false;
        }
        else
        {
            bool LBoo_Neuanlage = false;
            Mandant_laden(LBoo_Neuanlage);
        }
    }

    private void BtnAnlegenProfi_Click(object sender, EventArgs e)
    {
        Mandant_anlegen();
    }

    private void BtnOeffnenProfi_Click(object sender, EventArgs e)
    {
        bool LBoo_Neuanlage = false;
        Mandant_laden(LBoo_Neuanlage);
    }

    private void NudJahrProfi_ValueChanged(object sender, EventArgs e)
    {
        Jahr_Profi();
    }

    /// <summary>
    /// Advanced-layout counterpart of NudJahr_ValueChanged: tests the folder path\name\year built
    /// from TxtPfad, TxtBenutzer and NudJahrProfi and enables either open or create.
    /// </summary>
    private void Jahr_Profi()
    {
        try
        {
            string bvNETPro = TxtBenutzer.Text;
            string bvNETPro2 = TxtPfad.Text;
            // Unlike the beginner check, the year text is trimmed later through Helper.Trim when
            // the folder path is built.
            string bvNETPro3 = Convert.ToString(NudJahrProfi.Value);
            if (!string.Equals(Helper.RightS(bvNETPro2, 1), "\\"))
            {
                bvNETPro2 += "\\";
            }
            if (string.Equals(Helper.RightS(bvNETPro, 1), "\\"))
            {
                bvNETPro = Helper.LeftS(bvNETPro, bvNETPro.Length - 1);
            }
            if (System.IO.Directory.Exists(bvNETPro2 + bvNETPro + "\\" + Helper.Trim(bvNETPro3)))
            {
                BtnOeffnenProfi.Enabled = true;
                BtnAnlegenProfi.Enabled = false;
            }
            else
            {
                BtnOeffnenProfi.Enabled = false;
                BtnAnlegenProfi.Enabled = true;
            }
        }
        catch (Exception ex)
        {
            FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Mandanten_Auswahl:Text5_TextChanged", ex, ex.Message, true, true, false);
        }
    }

    private void LvBenutzer_Click(object sender, EventArgs e)
    {
        BenutzerAnzeige_Einsteiger();
    }

    /// <summary>
    /// Double-click selects the row and goes straight to Weiter, but only if the path check left
    /// Weiter enabled.
    /// </summary>
    private void LvBenutzer_DoubleClick(object sender, EventArgs e)
    {
        BenutzerAnzeige_Einsteiger();
        if (btnWeiter.Enabled)
        {
            BtnWeiter_Click(sender, e);
        }
    }

    private void RbBenutzerAssistent_Click(object sender, EventArgs e)
    {
        Helper.Info_Box("sorry, geht noch nicht", "Baustelle");
    }

    private void RbAendern_Click(object sender, EventArgs e)
    {
        Helper.Info_Box("sorry, geht noch nicht", "Baustelle");
    }

    private void RbLoeschen_Click(object sender, EventArgs e)
    {
        Helper.Info_Box("sorry, geht noch nicht", "Baustelle");
    }

    private void RbDemo_Click(object sender, EventArgs e)
    {
        Helper.Info_Box("sorry, geht noch nicht", "Baustelle");
    }

    private void RbHilfe_Click(object sender, EventArgs e)
    {
        Helper.Info_Box("sorry, geht noch nicht", "Baustelle");
    }

    private void BtnModul_Click(object sender, EventArgs e)
    {
        Helper.Info_Box("sorry, geht noch nicht", "Baustelle");
    }

    protected override void Dispose(bool disposing)
    {
        if (disposing && components != null)
        {
            components.Dispose();
        }
        base.Dispose(disposing);
    }

    /// <summary>
    /// Designer-built layout: PanEinsteiger and ProfilProfi are both docked to fill the form, and
    /// Panel4, Panel6 and Panel8 share one position, so visibility alone decides what is seen; both
    /// year fields accept 1900 to 3000 and start at 1900.
    /// </summary>
    private void InitializeComponent()
    {
        components = new Container();
        ComponentResourceManager resources = new ComponentResourceManager(typeof(FIMANMandantenAuswaehlen));
        PanEinsteiger = new Panel();
        lbFehler = new ListBox();
        btnHilfe = new PictureBox();
        PictureBox2 = new PictureBox();
        Label5 = new Label();
        CbBenutzerAssistentFortgeschrittene = new CheckBox();
        Label24 = new Label();
        Panel4 = new Panel();
        PanDemoKopieren = new Panel();
        LblDemoText = new Label();
        LblDemoTitel = new Label();
        PicDemo = new PictureBox();
        PanFortsetzenMetro = new Panel();
        LblFortsetzenText = new Label();
        LblFortsetzenTitel = new Label();
        PicFortsetzen = new PictureBox();
        PanInfo = new Panel();
        Label16 = new Label();
        PictureBox1 = new PictureBox();
        PanAnlegenMetro = new Panel();
        LblAnlegenText = new Label();
        LblAnlegenTitel = new Label();
        PicAnlegen = new PictureBox();
        Panel6 = new Panel();
        LvBenutzer = new ListView();
        columnHeader1 = new ColumnHeader();
        Panel7 = new Panel();
        lblSQLServerUserPW = new Label();
        lblSQLServerUsername = new Label();
        chkSQLServerintegrierteSicherheit = new CheckBox();
        btnServer = new Button();
        lblDatenbankName = new Label();
        Label28 = new Label();
        lblDatenbankServer = new Label();
        Label26 = new Label();
        lblDatenbankArt = new Label();
        Label10 = new Label();
        lblAnmerkungen = new Label();
        Label17 = new Label();
        lblBenutzername = new Label();
        lblPfad = new Label();
        Label14 = new Label();
        PfadInfo3 = new Label();
        Label12 = new Label();
        btnLoeschen = new Button();
        btnAendern = new Button();
        btnZurueck = new Button();
        btnWeiter = new Button();
        Label13 = new Label();
        Panel8 = new Panel();
        Label20 = new Label();
        Label21 = new Label();
        nudJahr = new NumericUpDown();
        btnOeffnen = new Button();
        btnAnlegen = new Button();
        Label22 = new Label();
        btnHeute = new Button();
        ProfilProfi = new Panel();
        ribbon1 = new Ribbon();
        RtBenutzer = new RibbonTab();
        ribbonPanel1 = new RibbonPanel();
        RbBenutzerAssistent = new RibbonButton();
        RbAendern = new RibbonButton();
        RbLoeschen = new RibbonButton();
        ribbonPanel2 = new RibbonPanel();
        RbDemo = new RibbonButton();
        RbHilfe = new RibbonButton();
        ribbonPanel3 = new RibbonPanel();
        BtnModul = new RibbonButton();
        CheckBox5 = new CheckBox();
        PanProfiMandantWaehlen = new Panel();
        Label1 = new Label();
        LbMandantenProfi = new ListBox();
        PanProfiMandantinfo = new Panel();
        PfadInfo = new Label();
        btnWeiterAssistent = new Button();
        BtnPfadProfi = new Button();
        Text3 = new TextBox();
        TxtPfad = new TextBox();
        TxtBenutzer = new TextBox();
        Label4 = new Label();
        Label3 = new Label();
        Label2 = new Label();
        Panel5 = new Panel();
        Label11 = new Label();
        PanProfiMandantJahr = new Panel();
        PfadInfo2 = new Label();
        Label8 = new Label();
        NudJahrProfi = new NumericUpDown();
        BtnOeffnenProfi = new Button();
        BtnAnlegenProfi = new Button();
        BtnProfiLoeschen = new Button();
        Label9 = new Label();
        List2 = new ListBox();
        Button8 = new Button();
        Label7 = new Label();
        Label6 = new Label();
        ToolTip1 = new ToolTip(components);
        HelpProvider1 = new HelpProvider();
        NotifyIcon1 = new NotifyIcon(components);
        statusStrip1 = new StatusStrip();
        tssInfo = new ToolStripStatusLabel();
        LbBuchungsjahre = new ListBox();
        PanEinsteiger.SuspendLayout();
        ((ISupportInitialize)btnHilfe).BeginInit();
        ((ISupportInitialize)PictureBox2).BeginInit();
        Panel4.SuspendLayout();
        PanDemoKopieren.SuspendLayout();
        ((ISupportInitialize)PicDemo).BeginInit();
        PanFortsetzenMetro.SuspendLayout();
        ((ISupportInitialize)PicFortsetzen).BeginInit();
        PanInfo.SuspendLayout();
        ((ISupportInitialize)PictureBox1).BeginInit();
        PanAnlegenMetro.SuspendLayout();
        ((ISupportInitialize)PicAnlegen).BeginInit();
        Panel6.SuspendLayout();
        Panel7.SuspendLayout();
        Panel8.SuspendLayout();
        ((ISupportInitialize)nudJahr).BeginInit();
        ProfilProfi.SuspendLayout();
        PanProfiMandantWaehlen.SuspendLayout();
        PanProfiMandantinfo.SuspendLayout();
        Panel5.SuspendLayout();
        PanProfiMandantJahr.SuspendLayout();
        ((ISupportInitialize)NudJahrProfi).BeginInit();
        statusStrip1.SuspendLayout();
        SuspendLayout();
        // PanEinsteiger
        PanEinsteiger.BackColor = Color.Transparent;
        PanEinsteiger.Controls.Add(lbFehler);
        PanEinsteiger.Controls.Add(btnHilfe);
        PanEinsteiger.Controls.Add(PictureBox2);
        PanEinsteiger.Controls.Add(Label5);
        PanEinsteiger.Controls.Add(CbBenutzerAssistentFortgeschrittene);
        PanEinsteiger.Controls.Add(Label24);
        PanEinsteiger.Controls.Add(Panel6);
        PanEinsteiger.Controls.Add(Panel8);
        PanEinsteiger.Controls.Add(Panel4);
        PanEinsteiger.Dock = DockStyle.Fill;
        PanEinsteiger.Location = new Point(0, 0);
        PanEinsteiger.Name = "PanEinsteiger";
        PanEinsteiger.Size = new Size(984, 753);
        PanEinsteiger.TabIndex = 51;
        // lbFehler
        lbFehler.FormattingEnabled = true;
        lbFehler.ItemHeight = 20;
        lbFehler.Location = new Point(490, 3);
        lbFehler.Name = "lbFehler";
        lbFehler.Size = new Size(120, 84);
        lbFehler.TabIndex = 51;
        lbFehler.Visible = false;
        // btnHilfe
        btnHilfe.Anchor = AnchorStyles.Top | AnchorStyles.Right;
        btnHilfe.Image = Resources.btnHilfe48;
        btnHilfe.ImeMode = ImeMode.NoControl;
        btnHilfe.Location = new Point(924, 6);
        btnHilfe.Name = "btnHilfe";
        btnHilfe.Size = new Size(48, 48);
        btnHilfe.SizeMode = PictureBoxSizeMode.AutoSize;
        btnHilfe.TabIndex = 92;
        btnHilfe.TabStop = false;
        btnHilfe.Click += BtnHilfe_Click;
        // PictureBox2
        PictureBox2.ImeMode = ImeMode.NoControl;
        PictureBox2.Location = new Point(134, 12);
        PictureBox2.Name = "PictureBox2";
        PictureBox2.Size = new Size(16, 16);
        PictureBox2.SizeMode = PictureBoxSizeMode.AutoSize;
        PictureBox2.TabIndex = 91;
        PictureBox2.TabStop = false;
        // Label5
        Label5.AutoSize = true;
        Label5.Font = new Font("Segoe UI Light", 21.75f);
        Label5.ForeColor = Color.White;
        Label5.ImeMode = ImeMode.NoControl;
        Label5.Location = new Point(5, 47);
        Label5.Name = "Label5";
        Label5.Size = new Size(395, 60);
        Label5.TabIndex = 79;
        Label5.Text = "Benutzer auswählen";
        // CbBenutzerAssistentFortgeschrittene
        CbBenutzerAssistentFortgeschrittene.AutoSize = true;
        CbBenutzerAssistentFortgeschrittene.ForeColor = Color.Gray;
        CbBenutzerAssistentFortgeschrittene.ImeMode = ImeMode.NoControl;
        CbBenutzerAssistentFortgeschrittene.Location = new Point(12, 675);
        CbBenutzerAssistentFortgeschrittene.Name = "CbBenutzerAssistentFortgeschrittene";
        CbBenutzerAssistentFortgeschrittene.Size = new Size(400, 24);
        CbBenutzerAssistentFortgeschrittene.TabIndex = 64;
        CbBenutzerAssistentFortgeschrittene.Text = "Benutzer-Assistent für Fortgeschrittene verwenden ";
        CbBenutzerAssistentFortgeschrittene.UseVisualStyleBackColor = true;
        CbBenutzerAssistentFortgeschrittene.Visible = false;
        CbBenutzerAssistentFortgeschrittene.Click += CbBenutzerAssistentFortgeschrittene_Click;
        // Label24
        Label24.AutoSize = true;
        Label24.Font = new Font("Microsoft Sans Serif", 8.25f);
        Label24.ForeColor = Color.Yellow;
        Label24.ImageAlign = ContentAlignment.MiddleLeft;
        Label24.ImeMode = ImeMode.NoControl;
        Label24.Location = new Point(156, 12);
        Label24.Name = "Label24";
        Label24.Size = new Size(109, 20);
        Label24.TabIndex = 89;
        Label24.Text = "Einstiegshilfe";
        Label24.TextAlign = ContentAlignment.MiddleLeft;
        // Panel4
        Panel4.BackColor = Color.Transparent;
        Panel4.Controls.Add(PanDemoKopieren);
        Panel4.Controls.Add(PanFortsetzenMetro);
        Panel4.Controls.Add(PanInfo);
        Panel4.Controls.Add(PanAnlegenMetro);
        Panel4.Location = new Point(0, 113);
        Panel4.Name = "Panel4";
        Panel4.Size = new Size(969, 531);
        Panel4.TabIndex = 16;
        // PanDemoKopieren
        PanDemoKopieren.BackColor = Color.FromArgb(96, 8, 84);
        PanDemoKopieren.Controls.Add(LblDemoText);
        PanDemoKopieren.Controls.Add(LblDemoTitel);
        PanDemoKopieren.Controls.Add(PicDemo);
        PanDemoKopieren.Location = new Point(562, 346);
        PanDemoKopieren.Name = "PanDemoKopieren";
        HelpProvider1.SetShowHelp(PanDemoKopieren, true);
        PanDemoKopieren.Size = new Size(378, 136);
        PanDemoKopieren.TabIndex = 96;
        PanDemoKopieren.Visible = false;
        PanDemoKopieren.Click += MetoDemoKopieren_Click;
        // LblDemoText
        LblDemoText.Font = new Font("Microsoft Sans Serif", 12f);
        LblDemoText.ForeColor = Color.White;
        LblDemoText.ImageAlign = ContentAlignment.MiddleLeft;
        LblDemoText.ImeMode = ImeMode.NoControl;
        LblDemoText.Location = new Point(62, 63);
        LblDemoText.Name = "LblDemoText";
        HelpProvider1.SetShowHelp(LblDemoText, true);
        LblDemoText.Size = new Size(258, 63);
        LblDemoText.TabIndex = 91;
        LblDemoText.Text = "Daten für eine Demo kopieren";
        LblDemoText.TextAlign = ContentAlignment.MiddleLeft;
        LblDemoText.Click += MetoDemoKopieren_Click;
        // LblDemoTitel
        LblDemoTitel.AutoSize = true;
        LblDemoTitel.Font = new Font("Microsoft Sans Serif", 16f);
        LblDemoTitel.ForeColor = Color.Yellow;
        LblDemoTitel.ImageAlign = ContentAlignment.MiddleLeft;
        LblDemoTitel.ImeMode = ImeMode.NoControl;
        LblDemoTitel.Location = new Point(62, 8);
        LblDemoTitel.Name = "LblDemoTitel";
        HelpProvider1.SetShowHelp(LblDemoTitel, true);
        LblDemoTitel.Size = new Size(233, 37);
        LblDemoTitel.TabIndex = 90;
        LblDemoTitel.Text = "Demo kopieren";
        LblDemoTitel.TextAlign = ContentAlignment.MiddleLeft;
        LblDemoTitel.Click += MetoDemoKopieren_Click;
        // PicDemo
        PicDemo.Image = Resources.Vista_Film;
        PicDemo.ImeMode = ImeMode.NoControl;
        PicDemo.Location = new Point(6, 8);
        PicDemo.Name = "PicDemo";
        HelpProvider1.SetShowHelp(PicDemo, true);
        PicDemo.Size = new Size(60, 104);
        PicDemo.TabIndex = 1;
        PicDemo.TabStop = false;
        PicDemo.Click += MetoDemoKopieren_Click;
        // PanFortsetzenMetro
        PanFortsetzenMetro.BackColor = Color.FromArgb(191, 60, 50);
        PanFortsetzenMetro.Controls.Add(LblFortsetzenText);
        PanFortsetzenMetro.Controls.Add(LblFortsetzenTitel);
        PanFortsetzenMetro.Controls.Add(PicFortsetzen);
        PanFortsetzenMetro.Location = new Point(562, 178);
        PanFortsetzenMetro.Name = "PanFortsetzenMetro";
        HelpProvider1.SetShowHelp(PanFortsetzenMetro, true);
        PanFortsetzenMetro.Size = new Size(378, 136);
        PanFortsetzenMetro.TabIndex = 95;
        PanFortsetzenMetro.Click += BtnFortsetzenMetro_Click;
        // LblFortsetzenText
        LblFortsetzenText.Font = new Font("Microsoft Sans Serif", 12f);
        LblFortsetzenText.ForeColor = Color.White;
        LblFortsetzenText.ImageAlign = ContentAlignment.MiddleLeft;
        LblFortsetzenText.ImeMode = ImeMode.NoControl;
        LblFortsetzenText.Location = new Point(62, 63);
        LblFortsetzenText.Name = "LblFortsetzenText";
        HelpProvider1.SetShowHelp(LblFortsetzenText, true);
        LblFortsetzenText.Size = new Size(313, 63);
        LblFortsetzenText.TabIndex = 91;
        LblFortsetzenText.Text = "Ein bestehender Mandant wird fortgesetzt.";
        LblFortsetzenText.TextAlign = ContentAlignment.MiddleLeft;
        LblFortsetzenText.Click += BtnFortsetzenMetro_Click;
        // LblFortsetzenTitel
        LblFortsetzenTitel.AutoSize = true;
        LblFortsetzenTitel.Font = new Font("Microsoft Sans Serif", 16f);
        LblFortsetzenTitel.ForeColor = Color.Yellow;
        LblFortsetzenTitel.ImageAlign = ContentAlignment.MiddleLeft;
        LblFortsetzenTitel.ImeMode = ImeMode.NoControl;
        LblFortsetzenTitel.Location = new Point(62, 8);
        LblFortsetzenTitel.Name = "LblFortsetzenTitel";
        HelpProvider1.SetShowHelp(LblFortsetzenTitel, true);
        LblFortsetzenTitel.Size = new Size(168, 37);
        LblFortsetzenTitel.TabIndex = 90;
        LblFortsetzenTitel.Text = "Fortsetzen";
        LblFortsetzenTitel.TextAlign = ContentAlignment.MiddleLeft;
        LblFortsetzenTitel.Click += BtnFortsetzenMetro_Click;
        // PicFortsetzen
        PicFortsetzen.Image = Resources.Vista_Oeffnen2;
        PicFortsetzen.ImeMode = ImeMode.NoControl;
        PicFortsetzen.Location = new Point(6, 8);
        PicFortsetzen.Name = "PicFortsetzen";
        HelpProvider1.SetShowHelp(PicFortsetzen, true);
        PicFortsetzen.Size = new Size(52, 59);
        PicFortsetzen.TabIndex = 1;
        PicFortsetzen.TabStop = false;
        PicFortsetzen.Click += BtnFortsetzenMetro_Click;
        // PanInfo
        PanInfo.BackColor = Color.Maroon;
        PanInfo.Controls.Add(Label16);
        PanInfo.Controls.Add(PictureBox1);
        PanInfo.Location = new Point(15, 16);
        PanInfo.Name = "PanInfo";
        HelpProvider1.SetShowHelp(PanInfo, true);
        PanInfo.Size = new Size(511, 466);
        PanInfo.TabIndex = 61;
        // Label16
        Label16.Font = new Font("Microsoft Sans Serif", 14f);
        Label16.ForeColor = Color.White;
        Label16.ImeMode = ImeMode.NoControl;
        Label16.Location = new Point(136, 14);
        Label16.Name = "Label16";
        HelpProvider1.SetShowHelp(Label16, true);
        Label16.Size = new Size(355, 427);
        Label16.TabIndex = 1;
        Label16.Text = "Die Module sind mandantenabhängig aufgebaut. Daher müssen Sie nun einen Mandanten neu anlegen oder einen bereits bestehenden Mandanten auswählen.";
        // PictureBox1
        PictureBox1.ImeMode = ImeMode.NoControl;
        PictureBox1.Location = new Point(27, 18);
        PictureBox1.Name = "PictureBox1";
        HelpProvider1.SetShowHelp(PictureBox1, true);
        PictureBox1.Size = new Size(101, 100);
        PictureBox1.TabIndex = 0;
        PictureBox1.TabStop = false;
        // PanAnlegenMetro
        PanAnlegenMetro.BackColor = Color.FromArgb(131, 154, 66);
        PanAnlegenMetro.Controls.Add(LblAnlegenText);
        PanAnlegenMetro.Controls.Add(LblAnlegenTitel);
        PanAnlegenMetro.Controls.Add(PicAnlegen);
        PanAnlegenMetro.Location = new Point(564, 16);
        PanAnlegenMetro.Name = "PanAnlegenMetro";
        HelpProvider1.SetShowHelp(PanAnlegenMetro, true);
        PanAnlegenMetro.Size = new Size(376, 136);
        PanAnlegenMetro.TabIndex = 94;
        PanAnlegenMetro.Click += BtnAnlegenMetro_Click;
        // LblAnlegenText
        LblAnlegenText.Font = new Font("Microsoft Sans Serif", 12f);
        LblAnlegenText.ForeColor = Color.White;
        LblAnlegenText.ImageAlign = ContentAlignment.MiddleLeft;
        LblAnlegenText.ImeMode = ImeMode.NoControl;
        LblAnlegenText.Location = new Point(62, 63);
        LblAnlegenText.Name = "LblAnlegenText";
        HelpProvider1.SetShowHelp(LblAnlegenText, true);
        LblAnlegenText.Size = new Size(258, 63);
        LblAnlegenText.TabIndex = 91;
        LblAnlegenText.Text = "Ein Mandant wird neu angelegt";
        LblAnlegenText.TextAlign = ContentAlignment.MiddleLeft;
        LblAnlegenText.Click += BtnAnlegenMetro_Click;
        // LblAnlegenTitel
        LblAnlegenTitel.AutoSize = true;
        LblAnlegenTitel.Font = new Font("Microsoft Sans Serif", 16f);
        LblAnlegenTitel.ForeColor = Color.Yellow;
        LblAnlegenTitel.ImageAlign = ContentAlignment.MiddleLeft;
        LblAnlegenTitel.ImeMode = ImeMode.NoControl;
        LblAnlegenTitel.Location = new Point(62, 8);
        LblAnlegenTitel.Name = "LblAnlegenTitel";
        HelpProvider1.SetShowHelp(LblAnlegenTitel, true);
        LblAnlegenTitel.Size = new Size(134, 37);
        LblAnlegenTitel.TabIndex = 90;
        LblAnlegenTitel.Text = "Anlegen";
        LblAnlegenTitel.TextAlign = ContentAlignment.MiddleLeft;
        LblAnlegenTitel.Click += BtnAnlegenMetro_Click;
        // PicAnlegen
        PicAnlegen.Image = Resources.Vista_Anlegen2;
        PicAnlegen.ImeMode = ImeMode.NoControl;
        PicAnlegen.Location = new Point(6, 8);
        PicAnlegen.Name = "PicAnlegen";
        HelpProvider1.SetShowHelp(PicAnlegen, true);
        PicAnlegen.Size = new Size(52, 60);
        PicAnlegen.TabIndex = 1;
        PicAnlegen.TabStop = false;
        PicAnlegen.Click += BtnAnlegenMetro_Click;
        // Panel6
        Panel6.BackColor = Color.Transparent;
        Panel6.Controls.Add(LvBenutzer);
        Panel6.Controls.Add(Panel7);
        Panel6.Controls.Add(btnLoeschen);
        Panel6.Controls.Add(btnAendern);
        Panel6.Controls.Add(btnZurueck);
        Panel6.Controls.Add(btnWeiter);
        Panel6.Controls.Add(Label13);
        Panel6.Location = new Point(0, 113);
        Panel6.Name = "Panel6";
        Panel6.Size = new Size(972, 534);
        Panel6.TabIndex = 48;
        Panel6.Visible = false;
        // LvBenutzer
        LvBenutzer.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left;
        LvBenutzer.BackColor = Color.Black;
        LvBenutzer.Columns.AddRange(new ColumnHeader[] { columnHeader1 });
        LvBenutzer.ForeColor = Color.White;
        LvBenutzer.HideSelection = false;
        LvBenutzer.Location = new Point(3, 6);
        LvBenutzer.Name = "LvBenutzer";
        LvBenutzer.Size = new Size(290, 433);
        LvBenutzer.TabIndex = 92;
        LvBenutzer.UseCompatibleStateImageBehavior = false;
        LvBenutzer.View = View.Details;
        LvBenutzer.Click += LvBenutzer_Click;
        LvBenutzer.DoubleClick += LvBenutzer_DoubleClick;
        // columnHeader1
        columnHeader1.Text = "Mandanten";
        columnHeader1.Width = 248;
        // Panel7
        Panel7.Controls.Add(lblSQLServerUserPW);
        Panel7.Controls.Add(lblSQLServerUsername);
        Panel7.Controls.Add(chkSQLServerintegrierteSicherheit);
        Panel7.Controls.Add(btnServer);
        Panel7.Controls.Add(lblDatenbankName);
        Panel7.Controls.Add(Label28);
        Panel7.Controls.Add(lblDatenbankServer);
        Panel7.Controls.Add(Label26);
        Panel7.Controls.Add(lblDatenbankArt);
        Panel7.Controls.Add(Label10);
        Panel7.Controls.Add(lblAnmerkungen);
        Panel7.Controls.Add(Label17);
        Panel7.Controls.Add(lblBenutzername);
        Panel7.Controls.Add(lblPfad);
        Panel7.Controls.Add(Label14);
        Panel7.Controls.Add(PfadInfo3);
        Panel7.Controls.Add(Label12);
        Panel7.Location = new Point(308, 16);
        Panel7.Name = "Panel7";
        Panel7.Size = new Size(656, 427);
        Panel7.TabIndex = 50;
        Panel7.Visible = false;
        // lblSQLServerUserPW
        lblSQLServerUserPW.AutoSize = true;
        lblSQLServerUserPW.ImeMode = ImeMode.NoControl;
        lblSQLServerUserPW.Location = new Point(365, 349);
        lblSQLServerUserPW.Name = "lblSQLServerUserPW";
        lblSQLServerUserPW.Size = new Size(146, 20);
        lblSQLServerUserPW.TabIndex = 87;
        lblSQLServerUserPW.Text = "SQLServerUserPW";
        lblSQLServerUserPW.Visible = false;
        // lblSQLServerUsername
        lblSQLServerUsername.AutoSize = true;
        lblSQLServerUsername.ImeMode = ImeMode.NoControl;
        lblSQLServerUsername.Location = new Point(363, 321);
        lblSQLServerUsername.Name = "lblSQLServerUsername";
        lblSQLServerUsername.Size = new Size(176, 20);
        lblSQLServerUsername.TabIndex = 86;
        lblSQLServerUsername.Text = "lblSQLServerUsername";
        lblSQLServerUsername.Visible = false;
        // chkSQLServerintegrierteSicherheit
        chkSQLServerintegrierteSicherheit.AutoSize = true;
        chkSQLServerintegrierteSicherheit.ImeMode = ImeMode.NoControl;
        chkSQLServerintegrierteSicherheit.Location = new Point(337, 291);
        chkSQLServerintegrierteSicherheit.Name = "chkSQLServerintegrierteSicherheit";
        chkSQLServerintegrierteSicherheit.Size = new Size(280, 24);
        chkSQLServerintegrierteSicherheit.TabIndex = 85;
        chkSQLServerintegrierteSicherheit.Text = "chkSQLServerintegrierteSicherheit";
        chkSQLServerintegrierteSicherheit.UseVisualStyleBackColor = true;
        chkSQLServerintegrierteSicherheit.Visible = false;
        // btnServer
        btnServer.Anchor = AnchorStyles.Top | AnchorStyles.Right;
        btnServer.BackColor = Color.Transparent;
        btnServer.ImeMode = ImeMode.NoControl;
        btnServer.Location = new Point(606, 165);
        btnServer.Name = "btnServer";
        btnServer.Size = new Size(42, 38);
        btnServer.TabIndex = 84;
        btnServer.Text = "...";
        btnServer.UseVisualStyleBackColor = false;
        btnServer.Click += BtnServer_Click;
        // lblDatenbankName
        lblDatenbankName.AutoSize = true;
        lblDatenbankName.Font = new Font("Microsoft Sans Serif", 8.25f, FontStyle.Bold);
        lblDatenbankName.ForeColor = Color.Khaki;
        lblDatenbankName.ImeMode = ImeMode.NoControl;
        lblDatenbankName.Location = new Point(180, 244);
        lblDatenbankName.Name = "lblDatenbankName";
        lblDatenbankName.Size = new Size(108, 20);
        lblDatenbankName.TabIndex = 76;
        lblDatenbankName.Text = "Datenbank1";
        // Label28
        Label28.AutoSize = true;
        Label28.ForeColor = Color.White;
        Label28.ImeMode = ImeMode.NoControl;
        Label28.Location = new Point(8, 244);
        Label28.Name = "Label28";
        Label28.Size = new Size(135, 20);
        Label28.TabIndex = 75;
        Label28.Text = "Datenbank-Name";
        // lblDatenbankServer
        lblDatenbankServer.AutoSize = true;
        lblDatenbankServer.Font = new Font("Microsoft Sans Serif", 8.25f, FontStyle.Bold);
        lblDatenbankServer.ForeColor = Color.Khaki;
        lblDatenbankServer.ImeMode = ImeMode.NoControl;
        lblDatenbankServer.Location = new Point(177, 203);
        lblDatenbankServer.Name = "lblDatenbankServer";
        lblDatenbankServer.Size = new Size(74, 20);
        lblDatenbankServer.TabIndex = 74;
        lblDatenbankServer.Text = "Server1";
        // Label26
        Label26.AutoSize = true;
        Label26.ForeColor = Color.White;
        Label26.ImeMode = ImeMode.NoControl;
        Label26.Location = new Point(8, 203);
        Label26.Name = "Label26";
        Label26.Size = new Size(55, 20);
        Label26.TabIndex = 73;
        Label26.Text = "Server";
        // lblDatenbankArt
        lblDatenbankArt.AutoSize = true;
        lblDatenbankArt.Font = new Font("Microsoft Sans Serif", 8.25f, FontStyle.Bold);
        lblDatenbankArt.ForeColor = Color.Khaki;
        lblDatenbankArt.ImeMode = ImeMode.NoControl;
        lblDatenbankArt.Location = new Point(177, 172);
        lblDatenbankArt.Name = "lblDatenbankArt";
        lblDatenbankArt.Size = new Size(108, 20);
        lblDatenbankArt.TabIndex = 72;
        lblDatenbankArt.Text = "SQL-Server";
        // Label10
        Label10.AutoSize = true;
        Label10.ForeColor = Color.White;
        Label10.ImeMode = ImeMode.NoControl;
        Label10.Location = new Point(8, 172);
        Label10.Name = "Label10";
        Label10.Size = new Size(88, 20);
        Label10.TabIndex = 71;
        Label10.Text = "Datenbank";
        // lblAnmerkungen
        lblAnmerkungen.AutoSize = true;
        lblAnmerkungen.Font = new Font("Microsoft Sans Serif", 8.25f, FontStyle.Bold);
        lblAnmerkungen.ForeColor = Color.Khaki;
        lblAnmerkungen.ImeMode = ImeMode.NoControl;
        lblAnmerkungen.Location = new Point(178, 139);
        lblAnmerkungen.Name = "lblAnmerkungen";
        lblAnmerkungen.Size = new Size(141, 20);
        lblAnmerkungen.TabIndex = 70;
        lblAnmerkungen.Text = "Demo-Benutzer";
        // Label17
        Label17.AutoSize = true;
        Label17.ForeColor = Color.White;
        Label17.ImeMode = ImeMode.NoControl;
        Label17.Location = new Point(8, 138);
        Label17.Name = "Label17";
        Label17.Size = new Size(109, 20);
        Label17.TabIndex = 69;
        Label17.Text = "Anmerkungen";
        // lblBenutzername
        lblBenutzername.AutoSize = true;
        lblBenutzername.Font = new Font("Microsoft Sans Serif", 21.75f, FontStyle.Bold);
        lblBenutzername.ForeColor = Color.Khaki;
        lblBenutzername.ImeMode = ImeMode.NoControl;
        lblBenutzername.Location = new Point(6, 31);
        lblBenutzername.Name = "lblBenutzername";
        lblBenutzername.Size = new Size(143, 52);
        lblBenutzername.TabIndex = 68;
        lblBenutzername.Text = "Demo";
        // lblPfad
        lblPfad.AutoSize = true;
        lblPfad.Font = new Font("Microsoft Sans Serif", 8.25f, FontStyle.Bold);
        lblPfad.ForeColor = Color.Khaki;
        lblPfad.ImeMode = ImeMode.NoControl;
        lblPfad.Location = new Point(178, 104);
        lblPfad.Name = "lblPfad";
        lblPfad.Size = new Size(31, 20);
        lblPfad.TabIndex = 67;
        lblPfad.Text = "c:\\";
        // Label14
        Label14.AutoSize = true;
        Label14.ForeColor = Color.White;
        Label14.ImeMode = ImeMode.NoControl;
        Label14.Location = new Point(9, 104);
        Label14.Name = "Label14";
        Label14.Size = new Size(42, 20);
        Label14.TabIndex = 66;
        Label14.Text = "Pfad";
        // PfadInfo3
        PfadInfo3.BackColor = Color.FromArgb(0, 0, 192);
        PfadInfo3.ForeColor = Color.Yellow;
        PfadInfo3.ImageAlign = ContentAlignment.BottomRight;
        PfadInfo3.ImeMode = ImeMode.NoControl;
        PfadInfo3.Location = new Point(3, 291);
        PfadInfo3.Name = "PfadInfo3";
        PfadInfo3.Size = new Size(312, 48);
        PfadInfo3.TabIndex = 65;
        PfadInfo3.Text = "Die Pfadangabe muß entweder c:\\ oder \\\\server\\freigabe entsprechen";
        PfadInfo3.Visible = false;
        // Label12
        Label12.AutoSize = true;
        Label12.ForeColor = Color.White;
        Label12.ImeMode = ImeMode.NoControl;
        Label12.Location = new Point(9, 8);
        Label12.Name = "Label12";
        Label12.Size = new Size(74, 20);
        Label12.TabIndex = 0;
        Label12.Text = "Benutzer";
        // btnLoeschen
        btnLoeschen.BackColor = Color.Transparent;
        btnLoeschen.Enabled = false;
        btnLoeschen.Image = Resources.btnLoeschen48;
        btnLoeschen.ImageAlign = ContentAlignment.MiddleLeft;
        btnLoeschen.ImeMode = ImeMode.NoControl;
        btnLoeschen.Location = new Point(150, 449);
        btnLoeschen.Name = "btnLoeschen";
        btnLoeschen.Size = new Size(143, 78);
        btnLoeschen.TabIndex = 77;
        btnLoeschen.Text = "löschen";
        btnLoeschen.TextAlign = ContentAlignment.MiddleRight;
        btnLoeschen.UseVisualStyleBackColor = false;
        btnLoeschen.Click += BtnLoeschen_Click;
        // btnAendern
        btnAendern.BackColor = Color.Transparent;
        btnAendern.Enabled = false;
        btnAendern.Image = Resources.btnAendern48;
        btnAendern.ImageAlign = ContentAlignment.MiddleLeft;
        btnAendern.ImeMode = ImeMode.NoControl;
        btnAendern.Location = new Point(3, 449);
        btnAendern.Name = "btnAendern";
        btnAendern.Size = new Size(143, 78);
        btnAendern.TabIndex = 51;
        btnAendern.Text = " ändern";
        btnAendern.TextAlign = ContentAlignment.MiddleRight;
        btnAendern.UseVisualStyleBackColor = false;
        btnAendern.Click += BtnAendern_Click;
        // btnZurueck
        btnZurueck.BackColor = Color.Transparent;
        btnZurueck.Image = Resources.Vista_links;
        btnZurueck.ImageAlign = ContentAlignment.MiddleLeft;
        btnZurueck.ImeMode = ImeMode.NoControl;
        btnZurueck.Location = new Point(663, 449);
        btnZurueck.Name = "btnZurueck";
        btnZurueck.Size = new Size(143, 78);
        btnZurueck.TabIndex = 49;
        btnZurueck.Text = "Zurück";
        btnZurueck.TextAlign = ContentAlignment.MiddleRight;
        btnZurueck.UseVisualStyleBackColor = false;
        btnZurueck.Visible = false;
        btnZurueck.Click += BtnZurueck_Click;
        // btnWeiter
        btnWeiter.BackColor = Color.Transparent;
        btnWeiter.Enabled = false;
        btnWeiter.Image = Resources.Vista_rechts;
        btnWeiter.ImageAlign = ContentAlignment.MiddleLeft;
        btnWeiter.ImeMode = ImeMode.NoControl;
        btnWeiter.Location = new Point(821, 449);
        btnWeiter.Name = "btnWeiter";
        btnWeiter.Size = new Size(143, 78);
        btnWeiter.TabIndex = 48;
        btnWeiter.Text = "Weiter";
        btnWeiter.TextAlign = ContentAlignment.MiddleRight;
        btnWeiter.UseVisualStyleBackColor = false;
        btnWeiter.Click += BtnWeiter_Click;
        // Label13
        Label13.ImeMode = ImeMode.NoControl;
        Label13.Location = new Point(304, 128);
        Label13.Name = "Label13";
        Label13.Size = new Size(216, 48);
        Label13.TabIndex = 76;
        Label13.Text = "Bitte wählen Sie links einen Benutzer aus und klicken Sie anschließend auf WEITER.";
        // Panel8
        Panel8.BackColor = Color.Transparent;
        Panel8.Controls.Add(LbBuchungsjahre);
        Panel8.Controls.Add(Label20);
        Panel8.Controls.Add(Label21);
        Panel8.Controls.Add(nudJahr);
        Panel8.Controls.Add(btnOeffnen);
        Panel8.Controls.Add(btnAnlegen);
        Panel8.Controls.Add(Label22);
        Panel8.Controls.Add(btnHeute);
        Panel8.Location = new Point(0, 113);
        Panel8.Name = "Panel8";
        Panel8.Size = new Size(972, 534);
        Panel8.TabIndex = 65;
        Panel8.Visible = false;
        // Label20
        Label20.BackColor = Color.FromArgb(0, 0, 192);
        Label20.ForeColor = Color.Yellow;
        Label20.ImageAlign = ContentAlignment.BottomRight;
        Label20.ImeMode = ImeMode.NoControl;
        Label20.Location = new Point(457, 239);
        Label20.Name = "Label20";
        Label20.Size = new Size(312, 48);
        Label20.TabIndex = 75;
        Label20.Text = "Die Pfadangabe muß entweder c:\\ oder \\\\server\\freigabe entsprechen";
        Label20.Visible = false;
        // Label21
        Label21.ForeColor = Color.Khaki;
        Label21.ImeMode = ImeMode.NoControl;
        Label21.Location = new Point(457, 101);
        Label21.Name = "Label21";
        Label21.Size = new Size(312, 80);
        Label21.TabIndex = 73;
        Label21.Text = "Bitte wählen Sie nun ein bestehendes Buchungsjahr aus oder geben ein neues Buchungsjahr an, indem Sie dies manuell eintragen oder mit den Pfeiltasten aussuchen.";
        // nudJahr
        nudJahr.BackColor = Color.FromArgb(31, 36, 42);
        nudJahr.Font = new Font("Microsoft Sans Serif", 21.75f);
        nudJahr.ForeColor = Color.Yellow;
        nudJahr.Location = new Point(12, 32);
        nudJahr.Maximum = new decimal(new int[] { 3000, 0, 0, 0 });
        nudJahr.Minimum = new decimal(new int[] { 1900, 0, 0, 0 });
        nudJahr.Name = "nudJahr";
        nudJahr.Size = new Size(142, 57);
        nudJahr.TabIndex = 72;
        nudJahr.Value = new decimal(new int[] { 1900, 0, 0, 0 });
        nudJahr.ValueChanged += NudJahr_ValueChanged;
        // btnOeffnen
        btnOeffnen.BackColor = Color.Transparent;
        btnOeffnen.Enabled = false;
        btnOeffnen.Image = Resources.Vista_Oeffnen2;
        btnOeffnen.ImageAlign = ContentAlignment.MiddleLeft;
        btnOeffnen.ImeMode = ImeMode.NoControl;
        btnOeffnen.Location = new Point(812, 449);
        btnOeffnen.Name = "btnOeffnen";
        btnOeffnen.Size = new Size(152, 78);
        btnOeffnen.TabIndex = 71;
        btnOeffnen.Text = "öffnen";
        btnOeffnen.TextAlign = ContentAlignment.MiddleRight;
        btnOeffnen.UseVisualStyleBackColor = false;
        btnOeffnen.Click += BtnOeffnen_Click;
        // btnAnlegen
        btnAnlegen.BackColor = Color.Transparent;
        btnAnlegen.Enabled = false;
        btnAnlegen.Image = Resources.btnSpeichern48;
        btnAnlegen.ImageAlign = ContentAlignment.MiddleLeft;
        btnAnlegen.ImeMode = ImeMode.NoControl;
        btnAnlegen.Location = new Point(645, 449);
        btnAnlegen.Name = "btnAnlegen";
        btnAnlegen.Size = new Size(161, 78);
        btnAnlegen.TabIndex = 70;
        btnAnlegen.Text = "anlegen";
        btnAnlegen.TextAlign = ContentAlignment.MiddleRight;
        btnAnlegen.UseVisualStyleBackColor = false;
        btnAnlegen.Click += BtnAnlegen_Click;
        // Label22
        Label22.AutoSize = true;
        Label22.Font = new Font("Microsoft Sans Serif", 8.25f);
        Label22.ForeColor = Color.Khaki;
        Label22.ImeMode = ImeMode.NoControl;
        Label22.Location = new Point(8, 8);
        Label22.Name = "Label22";
        Label22.Size = new Size(125, 24);
        Label22.TabIndex = 68;
        Label22.Text = "Benutzer-Name";
        Label22.UseCompatibleTextRendering = true;
        // btnHeute
        btnHeute.BackColor = Color.Transparent;
        btnHeute.ImeMode = ImeMode.NoControl;
        btnHeute.Location = new Point(160, 32);
        btnHeute.Name = "btnHeute";
        btnHeute.Size = new Size(90, 58);
        btnHeute.TabIndex = 66;
        btnHeute.Text = "heute";
        btnHeute.UseVisualStyleBackColor = false;
        btnHeute.Click += BtnHeute_Click;
        // ProfilProfi
        ProfilProfi.BackColor = Color.Transparent;
        ProfilProfi.Controls.Add(ribbon1);
        ProfilProfi.Controls.Add(CheckBox5);
        ProfilProfi.Controls.Add(PanProfiMandantWaehlen);
        ProfilProfi.Controls.Add(PanProfiMandantJahr);
        ProfilProfi.Dock = DockStyle.Fill;
        ProfilProfi.ForeColor = Color.White;
        ProfilProfi.Location = new Point(0, 0);
        ProfilProfi.Name = "ProfilProfi";
        ProfilProfi.Size = new Size(984, 753);
        ProfilProfi.TabIndex = 52;
        // ribbon1
        ribbon1.Font = new Font("Segoe UI", 9f);
        ribbon1.Location = new Point(0, 0);
        ribbon1.Minimized = false;
        ribbon1.Name = "ribbon1";
        ribbon1.OrbDropDown.BorderRoundness = 8;
        ribbon1.OrbDropDown.Location = new Point(0, 0);
        ribbon1.OrbDropDown.Name = "";
        ribbon1.OrbDropDown.Size = new Size(527, 116);
        ribbon1.OrbDropDown.TabIndex = 0;
        ribbon1.OrbImage = null;
        ribbon1.OrbStyle = RibbonOrbStyle.Office_2010;
        ribbon1.OrbText = "Programm";
        ribbon1.OrbVisible = false;
        ribbon1.RibbonTabFont = new Font("Trebuchet MS", 9f);
        ribbon1.Size = new Size(984, 200);
        ribbon1.TabIndex = 15;
        ribbon1.Tabs.Add(RtBenutzer);
        ribbon1.TabsMargin = new Padding(12, 26, 20, 0);
        ribbon1.Text = "ribbon1";
        ribbon1.ThemeColor = RibbonTheme.Green;
        // RtBenutzer
        RtBenutzer.Panels.Add(ribbonPanel1);
        RtBenutzer.Panels.Add(ribbonPanel2);
        RtBenutzer.Panels.Add(ribbonPanel3);
        RtBenutzer.Text = "Benutzer auswählen";
        // ribbonPanel1
        ribbonPanel1.Items.Add(RbBenutzerAssistent);
        ribbonPanel1.Items.Add(RbAendern);
        ribbonPanel1.Items.Add(RbLoeschen);
        ribbonPanel1.Text = "Benutzer";
        // RbBenutzerAssistent
        RbBenutzerAssistent.Image = Resources.btnAssistent48;
        RbBenutzerAssistent.SmallImage = (Image)resources.GetObject("RbBenutzerAssistent.SmallImage");
        RbBenutzerAssistent.Text = "Benutzer-Assistent";
        RbBenutzerAssistent.Click += RbBenutzerAssistent_Click;
        // RbAendern
        RbAendern.Image = Resources.btnAendern48;
        RbAendern.SmallImage = (Image)resources.GetObject("RbAendern.SmallImage");
        RbAendern.Text = "ändern";
        RbAendern.Click += RbAendern_Click;
        // RbLoeschen
        RbLoeschen.Image = Resources.btnLoeschen48;
        RbLoeschen.SmallImage = (Image)resources.GetObject("RbLoeschen.SmallImage");
        RbLoeschen.Text = "löschen";
        RbLoeschen.Click += RbLoeschen_Click;
        // ribbonPanel2
        ribbonPanel2.Items.Add(RbDemo);
        ribbonPanel2.Items.Add(RbHilfe);
        ribbonPanel2.Text = "siehe auch";
        // RbDemo
        RbDemo.Image = Resources.btnDVDBox;
        RbDemo.SmallImage = (Image)resources.GetObject("RbDemo.SmallImage");
        RbDemo.Text = "Devo von CD kopieren";
        RbDemo.Click += RbDemo_Click;
        // RbHilfe
        RbHilfe.Image = Resources.btnHilfe48;
        RbHilfe.SmallImage = (Image)resources.GetObject("RbHilfe.SmallImage");
        RbHilfe.Text = "Hilfe";
        RbHilfe.Click += RbHilfe_Click;
        // ribbonPanel3
        ribbonPanel3.Items.Add(BtnModul);
        ribbonPanel3.Text = "weitere Funktionen";
        // BtnModul
        BtnModul.Image = Resources.btnZurueck48;
        BtnModul.SmallImage = (Image)resources.GetObject("BtnModul.SmallImage");
        BtnModul.Text = "keinen Mandanten laden";
        BtnModul.Click += BtnModul_Click;
        // CheckBox5
        CheckBox5.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
        CheckBox5.AutoSize = true;
        CheckBox5.ImeMode = ImeMode.NoControl;
        CheckBox5.Location = new Point(631, 726);
        CheckBox5.Name = "CheckBox5";
        CheckBox5.Size = new Size(347, 24);
        CheckBox5.TabIndex = 54;
        CheckBox5.Text = "Benutzer-Assistent für Beginner verwenden ";
        CheckBox5.UseVisualStyleBackColor = true;
        // PanProfiMandantWaehlen
        PanProfiMandantWaehlen.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
        PanProfiMandantWaehlen.BackColor = Color.Transparent;
        PanProfiMandantWaehlen.Controls.Add(Label1);
        PanProfiMandantWaehlen.Controls.Add(LbMandantenProfi);
        PanProfiMandantWaehlen.Controls.Add(PanProfiMandantinfo);
        PanProfiMandantWaehlen.Controls.Add(Panel5);
        PanProfiMandantWaehlen.Location = new Point(3, 203);
        PanProfiMandantWaehlen.Name = "PanProfiMandantWaehlen";
        PanProfiMandantWaehlen.Size = new Size(978, 477);
        PanProfiMandantWaehlen.TabIndex = 9;
        // Label1
        Label1.AutoSize = true;
        Label1.Font = new Font("Arial", 12f);
        Label1.ForeColor = Color.FromArgb(192, 0, 192);
        Label1.ImeMode = ImeMode.NoControl;
        Label1.Location = new Point(12, 3);
        Label1.Name = "Label1";
        Label1.Size = new Size(289, 33);
        Label1.TabIndex = 9;
        Label1.Text = "Bitte Benutzer auswählen";
        Label1.UseCompatibleTextRendering = true;
        // LbMandantenProfi
        LbMandantenProfi.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left;
        LbMandantenProfi.Font = new Font("Times New Roman", 21.75f);
        LbMandantenProfi.FormattingEnabled = true;
        LbMandantenProfi.ItemHeight = 51;
        LbMandantenProfi.Location = new Point(12, 37);
        LbMandantenProfi.Name = "LbMandantenProfi";
        LbMandantenProfi.Size = new Size(310, 412);
        LbMandantenProfi.TabIndex = 13;
        // PanProfiMandantinfo
        PanProfiMandantinfo.Anchor = AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right;
        PanProfiMandantinfo.BackColor = Color.Transparent;
        PanProfiMandantinfo.Controls.Add(PfadInfo);
        PanProfiMandantinfo.Controls.Add(btnWeiterAssistent);
        PanProfiMandantinfo.Controls.Add(BtnPfadProfi);
        PanProfiMandantinfo.Controls.Add(Text3);
        PanProfiMandantinfo.Controls.Add(TxtPfad);
        PanProfiMandantinfo.Controls.Add(TxtBenutzer);
        PanProfiMandantinfo.Controls.Add(Label4);
        PanProfiMandantinfo.Controls.Add(Label3);
        PanProfiMandantinfo.Controls.Add(Label2);
        PanProfiMandantinfo.Location = new Point(328, 38);
        PanProfiMandantinfo.Name = "PanProfiMandantinfo";
        PanProfiMandantinfo.Size = new Size(635, 422);
        PanProfiMandantinfo.TabIndex = 11;
        PanProfiMandantinfo.Visible = false;
        // PfadInfo
        PfadInfo.BackColor = Color.FromArgb(0, 0, 192);
        PfadInfo.ForeColor = Color.Yellow;
        PfadInfo.ImageAlign = ContentAlignment.MiddleRight;
        PfadInfo.ImeMode = ImeMode.NoControl;
        PfadInfo.Location = new Point(4, 273);
        PfadInfo.Name = "PfadInfo";
        PfadInfo.Size = new Size(280, 48);
        PfadInfo.TabIndex = 63;
        PfadInfo.Text = "Die Pfadangabe muß entweder c:\\ oder \\\\server\\freigabe entsprechen";
        PfadInfo.Visible = false;
        // btnWeiterAssistent
        btnWeiterAssistent.BackColor = Color.Transparent;
        btnWeiterAssistent.Enabled = false;
        btnWeiterAssistent.ImeMode = ImeMode.NoControl;
        btnWeiterAssistent.Location = new Point(182, 334);
        btnWeiterAssistent.Name = "btnWeiterAssistent";
        btnWeiterAssistent.Size = new Size(143, 78);
        btnWeiterAssistent.TabIndex = 9;
        btnWeiterAssistent.UseVisualStyleBackColor = false;
        btnWeiterAssistent.Click += BtnWeiterAssistent_Click;
        // BtnPfadProfi
        BtnPfadProfi.BackColor = Color.Transparent;
        BtnPfadProfi.Font = new Font("Microsoft Sans Serif", 12f);
        BtnPfadProfi.ImeMode = ImeMode.NoControl;
        BtnPfadProfi.Location = new Point(292, 112);
        BtnPfadProfi.Name = "BtnPfadProfi";
        BtnPfadProfi.Size = new Size(33, 35);
        BtnPfadProfi.TabIndex = 6;
        BtnPfadProfi.Text = "P";
        BtnPfadProfi.UseVisualStyleBackColor = false;
        BtnPfadProfi.Click += BtnPfadProfi_Click;
        // Text3
        Text3.BorderStyle = BorderStyle.FixedSingle;
        Text3.Font = new Font("Microsoft Sans Serif", 12f);
        Text3.Location = new Point(8, 190);
        Text3.Name = "Text3";
        Text3.Size = new Size(280, 35);
        Text3.TabIndex = 5;
        // TxtPfad
        TxtPfad.BorderStyle = BorderStyle.FixedSingle;
        TxtPfad.Font = new Font("Microsoft Sans Serif", 12f);
        TxtPfad.Location = new Point(7, 112);
        TxtPfad.Name = "TxtPfad";
        TxtPfad.Size = new Size(280, 35);
        TxtPfad.TabIndex = 4;
        // TxtBenutzer
        TxtBenutzer.BorderStyle = BorderStyle.FixedSingle;
        TxtBenutzer.Font = new Font("Microsoft Sans Serif", 12f);
        TxtBenutzer.Location = new Point(8, 45);
        TxtBenutzer.Name = "TxtBenutzer";
        TxtBenutzer.Size = new Size(280, 35);
        TxtBenutzer.TabIndex = 3;
        // Label4
        Label4.AutoSize = true;
        Label4.ImeMode = ImeMode.NoControl;
        Label4.Location = new Point(4, 148);
        Label4.Name = "Label4";
        Label4.Size = new Size(108, 24);
        Label4.TabIndex = 2;
        Label4.Text = "Anmerkungen";
        Label4.UseCompatibleTextRendering = true;
        // Label3
        Label3.AutoSize = true;
        Label3.ImeMode = ImeMode.NoControl;
        Label3.Location = new Point(5, 80);
        Label3.Name = "Label3";
        Label3.Size = new Size(40, 24);
        Label3.TabIndex = 1;
        Label3.Text = "Pfad";
        Label3.UseCompatibleTextRendering = true;
        // Label2
        Label2.AutoSize = true;
        Label2.ImeMode = ImeMode.NoControl;
        Label2.Location = new Point(3, 9);
        Label2.Name = "Label2";
        Label2.Size = new Size(72, 24);
        Label2.TabIndex = 0;
        Label2.Text = "Benutzer";
        Label2.UseCompatibleTextRendering = true;
        // Panel5
        Panel5.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
        Panel5.BackColor = Color.Transparent;
        Panel5.Controls.Add(Label11);
        Panel5.Location = new Point(328, 37);
        Panel5.Name = "Panel5";
        Panel5.Size = new Size(644, 429);
        Panel5.TabIndex = 14;
        // Label11
        Label11.Font = new Font("Microsoft Sans Serif", 8.25f, FontStyle.Bold);
        Label11.ImeMode = ImeMode.NoControl;
        Label11.Location = new Point(66, 47);
        Label11.Name = "Label11";
        Label11.Size = new Size(208, 71);
        Label11.TabIndex = 0;
        Label11.Text = "Wenn noch kein Benutzer existiert, müssen Sie diesen per Assistenten links erstellen. Ansonsten wählen Sie einen bestehenden Benutzer aus.";
        Label11.UseCompatibleTextRendering = true;
        // PanProfiMandantJahr
        PanProfiMandantJahr.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left | AnchorStyles.Right;
        PanProfiMandantJahr.BackColor = Color.Transparent;
        PanProfiMandantJahr.Controls.Add(PfadInfo2);
        PanProfiMandantJahr.Controls.Add(Label8);
        PanProfiMandantJahr.Controls.Add(NudJahrProfi);
        PanProfiMandantJahr.Controls.Add(BtnOeffnenProfi);
        PanProfiMandantJahr.Controls.Add(BtnAnlegenProfi);
        PanProfiMandantJahr.Controls.Add(BtnProfiLoeschen);
        PanProfiMandantJahr.Controls.Add(Label9);
        PanProfiMandantJahr.Controls.Add(List2);
        PanProfiMandantJahr.Controls.Add(Button8);
        PanProfiMandantJahr.Controls.Add(Label7);
        PanProfiMandantJahr.Controls.Add(Label6);
        PanProfiMandantJahr.Location = new Point(3, 203);
        PanProfiMandantJahr.Name = "PanProfiMandantJahr";
        PanProfiMandantJahr.Size = new Size(981, 521);
        PanProfiMandantJahr.TabIndex = 12;
        PanProfiMandantJahr.Visible = false;
        // PfadInfo2
        PfadInfo2.BackColor = Color.FromArgb(0, 0, 192);
        PfadInfo2.ForeColor = Color.Yellow;
        PfadInfo2.ImageAlign = ContentAlignment.BottomRight;
        PfadInfo2.ImeMode = ImeMode.NoControl;
        PfadInfo2.Location = new Point(63, 518);
        PfadInfo2.Name = "PfadInfo2";
        PfadInfo2.Size = new Size(661, 34);
        PfadInfo2.TabIndex = 64;
        PfadInfo2.Text = "Die Pfadangabe muß entweder c:\\ oder \\\\server\\freigabe entsprechen";
        PfadInfo2.Visible = false;
        // Label8
        Label8.Font = new Font("Arial", 12f);
        Label8.ImeMode = ImeMode.NoControl;
        Label8.Location = new Point(28, 209);
        Label8.Name = "Label8";
        Label8.Size = new Size(212, 184);
        Label8.TabIndex = 15;
        Label8.Text = "Bitte wählen Sie nun ein bestehendes Buchungsjahr aus oder geben ein neues Buchungsjahr an, indem Sie dies manuell eintragen oder mit den Pfeiltasten aussuchen.";
        // NudJahrProfi
        NudJahrProfi.Font = new Font("Microsoft Sans Serif", 21.75f);
        NudJahrProfi.Location = new Point(265, 102);
        NudJahrProfi.Maximum = new decimal(new int[] { 3000, 0, 0, 0 });
        NudJahrProfi.Minimum = new decimal(new int[] { 1900, 0, 0, 0 });
        NudJahrProfi.Name = "NudJahrProfi";
        NudJahrProfi.Size = new Size(139, 57);
        NudJahrProfi.TabIndex = 14;
        NudJahrProfi.Value = new decimal(new int[] { 1900, 0, 0, 0 });
        NudJahrProfi.ValueChanged += NudJahrProfi_ValueChanged;
        // BtnOeffnenProfi
        BtnOeffnenProfi.BackColor = Color.Transparent;
        BtnOeffnenProfi.Enabled = false;
        BtnOeffnenProfi.ImeMode = ImeMode.NoControl;
        BtnOeffnenProfi.Location = new Point(599, 591);
        BtnOeffnenProfi.Name = "BtnOeffnenProfi";
        BtnOeffnenProfi.Size = new Size(143, 78);
        BtnOeffnenProfi.TabIndex = 13;
        BtnOeffnenProfi.Text = "öffnen";
        BtnOeffnenProfi.UseVisualStyleBackColor = false;
        BtnOeffnenProfi.Click += BtnOeffnenProfi_Click;
        // BtnAnlegenProfi
        BtnAnlegenProfi.BackColor = Color.Transparent;
        BtnAnlegenProfi.Enabled = false;
        BtnAnlegenProfi.ImeMode = ImeMode.NoControl;
        BtnAnlegenProfi.Location = new Point(451, 591);
        BtnAnlegenProfi.Name = "BtnAnlegenProfi";
        BtnAnlegenProfi.Size = new Size(143, 78);
        BtnAnlegenProfi.TabIndex = 12;
        BtnAnlegenProfi.Text = "anlegen";
        BtnAnlegenProfi.UseVisualStyleBackColor = false;
        BtnAnlegenProfi.Click += BtnAnlegenProfi_Click;
        // BtnProfiLoeschen
        BtnProfiLoeschen.BackColor = Color.Transparent;
        BtnProfiLoeschen.ImeMode = ImeMode.NoControl;
        BtnProfiLoeschen.Location = new Point(24, 591);
        BtnProfiLoeschen.Name = "BtnProfiLoeschen";
        BtnProfiLoeschen.Size = new Size(143, 78);
        BtnProfiLoeschen.TabIndex = 11;
        BtnProfiLoeschen.UseVisualStyleBackColor = false;
        BtnProfiLoeschen.Click += BtnProfiLoeschen_Click;
        // Label9
        Label9.Font = new Font("Times New Roman", 15.75f, FontStyle.Bold);
        Label9.ImeMode = ImeMode.NoControl;
        Label9.Location = new Point(23, 107);
        Label9.Name = "Label9";
        Label9.Size = new Size(229, 40);
        Label9.TabIndex = 8;
        Label9.Text = "Benutzer-Name";
        Label9.UseCompatibleTextRendering = true;
        // List2
        List2.Font = new Font("Microsoft Sans Serif", 21.75f);
        List2.FormattingEnabled = true;
        List2.ItemHeight = 52;
        List2.Location = new Point(265, 214);
        List2.Name = "List2";
        List2.Size = new Size(235, 264);
        List2.TabIndex = 7;
        // Button8
        Button8.BackColor = Color.Transparent;
        Button8.ImeMode = ImeMode.NoControl;
        Button8.Location = new Point(410, 102);
        Button8.Name = "Button8";
        Button8.Size = new Size(84, 57);
        Button8.TabIndex = 6;
        Button8.Text = "heute";
        Button8.UseVisualStyleBackColor = false;
        // Label7
        Label7.AutoSize = true;
        Label7.ImeMode = ImeMode.NoControl;
        Label7.Location = new Point(266, 171);
        Label7.Name = "Label7";
        Label7.Size = new Size(212, 24);
        Label7.TabIndex = 3;
        Label7.Text = "vorhandene Buchungsjahre:";
        Label7.UseCompatibleTextRendering = true;
        // Label6
        Label6.AutoSize = true;
        Label6.ImeMode = ImeMode.NoControl;
        Label6.Location = new Point(265, 63);
        Label6.Name = "Label6";
        Label6.Size = new Size(111, 24);
        Label6.TabIndex = 1;
        Label6.Text = "Buchungsjahr:";
        Label6.UseCompatibleTextRendering = true;
        // ToolTip1
        ToolTip1.IsBalloon = true;
        ToolTip1.ToolTipIcon = ToolTipIcon.Info;
        ToolTip1.ToolTipTitle = "Mandanten auswählen";
        // HelpProvider1
        HelpProvider1.HelpNamespace = "FIMAN.chm";
        // NotifyIcon1
        NotifyIcon1.Text = "notifyIcon1";
        NotifyIcon1.Visible = true;
        // statusStrip1
        statusStrip1.ImageScalingSize = new Size(24, 24);
        statusStrip1.Items.AddRange(new ToolStripItem[] { tssInfo });
        statusStrip1.Location = new Point(0, 721);
        statusStrip1.Name = "statusStrip1";
        statusStrip1.Size = new Size(984, 32);
        statusStrip1.TabIndex = 53;
        statusStrip1.Text = "statusStrip1";
        // tssInfo
        tssInfo.ForeColor = Color.White;
        tssInfo.Name = "tssInfo";
        tssInfo.Size = new Size(969, 25);
        tssInfo.Spring = true;
        tssInfo.Text = "Info";
        // LbBuchungsjahre
        LbBuchungsjahre.Anchor = AnchorStyles.Top | AnchorStyles.Bottom | AnchorStyles.Left;
        LbBuchungsjahre.BackColor = Color.DimGray;
        LbBuchungsjahre.Font = new Font("Microsoft Sans Serif", 16f, FontStyle.Regular, GraphicsUnit.Point, 0);
        LbBuchungsjahre.ForeColor = Color.White;
        LbBuchungsjahre.FormattingEnabled = true;
        LbBuchungsjahre.ItemHeight = 37;
        LbBuchungsjahre.Location = new Point(12, 97);
        LbBuchungsjahre.Name = "LbBuchungsjahre";
        LbBuchungsjahre.Size = new Size(238, 411);
        LbBuchungsjahre.TabIndex = 94;
        // FIMANMandantenAuswaehlen
        AutoScaleDimensions = new SizeF(9f, 20f);
        AutoScaleMode = AutoScaleMode.Font;
        BackColor = Color.FromArgb(31, 36, 42);
        ClientSize = new Size(984, 753);
        Controls.Add(statusStrip1);
        Controls.Add(PanEinsteiger);
        Controls.Add(ProfilProfi);
        FormBorderStyle = FormBorderStyle.FixedSingle;
        Icon = (Icon)resources.GetObject("$this.Icon");
        Name = "FIMANMandantenAuswaehlen";
        Text = "Benutzer auswählen";
        FormClosing += FIMANMandantenAuswaehlen_FormClosing;
        FormClosed += FIMANMandantenAuswaehlen_FormClosed;
        Load += FIMANMandantenAuswaehlen_Load;
        PanEinsteiger.ResumeLayout(false);
        PanEinsteiger.PerformLayout();
        ((ISupportInitialize)btnHilfe).EndInit();
        ((ISupportInitialize)PictureBox2).EndInit();
        Panel4.ResumeLayout(false);
        PanDemoKopieren.ResumeLayout(false);
        PanDemoKopieren.PerformLayout();
        ((ISupportInitialize)PicDemo).EndInit();
        PanFortsetzenMetro.ResumeLayout(false);
        PanFortsetzenMetro.PerformLayout();
        ((ISupportInitialize)PicFortsetzen).EndInit();
        PanInfo.ResumeLayout(false);
        ((ISupportInitialize)PictureBox1).EndInit();
        PanAnlegenMetro.ResumeLayout(false);
        PanAnlegenMetro.PerformLayout();
        ((ISupportInitialize)PicAnlegen).EndInit();
        Panel6.ResumeLayout(false);
        Panel7.ResumeLayout(false);
        Panel7.PerformLayout();
        Panel8.ResumeLayout(false);
        Panel8.PerformLayout();
        ((ISupportInitialize)nudJahr).EndInit();
        ProfilProfi.ResumeLayout(false);
        ProfilProfi.PerformLayout();
        PanProfiMandantWaehlen.ResumeLayout(false);
        PanProfiMandantWaehlen.PerformLayout();
        PanProfiMandantinfo.ResumeLayout(false);
        PanProfiMandantinfo.PerformLayout();
        Panel5.ResumeLayout(false);
        PanProfiMandantJahr.ResumeLayout(false);
        PanProfiMandantJahr.PerformLayout();
        ((ISupportInitialize)NudJahrProfi).EndInit();
        statusStrip1.ResumeLayout(false);
        statusStrip1.PerformLayout();
        ResumeLayout(false);
        PerformLayout();
    }
}
