namespace FIMAN
{
    partial class FIMANMandantenAnlegen
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Vom Windows Form-Designer generierter Code

        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FIMANMandantenAnlegen));
            this.PanBenutzerFestlegen = new System.Windows.Forms.Panel();
            this.Label2 = new System.Windows.Forms.Label();
            this.BtnZurueckBenutzerfestlegen = new System.Windows.Forms.Button();
            this.BtnWeiterBenutzerfestlegen = new System.Windows.Forms.Button();
            this.TextBox2 = new System.Windows.Forms.TextBox();
            this.TextBox1 = new System.Windows.Forms.TextBox();
            this.Label19 = new System.Windows.Forms.Label();
            this.Label18 = new System.Windows.Forms.Label();
            this.Label17 = new System.Windows.Forms.Label();
            this.Label16 = new System.Windows.Forms.Label();
            this.Label15 = new System.Windows.Forms.Label();
            this.Label14 = new System.Windows.Forms.Label();
            this.Label13 = new System.Windows.Forms.Label();
            this.Label12 = new System.Windows.Forms.Label();
            this.Label11 = new System.Windows.Forms.Label();
            this.Label10 = new System.Windows.Forms.Label();
            this.Label9 = new System.Windows.Forms.Label();
            this.Label7 = new System.Windows.Forms.Label();
            this.PanKopf = new System.Windows.Forms.Panel();
            this.BtnHilfe = new System.Windows.Forms.Button();
            this.PictureBox1 = new System.Windows.Forms.PictureBox();
            this.lblTitel = new System.Windows.Forms.Label();
            this.ToolTip1 = new System.Windows.Forms.ToolTip(this.components);
            this.BtnZurueckPfadfestlegen = new System.Windows.Forms.Button();
            this.BtnWeiterPfadfestlegen = new System.Windows.Forms.Button();
            this.BtnZurueckAngelegt = new System.Windows.Forms.Button();
            this.BtnRegistrierenAngelegt = new System.Windows.Forms.Button();
            this.BtnFertigAngelegt = new System.Windows.Forms.Button();
            this.BtnZurueckBenutzerinfos = new System.Windows.Forms.Button();
            this.BtnWeiterBenutzerinfos = new System.Windows.Forms.Button();
            this.BtnZurueckBuchungsjahrfestlegen = new System.Windows.Forms.Button();
            this.BtnAnlegenBuchungsjahrfestlegen = new System.Windows.Forms.Button();
            this.BtnAbbrechen = new System.Windows.Forms.Button();
            this.BtnWeiterStart = new System.Windows.Forms.Button();
            this.HelpProvider1 = new System.Windows.Forms.HelpProvider();
            this.PanAnlegenFertig = new System.Windows.Forms.Panel();
            this.Label33 = new System.Windows.Forms.Label();
            this.PanAssistentStart = new System.Windows.Forms.Panel();
            this.PictureBox4 = new System.Windows.Forms.PictureBox();
            this.Label1 = new System.Windows.Forms.Label();
            this.Label8 = new System.Windows.Forms.Label();
            this.PanBuchungsjahr = new System.Windows.Forms.Panel();
            this.Label3 = new System.Windows.Forms.Label();
            this.NudJahr = new System.Windows.Forms.NumericUpDown();
            this.LbBuchungsjahre = new System.Windows.Forms.ListBox();
            this.BtnHeute = new System.Windows.Forms.Button();
            this.Label32 = new System.Windows.Forms.Label();
            this.Label31 = new System.Windows.Forms.Label();
            this.PanBenutzerInformationen = new System.Windows.Forms.Panel();
            this.Label4 = new System.Windows.Forms.Label();
            this.DtpGeburtstag = new System.Windows.Forms.DateTimePicker();
            this.TxtMail = new System.Windows.Forms.TextBox();
            this.TxtTelefax = new System.Windows.Forms.TextBox();
            this.TxtTelefon = new System.Windows.Forms.TextBox();
            this.TxtOrt = new System.Windows.Forms.TextBox();
            this.TxtPLZ = new System.Windows.Forms.TextBox();
            this.TxtStrasse = new System.Windows.Forms.TextBox();
            this.TxtVorname = new System.Windows.Forms.TextBox();
            this.TxtNachname = new System.Windows.Forms.TextBox();
            this.Label30 = new System.Windows.Forms.Label();
            this.Label29 = new System.Windows.Forms.Label();
            this.Label28 = new System.Windows.Forms.Label();
            this.Label27 = new System.Windows.Forms.Label();
            this.Label26 = new System.Windows.Forms.Label();
            this.Label25 = new System.Windows.Forms.Label();
            this.Label24 = new System.Windows.Forms.Label();
            this.Label23 = new System.Windows.Forms.Label();
            this.Label22 = new System.Windows.Forms.Label();
            this.PanPfad = new System.Windows.Forms.Panel();
            this.TvLaufwerke = new System.Windows.Forms.TreeView();
            this.Label5 = new System.Windows.Forms.Label();
            this.PfadInfo = new System.Windows.Forms.Label();
            this.Label21 = new System.Windows.Forms.Label();
            this.TxtPfad = new System.Windows.Forms.TextBox();
            this.Label20 = new System.Windows.Forms.Label();
            this.NotifyIcon1 = new System.Windows.Forms.NotifyIcon(this.components);
            this.statusStrip1 = new System.Windows.Forms.StatusStrip();
            this.tssInfo = new System.Windows.Forms.ToolStripStatusLabel();
            this.PanBenutzerFestlegen.SuspendLayout();
            this.PanKopf.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.PictureBox1)).BeginInit();
            this.PanAnlegenFertig.SuspendLayout();
            this.PanAssistentStart.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.PictureBox4)).BeginInit();
            this.PanBuchungsjahr.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.NudJahr)).BeginInit();
            this.PanBenutzerInformationen.SuspendLayout();
            this.PanPfad.SuspendLayout();
            this.statusStrip1.SuspendLayout();
            this.SuspendLayout();
            // 
            // PanBenutzerFestlegen
            // 
            this.PanBenutzerFestlegen.BackColor = System.Drawing.Color.Transparent;
            this.PanBenutzerFestlegen.Controls.Add(this.Label2);
            this.PanBenutzerFestlegen.Controls.Add(this.BtnZurueckBenutzerfestlegen);
            this.PanBenutzerFestlegen.Controls.Add(this.BtnWeiterBenutzerfestlegen);
            this.PanBenutzerFestlegen.Controls.Add(this.TextBox2);
            this.PanBenutzerFestlegen.Controls.Add(this.TextBox1);
            this.PanBenutzerFestlegen.Controls.Add(this.Label19);
            this.PanBenutzerFestlegen.Controls.Add(this.Label18);
            this.PanBenutzerFestlegen.Controls.Add(this.Label17);
            this.PanBenutzerFestlegen.Controls.Add(this.Label16);
            this.PanBenutzerFestlegen.Controls.Add(this.Label15);
            this.PanBenutzerFestlegen.Controls.Add(this.Label14);
            this.PanBenutzerFestlegen.Controls.Add(this.Label13);
            this.PanBenutzerFestlegen.Controls.Add(this.Label12);
            this.PanBenutzerFestlegen.Controls.Add(this.Label11);
            this.PanBenutzerFestlegen.Controls.Add(this.Label10);
            this.PanBenutzerFestlegen.Controls.Add(this.Label9);
            this.PanBenutzerFestlegen.Controls.Add(this.Label7);
            this.PanBenutzerFestlegen.Location = new System.Drawing.Point(0, 108);
            this.PanBenutzerFestlegen.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            this.PanBenutzerFestlegen.Name = "PanBenutzerFestlegen";
            this.PanBenutzerFestlegen.Size = new System.Drawing.Size(798, 594);
            this.PanBenutzerFestlegen.TabIndex = 11;
            this.PanBenutzerFestlegen.Visible = false;
            // 
            // Label2
            // 
            this.Label2.AutoSize = true;
            this.Label2.Font = new System.Drawing.Font("Microsoft Sans Serif", 16F, System.Drawing.FontStyle.Bold);
            this.Label2.ForeColor = System.Drawing.Color.White;
            this.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.Label2.Location = new System.Drawing.Point(4, 11);
            this.Label2.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label2.Name = "Label2";
            this.Label2.Size = new System.Drawing.Size(299, 37);
            this.Label2.TabIndex = 79;
            this.Label2.Text = "Benutzer festlegen";
            // 
            // BtnZurueckBenutzerfestlegen
            // 
            this.BtnZurueckBenutzerfestlegen.BackColor = System.Drawing.Color.Transparent;
            this.BtnZurueckBenutzerfestlegen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch;
            this.BtnZurueckBenutzerfestlegen.Image = global::FIMAN.Properties.Resources.Vista_links;
            this.BtnZurueckBenutzerfestlegen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.BtnZurueckBenutzerfestlegen.Location = new System.Drawing.Point(516, 517);
            this.BtnZurueckBenutzerfestlegen.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            this.BtnZurueckBenutzerfestlegen.Name = "BtnZurueckBenutzerfestlegen";
            this.BtnZurueckBenutzerfestlegen.Size = new System.Drawing.Size(135, 62);
            this.BtnZurueckBenutzerfestlegen.TabIndex = 15;
            this.BtnZurueckBenutzerfestlegen.Text = "zurück";
            this.BtnZurueckBenutzerfestlegen.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.BtnZurueckBenutzerfestlegen.UseVisualStyleBackColor = false;
            this.BtnZurueckBenutzerfestlegen.Click += new System.EventHandler(this.Button3_Click);
            // 
            // BtnWeiterBenutzerfestlegen
            // 
            this.BtnWeiterBenutzerfestlegen.BackColor = System.Drawing.Color.Transparent;
            this.BtnWeiterBenutzerfestlegen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch;
            this.BtnWeiterBenutzerfestlegen.Enabled = false;
            this.BtnWeiterBenutzerfestlegen.Image = global::FIMAN.Properties.Resources.Vista_rechts;
            this.BtnWeiterBenutzerfestlegen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.BtnWeiterBenutzerfestlegen.Location = new System.Drawing.Point(657, 517);
            this.BtnWeiterBenutzerfestlegen.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            this.BtnWeiterBenutzerfestlegen.Name = "BtnWeiterBenutzerfestlegen";
            this.BtnWeiterBenutzerfestlegen.Size = new System.Drawing.Size(135, 62);
            this.BtnWeiterBenutzerfestlegen.TabIndex = 14;
            this.BtnWeiterBenutzerfestlegen.Text = "Weiter";
            this.BtnWeiterBenutzerfestlegen.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.BtnWeiterBenutzerfestlegen.UseVisualStyleBackColor = false;
            this.BtnWeiterBenutzerfestlegen.Click += new System.EventHandler(this.Button2_Click);
            // 
            // TextBox2
            // 
            this.TextBox2.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(31)))), ((int)(((byte)(36)))), ((int)(((byte)(42)))));
            this.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.TextBox2.ForeColor = System.Drawing.Color.Yellow;
            this.TextBox2.Location = new System.Drawing.Point(240, 402);
            this.TextBox2.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            this.TextBox2.Name = "TextBox2";
            this.TextBox2.Size = new System.Drawing.Size(380, 26);
            this.TextBox2.TabIndex = 13;
            // 
            // TextBox1
            // 
            this.TextBox1.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.TextBox1.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F);
            this.TextBox1.Location = new System.Drawing.Point(240, 348);
            this.TextBox1.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            this.TextBox1.Name = "TextBox1";
            this.TextBox1.Size = new System.Drawing.Size(380, 35);
            this.TextBox1.TabIndex = 12;
            this.TextBox1.TextChanged += new System.EventHandler(this.TextBox1_TextChanged);
            // 
            // Label19
            // 
            this.Label19.AutoSize = true;
            this.Label19.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold);
            this.Label19.ForeColor = System.Drawing.Color.White;
            this.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.Label19.Location = new System.Drawing.Point(126, 402);
            this.Label19.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label19.Name = "Label19";
            this.Label19.Size = new System.Drawing.Size(106, 20);
            this.Label19.TabIndex = 11;
            this.Label19.Text = "Zusatzinfos";
            // 
            // Label18
            // 
            this.Label18.AutoSize = true;
            this.Label18.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold);
            this.Label18.ForeColor = System.Drawing.Color.White;
            this.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.Label18.Location = new System.Drawing.Point(130, 354);
            this.Label18.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label18.Name = "Label18";
            this.Label18.Size = new System.Drawing.Size(63, 20);
            this.Label18.TabIndex = 10;
            this.Label18.Text = "Name:";
            // 
            // Label17
            // 
            this.Label17.AutoSize = true;
            this.Label17.ForeColor = System.Drawing.Color.White;
            this.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.Label17.Location = new System.Drawing.Point(532, 298);
            this.Label17.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label17.Name = "Label17";
            this.Label17.Size = new System.Drawing.Size(45, 20);
            this.Label17.TabIndex = 9;
            this.Label17.Text = "2008";
            // 
            // Label16
            // 
            this.Label16.AutoSize = true;
            this.Label16.ForeColor = System.Drawing.Color.White;
            this.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.Label16.Location = new System.Drawing.Point(390, 298);
            this.Label16.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label16.Name = "Label16";
            this.Label16.Size = new System.Drawing.Size(57, 20);
            this.Label16.TabIndex = 8;
            this.Label16.Text = "DEMO";
            // 
            // Label15
            // 
            this.Label15.AutoSize = true;
            this.Label15.ForeColor = System.Drawing.Color.White;
            this.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.Label15.Location = new System.Drawing.Point(236, 298);
            this.Label15.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label15.Name = "Label15";
            this.Label15.Size = new System.Drawing.Size(82, 20);
            this.Label15.TabIndex = 7;
            this.Label15.Text = "C:\\FIMAN\\";
            // 
            // Label14
            // 
            this.Label14.AutoSize = true;
            this.Label14.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold | System.Drawing.FontStyle.Italic);
            this.Label14.ForeColor = System.Drawing.Color.White;
            this.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.Label14.Location = new System.Drawing.Point(126, 298);
            this.Label14.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label14.Name = "Label14";
            this.Label14.Size = new System.Drawing.Size(53, 20);
            this.Label14.TabIndex = 6;
            this.Label14.Text = "Bsp.:";
            // 
            // Label13
            // 
            this.Label13.AutoSize = true;
            this.Label13.ForeColor = System.Drawing.Color.White;
            this.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.Label13.Location = new System.Drawing.Point(532, 262);
            this.Label13.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label13.Name = "Label13";
            this.Label13.Size = new System.Drawing.Size(40, 20);
            this.Label13.TabIndex = 5;
            this.Label13.Text = "Jahr";
            // 
            // Label12
            // 
            this.Label12.AutoSize = true;
            this.Label12.ForeColor = System.Drawing.Color.White;
            this.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.Label12.Location = new System.Drawing.Point(390, 262);
            this.Label12.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label12.Name = "Label12";
            this.Label12.Size = new System.Drawing.Size(74, 20);
            this.Label12.TabIndex = 4;
            this.Label12.Text = "Benutzer";
            // 
            // Label11
            // 
            this.Label11.AutoSize = true;
            this.Label11.ForeColor = System.Drawing.Color.White;
            this.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.Label11.Location = new System.Drawing.Point(236, 262);
            this.Label11.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label11.Name = "Label11";
            this.Label11.Size = new System.Drawing.Size(42, 20);
            this.Label11.TabIndex = 3;
            this.Label11.Text = "Pfad";
            // 
            // Label10
            // 
            this.Label10.ForeColor = System.Drawing.Color.White;
            this.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.Label10.Location = new System.Drawing.Point(4, 186);
            this.Label10.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label10.Name = "Label10";
            this.Label10.Size = new System.Drawing.Size(716, 68);
            this.Label10.TabIndex = 2;
            this.Label10.Text = "In diesem Dateipfad werden die Buchungsjahre eines Benutzers angelegt, bzw. die einzelnen Datenbanken werden dort benutzerabhängig gesichert ...";
            // 
            // Label9
            // 
            this.Label9.ForeColor = System.Drawing.Color.White;
            this.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.Label9.Location = new System.Drawing.Point(4, 138);
            this.Label9.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label9.Name = "Label9";
            this.Label9.Size = new System.Drawing.Size(728, 45);
            this.Label9.TabIndex = 1;
            this.Label9.Text = "Der Name des Benutzers ist gleichzeitig ein Dateipfad auf dem Datenträger ...";
            // 
            // Label7
            // 
            this.Label7.Font = new System.Drawing.Font("Arial", 12F);
            this.Label7.ForeColor = System.Drawing.Color.White;
            this.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.Label7.Location = new System.Drawing.Point(4, 60);
            this.Label7.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label7.Name = "Label7";
            this.Label7.Size = new System.Drawing.Size(777, 65);
            this.Label7.TabIndex = 0;
            this.Label7.Text = "Wie soll dieser Benutzer heißen ? Es können hierzu max. 30 Zeichen eingegeben werden. ";
            // 
            // PanKopf
            // 
            this.PanKopf.BackColor = System.Drawing.Color.Transparent;
            this.PanKopf.Controls.Add(this.BtnHilfe);
            this.PanKopf.Controls.Add(this.PictureBox1);
            this.PanKopf.Controls.Add(this.lblTitel);
            this.PanKopf.ForeColor = System.Drawing.Color.Transparent;
            this.PanKopf.Location = new System.Drawing.Point(0, 0);
            this.PanKopf.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            this.PanKopf.Name = "PanKopf";
            this.PanKopf.Size = new System.Drawing.Size(804, 108);
            this.PanKopf.TabIndex = 80;
            // 
            // BtnHilfe
            // 
            this.BtnHilfe.BackColor = System.Drawing.Color.Transparent;
            this.BtnHilfe.Image = global::FIMAN.Properties.Resources.btnHilfe48;
            this.BtnHilfe.Location = new System.Drawing.Point(732, 12);
            this.BtnHilfe.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            this.BtnHilfe.Name = "BtnHilfe";
            this.BtnHilfe.Size = new System.Drawing.Size(60, 62);
            this.BtnHilfe.TabIndex = 24;
            this.BtnHilfe.UseVisualStyleBackColor = false;
            this.BtnHilfe.Click += new System.EventHandler(this.Button15_Click);
            // 
            // PictureBox1
            // 
            this.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.PictureBox1.Location = new System.Drawing.Point(12, 12);
            this.PictureBox1.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            this.PictureBox1.Name = "PictureBox1";
            this.PictureBox1.Size = new System.Drawing.Size(84, 77);
            this.PictureBox1.TabIndex = 67;
            this.PictureBox1.TabStop = false;
            // 
            // lblTitel
            // 
            this.lblTitel.AutoSize = true;
            this.lblTitel.Font = new System.Drawing.Font("Segoe UI Light", 22F);
            this.lblTitel.ForeColor = System.Drawing.Color.White;
            this.lblTitel.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.lblTitel.Location = new System.Drawing.Point(108, 37);
            this.lblTitel.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.lblTitel.Name = "lblTitel";
            this.lblTitel.Size = new System.Drawing.Size(349, 60);
            this.lblTitel.TabIndex = 66;
            this.lblTitel.Text = "Benutzer anlegen";
            // 
            // BtnZurueckPfadfestlegen
            // 
            this.BtnZurueckPfadfestlegen.BackColor = System.Drawing.Color.Transparent;
            this.BtnZurueckPfadfestlegen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch;
            this.BtnZurueckPfadfestlegen.Image = global::FIMAN.Properties.Resources.Vista_links;
            this.BtnZurueckPfadfestlegen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.BtnZurueckPfadfestlegen.Location = new System.Drawing.Point(477, 517);
            this.BtnZurueckPfadfestlegen.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            this.BtnZurueckPfadfestlegen.Name = "BtnZurueckPfadfestlegen";
            this.HelpProvider1.SetShowHelp(this.BtnZurueckPfadfestlegen, true);
            this.BtnZurueckPfadfestlegen.Size = new System.Drawing.Size(156, 62);
            this.BtnZurueckPfadfestlegen.TabIndex = 17;
            this.BtnZurueckPfadfestlegen.Text = "zurück";
            this.BtnZurueckPfadfestlegen.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.ToolTip1.SetToolTip(this.BtnZurueckPfadfestlegen, "zurück");
            this.BtnZurueckPfadfestlegen.UseVisualStyleBackColor = false;
            this.BtnZurueckPfadfestlegen.Click += new System.EventHandler(this.Button5_Click);
            // 
            // BtnWeiterPfadfestlegen
            // 
            this.BtnWeiterPfadfestlegen.BackColor = System.Drawing.Color.Transparent;
            this.BtnWeiterPfadfestlegen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch;
            this.BtnWeiterPfadfestlegen.Enabled = false;
            this.BtnWeiterPfadfestlegen.Image = global::FIMAN.Properties.Resources.Vista_rechts;
            this.BtnWeiterPfadfestlegen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.BtnWeiterPfadfestlegen.Location = new System.Drawing.Point(639, 517);
            this.BtnWeiterPfadfestlegen.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            this.BtnWeiterPfadfestlegen.Name = "BtnWeiterPfadfestlegen";
            this.HelpProvider1.SetShowHelp(this.BtnWeiterPfadfestlegen, true);
            this.BtnWeiterPfadfestlegen.Size = new System.Drawing.Size(153, 62);
            this.BtnWeiterPfadfestlegen.TabIndex = 16;
            this.BtnWeiterPfadfestlegen.Text = "Weiter";
            this.BtnWeiterPfadfestlegen.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.ToolTip1.SetToolTip(this.BtnWeiterPfadfestlegen, "Weiter");
            this.BtnWeiterPfadfestlegen.UseVisualStyleBackColor = false;
            this.BtnWeiterPfadfestlegen.Click += new System.EventHandler(this.Button6_Click);
            // 
            // BtnZurueckAngelegt
            // 
            this.BtnZurueckAngelegt.BackColor = System.Drawing.Color.Transparent;
            this.BtnZurueckAngelegt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch;
            this.BtnZurueckAngelegt.Image = global::FIMAN.Properties.Resources.Vista_links;
            this.BtnZurueckAngelegt.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.BtnZurueckAngelegt.Location = new System.Drawing.Point(332, 517);
            this.BtnZurueckAngelegt.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            this.BtnZurueckAngelegt.Name = "BtnZurueckAngelegt";
            this.HelpProvider1.SetShowHelp(this.BtnZurueckAngelegt, true);
            this.BtnZurueckAngelegt.Size = new System.Drawing.Size(144, 62);
            this.BtnZurueckAngelegt.TabIndex = 22;
            this.BtnZurueckAngelegt.Text = "zurück";
            this.BtnZurueckAngelegt.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.ToolTip1.SetToolTip(this.BtnZurueckAngelegt, "zurück");
            this.BtnZurueckAngelegt.UseVisualStyleBackColor = false;
            this.BtnZurueckAngelegt.Click += new System.EventHandler(this.Button14_Click);
            // 
            // BtnRegistrierenAngelegt
            // 
            this.BtnRegistrierenAngelegt.BackColor = System.Drawing.Color.Transparent;
            this.BtnRegistrierenAngelegt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch;
            this.BtnRegistrierenAngelegt.Image = global::FIMAN.Properties.Resources.i_mail3;
            this.BtnRegistrierenAngelegt.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.BtnRegistrierenAngelegt.Location = new System.Drawing.Point(484, 517);
            this.BtnRegistrierenAngelegt.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            this.BtnRegistrierenAngelegt.Name = "BtnRegistrierenAngelegt";
            this.HelpProvider1.SetShowHelp(this.BtnRegistrierenAngelegt, true);
            this.BtnRegistrierenAngelegt.Size = new System.Drawing.Size(144, 62);
            this.BtnRegistrierenAngelegt.TabIndex = 21;
            this.BtnRegistrierenAngelegt.Text = "registrieren";
            this.BtnRegistrierenAngelegt.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.ToolTip1.SetToolTip(this.BtnRegistrierenAngelegt, "registrieren");
            this.BtnRegistrierenAngelegt.UseVisualStyleBackColor = false;
            this.BtnRegistrierenAngelegt.Click += new System.EventHandler(this.Button12_Click);
            // 
            // BtnFertigAngelegt
            // 
            this.BtnFertigAngelegt.BackColor = System.Drawing.Color.Transparent;
            this.BtnFertigAngelegt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch;
            this.BtnFertigAngelegt.Image = global::FIMAN.Properties.Resources.Vista_Oeffnen2;
            this.BtnFertigAngelegt.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.BtnFertigAngelegt.Location = new System.Drawing.Point(638, 517);
            this.BtnFertigAngelegt.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            this.BtnFertigAngelegt.Name = "BtnFertigAngelegt";
            this.HelpProvider1.SetShowHelp(this.BtnFertigAngelegt, true);
            this.BtnFertigAngelegt.Size = new System.Drawing.Size(144, 62);
            this.BtnFertigAngelegt.TabIndex = 20;
            this.BtnFertigAngelegt.Text = "Fertig";
            this.BtnFertigAngelegt.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.ToolTip1.SetToolTip(this.BtnFertigAngelegt, "Fertig");
            this.BtnFertigAngelegt.UseVisualStyleBackColor = false;
            this.BtnFertigAngelegt.Click += new System.EventHandler(this.Button13_Click);
            // 
            // BtnZurueckBenutzerinfos
            // 
            this.BtnZurueckBenutzerinfos.BackColor = System.Drawing.Color.Transparent;
            this.BtnZurueckBenutzerinfos.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch;
            this.BtnZurueckBenutzerinfos.Image = global::FIMAN.Properties.Resources.Vista_links;
            this.BtnZurueckBenutzerinfos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.BtnZurueckBenutzerinfos.Location = new System.Drawing.Point(495, 517);
            this.BtnZurueckBenutzerinfos.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            this.BtnZurueckBenutzerinfos.Name = "BtnZurueckBenutzerinfos";
            this.HelpProvider1.SetShowHelp(this.BtnZurueckBenutzerinfos, true);
            this.BtnZurueckBenutzerinfos.Size = new System.Drawing.Size(144, 62);
            this.BtnZurueckBenutzerinfos.TabIndex = 19;
            this.BtnZurueckBenutzerinfos.Text = "zurück";
            this.BtnZurueckBenutzerinfos.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.ToolTip1.SetToolTip(this.BtnZurueckBenutzerinfos, "zurück");
            this.BtnZurueckBenutzerinfos.UseVisualStyleBackColor = false;
            this.BtnZurueckBenutzerinfos.Click += new System.EventHandler(this.Button7_Click);
            // 
            // BtnWeiterBenutzerinfos
            // 
            this.BtnWeiterBenutzerinfos.BackColor = System.Drawing.Color.Transparent;
            this.BtnWeiterBenutzerinfos.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch;
            this.BtnWeiterBenutzerinfos.Image = global::FIMAN.Properties.Resources.btnAendern48;
            this.BtnWeiterBenutzerinfos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.BtnWeiterBenutzerinfos.Location = new System.Drawing.Point(648, 517);
            this.BtnWeiterBenutzerinfos.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            this.BtnWeiterBenutzerinfos.Name = "BtnWeiterBenutzerinfos";
            this.HelpProvider1.SetShowHelp(this.BtnWeiterBenutzerinfos, true);
            this.BtnWeiterBenutzerinfos.Size = new System.Drawing.Size(144, 62);
            this.BtnWeiterBenutzerinfos.TabIndex = 18;
            this.BtnWeiterBenutzerinfos.Text = "Weiter";
            this.BtnWeiterBenutzerinfos.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.ToolTip1.SetToolTip(this.BtnWeiterBenutzerinfos, "Weiter");
            this.BtnWeiterBenutzerinfos.UseVisualStyleBackColor = false;
            this.BtnWeiterBenutzerinfos.Click += new System.EventHandler(this.Button8_Click);
            // 
            // BtnZurueckBuchungsjahrfestlegen
            // 
            this.BtnZurueckBuchungsjahrfestlegen.BackColor = System.Drawing.Color.Transparent;
            this.BtnZurueckBuchungsjahrfestlegen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch;
            this.BtnZurueckBuchungsjahrfestlegen.ForeColor = System.Drawing.SystemColors.ControlText;
            this.BtnZurueckBuchungsjahrfestlegen.Image = global::FIMAN.Properties.Resources.Vista_links;
            this.BtnZurueckBuchungsjahrfestlegen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.BtnZurueckBuchungsjahrfestlegen.Location = new System.Drawing.Point(495, 517);
            this.BtnZurueckBuchungsjahrfestlegen.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            this.BtnZurueckBuchungsjahrfestlegen.Name = "BtnZurueckBuchungsjahrfestlegen";
            this.HelpProvider1.SetShowHelp(this.BtnZurueckBuchungsjahrfestlegen, true);
            this.BtnZurueckBuchungsjahrfestlegen.Size = new System.Drawing.Size(144, 62);
            this.BtnZurueckBuchungsjahrfestlegen.TabIndex = 19;
            this.BtnZurueckBuchungsjahrfestlegen.Text = "zurück";
            this.BtnZurueckBuchungsjahrfestlegen.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.ToolTip1.SetToolTip(this.BtnZurueckBuchungsjahrfestlegen, "zurück");
            this.BtnZurueckBuchungsjahrfestlegen.UseVisualStyleBackColor = false;
            this.BtnZurueckBuchungsjahrfestlegen.Click += new System.EventHandler(this.Button9_Click);
            // 
            // BtnAnlegenBuchungsjahrfestlegen
            // 
            this.BtnAnlegenBuchungsjahrfestlegen.BackColor = System.Drawing.Color.Transparent;
            this.BtnAnlegenBuchungsjahrfestlegen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch;
            this.BtnAnlegenBuchungsjahrfestlegen.Enabled = false;
            this.BtnAnlegenBuchungsjahrfestlegen.ForeColor = System.Drawing.SystemColors.ControlText;
            this.BtnAnlegenBuchungsjahrfestlegen.Image = global::FIMAN.Properties.Resources.btnSpeichern48;
            this.BtnAnlegenBuchungsjahrfestlegen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.BtnAnlegenBuchungsjahrfestlegen.Location = new System.Drawing.Point(648, 517);
            this.BtnAnlegenBuchungsjahrfestlegen.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            this.BtnAnlegenBuchungsjahrfestlegen.Name = "BtnAnlegenBuchungsjahrfestlegen";
            this.HelpProvider1.SetShowHelp(this.BtnAnlegenBuchungsjahrfestlegen, true);
            this.BtnAnlegenBuchungsjahrfestlegen.Size = new System.Drawing.Size(144, 62);
            this.BtnAnlegenBuchungsjahrfestlegen.TabIndex = 18;
            this.BtnAnlegenBuchungsjahrfestlegen.Text = "anlegen";
            this.BtnAnlegenBuchungsjahrfestlegen.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.ToolTip1.SetToolTip(this.BtnAnlegenBuchungsjahrfestlegen, "anlegen");
            this.BtnAnlegenBuchungsjahrfestlegen.UseVisualStyleBackColor = false;
            this.BtnAnlegenBuchungsjahrfestlegen.Click += new System.EventHandler(this.Mandanten_uebernehmen);
            // 
            // BtnAbbrechen
            // 
            this.BtnAbbrechen.BackColor = System.Drawing.Color.Transparent;
            this.BtnAbbrechen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch;
            this.BtnAbbrechen.Image = global::FIMAN.Properties.Resources.btnAbbrechen48;
            this.BtnAbbrechen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.BtnAbbrechen.Location = new System.Drawing.Point(486, 517);
            this.BtnAbbrechen.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            this.BtnAbbrechen.Name = "BtnAbbrechen";
            this.HelpProvider1.SetShowHelp(this.BtnAbbrechen, true);
            this.BtnAbbrechen.Size = new System.Drawing.Size(153, 62);
            this.BtnAbbrechen.TabIndex = 10;
            this.BtnAbbrechen.Text = "Abbrechen";
            this.BtnAbbrechen.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.ToolTip1.SetToolTip(this.BtnAbbrechen, "Abbrechen");
            this.BtnAbbrechen.UseVisualStyleBackColor = false;
            this.BtnAbbrechen.Click += new System.EventHandler(this.Button4_Click);
            // 
            // BtnWeiterStart
            // 
            this.BtnWeiterStart.BackColor = System.Drawing.Color.Transparent;
            this.BtnWeiterStart.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch;
            this.BtnWeiterStart.Image = global::FIMAN.Properties.Resources.Vista_rechts;
            this.BtnWeiterStart.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.BtnWeiterStart.Location = new System.Drawing.Point(648, 517);
            this.BtnWeiterStart.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            this.BtnWeiterStart.Name = "BtnWeiterStart";
            this.HelpProvider1.SetShowHelp(this.BtnWeiterStart, true);
            this.BtnWeiterStart.Size = new System.Drawing.Size(144, 62);
            this.BtnWeiterStart.TabIndex = 9;
            this.BtnWeiterStart.Text = "Weiter";
            this.BtnWeiterStart.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.ToolTip1.SetToolTip(this.BtnWeiterStart, "Weiter");
            this.BtnWeiterStart.UseVisualStyleBackColor = false;
            this.BtnWeiterStart.Click += new System.EventHandler(this.Button1_Click);
            // 
            // HelpProvider1
            // 
            this.HelpProvider1.HelpNamespace = "FIMAN.chm";
            // 
            // PanAnlegenFertig
            // 
            this.PanAnlegenFertig.BackColor = System.Drawing.Color.Transparent;
            this.PanAnlegenFertig.Controls.Add(this.BtnZurueckAngelegt);
            this.PanAnlegenFertig.Controls.Add(this.BtnRegistrierenAngelegt);
            this.PanAnlegenFertig.Controls.Add(this.BtnFertigAngelegt);
            this.PanAnlegenFertig.Controls.Add(this.Label33);
            this.PanAnlegenFertig.Location = new System.Drawing.Point(0, 108);
            this.PanAnlegenFertig.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            this.PanAnlegenFertig.Name = "PanAnlegenFertig";
            this.HelpProvider1.SetShowHelp(this.PanAnlegenFertig, true);
            this.PanAnlegenFertig.Size = new System.Drawing.Size(798, 594);
            this.PanAnlegenFertig.TabIndex = 81;
            this.PanAnlegenFertig.Visible = false;
            // 
            // Label33
            // 
            this.Label33.AutoSize = true;
            this.Label33.Font = new System.Drawing.Font("Arial", 12F);
            this.Label33.ForeColor = System.Drawing.Color.White;
            this.Label33.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.Label33.Location = new System.Drawing.Point(51, 95);
            this.Label33.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label33.Name = "Label33";
            this.HelpProvider1.SetShowHelp(this.Label33, true);
            this.Label33.Size = new System.Drawing.Size(356, 27);
            this.Label33.TabIndex = 0;
            this.Label33.Text = "Der Benutzer wurde angelegt ...";
            // 
            // PanAssistentStart
            // 
            this.PanAssistentStart.BackColor = System.Drawing.Color.Transparent;
            this.PanAssistentStart.Controls.Add(this.PictureBox4);
            this.PanAssistentStart.Controls.Add(this.Label1);
            this.PanAssistentStart.Controls.Add(this.BtnAbbrechen);
            this.PanAssistentStart.Controls.Add(this.BtnWeiterStart);
            this.PanAssistentStart.Controls.Add(this.Label8);
            this.PanAssistentStart.Location = new System.Drawing.Point(0, 108);
            this.PanAssistentStart.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            this.PanAssistentStart.Name = "PanAssistentStart";
            this.HelpProvider1.SetShowHelp(this.PanAssistentStart, true);
            this.PanAssistentStart.Size = new System.Drawing.Size(798, 594);
            this.PanAssistentStart.TabIndex = 82;
            // 
            // PictureBox4
            // 
            this.PictureBox4.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.PictureBox4.Location = new System.Drawing.Point(48, 258);
            this.PictureBox4.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            this.PictureBox4.Name = "PictureBox4";
            this.HelpProvider1.SetShowHelp(this.PictureBox4, true);
            this.PictureBox4.Size = new System.Drawing.Size(32, 32);
            this.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize;
            this.PictureBox4.TabIndex = 24;
            this.PictureBox4.TabStop = false;
            // 
            // Label1
            // 
            this.Label1.Font = new System.Drawing.Font("Times New Roman", 9.75F);
            this.Label1.ForeColor = System.Drawing.Color.LightSteelBlue;
            this.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.Label1.Location = new System.Drawing.Point(120, 246);
            this.Label1.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label1.Name = "Label1";
            this.HelpProvider1.SetShowHelp(this.Label1, true);
            this.Label1.Size = new System.Drawing.Size(636, 123);
            this.Label1.TabIndex = 23;
            this.Label1.Text = resources.GetString("Label1.Text");
            // 
            // Label8
            // 
            this.Label8.BackColor = System.Drawing.Color.Transparent;
            this.Label8.Font = new System.Drawing.Font("Arial", 12F);
            this.Label8.ForeColor = System.Drawing.Color.White;
            this.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.Label8.Location = new System.Drawing.Point(122, 154);
            this.Label8.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label8.Name = "Label8";
            this.HelpProvider1.SetShowHelp(this.Label8, true);
            this.Label8.Size = new System.Drawing.Size(530, 71);
            this.Label8.TabIndex = 8;
            this.Label8.Text = "Dieser Assistent hilft Ihnen beim Anlegen neuer Benutzer und Mandanten.";
            // 
            // PanBuchungsjahr
            // 
            this.PanBuchungsjahr.BackColor = System.Drawing.Color.Transparent;
            this.PanBuchungsjahr.Controls.Add(this.Label3);
            this.PanBuchungsjahr.Controls.Add(this.NudJahr);
            this.PanBuchungsjahr.Controls.Add(this.LbBuchungsjahre);
            this.PanBuchungsjahr.Controls.Add(this.BtnHeute);
            this.PanBuchungsjahr.Controls.Add(this.Label32);
            this.PanBuchungsjahr.Controls.Add(this.Label31);
            this.PanBuchungsjahr.Controls.Add(this.BtnZurueckBuchungsjahrfestlegen);
            this.PanBuchungsjahr.Controls.Add(this.BtnAnlegenBuchungsjahrfestlegen);
            this.PanBuchungsjahr.ForeColor = System.Drawing.Color.White;
            this.PanBuchungsjahr.Location = new System.Drawing.Point(0, 108);
            this.PanBuchungsjahr.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            this.PanBuchungsjahr.Name = "PanBuchungsjahr";
            this.HelpProvider1.SetShowHelp(this.PanBuchungsjahr, true);
            this.PanBuchungsjahr.Size = new System.Drawing.Size(798, 594);
            this.PanBuchungsjahr.TabIndex = 83;
            this.PanBuchungsjahr.Visible = false;
            // 
            // Label3
            // 
            this.Label3.AutoSize = true;
            this.Label3.Font = new System.Drawing.Font("Microsoft Sans Serif", 16F, System.Drawing.FontStyle.Bold);
            this.Label3.ForeColor = System.Drawing.Color.White;
            this.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.Label3.Location = new System.Drawing.Point(9, 5);
            this.Label3.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label3.Name = "Label3";
            this.HelpProvider1.SetShowHelp(this.Label3, true);
            this.Label3.Size = new System.Drawing.Size(373, 37);
            this.Label3.TabIndex = 80;
            this.Label3.Text = "Buchungsjahr festlegen";
            // 
            // NudJahr
            // 
            this.NudJahr.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(31)))), ((int)(((byte)(36)))), ((int)(((byte)(42)))));
            this.NudJahr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.NudJahr.Font = new System.Drawing.Font("Microsoft Sans Serif", 24F);
            this.NudJahr.ForeColor = System.Drawing.Color.Yellow;
            this.NudJahr.Location = new System.Drawing.Point(144, 165);
            this.NudJahr.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            this.NudJahr.Maximum = new decimal(new int[] {
            3000,
            0,
            0,
            0});
            this.NudJahr.Minimum = new decimal(new int[] {
            1900,
            0,
            0,
            0});
            this.NudJahr.Name = "NudJahr";
            this.HelpProvider1.SetShowHelp(this.NudJahr, true);
            this.NudJahr.Size = new System.Drawing.Size(186, 62);
            this.NudJahr.TabIndex = 26;
            this.NudJahr.Value = new decimal(new int[] {
            2006,
            0,
            0,
            0});
            this.NudJahr.ValueChanged += new System.EventHandler(this.Text5_ValueChanged);
            // 
            // LbBuchungsjahre
            // 
            this.LbBuchungsjahre.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(31)))), ((int)(((byte)(36)))), ((int)(((byte)(42)))));
            this.LbBuchungsjahre.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.LbBuchungsjahre.Font = new System.Drawing.Font("Microsoft Sans Serif", 21.75F);
            this.LbBuchungsjahre.ForeColor = System.Drawing.Color.White;
            this.LbBuchungsjahre.FormattingEnabled = true;
            this.LbBuchungsjahre.ItemHeight = 52;
            this.LbBuchungsjahre.Location = new System.Drawing.Point(144, 291);
            this.LbBuchungsjahre.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            this.LbBuchungsjahre.Name = "LbBuchungsjahre";
            this.HelpProvider1.SetShowHelp(this.LbBuchungsjahre, true);
            this.LbBuchungsjahre.Size = new System.Drawing.Size(302, 210);
            this.LbBuchungsjahre.TabIndex = 25;
            // 
            // BtnHeute
            // 
            this.BtnHeute.BackColor = System.Drawing.Color.Transparent;
            this.BtnHeute.ForeColor = System.Drawing.Color.Black;
            this.BtnHeute.Location = new System.Drawing.Point(336, 165);
            this.BtnHeute.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            this.BtnHeute.Name = "BtnHeute";
            this.HelpProvider1.SetShowHelp(this.BtnHeute, true);
            this.BtnHeute.Size = new System.Drawing.Size(116, 68);
            this.BtnHeute.TabIndex = 24;
            this.BtnHeute.Text = "heute";
            this.BtnHeute.UseVisualStyleBackColor = false;
            this.BtnHeute.Click += new System.EventHandler(this.Button11_Click);
            // 
            // Label32
            // 
            this.Label32.AutoSize = true;
            this.Label32.BackColor = System.Drawing.Color.Transparent;
            this.Label32.ForeColor = System.Drawing.Color.White;
            this.Label32.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.Label32.Location = new System.Drawing.Point(144, 250);
            this.Label32.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label32.Name = "Label32";
            this.HelpProvider1.SetShowHelp(this.Label32, true);
            this.Label32.Size = new System.Drawing.Size(212, 24);
            this.Label32.TabIndex = 21;
            this.Label32.Text = "vorhandene Buchungsjahre:";
            this.Label32.UseCompatibleTextRendering = true;
            // 
            // Label31
            // 
            this.Label31.BackColor = System.Drawing.Color.Transparent;
            this.Label31.Font = new System.Drawing.Font("Arial", 12F);
            this.Label31.ForeColor = System.Drawing.Color.White;
            this.Label31.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.Label31.Location = new System.Drawing.Point(43, 77);
            this.Label31.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label31.Name = "Label31";
            this.HelpProvider1.SetShowHelp(this.Label31, true);
            this.Label31.Size = new System.Drawing.Size(699, 66);
            this.Label31.TabIndex = 20;
            this.Label31.Text = "Bitte wählen Sie noch das neue Buchungsjahr aus und der Benutzer wird dann angelegt ...";
            // 
            // PanBenutzerInformationen
            // 
            this.PanBenutzerInformationen.BackColor = System.Drawing.Color.Transparent;
            this.PanBenutzerInformationen.Controls.Add(this.Label4);
            this.PanBenutzerInformationen.Controls.Add(this.DtpGeburtstag);
            this.PanBenutzerInformationen.Controls.Add(this.TxtMail);
            this.PanBenutzerInformationen.Controls.Add(this.TxtTelefax);
            this.PanBenutzerInformationen.Controls.Add(this.TxtTelefon);
            this.PanBenutzerInformationen.Controls.Add(this.TxtOrt);
            this.PanBenutzerInformationen.Controls.Add(this.TxtPLZ);
            this.PanBenutzerInformationen.Controls.Add(this.TxtStrasse);
            this.PanBenutzerInformationen.Controls.Add(this.TxtVorname);
            this.PanBenutzerInformationen.Controls.Add(this.TxtNachname);
            this.PanBenutzerInformationen.Controls.Add(this.Label30);
            this.PanBenutzerInformationen.Controls.Add(this.Label29);
            this.PanBenutzerInformationen.Controls.Add(this.Label28);
            this.PanBenutzerInformationen.Controls.Add(this.Label27);
            this.PanBenutzerInformationen.Controls.Add(this.Label26);
            this.PanBenutzerInformationen.Controls.Add(this.Label25);
            this.PanBenutzerInformationen.Controls.Add(this.Label24);
            this.PanBenutzerInformationen.Controls.Add(this.Label23);
            this.PanBenutzerInformationen.Controls.Add(this.Label22);
            this.PanBenutzerInformationen.Controls.Add(this.BtnZurueckBenutzerinfos);
            this.PanBenutzerInformationen.Controls.Add(this.BtnWeiterBenutzerinfos);
            this.PanBenutzerInformationen.Location = new System.Drawing.Point(0, 108);
            this.PanBenutzerInformationen.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            this.PanBenutzerInformationen.Name = "PanBenutzerInformationen";
            this.HelpProvider1.SetShowHelp(this.PanBenutzerInformationen, true);
            this.PanBenutzerInformationen.Size = new System.Drawing.Size(798, 594);
            this.PanBenutzerInformationen.TabIndex = 84;
            this.PanBenutzerInformationen.Visible = false;
            // 
            // Label4
            // 
            this.Label4.AutoSize = true;
            this.Label4.Font = new System.Drawing.Font("Microsoft Sans Serif", 16F, System.Drawing.FontStyle.Bold);
            this.Label4.ForeColor = System.Drawing.Color.White;
            this.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.Label4.Location = new System.Drawing.Point(2, 5);
            this.Label4.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label4.Name = "Label4";
            this.HelpProvider1.SetShowHelp(this.Label4, true);
            this.Label4.Size = new System.Drawing.Size(372, 37);
            this.Label4.TabIndex = 81;
            this.Label4.Text = "Benutzer-Informationen";
            // 
            // DtpGeburtstag
            // 
            this.DtpGeburtstag.CalendarFont = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.DtpGeburtstag.Format = System.Windows.Forms.DateTimePickerFormat.Short;
            this.DtpGeburtstag.Location = new System.Drawing.Point(251, 466);
            this.DtpGeburtstag.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            this.DtpGeburtstag.Name = "DtpGeburtstag";
            this.HelpProvider1.SetShowHelp(this.DtpGeburtstag, true);
            this.DtpGeburtstag.Size = new System.Drawing.Size(142, 26);
            this.DtpGeburtstag.TabIndex = 37;
            // 
            // TxtMail
            // 
            this.TxtMail.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(31)))), ((int)(((byte)(36)))), ((int)(((byte)(42)))));
            this.TxtMail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.TxtMail.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.TxtMail.ForeColor = System.Drawing.Color.Yellow;
            this.TxtMail.Location = new System.Drawing.Point(251, 413);
            this.TxtMail.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            this.TxtMail.Name = "TxtMail";
            this.HelpProvider1.SetShowHelp(this.TxtMail, true);
            this.TxtMail.Size = new System.Drawing.Size(398, 35);
            this.TxtMail.TabIndex = 36;
            // 
            // TxtTelefax
            // 
            this.TxtTelefax.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(31)))), ((int)(((byte)(36)))), ((int)(((byte)(42)))));
            this.TxtTelefax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.TxtTelefax.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.TxtTelefax.ForeColor = System.Drawing.Color.Yellow;
            this.TxtTelefax.Location = new System.Drawing.Point(251, 354);
            this.TxtTelefax.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            this.TxtTelefax.Name = "TxtTelefax";
            this.HelpProvider1.SetShowHelp(this.TxtTelefax, true);
            this.TxtTelefax.Size = new System.Drawing.Size(398, 35);
            this.TxtTelefax.TabIndex = 35;
            // 
            // TxtTelefon
            // 
            this.TxtTelefon.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(31)))), ((int)(((byte)(36)))), ((int)(((byte)(42)))));
            this.TxtTelefon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.TxtTelefon.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.TxtTelefon.ForeColor = System.Drawing.Color.Yellow;
            this.TxtTelefon.Location = new System.Drawing.Point(251, 314);
            this.TxtTelefon.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            this.TxtTelefon.Name = "TxtTelefon";
            this.HelpProvider1.SetShowHelp(this.TxtTelefon, true);
            this.TxtTelefon.Size = new System.Drawing.Size(398, 35);
            this.TxtTelefon.TabIndex = 34;
            // 
            // TxtOrt
            // 
            this.TxtOrt.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(31)))), ((int)(((byte)(36)))), ((int)(((byte)(42)))));
            this.TxtOrt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.TxtOrt.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.TxtOrt.ForeColor = System.Drawing.Color.Yellow;
            this.TxtOrt.Location = new System.Drawing.Point(353, 271);
            this.TxtOrt.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            this.TxtOrt.Name = "TxtOrt";
            this.HelpProvider1.SetShowHelp(this.TxtOrt, true);
            this.TxtOrt.Size = new System.Drawing.Size(296, 35);
            this.TxtOrt.TabIndex = 33;
            // 
            // TxtPLZ
            // 
            this.TxtPLZ.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(31)))), ((int)(((byte)(36)))), ((int)(((byte)(42)))));
            this.TxtPLZ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.TxtPLZ.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.TxtPLZ.ForeColor = System.Drawing.Color.Yellow;
            this.TxtPLZ.Location = new System.Drawing.Point(251, 271);
            this.TxtPLZ.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            this.TxtPLZ.Name = "TxtPLZ";
            this.HelpProvider1.SetShowHelp(this.TxtPLZ, true);
            this.TxtPLZ.Size = new System.Drawing.Size(92, 35);
            this.TxtPLZ.TabIndex = 32;
            // 
            // TxtStrasse
            // 
            this.TxtStrasse.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(31)))), ((int)(((byte)(36)))), ((int)(((byte)(42)))));
            this.TxtStrasse.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.TxtStrasse.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.TxtStrasse.ForeColor = System.Drawing.Color.Yellow;
            this.TxtStrasse.Location = new System.Drawing.Point(251, 222);
            this.TxtStrasse.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            this.TxtStrasse.Name = "TxtStrasse";
            this.HelpProvider1.SetShowHelp(this.TxtStrasse, true);
            this.TxtStrasse.Size = new System.Drawing.Size(398, 35);
            this.TxtStrasse.TabIndex = 31;
            // 
            // TxtVorname
            // 
            this.TxtVorname.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(31)))), ((int)(((byte)(36)))), ((int)(((byte)(42)))));
            this.TxtVorname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.TxtVorname.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.TxtVorname.ForeColor = System.Drawing.Color.Yellow;
            this.TxtVorname.Location = new System.Drawing.Point(251, 174);
            this.TxtVorname.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            this.TxtVorname.Name = "TxtVorname";
            this.HelpProvider1.SetShowHelp(this.TxtVorname, true);
            this.TxtVorname.Size = new System.Drawing.Size(398, 35);
            this.TxtVorname.TabIndex = 30;
            // 
            // TxtNachname
            // 
            this.TxtNachname.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(31)))), ((int)(((byte)(36)))), ((int)(((byte)(42)))));
            this.TxtNachname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.TxtNachname.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.TxtNachname.ForeColor = System.Drawing.Color.Yellow;
            this.TxtNachname.Location = new System.Drawing.Point(251, 134);
            this.TxtNachname.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            this.TxtNachname.Name = "TxtNachname";
            this.HelpProvider1.SetShowHelp(this.TxtNachname, true);
            this.TxtNachname.Size = new System.Drawing.Size(398, 35);
            this.TxtNachname.TabIndex = 29;
            // 
            // Label30
            // 
            this.Label30.AutoSize = true;
            this.Label30.ForeColor = System.Drawing.Color.White;
            this.Label30.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.Label30.Location = new System.Drawing.Point(135, 471);
            this.Label30.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label30.Name = "Label30";
            this.HelpProvider1.SetShowHelp(this.Label30, true);
            this.Label30.Size = new System.Drawing.Size(90, 20);
            this.Label30.TabIndex = 28;
            this.Label30.Text = "Geburtstag";
            // 
            // Label29
            // 
            this.Label29.AutoSize = true;
            this.Label29.ForeColor = System.Drawing.Color.White;
            this.Label29.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.Label29.Location = new System.Drawing.Point(140, 422);
            this.Label29.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label29.Name = "Label29";
            this.HelpProvider1.SetShowHelp(this.Label29, true);
            this.Label29.Size = new System.Drawing.Size(53, 20);
            this.Label29.TabIndex = 27;
            this.Label29.Text = "E-Mail";
            // 
            // Label28
            // 
            this.Label28.AutoSize = true;
            this.Label28.ForeColor = System.Drawing.Color.White;
            this.Label28.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.Label28.Location = new System.Drawing.Point(135, 363);
            this.Label28.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label28.Name = "Label28";
            this.HelpProvider1.SetShowHelp(this.Label28, true);
            this.Label28.Size = new System.Drawing.Size(60, 20);
            this.Label28.TabIndex = 26;
            this.Label28.Text = "Telefax";
            // 
            // Label27
            // 
            this.Label27.AutoSize = true;
            this.Label27.ForeColor = System.Drawing.Color.White;
            this.Label27.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.Label27.Location = new System.Drawing.Point(135, 323);
            this.Label27.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label27.Name = "Label27";
            this.HelpProvider1.SetShowHelp(this.Label27, true);
            this.Label27.Size = new System.Drawing.Size(62, 20);
            this.Label27.TabIndex = 25;
            this.Label27.Text = "Telefon";
            // 
            // Label26
            // 
            this.Label26.AutoSize = true;
            this.Label26.ForeColor = System.Drawing.Color.White;
            this.Label26.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.Label26.Location = new System.Drawing.Point(135, 278);
            this.Label26.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label26.Name = "Label26";
            this.HelpProvider1.SetShowHelp(this.Label26, true);
            this.Label26.Size = new System.Drawing.Size(64, 20);
            this.Label26.TabIndex = 24;
            this.Label26.Text = "PLZ/Ort";
            // 
            // Label25
            // 
            this.Label25.AutoSize = true;
            this.Label25.ForeColor = System.Drawing.Color.White;
            this.Label25.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.Label25.Location = new System.Drawing.Point(135, 226);
            this.Label25.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label25.Name = "Label25";
            this.HelpProvider1.SetShowHelp(this.Label25, true);
            this.Label25.Size = new System.Drawing.Size(58, 20);
            this.Label25.TabIndex = 23;
            this.Label25.Text = "Straße";
            // 
            // Label24
            // 
            this.Label24.AutoSize = true;
            this.Label24.ForeColor = System.Drawing.Color.White;
            this.Label24.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.Label24.Location = new System.Drawing.Point(135, 183);
            this.Label24.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label24.Name = "Label24";
            this.HelpProvider1.SetShowHelp(this.Label24, true);
            this.Label24.Size = new System.Drawing.Size(74, 20);
            this.Label24.TabIndex = 22;
            this.Label24.Text = "Vorname";
            // 
            // Label23
            // 
            this.Label23.AutoSize = true;
            this.Label23.ForeColor = System.Drawing.Color.White;
            this.Label23.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.Label23.Location = new System.Drawing.Point(135, 140);
            this.Label23.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label23.Name = "Label23";
            this.HelpProvider1.SetShowHelp(this.Label23, true);
            this.Label23.Size = new System.Drawing.Size(86, 20);
            this.Label23.TabIndex = 21;
            this.Label23.Text = "Nachname";
            // 
            // Label22
            // 
            this.Label22.AutoSize = true;
            this.Label22.Font = new System.Drawing.Font("Arial", 12F);
            this.Label22.ForeColor = System.Drawing.Color.White;
            this.Label22.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.Label22.Location = new System.Drawing.Point(11, 68);
            this.Label22.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label22.Name = "Label22";
            this.HelpProvider1.SetShowHelp(this.Label22, true);
            this.Label22.Size = new System.Drawing.Size(735, 27);
            this.Label22.TabIndex = 20;
            this.Label22.Text = "Bitte geben Sie noch weitere Informationen zu diesem Benutzer an:";
            // 
            // PanPfad
            // 
            this.PanPfad.BackColor = System.Drawing.Color.Transparent;
            this.PanPfad.Controls.Add(this.TvLaufwerke);
            this.PanPfad.Controls.Add(this.Label5);
            this.PanPfad.Controls.Add(this.PfadInfo);
            this.PanPfad.Controls.Add(this.Label21);
            this.PanPfad.Controls.Add(this.TxtPfad);
            this.PanPfad.Controls.Add(this.Label20);
            this.PanPfad.Controls.Add(this.BtnZurueckPfadfestlegen);
            this.PanPfad.Controls.Add(this.BtnWeiterPfadfestlegen);
            this.PanPfad.Location = new System.Drawing.Point(0, 108);
            this.PanPfad.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            this.PanPfad.Name = "PanPfad";
            this.HelpProvider1.SetShowHelp(this.PanPfad, true);
            this.PanPfad.Size = new System.Drawing.Size(798, 594);
            this.PanPfad.TabIndex = 85;
            this.PanPfad.Visible = false;
            // 
            // TvLaufwerke
            // 
            this.TvLaufwerke.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom)
            | System.Windows.Forms.AnchorStyles.Left)
            | System.Windows.Forms.AnchorStyles.Right)));
            this.TvLaufwerke.Location = new System.Drawing.Point(16, 99);
            this.TvLaufwerke.Name = "TvLaufwerke";
            this.TvLaufwerke.Size = new System.Drawing.Size(751, 334);
            this.TvLaufwerke.TabIndex = 82;
            this.TvLaufwerke.BeforeExpand += new System.Windows.Forms.TreeViewCancelEventHandler(this.TvLaufwerke_BeforeExpand);
            this.TvLaufwerke.AfterSelect += new System.Windows.Forms.TreeViewEventHandler(this.TvLaufwerke_AfterSelect);
            this.TvLaufwerke.Click += new System.EventHandler(this.TvLaufwerke_Click);
            // 
            // Label5
            // 
            this.Label5.AutoSize = true;
            this.Label5.Font = new System.Drawing.Font("Microsoft Sans Serif", 16F, System.Drawing.FontStyle.Bold);
            this.Label5.ForeColor = System.Drawing.Color.White;
            this.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.Label5.Location = new System.Drawing.Point(5, 5);
            this.Label5.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label5.Name = "Label5";
            this.HelpProvider1.SetShowHelp(this.Label5, true);
            this.Label5.Size = new System.Drawing.Size(234, 37);
            this.Label5.TabIndex = 81;
            this.Label5.Text = "Pfad festlegen";
            // 
            // PfadInfo
            // 
            this.PfadInfo.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(0)))), ((int)(((byte)(0)))), ((int)(((byte)(192)))));
            this.PfadInfo.ForeColor = System.Drawing.Color.Yellow;
            this.PfadInfo.ImageAlign = System.Drawing.ContentAlignment.BottomRight;
            this.PfadInfo.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.PfadInfo.Location = new System.Drawing.Point(12, 517);
            this.PfadInfo.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.PfadInfo.Name = "PfadInfo";
            this.HelpProvider1.SetShowHelp(this.PfadInfo, true);
            this.PfadInfo.Size = new System.Drawing.Size(456, 74);
            this.PfadInfo.TabIndex = 62;
            this.PfadInfo.Text = "Die Pfadangabe muß entweder c:\\ oder \\\\server\\freigabe entsprechen";
            // 
            // Label21
            // 
            this.Label21.AutoSize = true;
            this.Label21.ForeColor = System.Drawing.Color.White;
            this.Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.Label21.Location = new System.Drawing.Point(13, 472);
            this.Label21.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label21.Name = "Label21";
            this.HelpProvider1.SetShowHelp(this.Label21, true);
            this.Label21.Size = new System.Drawing.Size(42, 20);
            this.Label21.TabIndex = 28;
            this.Label21.Text = "Pfad";
            // 
            // TxtPfad
            // 
            this.TxtPfad.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(31)))), ((int)(((byte)(36)))), ((int)(((byte)(42)))));
            this.TxtPfad.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.TxtPfad.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.TxtPfad.ForeColor = System.Drawing.Color.Yellow;
            this.TxtPfad.Location = new System.Drawing.Point(93, 463);
            this.TxtPfad.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            this.TxtPfad.Name = "TxtPfad";
            this.HelpProvider1.SetShowHelp(this.TxtPfad, true);
            this.TxtPfad.Size = new System.Drawing.Size(674, 35);
            this.TxtPfad.TabIndex = 27;
            this.TxtPfad.Text = "C:\\";
            this.TxtPfad.TextChanged += new System.EventHandler(this.TextBox3_TextChanged);
            // 
            // Label20
            // 
            this.Label20.Font = new System.Drawing.Font("Arial", 12F);
            this.Label20.ForeColor = System.Drawing.Color.White;
            this.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.Label20.Location = new System.Drawing.Point(4, 48);
            this.Label20.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label20.Name = "Label20";
            this.HelpProvider1.SetShowHelp(this.Label20, true);
            this.Label20.Size = new System.Drawing.Size(789, 48);
            this.Label20.TabIndex = 18;
            this.Label20.Text = "Bitte geben Sie den Pfad an, unter dem der Mandant angelegt werden soll ...";
            // 
            // NotifyIcon1
            // 
            this.NotifyIcon1.Text = "notifyIcon1";
            this.NotifyIcon1.Visible = true;
            // 
            // statusStrip1
            // 
            this.statusStrip1.ImageScalingSize = new System.Drawing.Size(24, 24);
            this.statusStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.tssInfo});
            this.statusStrip1.Location = new System.Drawing.Point(0, 704);
            this.statusStrip1.Name = "statusStrip1";
            this.statusStrip1.Size = new System.Drawing.Size(800, 32);
            this.statusStrip1.TabIndex = 86;
            this.statusStrip1.Text = "statusStrip1";
            // 
            // tssInfo
            // 
            this.tssInfo.ForeColor = System.Drawing.Color.White;
            this.tssInfo.Name = "tssInfo";
            this.tssInfo.Size = new System.Drawing.Size(44, 25);
            this.tssInfo.Text = "Info";
            // 
            // FIMANMandantenAnlegen
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(9F, 20F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(31)))), ((int)(((byte)(36)))), ((int)(((byte)(42)))));
            this.ClientSize = new System.Drawing.Size(800, 736);
            this.Controls.Add(this.statusStrip1);
            this.Controls.Add(this.PanKopf);
            this.Controls.Add(this.PanBenutzerFestlegen);
            this.Controls.Add(this.PanPfad);
            this.Controls.Add(this.PanBenutzerInformationen);
            this.Controls.Add(this.PanBuchungsjahr);
            this.Controls.Add(this.PanAssistentStart);
            this.Controls.Add(this.PanAnlegenFertig);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.Name = "FIMANMandantenAnlegen";
            this.Text = "Benutzer anlegen";
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.FIMANMandantenAnlegen_FormClosing);
            this.FormClosed += new System.Windows.Forms.FormClosedEventHandler(this.FIMANMandantenAnlegen_FormClosed);
            this.Load += new System.EventHandler(this.FIMANMandantenAnlegen_Load);
            this.PanBenutzerFestlegen.ResumeLayout(false);
            this.PanBenutzerFestlegen.PerformLayout();
            this.PanKopf.ResumeLayout(false);
            this.PanKopf.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.PictureBox1)).EndInit();
            this.PanAnlegenFertig.ResumeLayout(false);
            this.PanAnlegenFertig.PerformLayout();
            this.PanAssistentStart.ResumeLayout(false);
            this.PanAssistentStart.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.PictureBox4)).EndInit();
            this.PanBuchungsjahr.ResumeLayout(false);
            this.PanBuchungsjahr.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.NudJahr)).EndInit();
            this.PanBenutzerInformationen.ResumeLayout(false);
            this.PanBenutzerInformationen.PerformLayout();
            this.PanPfad.ResumeLayout(false);
            this.PanPfad.PerformLayout();
            this.statusStrip1.ResumeLayout(false);
            this.statusStrip1.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        internal System.Windows.Forms.Panel PanBenutzerFestlegen;
        internal System.Windows.Forms.Label Label2;
        internal System.Windows.Forms.Button BtnZurueckBenutzerfestlegen;
        internal System.Windows.Forms.Button BtnWeiterBenutzerfestlegen;
        internal System.Windows.Forms.TextBox TextBox2;
        internal System.Windows.Forms.TextBox TextBox1;
        internal System.Windows.Forms.Label Label19;
        internal System.Windows.Forms.Label Label18;
        internal System.Windows.Forms.Label Label17;
        internal System.Windows.Forms.Label Label16;
        internal System.Windows.Forms.Label Label15;
        internal System.Windows.Forms.Label Label14;
        internal System.Windows.Forms.Label Label13;
        internal System.Windows.Forms.Label Label12;
        internal System.Windows.Forms.Label Label11;
        internal System.Windows.Forms.Label Label10;
        internal System.Windows.Forms.Label Label9;
        internal System.Windows.Forms.Label Label7;
        internal System.Windows.Forms.Panel PanKopf;
        internal System.Windows.Forms.Button BtnHilfe;
        internal System.Windows.Forms.PictureBox PictureBox1;
        internal System.Windows.Forms.Label lblTitel;
        internal System.Windows.Forms.ToolTip ToolTip1;
        internal System.Windows.Forms.HelpProvider HelpProvider1;
        internal System.Windows.Forms.Panel PanAnlegenFertig;
        internal System.Windows.Forms.Button BtnZurueckAngelegt;
        internal System.Windows.Forms.Button BtnRegistrierenAngelegt;
        internal System.Windows.Forms.Button BtnFertigAngelegt;
        internal System.Windows.Forms.Label Label33;
        internal System.Windows.Forms.Panel PanAssistentStart;
        internal System.Windows.Forms.PictureBox PictureBox4;
        internal System.Windows.Forms.Label Label1;
        internal System.Windows.Forms.Button BtnAbbrechen;
        internal System.Windows.Forms.Button BtnWeiterStart;
        internal System.Windows.Forms.Label Label8;
        internal System.Windows.Forms.Panel PanBuchungsjahr;
        internal System.Windows.Forms.Label Label3;
        internal System.Windows.Forms.NumericUpDown NudJahr;
        internal System.Windows.Forms.ListBox LbBuchungsjahre;
        internal System.Windows.Forms.Button BtnHeute;
        internal System.Windows.Forms.Label Label32;
        internal System.Windows.Forms.Label Label31;
        internal System.Windows.Forms.Button BtnZurueckBuchungsjahrfestlegen;
        internal System.Windows.Forms.Button BtnAnlegenBuchungsjahrfestlegen;
        internal System.Windows.Forms.Panel PanBenutzerInformationen;
        internal System.Windows.Forms.Label Label4;
        internal System.Windows.Forms.DateTimePicker DtpGeburtstag;
        internal System.Windows.Forms.TextBox TxtMail;
        internal System.Windows.Forms.TextBox TxtTelefax;
        internal System.Windows.Forms.TextBox TxtTelefon;
        internal System.Windows.Forms.TextBox TxtOrt;
        internal System.Windows.Forms.TextBox TxtPLZ;
        internal System.Windows.Forms.TextBox TxtStrasse;
        internal System.Windows.Forms.TextBox TxtVorname;
        internal System.Windows.Forms.TextBox TxtNachname;
        internal System.Windows.Forms.Label Label30;
        internal System.Windows.Forms.Label Label29;
        internal System.Windows.Forms.Label Label28;
        internal System.Windows.Forms.Label Label27;
        internal System.Windows.Forms.Label Label26;
        internal System.Windows.Forms.Label Label25;
        internal System.Windows.Forms.Label Label24;
        internal System.Windows.Forms.Label Label23;
        internal System.Windows.Forms.Label Label22;
        internal System.Windows.Forms.Button BtnZurueckBenutzerinfos;
        internal System.Windows.Forms.Button BtnWeiterBenutzerinfos;
        internal System.Windows.Forms.Panel PanPfad;
        internal System.Windows.Forms.Label Label5;
        internal System.Windows.Forms.Label PfadInfo;
        internal System.Windows.Forms.Label Label21;
        internal System.Windows.Forms.TextBox TxtPfad;
        internal System.Windows.Forms.Label Label20;
        internal System.Windows.Forms.Button BtnZurueckPfadfestlegen;
        internal System.Windows.Forms.Button BtnWeiterPfadfestlegen;
        private System.Windows.Forms.NotifyIcon NotifyIcon1;
        private System.Windows.Forms.TreeView TvLaufwerke;
        private System.Windows.Forms.StatusStrip statusStrip1;
        private System.Windows.Forms.ToolStripStatusLabel tssInfo;
    }
}
