/*
 * Edits database connection settings for the length of one dialog. Load reloads the stored
 * database parameters into FIMANDatenbank.GSQLServer and fills the controls from the public
 * properties. OK copies the controls back into those properties, writes the parameters through
 * FIMANParameter and records which button closed the form. The three format radios switch between
 * a server layout (server, database, user, password, integrated security and a search dialog) and
 * a file layout (name and path), and each switch re-runs Button_Freigabe. Errors during loading
 * and server search are passed to FIMANFehler.Anzeige on the form's notify icon rather than
 * thrown.
 */
namespace FIMAN
{
    using System;
    using System.Drawing;
    using System.Windows.Forms;

    public partial class FIMANEinstellungDatenbank
    {
        /// <summary>
        /// The radio handlers set this, Load reads it to pick the radio, and Button_Freigabe
        /// switches on it.
        /// </summary>
        public DatenbankFormat SQLDatenbankFormat { get; set; }

        public string Dateiname { get; set; }

        public string DateiPfad { get; set; }

        public string SQLServerName { get; set; }

        public string SQLServerDatabaseName { get; set; }

        public string SQLServerUserPW { get; set; }

        public string SQLServerUsername { get; set; }

        public bool SQLServerintegrierteSicherheit { get; set; }

        /// <summary>
        /// The two buttons set this to Ok or Abbrechen just before Close; closing the form any
        /// other way leaves its earlier value.
        /// </summary>
        public ButtonKlickArt ButtonEnde { get; set; }

        public FIMANEinstellungDatenbank()
        {
            // FarbenFestlegen must run after InitializeComponent, because it styles the controls
            // that InitializeComponent creates.
            InitializeComponent();
            FarbenFestlegen();
        }

        private void BtnServerSuchen_Click(System.Object sender, System.EventArgs e)
        {
            try
            {
                // The selection dialog opens modally with anlegen false and its PanelInfo hidden.
                FIMANEinstellungSQLServer Auswahl = new FIMANEinstellungSQLServer();
                Auswahl.anlegen = false;
                Auswahl.Panel_ausblenden(Auswahl.PanelInfo);
                _ = Auswahl.ShowDialog();

                // The five values are copied into the server controls only when the dialog's
                // abbrechen flag is false.
                if (!Auswahl.abbrechen)
                {
                    txtDatenbankServer.Text = Auswahl.Server;
                    txtDatenbankName.Text = Auswahl.Datenbank;
                    txtDatenbankAnwender.Text = Auswahl.Username;
                    txtDatenbankKennwort.Text = Auswahl.Kennwort;
                    chkDatenbankIntegrierteSicherheit.Checked = Auswahl.integrierteSecurity;
                    // The boxes were changed in code, so OK is re-evaluated here; if the dialog
                    // returns an empty Datenbank, OK ends up disabled.
                    Button_Freigabe();
                }
            }
            catch (Exception ex)
            {
                FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Einstellungen_Datenbanken:btnSreverSuchen_Click", ex, ex.Message, true, true, false);
            }

        }

        private void BtnOK_Click(object sender, System.EventArgs e)
        {
            SQLDatenbankFormat = SQLDatenbankFormat;
            SQLServerName = txtDatenbankServer.Text;
            SQLServerDatabaseName = txtDatenbankName.Text;
            SQLServerUserPW = txtDatenbankKennwort.Text;
            SQLServerUsername = txtDatenbankAnwender.Text;
            SQLServerintegrierteSicherheit = chkDatenbankIntegrierteSicherheit.Checked;

            Dateiname = txtDateiname.Text;
            DateiPfad = txtPfad.Text;
            _ = FIMANMandant.GMandant;
            
            // Both writes receive FIMANDatenbank.GSQLServer and the notify icon, and the format is
            // written before the other database parameters.
            FIMANParameter.Parameter_Datenbanken_Format_speichern(FIMANDatenbank.GSQLServer, NotifyIcon1);
            FIMANParameter.Parameter_Datenbanken_speichern(FIMANDatenbank.GSQLServer, NotifyIcon1);

            ButtonEnde = ButtonKlickArt.Ok;
            Close();
        }

