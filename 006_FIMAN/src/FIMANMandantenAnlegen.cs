/*
 * Runs a six-step wizard that creates a new Mandant (user). Each step sits on its own panel, and
 * all panels are stacked at the same place on the form, so every Weiter and zurück handler moves
 * between steps by showing one panel and hiding another. The name step is gated on text length and
 * the path step on Helper.Pfad_Test; the path step also has a drive tree that fills as nodes
 * expand and copies the chosen folder into TxtPfad. Leaving the path step creates the folder
 * Pfad\Name, and the contact fields are copied into FIMANStammdaten.T_STAMMDATEN. The final
 * anlegen click claims a slot in FIMANMandant.MandantListe, sets the shared FIMANMandant globals,
 * creates the entry and saves the master data and the list.
 */
#region using ...

using System;
using System.IO;
using System.Windows.Forms;

#endregion

namespace FIMAN
{
    public partial class FIMANMandantenAnlegen : Form
    {
        #region Felder
        /// <summary>
        /// Base path chosen on the path step; set in Button6_Click and read again when the entry is
        /// created.
        /// </summary>
        private string MStr_Pfad;
        /// <summary>
        /// Name from TextBox1, trimmed and cut to 30 characters; it becomes the folder name under
        /// MStr_Pfad.
        /// </summary>
        private string MStr_Mandant;
        /// <summary>
        /// Slot index into FIMANMandant.MandantListe, taken from the raised GInt_neue_Mandanten
        /// counter in Mandanten_uebernehmen.
        /// </summary>
        private int MInt_Mandant_Nr = 0;
        #endregion

        #region Konstruktor
        public FIMANMandantenAnlegen()
        {
            //SprachenUmschalten
            FIMANSprache.SpracheUmschalten(FIMANSprache.GInt_Sprache, NotifyIcon1);

            // Erforderlich für die Designerunterstützung
            InitializeComponent();

            // Must follow InitializeComponent because it styles controls that only exist after
            // that call.
            FarbenFestlegen();
        }
        #endregion

        #region Methoden

        #region OnClick

        /// <summary>
        /// Back from the path step to the name step.
        /// </summary>
        private void Button5_Click(object sender, EventArgs e)
        {
            this.PanPfad.Visible = false;
            this.PanBenutzerFestlegen.Visible = true;
        }

        #endregion

        #region OnLoad
        private void FIMANMandantenAnlegen_Load(object sender, EventArgs e)
        {
            try
            {
                Helper.Info_Zeile(tssInfo, NotifyIcon1, "INFO", "neuen Mandanten anlegen", "", false);

                // Sets the F1 help keyword for the form; it is the same key that
                // Offline_Hilfe_anzeigen passes.
                HelpProvider1.SetHelpKeyword(this, "OFFLINE_HILFE_Benutzer_anlegen");

                // All six step panels share location (0,108) and size, so everything is hidden
                // first, then only the start panel is shown and brought to the top.
                this.Fenster_unsichtbar();
                this.PanAssistentStart.Visible = true;
                this.PanAssistentStart.BringToFront();

                // Fills the drive tree once at load; deeper levels are read on demand in
                // TvLaufwerke_BeforeExpand.
                Laufwerke_anzeigen();
            }
            catch (Exception ex)
            {
                FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "FIMANMandantenAnlegen_Load", ex, ex.Message, true, true, false);
            }
        }
        #endregion

        /// <summary>
        /// Adds each logical drive as a root node whose Tag holds the drive string (for example
        /// "C:\"), which Read_Directory later uses as the folder to list.
        /// </summary>
        private void Laufwerke_anzeigen()
        {
            try
            {
                TreeNode tds = null;

                // Nach verfügbaren Laufwerken suchen
                foreach (string s in Environment.GetLogicalDrives())
                {
                    // und diese dem TreeView hinzufügen
                    tds = TvLaufwerke.Nodes.Add(s);
                    tds.Tag = s;

                    try
                    {
                        // falls im Laufwerk weitere Ordner existieren
                        DirectoryInfo[] dirInfo = new DirectoryInfo(s).GetDirectories();
                        // Adds only the first subfolder, as a placeholder child, so that the node
                        // shows an expand marker; Read_Directory clears it on expand. A drive
                        // without folders gets no marker.
                        foreach (DirectoryInfo d in dirInfo)
                        {
                            // Unterknoten anhängen und das Rootverzeichnis nich mit anzeigen
                            tds.Nodes.Add(d.Name);
                            break;
                        }
                    }
                    catch (Exception ex)
                    {
                        // A drive that can't be read, for example one that is not ready, is
                        // reported here and the loop carries on with the next drive.
                        FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Laufwerke_anzeigen", ex, ex.Message, true, true, false);
                    }

                }

            }
            catch (Exception ex)
            {
                FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Laufwerke_anzeigen", ex, ex.Message, true, true, false);
            }
        }

