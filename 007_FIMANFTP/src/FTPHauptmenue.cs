/*
 * Runs the main window of the FTP tool. On load it restores the window size and position and
 * resolves the client (Mandant), either from a startup argument or through the start assistant;
 * with the sync command it uploads everything and exits on its own. Synchronisieren reads the FTP
 * server record and the configured directory list for the current Mandant, uploads each
 * directory's files one at a time, and then stores the time of the sync. ProtokollAnzeigen and
 * Info_Zeile carry all reporting: every message goes to the sync list box, and flagged ones also
 * go to the status bar, the log and the console.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using System.Diagnostics;
using FIMAN;

namespace FIMANFTP
{
    public partial class FTPHauptmenue : Form
    {
        private string _currentDir = string.Empty;

        public string Mandantennamen { get; set; }
        public string Infotext { get; set; }
        public FIMAN.Modul Aktuelles_Modul { get; set; }

        public FTPHauptmenue()
        {
            InitializeComponent();
            // Must follow InitializeComponent, because the styling calls reach ribbon1,
            // LbSyncronisieren, PanSyncronisieren and statusStrip, which are only created there.
            FarbenFestlegen();
        }

        public FTPHauptmenue(string Mandant)
        {
            InitializeComponent();
            FarbenFestlegen();
            // Stored before the form loads, so ProgrammStart takes the command-line branch instead
            // of opening the start assistant.
            FIMANMandant.Command_Mandant = Mandant;
        }

        private void FarbenFestlegen()
        {
            // Double buffering reduces flicker from the repeated Refresh calls that
            // ProtokollAnzeigen and Info_Zeile make while a sync runs.
            this.DoubleBuffered = true;
            this.Opacity = FIMANFarben.Opacity_auslesen();
            FIMANFarben.HintergrundAnpassungForm(this, FormArt.Gross);
            FIMANFarben.SchriftanpassungenAlle(this, FormArt.Gross);
            FIMANFarben.RibbonAnpassung(ribbon1, false, false, 200);
            FIMANFarben.ListBoxAnpassung(LbSyncronisieren, true, FormArt.Gross, BorderStyle.None, FormName.Standard);
            PanSyncronisieren.BackColor = FIMANFarben.Tablet_Backcolor(FormArt.Gross);
            FIMANFarben.StatusleisteAnpassung(statusStrip, tssInfo, FormArt.Gross);
        }

        private void BtnSynchronisieren_Click(object sender, EventArgs e)
        {
            Synchronisieren();
        }

        /// <summary>
        /// Runs on the UI thread, so the window stays busy until every directory has been
        /// processed; the explicit Refresh calls in the reporting helpers are what keep the
        /// progress visible.
        /// </summary>
        private void Synchronisieren()
        {
            try
            {
                FIMANFtpServer Ftp = new FIMANFtpServer();
                // Loads the server, user and password into Ftp. If this fails, nothing is uploaded
                // and the sync time is not written.
                if (Ftp.ReadMandant(FIMANMandant.GStr_Mandant_Name, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant))
                {
                    List<FIMANFtpVerzeichnisse> l = new List<FIMANFtpVerzeichnisse>();
                    l = FIMANFtpVerzeichnisse.ReadListe(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant);
                    // An empty directory list skips the uploads and also leaves the stored sync
                    // time unchanged.
                    if (l.Count > 0)
                    {
                        // Read once before the loop, so every directory in this run uses the same
                        // listing mode.
                        string syncdat = FIMANSettings.SettingAuslesen("FTP-Sync", "", FIMANDatenbank.GSQLServer, false);

                        foreach (FIMANFtpVerzeichnisse v in l)
                        {
                            ProtokollAnzeigen("prüfe Verzeichnis: " + v.Verzeichnis, true);
                            if (System.IO.Directory.Exists(v.Verzeichnis))
                            {
                                List<string> listedateien;
                                // A non-empty stored value selects the listing call that takes the
                                // directory's extension. An empty value selects
                                // GetFilesToUploadAll, which receives only the directory, so
                                // v.Endung is not passed in that case.
                                if (syncdat != "")
                                {
                                    listedateien = FIMANFtpServer.GetFilesToUpload(v.Verzeichnis, v.Endung);
                                }
                                else
                                {
                                    listedateien = FIMANFtpServer.GetFilesToUploadAll(v.Verzeichnis);
                                }
                                ProtokollAnzeigen("Anzahl Dateien: " + listedateien.Count.ToString(), true);
                                ProtokollAnzeigen("Ziel: " + v.VerzeichnisFTP, true);
                                ProtokollAnzeigen("Endung: " + v.Endung, true);
                                foreach (string f in listedateien)
                                {
                                    // The try/catch is per file, so one failed upload is reported
                                    // and the loop moves on to the next file instead of ending the
                                    // whole sync.
                                    try
                                    {
                                        // Passed false, so this line goes only to the list box and
                                        // skips the status bar, log and console.
                                        ProtokollAnzeigen(" versuche Datei hochzuladen:" + v.Verzeichnis + " Endung:" + v.Endung + f, false);
                                        string antwort = FIMANFtpServer.FTPUploadFile(Ftp.Server, Ftp.Benutzer, Ftp.Kennwort, v.Verzeichnis, f, v.VerzeichnisFTP);
                                        ProtokollAnzeigen(" " + antwort, false);
                                    }
                                    catch (Exception ex)
                                    {
                                        Info_Zeile("ERROR", ex.Message);
                                        ProtokollAnzeigen("ERROR: " + ex.Message, true);
                                    }
                                }
                            }
                            else
                            {
                                // A missing local directory is reported and skipped; the remaining
                                // directories are still processed.
                                Info_Zeile("ERROR", "Verzeichnis existiert nicht:" + v.Verzeichnis);
                                ProtokollAnzeigen("ERROR: Verzeichnis existiert nicht:" + v.Verzeichnis, true);
                            }
                        }
                        // Written after the loop even when some uploads or directories failed, as
                        // long as the directory list was not empty. The value is the local short
                        // date and time joined by a space.
                        FIMANSettings.SettingSchreiben("FTP-Sync", "letzter FTP-Sync", FIMANDatenbank.GSQLServer, DateTime.Now.ToShortDateString() + " " + DateTime.Now.ToShortTimeString(), FIMANMandant.GMandant);
                    }
                }
                else
                {
                    Info_Zeile("ERROR", "Konnte FTP-Daten nicht laden");
                    ProtokollAnzeigen("ERROR: Konnte FTP-Daten nicht laden", true);
                }
            }
            catch (Exception ex)
            {
                Info_Zeile("ERROR", ex.Message);
                // Any exception outside the per-file handler, including one from reading the
                // server record or the list, ends the whole sync here.
                FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFTP(), "ERROR", "BtnSynchronisieren_Click", ex, ex.Message, true, true);

            }
        }
        private void ProtokollAnzeigen(string LStr_Text, bool LBoo_Logging)
        {
            LbSyncronisieren.Items.Add(LStr_Text);
            // Selecting the last entry scrolls the list box to the newest message.
            LbSyncronisieren.SelectedIndex = LbSyncronisieren.Items.Count - 1;
            // Forces a repaint at once, because the synchronous upload loop gives the message loop
            // no chance to paint between messages.
            LbSyncronisieren.Refresh();
            // With true, the text also goes to the status bar through Info_Zeile, which may log
            // it, and to the console, where unattended runs can see it.
            if (LBoo_Logging)
            {
                Info_Zeile("INFO", LStr_Text);
                Console.WriteLine(LStr_Text);
            }
        }

        private void BtnVerzeichnissePflegen_Click(object sender, EventArgs e)
        {
            VerzeichnisseVerwalten v = new VerzeichnisseVerwalten();
            // Show opens the form without blocking, so this window stays usable.
            v.Show();
        }

        private void FTPHauptmenue_Load(object sender, EventArgs e)
        {
            try
            {
                ProgrammStart();
            }
            catch (Exception ex)
            {
                Helper.Info_Box("FTPHauptmenue_Load:" + ex.Message);
            }
        }

        private void ProgrammStart()
        {
            try
            {
                // Only ever makes the panel visible; nothing here hides it again.
                IsRunningFromIDE();
                this.Text = FIMANMandant.GMandant.ProgrammNameFTP + " " + FIMANMandant.GMandant.ProgrammNameZusatzFTP;
                StatusLeiste_beschriften();
                try
                {
                    //COORD WIEDERHERSTELLEN
                    FIMANMandant l = FIMANMandant.GMandant;
                    // The INI defaults apply when nothing is stored: width 900, height 600, top 0,
                    // left 0. Width and height also pass 500 and 400 to KoordinatenCheck.
                    this.Width = Helper.KoordinatenCheck(this, INI.Read("Fenster", "FTPHauptmenue_Width", 900, INI.INIPROFIL.USER, l), 500);
                    this.Height = Helper.KoordinatenCheck(this, INI.Read("Fenster", "FTPHauptmenue_Height", 600, INI.INIPROFIL.USER, l), 400);
                    this.Top = Helper.KoordinatenCheck(this, INI.Read("Fenster", "FTPHauptmenue_Top", 0, INI.INIPROFIL.USER, l));
                    this.Left = Helper.KoordinatenCheck(this, INI.Read("Fenster", "FTPHauptmenue_Left", 0, INI.INIPROFIL.USER, l));
                }
                catch (Exception ex)
                {
                    FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFTP(), "ERROR", "KOORD_Hauptmenue", ex, ex.Message, true, true);
                }
                Info_Zeile("INFO", "FTP-Tool ist gestartet");
                Info_Zeile("INFO", "prüfe auf externe Parameter-Aufrufe");
                #region Mandantenverwaltung
                try
                {
                    // Null and empty are treated alike: there is no command-line Mandant, so the
                    // assistant branch runs.
                    if (FIMANMandant.Command_Mandant == "" || FIMANMandant.Command_Mandant == null)
                    {
                        if (!FIMANParameter.GBoo_ProgrammGeStartet)
                        {
                            FIMANHauptmenue.GBoo_MDIForm_aktiv = true;
                            FIMANMandant.Mandantenliste_laden();
                            Info_Zeile("INFO", "Start-Assistent aufrufen");
                            FIMANMandant.GInt_Mandanten_Auswahl = 1;
                            // The result is not acted on; startup continues with Menue_Update
                            // either way.
                            if (!HelperFTP.Mandanten(FIMANParameter.GStr_BuchungsJahr, 0, LbProtokoll, NotifyIcon1))
                            {
                            }
                        }
                    }
                    else
                    {
                        FIMANMandant.Mandantenliste_laden();
                        if (HelperFTP.Datenpfad_ermitteln(FIMANMandant.Command_Mandant, true, LbProtokoll, NotifyIcon1))
                        {
                            // The null check repeats the outer test in case Datenpfad_ermitteln
                            // changed Command_Mandant.
                            if (FIMANMandant.Command_Mandant != null && FIMANMandant.Command_Mandant.IndexOf(",") >= 0)
                            {
                                string[] Manndanteninfo = FIMANMandant.Command_Mandant.Split(",".ToCharArray());
                                // Only exactly three comma-separated parts are used: "a,b,c" gives
                                // path "a" and name "b", while "a,b" or "a,b,c,d" loads nothing
                                // further. The third part is not read here.
                                if (Manndanteninfo.Length == 3)
                                {
                                    string datenpfad = Manndanteninfo[0];
                                    FIMANMandant.GStr_Mandant_Name = Manndanteninfo[1];
                                    // The trimmed path and trimmed name are joined with no
                                    // separator added, so the path part must already end with one.
                                    FIMANParameter.Parameter_Laden(true, Helper.Trim(datenpfad) + Helper.Trim(FIMANMandant.GStr_Mandant_Name), NotifyIcon1);
                                    FIMANMandant.GBoo_Mandanten_geladen = true;
                                    if (HelperFTP.Befehl == "sync")
                                    {
                                        Info_Zeile("INFO", "FIMAN-FTP: Automatische Syncronisation wird gestartet");
                                        Synchronisieren();
                                        Info_Zeile("INFO", "FIMAN-FTP: Automatisches Beenden");
                                        // Application.Exit returns to its caller, so the rest of
                                        // ProgrammStart, including Menue_Update, still runs before
                                        // the application shuts down.
                                        Programm_Ende();
                                    }
                                }
                            }
                        }
                        else
                        {
                            // Clearing the value makes later checks of Command_Mandant see no
                            // command-line Mandant.
                            FIMANMandant.Command_Mandant = "";
                        }
                    }
                }
                catch (Exception ex)
                {
                    FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFTP(), "ERROR", "Hauptmenue_Parameteraufruf", ex, ex.Message, true, true);
                }
                // Runs after either branch and also after a caught Mandant error, so the menu and
                // status bar are updated in every case.
                FIMANHauptmenue.GBoo_MDIForm_aktiv = true;
                Menue_Update(NotifyIcon1);
                #endregion
            }
            catch (Exception ex)
            {
                Helper.Info_Box("ProgrammStart:" + ex.Message);
            }
        }

        //folgende funktion prüft, ob die Applikation in der IDE läuft (da kann auch EXE ausgeführt sein)
        //ist der debugger attached, gibt IsAttached true
        private void IsRunningFromIDE()
        {
            if (Debugger.IsAttached)
            {
                panEntwicklungsumgebung.Visible = true;
            }
        }

        private void Info_Zeile(string LStr_ErrorStatus, string LStr_Text1, string LStr_Text2 = "", bool LBoo_ZusatzZeile_anzeigen = false)
        {
            try
            {
                tssInfo.Text = LStr_Text1;
                // Stores the last message text globally as well as showing it.
                FIMANParameter.GStr_HinweisTextAlt = LStr_Text1;
                this.Refresh();
                // Empty text is never logged, so Info_Zeile("", "") only clears the status bar.
                if (FIMANParameter.GBoo_Info_Zeile_Log && LStr_Text1 != "")
                {
                    try
                    {
                        FIMANLogging.WriteInfoZeile_FTP(Konstanten.ProgrammnameFTP(), LStr_ErrorStatus, LStr_Text1, LStr_Text2);
                    }
                    catch (Exception)
                    {
                        // If writing the log fails, the message goes out through Agenten_Speak
                        // with both texts joined by a space.
                        Helper.Agenten_Speak(NotifyIcon1, LStr_ErrorStatus, LStr_Text1 + " " + LStr_Text2, true);
                    }
                }
            }
            catch (Exception ex)
            {
                FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFTP(), "ERROR", "Info_Zeile", ex, ex.Message, true, true);
            }


        }

        public void StatusLeiste_beschriften()
        {
            tssMandant.Visible = true;

            // A null or empty name shows the placeholder text instead of a blank label.
            if (FIMANMandant.GStr_Mandant_Name == "" || FIMANMandant.GStr_Mandant_Name == null)
            {
                tssMandant.Text = "kein Benutzer geladen";
            }
            else
            {
                tssMandant.Text = FIMANMandant.GStr_Mandant_Name;
            }

            this.Refresh();
        }

        private void RbEinstellungen_Click(object sender, EventArgs e)
        {
            FIMANEinstellungFTP ftp = new FIMANEinstellungFTP();
            ftp.Show();
        }

        private void RomBeenden_Click(object sender, EventArgs e)
        {
            Programm_Ende();
        }

        private void Programm_Ende()
        {
            Application.Exit();
        }

        private void BtnBeenden_Click(object sender, EventArgs e)
        {
            Programm_Ende();
        }

        private void BtnHilfe_Click(object sender, EventArgs e)
        {
            Hilfe();
        }
        private void Hilfe()
        {
            Syncronisieren s = new Syncronisieren();
            s.Show();

        }

        /// <summary>
        /// The parameter has the same name as the field and hides it inside this method; callers
        /// here pass the field.
        /// </summary>
        public void Menue_Update(NotifyIcon NotifyIcon1)
        {
            try
            {
                Info_Zeile("INFO", "Menue-Struktur anpassen");
                StatusLeiste_beschriften();
            }
            catch (Exception ex)
            {
                FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFTP(), "ERROR", "Menue_Update", ex, ex.Message, true, true);
            }
            // Runs after the try/catch, so the status bar is cleared even after an error. Because
            // the text is empty, nothing is logged.
            Info_Zeile("", "");
        }

        private void RbDatumZuruecksetzen_Click(object sender, EventArgs e)
        {
            try
            {
                FIMANSettings set = new FIMANSettings
                {
                    Setting_KeyID = "FTP-Sync"
                };
                // Removes the FTP-Sync setting that Synchronisieren reads to choose between its
                // two file-listing calls. The key is set on the object and also passed to Delete.
                if (!set.Delete("FTP-Sync", FIMANDatenbank.GSQLServer, FIMANMandant.GMandant))
                {
                    // The outcome goes to the list box and, because the flag is true, to the
                    // status bar and console as well.
                    ProtokollAnzeigen("Das letzte Sync-Datum konnte nicht zurückgesetzt werden", true);
                }
                else
                {
                    ProtokollAnzeigen("Das letzte Sync-Datum wurde gelöscht.", true);
                }
            }
            catch (Exception ex)
            {
                FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFTP(), "ERROR", "RbDatumZuruecksetzen_Click", ex, ex.Message, true, true);
            }
        }
    }
}
