<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Auf_einen_Blick
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Auf_einen_Blick))
        Me.Währung = New System.Windows.Forms.ComboBox()
        Me.TimerUhrzeit = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Werbung_darstellen = New System.Windows.Forms.Panel()
        Me.lnkWerbung = New System.Windows.Forms.LinkLabel()
        Me.brwWerbeBanner = New System.Windows.Forms.WebBrowser()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.lbFehler = New System.Windows.Forms.ListBox()
        Me.LvLetzteBuchungen = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LvUeberweisungen = New System.Windows.Forms.ListView()
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LvDepot = New System.Windows.Forms.ListView()
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LvTermine = New System.Windows.Forms.ListView()
        Me.ColumnHeader24 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LvAktivitaeten = New System.Windows.Forms.ListView()
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LvProtokoll = New System.Windows.Forms.ListView()
        Me.ChZeile = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChCode = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChProtokoll = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LvKIAktivitaeten = New System.Windows.Forms.ListView()
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader19 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader20 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader21 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.metNotizen = New System.Windows.Forms.TextBox()
        Me.PanHeute = New System.Windows.Forms.Panel()
        Me.PanNotizen = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblDatumHeute = New System.Windows.Forms.Label()
        Me.LbLTitel = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.PanAktien = New System.Windows.Forms.Panel()
        Me.PanBanking = New System.Windows.Forms.Panel()
        Me.PanFibu = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TimerAktivitaeten = New System.Windows.Forms.Timer(Me.components)
        Me.TimerKI = New System.Windows.Forms.Timer(Me.components)
        Me.TimerKI_Klick = New System.Windows.Forms.Timer(Me.components)
        Me.Werbung_darstellen.SuspendLayout()
        Me.PanHeute.SuspendLayout()
        Me.PanNotizen.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.PanAktien.SuspendLayout()
        Me.PanBanking.SuspendLayout()
        Me.PanFibu.SuspendLayout()
        Me.SuspendLayout()
        '
        'Währung
        '
        resources.ApplyResources(Me.Währung, "Währung")
        Me.Währung.FormattingEnabled = True
        Me.Währung.Name = "Währung"
        Me.HelpProvider1.SetShowHelp(Me.Währung, CType(resources.GetObject("Währung.ShowHelp"), Boolean))
        '
        'TimerUhrzeit
        '
        Me.TimerUhrzeit.Enabled = True
        Me.TimerUhrzeit.Interval = 1000
        '
        'Werbung_darstellen
        '
        Me.Werbung_darstellen.BackColor = System.Drawing.Color.LightGreen
        Me.Werbung_darstellen.Controls.Add(Me.lnkWerbung)
        Me.Werbung_darstellen.Controls.Add(Me.brwWerbeBanner)
        resources.ApplyResources(Me.Werbung_darstellen, "Werbung_darstellen")
        Me.Werbung_darstellen.Name = "Werbung_darstellen"
        Me.HelpProvider1.SetShowHelp(Me.Werbung_darstellen, CType(resources.GetObject("Werbung_darstellen.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.Werbung_darstellen, resources.GetString("Werbung_darstellen.ToolTip"))
        '
        'lnkWerbung
        '
        resources.ApplyResources(Me.lnkWerbung, "lnkWerbung")
        Me.lnkWerbung.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lnkWerbung.LinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lnkWerbung.Name = "lnkWerbung"
        Me.HelpProvider1.SetShowHelp(Me.lnkWerbung, CType(resources.GetObject("lnkWerbung.ShowHelp"), Boolean))
        Me.lnkWerbung.TabStop = True
        '
        'brwWerbeBanner
        '
        resources.ApplyResources(Me.brwWerbeBanner, "brwWerbeBanner")
        Me.brwWerbeBanner.Name = "brwWerbeBanner"
        Me.ToolTip1.SetToolTip(Me.brwWerbeBanner, resources.GetString("brwWerbeBanner.ToolTip"))
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'lbFehler
        '
        Me.lbFehler.FormattingEnabled = True
        resources.ApplyResources(Me.lbFehler, "lbFehler")
        Me.lbFehler.Name = "lbFehler"
        Me.HelpProvider1.SetShowHelp(Me.lbFehler, CType(resources.GetObject("lbFehler.ShowHelp"), Boolean))
        '
        'LvLetzteBuchungen
        '
        resources.ApplyResources(Me.LvLetzteBuchungen, "LvLetzteBuchungen")
        Me.LvLetzteBuchungen.BackColor = System.Drawing.Color.Black
        Me.LvLetzteBuchungen.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9})
        Me.LvLetzteBuchungen.HideSelection = False
        Me.LvLetzteBuchungen.Name = "LvLetzteBuchungen"
        Me.HelpProvider1.SetShowHelp(Me.LvLetzteBuchungen, CType(resources.GetObject("LvLetzteBuchungen.ShowHelp"), Boolean))
        Me.LvLetzteBuchungen.UseCompatibleStateImageBehavior = False
        Me.LvLetzteBuchungen.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'ColumnHeader2
        '
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
        '
        'ColumnHeader3
        '
        resources.ApplyResources(Me.ColumnHeader3, "ColumnHeader3")
        '
        'ColumnHeader4
        '
        resources.ApplyResources(Me.ColumnHeader4, "ColumnHeader4")
        '
        'ColumnHeader5
        '
        resources.ApplyResources(Me.ColumnHeader5, "ColumnHeader5")
        '
        'ColumnHeader6
        '
        resources.ApplyResources(Me.ColumnHeader6, "ColumnHeader6")
        '
        'ColumnHeader7
        '
        resources.ApplyResources(Me.ColumnHeader7, "ColumnHeader7")
        '
        'ColumnHeader8
        '
        resources.ApplyResources(Me.ColumnHeader8, "ColumnHeader8")
        '
        'ColumnHeader9
        '
        resources.ApplyResources(Me.ColumnHeader9, "ColumnHeader9")
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'LvUeberweisungen
        '
        resources.ApplyResources(Me.LvUeberweisungen, "LvUeberweisungen")
        Me.LvUeberweisungen.BackColor = System.Drawing.Color.Black
        Me.LvUeberweisungen.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12})
        Me.LvUeberweisungen.HideSelection = False
        Me.LvUeberweisungen.Name = "LvUeberweisungen"
        Me.HelpProvider1.SetShowHelp(Me.LvUeberweisungen, CType(resources.GetObject("LvUeberweisungen.ShowHelp"), Boolean))
        Me.LvUeberweisungen.UseCompatibleStateImageBehavior = False
        Me.LvUeberweisungen.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader10
        '
        resources.ApplyResources(Me.ColumnHeader10, "ColumnHeader10")
        '
        'ColumnHeader11
        '
        resources.ApplyResources(Me.ColumnHeader11, "ColumnHeader11")
        '
        'ColumnHeader12
        '
        resources.ApplyResources(Me.ColumnHeader12, "ColumnHeader12")
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'LvDepot
        '
        resources.ApplyResources(Me.LvDepot, "LvDepot")
        Me.LvDepot.BackColor = System.Drawing.Color.Black
        Me.LvDepot.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15})
        Me.LvDepot.HideSelection = False
        Me.LvDepot.Name = "LvDepot"
        Me.HelpProvider1.SetShowHelp(Me.LvDepot, CType(resources.GetObject("LvDepot.ShowHelp"), Boolean))
        Me.LvDepot.UseCompatibleStateImageBehavior = False
        Me.LvDepot.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader13
        '
        resources.ApplyResources(Me.ColumnHeader13, "ColumnHeader13")
        '
        'ColumnHeader14
        '
        resources.ApplyResources(Me.ColumnHeader14, "ColumnHeader14")
        '
        'ColumnHeader15
        '
        resources.ApplyResources(Me.ColumnHeader15, "ColumnHeader15")
        '
        'LvTermine
        '
        resources.ApplyResources(Me.LvTermine, "LvTermine")
        Me.LvTermine.BackColor = System.Drawing.Color.Black
        Me.LvTermine.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader24})
        Me.LvTermine.HideSelection = False
        Me.LvTermine.Name = "LvTermine"
        Me.HelpProvider1.SetShowHelp(Me.LvTermine, CType(resources.GetObject("LvTermine.ShowHelp"), Boolean))
        Me.LvTermine.UseCompatibleStateImageBehavior = False
        Me.LvTermine.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader24
        '
        resources.ApplyResources(Me.ColumnHeader24, "ColumnHeader24")
        '
        'LvAktivitaeten
        '
        resources.ApplyResources(Me.LvAktivitaeten, "LvAktivitaeten")
        Me.LvAktivitaeten.BackColor = System.Drawing.Color.Black
        Me.LvAktivitaeten.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader16})
        Me.LvAktivitaeten.HideSelection = False
        Me.LvAktivitaeten.Name = "LvAktivitaeten"
        Me.HelpProvider1.SetShowHelp(Me.LvAktivitaeten, CType(resources.GetObject("LvAktivitaeten.ShowHelp"), Boolean))
        Me.LvAktivitaeten.UseCompatibleStateImageBehavior = False
        Me.LvAktivitaeten.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader16
        '
        resources.ApplyResources(Me.ColumnHeader16, "ColumnHeader16")
        '
        'LvProtokoll
        '
        resources.ApplyResources(Me.LvProtokoll, "LvProtokoll")
        Me.LvProtokoll.BackColor = System.Drawing.Color.Black
        Me.LvProtokoll.ForeColor = System.Drawing.Color.White
        Me.LvProtokoll.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ChZeile, Me.ChCode, Me.ChProtokoll})
        Me.LvProtokoll.HideSelection = False
        Me.LvProtokoll.Name = "LvProtokoll"
        Me.HelpProvider1.SetShowHelp(Me.LvProtokoll, CType(resources.GetObject("LvProtokoll.ShowHelp"), Boolean))
        Me.LvProtokoll.UseCompatibleStateImageBehavior = False
        Me.LvProtokoll.View = System.Windows.Forms.View.Details
        '
        'ChZeile
        '
        resources.ApplyResources(Me.ChZeile, "ChZeile")
        '
        'ChCode
        '
        resources.ApplyResources(Me.ChCode, "ChCode")
        '
        'ChProtokoll
        '
        resources.ApplyResources(Me.ChProtokoll, "ChProtokoll")
        '
        'LvKIAktivitaeten
        '
        resources.ApplyResources(Me.LvKIAktivitaeten, "LvKIAktivitaeten")
        Me.LvKIAktivitaeten.BackColor = System.Drawing.Color.Black
        Me.LvKIAktivitaeten.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader20, Me.ColumnHeader21})
        Me.LvKIAktivitaeten.HideSelection = False
        Me.LvKIAktivitaeten.Name = "LvKIAktivitaeten"
        Me.HelpProvider1.SetShowHelp(Me.LvKIAktivitaeten, CType(resources.GetObject("LvKIAktivitaeten.ShowHelp"), Boolean))
        Me.LvKIAktivitaeten.UseCompatibleStateImageBehavior = False
        Me.LvKIAktivitaeten.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader17
        '
        resources.ApplyResources(Me.ColumnHeader17, "ColumnHeader17")
        '
        'ColumnHeader18
        '
        resources.ApplyResources(Me.ColumnHeader18, "ColumnHeader18")
        '
        'ColumnHeader19
        '
        resources.ApplyResources(Me.ColumnHeader19, "ColumnHeader19")
        '
        'ColumnHeader20
        '
        resources.ApplyResources(Me.ColumnHeader20, "ColumnHeader20")
        '
        'ColumnHeader21
        '
        resources.ApplyResources(Me.ColumnHeader21, "ColumnHeader21")
        '
        'metNotizen
        '
        resources.ApplyResources(Me.metNotizen, "metNotizen")
        Me.metNotizen.Name = "metNotizen"
        '
        'PanHeute
        '
        Me.PanHeute.Controls.Add(Me.LvAktivitaeten)
        Me.PanHeute.Controls.Add(Me.PanNotizen)
        Me.PanHeute.Controls.Add(Me.LvTermine)
        Me.PanHeute.Controls.Add(Me.LblDatumHeute)
        Me.PanHeute.Controls.Add(Me.LbLTitel)
        resources.ApplyResources(Me.PanHeute, "PanHeute")
        Me.PanHeute.Name = "PanHeute"
        '
        'PanNotizen
        '
        resources.ApplyResources(Me.PanNotizen, "PanNotizen")
        Me.PanNotizen.Controls.Add(Me.Label2)
        Me.PanNotizen.Controls.Add(Me.metNotizen)
        Me.PanNotizen.Name = "PanNotizen"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'LblDatumHeute
        '
        resources.ApplyResources(Me.LblDatumHeute, "LblDatumHeute")
        Me.LblDatumHeute.Name = "LblDatumHeute"
        '
        'LbLTitel
        '
        resources.ApplyResources(Me.LbLTitel, "LbLTitel")
        Me.LbLTitel.Name = "LbLTitel"
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.PanAktien, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PanBanking, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PanFibu, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PanHeute, 0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'PanAktien
        '
        Me.PanAktien.Controls.Add(Me.LvDepot)
        Me.PanAktien.Controls.Add(Me.LvKIAktivitaeten)
        Me.PanAktien.Controls.Add(Me.Label6)
        resources.ApplyResources(Me.PanAktien, "PanAktien")
        Me.PanAktien.Name = "PanAktien"
        '
        'PanBanking
        '
        Me.PanBanking.Controls.Add(Me.LvUeberweisungen)
        Me.PanBanking.Controls.Add(Me.Label5)
        resources.ApplyResources(Me.PanBanking, "PanBanking")
        Me.PanBanking.Name = "PanBanking"
        '
        'PanFibu
        '
        Me.PanFibu.Controls.Add(Me.LvLetzteBuchungen)
        Me.PanFibu.Controls.Add(Me.Label4)
        resources.ApplyResources(Me.PanFibu, "PanFibu")
        Me.PanFibu.Name = "PanFibu"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'TimerAktivitaeten
        '
        Me.TimerAktivitaeten.Enabled = True
        Me.TimerAktivitaeten.Interval = 100000
        '
        'TimerKI
        '
        Me.TimerKI.Enabled = True
        Me.TimerKI.Interval = 1000000000
        '
        'TimerKI_Klick
        '
        Me.TimerKI_Klick.Interval = 3000
        '
        'Auf_einen_Blick
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Währung)
        Me.Controls.Add(Me.Werbung_darstellen)
        Me.Controls.Add(Me.lbFehler)
        Me.Controls.Add(Me.LvProtokoll)
        Me.Name = "Auf_einen_Blick"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.Werbung_darstellen.ResumeLayout(False)
        Me.Werbung_darstellen.PerformLayout()
        Me.PanHeute.ResumeLayout(False)
        Me.PanHeute.PerformLayout()
        Me.PanNotizen.ResumeLayout(False)
        Me.PanNotizen.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.PanAktien.ResumeLayout(False)
        Me.PanAktien.PerformLayout()
        Me.PanBanking.ResumeLayout(False)
        Me.PanBanking.PerformLayout()
        Me.PanFibu.ResumeLayout(False)
        Me.PanFibu.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Währung As System.Windows.Forms.ComboBox
    Friend WithEvents TimerUhrzeit As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents Werbung_darstellen As System.Windows.Forms.Panel
    Friend WithEvents brwWerbeBanner As System.Windows.Forms.WebBrowser
    Friend WithEvents lnkWerbung As System.Windows.Forms.LinkLabel
    Friend WithEvents metNotizen As System.Windows.Forms.TextBox
    Friend WithEvents lbFehler As System.Windows.Forms.ListBox
    Friend WithEvents PanHeute As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblDatumHeute As System.Windows.Forms.Label
    Friend WithEvents LbLTitel As System.Windows.Forms.Label
    Friend WithEvents PanFibu As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PanAktien As System.Windows.Forms.Panel
    Friend WithEvents PanBanking As System.Windows.Forms.Panel
    Friend WithEvents LvLetzteBuchungen As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LvUeberweisungen As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LvDepot As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TimerAktivitaeten As System.Windows.Forms.Timer
    Friend WithEvents LvTermine As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader24 As System.Windows.Forms.ColumnHeader
    Friend WithEvents LvAktivitaeten As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents LvProtokoll As System.Windows.Forms.ListView
    Friend WithEvents ChZeile As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChCode As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChProtokoll As System.Windows.Forms.ColumnHeader
    Friend WithEvents PanNotizen As System.Windows.Forms.Panel
    Friend WithEvents LvKIAktivitaeten As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TimerKI As System.Windows.Forms.Timer
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TimerKI_Klick As Timer
End Class
