using System.Windows.Forms;

namespace FIMANFTP
{
    /// <summary>
    /// Help window of the FTP program (BtnHilfe): what Synchronisieren does.
    /// </summary>
    public class Syncronisieren : Form
    {
        public Syncronisieren()
        {
            Text = "Hilfe: Synchronisieren";
            Width = 500;
            Height = 250;
            Controls.Add(new Label
            {
                Dock = DockStyle.Fill,
                Padding = new Padding(10),
                Text = "Synchronisieren lädt für jedes unter \"Verzeichnisse pflegen\" eingetragene Verzeichnis "
                     + "die Dateien mit der angegebenen Endung auf das FTP-Verzeichnis hoch. Ist ein Sync-Datum "
                     + "gesetzt, nur Dateien der letzten Tage (INI \"FTP\", max_Tage), sonst alle Dateien.\n\n"
                     + "Server, Benutzer und Kennwort stehen unter \"Einstellungen\". Aufruf ohne Fenster: "
                     + "FIMANFTP.exe <Pfad,Mandant,Jahr> sync"
            });
        }
    }
}