        #region OnClosing
        private void FIMANMandantenAnlegen_FormClosing(object sender, FormClosingEventArgs e)
        {
        }
        #endregion

        #region OnClosed
        private void FIMANMandantenAnlegen_FormClosed(object sender, FormClosedEventArgs e)
        {
        }
        #endregion

        /// <summary>
        /// Forward from the path step: stores the path and name, then builds the user folder.
        /// Example: path "D:\Daten" and name "  Meier " give "D:\Daten\Meier"; path "C:\" already
        /// ends in a backslash and gives "C:\Meier".
        /// </summary>
        private void Button6_Click(object sender, EventArgs e)
        {
            this.PanPfad.Visible = false;

            this.MStr_Pfad = this.TxtPfad.Text;
            this.MStr_Mandant = Helper.LeftS(this.TextBox1.Text.Trim(), 30);

            string L_Str_Ordner = this.MStr_Pfad;

            //Benutzerpfad anlegen
            if (Helper.RightS(L_Str_Ordner, 1) != "\\")
                L_Str_Ordner += "\\";
            L_Str_Ordner += this.MStr_Mandant;
            // An existing folder is reused as it is; Helper.Pfade_Setzen only runs when the folder
            // is newly created.
            if (!Directory.Exists(L_Str_Ordner))
            {
                try
                {
                    System.IO.Directory.CreateDirectory(L_Str_Ordner);
                    Helper.Agenten_Speak(NotifyIcon1, "Pfad anlegen",
                        "Der Pfad " + L_Str_Ordner + " wurde angelegt.", true, true, AgentenSpeakIcons.None);

                    Helper.Pfade_Setzen(L_Str_Ordner, NotifyIcon1);
                }
                catch (Exception ex)
                {
                    // A failure to create the folder is reported, but the wizard still moves on to
                    // the contact panel below.
                    FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Mandanten-Pfad anlegen", ex, ex.Message, true, true, false);
                }
            }

            this.PanBenutzerInformationen.Visible = true;
            TxtNachname.Focus();
        }

        private void Button15_Click(object sender, EventArgs e)
        {
            this.Offline_Hilfe_anzeigen();
        }

        /// <summary>
        /// Back from the contact step to the path step.
        /// </summary>
        private void Button7_Click(object sender, EventArgs e)
        {
            this.PanBenutzerInformationen.Visible = false;
            this.PanPfad.Visible = true;
        }

        /// <summary>
        /// Copies the contact details and moves on to the booking-year step.
        /// </summary>
        private void Button8_Click(object sender, EventArgs e)
        {
            this.PanBenutzerInformationen.Visible = false;
            this.PanBuchungsjahr.Visible = true;

            this.Stammdaten_uebernehmen();
        }

        /// <summary>
        /// Puts the current year as four digits into the year control, which the designer limits to
        /// 1900 through 3000.
        /// </summary>
        private void Button11_Click(object sender, EventArgs e)
        {
            this.NudJahr.Text = String.Format("{0:yyyy}", DateTime.Now);
        }

        /// <summary>
        /// Back from the year step to the contact step.
        /// </summary>
        private void Button9_Click(object sender, EventArgs e)
        {
            this.PanBuchungsjahr.Visible = false;
            this.PanBenutzerInformationen.Visible = true;
        }

