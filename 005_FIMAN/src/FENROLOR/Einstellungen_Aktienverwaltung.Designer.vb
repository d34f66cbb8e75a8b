Imports FIMAN
Namespace Global.FENROLOR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Einstellungen_Aktienverwaltung
    Inherits System.Windows.Forms.UserControl

    'UserControl reference overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Einstellungen_Aktienverwaltung))
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Text22 = New System.Windows.Forms.TextBox()
        Me.Text28 = New System.Windows.Forms.TextBox()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Text30 = New System.Windows.Forms.TextBox()
        Me.cboZeitraumAktien = New System.Windows.Forms.ComboBox()
        Me.Combo2 = New System.Windows.Forms.ComboBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnUebernehmen = New System.Windows.Forms.Button()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.chkUhrzeitNews = New System.Windows.Forms.CheckBox()
        Me.chkIntraday_alte_Kurse_loeschen = New System.Windows.Forms.CheckBox()
        Me.CbSchnellChart = New System.Windows.Forms.CheckBox()
        Me.CbDatenbankBeiStartNichtPruefen = New System.Windows.Forms.CheckBox()
        Me.CbSchnellNachrichten = New System.Windows.Forms.CheckBox()
        Me.CbKurslistenNichtLoeschen = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cboZeitraumSchnellChart = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BtnPfad = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.ForeColor = System.Drawing.Color.Gray
        Me.Label16.Name = "Label16"
        Me.HelpProvider1.SetShowHelp(Me.Label16, CType(resources.GetObject("Label16.ShowHelp"), Boolean))
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.ForeColor = System.Drawing.Color.Gray
        Me.Label23.Name = "Label23"
        Me.HelpProvider1.SetShowHelp(Me.Label23, CType(resources.GetObject("Label23.ShowHelp"), Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.ForeColor = System.Drawing.Color.Gray
        Me.Label37.Name = "Label37"
        Me.HelpProvider1.SetShowHelp(Me.Label37, CType(resources.GetObject("Label37.ShowHelp"), Boolean))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'Text22
        '
        Me.Text22.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text22, "Text22")
        Me.Text22.ForeColor = System.Drawing.Color.Yellow
        Me.Text22.Name = "Text22"
        Me.HelpProvider1.SetShowHelp(Me.Text22, CType(resources.GetObject("Text22.ShowHelp"), Boolean))
        '
        'Text28
        '
        Me.Text28.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text28, "Text28")
        Me.Text28.ForeColor = System.Drawing.Color.Yellow
        Me.Text28.Name = "Text28"
        Me.HelpProvider1.SetShowHelp(Me.Text28, CType(resources.GetObject("Text28.ShowHelp"), Boolean))
        '
        'Text1
        '
        Me.Text1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text1, "Text1")
        Me.Text1.ForeColor = System.Drawing.Color.Yellow
        Me.Text1.Name = "Text1"
        Me.HelpProvider1.SetShowHelp(Me.Text1, CType(resources.GetObject("Text1.ShowHelp"), Boolean))
        '
        'Text30
        '
        Me.Text30.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text30, "Text30")
        Me.Text30.ForeColor = System.Drawing.Color.Yellow
        Me.Text30.Name = "Text30"
        Me.HelpProvider1.SetShowHelp(Me.Text30, CType(resources.GetObject("Text30.ShowHelp"), Boolean))
        '
        'cboZeitraumAktien
        '
        Me.cboZeitraumAktien.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboZeitraumAktien, "cboZeitraumAktien")
        Me.cboZeitraumAktien.ForeColor = System.Drawing.Color.Yellow
        Me.cboZeitraumAktien.FormattingEnabled = True
        Me.cboZeitraumAktien.Name = "cboZeitraumAktien"
        Me.HelpProvider1.SetShowHelp(Me.cboZeitraumAktien, CType(resources.GetObject("cboZeitraumAktien.ShowHelp"), Boolean))
        '
        'Combo2
        '
        Me.Combo2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.Combo2, "Combo2")
        Me.Combo2.ForeColor = System.Drawing.Color.Yellow
        Me.Combo2.FormattingEnabled = True
        Me.Combo2.Name = "Combo2"
        Me.HelpProvider1.SetShowHelp(Me.Combo2, CType(resources.GetObject("Combo2.ShowHelp"), Boolean))
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.btnUebernehmen)
        Me.Panel1.Controls.Add(Me.btnAbbrechen)
        Me.Panel1.Controls.Add(Me.lblTitel)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.btnOK)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.ForeColor = System.Drawing.Color.DimGray
        Me.Panel1.Name = "Panel1"
        Me.HelpProvider1.SetShowHelp(Me.Panel1, CType(resources.GetObject("Panel1.ShowHelp"), Boolean))
        '
        'btnUebernehmen
        '
        resources.ApplyResources(Me.btnUebernehmen, "btnUebernehmen")
        Me.btnUebernehmen.Image = Global.FIMAN.My.Resources.Resources.Vista_Diskette
        Me.btnUebernehmen.Name = "btnUebernehmen"
        Me.btnUebernehmen.UseVisualStyleBackColor = True
        '
        'btnAbbrechen
        '
        resources.ApplyResources(Me.btnAbbrechen, "btnAbbrechen")
        Me.btnAbbrechen.Image = Global.FIMAN.My.Resources.Resources.btnAbbrechen48
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'lblTitel
        '
        resources.ApplyResources(Me.lblTitel, "lblTitel")
        Me.lblTitel.ForeColor = System.Drawing.Color.DarkOrange
        Me.lblTitel.Name = "lblTitel"
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Controls.Add(Me.chkUhrzeitNews)
        Me.Panel2.Controls.Add(Me.chkIntraday_alte_Kurse_loeschen)
        Me.Panel2.Controls.Add(Me.CbSchnellChart)
        Me.Panel2.Controls.Add(Me.CbDatenbankBeiStartNichtPruefen)
        Me.Panel2.Controls.Add(Me.CbSchnellNachrichten)
        Me.Panel2.Controls.Add(Me.CbKurslistenNichtLoeschen)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.cboZeitraumSchnellChart)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.Text1)
        Me.Panel2.Controls.Add(Me.Text28)
        Me.Panel2.Controls.Add(Me.Text30)
        Me.Panel2.Controls.Add(Me.Text22)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.cboZeitraumAktien)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Combo2)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label37)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.BtnPfad)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Name = "Panel2"
        Me.HelpProvider1.SetShowHelp(Me.Panel2, CType(resources.GetObject("Panel2.ShowHelp"), Boolean))
        '
        'chkUhrzeitNews
        '
        resources.ApplyResources(Me.chkUhrzeitNews, "chkUhrzeitNews")
        Me.chkUhrzeitNews.Name = "chkUhrzeitNews"
        Me.HelpProvider1.SetShowHelp(Me.chkUhrzeitNews, CType(resources.GetObject("chkUhrzeitNews.ShowHelp"), Boolean))
        Me.chkUhrzeitNews.UseVisualStyleBackColor = True
        '
        'chkIntraday_alte_Kurse_loeschen
        '
        resources.ApplyResources(Me.chkIntraday_alte_Kurse_loeschen, "chkIntraday_alte_Kurse_loeschen")
        Me.chkIntraday_alte_Kurse_loeschen.Name = "chkIntraday_alte_Kurse_loeschen"
        Me.HelpProvider1.SetShowHelp(Me.chkIntraday_alte_Kurse_loeschen, CType(resources.GetObject("chkIntraday_alte_Kurse_loeschen.ShowHelp"), Boolean))
        Me.chkIntraday_alte_Kurse_loeschen.UseVisualStyleBackColor = True
        '
        'CbSchnellChart
        '
        resources.ApplyResources(Me.CbSchnellChart, "CbSchnellChart")
        Me.CbSchnellChart.Name = "CbSchnellChart"
        Me.HelpProvider1.SetShowHelp(Me.CbSchnellChart, CType(resources.GetObject("CbSchnellChart.ShowHelp"), Boolean))
        Me.CbSchnellChart.UseVisualStyleBackColor = True
        '
        'CbDatenbankBeiStartNichtPruefen
        '
        resources.ApplyResources(Me.CbDatenbankBeiStartNichtPruefen, "CbDatenbankBeiStartNichtPruefen")
        Me.CbDatenbankBeiStartNichtPruefen.Name = "CbDatenbankBeiStartNichtPruefen"
        Me.HelpProvider1.SetShowHelp(Me.CbDatenbankBeiStartNichtPruefen, CType(resources.GetObject("CbDatenbankBeiStartNichtPruefen.ShowHelp"), Boolean))
        Me.CbDatenbankBeiStartNichtPruefen.UseVisualStyleBackColor = True
        '
        'CbSchnellNachrichten
        '
        resources.ApplyResources(Me.CbSchnellNachrichten, "CbSchnellNachrichten")
        Me.CbSchnellNachrichten.Name = "CbSchnellNachrichten"
        Me.HelpProvider1.SetShowHelp(Me.CbSchnellNachrichten, CType(resources.GetObject("CbSchnellNachrichten.ShowHelp"), Boolean))
        Me.CbSchnellNachrichten.UseVisualStyleBackColor = True
        '
        'CbKurslistenNichtLoeschen
        '
        resources.ApplyResources(Me.CbKurslistenNichtLoeschen, "CbKurslistenNichtLoeschen")
        Me.CbKurslistenNichtLoeschen.Name = "CbKurslistenNichtLoeschen"
        Me.CbKurslistenNichtLoeschen.UseVisualStyleBackColor = True
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.Gray
        Me.Label12.Name = "Label12"
        Me.HelpProvider1.SetShowHelp(Me.Label12, CType(resources.GetObject("Label12.ShowHelp"), Boolean))
        '
        'cboZeitraumSchnellChart
        '
        Me.cboZeitraumSchnellChart.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboZeitraumSchnellChart, "cboZeitraumSchnellChart")
        Me.cboZeitraumSchnellChart.ForeColor = System.Drawing.Color.Yellow
        Me.cboZeitraumSchnellChart.FormattingEnabled = True
        Me.cboZeitraumSchnellChart.Name = "cboZeitraumSchnellChart"
        Me.HelpProvider1.SetShowHelp(Me.cboZeitraumSchnellChart, CType(resources.GetObject("cboZeitraumSchnellChart.ShowHelp"), Boolean))
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.Gray
        Me.Label10.Name = "Label10"
        Me.HelpProvider1.SetShowHelp(Me.Label10, CType(resources.GetObject("Label10.ShowHelp"), Boolean))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.Gray
        Me.Label11.Name = "Label11"
        Me.HelpProvider1.SetShowHelp(Me.Label11, CType(resources.GetObject("Label11.ShowHelp"), Boolean))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"), Boolean))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.Gray
        Me.Label8.Name = "Label8"
        Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"), Boolean))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.Gray
        Me.Label7.Name = "Label7"
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.Gray
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'BtnPfad
        '
        Me.BtnPfad.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnPfad, "BtnPfad")
        Me.BtnPfad.Name = "BtnPfad"
        Me.BtnPfad.UseVisualStyleBackColor = False
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Image = Global.FIMAN.My.Resources.Resources.I_OK
        Me.btnOK.Name = "btnOK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Einstellungen_Aktienverwaltung
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "Einstellungen_Aktienverwaltung"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Text22 As System.Windows.Forms.TextBox
    Friend WithEvents Text28 As System.Windows.Forms.TextBox
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents Text30 As System.Windows.Forms.TextBox
    Friend WithEvents cboZeitraumAktien As System.Windows.Forms.ComboBox
    Friend WithEvents Combo2 As System.Windows.Forms.ComboBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents BtnPfad As System.Windows.Forms.Button
    Friend WithEvents lblTitel As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cboZeitraumSchnellChart As System.Windows.Forms.ComboBox
    Friend WithEvents chkUhrzeitNews As System.Windows.Forms.CheckBox
    Friend WithEvents chkIntraday_alte_Kurse_loeschen As System.Windows.Forms.CheckBox
    Friend WithEvents CbSchnellChart As System.Windows.Forms.CheckBox
    Friend WithEvents CbDatenbankBeiStartNichtPruefen As System.Windows.Forms.CheckBox
    Friend WithEvents CbSchnellNachrichten As System.Windows.Forms.CheckBox
    Friend WithEvents CbKurslistenNichtLoeschen As System.Windows.Forms.CheckBox
    Friend WithEvents btnUebernehmen As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class
End Namespace
