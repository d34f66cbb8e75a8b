/*
 * A three-page wizard that finds SQL Server instances on the network, connects to one with Windows
 * or SQL login, lists its databases and passes the chosen server, database and credentials back
 * through public properties. The pages are the panels PanelInfo, PanelServerSuche and
 * PanelServerAnlegen, and Panel_ausblenden shows one at a time. Continuing from the info page
 * enumerates servers into mDVservers. Connecting opens mCon against the current row of mCMservers
 * and binds the database list. Fertig and übernehmen copy the inputs into the properties and close
 * the form, while Abbrechen clears them. The caller must set anlegen before the form loads,
 * because Load and the connect button read it.
 */
using System;
using System.Data;
using System.Data.Sql;
using System.Data.SqlClient;
using System.Data.SqlServerCe;
using System.Drawing;
using System.IO;
using System.Windows.Forms;

namespace FIMAN
{
    public partial class FIMANEinstellungSQLServer
    {
        /// <summary>
        /// InitializeComponent must run first, because FarbenFestlegen styles controls that only
        /// exist after the designer code has created them.
        /// </summary>
        public FIMANEinstellungSQLServer()
        {
            InitializeComponent();
            FarbenFestlegen();
        }

        #region Variablen

        
        /// <summary>
        /// Result of SqlDataSourceEnumerator.GetDataSources; OpenConnection reads column 0 as the
        /// server name and column 1 as the instance name.
        /// </summary>
        private DataTable mDTservers;

        
        private DataView mDVservers;

        
        private DataTable mDTDataBases;

        
        private DataView mDVDataBases;
        
        
        private DataTable mDTdata;

        private DataView mDVdata;

        /// <summary>
        /// Obtained from the form's BindingContext for mDVservers, which lbServer and DGVsrv are
        /// bound to as well. Its Position selects the server row that OpenConnection connects to.
        /// </summary>
        private CurrencyManager mCMservers;

        private CurrencyManager mCMdatabases;
        private CurrencyManager mCMdata;
        /// <summary>
        /// Used only by OpenTable, which sets its select command and attaches a SqlCommandBuilder
        /// to it.
        /// </summary>
        private SqlDataAdapter mDA = new SqlDataAdapter();
        /// <summary>
        /// The connection currently held open. IsOpen(mCon) decides the connect button's caption
        /// and which inputs SetMode locks, and FormClosing closes it.
        /// </summary>
        private SqlConnection mCon;

        private ToolTip mTT = new ToolTip();
        private string mTTText = "Neue Suche nach SQL-Servern";

        /// <summary>
        /// Page number 1–3 passed to BenutzerModul_Anzeige.
        /// </summary>
        private int MInt_AnfaengerMenueNummer;
        
        #endregion

        #region Eigenschaften

        /// <summary>
        /// Set from the open connection's DataSource in ConnectServer, not in Modul_Ende;
        /// Modul_Abbrechen clears it.
        /// </summary>
        public string Server { get; set; }

        public string Datenbank { get; set; }

        public string Username { get; set; }

        public string Kennwort { get; set; }

        public bool integrierteSecurity { get; set; }

        public bool FIMANgefunden { get; set; }

        /// <summary>
        /// Read in Load and BtnVerbinden_Click: when true, the database panel is disabled and
        /// Weiter/Fertig are enabled as soon as a connection opens, without choosing a database.
        /// </summary>
        public bool anlegen { get; set; }

        /// <summary>
        /// True after cancelling and false after Fertig or übernehmen, so the caller can tell how
        /// the wizard ended.
        /// </summary>
        public bool abbrechen { get; set; }

        #endregion

        #region Ereignisse