        /// <summary>
        /// Creates the entry. The button stays disabled while this runs, so a second click can't
        /// start a second run, and it is enabled again at the end on every path.
        /// </summary>
        private void Mandanten_uebernehmen(object sender, EventArgs e)
        {
            this.BtnAnlegenBuchungsjahrfestlegen.Enabled = false;
            // Allows at most seven new entries. The counter goes from 0 to 1 for the first one and
            // the slot index equals the counter, so slots 1 to 7 are used; when the counter
            // already stands at 7, only the info line is written.
            if (FIMANMandant.GInt_neue_Mandanten < 7)
            {
                FIMANMandant.GInt_neue_Mandanten += 1;
                this.MInt_Mandant_Nr = FIMANMandant.GInt_neue_Mandanten;

                FIMANMandant.MandantListe[MInt_Mandant_Nr].MANDANTEN_PFAD =
                    Helper.Trim(this.MStr_Pfad);

                FIMANMandant.MandantListe[MInt_Mandant_Nr].MANDANTEN_NAME =
                    Helper.LeftS(Helper.Trim(this.MStr_Mandant), 30);

                FIMANMandant.MandantListe[MInt_Mandant_Nr].MANDANTEN_ZUSATZINFO = Helper.Trim(this.TextBox2.Text);

                // Only a stored path that passes Helper.Pfad_Test leads to anything being written;
                // otherwise the finished panel stays hidden and the year panel remains.
                if (Helper.Pfad_Test(FIMANMandant.MandantListe[MInt_Mandant_Nr].MANDANTEN_PFAD, true, NotifyIcon1))
                {

                    FIMANMandant.GStr_Mandanten_Anlegen_Jahr = NudJahr.Text;
                    FIMANMandant.GBoo_Mandanten_Anlegen = true;
                    FIMANMandant.GStr_Mandant_Name =
                    Helper.Trim(FIMANMandant.MandantListe[MInt_Mandant_Nr].MANDANTEN_NAME);

                    // Order matters here: the INI lookup and the path parameters for Pfad\Name are
                    // set before Mandant_Anlegen runs for this slot.
                    FIMANMandant.GMandant.INI_Mandant =
                        Konstante.INI_Mandant_suche(MInt_Mandant_Nr);

                    FIMANParameter.Parameter_Pfade_laden(FIMANMandant.MandantListe[MInt_Mandant_Nr].MANDANTEN_PFAD.Trim() +
                        "\\" + FIMANMandant.MandantListe[MInt_Mandant_Nr].MANDANTEN_NAME.Trim(), NotifyIcon1);

                    FIMANMandant.Mandant_Anlegen(MInt_Mandant_Nr);

                    // Copies the contact fields again, so that changes made after the contact step
                    // are the ones that get saved.
                    Stammdaten_uebernehmen();

                    // Example: MANDANTEN_PFAD "D:\Daten" and name "Meier" give Datenpfad
                    // "D:\Daten\Meier\"; the check below adds the trailing backslash.
                    FIMANMandant.GMandant.Datenpfad =
                        FIMANMandant.MandantListe[MInt_Mandant_Nr].MANDANTEN_PFAD.Trim() +
                            "\\" + FIMANMandant.GStr_Mandant_Name;
                    if (Helper.RightS(FIMANMandant.GMandant.Datenpfad, 1) != "\\")
                        FIMANMandant.GMandant.Datenpfad += "\\";

                    // Master data is saved before the list of entries, and both are saved after
                    // Datenpfad is set.
                    FIMANStammdaten.Parameter_speichern_Stammdaten(NotifyIcon1);

                    FIMANMandant.Mandantenliste_speichern();

                    this.PanBuchungsjahr.Visible = false;
                    this.PanAnlegenFertig.Visible = true;
                    FIMANMandant.GBoo_Mandanten_Anlegen = true;
                }
                else
                {
                    this.PanAnlegenFertig.Visible = false;
                }
            }
            else
                Helper.Info_Zeile(tssInfo, NotifyIcon1, "INFO", "Die max. Anzahl von Benutzern (" +
                    7.ToString() + ") ist erreicht.", "", false);
            this.BtnAnlegenBuchungsjahrfestlegen.Enabled = true;
        }

