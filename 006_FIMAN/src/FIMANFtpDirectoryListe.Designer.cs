namespace FIMAN
{
    partial class FIMANFtpDirectoryListe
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
            this.LvDirectory = new System.Windows.Forms.ListView();
            this.columnHeader1 = new System.Windows.Forms.ColumnHeader();
            this.btnAbbrechen = new System.Windows.Forms.Button();
            this.btnUebernehmen = new System.Windows.Forms.Button();
            this.statusStrip1 = new System.Windows.Forms.StatusStrip();
            this.tssInfo = new System.Windows.Forms.ToolStripStatusLabel();
            this.NotifyIcon1 = new System.Windows.Forms.NotifyIcon(this.components);
            this.LblPfad = new System.Windows.Forms.Label();
            this.statusStrip1.SuspendLayout();
            this.SuspendLayout();
            // 
            // LvDirectory
            // 
            this.LvDirectory.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.LvDirectory.BackColor = System.Drawing.Color.Black;
            this.LvDirectory.Columns.AddRange(new System.Windows.Forms.ColumnHeader[] {
            this.columnHeader1});
            this.LvDirectory.ForeColor = System.Drawing.Color.White;
            this.LvDirectory.HideSelection = false;
            this.LvDirectory.Location = new System.Drawing.Point(12, 51);
            this.LvDirectory.Name = "LvDirectory";
            this.LvDirectory.Size = new System.Drawing.Size(838, 419);
            this.LvDirectory.TabIndex = 0;
            this.LvDirectory.UseCompatibleStateImageBehavior = false;
            this.LvDirectory.View = System.Windows.Forms.View.Details;
            this.LvDirectory.Click += new System.EventHandler(this.LvDirectory_Click);
            this.LvDirectory.DoubleClick += new System.EventHandler(this.LvDirectory_DoubleClick);
            // 
            // columnHeader1
            // 
            this.columnHeader1.Text = "Verzeichnis";
            this.columnHeader1.Width = 726;
            // 
            // btnAbbrechen
            // 
            this.btnAbbrechen.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.btnAbbrechen.BackColor = System.Drawing.Color.Transparent;
            this.btnAbbrechen.ForeColor = System.Drawing.Color.Black;
            this.btnAbbrechen.Image = global::FIMAN.Properties.Resources.btnAbbrechen48;
            this.btnAbbrechen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnAbbrechen.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.btnAbbrechen.Location = new System.Drawing.Point(540, 486);
            this.btnAbbrechen.Name = "btnAbbrechen";
            this.btnAbbrechen.Size = new System.Drawing.Size(152, 78);
            this.btnAbbrechen.TabIndex = 51;
            this.btnAbbrechen.Text = "Zurück";
            this.btnAbbrechen.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.btnAbbrechen.UseVisualStyleBackColor = false;
            this.btnAbbrechen.Click += new System.EventHandler(this.BtnAbbrechen_Click);
            // 
            // btnUebernehmen
            // 
            this.btnUebernehmen.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            this.btnUebernehmen.BackColor = System.Drawing.Color.Transparent;
            this.btnUebernehmen.Enabled = false;
            this.btnUebernehmen.ForeColor = System.Drawing.Color.Black;
            this.btnUebernehmen.Image = global::FIMAN.Properties.Resources.btnAendern48;
            this.btnUebernehmen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft;
            this.btnUebernehmen.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.btnUebernehmen.Location = new System.Drawing.Point(698, 486);
            this.btnUebernehmen.Name = "btnUebernehmen";
            this.btnUebernehmen.Size = new System.Drawing.Size(152, 78);
            this.btnUebernehmen.TabIndex = 50;
            this.btnUebernehmen.Text = "übernehmen";
            this.btnUebernehmen.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            this.btnUebernehmen.UseVisualStyleBackColor = false;
            this.btnUebernehmen.Click += new System.EventHandler(this.BtnUebernehmen_Click);
            // 
            // statusStrip1
            // 
            this.statusStrip1.ImageScalingSize = new System.Drawing.Size(24, 24);
            this.statusStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.tssInfo});
            this.statusStrip1.Location = new System.Drawing.Point(0, 581);
            this.statusStrip1.Name = "statusStrip1";
            this.statusStrip1.Size = new System.Drawing.Size(862, 32);
            this.statusStrip1.TabIndex = 87;
            this.statusStrip1.Text = "statusStrip1";
            // 
            // tssInfo
            // 
            this.tssInfo.ForeColor = System.Drawing.Color.White;
            this.tssInfo.Name = "tssInfo";
            this.tssInfo.Size = new System.Drawing.Size(44, 25);
            this.tssInfo.Text = "Info";
            // 
            // NotifyIcon1
            // 
            this.NotifyIcon1.Text = "notifyIcon1";
            this.NotifyIcon1.Visible = true;
            // 
            // LblPfad
            // 
            this.LblPfad.AutoSize = true;
            this.LblPfad.Location = new System.Drawing.Point(12, 19);
            this.LblPfad.Name = "LblPfad";
            this.LblPfad.Size = new System.Drawing.Size(18, 20);
            this.LblPfad.TabIndex = 88;
            this.LblPfad.Text = "?";
            // 
            // FIMANFtpDirectoryListe
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(9F, 20F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(31)))), ((int)(((byte)(36)))), ((int)(((byte)(42)))));
            this.ClientSize = new System.Drawing.Size(862, 613);
            this.Controls.Add(this.LblPfad);
            this.Controls.Add(this.statusStrip1);
            this.Controls.Add(this.btnAbbrechen);
            this.Controls.Add(this.btnUebernehmen);
            this.Controls.Add(this.LvDirectory);
            this.ForeColor = System.Drawing.Color.White;
            this.Name = "FIMANFtpDirectoryListe";
            this.Text = "FIMANFtpDirectoryListe";
            this.Load += new System.EventHandler(this.FIMANFtpDirectoryListe_Load);
            this.statusStrip1.ResumeLayout(false);
            this.statusStrip1.PerformLayout();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        private System.Windows.Forms.ListView LvDirectory;
        private System.Windows.Forms.ColumnHeader columnHeader1;
        internal System.Windows.Forms.Button btnAbbrechen;
        internal System.Windows.Forms.Button btnUebernehmen;
        private System.Windows.Forms.StatusStrip statusStrip1;
        private System.Windows.Forms.ToolStripStatusLabel tssInfo;
        private System.Windows.Forms.NotifyIcon NotifyIcon1;
        private System.Windows.Forms.Label LblPfad;
    }
}