        /// <summary>
        /// Resets both lists and masks the password before anything is found. Connecting and
        /// searching stay disabled until FindSQLservers runs. Checking chkIntSec (unchecked in the
        /// designer) raises CheckStateChanged, which disables the user and password boxes. The info
        /// page is shown first.
        /// </summary>
        private void FIMANEinstellungSQLServer_Load(object sender, EventArgs e)
        {
            try
            {
                lbServer.Items.Clear();
                lbDatenbanken.Items.Clear();

                txtPwd.UseSystemPasswordChar = true;

                try
                {
                    mTT.AutomaticDelay = 300;
                    mTT.AutoPopDelay = 3000;
                    mTT.InitialDelay = 300;
                    mTT.IsBalloon = true;
                    mTT.ShowAlways = true;
                    mTT.ToolTipIcon = ToolTipIcon.Info;

                    mTT.ToolTipTitle = "SQL-Server suchen";

                    mTT.SetToolTip(btnListServers, mTTText);

                    DGVsrv.AllowUserToDeleteRows = false;
                    DGVsrv.AllowUserToOrderColumns = false;
                    DGVsrv.AllowUserToResizeRows = false;
                    DGVsrv.ReadOnly = true;
                    DGVsrv.SelectionMode = DataGridViewSelectionMode.FullRowSelect;
                    DGVsrv.MultiSelect = false;

                    if (!anlegen)
                    {
                        panDatenbanken.Enabled = true;
                    }
                    else
                    {
                        panDatenbanken.Enabled = false;
                    }

                    btnVerbinden.Enabled = false;
                    btnListServers.Enabled = false;

                    chkIntSec.Checked = true;

                    Panel_ausblenden(PanelInfo);
                }
                catch (Exception ex)
                {
                    FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Einstellungen_SQL_Server:Load", ex, ex.Message, true, true);
                }
            }
            catch (Exception ex)
            {
                FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Einstellungen_SQL_Server:Load2", ex, ex.Message, true, true);
            }
        }

        /// <summary>
        /// Only an open connection is closed and disposed; a null or already closed mCon is left
        /// alone.
        /// </summary>
        private void FIMANEinstellungSQLServer_FormClosing(object sender, FormClosingEventArgs e)
        {
            if (IsOpen(mCon))
            {
                mCon.Close();
                mCon.Dispose();
            }
        }

        #endregion Ereignisse

        #region Farben

        /// <summary>
        /// Double buffering is set before the colour helpers run; btnVerbinden gets false as the
        /// third argument, unlike the other buttons.
        /// </summary>
        private void FarbenFestlegen()
        {
            DoubleBuffered = true;

            Opacity = FIMANFarben.Opacity_auslesen();

            FIMANFarben.HintergrundAnpassungForm(this, FormArt.P);
            FIMANFarben.SchriftanpassungenAlle(this, FormArt.P);

            FIMANFarben.ListBoxAnpassung(lbDatenbanken, true, FormArt.P, BorderStyle.None, FormName.Standard);
            FIMANFarben.ListBoxAnpassung(lbServer, true, FormArt.P, BorderStyle.None, FormName.Standard);

            FIMANFarben.ButtonAnpassung(btnAbbrechen, FormArt.P, true);
            FIMANFarben.ButtonAnpassung(btnAbbrechen3, FormArt.P, true);
            FIMANFarben.ButtonAnpassung(btnFertig, FormArt.P, true);
            FIMANFarben.ButtonAnpassung(btnListServers, FormArt.P, true);
            FIMANFarben.ButtonAnpassung(btnVerbinden, FormArt.P, false);
            FIMANFarben.ButtonAnpassung(btnWeiter1, FormArt.P, true);
            FIMANFarben.ButtonAnpassung(btnWeiter2, FormArt.P, true);
            FIMANFarben.ButtonAnpassung(btnZurueck2, FormArt.P, true);
            FIMANFarben.ButtonAnpassung(btnZurueck3, FormArt.P, true);

            FIMANFarben.ListViewAnpassung(DGVsrv, true, FormArt.P);
        }

        #endregion Farben

        #region Schaltflächen

        private void BtnAbbrechen3_Click(object sender, EventArgs e)
        {
            Modul_Abbrechen();
        }

        private void BtnZurueck3_Click(object sender, EventArgs e)
        {
            Panel_ausblenden(PanelServerSuche);
        }

        private void BtnFertig_Click(object sender, EventArgs e)
        {
            abbrechen = false;
            Modul_Ende();
        }