        private void BtnAbbrechen_Click(System.Object sender, System.EventArgs e)
        {
            ButtonEnde = ButtonKlickArt.Abbrechen;
            Close();
        }

        private void RdbSQLExpress_CheckedChanged(object sender, System.EventArgs e)
        {
            // The Express and Server handlers differ only in the format value; both show the
            // search button and the server layout.
            SQLDatenbankFormat = DatenbankFormat.SQL2005Express_1;
            btnServerSuchen.Visible = true;
            Server_Anzeige_sichtbar(true);
            Button_Freigabe();
        }

        private void RdbSQLServer_CheckedChanged(object sender, System.EventArgs e)
        {
            SQLDatenbankFormat = DatenbankFormat.SQL2005Server_2;
            btnServerSuchen.Visible = true;
            Server_Anzeige_sichtbar(true);
            Button_Freigabe();
        }

        private void RdbSQLCompact_CheckedChanged(object sender, System.EventArgs e)
        {
            SQLDatenbankFormat = DatenbankFormat.SQLCompact_5;
            // The compact format hides the server search and shows the path panel in place of the
            // server fields.
            btnServerSuchen.Visible = false;
            Server_Anzeige_sichtbar(false);
            Button_Freigabe();
        }

        private void BtnPfad_Click(object sender, System.EventArgs e)
        {
            FIMANEinstellungenPfadauswahl Pfad = new FIMANEinstellungenPfadauswahl();
            _ = Pfad.ShowDialog();

            // If the path dialog returns an empty Pfadname, the current path in txtPfad stays in
            // place.
            if (Pfad.Pfadname != "")
            {
                txtPfad.Text = Pfad.Pfadname;
            }
        }

        private void Server_Anzeige_sichtbar(bool LBoo_Sichtbar)
        {
            // panServer and panPfad are always shown opposite each other. True shows the server
            // panel, labels, boxes and checkbox and hides the path panel; false does the reverse.
            panServer.Visible = LBoo_Sichtbar;
            panPfad.Visible = !LBoo_Sichtbar;
            Label11.Visible = LBoo_Sichtbar;
            Label20.Visible = LBoo_Sichtbar;
            Label21.Visible = LBoo_Sichtbar;
            Label16.Visible = LBoo_Sichtbar;
            txtDatenbankServer.Visible = LBoo_Sichtbar;
            txtDatenbankName.Visible = LBoo_Sichtbar;
            txtDatenbankAnwender.Visible = LBoo_Sichtbar;
            txtDatenbankKennwort.Visible = LBoo_Sichtbar;
            chkDatenbankIntegrierteSicherheit.Visible = LBoo_Sichtbar;
        }

        /// <summary>
        /// For a server, OK is enabled only when both the server and the database name are
        /// non-empty. User name and password are not required, so integrated security can be used
        /// without them. For SQLCompact_5 OK is enabled and the info text stays unchanged.
        /// </summary>
        private void Button_Freigabe()
        {
            switch (SQLDatenbankFormat)
            {
                case DatenbankFormat.SQL2005Express_1:
                    // The single & evaluates both comparisons. For example, server "SRV1" with an
                    // empty database name gives false, which disables OK.
                    if (txtDatenbankServer.Text != "" & txtDatenbankName.Text != "")
                    {
                        btnOK.Enabled = true;
                    }
                    else
                    {
                        btnOK.Enabled = false;
                    }

                    // The same info text is set whether or not the server fields are complete.
                    lblInfoProvider.Text = @"Sie müssen im Netzwerk einen SQL-Server haben oder lokal SQL-Server-Express installiert haben.";
                    break;
                case DatenbankFormat.SQL2005Server_2:
                    if (txtDatenbankServer.Text != "" & txtDatenbankName.Text != "")
                    {
                        btnOK.Enabled = true;
                    }
                    else
                    {
                        btnOK.Enabled = false;
                    }

                    lblInfoProvider.Text = @"Sie müssen im Netzwerk einen SQL-Server haben oder lokal SQL-Server-Express installiert haben.";
                    break;
                case DatenbankFormat.SQLCompact_5:
                    // Its file name and path are typed or chosen in panPfad, which has no server
                    // to check.
                    btnOK.Enabled = true;
                    break;
            }
        }

