/*
 * Lets the user browse FTP directories and pick one, handing the chosen path back through
 * VerzeichnisFTP once the form closes. On load the list is filled from DirectoryListe, which the
 * caller must set beforehand; double-clicking a directory fetches its contents from the server and
 * replaces the list. A single click shows the path in the label and enables the accept button,
 * which closes the form only for a directory. Every handler catches its own exceptions, writes the
 * message to the status line through Info_Zeile and reports it through FIMANFehler.Anzeige.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;

namespace FIMAN
{
    public partial class FIMANFtpDirectoryListe : Form
    {
        /// <summary>
        /// Result for the caller: the selected directory's Path after accept, an empty string after
        /// Zurück; closing the window any other way leaves whatever value it already held.
        /// </summary>
        public string VerzeichnisFTP { get; set; }
        public string Server { get; set; }
        public string Benutzer { get; set; }
        public string Kennwort { get; set; }
        /// <summary>
        /// Read when the form loads and must be non-null by then, otherwise the Count access throws
        /// and the error is reported instead of a list.
        /// </summary>
        public List<FIMANFtpContent> DirectoryListe { get; set; }

        public FIMANFtpDirectoryListe()
        {
            // Must run first, because FarbenFestlegen styles LvDirectory and statusStrip1, which
            // exist only once InitializeComponent has created them.
            InitializeComponent();
            FarbenFestlegen();
        }

        private void FarbenFestlegen()
        {
            DoubleBuffered = true;
            Opacity = FIMANFarben.Opacity_auslesen();

            FIMANFarben.ListViewAnpassung(LvDirectory, true, FormArt.NormalKeine, false, false, FormName.Standard);
            FIMANFarben.StatusleisteAnpassung(statusStrip1, tssInfo, FormArt.NormalKeine);

        }

        private void LvDirectory_DoubleClick(object sender, EventArgs e)
        {
            try
            {
                // Reacts only to exactly one selected item, and only directories are entered, so
                // double-clicking a file does nothing.
                if (LvDirectory.SelectedItems.Count == 1)
                {
                    var selected = (FIMANFtpContent)LvDirectory.SelectedItems[0].Tag;
                    if (selected.IsDirectory)
                    {
                        LblPfad.Text = selected.Path;
                        ChangeDirectory(selected.Path);
                    }
                }
            }
            catch (Exception ex)
            {
                Info_Zeile("ERROR", ex.Message);
                FIMANFehler.Anzeige(
                    NotifyIcon1,
                    Konstanten.ProgrammnameFassade(),
                    "ERROR",
                    "LvDirectory_DoubleClick",
                    ex,
                    ex.Message, true, true);
            }
        }
        private void ChangeDirectory(string folder)
        {
            try
            {
                // A new server object is created for each navigation; when ReadMandant returns
                // false the list keeps its previous contents and no message appears.
                var server = new FIMANFtpServer();
                if (server.ReadMandant(FIMANMandant.GStr_Mandant_Name, FIMANDatenbank.GSQLServer,
                    FIMANMandant.GMandant))
                {
                    // Directories come before files because true sorts above false in a descending
                    // order, then names ascend: entries b.txt (file), c (dir), a (dir) become a,
                    // c, b.txt.
                    var directoryInfo = server.GetDirectoryDetailList(folder)
                        .OrderByDescending(p => p.IsDirectory)
                        .ThenBy(p => p.Name).ToList();

                    // Cleared only after the listing has been fetched, so a request that throws
                    // leaves the old entries visible.
                    LvDirectory.Items.Clear();
                    foreach (var item in directoryInfo)
                    {
                        var lvItem = new ListViewItem(new string[] { item.Name, item.IsDirectory ? "DIR" : "FILE" });
                        // The Tag keeps the content object that the click, double-click and accept
                        // handlers cast back to read IsDirectory and Path.
                        lvItem.Tag = item;
                        LvDirectory.Items.Add(lvItem);
                    }
                }
            }
            catch (Exception ex)
            {
                Info_Zeile("ERROR", ex.Message);
                FIMANFehler.Anzeige(
                    NotifyIcon1,
                    Konstanten.ProgrammnameFassade(),
                    "ERROR",
                    "VerzeichnisseFTP_ChangeDirectory",
                    ex,
                    ex.Message, true, true);
            }
        }

        private void Modul_beenden()
        {
            Close();
        }
        private void VerzeichnisseFTP_auflisten()
        {
            try
            {
                LvDirectory.Items.Clear();
                if (DirectoryListe.Count > 0)
                {
                    foreach (FIMANFtpContent item in DirectoryListe)
                    {
                        // Initial entries carry only the name; the DIR or FILE text is added only
                        // by ChangeDirectory.
                        ListViewItem item2 = new ListViewItem(item.Name);
                        item2.Tag = item;
                        LvDirectory.Items.Add(item2);
                    }
                }
            }
            catch (Exception ex)
            {
                Info_Zeile("ERROR", ex.Message);
                FIMANFehler.Anzeige(
                    NotifyIcon1,
                    Konstanten.ProgrammnameFassade(),
                    "ERROR",
                    "VerzeichnisseFTP_auflisten",
                    ex,
                    ex.Message, true, true);
            }
        }




        private void FIMANFtpDirectoryListe_Load(object sender, EventArgs e)
        {
            VerzeichnisseFTP_auflisten();
        }

        private void BtnAbbrechen_Click(object sender, EventArgs e)
        {
            VerzeichnisFTP = "";
            Modul_beenden();
        }

        private void BtnUebernehmen_Click(object sender, EventArgs e)
        {
            try
            {
                // The selection can be empty again after the button was enabled, so in that case
                // the click just returns.
                if (LvDirectory.SelectedItems.Count == 0)
                {
                    return;
                }
                var selected = (FIMANFtpContent)LvDirectory.SelectedItems[0].Tag;
                // Only a directory is accepted; with a file selected the form stays open and
                // VerzeichnisFTP is unchanged.
                if (selected.IsDirectory)
                {
                    VerzeichnisFTP = selected.Path;
                    Modul_beenden();
                }
            }
            catch (Exception ex)
            {
                Info_Zeile("ERROR", ex.Message);
                FIMANFehler.Anzeige(
                    NotifyIcon1,
                    Konstanten.ProgrammnameFassade(),
                    "ERROR",
                    "BtnUebernehmen_Click",
                    ex,
                    ex.Message, true, true);
            }
        }

        private void LvDirectory_Click(object sender, EventArgs e)
        {
            try
            {
                var selected = (FIMANFtpContent)LvDirectory.SelectedItems[0].Tag;
                if (selected.IsDirectory)
                {
                    LblPfad.Text = selected.Path;
                }
                // Enabled for files as well; the accept handler then ignores non-directories.
                btnUebernehmen.Enabled = true;
            }
            catch (Exception ex)
            {
                Info_Zeile("ERROR", ex.Message);
                FIMANFehler.Anzeige(
                    NotifyIcon1,
                    Konstanten.ProgrammnameFassade(),
                    "ERROR",
                    "LvDirectory_Click",
                    ex,
                    ex.Message, true, true);
            }
        }

        private void Info_Zeile(string LStr_ErrorStatus, string LStr_Text1, string LStr_Text2 = "", bool LBoo_ZusatzZeile_anzeigen = false)
        {
            try
            {
                tssInfo.Text = LStr_Text1;
                FIMANParameter.GStr_HinweisTextAlt = LStr_Text1;
                // Refresh repaints at once, so the status text shows even while later work keeps
                // the UI thread busy.
                Refresh();

                // Logging runs only when the global switch is on and there is text; if writing the
                // log throws, the message goes to Helper.Agenten_Speak instead so it is still
                // shown.
                if (FIMANParameter.GBoo_Info_Zeile_Log && LStr_Text1 != "")
                {
                    try
                    {
                        FIMANLogging.WriteInfoZeile_FTP(Konstanten.ProgrammnameFtpDirectoryListe(),
                            LStr_ErrorStatus, LStr_Text1, LStr_Text2);
                    }
                    catch (Exception)
                    {
                        Helper.Agenten_Speak(NotifyIcon1, LStr_ErrorStatus, LStr_Text1 + " " + LStr_Text2, true, true, AgentenSpeakIcons.Info);
                    }
                }
            }
            catch (Exception ex)
            {
                try
                {
                    // Guarded on its own because writing to tssInfo may be what failed in the
                    // first place.
                    tssInfo.Text = ex.Message;
                }
                catch (Exception)
                {
                    // The error is still reported below.
                }
                FIMANFehler.Anzeige(
                    NotifyIcon1,
                    Konstanten.ProgrammnameFassade(),
                    "ERROR",
                    "Info_Zeile",
                    ex,
                    ex.Message, true, true);
            }
        }
    }
}