        /// <summary>
        /// Unbinds the old server view from the grid and list before a new enumeration replaces
        /// mDVservers.
        /// </summary>
        private void BtnListServers_Click(object sender, EventArgs e)
        {
            try
            {
                DGVsrv.DataSource = null;
                lbServer.DataSource = null;

                DGVsrv.Invalidate();
                lbServer.Invalidate();

                FindSQLservers();
            }
            catch (Exception ex)
            {
                FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Einstellungen_SQL_Server:btnListServers_Click", ex, ex.Message, true, true);
            }
        }

        private void BtnZurueck2_Click(object sender, EventArgs e)
        {
            Panel_ausblenden(PanelInfo);
        }

        /// <summary>
        /// Moves to page 3, the closing page with Fertig.
        /// </summary>
        private void BtnWeiter2_Click(object sender, EventArgs e)
        {
            MInt_AnfaengerMenueNummer = 3;
            BenutzerModul_Anzeige(MInt_AnfaengerMenueNummer);
        }

        /// <summary>
        /// Toggles the connection. When a connection is open, it is closed and the database list
        /// and every button that would accept a result are disabled. Otherwise ConnectServer opens
        /// a new one. Without anlegen, Weiter and Fertig stay disabled until a database is clicked.
        /// With anlegen, they follow whether the connection actually opened. SetMode then updates
        /// the caption and locks or unlocks the server inputs.
        /// </summary>
        private void BtnVerbinden_Click(object sender, EventArgs e)
        {
            if (IsOpen(mCon))
            {
                // Verbindung trennen
                mCon.Close();
                lbDatenbanken.DataSource = null;
                lbDatenbanken.Enabled = false;
                lbDatenbanken.Enabled = false; ;
                lblDBnichtGefunden.Visible = false;
                lblDBgefunden.Visible = false;
                btnFertig.Enabled = false;
                Command3.Enabled = false;
                lbDatenbanken.Enabled = false;
                btnWeiter2.Enabled = false;
            }
            else
            {
                // neue Verbindung aufbauen und Datenbanken Auflisten
                ConnectServer(sender, e);

                lbDatenbanken.Enabled = true;

                if (!anlegen)
                {
                    btnWeiter2.Enabled = false;
                    btnFertig.Enabled = false;
                }
                else
                {
                    btnWeiter2.Enabled = IsOpen(mCon);
                    btnFertig.Enabled = IsOpen(mCon);
                }
            }
            SetMode();

        }

        /// <summary>
        /// The list box Text is the display value of the clicked row, the first column of the
        /// database schema table, so this stores the database name.
        /// </summary>
        private void LbDatenbanken_Click(object sender, EventArgs e)
        {
            Datenbank = lbDatenbanken.Text;

            btnWeiter2.Enabled = true;
            btnFertig.Enabled = true;
        }

        private void Command3_Click(object sender, EventArgs e)
        {
            abbrechen = false;
            Modul_Ende();
        }

        private void BtnAbbrechen_Click(object sender, EventArgs e)
        {
            abbrechen = true;
            Modul_Abbrechen();
        }

        /// <summary>
        /// Show and Refresh paint page 2 before FindSQLservers, whose enumeration blocks the UI
        /// thread until the network search returns.
        /// </summary>
        private void BtnWeiter1_Click(object sender, EventArgs e)
        {
            try
            {
                //Startwert Nummer 2
                MInt_AnfaengerMenueNummer = 2;
                BenutzerModul_Anzeige(MInt_AnfaengerMenueNummer);

                Show();
                Refresh();

                FindSQLservers();
            }
            catch (Exception ex)
            {
                FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Einstellungen_SQL_Server:btnWeiter1_Click", ex, ex.Message, true, true);
            }
        }

        /// <summary>
        /// Login fields are only usable when Windows authentication is off; the password box always
        /// follows the user box.
        /// </summary>
        private void ChkIntSec_CheckStateChanged(object sender, EventArgs e)
        {
            txtUserID.Enabled = !chkIntSec.Checked;
            txtPwd.Enabled = txtUserID.Enabled;
        }

        #endregion Schaltflächen

        #region Anzeige