        private void FarbenFestlegen()
        {
            DoubleBuffered = true;
            // Opacity is read through FIMANFarben. btnPfad is the only button styled with false as
            // the last argument.
            Opacity = FIMANFarben.Opacity_auslesen();
            FIMANFarben.HintergrundAnpassungForm(this, FormArt.Normal);
            FIMANFarben.SchriftanpassungenAlle(this, FormArt.Normal);
            FIMANFarben.ButtonAnpassung(btnAbbrechen, FormArt.Normal, true);
            FIMANFarben.ButtonAnpassung(btnOK, FormArt.Normal, true);
            FIMANFarben.ButtonAnpassung(btnServerSuchen, FormArt.Normal, true);
            FIMANFarben.ButtonAnpassung(btnPfad, FormArt.Normal, false);
            // The info label is set to black after the general font adjustment, so this colour
            // overrides it.
            lblInfoProvider.ForeColor = Color.Black;
            FIMANFarben.StatusleisteAnpassung(statusStrip1, tssInfo, FormArt.Normal);
        }

        private void FIMANEinstellungDatenbank_Load(System.Object sender, System.EventArgs e)
        {
            try
            {

                _ = Helper.Info_Zeile(tssInfo, NotifyIcon1, "INFO", "Datenbank-Einstellungen wurden aufgerufen", "", false);

                // The stored parameters for the current Mandant name are loaded into the shared
                // FIMANDatenbank.GSQLServer before any control is filled.
                FIMANDatenbank.GSQLServer = FIMANParameter.Parameter_Datenbanken_laden(INI.INI_Mandanten_Namen(), NotifyIcon1);
                // Setting Checked raises CheckedChanged only when the value actually changes, and
                // that handler sets the layout. A format outside these three cases checks no radio
                // and keeps the designer's layout.
                switch (SQLDatenbankFormat)
                {
                    case DatenbankFormat.SQLCompact_5:
                        {
                            rdbSQLCompact.Checked = true;
                            break;
                        }
                    case DatenbankFormat.SQL2005Express_1:
                        {
                            rdbSQLExpress.Checked = true;
                            break;
                        }
                    case DatenbankFormat.SQL2005Server_2:
                        {
                            rdbSQLServer.Checked = true;
                            break;
                        }
                }

                // The controls are filled from the form's own properties as they stand, not from
                // the GSQLServer object loaded above.
                txtDatenbankServer.Text = SQLServerName;
                txtDatenbankName.Text = SQLServerDatabaseName;
                txtDatenbankKennwort.Text = SQLServerUserPW;
                txtDatenbankAnwender.Text = SQLServerUsername;
                txtDateiname.Text = Dateiname;
                txtPfad.Text = DateiPfad;
                chkDatenbankIntegrierteSicherheit.Checked = SQLServerintegrierteSicherheit;
                // The radio above checked OK before the boxes were filled; the filled names decide it.
                Button_Freigabe();

                HelpProvider1.SetHelpKeyword(this, "OFFLINE_HILFE_EinstellungenDatenbanken");

                // The form is raised after everything is filled, so it appears above the window
                // that opened it.
                BringToFront();
            }
            catch (Exception ex)
            {
                // The location string passed here names the Load handler, which sets it apart from
                // the report in the server search handler.
                FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Einstellungen_Datenbanken_Load", ex, ex.Message, true, true, false);
            }
        }
    }
}
