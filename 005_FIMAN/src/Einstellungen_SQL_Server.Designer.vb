<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Einstellungen_SQL_Server
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Einstellungen_SQL_Server))
        Me.DGVsrv = New System.Windows.Forms.DataGridView()
        Me.chkIntSec = New System.Windows.Forms.CheckBox()
        Me.txtPwd = New System.Windows.Forms.TextBox()
        Me.txtUserID = New System.Windows.Forms.TextBox()
        Me.lblPwd = New System.Windows.Forms.Label()
        Me.lblUserID = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkReadOnly = New System.Windows.Forms.CheckBox()
        Me.lblDBgefunden = New System.Windows.Forms.Label()
        Me.lblDBnichtGefunden = New System.Windows.Forms.Label()
        Me.PanelInfo = New System.Windows.Forms.Panel()
        Me.Command3 = New System.Windows.Forms.Button()
        Me.btnWeiter1 = New System.Windows.Forms.Button()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblInfoText = New System.Windows.Forms.Label()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.PanelServerSuche = New System.Windows.Forms.Panel()
        Me.btnWeiter2 = New System.Windows.Forms.Button()
        Me.btnZurueck2 = New System.Windows.Forms.Button()
        Me.btnListServers = New System.Windows.Forms.Button()
        Me.panDatenbanken = New System.Windows.Forms.Panel()
        Me.lbDatenbanken = New System.Windows.Forms.ListBox()
        Me.lbServer = New System.Windows.Forms.ListBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.panAnmeldung = New System.Windows.Forms.Panel()
        Me.btnVerbinden = New System.Windows.Forms.Button()
        Me.cboTables = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PanelServerAnlegen = New System.Windows.Forms.Panel()
        Me.btnFertig = New System.Windows.Forms.Button()
        Me.btnZurueck3 = New System.Windows.Forms.Button()
        Me.btnAbbrechen3 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.LblPfeilZurueck = New System.Windows.Forms.Label()
        CType(Me.DGVsrv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelInfo.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelServerSuche.SuspendLayout()
        Me.panDatenbanken.SuspendLayout()
        Me.panAnmeldung.SuspendLayout()
        Me.PanelServerAnlegen.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGVsrv
        '
        Me.DGVsrv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        resources.ApplyResources(Me.DGVsrv, "DGVsrv")
        Me.DGVsrv.Name = "DGVsrv"
        '
        'chkIntSec
        '
        resources.ApplyResources(Me.chkIntSec, "chkIntSec")
        Me.chkIntSec.Name = "chkIntSec"
        Me.chkIntSec.UseVisualStyleBackColor = True
        '
        'txtPwd
        '
        Me.txtPwd.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtPwd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtPwd, "txtPwd")
        Me.txtPwd.ForeColor = System.Drawing.Color.Yellow
        Me.txtPwd.Name = "txtPwd"
        '
        'txtUserID
        '
        Me.txtUserID.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtUserID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtUserID, "txtUserID")
        Me.txtUserID.ForeColor = System.Drawing.Color.Yellow
        Me.txtUserID.Name = "txtUserID"
        '
        'lblPwd
        '
        resources.ApplyResources(Me.lblPwd, "lblPwd")
        Me.lblPwd.Name = "lblPwd"
        '
        'lblUserID
        '
        resources.ApplyResources(Me.lblUserID, "lblUserID")
        Me.lblUserID.Name = "lblUserID"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'chkReadOnly
        '
        resources.ApplyResources(Me.chkReadOnly, "chkReadOnly")
        Me.chkReadOnly.Name = "chkReadOnly"
        Me.chkReadOnly.UseVisualStyleBackColor = True
        '
        'lblDBgefunden
        '
        resources.ApplyResources(Me.lblDBgefunden, "lblDBgefunden")
        Me.lblDBgefunden.Name = "lblDBgefunden"
        '
        'lblDBnichtGefunden
        '
        resources.ApplyResources(Me.lblDBnichtGefunden, "lblDBnichtGefunden")
        Me.lblDBnichtGefunden.Name = "lblDBnichtGefunden"
        '
        'PanelInfo
        '
        resources.ApplyResources(Me.PanelInfo, "PanelInfo")
        Me.PanelInfo.BackColor = System.Drawing.Color.Transparent
        Me.PanelInfo.Controls.Add(Me.Command3)
        Me.PanelInfo.Controls.Add(Me.btnWeiter1)
        Me.PanelInfo.Controls.Add(Me.btnAbbrechen)
        Me.PanelInfo.Controls.Add(Me.Label3)
        Me.PanelInfo.Controls.Add(Me.PictureBox1)
        Me.PanelInfo.Controls.Add(Me.Label14)
        Me.PanelInfo.Controls.Add(Me.Label13)
        Me.PanelInfo.Controls.Add(Me.PictureBox2)
        Me.PanelInfo.Controls.Add(Me.Label5)
        Me.PanelInfo.Controls.Add(Me.Label4)
        Me.PanelInfo.Controls.Add(Me.Label10)
        Me.PanelInfo.Controls.Add(Me.Label12)
        Me.PanelInfo.Name = "PanelInfo"
        '
        'Command3
        '
        resources.ApplyResources(Me.Command3, "Command3")
        Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command3.Image = My.Resources.Resources.I_OK
        Me.Command3.Name = "Command3"
        Me.Command3.UseVisualStyleBackColor = True
        '
        'btnWeiter1
        '
        resources.ApplyResources(Me.btnWeiter1, "btnWeiter1")
        Me.btnWeiter1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnWeiter1.Image = My.Resources.Resources.Vista_rechts
        Me.btnWeiter1.Name = "btnWeiter1"
        Me.btnWeiter1.UseVisualStyleBackColor = True
        '
        'btnAbbrechen
        '
        resources.ApplyResources(Me.btnAbbrechen, "btnAbbrechen")
        Me.btnAbbrechen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAbbrechen.Image = My.Resources.Resources.btnAbbrechen48
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.I_Info2
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.I_Info2
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabStop = False
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'lblInfoText
        '
        resources.ApplyResources(Me.lblInfoText, "lblInfoText")
        Me.lblInfoText.Name = "lblInfoText"
        '
        'DGV
        '
        resources.ApplyResources(Me.DGV, "DGV")
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Name = "DGV"
        '
        'PanelServerSuche
        '
        resources.ApplyResources(Me.PanelServerSuche, "PanelServerSuche")
        Me.PanelServerSuche.BackColor = System.Drawing.Color.Transparent
        Me.PanelServerSuche.Controls.Add(Me.btnWeiter2)
        Me.PanelServerSuche.Controls.Add(Me.btnZurueck2)
        Me.PanelServerSuche.Controls.Add(Me.btnListServers)
        Me.PanelServerSuche.Controls.Add(Me.lblInfoText)
        Me.PanelServerSuche.Controls.Add(Me.panDatenbanken)
        Me.PanelServerSuche.Controls.Add(Me.lbServer)
        Me.PanelServerSuche.Controls.Add(Me.DGVsrv)
        Me.PanelServerSuche.Controls.Add(Me.Label1)
        Me.PanelServerSuche.Controls.Add(Me.chkReadOnly)
        Me.PanelServerSuche.Controls.Add(Me.Label11)
        Me.PanelServerSuche.Controls.Add(Me.panAnmeldung)
        Me.PanelServerSuche.Name = "PanelServerSuche"
        '
        'btnWeiter2
        '
        resources.ApplyResources(Me.btnWeiter2, "btnWeiter2")
        Me.btnWeiter2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnWeiter2.Image = My.Resources.Resources.Vista_rechts
        Me.btnWeiter2.Name = "btnWeiter2"
        Me.btnWeiter2.UseVisualStyleBackColor = True
        '
        'btnZurueck2
        '
        resources.ApplyResources(Me.btnZurueck2, "btnZurueck2")
        Me.btnZurueck2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnZurueck2.Image = My.Resources.Resources.Vista_links
        Me.btnZurueck2.Name = "btnZurueck2"
        Me.btnZurueck2.UseVisualStyleBackColor = True
        '
        'btnListServers
        '
        resources.ApplyResources(Me.btnListServers, "btnListServers")
        Me.btnListServers.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnListServers.Image = My.Resources.Resources.btnServer48
        Me.btnListServers.Name = "btnListServers"
        Me.btnListServers.UseVisualStyleBackColor = True
        '
        'panDatenbanken
        '
        Me.panDatenbanken.Controls.Add(Me.lblDBgefunden)
        Me.panDatenbanken.Controls.Add(Me.DGV)
        Me.panDatenbanken.Controls.Add(Me.lblDBnichtGefunden)
        Me.panDatenbanken.Controls.Add(Me.lbDatenbanken)
        resources.ApplyResources(Me.panDatenbanken, "panDatenbanken")
        Me.panDatenbanken.Name = "panDatenbanken"
        '
        'lbDatenbanken
        '
        Me.lbDatenbanken.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.lbDatenbanken.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbDatenbanken.ForeColor = System.Drawing.Color.Yellow
        Me.lbDatenbanken.FormattingEnabled = True
        resources.ApplyResources(Me.lbDatenbanken, "lbDatenbanken")
        Me.lbDatenbanken.Name = "lbDatenbanken"
        '
        'lbServer
        '
        Me.lbServer.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.lbServer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbServer.ForeColor = System.Drawing.Color.Yellow
        Me.lbServer.FormattingEnabled = True
        resources.ApplyResources(Me.lbServer, "lbServer")
        Me.lbServer.Name = "lbServer"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'panAnmeldung
        '
        Me.panAnmeldung.Controls.Add(Me.btnVerbinden)
        Me.panAnmeldung.Controls.Add(Me.lblUserID)
        Me.panAnmeldung.Controls.Add(Me.cboTables)
        Me.panAnmeldung.Controls.Add(Me.chkIntSec)
        Me.panAnmeldung.Controls.Add(Me.Label2)
        Me.panAnmeldung.Controls.Add(Me.txtPwd)
        Me.panAnmeldung.Controls.Add(Me.lblPwd)
        Me.panAnmeldung.Controls.Add(Me.txtUserID)
        resources.ApplyResources(Me.panAnmeldung, "panAnmeldung")
        Me.panAnmeldung.Name = "panAnmeldung"
        '
        'btnVerbinden
        '
        resources.ApplyResources(Me.btnVerbinden, "btnVerbinden")
        Me.btnVerbinden.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnVerbinden.Image = My.Resources.Resources.btnAssistent48
        Me.btnVerbinden.Name = "btnVerbinden"
        Me.btnVerbinden.UseVisualStyleBackColor = True
        '
        'cboTables
        '
        Me.cboTables.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboTables, "cboTables")
        Me.cboTables.ForeColor = System.Drawing.Color.Yellow
        Me.cboTables.FormattingEnabled = True
        Me.cboTables.Name = "cboTables"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'PanelServerAnlegen
        '
        resources.ApplyResources(Me.PanelServerAnlegen, "PanelServerAnlegen")
        Me.PanelServerAnlegen.BackColor = System.Drawing.Color.Transparent
        Me.PanelServerAnlegen.Controls.Add(Me.btnFertig)
        Me.PanelServerAnlegen.Controls.Add(Me.btnZurueck3)
        Me.PanelServerAnlegen.Controls.Add(Me.btnAbbrechen3)
        Me.PanelServerAnlegen.Controls.Add(Me.Label7)
        Me.PanelServerAnlegen.Controls.Add(Me.Label6)
        Me.PanelServerAnlegen.Name = "PanelServerAnlegen"
        '
        'btnFertig
        '
        resources.ApplyResources(Me.btnFertig, "btnFertig")
        Me.btnFertig.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFertig.Image = My.Resources.Resources.Vista_Anlegen2
        Me.btnFertig.Name = "btnFertig"
        Me.btnFertig.UseVisualStyleBackColor = True
        '
        'btnZurueck3
        '
        resources.ApplyResources(Me.btnZurueck3, "btnZurueck3")
        Me.btnZurueck3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnZurueck3.Image = My.Resources.Resources.Vista_links
        Me.btnZurueck3.Name = "btnZurueck3"
        Me.btnZurueck3.UseVisualStyleBackColor = True
        '
        'btnAbbrechen3
        '
        resources.ApplyResources(Me.btnAbbrechen3, "btnAbbrechen3")
        Me.btnAbbrechen3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAbbrechen3.Image = My.Resources.Resources.btnAbbrechen48
        Me.btnAbbrechen3.Name = "btnAbbrechen3"
        Me.btnAbbrechen3.UseVisualStyleBackColor = True
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'LblPfeilZurueck
        '
        resources.ApplyResources(Me.LblPfeilZurueck, "LblPfeilZurueck")
        Me.LblPfeilZurueck.Image = My.Resources.Resources.Vista_links
        Me.LblPfeilZurueck.Name = "LblPfeilZurueck"
        '
        'Einstellungen_SQL_Server
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Controls.Add(Me.LblPfeilZurueck)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.PanelServerSuche)
        Me.Controls.Add(Me.PanelInfo)
        Me.Controls.Add(Me.PanelServerAnlegen)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Einstellungen_SQL_Server"
        Me.TopMost = True
        CType(Me.DGVsrv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelInfo.ResumeLayout(False)
        Me.PanelInfo.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelServerSuche.ResumeLayout(False)
        Me.PanelServerSuche.PerformLayout()
        Me.panDatenbanken.ResumeLayout(False)
        Me.panDatenbanken.PerformLayout()
        Me.panAnmeldung.ResumeLayout(False)
        Me.panAnmeldung.PerformLayout()
        Me.PanelServerAnlegen.ResumeLayout(False)
        Me.PanelServerAnlegen.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGVsrv As DataGridView
    Friend WithEvents chkIntSec As CheckBox
    Friend WithEvents txtPwd As TextBox
    Friend WithEvents txtUserID As TextBox
    Friend WithEvents lblPwd As Label
    Friend WithEvents lblUserID As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents chkReadOnly As CheckBox
    Friend WithEvents lblDBgefunden As Label
    Friend WithEvents lblDBnichtGefunden As Label
    Friend WithEvents PanelInfo As Panel
    Friend WithEvents DGV As DataGridView
    Friend WithEvents lblInfoText As Label
    Friend WithEvents PanelServerSuche As Panel
    Friend WithEvents PanelServerAnlegen As Panel
    Friend WithEvents Label10 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents panAnmeldung As Panel
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents lbDatenbanken As ListBox
    Friend WithEvents lbServer As ListBox
    Friend WithEvents panDatenbanken As Panel
    Friend WithEvents cboTables As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents btnVerbinden As Button
    Friend WithEvents btnWeiter2 As Button
    Friend WithEvents btnZurueck2 As Button
    Friend WithEvents btnListServers As Button
    Friend WithEvents Command3 As Button
    Friend WithEvents btnWeiter1 As Button
    Friend WithEvents btnAbbrechen As Button
    Friend WithEvents btnFertig As Button
    Friend WithEvents btnZurueck3 As Button
    Friend WithEvents btnAbbrechen3 As Button
    Friend WithEvents LblPfeilZurueck As Label
End Class