        /// <summary>
        /// Maps page numbers to panels and header text: 1 shows the info page with the back arrow
        /// disabled, 2 the server search and 3 the closing page. Any other number changes nothing.
        /// </summary>
        private void BenutzerModul_Anzeige(int LInt_Nummer)
        {
            switch (LInt_Nummer)
            {
                case 1:
                    Panel_ausblenden(PanelInfo);
                    LblPfeilZurueck.Enabled = false;
                    Label24.Text = "Datenbank";
                    break;
                case 2:
                    LblPfeilZurueck.Enabled = true;
                    Panel_ausblenden(PanelServerSuche);
                    Label24.Text = "Server suchen";
                    break;
                case 3:
                    LblPfeilZurueck.Enabled = true;
                    Panel_ausblenden(PanelServerAnlegen);
                    Label24.Text = "Assistenten beenden";
                    break;
                default:
                    break;
            }
        }

        /// <summary>
        /// Hides all three wizard panels and then shows the given one, so at most one page is
        /// visible.
        /// </summary>
        public void Panel_ausblenden(Panel pan)
        {
            PanelInfo.Visible = false;
            PanelServerSuche.Visible = false;
            PanelServerAnlegen.Visible = false;

            pan.Visible = true;
        }

        #endregion Anzeige

        #region SQL-Server

        /// <summary>
        /// GetDataSources searches the network and blocks until it returns. If no server is found,
        /// the grid and list are disabled and the position is never set, so btnVerbinden stays
        /// disabled. With at least one result, the first row is selected and
        /// mCMservers_PositionChanged enables connecting.
        /// </summary>
        private void FindSQLservers()
        {
            try
            {
                Cursor = Cursors.WaitCursor;

                btnListServers.Enabled = false;
                btnVerbinden.Enabled = false;

                lblInfoText.Text = "Suche SQL-Server, bitte warten...";
                lblInfoText.Refresh();

                SqlDataSourceEnumerator instance = SqlDataSourceEnumerator.Instance;

                mDTservers = instance.GetDataSources();

                mDVservers = new DataView(mDTservers);
                mCMservers = (CurrencyManager)BindingContext[mDVservers];

                mDVservers.AllowNew = false;
                mDVservers.AllowEdit = false;
                mDVservers.AllowDelete = false;

                DGVsrv.Enabled = mDVservers.Count > 0;
                DGVsrv.DataSource = mDVservers;
                DGVsrv.ReadOnly = true;

                lbServer.Enabled = mDVservers.Count > 0;
                lbServer.DataSource = mDVservers;
                lbServer.DisplayMember = mDVservers.Table.Columns[0].ColumnName;

                Cursor = Cursors.Default;
                if (mDVservers.Count > 0)
                {
                    mCMservers.Position = 0;
                    mCMservers_PositionChanged();
                }

                btnListServers.Enabled = true;

                lblInfoText.Text = "Ende der Datenbank-Suche";
            }
            catch (Exception ex)
            {
                FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Einstellungen_SQL_Servers:FinSQLservers", ex, ex.Message, true, true);
            }
        }

        /// <summary>
        /// Position is -1 when the view has no rows, which keeps connecting disabled.
        /// </summary>
        private void mCMservers_PositionChanged()
        {
            btnVerbinden.Enabled = mCMservers.Position > -1;
        }

