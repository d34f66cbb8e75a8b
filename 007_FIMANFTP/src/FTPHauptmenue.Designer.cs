#pragma warning disable 1591

namespace FIMANFTP
{
    partial class FTPHauptmenue
    {
        /// <summary>
        /// Erforderliche Designervariable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;
    
        /// <summary>
        /// Verwendete Ressourcen bereinigen.
        /// </summary>
        /// <param name="disposing">True, wenn verwaltete Ressourcen gelöscht werden sollen; andernfalls False.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Vom Windows Form-Designer generierter Code

        /// <summary>
        /// Erforderliche Methode für die Designerunterstützung.
        /// Der Inhalt der Methode darf nicht mit dem Code-Editor geändert werden.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(FTPHauptmenue));
            this.statusStrip = new System.Windows.Forms.StatusStrip();
            this.toolStripStatusLabel = new System.Windows.Forms.ToolStripStatusLabel();
            this.tssMandant = new System.Windows.Forms.ToolStripStatusLabel();
            this.tssInfo = new System.Windows.Forms.ToolStripStatusLabel();
            this.toolTip = new System.Windows.Forms.ToolTip(this.components);
            this.panEntwicklungsumgebung = new System.Windows.Forms.Panel();
            this.LbProtokoll = new System.Windows.Forms.ListBox();
            this.Label1 = new System.Windows.Forms.Label();
            this.NotifyIcon1 = new System.Windows.Forms.NotifyIcon(this.components);
            this.PanSyncronisieren = new System.Windows.Forms.Panel();
            this.LbSyncronisieren = new System.Windows.Forms.ListBox();
            this.ribbon1 = new System.Windows.Forms.Ribbon();
            this.RomBeenden = new System.Windows.Forms.RibbonOrbMenuItem();
            this.ribbonButton1 = new System.Windows.Forms.RibbonButton();
            this.RtProgramm = new System.Windows.Forms.RibbonTab();
            this.ribbonPanel4 = new System.Windows.Forms.RibbonPanel();
            this.BtnBeenden = new System.Windows.Forms.RibbonButton();
            this.ribbonPanel5 = new System.Windows.Forms.RibbonPanel();
            this.BtnHilfe = new System.Windows.Forms.RibbonButton();
            this.RtFTP = new System.Windows.Forms.RibbonTab();
            this.RpSync = new System.Windows.Forms.RibbonPanel();
            this.BtnSynchronisieren = new System.Windows.Forms.RibbonButton();
            this.RpHilfe = new System.Windows.Forms.RibbonPanel();
            this.BtnVerzeichnissePflegen = new System.Windows.Forms.RibbonButton();
            this.RpFTPServer = new System.Windows.Forms.RibbonPanel();
            this.RbEinstellungen = new System.Windows.Forms.RibbonButton();
            this.RbDatumZuruecksetzen = new System.Windows.Forms.RibbonButton();
            this.statusStrip.SuspendLayout();
            this.panEntwicklungsumgebung.SuspendLayout();
            this.PanSyncronisieren.SuspendLayout();
            this.SuspendLayout();
            // 
            // statusStrip
            // 
            this.statusStrip.ImageScalingSize = new System.Drawing.Size(24, 24);
            this.statusStrip.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.toolStripStatusLabel,
            this.tssMandant,
            this.tssInfo});
            this.statusStrip.Location = new System.Drawing.Point(0, 665);
            this.statusStrip.Name = "statusStrip";
            this.statusStrip.Padding = new System.Windows.Forms.Padding(2, 0, 21, 0);
            this.statusStrip.Size = new System.Drawing.Size(948, 32);
            this.statusStrip.TabIndex = 2;
            this.statusStrip.Text = "StatusStrip";
            // 
            // toolStripStatusLabel
            // 
            this.toolStripStatusLabel.Name = "toolStripStatusLabel";
            this.toolStripStatusLabel.Size = new System.Drawing.Size(60, 25);
            this.toolStripStatusLabel.Text = "Status";
            // 
            // tssMandant
            // 
            this.tssMandant.Font = new System.Drawing.Font("Segoe UI", 9F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            this.tssMandant.Name = "tssMandant";
            this.tssMandant.Size = new System.Drawing.Size(107, 25);
            this.tssMandant.Text = "MANDANT";
            // 
            // tssInfo
            // 
            this.tssInfo.Name = "tssInfo";
            this.tssInfo.Size = new System.Drawing.Size(758, 25);
            this.tssInfo.Spring = true;
            this.tssInfo.Text = "Info";
            this.tssInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // panEntwicklungsumgebung
            // 
            this.panEntwicklungsumgebung.BackColor = System.Drawing.Color.Yellow;
            this.panEntwicklungsumgebung.Controls.Add(this.LbProtokoll);
            this.panEntwicklungsumgebung.Controls.Add(this.Label1);
            this.panEntwicklungsumgebung.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.panEntwicklungsumgebung.Location = new System.Drawing.Point(0, 608);
            this.panEntwicklungsumgebung.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            this.panEntwicklungsumgebung.Name = "panEntwicklungsumgebung";
            this.panEntwicklungsumgebung.Size = new System.Drawing.Size(948, 57);
            this.panEntwicklungsumgebung.TabIndex = 100;
            this.panEntwicklungsumgebung.Visible = false;
            // 
            // LbProtokoll
            // 
            this.LbProtokoll.FormattingEnabled = true;
            this.LbProtokoll.ItemHeight = 20;
            this.LbProtokoll.Location = new System.Drawing.Point(707, 5);
            this.LbProtokoll.Name = "LbProtokoll";
            this.LbProtokoll.Size = new System.Drawing.Size(196, 44);
            this.LbProtokoll.TabIndex = 1;
            this.LbProtokoll.Visible = false;
            // 
            // Label1
            // 
            this.Label1.AutoSize = true;
            this.Label1.Font = new System.Drawing.Font("Microsoft Sans Serif", 12F, System.Drawing.FontStyle.Bold);
            this.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.Label1.Location = new System.Drawing.Point(4, 15);
            this.Label1.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            this.Label1.Name = "Label1";
            this.Label1.Size = new System.Drawing.Size(424, 29);
            this.Label1.TabIndex = 0;
            this.Label1.Text = "Start in der Entwicklungsumgebung";
            // 
            // NotifyIcon1
            // 
            this.NotifyIcon1.Text = "FIMAN FTP";
            this.NotifyIcon1.Visible = true;
            // 
            // PanSyncronisieren
            // 
            this.PanSyncronisieren.Controls.Add(this.LbSyncronisieren);
            this.PanSyncronisieren.Dock = System.Windows.Forms.DockStyle.Fill;
            this.PanSyncronisieren.Location = new System.Drawing.Point(0, 200);
            this.PanSyncronisieren.Name = "PanSyncronisieren";
            this.PanSyncronisieren.Size = new System.Drawing.Size(948, 408);
            this.PanSyncronisieren.TabIndex = 102;
            // 
            // LbSyncronisieren
            // 
            this.LbSyncronisieren.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.LbSyncronisieren.FormattingEnabled = true;
            this.LbSyncronisieren.ItemHeight = 20;
            this.LbSyncronisieren.Location = new System.Drawing.Point(12, 18);
            this.LbSyncronisieren.Name = "LbSyncronisieren";
            this.LbSyncronisieren.Size = new System.Drawing.Size(924, 364);
            this.LbSyncronisieren.TabIndex = 0;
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
            this.ribbon1.OrbDropDown.MenuItems.Add(this.RomBeenden);
            this.ribbon1.OrbDropDown.Name = "";
            this.ribbon1.OrbDropDown.Size = new System.Drawing.Size(527, 116);
            this.ribbon1.OrbDropDown.TabIndex = 0;
            this.ribbon1.OrbImage = null;
            this.ribbon1.OrbStyle = System.Windows.Forms.RibbonOrbStyle.Office_2010;
            this.ribbon1.OrbText = "Programm";
            this.ribbon1.OrbVisible = false;
            // 
            // 
            // 
            this.ribbon1.QuickAcessToolbar.Items.Add(this.ribbonButton1);
            this.ribbon1.RibbonTabFont = new System.Drawing.Font("Trebuchet MS", 9F);
            this.ribbon1.Size = new System.Drawing.Size(948, 200);
            this.ribbon1.TabIndex = 4;
            this.ribbon1.Tabs.Add(this.RtProgramm);
            this.ribbon1.Tabs.Add(this.RtFTP);
            this.ribbon1.TabsMargin = new System.Windows.Forms.Padding(12, 26, 20, 0);
            this.ribbon1.Text = "ribbon1";
            this.ribbon1.ThemeColor = System.Windows.Forms.RibbonTheme.Blue_2010;
            // 
            // RomBeenden
            // 
            this.RomBeenden.DropDownArrowDirection = System.Windows.Forms.RibbonArrowDirection.Left;
            this.RomBeenden.Image = ((System.Drawing.Image)(resources.GetObject("RomBeenden.Image")));
            this.RomBeenden.SmallImage = ((System.Drawing.Image)(resources.GetObject("RomBeenden.SmallImage")));
            this.RomBeenden.Text = "Programm beenden";
            this.RomBeenden.Click += new System.EventHandler(this.RomBeenden_Click);
            // 
            // ribbonButton1
            // 
            this.ribbonButton1.Image = ((System.Drawing.Image)(resources.GetObject("ribbonButton1.Image")));
            this.ribbonButton1.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact;
            this.ribbonButton1.SmallImage = ((System.Drawing.Image)(resources.GetObject("ribbonButton1.SmallImage")));
            this.ribbonButton1.Text = "ribbonButton1";
            // 
            // RtProgramm
            // 
            this.RtProgramm.Panels.Add(this.ribbonPanel4);
            this.RtProgramm.Panels.Add(this.ribbonPanel5);
            this.RtProgramm.Text = "Programm";
            // 
            // ribbonPanel4
            // 
            this.ribbonPanel4.Items.Add(this.BtnBeenden);
            this.ribbonPanel4.Text = "Programm";
            // 
            // BtnBeenden
            // 
            this.BtnBeenden.Image = global::FIMANFTP.Properties.Resources.i_exit;
            this.BtnBeenden.SmallImage = ((System.Drawing.Image)(resources.GetObject("BtnBeenden.SmallImage")));
            this.BtnBeenden.Text = "beenden";
            this.BtnBeenden.Click += new System.EventHandler(this.BtnBeenden_Click);
            // 
            // ribbonPanel5
            // 
            this.ribbonPanel5.Items.Add(this.BtnHilfe);
            this.ribbonPanel5.Text = "Hilfe";
            // 
            // BtnHilfe
            // 
            this.BtnHilfe.Image = global::FIMANFTP.Properties.Resources.btnHilfe48;
            this.BtnHilfe.SmallImage = ((System.Drawing.Image)(resources.GetObject("BtnHilfe.SmallImage")));
            this.BtnHilfe.Text = "Hilfe";
            this.BtnHilfe.Click += new System.EventHandler(this.BtnHilfe_Click);
            // 
            // RtFTP
            // 
            this.RtFTP.Panels.Add(this.RpSync);
            this.RtFTP.Panels.Add(this.RpHilfe);
            this.RtFTP.Panels.Add(this.RpFTPServer);
            this.RtFTP.Text = "FTP";
            // 
            // RpSync
            // 
            this.RpSync.Items.Add(this.BtnSynchronisieren);
            this.RpSync.Text = "";
            // 
            // BtnSynchronisieren
            // 
            this.BtnSynchronisieren.Image = global::FIMANFTP.Properties.Resources.btnRefresh48;
            this.BtnSynchronisieren.SmallImage = ((System.Drawing.Image)(resources.GetObject("BtnSynchronisieren.SmallImage")));
            this.BtnSynchronisieren.Text = "synchronisieren";
            this.BtnSynchronisieren.Click += new System.EventHandler(this.BtnSynchronisieren_Click);
            // 
            // RpHilfe
            // 
            this.RpHilfe.Items.Add(this.BtnVerzeichnissePflegen);
            this.RpHilfe.Text = "";
            // 
            // BtnVerzeichnissePflegen
            // 
            this.BtnVerzeichnissePflegen.Image = global::FIMANFTP.Properties.Resources.btnAendern48;
            this.BtnVerzeichnissePflegen.SmallImage = ((System.Drawing.Image)(resources.GetObject("BtnVerzeichnissePflegen.SmallImage")));
            this.BtnVerzeichnissePflegen.Text = "Verzeichnisse pflegen";
            this.BtnVerzeichnissePflegen.Click += new System.EventHandler(this.BtnVerzeichnissePflegen_Click);
            // 
            // RpFTPServer
            // 
            this.RpFTPServer.Items.Add(this.RbEinstellungen);
            this.RpFTPServer.Items.Add(this.RbDatumZuruecksetzen);
            this.RpFTPServer.Text = "";
            // 
            // RbEinstellungen
            // 
            this.RbEinstellungen.Image = global::FIMANFTP.Properties.Resources.btnEinstellungen48;
            this.RbEinstellungen.SmallImage = ((System.Drawing.Image)(resources.GetObject("RbEinstellungen.SmallImage")));
            this.RbEinstellungen.Text = "FTP-Server";
            this.RbEinstellungen.Click += new System.EventHandler(this.RbEinstellungen_Click);
            // 
            // RbDatumZuruecksetzen
            // 
            this.RbDatumZuruecksetzen.Image = global::FIMANFTP.Properties.Resources.btnLoeschen481;
            this.RbDatumZuruecksetzen.SmallImage = ((System.Drawing.Image)(resources.GetObject("RbDatumZuruecksetzen.SmallImage")));
            this.RbDatumZuruecksetzen.Text = "Sync-Datum zurücksetzen";
            this.RbDatumZuruecksetzen.Click += new System.EventHandler(this.RbDatumZuruecksetzen_Click);
            // 
            // FTPHauptmenue
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(9F, 20F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(948, 697);
            this.Controls.Add(this.PanSyncronisieren);
            this.Controls.Add(this.panEntwicklungsumgebung);
            this.Controls.Add(this.ribbon1);
            this.Controls.Add(this.statusStrip);
            this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
            this.Margin = new System.Windows.Forms.Padding(4, 5, 4, 5);
            this.Name = "FTPHauptmenue";
            this.Text = "FIMAN FTP";
            this.Load += new System.EventHandler(this.FTPHauptmenue_Load);
            this.statusStrip.ResumeLayout(false);
            this.statusStrip.PerformLayout();
            this.panEntwicklungsumgebung.ResumeLayout(false);
            this.panEntwicklungsumgebung.PerformLayout();
            this.PanSyncronisieren.ResumeLayout(false);
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion
        private System.Windows.Forms.StatusStrip statusStrip;
        private System.Windows.Forms.ToolStripStatusLabel toolStripStatusLabel;
        private System.Windows.Forms.ToolTip toolTip;
        private System.Windows.Forms.Ribbon ribbon1;
        private System.Windows.Forms.RibbonTab RtFTP;
        private System.Windows.Forms.RibbonPanel RpSync;
        private System.Windows.Forms.RibbonButton BtnSynchronisieren;
        private System.Windows.Forms.RibbonPanel RpHilfe;
        private System.Windows.Forms.RibbonButton BtnVerzeichnissePflegen;
        internal System.Windows.Forms.Panel panEntwicklungsumgebung;
        internal System.Windows.Forms.Label Label1;
        private System.Windows.Forms.NotifyIcon NotifyIcon1;
        private System.Windows.Forms.ToolStripStatusLabel tssMandant;
        private System.Windows.Forms.ToolStripStatusLabel tssInfo;
        private System.Windows.Forms.ListBox LbProtokoll;
        private System.Windows.Forms.RibbonPanel RpFTPServer;
        private System.Windows.Forms.RibbonButton RbEinstellungen;
        private System.Windows.Forms.Panel PanSyncronisieren;
        private System.Windows.Forms.ListBox LbSyncronisieren;
        private System.Windows.Forms.RibbonButton ribbonButton1;
        private System.Windows.Forms.RibbonOrbMenuItem RomBeenden;
        private System.Windows.Forms.RibbonTab RtProgramm;
        private System.Windows.Forms.RibbonPanel ribbonPanel4;
        private System.Windows.Forms.RibbonButton BtnBeenden;
        private System.Windows.Forms.RibbonPanel ribbonPanel5;
        private System.Windows.Forms.RibbonButton BtnHilfe;
        private System.Windows.Forms.RibbonButton RbDatumZuruecksetzen;
    }
}

#pragma warning restore 1591
