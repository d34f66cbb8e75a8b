using FIMAN;
using System;
using System.Data;
using System.Data.SqlClient;
using System.Drawing;
using System.Windows.Forms;

namespace FIMAN
{
    public partial class FIMANEinstellungSQLServer : Form
    {
        #region Vom Windows Form-Designer generierter Code

        private System.ComponentModel.IContainer components;
        internal DataGridView DGV;
        internal Panel panDatenbanken;
        internal Label lblDBgefunden;
        internal Label lblDBnichtGefunden;
        internal ListBox lbDatenbanken;
        internal Label Label3;
        internal PictureBox PictureBox1;
        internal Label Label14;
        internal Label Label13;
        internal PictureBox PictureBox2;
        internal Label Label5;
        internal Label Label4;
        internal Label Label10;
        internal ListBox lbServer;
        internal Button btnWeiter2;
        internal Button btnZurueck2;
        internal Label Label11;
        internal Panel panAnmeldung;
        internal Label lblUserID;
        internal ComboBox cboTables;
        internal CheckBox chkIntSec;
        internal Label Label2;
        internal TextBox txtPwd;
        internal Button btnVerbinden;
        internal Label lblPwd;
        internal TextBox txtUserID;
        internal Panel PanelServerAnlegen;
        internal Label Label7;
        internal Label Label6;
        internal Button btnZurueck3;
        internal Button btnFertig;
        internal Button btnAbbrechen3;
        internal Label Label24;
        internal Panel PanelServerSuche;
        internal Label lblInfoText;
        internal DataGridView DGVsrv;
        internal Label Label1;
        internal Button btnListServers;
        internal CheckBox chkReadOnly;
        internal Label Label12;
        internal Button Command3;
        internal Panel PanelInfo;
        internal Button btnWeiter1;
        internal Button btnAbbrechen;
        private NotifyIcon NotifyIcon1;
        internal Label LblPfeilZurueck;

        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
                components.Dispose();
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FIMANEinstellungSQLServer));
            this.DGV = new DataGridView();
            this.panDatenbanken = new Panel();
            this.lblDBgefunden = new Label();
            this.lblDBnichtGefunden = new Label();
            this.lbDatenbanken = new ListBox();
            this.Label3 = new Label();
            this.PictureBox1 = new PictureBox();
            this.Label14 = new Label();
            this.Label13 = new Label();
            this.PictureBox2 = new PictureBox();
            this.Label5 = new Label();
            this.Label4 = new Label();
            this.Label10 = new Label();
            this.lbServer = new ListBox();
            this.btnWeiter2 = new Button();
            this.btnZurueck2 = new Button();
            this.Label11 = new Label();
            this.panAnmeldung = new Panel();
            this.lblUserID = new Label();
            this.cboTables = new ComboBox();
            this.chkIntSec = new CheckBox();
            this.Label2 = new Label();
            this.txtPwd = new TextBox();
            this.btnVerbinden = new Button();
            this.lblPwd = new Label();
            this.txtUserID = new TextBox();
            this.PanelServerAnlegen = new Panel();
            this.Label7 = new Label();
            this.Label6 = new Label();
            this.btnZurueck3 = new Button();
            this.btnFertig = new Button();
            this.btnAbbrechen3 = new Button();
            this.Label24 = new Label();
            this.PanelServerSuche = new Panel();
            this.lblInfoText = new Label();
            this.Label1 = new Label();
            this.btnListServers = new Button();
            this.chkReadOnly = new CheckBox();
            this.DGVsrv = new DataGridView();
            this.Label12 = new Label();
            this.Command3 = new Button();
            this.PanelInfo = new Panel();
            this.btnWeiter1 = new Button();
            this.btnAbbrechen = new Button();
            this.NotifyIcon1 = new System.Windows.Forms.NotifyIcon(this.components);
            this.LblPfeilZurueck = new Label();
            ((System.ComponentModel.ISupportInitialize)this.DGV).BeginInit();
            this.panDatenbanken.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)this.PictureBox1).BeginInit();
            ((System.ComponentModel.ISupportInitialize)this.PictureBox2).BeginInit();
            this.panAnmeldung.SuspendLayout();
            this.PanelServerAnlegen.SuspendLayout();
            this.PanelServerSuche.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)this.DGVsrv).BeginInit();
            this.PanelInfo.SuspendLayout();
            this.SuspendLayout();
            // 
            // DGV
            // 
            this.DGV.Anchor = ((AnchorStyles)((((AnchorStyles.Top | AnchorStyles.Bottom) 
            | AnchorStyles.Left) 
            | AnchorStyles.Right)));
            this.DGV.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.DGV.Location = new Point(408, 25);
            this.DGV.Margin = new Padding(4, 5, 4, 5);
            this.DGV.Name = "DGV";
            this.DGV.RowHeadersWidth = 62;
            this.DGV.Size = new Size(4, 257);
            this.DGV.TabIndex = 47;
            this.DGV.Visible = false;
            // 
            // panDatenbanken
            // 
            this.panDatenbanken.Controls.Add(this.lblDBgefunden);
            this.panDatenbanken.Controls.Add(this.DGV);
            this.panDatenbanken.Controls.Add(this.lblDBnichtGefunden);
            this.panDatenbanken.Controls.Add(this.lbDatenbanken);
            this.panDatenbanken.Location = new Point(522, 125);
            this.panDatenbanken.Margin = new Padding(4, 5, 4, 5);
            this.panDatenbanken.Name = "panDatenbanken";
            this.panDatenbanken.Size = new Size(412, 303);
            this.panDatenbanken.TabIndex = 62;
            // 
            // lblDBgefunden
            // 
            this.lblDBgefunden.AutoSize = true;
            this.lblDBgefunden.ImeMode = ImeMode.NoControl;
            this.lblDBgefunden.Location = new Point(0, 0);
            this.lblDBgefunden.Margin = new Padding(4, 0, 4, 0);
            this.lblDBgefunden.Name = "lblDBgefunden";
            this.lblDBgefunden.Size = new Size(104, 20);
            this.lblDBgefunden.TabIndex = 41;
            this.lblDBgefunden.Text = "DB gefunden";
            // 
            // lblDBnichtGefunden
            // 
            this.lblDBnichtGefunden.AutoSize = true;
            this.lblDBnichtGefunden.ImeMode = ImeMode.NoControl;
            this.lblDBnichtGefunden.Location = new Point(250, 0);
            this.lblDBnichtGefunden.Margin = new Padding(4, 0, 4, 0);
            this.lblDBnichtGefunden.Name = "lblDBnichtGefunden";
            this.lblDBnichtGefunden.Size = new Size(146, 20);
            this.lblDBnichtGefunden.TabIndex = 42;
            this.lblDBnichtGefunden.Text = "keine DB gefunden";
            this.lblDBnichtGefunden.Visible = false;
            // 
            // lbDatenbanken
            // 
            this.lbDatenbanken.BackColor = Color.FromArgb(31, 36, 42);
            this.lbDatenbanken.BorderStyle = BorderStyle.FixedSingle;
            this.lbDatenbanken.ForeColor = Color.Yellow;
            this.lbDatenbanken.FormattingEnabled = true;
            this.lbDatenbanken.ItemHeight = 20;
            this.lbDatenbanken.Location = new Point(0, 25);
            this.lbDatenbanken.Margin = new Padding(4, 5, 4, 5);
            this.lbDatenbanken.Name = "lbDatenbanken";
            this.lbDatenbanken.Size = new Size(404, 262);
            this.lbDatenbanken.TabIndex = 49;
            this.lbDatenbanken.Click += new EventHandler(this.LbDatenbanken_Click);
            // 
            // Label3
            // 
            this.Label3.ImeMode = ImeMode.NoControl;
            this.Label3.Location = new Point(104, 432);
            this.Label3.Margin = new Padding(4, 0, 4, 0);
            this.Label3.Name = "Label3";
            this.Label3.Size = new Size(482, 60);
            this.Label3.TabIndex = 94;
            this.Label3.Text = "Für die Suche nach einem SQL-Server, muß der Dienst 'SQL Server-Browser' aktiviert sein.";
            // 
            // PictureBox1
            // 
            this.PictureBox1.ImeMode = ImeMode.NoControl;
            this.PictureBox1.Location = new Point(30, 429);
            this.PictureBox1.Margin = new Padding(4, 5, 4, 5);
            this.PictureBox1.Name = "PictureBox1";
            this.PictureBox1.Size = new Size(48, 48);
            this.PictureBox1.SizeMode = PictureBoxSizeMode.AutoSize;
            this.PictureBox1.TabIndex = 93;
            this.PictureBox1.TabStop = false;
            // 
            // Label14
            // 
            this.Label14.ImeMode = ImeMode.NoControl;
            this.Label14.Location = new Point(104, 351);
            this.Label14.Margin = new Padding(4, 0, 4, 0);
            this.Label14.Name = "Label14";
            this.Label14.Size = new Size(795, 60);
            this.Label14.TabIndex = 92;
            this.Label14.Text = "Bei der Installation von SQL-Server-Express sollte der hier angemeldete Benutzer als 'SQL Server-Administrator' angelegt werden, bzw. ein bekannter Kontenname mit bekanntem Kennwort angelegt werden.";
            // 
            // Label13
            // 
            this.Label13.ImeMode = ImeMode.NoControl;
            this.Label13.Location = new Point(104, 277);
            this.Label13.Margin = new Padding(4, 0, 4, 0);
            this.Label13.Name = "Label13";
            this.Label13.Size = new Size(789, 62);
            this.Label13.TabIndex = 91;
            this.Label13.Text = "Bei der Installation von SQL-Server-Express wird eine Standard-Instanz mit der Bezeichnung 'SQLExpress' vorausgesetzt.";
            // 
            // PictureBox2
            // 
            this.PictureBox2.ImeMode = ImeMode.NoControl;
            this.PictureBox2.Location = new Point(30, 105);
            this.PictureBox2.Margin = new Padding(4, 5, 4, 5);
            this.PictureBox2.Name = "PictureBox2";
            this.PictureBox2.Size = new Size(48, 48);
            this.PictureBox2.SizeMode = PictureBoxSizeMode.AutoSize;
            this.PictureBox2.TabIndex = 90;
            this.PictureBox2.TabStop = false;
            // 
            // Label5
            // 
            this.Label5.ImeMode = ImeMode.NoControl;
            this.Label5.Location = new Point(104, 178);
            this.Label5.Margin = new Padding(4, 0, 4, 0);
            this.Label5.Name = "Label5";
            this.Label5.Size = new Size(795, 86);
            this.Label5.TabIndex = 89;
            this.Label5.Text = resources.GetString("Label5.Text");
            // 
            // Label4
            // 
            this.Label4.ImeMode = ImeMode.NoControl;
            this.Label4.Location = new Point(104, 105);
            this.Label4.Margin = new Padding(4, 0, 4, 0);
            this.Label4.Name = "Label4";
            this.Label4.Size = new Size(789, 62);
            this.Label4.TabIndex = 88;
            this.Label4.Text = "Bitte beachten Sie, daß Sie eine Berechtigung auf dem SQL-Server haben. Fragen Sie Ihren Administrator bzw. Systembetreuer.";
            // 
            // Label10
            // 
            this.Label10.AutoSize = true;
            this.Label10.ImeMode = ImeMode.NoControl;
            this.Label10.Location = new Point(24, 62);
            this.Label10.Margin = new Padding(4, 0, 4, 0);
            this.Label10.Name = "Label10";
            this.Label10.Size = new Size(732, 20);
            this.Label10.TabIndex = 60;
            this.Label10.Text = "Mit diesem Assistenten legen Sie eine Datenbank auf einem SQL-Server oder SQL-Server-Express an.";
            // 
            // lbServer
            // 
            this.lbServer.BackColor = Color.FromArgb(31, 36, 42);
            this.lbServer.BorderStyle = BorderStyle.FixedSingle;
            this.lbServer.ForeColor = Color.Yellow;
            this.lbServer.FormattingEnabled = true;
            this.lbServer.ItemHeight = 20;
            this.lbServer.Location = new Point(12, 148);
            this.lbServer.Margin = new Padding(4, 5, 4, 5);
            this.lbServer.Name = "lbServer";
            this.lbServer.Size = new Size(500, 122);
            this.lbServer.TabIndex = 61;
            // 
            // btnWeiter2
            // 
            this.btnWeiter2.Anchor = ((AnchorStyles)((AnchorStyles.Bottom | AnchorStyles.Right)));
            this.btnWeiter2.BackColor = Color.Transparent;
            this.btnWeiter2.Enabled = false;
            this.btnWeiter2.ForeColor = SystemColors.ControlText;
            this.btnWeiter2.ImeMode = ImeMode.NoControl;
            this.btnWeiter2.Location = new Point(780, 698);
            this.btnWeiter2.Margin = new Padding(4, 5, 4, 5);
            this.btnWeiter2.Name = "btnWeiter2";
            this.btnWeiter2.Size = new Size(156, 62);
            this.btnWeiter2.TabIndex = 54;
            this.btnWeiter2.Text = "Weiter";
            this.btnWeiter2.TextAlign = ContentAlignment.MiddleRight;
            this.btnWeiter2.UseVisualStyleBackColor = false;
            this.btnWeiter2.Click += new EventHandler(this.BtnWeiter2_Click);
            // 
            // btnZurueck2
            // 
            this.btnZurueck2.Anchor = ((AnchorStyles)((AnchorStyles.Bottom | AnchorStyles.Right)));
            this.btnZurueck2.BackColor = Color.Transparent;
            this.btnZurueck2.Enabled = false;
            this.btnZurueck2.ForeColor = SystemColors.ControlText;
            this.btnZurueck2.ImeMode = ImeMode.NoControl;
            this.btnZurueck2.Location = new Point(615, 698);
            this.btnZurueck2.Margin = new Padding(4, 5, 4, 5);
            this.btnZurueck2.Name = "btnZurueck2";
            this.btnZurueck2.Size = new Size(156, 62);
            this.btnZurueck2.TabIndex = 53;
            this.btnZurueck2.Text = "Zurück";
            this.btnZurueck2.TextAlign = ContentAlignment.MiddleRight;
            this.btnZurueck2.UseVisualStyleBackColor = false;
            this.btnZurueck2.Visible = false;
            this.btnZurueck2.Click += new EventHandler(this.BtnZurueck2_Click);
            // 
            // Label11
            // 
            this.Label11.AutoSize = true;
            this.Label11.Font = new Font("Microsoft Sans Serif", 12F, FontStyle.Bold);
            this.Label11.ImeMode = ImeMode.NoControl;
            this.Label11.Location = new Point(12, 12);
            this.Label11.Margin = new Padding(4, 0, 4, 0);
            this.Label11.Name = "Label11";
            this.Label11.Size = new Size(300, 29);
            this.Label11.TabIndex = 59;
            this.Label11.Text = "Datenbankserver suchen";
            // 
            // panAnmeldung
            // 
            this.panAnmeldung.Controls.Add(this.lblUserID);
            this.panAnmeldung.Controls.Add(this.cboTables);
            this.panAnmeldung.Controls.Add(this.chkIntSec);
            this.panAnmeldung.Controls.Add(this.Label2);
            this.panAnmeldung.Controls.Add(this.txtPwd);
            this.panAnmeldung.Controls.Add(this.btnVerbinden);
            this.panAnmeldung.Controls.Add(this.lblPwd);
            this.panAnmeldung.Controls.Add(this.txtUserID);
            this.panAnmeldung.Location = new Point(12, 275);
            this.panAnmeldung.Margin = new Padding(4, 5, 4, 5);
            this.panAnmeldung.Name = "panAnmeldung";
            this.panAnmeldung.Size = new Size(501, 145);
            this.panAnmeldung.TabIndex = 60;
            // 
            // lblUserID
            // 
            this.lblUserID.AutoSize = true;
            this.lblUserID.ImeMode = ImeMode.NoControl;
            this.lblUserID.Location = new Point(6, 0);
            this.lblUserID.Margin = new Padding(4, 0, 4, 0);
            this.lblUserID.Name = "lblUserID";
            this.lblUserID.Size = new Size(60, 20);
            this.lblUserID.TabIndex = 28;
            this.lblUserID.Text = "UserID";
            // 
            // cboTables
            // 
            this.cboTables.BackColor = Color.FromArgb(31, 36, 42);
            this.cboTables.FlatStyle = FlatStyle.Popup;
            this.cboTables.Font = new Font("Microsoft Sans Serif", 11.25F);
            this.cboTables.ForeColor = Color.Yellow;
            this.cboTables.FormattingEnabled = true;
            this.cboTables.Location = new Point(438, 112);
            this.cboTables.Margin = new Padding(4, 5, 4, 5);
            this.cboTables.Name = "cboTables";
            this.cboTables.Size = new Size(94, 37);
            this.cboTables.TabIndex = 36;
            this.cboTables.Visible = false;
            // 
            // chkIntSec
            // 
            this.chkIntSec.AutoSize = true;
            this.chkIntSec.Font = new Font("Microsoft Sans Serif", 12F);
            this.chkIntSec.ImeMode = ImeMode.NoControl;
            this.chkIntSec.Location = new Point(237, 25);
            this.chkIntSec.Margin = new Padding(4, 5, 4, 5);
            this.chkIntSec.Name = "chkIntSec";
            this.chkIntSec.Size = new Size(262, 33);
            this.chkIntSec.TabIndex = 32;
            this.chkIntSec.Text = "Integrierte Sicherheit";
            this.chkIntSec.UseVisualStyleBackColor = true;
            this.chkIntSec.CheckStateChanged += new EventHandler(this.ChkIntSec_CheckStateChanged);
            // 
            // Label2
            // 
            this.Label2.AutoSize = true;
            this.Label2.ImeMode = ImeMode.NoControl;
            this.Label2.Location = new Point(438, 88);
            this.Label2.Margin = new Padding(4, 0, 4, 0);
            this.Label2.Name = "Label2";
            this.Label2.Size = new Size(60, 20);
            this.Label2.TabIndex = 37;
            this.Label2.Text = "Tabelle";
            this.Label2.Visible = false;
            // 
            // txtPwd
            // 
            this.txtPwd.BackColor = Color.FromArgb(31, 36, 42);
            this.txtPwd.BorderStyle = BorderStyle.FixedSingle;
            this.txtPwd.Font = new Font("Microsoft Sans Serif", 12F);
            this.txtPwd.ForeColor = Color.Yellow;
            this.txtPwd.Location = new Point(0, 94);
            this.txtPwd.Margin = new Padding(4, 5, 4, 5);
            this.txtPwd.Name = "txtPwd";
            this.txtPwd.Size = new Size(227, 35);
            this.txtPwd.TabIndex = 31;
            // 
            // btnVerbinden
            // 
            this.btnVerbinden.BackColor = Color.Transparent;
            this.btnVerbinden.Enabled = false;
            this.btnVerbinden.ForeColor = SystemColors.ControlText;
            this.btnVerbinden.Location = new Point(237, 75);
            this.btnVerbinden.Margin = new Padding(4, 5, 4, 5);
            this.btnVerbinden.Name = "btnVerbinden";
            this.btnVerbinden.Size = new Size(192, 58);
            this.btnVerbinden.TabIndex = 27;
            this.btnVerbinden.Text = "Verbinden";
            this.btnVerbinden.TextAlign = ContentAlignment.MiddleRight;
            this.btnVerbinden.UseVisualStyleBackColor = false;
            this.btnVerbinden.Click += new EventHandler(this.BtnVerbinden_Click);
            // 
            // lblPwd
            // 
            this.lblPwd.AutoSize = true;
            this.lblPwd.ImeMode = ImeMode.NoControl;
            this.lblPwd.Location = new Point(2, 69);
            this.lblPwd.Margin = new Padding(4, 0, 4, 0);
            this.lblPwd.Name = "lblPwd";
            this.lblPwd.Size = new Size(78, 20);
            this.lblPwd.TabIndex = 29;
            this.lblPwd.Text = "Password";
            // 
            // txtUserID
            // 
            this.txtUserID.BackColor = Color.FromArgb(31, 36, 42);
            this.txtUserID.BorderStyle = BorderStyle.FixedSingle;
            this.txtUserID.Font = new Font("Microsoft Sans Serif", 12F);
            this.txtUserID.ForeColor = Color.Yellow;
            this.txtUserID.Location = new Point(0, 25);
            this.txtUserID.Margin = new Padding(4, 5, 4, 5);
            this.txtUserID.Name = "txtUserID";
            this.txtUserID.Size = new Size(227, 35);
            this.txtUserID.TabIndex = 30;
            // 
            // PanelServerAnlegen
            // 
            this.PanelServerAnlegen.Anchor = ((AnchorStyles)((((AnchorStyles.Top | AnchorStyles.Bottom) 
            | AnchorStyles.Left) 
            | AnchorStyles.Right)));
            this.PanelServerAnlegen.BackColor = Color.Transparent;
            this.PanelServerAnlegen.Controls.Add(this.Label7);
            this.PanelServerAnlegen.Controls.Add(this.Label6);
            this.PanelServerAnlegen.Controls.Add(this.btnZurueck3);
            this.PanelServerAnlegen.Controls.Add(this.btnFertig);
            this.PanelServerAnlegen.Controls.Add(this.btnAbbrechen3);
            this.PanelServerAnlegen.ForeColor = Color.White;
            this.PanelServerAnlegen.Location = new Point(-2, 74);
            this.PanelServerAnlegen.Margin = new Padding(4, 5, 4, 5);
            this.PanelServerAnlegen.Name = "PanelServerAnlegen";
            this.PanelServerAnlegen.Size = new Size(948, 778);
            this.PanelServerAnlegen.TabIndex = 96;
            // 
            // Label7
            // 
            this.Label7.AutoSize = true;
            this.Label7.ImeMode = ImeMode.NoControl;
            this.Label7.Location = new Point(72, 246);
            this.Label7.Margin = new Padding(4, 0, 4, 0);
            this.Label7.Name = "Label7";
            this.Label7.Size = new Size(424, 20);
            this.Label7.TabIndex = 58;
            this.Label7.Text = "Die Einstellungen werden nun entsprechend übernommen.";
            // 
            // Label6
            // 
            this.Label6.AutoSize = true;
            this.Label6.Font = new Font("Microsoft Sans Serif", 12F, FontStyle.Bold);
            this.Label6.ImeMode = ImeMode.NoControl;
            this.Label6.Location = new Point(12, 12);
            this.Label6.Margin = new Padding(4, 0, 4, 0);
            this.Label6.Name = "Label6";
            this.Label6.Size = new Size(238, 29);
            this.Label6.TabIndex = 57;
            this.Label6.Text = "Datenbank anlegen";
            // 
            // btnZurueck3
            // 
            this.btnZurueck3.Anchor = ((AnchorStyles)((AnchorStyles.Bottom | AnchorStyles.Right)));
            this.btnZurueck3.BackColor = Color.Transparent;
            this.btnZurueck3.Enabled = false;
            this.btnZurueck3.ForeColor = SystemColors.ControlText;
            this.btnZurueck3.ImageAlign = ContentAlignment.MiddleLeft;
            this.btnZurueck3.ImeMode = ImeMode.NoControl;
            this.btnZurueck3.Location = new Point(615, 698);
            this.btnZurueck3.Margin = new Padding(4, 5, 4, 5);
            this.btnZurueck3.Name = "btnZurueck3";
            this.btnZurueck3.Size = new Size(156, 62);
            this.btnZurueck3.TabIndex = 56;
            this.btnZurueck3.Text = "Zurück";
            this.btnZurueck3.TextAlign = ContentAlignment.MiddleRight;
            this.btnZurueck3.UseVisualStyleBackColor = false;
            this.btnZurueck3.Visible = false;
            this.btnZurueck3.Click += new EventHandler(this.BtnZurueck3_Click);
            // 
            // btnFertig
            // 
            this.btnFertig.Anchor = ((AnchorStyles)((AnchorStyles.Bottom | AnchorStyles.Right)));
            this.btnFertig.BackColor = Color.Transparent;
            this.btnFertig.Enabled = false;
            this.btnFertig.ForeColor = SystemColors.ControlText;
            this.btnFertig.ImageAlign = ContentAlignment.MiddleLeft;
            this.btnFertig.ImeMode = ImeMode.NoControl;
            this.btnFertig.Location = new Point(780, 698);
            this.btnFertig.Margin = new Padding(4, 5, 4, 5);
            this.btnFertig.Name = "btnFertig";
            this.btnFertig.Size = new Size(156, 62);
            this.btnFertig.TabIndex = 46;
            this.btnFertig.Text = "Fertig";
            this.btnFertig.TextAlign = ContentAlignment.MiddleRight;
            this.btnFertig.UseVisualStyleBackColor = false;
            this.btnFertig.Click += new EventHandler(this.BtnFertig_Click);
            // 
            // btnAbbrechen3
            // 
            this.btnAbbrechen3.Anchor = ((AnchorStyles)((AnchorStyles.Bottom | AnchorStyles.Left)));
            this.btnAbbrechen3.BackColor = Color.Transparent;
            this.btnAbbrechen3.ForeColor = SystemColors.ControlText;
            this.btnAbbrechen3.ImageAlign = ContentAlignment.MiddleLeft;
            this.btnAbbrechen3.ImeMode = ImeMode.NoControl;
            this.btnAbbrechen3.Location = new Point(16, 698);
            this.btnAbbrechen3.Margin = new Padding(4, 5, 4, 5);
            this.btnAbbrechen3.Name = "btnAbbrechen3";
            this.btnAbbrechen3.Size = new Size(156, 62);
            this.btnAbbrechen3.TabIndex = 33;
            this.btnAbbrechen3.Text = "Abbrechen";
            this.btnAbbrechen3.TextAlign = ContentAlignment.MiddleRight;
            this.btnAbbrechen3.UseVisualStyleBackColor = false;
            this.btnAbbrechen3.Click += new EventHandler(this.BtnAbbrechen3_Click);
            // 
            // Label24
            // 
            this.Label24.AutoSize = true;
            this.Label24.Font = new Font("Microsoft Sans Serif", 8.25F);
            this.Label24.ForeColor = Color.White;
            this.Label24.ImageAlign = ContentAlignment.MiddleLeft;
            this.Label24.ImeMode = ImeMode.NoControl;
            this.Label24.Location = new Point(151, 9);
            this.Label24.Margin = new Padding(4, 0, 4, 0);
            this.Label24.Name = "Label24";
            this.Label24.Size = new Size(195, 20);
            this.Label24.TabIndex = 97;
            this.Label24.Text = "Datenbankserver suchen";
            this.Label24.TextAlign = ContentAlignment.MiddleLeft;
            // 
            // PanelServerSuche
            // 
            this.PanelServerSuche.Anchor = ((AnchorStyles)((((AnchorStyles.Top | AnchorStyles.Bottom) 
            | AnchorStyles.Left) 
            | AnchorStyles.Right)));
            this.PanelServerSuche.BackColor = Color.Transparent;
            this.PanelServerSuche.Controls.Add(this.lblInfoText);
            this.PanelServerSuche.Controls.Add(this.lbServer);
            this.PanelServerSuche.Controls.Add(this.btnWeiter2);
            this.PanelServerSuche.Controls.Add(this.Label1);
            this.PanelServerSuche.Controls.Add(this.btnZurueck2);
            this.PanelServerSuche.Controls.Add(this.btnListServers);
            this.PanelServerSuche.Controls.Add(this.chkReadOnly);
            this.PanelServerSuche.Controls.Add(this.Label11);
            this.PanelServerSuche.Controls.Add(this.panAnmeldung);
            this.PanelServerSuche.Controls.Add(this.DGVsrv);
            this.PanelServerSuche.Controls.Add(this.panDatenbanken);
            this.PanelServerSuche.ForeColor = Color.White;
            this.PanelServerSuche.Location = new Point(-2, 74);
            this.PanelServerSuche.Margin = new Padding(4, 5, 4, 5);
            this.PanelServerSuche.Name = "PanelServerSuche";
            this.PanelServerSuche.Size = new Size(948, 778);
            this.PanelServerSuche.TabIndex = 95;
            // 
            // lblInfoText
            // 
            this.lblInfoText.ImeMode = ImeMode.NoControl;
            this.lblInfoText.Location = new Point(249, 446);
            this.lblInfoText.Margin = new Padding(4, 0, 4, 0);
            this.lblInfoText.Name = "lblInfoText";
            this.lblInfoText.Size = new Size(357, 62);
            this.lblInfoText.TabIndex = 48;
            // 
            // Label1
            // 
            this.Label1.ImeMode = ImeMode.NoControl;
            this.Label1.Location = new Point(12, 86);
            this.Label1.Margin = new Padding(4, 0, 4, 0);
            this.Label1.Name = "Label1";
            this.Label1.Size = new Size(430, 57);
            this.Label1.TabIndex = 35;
            this.Label1.Text = "Bitte wählen Sie hier einen SQL-Server aus, auf dem die Datenbanken abgelegt bzw. angelegt werden sollen.";
            // 
            // btnListServers
            // 
            this.btnListServers.Anchor = ((AnchorStyles)((AnchorStyles.Bottom | AnchorStyles.Left)));
            this.btnListServers.BackColor = Color.Transparent;
            this.btnListServers.ForeColor = SystemColors.ControlText;
            this.btnListServers.Location = new Point(12, 698);
            this.btnListServers.Margin = new Padding(4, 5, 4, 5);
            this.btnListServers.Name = "btnListServers";
            this.btnListServers.Size = new Size(228, 62);
            this.btnListServers.TabIndex = 23;
            this.btnListServers.Text = "SQL-Server suchen";
            this.btnListServers.TextAlign = ContentAlignment.MiddleRight;
            this.btnListServers.UseVisualStyleBackColor = false;
            this.btnListServers.Click += new EventHandler(this.BtnListServers_Click);
            // 
            // chkReadOnly
            // 
            this.chkReadOnly.Anchor = ((AnchorStyles)((AnchorStyles.Top | AnchorStyles.Right)));
            this.chkReadOnly.AutoSize = true;
            this.chkReadOnly.ImeMode = ImeMode.NoControl;
            this.chkReadOnly.Location = new Point(1167, 474);
            this.chkReadOnly.Margin = new Padding(4, 5, 4, 5);
            this.chkReadOnly.Name = "chkReadOnly";
            this.chkReadOnly.Size = new Size(156, 24);
            this.chkReadOnly.TabIndex = 38;
            this.chkReadOnly.Text = "schreibgeschützt";
            this.chkReadOnly.TextAlign = ContentAlignment.MiddleCenter;
            this.chkReadOnly.UseVisualStyleBackColor = true;
            // 
            // DGVsrv
            // 
            this.DGVsrv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.DGVsrv.Location = new Point(428, 12);
            this.DGVsrv.Margin = new Padding(4, 5, 4, 5);
            this.DGVsrv.Name = "DGVsrv";
            this.DGVsrv.RowHeadersWidth = 62;
            this.DGVsrv.Size = new Size(420, 138);
            this.DGVsrv.TabIndex = 24;
            this.DGVsrv.Visible = false;
            // 
            // Label12
            // 
            this.Label12.AutoSize = true;
            this.Label12.Font = new Font("Microsoft Sans Serif", 12F, FontStyle.Bold);
            this.Label12.ImeMode = ImeMode.NoControl;
            this.Label12.Location = new Point(24, 12);
            this.Label12.Margin = new Padding(4, 0, 4, 0);
            this.Label12.Name = "Label12";
            this.Label12.Size = new Size(238, 29);
            this.Label12.TabIndex = 59;
            this.Label12.Text = "Datenbank anlegen";
            // 
            // Command3
            // 
            this.Command3.Anchor = ((AnchorStyles)((AnchorStyles.Bottom | AnchorStyles.Right)));
            this.Command3.BackColor = Color.Transparent;
            this.Command3.Enabled = false;
            this.Command3.ForeColor = SystemColors.ControlText;
            this.Command3.ImageAlign = ContentAlignment.MiddleLeft;
            this.Command3.ImeMode = ImeMode.NoControl;
            this.Command3.Location = new Point(450, 698);
            this.Command3.Margin = new Padding(4, 5, 4, 5);
            this.Command3.Name = "Command3";
            this.Command3.Size = new Size(156, 62);
            this.Command3.TabIndex = 34;
            this.Command3.Text = "übernehmen";
            this.Command3.TextAlign = ContentAlignment.MiddleRight;
            this.Command3.UseVisualStyleBackColor = false;
            this.Command3.Visible = false;
            this.Command3.Click += new EventHandler(this.Command3_Click);
            // 
            // PanelInfo
            // 
            this.PanelInfo.Anchor = ((AnchorStyles)((((AnchorStyles.Top | AnchorStyles.Bottom) 
            | AnchorStyles.Left) 
            | AnchorStyles.Right)));
            this.PanelInfo.BackColor = Color.Transparent;
            this.PanelInfo.Controls.Add(this.Label3);
            this.PanelInfo.Controls.Add(this.PictureBox1);
            this.PanelInfo.Controls.Add(this.Label14);
            this.PanelInfo.Controls.Add(this.Label13);
            this.PanelInfo.Controls.Add(this.PictureBox2);
            this.PanelInfo.Controls.Add(this.Label5);
            this.PanelInfo.Controls.Add(this.Label4);
            this.PanelInfo.Controls.Add(this.Label10);
            this.PanelInfo.Controls.Add(this.Label12);
            this.PanelInfo.Controls.Add(this.btnWeiter1);
            this.PanelInfo.Controls.Add(this.btnAbbrechen);
            this.PanelInfo.Controls.Add(this.Command3);
            this.PanelInfo.ForeColor = Color.White;
            this.PanelInfo.Location = new Point(-2, 74);
            this.PanelInfo.Margin = new Padding(4, 5, 4, 5);
            this.PanelInfo.Name = "PanelInfo";
            this.PanelInfo.Size = new Size(948, 778);
            this.PanelInfo.TabIndex = 94;
            // 
            // btnWeiter1
            // 
            this.btnWeiter1.Anchor = ((AnchorStyles)((AnchorStyles.Bottom | AnchorStyles.Right)));
            this.btnWeiter1.BackColor = Color.Transparent;
            this.btnWeiter1.ForeColor = SystemColors.ControlText;
            this.btnWeiter1.ImageAlign = ContentAlignment.MiddleLeft;
            this.btnWeiter1.ImeMode = ImeMode.NoControl;
            this.btnWeiter1.Location = new Point(780, 698);
            this.btnWeiter1.Margin = new Padding(4, 5, 4, 5);
            this.btnWeiter1.Name = "btnWeiter1";
            this.btnWeiter1.Size = new Size(156, 62);
            this.btnWeiter1.TabIndex = 52;
            this.btnWeiter1.Text = "Weiter";
            this.btnWeiter1.TextAlign = ContentAlignment.MiddleRight;
            this.btnWeiter1.UseVisualStyleBackColor = false;
            this.btnWeiter1.Click += new EventHandler(this.BtnWeiter1_Click);
            // 
            // btnAbbrechen
            // 
            this.btnAbbrechen.Anchor = ((AnchorStyles)((AnchorStyles.Bottom | AnchorStyles.Right)));
            this.btnAbbrechen.BackColor = Color.Transparent;
            this.btnAbbrechen.ForeColor = SystemColors.ControlText;
            this.btnAbbrechen.ImageAlign = ContentAlignment.MiddleLeft;
            this.btnAbbrechen.ImeMode = ImeMode.NoControl;
            this.btnAbbrechen.Location = new Point(615, 698);
            this.btnAbbrechen.Margin = new Padding(4, 5, 4, 5);
            this.btnAbbrechen.Name = "btnAbbrechen";
            this.btnAbbrechen.Size = new Size(156, 62);
            this.btnAbbrechen.TabIndex = 51;
            this.btnAbbrechen.Text = "Abbrechen";
            this.btnAbbrechen.TextAlign = ContentAlignment.MiddleRight;
            this.btnAbbrechen.UseVisualStyleBackColor = false;
            this.btnAbbrechen.Click += new EventHandler(this.BtnAbbrechen_Click);
            // 
            // NotifyIcon1
            // 
            this.NotifyIcon1.Text = "notifyIcon1";
            this.NotifyIcon1.Visible = true;
            // 
            // LblPfeilZurueck
            // 
            this.LblPfeilZurueck.Enabled = false;
            this.LblPfeilZurueck.Image = Properties.Resources.Vista_links;
            this.LblPfeilZurueck.ImeMode = ImeMode.NoControl;
            this.LblPfeilZurueck.Location = new Point(10, 9);
            this.LblPfeilZurueck.Name = "LblPfeilZurueck";
            this.LblPfeilZurueck.Size = new Size(62, 57);
            this.LblPfeilZurueck.TabIndex = 99;
            // 
            // FIMANEinstellungSQLServer
            // 
            this.AutoScaleDimensions = new SizeF(9.0F, 20.0F);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.BackColor = Color.FromArgb(31, 36, 42);
            ClientSize = new Size(945, 851);
            this.Controls.Add(this.LblPfeilZurueck);
            this.Controls.Add(this.Label24);
            this.Controls.Add(this.PanelInfo);
            this.Controls.Add(this.PanelServerAnlegen);
            this.Controls.Add(this.PanelServerSuche);
            this.FormBorderStyle = FormBorderStyle.FixedSingle;
            this.Icon = (Icon)resources.GetObject("$this.Icon");
            this.Name = "FIMANEinstellungSQLServer";
            this.Text = "Einstellungen für SQL Server";
            this.FormClosing += new FormClosingEventHandler(this.FIMANEinstellungSQLServer_FormClosing);
            this.Load += new EventHandler(this.FIMANEinstellungSQLServer_Load);
            ((System.ComponentModel.ISupportInitialize)this.DGV).EndInit();
            this.panDatenbanken.ResumeLayout(false);
            this.panDatenbanken.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)this.PictureBox1).EndInit();
            ((System.ComponentModel.ISupportInitialize)this.PictureBox2).EndInit();
            this.panAnmeldung.ResumeLayout(false);
            this.panAnmeldung.PerformLayout();
            this.PanelServerAnlegen.ResumeLayout(false);
            this.PanelServerAnlegen.PerformLayout();
            this.PanelServerSuche.ResumeLayout(false);
            this.PanelServerSuche.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)this.DGVsrv).EndInit();
            this.PanelInfo.ResumeLayout(false);
            this.PanelInfo.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();
        }

        #endregion
    }
}