        /// <summary>
        /// Builds the connection string from the current server row. For example, server "HOST"
        /// with instance "SQLEXPRESS" gives DataSource "HOST\SQLEXPRESS", and a DBNull instance (a
        /// default instance) gives just "HOST". A database is set as InitialCatalog only when the
        /// database list shows text. User ID and password are added only without integrated
        /// security. If Open fails, the message is shown and null is returned, which callers check.
        /// </summary>
        private SqlConnection OpenConnection()
        {
            Cursor = Cursors.WaitCursor;

            string SqlServer;

            SqlConnectionStringBuilder cb = new SqlConnectionStringBuilder();

            SqlServer = mDVservers[mCMservers.Position][0].ToString();
            object InstanceName = mDVservers[mCMservers.Position][1];

            if ((InstanceName != DBNull.Value))
            {
                SqlServer = SqlServer + "\\" + InstanceName.ToString();
            }

            cb.DataSource = SqlServer;

            if (lbDatenbanken.Text.Length > 0)
            {
                cb.InitialCatalog = lbDatenbanken.Text;
            }

            cb.IntegratedSecurity = chkIntSec.Checked;
            cb.PersistSecurityInfo = false;

            if (!cb.IntegratedSecurity)
            {
                cb.UserID = txtUserID.Text;
                cb.Password = txtPwd.Text;
            }

            SqlConnection cn = new SqlConnection(cb.ConnectionString);
            try
            {
                cn.Open();
            }
            catch (Exception ex)
            {
                ShowMsgBox(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
                cn = null;
            }

            Cursor = Cursors.Default;
            return cn;
        }

        /// <summary>
        /// The message box caption is the executable's file name.
        /// </summary>
        private DialogResult ShowMsgBox(string Msg, MessageBoxButtons Buttons = MessageBoxButtons.OK, MessageBoxIcon Icon = MessageBoxIcon.Asterisk)
        {
            return MessageBox.Show(this, Msg, Path.GetFileName(Application.ExecutablePath), Buttons, Icon);
        }

        /// <summary>
        /// Runs only when cboTables has a selection and mCon is open. It selects everything from
        /// the name shown in lbDatenbanken, with the name bracket-quoted by QuoteIdentifier.
        /// FillSchema with AddWithKey loads the primary key so that the SqlCommandBuilder can
        /// generate update commands.
        /// </summary>
        private void OpenTable()
        {
            if (cboTables.SelectedIndex > -1)
            {
                if (IsOpen(mCon))
                {
                    string query = "SELECT * From " + new SqlCommandBuilder().QuoteIdentifier(lbDatenbanken.Text);

                    mDA.SelectCommand = new SqlCommand(query, mCon);

                    SqlCommandBuilder scb = new SqlCommandBuilder(mDA);

                    scb.ConflictOption = ConflictOption.OverwriteChanges;

                    DataTable dt = new DataTable();

                    try
                    {
                        mDA.MissingMappingAction = MissingMappingAction.Passthrough;
                        mDA.MissingSchemaAction = MissingSchemaAction.AddWithKey;
                        mDA.FillSchema(dt, SchemaType.Source);
                        mDA.Fill(dt);
                    }
                    catch (Exception ex)
                    {
                        ShowMsgBox("Sub OpenTable" + Environment.NewLine + ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
                        return;
                    }

                    mDTdata = dt;
                    mDVdata = new DataView(mDTdata);
                    mCMdata = (CurrencyManager)BindingContext[mDVdata];



                    // Without a primary key the user is told edits are impossible, and the
                    // read-only checkbox is disabled.
                    if (mDTdata.PrimaryKey.Length < 1)
                    {
                        ShowMsgBox("Tabelle '" + lbDatenbanken.Text + "' enthält kein Primärschlüsselfeld." + Environment.NewLine +
                            "Änderungen an den Daten dieser Tabelle sind nicht möglich.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
                    }

                    chkReadOnly.Enabled = mDTdata.PrimaryKey.Length != 0;

                    // Because the box is checked here, the grid always opens read-only, and adding
                    // and deleting rows follow that state.
                    chkReadOnly.Checked = true;


                    DGV.DataSource = mDVdata;
                    DGV.AutoResizeColumns();

                    DGV.Enabled = true;
                    DGV.Visible = true;

                    DGV.ReadOnly = chkReadOnly.Checked;
                    DGV.AllowUserToAddRows = !DGV.ReadOnly;
                    DGV.AllowUserToDeleteRows = DGV.AllowUserToAddRows;
                }
            }
        }

        /// <summary>
        /// While a connection is open, the server choice, the search and the authentication inputs
        /// are locked. For example, with mCon open the button reads "Trennen" and txtUserID is
        /// disabled whatever chkIntSec shows.
        /// </summary>
        private void SetMode()
        {
            string[] ConnectText = { "Verbinden", "Trennen" };

            if (IsOpen(mCon))
            {
                btnVerbinden.Text = ConnectText[1];
            }
            else
            {
                btnVerbinden.Text = ConnectText[0];
            }

            bool MBln_Neu = !IsOpen(mCon);
            btnListServers.Enabled = MBln_Neu;
            DGVsrv.Enabled = MBln_Neu;
            lbServer.Enabled = MBln_Neu;
            chkIntSec.Enabled = MBln_Neu;
            txtUserID.Enabled = MBln_Neu && !chkIntSec.Checked;
            txtPwd.Enabled = txtUserID.Enabled;
        }

        /// <summary>
        /// Clears every result property and calls FIMANParameter.Parameter_Datenbanken_speichern
        /// before closing with abbrechen set.
        /// </summary>
        private void Modul_Abbrechen()
        {
            Server = "";
            Datenbank = "";
            Username = "";
            Kennwort = "";
            integrierteSecurity = false;
            FIMANgefunden = false;
            FIMANParameter.Parameter_Datenbanken_speichern(FIMANDatenbank.GSQLServer, NotifyIcon1);
            abbrechen = true;
            Close();
        }

        /// <summary>
        /// Copies the current inputs into the result properties; Server keeps the value
        /// ConnectServer stored from the open connection.
        /// </summary>
        private void Modul_Ende()
        {
            Datenbank = lbDatenbanken.Text;
            Username = txtUserID.Text;
            Kennwort = txtPwd.Text;
            integrierteSecurity = chkIntSec.Checked;
            FIMANgefunden = false;

            Close();
        }

        #endregion SQL-Server

        #region Datenbanken

        /// <summary>
        /// A null connection counts as not open; otherwise only the Open flag of State is tested.
        /// </summary>
        private bool IsOpen(SqlConnection Cnn)
        {
            bool MBln_Rueckgabe = false;

            if (!(Cnn is null))
            {
                MBln_Rueckgabe = (Cnn.State & ConnectionState.Open) == ConnectionState.Open;
            }
            return MBln_Rueckgabe;
        }

        /// <summary>
        /// Opens a connection and reads its "DataBases" schema collection, with one row per
        /// database and the name in column 0. It binds that list to lbDatenbanken and keeps the
        /// connection as mCon. If reading the schema fails, this connection is closed and the list
        /// is unbound while mCon stays unchanged. A failed open also just unbinds the list.
        /// </summary>
        private void ConnectServer(object sender, EventArgs e)
        {
            SqlConnection db = OpenConnection();

            if (!(db is null))
            {
                try
                {
                    
                    DataTable dtDB = db.GetSchema("DataBases");

                    mDTDataBases = dtDB;
                    mDVDataBases = new DataView(mDTDataBases);
                    mCMdatabases = (CurrencyManager)BindingContext[mDVDataBases];

                    mCon = db;

                    Server = db.DataSource;

                    lbDatenbanken.DisplayMember = mDTDataBases.Columns[0].ColumnName;
                    lbDatenbanken.DataSource = mDVDataBases;
                    lbDatenbanken.Enabled = mCMdatabases.Count > 0;


                    if (mCMdatabases.Count > 0)
                    {
                        // Called only when at least one database is listed; at this point
                        // lbDatenbanken shows the first database, which becomes the new
                        // connection's catalog.
                        mCMdatabases_PositionChanged();
                    }
                }
                catch (Exception ex)
                {
                    ShowMsgBox(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
                    if (IsOpen(db))
                    {
                        db.Close();
                    }
                    lbDatenbanken.DataSource = null;
                    lbDatenbanken.Invalidate();
                }
            }
            else
            {
                lbDatenbanken.DataSource = null;
                lbDatenbanken.Invalidate();
            }
        }

        /// <summary>
        /// Opens a second connection, now with InitialCatalog taken from lbDatenbanken.Text, and
        /// reads its "Tables" schema without keeping the result. It then closes the previous mCon
        /// and replaces it. If the open fails, mCon keeps the earlier connection.
        /// </summary>
        private void mCMdatabases_PositionChanged()
        {
            SqlConnection db = OpenConnection();
            if (!(db is null))
            {
                db.GetSchema("Tables", null);

                if (IsOpen(mCon))
                {
                    mCon.Close();
                }

                mCon = db;
            }
        }

        #endregion Datenbanken
    }
}
