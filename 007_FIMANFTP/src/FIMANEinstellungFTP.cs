using System;
using System.Windows.Forms;
using FIMAN;

namespace FIMANFTP
{
    /// <summary>
    /// FTP settings of the current client: server, user and password, kept as its row in table
    /// FTPServer (FIMANFtpServer). Opened from RbEinstellungen.
    /// </summary>
    public class FIMANEinstellungFTP : Form
    {
        private readonly TextBox TxtServer = new TextBox { Width = 250 };
        private readonly TextBox TxtBenutzer = new TextBox { Width = 250 };
        private readonly TextBox TxtKennwort = new TextBox { Width = 250, UseSystemPasswordChar = true };
        private readonly FIMANFtpServer Ftp = new FIMANFtpServer();
        private bool vorhanden;

        public FIMANEinstellungFTP()
        {
            Text = "FTP-Einstellungen";
            AutoSize = true;
            var tabelle = new TableLayoutPanel { ColumnCount = 2, AutoSize = true, Dock = DockStyle.Fill };
            tabelle.Controls.AddRange(new Control[] {
                new Label { Text = "Server" }, TxtServer,
                new Label { Text = "Benutzer" }, TxtBenutzer,
                new Label { Text = "Kennwort" }, TxtKennwort });
            var BtnSpeichern = new Button { Text = "Speichern" };
            BtnSpeichern.Click += (s, e) => { if (Speichern()) Close(); };
            tabelle.Controls.Add(BtnSpeichern);
            Controls.Add(tabelle);
            Load += (s, e) => Laden();
        }

        /// <summary>Fills the boxes from the client's row; they stay empty when it has none.</summary>
        public void Laden()
        {
            try
            {
                vorhanden = Ftp.ReadMandant(FIMANMandant.GStr_Mandant_Name, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant);
                TxtServer.Text = Ftp.Server;
                TxtBenutzer.Text = Ftp.Benutzer;
                TxtKennwort.Text = Ftp.Kennwort;
            }
            catch (Exception ex)
            {
                Helper.Info_Box("FIMANEinstellungFTP:" + ex.Message, "ERROR");
            }
        }

        /// <summary>Changes the client's row, or adds it when there is none yet.</summary>
        public bool Speichern()
        {
            try
            {
                Ftp.Server = TxtServer.Text;
                Ftp.Benutzer = TxtBenutzer.Text;
                Ftp.Kennwort = TxtKennwort.Text;
                Ftp.Mandant = FIMANMandant.GStr_Mandant_Name;
                vorhanden = vorhanden ? Ftp.Change(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                                      : Ftp.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant);
                return vorhanden;
            }
            catch (Exception ex)
            {
                Helper.Info_Box("FIMANEinstellungFTP:" + ex.Message, "ERROR");
                return false;
            }
        }
    }
}