        /// <summary>
        /// Abbrechen on the start panel closes the form.
        /// </summary>
        private void Button4_Click(object sender, EventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// Forward from the start panel to the name step, with the cursor placed in the name box.
        /// </summary>
        private void Button1_Click(object sender, EventArgs e)
        {
            this.PanAssistentStart.Visible = false;
            this.PanBenutzerFestlegen.Visible = true;
            TextBox1.Focus();
        }
        /// <summary>
        /// Back from the finished panel to the contact step.
        /// </summary>
        private void Button14_Click(object sender, EventArgs e)
        {
            PanAnlegenFertig.Visible = false;
            PanBenutzerInformationen.Visible = true;
        }
        private void Button12_Click(object sender, EventArgs e)
        {
        }
        /// <summary>
        /// Fertig closes the form.
        /// </summary>
        private void Button13_Click(object sender, EventArgs e)
        {
            this.Close();
        }
        /// <summary>
        /// Back from the name step to the start panel.
        /// </summary>
        private void Button3_Click(object sender, EventArgs e)
        {
            this.PanBenutzerFestlegen.Visible = false;
            this.PanAssistentStart.Visible = true;
        }
        /// <summary>
        /// Forward from the name step to the path step; this button is enabled only by
        /// TextBox1_TextChanged.
        /// </summary>
        private void Button2_Click(object sender, EventArgs e)
        {
            this.PanBenutzerFestlegen.Visible = false;
            this.PanPfad.Visible = true;
        }

        /// <summary>
        /// Builds Pfad\Name\ followed by the year value; for example "D:\Daten" and "Meier\" become
        /// "D:\Daten\Meier\" plus the year. The anlegen button starts disabled in the designer and
        /// is made visible and enabled here, so the year value has to change before anything can be
        /// created.
        /// </summary>
        private void Text5_ValueChanged(object sender, EventArgs e)
        {
            string L_Str_Pfad;
            string L_Str_Name = TextBox1.Text;

            L_Str_Pfad = TxtPfad.Text;
            string L_Str_Nummer =
                Convert.ToString(NudJahr.Value).Trim();

            if (Helper.RightS(L_Str_Pfad, 1) != "\\")
                L_Str_Pfad += "\\";

            if (Helper.RightS(L_Str_Name, 1) == "\\")
                L_Str_Name = Helper.LeftS(L_Str_Name, L_Str_Name.Length - 1);

            if (System.IO.Directory.Exists(L_Str_Pfad + L_Str_Name + "\\" + L_Str_Nummer.Trim()))
            {
                BtnAnlegenBuchungsjahrfestlegen.Visible = true;
                BtnAnlegenBuchungsjahrfestlegen.Enabled = true;
            }
            else
            {

                BtnAnlegenBuchungsjahrfestlegen.Visible = true;
                BtnAnlegenBuchungsjahrfestlegen.Enabled = true;
            }
        }

        private void TextBox1_TextChanged(object sender, EventArgs e)
        {
            // The name needs at least four characters, counted before trimming: "Max" keeps Weiter
            // disabled, and "Maxi" enables it.
            if (TextBox1.Text.Length < 4)
                BtnWeiterBenutzerfestlegen.Enabled = false;
            else
                BtnWeiterBenutzerfestlegen.Enabled = true;

        }

        #region FarbenFestlegen
        /// <summary>
        /// Applies opacity and colours from FIMANFarben to each wizard button, the form background,
        /// fonts, the year list, title, path hint and status bar.
        /// </summary>
        private void FarbenFestlegen()
        {
            DoubleBuffered = true;

            this.Opacity = (double)FIMANFarben.Opacity_auslesen();

            FIMANFarben.ButtonAnpassung(this.BtnWeiterStart, FormArt.MANDANTEN_ANLEGEN_ASSISTENT, true);
            FIMANFarben.ButtonAnpassung(this.BtnWeiterBenutzerfestlegen, FormArt.MANDANTEN_ANLEGEN_ASSISTENT, true);
            FIMANFarben.ButtonAnpassung(this.BtnZurueckBenutzerfestlegen, FormArt.MANDANTEN_ANLEGEN_ASSISTENT, true);
            FIMANFarben.ButtonAnpassung(this.BtnAbbrechen, FormArt.MANDANTEN_ANLEGEN_ASSISTENT, true);
            FIMANFarben.ButtonAnpassung(this.BtnZurueckPfadfestlegen, FormArt.MANDANTEN_ANLEGEN_ASSISTENT, true);
            FIMANFarben.ButtonAnpassung(this.BtnWeiterPfadfestlegen, FormArt.MANDANTEN_ANLEGEN_ASSISTENT, true);
            FIMANFarben.ButtonAnpassung(this.BtnZurueckBenutzerinfos, FormArt.MANDANTEN_ANLEGEN_ASSISTENT, true);
            FIMANFarben.ButtonAnpassung(this.BtnWeiterBenutzerinfos, FormArt.MANDANTEN_ANLEGEN_ASSISTENT, true);
            FIMANFarben.ButtonAnpassung(this.BtnZurueckBuchungsjahrfestlegen, FormArt.MANDANTEN_ANLEGEN_ASSISTENT, true);
            FIMANFarben.ButtonAnpassung(this.BtnAnlegenBuchungsjahrfestlegen, FormArt.MANDANTEN_ANLEGEN_ASSISTENT, true);
            FIMANFarben.ButtonAnpassung(this.BtnHeute, FormArt.MANDANTEN_ANLEGEN_ASSISTENT, true);
            FIMANFarben.ButtonAnpassung(this.BtnRegistrierenAngelegt, FormArt.MANDANTEN_ANLEGEN_ASSISTENT, true);
            FIMANFarben.ButtonAnpassung(this.BtnFertigAngelegt, FormArt.MANDANTEN_ANLEGEN_ASSISTENT, true);
            FIMANFarben.ButtonAnpassung(this.BtnZurueckAngelegt, FormArt.MANDANTEN_ANLEGEN_ASSISTENT, true);
            FIMANFarben.ButtonAnpassung(this.BtnHilfe, FormArt.MANDANTEN_ANLEGEN_ASSISTENT, true);

            FIMANFarben.HintergrundAnpassungForm(this, FormArt.MANDANTEN_ANLEGEN_ASSISTENT);

            FIMANFarben.SchriftanpassungenAlle(this, FormArt.MANDANTEN_ANLEGEN_ASSISTENT);

            FIMANFarben.ListBoxAnpassung(LbBuchungsjahre, true,
                FormArt.MANDANTEN_ANLEGEN_ASSISTENT, System.Windows.Forms.BorderStyle.None, FormName.FIMANMandantenAnlegen);

            FIMANFarben.TitelAnpassung(this.lblTitel, FormArt.MANDANTEN_ANLEGEN_ASSISTENT);

            FIMANFarben.Tablet_Label_PfadInfo(this.PfadInfo);

            this.Label1.ForeColor = FIMANFarben.Tablet_ForeColor_Hervorheben();

            FIMANFarben.StatusleisteAnpassung(this.statusStrip1, tssInfo, FormArt.MANDANTEN_ANLEGEN_ASSISTENT);
        }

        #endregion

        /// <summary>
        /// Hides every step panel; callers then show the one they want.
        /// </summary>
        private void Fenster_unsichtbar()
        {
            this.PanAssistentStart.Visible = false;
            this.PanBenutzerFestlegen.Visible = false;
            this.PanPfad.Visible = false;
            this.PanBenutzerInformationen.Visible = false;
            this.PanBuchungsjahr.Visible = false;
            this.PanAnlegenFertig.Visible = false;
        }

        /// <summary>
        /// Re-checks the path on every edit, including text set from the drive tree, so Weiter on
        /// the path step is enabled only while Helper.Pfad_Test accepts the path.
        /// </summary>
        private void TextBox3_TextChanged(object sender, EventArgs e)
        {
            if (Helper.Pfad_Test(TxtPfad.Text, false, NotifyIcon1))
                BtnWeiterPfadfestlegen.Enabled = true;
            else
                BtnWeiterPfadfestlegen.Enabled = false;
        }

        /// <summary>
        /// Copies the contact fields into the shared FIMANStammdaten.T_STAMMDATEN record; called
        /// from Button8_Click and again in Mandanten_uebernehmen.
        /// </summary>
        private void Stammdaten_uebernehmen()
        {
            FIMANStammdaten.T_STAMMDATEN.name1 = this.TxtNachname.Text;
            FIMANStammdaten.T_STAMMDATEN.NAME2 = this.TxtVorname.Text;
            FIMANStammdaten.T_STAMMDATEN.STRAßE = this.TxtStrasse.Text;
            FIMANStammdaten.T_STAMMDATEN.PLZ = this.TxtPLZ.Text;
            FIMANStammdaten.T_STAMMDATEN.Ort = this.TxtOrt.Text;
            FIMANStammdaten.T_STAMMDATEN.TELEFON = this.TxtTelefon.Text;
            FIMANStammdaten.T_STAMMDATEN.TELEFAX = this.TxtTelefax.Text;
            FIMANStammdaten.T_STAMMDATEN.E_MAIL = this.TxtMail.Text;
            // The birthday is stored as an OLE Automation date value, a double.
            FIMANStammdaten.T_STAMMDATEN.GEBURTSTAG = this.DtpGeburtstag.Value.ToOADate();
        }

        private void Offline_Hilfe_anzeigen()
        {
            FIMANHilfe.aufrufen("OFFLINE_HILFE_Benutzer_anlegen");
        }

        private void TvLaufwerke_BeforeExpand(object sender, TreeViewCancelEventArgs e)
        {
            TreeNode tds = null;

            // aktuellen Knoten holen
            tds = e.Node;
            // und mit Inhalt füllen
            Read_Directory(tds);
        }

        /// <summary>
        /// Replaces a node's children with its real subfolders. Tag holds the folder to list: the
        /// full path for folder nodes and the drive string for root nodes.
        /// </summary>
        private void Read_Directory(TreeNode Knoten)
        {
            DirectoryInfo dirInfo = new DirectoryInfo(Convert.ToString(Knoten.Tag));
            TreeNode tds = null;

            // Repainting is paused while the nodes are rebuilt; EndUpdate and the cursor reset
            // come after the catch, so they run even when listing fails.
            TvLaufwerke.BeginUpdate();
            // erstmal die vorhandenen Unterknoten zurücksetzen
            Knoten.Nodes.Clear();

            try
            {
                // Mauszeiger in die Sanduhr verwandeln, da das suchen etwas dauern kann
                this.Cursor = Cursors.WaitCursor;

                // alle Verzeichnisse in d. Order durchsuchen
                foreach (DirectoryInfo dir in dirInfo.GetDirectories())
                {
                    // und diese dem entsprechenden Knoten hinzufügen
                    tds = Knoten.Nodes.Add(dir.Name);
                    // und auch gleich den kompletten Pfad im Tag speichern
                    tds.Tag = dir.FullName;

                    // Folders that can't be read are skipped silently and simply get no expand
                    // marker.
                    try
                    {
                        // falls Unterordner vorhanden sind noch einen Unterknoten anhängen
                        // damit auch Unterordner angezeigt werden
                        DirectoryInfo[] dirInfo2 = new DirectoryInfo(dir.FullName).GetDirectories();
                        // As in Laufwerke_anzeigen, a single placeholder child is added only when
                        // the folder has subfolders, so the expand marker appears; it is cleared
                        // when that node is expanded.
                        foreach (DirectoryInfo d1 in dirInfo2)
                        {
                            TreeNode Untertds = null;
                            Untertds = tds.Nodes.Add(dirInfo.Name);
                            break;
                        }
                    }
                    catch
                    {
                        // zugriff verweigern / nicht möglich...
                    }
                }
            }
            catch (Exception ex)
            {
                FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Read_Directory", ex, ex.Message, true, true, false);
            }
            TvLaufwerke.EndUpdate();
            // Mauszeiger zurücksetzen
            this.Cursor = Cursors.Default;
        }

        /// <summary>
        /// Clicking or selecting a node copies its Tag into TxtPfad, which triggers
        /// TextBox3_TextChanged; any exception is reported through FIMANFehler.
        /// </summary>
        private void TvLaufwerke_Click(object sender, EventArgs e)
        {
            try
            {
                TxtPfad.Text = TvLaufwerke.SelectedNode.Tag.ToString();
            }
            catch (Exception ex)
            {
                FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "TvLaufwerke_Click", ex, ex.Message, true, true, false);
            }
        }

        private void TvLaufwerke_AfterSelect(object sender, TreeViewEventArgs e)
        {
            try
            {
                TxtPfad.Text = TvLaufwerke.SelectedNode.Tag.ToString();
            }
            catch (Exception ex)
            {
                FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "TvLaufwerke_AfterSelect", ex, ex.Message, true, true, false);
            }
        }
        #endregion
    }
}
