using System;
using System.Windows.Forms;

namespace FIMAN
{
    /// <summary>
    /// Asks for a folder. Pfadname holds the chosen folder, or "" when the dialog was cancelled.
    /// </summary>
    public class FIMANEinstellungenPfadauswahl : Form
    {
        public string Pfadname { get; set; } = "";

        protected override void OnLoad(EventArgs e)
        {
            base.OnLoad(e);
            using (FolderBrowserDialog dlg = new FolderBrowserDialog { SelectedPath = Pfadname, ShowNewFolderButton = true })
            {
                DialogResult = dlg.ShowDialog() == DialogResult.OK ? DialogResult.OK : DialogResult.Cancel;
                Pfadname = DialogResult == DialogResult.OK ? dlg.SelectedPath : "";
            }
        }
    }
}
