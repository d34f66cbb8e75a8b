namespace FIMAN
{
    using System.Drawing;

    public partial class FIMANEinstellungDatenbank : System.Windows.Forms.Form
    {
        //Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
        // Bereinigung der verwendeten Ressourcen.
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }

            base.Dispose(disposing);
        }

        //Für Windows Form-Designer erforderlich
        private System.ComponentModel.IContainer components;
        internal System.Windows.Forms.TextBox txtDateiname;
        internal System.Windows.Forms.HelpProvider HelpProvider1;
        internal System.Windows.Forms.Label Label4;
        internal System.Windows.Forms.Button btnPfad;
        internal System.Windows.Forms.Label Label3;
        internal System.Windows.Forms.Panel panPfad;
        internal System.Windows.Forms.TextBox txtPfad;
        internal System.Windows.Forms.TextBox txtDatenbankServer;
        internal System.Windows.Forms.Label lblInfoProvider;
        internal System.Windows.Forms.RadioButton rdbAccess2007;
        internal System.Windows.Forms.Panel panServer;
        internal System.Windows.Forms.Label Label2;
        internal System.Windows.Forms.Label Label11;
        internal System.Windows.Forms.TextBox txtDatenbankName;
        internal System.Windows.Forms.TextBox txtDatenbankKennwort;
        internal System.Windows.Forms.TextBox txtDatenbankAnwender;
        internal System.Windows.Forms.Label Label16;
        internal System.Windows.Forms.Label Label21;
        internal System.Windows.Forms.Label Label20;
        internal System.Windows.Forms.Label Label1;
        internal System.Windows.Forms.RadioButton rdbAccess97;
        internal System.Windows.Forms.RadioButton rdbSQLExpress;
        internal System.Windows.Forms.RadioButton rdbSQLServer;
        internal System.Windows.Forms.Button btnOK;
        internal System.Windows.Forms.RadioButton rdbSQLCompact;
        internal System.Windows.Forms.Button btnAbbrechen;
        internal System.Windows.Forms.Button btnServerSuchen;
        internal System.Windows.Forms.Panel Panel1;
        private System.Windows.Forms.NotifyIcon NotifyIcon1;
        private System.Windows.Forms.StatusStrip statusStrip1;
        private System.Windows.Forms.ToolStripStatusLabel tssInfo;
        private System.Windows.Forms.CheckBox chkDatenbankIntegrierteSicherheit;

        //Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
        //Sie kann mit dem Windows Form-Designer geändert werden.  
        //Ändern Sie dieselbe nicht mit dem Code-Editor.
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FIMANEinstellungDatenbank));

            txtDateiname = new System.Windows.Forms.TextBox();
            Label4 = new System.Windows.Forms.Label();
            btnPfad = new System.Windows.Forms.Button();
            Label3 = new System.Windows.Forms.Label();
            panPfad = new System.Windows.Forms.Panel();
            txtPfad = new System.Windows.Forms.TextBox();
            txtDatenbankServer = new System.Windows.Forms.TextBox();
            lblInfoProvider = new System.Windows.Forms.Label();
            rdbAccess2007 = new System.Windows.Forms.RadioButton();
            panServer = new System.Windows.Forms.Panel();
            chkDatenbankIntegrierteSicherheit = new System.Windows.Forms.CheckBox();
            Label2 = new System.Windows.Forms.Label();
            Label11 = new System.Windows.Forms.Label();
            txtDatenbankName = new System.Windows.Forms.TextBox();
            txtDatenbankKennwort = new System.Windows.Forms.TextBox();
            txtDatenbankAnwender = new System.Windows.Forms.TextBox();
            Label16 = new System.Windows.Forms.Label();
            Label21 = new System.Windows.Forms.Label();
            Label20 = new System.Windows.Forms.Label();
            Label1 = new System.Windows.Forms.Label();
            rdbAccess97 = new System.Windows.Forms.RadioButton();
            rdbSQLExpress = new System.Windows.Forms.RadioButton();
            rdbSQLServer = new System.Windows.Forms.RadioButton();
            btnOK = new System.Windows.Forms.Button();
            rdbSQLCompact = new System.Windows.Forms.RadioButton();
            btnAbbrechen = new System.Windows.Forms.Button();
            HelpProvider1 = new System.Windows.Forms.HelpProvider();
            btnServerSuchen = new System.Windows.Forms.Button();
            Panel1 = new System.Windows.Forms.Panel();
            NotifyIcon1 = new System.Windows.Forms.NotifyIcon(components);
            statusStrip1 = new System.Windows.Forms.StatusStrip();
            tssInfo = new System.Windows.Forms.ToolStripStatusLabel();
            panPfad.SuspendLayout();
            panServer.SuspendLayout();
            Panel1.SuspendLayout();
            statusStrip1.SuspendLayout();
            SuspendLayout();

            txtDateiname.BackColor = System.Drawing.Color.FromArgb(31, 36, 42);
            txtDateiname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            txtDateiname.Font = new System.Drawing.Font("Microsoft Sans Serif", 14.25f);
            txtDateiname.ForeColor = Color.Yellow;
            txtDateiname.Location = new System.Drawing.Point(30, 105);
            txtDateiname.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            txtDateiname.Name = "txtDateiname";
            HelpProvider1.SetShowHelp(txtDateiname, true);
            txtDateiname.Size = new System.Drawing.Size(743, 40);
            txtDateiname.TabIndex = 55;
            // 
            // Label4
            // 
            Label4.AutoSize = true;
            Label4.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75f);
            Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            Label4.Location = new System.Drawing.Point(26, 80);
            Label4.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            Label4.Name = "Label4";
            HelpProvider1.SetShowHelp(Label4, true);
            Label4.Size = new System.Drawing.Size(112, 25);
            Label4.TabIndex = 54;
            Label4.Text = "Dateiname:";
            Label4.Visible = false;
            // 
            // btnPfad
            // 
            btnPfad.BackColor = System.Drawing.Color.Transparent;
            btnPfad.Font = new System.Drawing.Font("Microsoft Sans Serif", 12f);
            btnPfad.ForeColor = System.Drawing.SystemColors.ControlText;
            btnPfad.Location = new System.Drawing.Point(776, 29);
            btnPfad.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            btnPfad.Name = "btnPfad";
            HelpProvider1.SetShowHelp(btnPfad, true);
            btnPfad.Size = new System.Drawing.Size(48, 45);
            btnPfad.TabIndex = 53;
            btnPfad.Text = "...";
            btnPfad.UseVisualStyleBackColor = false;
            btnPfad.Click += new System.EventHandler(BtnPfad_Click);
            // 
            // Label3
            // 
            Label3.AutoSize = true;
            Label3.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75f);
            Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            Label3.Location = new System.Drawing.Point(26, 5);
            Label3.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            Label3.Name = "Label3";
            HelpProvider1.SetShowHelp(Label3, true);
            Label3.Size = new System.Drawing.Size(58, 25);
            Label3.TabIndex = 51;
            Label3.Text = "Pfad:";
            Label3.Visible = false;
            // 
            // panPfad
            // 
            panPfad.Controls.Add(txtDateiname);
            panPfad.Controls.Add(Label4);
            panPfad.Controls.Add(btnPfad);
            panPfad.Controls.Add(txtPfad);
            panPfad.Controls.Add(Label3);
            panPfad.Location = new System.Drawing.Point(18, 340);
            panPfad.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            panPfad.Name = "panPfad";
            HelpProvider1.SetShowHelp(panPfad, true);
            panPfad.Size = new System.Drawing.Size(842, 206);
            panPfad.TabIndex = 63;
            // 
            // txtPfad
            // 
            txtPfad.BackColor = System.Drawing.Color.FromArgb(31, 36, 42);
            txtPfad.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            txtPfad.Font = new System.Drawing.Font("Microsoft Sans Serif", 14.25f);
            txtPfad.ForeColor = Color.Yellow;
            txtPfad.Location = new System.Drawing.Point(30, 29);
            txtPfad.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            txtPfad.Name = "txtPfad";
            HelpProvider1.SetShowHelp(txtPfad, true);
            txtPfad.Size = new System.Drawing.Size(743, 40);
            txtPfad.TabIndex = 52;
            // 
            // txtDatenbankServer
            // 
            txtDatenbankServer.BackColor = System.Drawing.Color.FromArgb(31, 36, 42);
            txtDatenbankServer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            txtDatenbankServer.Font = new System.Drawing.Font("Microsoft Sans Serif", 14.25f);
            txtDatenbankServer.ForeColor = Color.Yellow;
            txtDatenbankServer.Location = new System.Drawing.Point(30, 29);
            txtDatenbankServer.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            txtDatenbankServer.Name = "txtDatenbankServer";
            HelpProvider1.SetShowHelp(txtDatenbankServer, true);
            txtDatenbankServer.Size = new System.Drawing.Size(383, 40);
            txtDatenbankServer.TabIndex = 50;
            // 
            // lblInfoProvider
            // 
            lblInfoProvider.BackColor = System.Drawing.Color.Yellow;
            lblInfoProvider.ForeColor = Color.Black;
            lblInfoProvider.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            lblInfoProvider.Location = new System.Drawing.Point(436, 55);
            lblInfoProvider.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            lblInfoProvider.Name = "lblInfoProvider";
            HelpProvider1.SetShowHelp(lblInfoProvider, true);
            lblInfoProvider.Size = new System.Drawing.Size(216, 123);
            lblInfoProvider.TabIndex = 58;
            // 
            // rdbAccess2007
            // 
            rdbAccess2007.AutoSize = true;
            rdbAccess2007.Font = new System.Drawing.Font("Microsoft Sans Serif", 14.25f);
            rdbAccess2007.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            rdbAccess2007.Location = new System.Drawing.Point(48, 102);
            rdbAccess2007.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            rdbAccess2007.Name = "rdbAccess2007";
            HelpProvider1.SetShowHelp(rdbAccess2007, true);
            rdbAccess2007.Size = new System.Drawing.Size(207, 37);
            rdbAccess2007.TabIndex = 10;
            rdbAccess2007.Text = "Access 2007";
            rdbAccess2007.UseVisualStyleBackColor = true;
            rdbAccess2007.Visible = false;
            // 
            // panServer
            // 
            panServer.Controls.Add(chkDatenbankIntegrierteSicherheit);
            panServer.Controls.Add(txtDatenbankServer);
            panServer.Controls.Add(Label2);
            panServer.Controls.Add(Label11);
            panServer.Controls.Add(txtDatenbankName);
            panServer.Controls.Add(txtDatenbankKennwort);
            panServer.Controls.Add(txtDatenbankAnwender);
            panServer.Controls.Add(Label16);
            panServer.Controls.Add(Label21);
            panServer.Controls.Add(Label20);
            panServer.Location = new System.Drawing.Point(18, 340);
            panServer.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            panServer.Name = "panServer";
            HelpProvider1.SetShowHelp(panServer, true);
            panServer.Size = new System.Drawing.Size(842, 286);
            panServer.TabIndex = 62;
            // 
            // chkDatenbankIntegrierteSicherheit
            // 
            chkDatenbankIntegrierteSicherheit.AutoSize = true;
            chkDatenbankIntegrierteSicherheit.Location = new System.Drawing.Point(30, 230);
            chkDatenbankIntegrierteSicherheit.Name = "chkDatenbankIntegrierteSicherheit";
            chkDatenbankIntegrierteSicherheit.Size = new System.Drawing.Size(22, 21);
            chkDatenbankIntegrierteSicherheit.TabIndex = 61;
            chkDatenbankIntegrierteSicherheit.UseVisualStyleBackColor = true;
            // 
            // Label2
            // 
            Label2.AutoSize = true;
            Label2.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75f);
            Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            Label2.Location = new System.Drawing.Point(64, 230);
            Label2.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            Label2.Name = "Label2";
            HelpProvider1.SetShowHelp(Label2, true);
            Label2.Size = new System.Drawing.Size(189, 25);
            Label2.TabIndex = 59;
            Label2.Text = "integrierte Sicherheit";
            // 
            // Label11
            // 
            Label11.AutoSize = true;
            Label11.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75f);
            Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            Label11.Location = new System.Drawing.Point(26, 5);
            Label11.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            Label11.Name = "Label11";
            HelpProvider1.SetShowHelp(Label11, true);
            Label11.Size = new System.Drawing.Size(76, 25);
            Label11.TabIndex = 49;
            Label11.Text = "Server:";
            Label11.Visible = false;
            // 
            // txtDatenbankName
            // 
            txtDatenbankName.BackColor = System.Drawing.Color.FromArgb(31, 36, 42);
            txtDatenbankName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            txtDatenbankName.Font = new System.Drawing.Font("Microsoft Sans Serif", 14.25f);
            txtDatenbankName.ForeColor = Color.Yellow;
            txtDatenbankName.Location = new System.Drawing.Point(423, 29);
            txtDatenbankName.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            txtDatenbankName.Name = "txtDatenbankName";
            HelpProvider1.SetShowHelp(txtDatenbankName, true);
            txtDatenbankName.Size = new System.Drawing.Size(400, 40);
            txtDatenbankName.TabIndex = 51;
            // 
            // txtDatenbankKennwort
            // 
            txtDatenbankKennwort.BackColor = System.Drawing.Color.FromArgb(31, 36, 42);
            txtDatenbankKennwort.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            txtDatenbankKennwort.Font = new System.Drawing.Font("Microsoft Sans Serif", 14.25f);
            txtDatenbankKennwort.ForeColor = Color.Yellow;
            txtDatenbankKennwort.Location = new System.Drawing.Point(423, 142);
            txtDatenbankKennwort.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            txtDatenbankKennwort.Name = "txtDatenbankKennwort";
            txtDatenbankKennwort.PasswordChar = '*';
            HelpProvider1.SetShowHelp(txtDatenbankKennwort, true);
            txtDatenbankKennwort.Size = new System.Drawing.Size(400, 40);
            txtDatenbankKennwort.TabIndex = 52;
            // 
            // txtDatenbankAnwender
            // 
            txtDatenbankAnwender.BackColor = System.Drawing.Color.FromArgb(31, 36, 42);
            txtDatenbankAnwender.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            txtDatenbankAnwender.Font = new System.Drawing.Font("Microsoft Sans Serif", 14.25f);
            txtDatenbankAnwender.ForeColor = Color.Yellow;
            txtDatenbankAnwender.Location = new System.Drawing.Point(30, 142);
            txtDatenbankAnwender.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            txtDatenbankAnwender.Name = "txtDatenbankAnwender";
            HelpProvider1.SetShowHelp(txtDatenbankAnwender, true);
            txtDatenbankAnwender.Size = new System.Drawing.Size(383, 40);
            txtDatenbankAnwender.TabIndex = 53;
            // 
            // Label16
            // 
            Label16.AutoSize = true;
            Label16.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75f);
            Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            Label16.Location = new System.Drawing.Point(26, 117);
            Label16.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            Label16.Name = "Label16";
            HelpProvider1.SetShowHelp(Label16, true);
            Label16.Size = new System.Drawing.Size(107, 25);
            Label16.TabIndex = 55;
            Label16.Text = "Anwender:";
            Label16.Visible = false;
            // 
            // Label21
            // 
            Label21.AutoSize = true;
            Label21.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75f);
            Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            Label21.Location = new System.Drawing.Point(418, 117);
            Label21.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            Label21.Name = "Label21";
            HelpProvider1.SetShowHelp(Label21, true);
            Label21.Size = new System.Drawing.Size(101, 25);
            Label21.TabIndex = 57;
            Label21.Text = "Kennwort:";
            Label21.Visible = false;
            // 
            // Label20
            // 
            Label20.AutoSize = true;
            Label20.Font = new System.Drawing.Font("Microsoft Sans Serif", 9.75f);
            Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            Label20.Location = new System.Drawing.Point(418, 0);
            Label20.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            Label20.Name = "Label20";
            HelpProvider1.SetShowHelp(Label20, true);
            Label20.Size = new System.Drawing.Size(172, 25);
            Label20.TabIndex = 56;
            Label20.Text = "Datenbank-Name:";
            Label20.Visible = false;
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Font = new System.Drawing.Font("Times New Roman", 9.75f);
            Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            Label1.Location = new System.Drawing.Point(12, 12);
            Label1.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            Label1.Name = "Label1";
            HelpProvider1.SetShowHelp(Label1, true);
            Label1.Size = new System.Drawing.Size(460, 22);
            Label1.TabIndex = 0;
            Label1.Text = "In welcher Version soll die Datenbank angelegt werden ?";
            // 
            // rdbAccess97
            // 
            rdbAccess97.AutoSize = true;
            rdbAccess97.Font = new System.Drawing.Font("Microsoft Sans Serif", 14.25f);
            rdbAccess97.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            rdbAccess97.Location = new System.Drawing.Point(48, 49);
            rdbAccess97.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            rdbAccess97.Name = "rdbAccess97";
            HelpProvider1.SetShowHelp(rdbAccess97, true);
            rdbAccess97.Size = new System.Drawing.Size(175, 37);
            rdbAccess97.TabIndex = 1;
            rdbAccess97.Text = "Access 97";
            rdbAccess97.UseVisualStyleBackColor = true;
            rdbAccess97.Visible = false;
            // 
            // rdbSQLExpress
            // 
            rdbSQLExpress.AutoSize = true;
            rdbSQLExpress.Font = new System.Drawing.Font("Microsoft Sans Serif", 14.25f);
            rdbSQLExpress.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            rdbSQLExpress.Location = new System.Drawing.Point(48, 183);
            rdbSQLExpress.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            rdbSQLExpress.Name = "rdbSQLExpress";
            HelpProvider1.SetShowHelp(rdbSQLExpress, true);
            rdbSQLExpress.Size = new System.Drawing.Size(282, 37);
            rdbSQLExpress.TabIndex = 2;
            rdbSQLExpress.Text = "SQL 20xx Express";
            rdbSQLExpress.UseVisualStyleBackColor = true;
            rdbSQLExpress.CheckedChanged += new System.EventHandler(RdbSQLExpress_CheckedChanged);
            // 
            // rdbSQLServer
            // 
            rdbSQLServer.AutoSize = true;
            rdbSQLServer.Font = new System.Drawing.Font("Microsoft Sans Serif", 14.25f);
            rdbSQLServer.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            rdbSQLServer.Location = new System.Drawing.Point(48, 235);
            rdbSQLServer.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            rdbSQLServer.Name = "rdbSQLServer";
            HelpProvider1.SetShowHelp(rdbSQLServer, true);
            rdbSQLServer.Size = new System.Drawing.Size(262, 37);
            rdbSQLServer.TabIndex = 3;
            rdbSQLServer.Text = "SQL Server 20xx";
            rdbSQLServer.UseVisualStyleBackColor = true;
            rdbSQLServer.CheckedChanged += new System.EventHandler(RdbSQLServer_CheckedChanged);
            // 
            // btnOK
            // 
            btnOK.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right);
            btnOK.BackColor = System.Drawing.Color.Transparent;
            btnOK.Enabled = false;
            btnOK.ForeColor = System.Drawing.SystemColors.ControlText;
            btnOK.Location = new System.Drawing.Point(544, 649);
            btnOK.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            btnOK.Name = "btnOK";
            HelpProvider1.SetShowHelp(btnOK, true);
            btnOK.Size = new System.Drawing.Size(156, 62);
            btnOK.TabIndex = 5;
            btnOK.Text = "OK";
            btnOK.UseVisualStyleBackColor = false;
            btnOK.Click += new System.EventHandler(BtnOK_Click);
            // 
            // rdbSQLCompact
            // 
            rdbSQLCompact.AutoSize = true;
            rdbSQLCompact.Font = new System.Drawing.Font("Microsoft Sans Serif", 14.25f);
            rdbSQLCompact.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            rdbSQLCompact.Location = new System.Drawing.Point(48, 288);
            rdbSQLCompact.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            rdbSQLCompact.Name = "rdbSQLCompact";
            HelpProvider1.SetShowHelp(rdbSQLCompact, true);
            rdbSQLCompact.Size = new System.Drawing.Size(223, 37);
            rdbSQLCompact.TabIndex = 61;
            rdbSQLCompact.Text = "SQL Compact";
            rdbSQLCompact.UseVisualStyleBackColor = true;
            rdbSQLCompact.CheckedChanged += new System.EventHandler(RdbSQLCompact_CheckedChanged);
            // 
            // btnAbbrechen
            // 
            btnAbbrechen.Anchor = (System.Windows.Forms.AnchorStyles)(System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right);
            btnAbbrechen.BackColor = System.Drawing.Color.Transparent;
            btnAbbrechen.ForeColor = System.Drawing.SystemColors.ControlText;
            btnAbbrechen.Location = new System.Drawing.Point(710, 649);
            btnAbbrechen.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            btnAbbrechen.Name = "btnAbbrechen";
            HelpProvider1.SetShowHelp(btnAbbrechen, true);
            btnAbbrechen.Size = new System.Drawing.Size(156, 62);
            btnAbbrechen.TabIndex = 4;
            btnAbbrechen.Text = "Abbrechen";
            btnAbbrechen.UseVisualStyleBackColor = false;
            btnAbbrechen.Click += new System.EventHandler(BtnAbbrechen_Click);
            // 
            // HelpProvider1
            // 
            HelpProvider1.HelpNamespace = "FIMAN.chm";
            // 
            // btnServerSuchen
            // 
            btnServerSuchen.BackColor = System.Drawing.Color.Transparent;
            btnServerSuchen.ForeColor = System.Drawing.SystemColors.ControlText;
            btnServerSuchen.Location = new System.Drawing.Point(441, 200);
            btnServerSuchen.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            btnServerSuchen.Name = "btnServerSuchen";
            HelpProvider1.SetShowHelp(btnServerSuchen, true);
            btnServerSuchen.Size = new System.Drawing.Size(212, 63);
            btnServerSuchen.TabIndex = 9;
            btnServerSuchen.Text = "Server suchen";
            btnServerSuchen.UseVisualStyleBackColor = false;
            btnServerSuchen.Click += new System.EventHandler(BtnServerSuchen_Click);
            // 
            // Panel1
            // 
            Panel1.BackColor = System.Drawing.Color.Transparent;
            Panel1.Controls.Add(rdbSQLCompact);
            Panel1.Controls.Add(lblInfoProvider);
            Panel1.Controls.Add(rdbAccess2007);
            Panel1.Controls.Add(Label1);
            Panel1.Controls.Add(rdbAccess97);
            Panel1.Controls.Add(btnOK);
            Panel1.Controls.Add(btnServerSuchen);
            Panel1.Controls.Add(btnAbbrechen);
            Panel1.Controls.Add(rdbSQLExpress);
            Panel1.Controls.Add(rdbSQLServer);
            Panel1.Controls.Add(panPfad);
            Panel1.Controls.Add(panServer);
            Panel1.ForeColor = System.Drawing.Color.White;
            Panel1.Location = new System.Drawing.Point(0, 0);
            Panel1.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            Panel1.Name = "Panel1";
            HelpProvider1.SetShowHelp(Panel1, true);
            Panel1.Size = new System.Drawing.Size(878, 723);
            Panel1.TabIndex = 85;
            // 
            // NotifyIcon1
            // 
            NotifyIcon1.Text = "notifyIcon1";
            NotifyIcon1.Visible = true;
            // 
            // statusStrip1
            // 
            statusStrip1.ImageScalingSize = new System.Drawing.Size(24, 24);
            statusStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] { tssInfo });
            statusStrip1.Location = new System.Drawing.Point(0, 725);
            statusStrip1.Name = "statusStrip1";
            statusStrip1.Size = new System.Drawing.Size(878, 32);
            statusStrip1.TabIndex = 86;
            statusStrip1.Text = "statusStrip1";
            // 
            // tssInfo
            // 
            tssInfo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text;
            tssInfo.ForeColor = System.Drawing.Color.White;
            tssInfo.Name = "tssInfo";
            tssInfo.Size = new System.Drawing.Size(863, 25);
            tssInfo.Spring = true;
            tssInfo.Text = "Info";
            // 
            // FIMANEinstellungDatenbank
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(9f, 20f);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            BackColor = System.Drawing.Color.FromArgb(31, 36, 42);
            ClientSize = new System.Drawing.Size(878, 757);
            Controls.Add(statusStrip1);
            Controls.Add(Panel1);
            FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            Icon = (System.Drawing.Icon)resources.GetObject("$this.Icon");
            Name = "FIMANEinstellungDatenbank";
            Text = "Einstellungen für Datenbank";
            Load += new System.EventHandler(FIMANEinstellungDatenbank_Load);
            panPfad.ResumeLayout(false);
            panPfad.PerformLayout();
            panServer.ResumeLayout(false);
            panServer.PerformLayout();
            Panel1.ResumeLayout(false);
            Panel1.PerformLayout();
            statusStrip1.ResumeLayout(false);
            statusStrip1.PerformLayout();
            ResumeLayout(false);
            PerformLayout();
        }
    }
}
