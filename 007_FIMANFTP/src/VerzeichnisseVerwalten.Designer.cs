namespace FIMANFTP
{
    partial class VerzeichnisseVerwalten
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;
        private System.Windows.Forms.ListView LvVerzeichnisse;
        private System.Windows.Forms.Label label1;
        private System.Windows.Forms.TextBox TxtVerzeichnis;
        private System.Windows.Forms.Button BtnVerzeichnis;
        private System.Windows.Forms.TextBox TxtVerzeichnisFTP;
        private System.Windows.Forms.Label label2;
        private System.Windows.Forms.Button BtnVerzeichnisFTP;
        private System.Windows.Forms.Ribbon ribbon1;
        private System.Windows.Forms.RibbonTab ribbonTab1;
        private System.Windows.Forms.RibbonPanel ribbonPanel1;
        private System.Windows.Forms.RibbonButton BtnModul;
        private System.Windows.Forms.RibbonPanel ribbonPanel2;
        private System.Windows.Forms.RibbonButton BtnNeu;
        private System.Windows.Forms.RibbonButton BtnHinzufuegen;
        private System.Windows.Forms.RibbonButton BtnAendern;
        private System.Windows.Forms.RibbonButton BtnLoeschen;
        private System.Windows.Forms.ColumnHeader columnHeader1;
        private System.Windows.Forms.ColumnHeader columnHeader2;
        private System.Windows.Forms.NotifyIcon NotifyIcon1;
        private System.Windows.Forms.StatusStrip statusStrip;
        private System.Windows.Forms.ToolStripStatusLabel tssInfo;
        private System.Windows.Forms.Label label3;
        private System.Windows.Forms.TextBox TxtVerzeichnisEndung;
        private System.Windows.Forms.ColumnHeader columnHeader3;
        internal System.Windows.Forms.Label LblPfad;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(VerzeichnisseVerwalten));
            LvVerzeichnisse = new System.Windows.Forms.ListView();
            this.columnHeader1 = new System.Windows.Forms.ColumnHeader();
            this.columnHeader2 = new System.Windows.Forms.ColumnHeader();
            this.columnHeader3 = new System.Windows.Forms.ColumnHeader();
            label1 = new System.Windows.Forms.Label();
            TxtVerzeichnis = new System.Windows.Forms.TextBox();
            BtnVerzeichnis = new System.Windows.Forms.Button();
            TxtVerzeichnisFTP = new System.Windows.Forms.TextBox();
            label2 = new System.Windows.Forms.Label();
            BtnVerzeichnisFTP = new System.Windows.Forms.Button();
            this.ribbon1 = new System.Windows.Forms.Ribbon();
            this.ribbonTab1 = new System.Windows.Forms.RibbonTab();
            this.ribbonPanel1 = new System.Windows.Forms.RibbonPanel();
            this.BtnModul = new System.Windows.Forms.RibbonButton();
            this.ribbonPanel2 = new System.Windows.Forms.RibbonPanel();
            this.BtnNeu = new System.Windows.Forms.RibbonButton();
            this.BtnHinzufuegen = new System.Windows.Forms.RibbonButton();
            this.BtnAendern = new System.Windows.Forms.RibbonButton();
            this.BtnLoeschen = new System.Windows.Forms.RibbonButton();
            this.NotifyIcon1 = new System.Windows.Forms.NotifyIcon(this.components);
            this.statusStrip = new System.Windows.Forms.StatusStrip();
            this.tssInfo = new System.Windows.Forms.ToolStripStatusLabel();
            label3 = new System.Windows.Forms.Label();
            TxtVerzeichnisEndung = new System.Windows.Forms.TextBox();
            this.LblPfad = new System.Windows.Forms.Label();
            this.statusStrip.SuspendLayout();
            this.SuspendLayout();
            // 
            // LvVerzeichnisse
            // 
            LvVerzeichnisse.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            LvVerzeichnisse.BackColor = System.Drawing.Color.Gray;
            LvVerzeichnisse.Columns.AddRange(new System.Windows.Forms.ColumnHeader[] {
            this.columnHeader1,
            this.columnHeader2,
            this.columnHeader3});
            LvVerzeichnisse.ForeColor = System.Drawing.Color.White;
            LvVerzeichnisse.HideSelection = false;
            LvVerzeichnisse.Location = new System.Drawing.Point(25, 223);
            LvVerzeichnisse.Name = "LvVerzeichnisse";
            LvVerzeichnisse.Size = new System.Drawing.Size(1008, 351);
            LvVerzeichnisse.TabIndex = 0;
            LvVerzeichnisse.UseCompatibleStateImageBehavior = false;
            LvVerzeichnisse.View = System.Windows.Forms.View.Details;
            LvVerzeichnisse.Click += new System.EventHandler(this.LvVerzeichnisse_Click);
            // 
            // columnHeader1
            // 
            this.columnHeader1.Text = "Verzeichnis";
            this.columnHeader1.Width = 423;
            // 
            // columnHeader2
            // 
            this.columnHeader2.Text = "Verzeichnis FTP";
            this.columnHeader2.Width = 490;
            // 
            // columnHeader3
            // 
            this.columnHeader3.Text = "Endung";
            this.columnHeader3.Width = 120;
            // 
            // label1
            // 
            label1.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            label1.AutoSize = true;
            label1.ForeColor = System.Drawing.Color.White;
            label1.Location = new System.Drawing.Point(21, 620);
            label1.Name = "label1";
            label1.Size = new System.Drawing.Size(91, 20);
            label1.TabIndex = 1;
            label1.Text = "Verzeichnis";
            // 
            // TxtVerzeichnis
            // 
            TxtVerzeichnis.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)
            | System.Windows.Forms.AnchorStyles.Right)));
            TxtVerzeichnis.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            TxtVerzeichnis.Location = new System.Drawing.Point(159, 610);
            TxtVerzeichnis.Name = "TxtVerzeichnis";
            TxtVerzeichnis.Size = new System.Drawing.Size(825, 35);
            TxtVerzeichnis.TabIndex = 2;
            // 
            // BtnVerzeichnis
            // 
            BtnVerzeichnis.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            BtnVerzeichnis.Location = new System.Drawing.Point(990, 610);
            BtnVerzeichnis.Name = "BtnVerzeichnis";
            BtnVerzeichnis.Size = new System.Drawing.Size(43, 35);
            BtnVerzeichnis.TabIndex = 3;
            BtnVerzeichnis.Text = "...";
            BtnVerzeichnis.UseVisualStyleBackColor = true;
            BtnVerzeichnis.Click += new System.EventHandler(this.BtnVerzeichnis_Click);
            // 
            // TxtVerzeichnisFTP
            // 
            TxtVerzeichnisFTP.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            TxtVerzeichnisFTP.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            TxtVerzeichnisFTP.Location = new System.Drawing.Point(159, 672);
            TxtVerzeichnisFTP.Name = "TxtVerzeichnisFTP";
            TxtVerzeichnisFTP.Size = new System.Drawing.Size(825, 35);
            TxtVerzeichnisFTP.TabIndex = 4;
            // 
            // label2
            // 
            label2.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            label2.AutoSize = true;
            label2.ForeColor = System.Drawing.Color.White;
            label2.Location = new System.Drawing.Point(24, 682);
            label2.Name = "label2";
            label2.Size = new System.Drawing.Size(34, 20);
            label2.TabIndex = 5;
            label2.Text = "Ziel";
            // 
            // BtnVerzeichnisFTP
            // 
            BtnVerzeichnisFTP.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            BtnVerzeichnisFTP.Location = new System.Drawing.Point(990, 672);
            BtnVerzeichnisFTP.Name = "BtnVerzeichnisFTP";
            BtnVerzeichnisFTP.Size = new System.Drawing.Size(43, 35);
            BtnVerzeichnisFTP.TabIndex = 6;
            BtnVerzeichnisFTP.Text = "...";
            BtnVerzeichnisFTP.UseVisualStyleBackColor = true;
            BtnVerzeichnisFTP.Click += new System.EventHandler(this.BtnVerzeichnisFTP_Click);
            // 
            // ribbon1
            // 
            this.ribbon1.Font = new System.Drawing.Font("Segoe UI", 9F);
            this.ribbon1.Location = new System.Drawing.Point(0, 0);
            this.ribbon1.Minimized = false;
            this.ribbon1.Name = "ribbon1";
            // 
            // 
            // 
            this.ribbon1.OrbDropDown.BorderRoundness = 8;
            this.ribbon1.OrbDropDown.Location = new System.Drawing.Point(0, 0);
            this.ribbon1.OrbDropDown.Name = "";
            this.ribbon1.OrbDropDown.Size = new System.Drawing.Size(527, 72);
            this.ribbon1.OrbDropDown.TabIndex = 0;
            this.ribbon1.OrbImage = null;
            this.ribbon1.OrbStyle = System.Windows.Forms.RibbonOrbStyle.Office_2010;
            this.ribbon1.RibbonTabFont = new System.Drawing.Font("Trebuchet MS", 9F);
            this.ribbon1.Size = new System.Drawing.Size(1057, 200);
            this.ribbon1.TabIndex = 7;
            this.ribbon1.Tabs.Add(this.ribbonTab1);
            this.ribbon1.TabsMargin = new System.Windows.Forms.Padding(12, 26, 20, 0);
            this.ribbon1.Text = "ribbon1";
            this.ribbon1.ThemeColor = System.Windows.Forms.RibbonTheme.Blue_2010;
            // 
            // ribbonTab1
            // 
            this.ribbonTab1.Panels.Add(this.ribbonPanel1);
            this.ribbonTab1.Panels.Add(this.ribbonPanel2);
            this.ribbonTab1.Text = "Verzeichnisse verwalten";
            // 
            // ribbonPanel1
            // 
            this.ribbonPanel1.Items.Add(this.BtnModul);
            this.ribbonPanel1.Text = "Modul";
            // 
            // BtnModul
            // 
            this.BtnModul.Image = global::FIMANFTP.Properties.Resources.btnZurueck48;
            this.BtnModul.SmallImage = ((System.Drawing.Image)(resources.GetObject("BtnModul.SmallImage")));
            this.BtnModul.Text = "schließen";
            this.BtnModul.Click += new System.EventHandler(this.BtnModul_Click);
            // 
            // ribbonPanel2
            // 
            this.ribbonPanel2.Items.Add(this.BtnNeu);
            this.ribbonPanel2.Items.Add(this.BtnHinzufuegen);
            this.ribbonPanel2.Items.Add(this.BtnAendern);
            this.ribbonPanel2.Items.Add(this.BtnLoeschen);
            this.ribbonPanel2.Text = "Editieren";
            // 
            // BtnNeu
            // 
            this.BtnNeu.Image = global::FIMANFTP.Properties.Resources.btnNeu48;
            this.BtnNeu.SmallImage = ((System.Drawing.Image)(resources.GetObject("BtnNeu.SmallImage")));
            this.BtnNeu.Text = "neu";
            this.BtnNeu.Click += new System.EventHandler(this.BtnNeu_Click);
            // 
            // BtnHinzufuegen
            // 
            this.BtnHinzufuegen.Image = global::FIMANFTP.Properties.Resources.btnHinzufuegen48;
            this.BtnHinzufuegen.SmallImage = ((System.Drawing.Image)(resources.GetObject("BtnHinzufuegen.SmallImage")));
            this.BtnHinzufuegen.Text = "hinzufügen";
            this.BtnHinzufuegen.Click += new System.EventHandler(this.BtnHinzufuegen_Click);
            // 
            // BtnAendern
            // 
            this.BtnAendern.Image = global::FIMANFTP.Properties.Resources.btnAendern48;
            this.BtnAendern.SmallImage = ((System.Drawing.Image)(resources.GetObject("BtnAendern.SmallImage")));
            this.BtnAendern.Text = "ändern";
            this.BtnAendern.Click += new System.EventHandler(this.BtnAendern_Click);
            // 
            // BtnLoeschen
            // 
            this.BtnLoeschen.Image = global::FIMANFTP.Properties.Resources.btnLoeschen481;
            this.BtnLoeschen.SmallImage = ((System.Drawing.Image)(resources.GetObject("BtnLoeschen.SmallImage")));
            this.BtnLoeschen.Text = "löschen";
            this.BtnLoeschen.Click += new System.EventHandler(this.BtnLoeschen_Click);
            // 
            // NotifyIcon1
            // 
            this.NotifyIcon1.Text = "notifyIcon1";
            this.NotifyIcon1.Visible = true;
            // 
            // statusStrip
            // 
            this.statusStrip.ImageScalingSize = new System.Drawing.Size(24, 24);
            this.statusStrip.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.tssInfo});
            this.statusStrip.Location = new System.Drawing.Point(0, 798);
            this.statusStrip.Name = "statusStrip";
            this.statusStrip.Padding = new System.Windows.Forms.Padding(2, 0, 21, 0);
            this.statusStrip.Size = new System.Drawing.Size(1057, 32);
            this.statusStrip.TabIndex = 8;
            this.statusStrip.Text = "StatusStrip";
            // 
            // tssInfo
            // 
            this.tssInfo.ForeColor = System.Drawing.Color.White;
            this.tssInfo.Name = "tssInfo";
            this.tssInfo.Size = new System.Drawing.Size(1034, 25);
            this.tssInfo.Spring = true;
            this.tssInfo.Text = "Info";
            this.tssInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // label3
            // 
            label3.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            label3.AutoSize = true;
            label3.ForeColor = System.Drawing.Color.White;
            label3.Location = new System.Drawing.Point(24, 742);
            label3.Name = "label3";
            label3.Size = new System.Drawing.Size(65, 20);
            label3.TabIndex = 10;
            label3.Text = "Endung";
            // 
            // TxtVerzeichnisEndung
            // 
            TxtVerzeichnisEndung.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            TxtVerzeichnisEndung.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            TxtVerzeichnisEndung.Location = new System.Drawing.Point(159, 732);
            TxtVerzeichnisEndung.Name = "TxtVerzeichnisEndung";
            TxtVerzeichnisEndung.Size = new System.Drawing.Size(183, 35);
            TxtVerzeichnisEndung.TabIndex = 9;
            TxtVerzeichnisEndung.Text = "*.txt";
            // 
            // LblPfad
            // 
            this.LblPfad.AutoSize = true;
            this.LblPfad.BackColor = System.Drawing.Color.Transparent;
            this.LblPfad.ForeColor = System.Drawing.Color.White;
            this.LblPfad.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.LblPfad.Location = new System.Drawing.Point(364, 732);
            this.LblPfad.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.LblPfad.Name = "LblPfad";
            this.LblPfad.Size = new System.Drawing.Size(25, 20);
            this.LblPfad.TabIndex = 101;
            this.LblPfad.Text = "c:\\";
            this.LblPfad.Visible = false;
            // 
            // VerzeichnisseVerwalten
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(9F, 20F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.Color.Black;
            this.ClientSize = new System.Drawing.Size(1057, 830);
            this.Controls.Add(this.LblPfad);
            this.Controls.Add(label3);
            this.Controls.Add(TxtVerzeichnisEndung);
            this.Controls.Add(this.statusStrip);
            this.Controls.Add(this.ribbon1);
            this.Controls.Add(BtnVerzeichnisFTP);
            this.Controls.Add(label2);
            this.Controls.Add(TxtVerzeichnisFTP);
            this.Controls.Add(BtnVerzeichnis);
            this.Controls.Add(TxtVerzeichnis);
            this.Controls.Add(label1);
            this.Controls.Add(LvVerzeichnisse);
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.Name = "VerzeichnisseVerwalten";
            this.Text = "VerzeichnisseVerwalten";
            this.Load += new System.EventHandler(this.VerzeichnisseVerwalten_Load);
            this.statusStrip.ResumeLayout(false);
            this.statusStrip.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion
    }
}
