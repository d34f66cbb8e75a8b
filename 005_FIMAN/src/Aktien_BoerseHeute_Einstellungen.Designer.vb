<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Aktien_BoerseHeute_Einstellungen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Aktien_BoerseHeute_Einstellungen))
        Me.PanHilfe = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PanZuweisungen = New System.Windows.Forms.Panel()
        Me.LvProtokoll = New System.Windows.Forms.ListView()
        Me.ChZeile = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChCode = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChProtokoll = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnStelenWertRunter = New System.Windows.Forms.Button()
        Me.btnStelenWertHoch = New System.Windows.Forms.Button()
        Me.btnStelenWertAdd = New System.Windows.Forms.Button()
        Me.btnStelenWertDelete = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lbStelen = New System.Windows.Forms.ListBox()
        Me.btnEinzelWertRunter = New System.Windows.Forms.Button()
        Me.btnEinzelWertHoch = New System.Windows.Forms.Button()
        Me.btnEinzelWertHinzufuegen = New System.Windows.Forms.Button()
        Me.btnEinzelWertLoeschen = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbEinzelwerte = New System.Windows.Forms.ListBox()
        Me.cboMarkt = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnMiniChartsRunter = New System.Windows.Forms.Button()
        Me.btnMiniChartsHoch = New System.Windows.Forms.Button()
        Me.btnFavoritenRunter = New System.Windows.Forms.Button()
        Me.btnFavoritenHoch = New System.Windows.Forms.Button()
        Me.btnIndexListeRunter = New System.Windows.Forms.Button()
        Me.btnIndexListeHoch = New System.Windows.Forms.Button()
        Me.btnMiniChartsHinzufuegen = New System.Windows.Forms.Button()
        Me.btnMiniChartsLoeschen = New System.Windows.Forms.Button()
        Me.btnFavoritenHinzufuegen = New System.Windows.Forms.Button()
        Me.btnFavoritenLoeschen = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnIndexListeHinzufuegen = New System.Windows.Forms.Button()
        Me.btnIndexListeLoeschen = New System.Windows.Forms.Button()
        Me.Command6 = New System.Windows.Forms.Button()
        Me.Label1a = New System.Windows.Forms.Label()
        Me.LbAktien = New System.Windows.Forms.ListBox()
        Me.Text7 = New System.Windows.Forms.TextBox()
        Me.lbMiniCharts = New System.Windows.Forms.ListBox()
        Me.lbFavoritenliste = New System.Windows.Forms.ListBox()
        Me.lbIndexliste = New System.Windows.Forms.ListBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Ribbon1 = New System.Windows.Forms.Ribbon()
        Me.RibbonTab2 = New System.Windows.Forms.RibbonTab()
        Me.RibbonPanel3 = New System.Windows.Forms.RibbonPanel()
        Me.RbModul = New System.Windows.Forms.RibbonButton()
        Me.RibbonPanel2 = New System.Windows.Forms.RibbonPanel()
        Me.RbZuweisungen = New System.Windows.Forms.RibbonButton()
        Me.RbHilfe = New System.Windows.Forms.RibbonButton()
        Me.lbFehler = New System.Windows.Forms.ListBox()
        Me.PanHilfe.SuspendLayout()
        Me.PanZuweisungen.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanHilfe
        '
        resources.ApplyResources(Me.PanHilfe, "PanHilfe")
        Me.PanHilfe.BackColor = System.Drawing.Color.Transparent
        Me.PanHilfe.Controls.Add(Me.Label11)
        Me.PanHilfe.Controls.Add(Me.Label10)
        Me.PanHilfe.Controls.Add(Me.Label9)
        Me.PanHilfe.ForeColor = System.Drawing.Color.White
        Me.PanHilfe.Name = "PanHilfe"
        Me.HelpProvider1.SetShowHelp(Me.PanHilfe, CType(resources.GetObject("PanHilfe.ShowHelp"), Boolean))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        Me.HelpProvider1.SetShowHelp(Me.Label11, CType(resources.GetObject("Label11.ShowHelp"), Boolean))
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        Me.HelpProvider1.SetShowHelp(Me.Label10, CType(resources.GetObject("Label10.ShowHelp"), Boolean))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"), Boolean))
        '
        'PanZuweisungen
        '
        resources.ApplyResources(Me.PanZuweisungen, "PanZuweisungen")
        Me.PanZuweisungen.BackColor = System.Drawing.Color.Transparent
        Me.PanZuweisungen.Controls.Add(Me.LvProtokoll)
        Me.PanZuweisungen.Controls.Add(Me.btnStelenWertRunter)
        Me.PanZuweisungen.Controls.Add(Me.btnStelenWertHoch)
        Me.PanZuweisungen.Controls.Add(Me.btnStelenWertAdd)
        Me.PanZuweisungen.Controls.Add(Me.btnStelenWertDelete)
        Me.PanZuweisungen.Controls.Add(Me.Label6)
        Me.PanZuweisungen.Controls.Add(Me.lbStelen)
        Me.PanZuweisungen.Controls.Add(Me.btnEinzelWertRunter)
        Me.PanZuweisungen.Controls.Add(Me.btnEinzelWertHoch)
        Me.PanZuweisungen.Controls.Add(Me.btnEinzelWertHinzufuegen)
        Me.PanZuweisungen.Controls.Add(Me.btnEinzelWertLoeschen)
        Me.PanZuweisungen.Controls.Add(Me.Label5)
        Me.PanZuweisungen.Controls.Add(Me.lbEinzelwerte)
        Me.PanZuweisungen.Controls.Add(Me.cboMarkt)
        Me.PanZuweisungen.Controls.Add(Me.Label3)
        Me.PanZuweisungen.Controls.Add(Me.btnMiniChartsRunter)
        Me.PanZuweisungen.Controls.Add(Me.btnMiniChartsHoch)
        Me.PanZuweisungen.Controls.Add(Me.btnFavoritenRunter)
        Me.PanZuweisungen.Controls.Add(Me.btnFavoritenHoch)
        Me.PanZuweisungen.Controls.Add(Me.btnIndexListeRunter)
        Me.PanZuweisungen.Controls.Add(Me.btnIndexListeHoch)
        Me.PanZuweisungen.Controls.Add(Me.btnMiniChartsHinzufuegen)
        Me.PanZuweisungen.Controls.Add(Me.btnMiniChartsLoeschen)
        Me.PanZuweisungen.Controls.Add(Me.btnFavoritenHinzufuegen)
        Me.PanZuweisungen.Controls.Add(Me.btnFavoritenLoeschen)
        Me.PanZuweisungen.Controls.Add(Me.Label4)
        Me.PanZuweisungen.Controls.Add(Me.Label2)
        Me.PanZuweisungen.Controls.Add(Me.Label1)
        Me.PanZuweisungen.Controls.Add(Me.btnIndexListeHinzufuegen)
        Me.PanZuweisungen.Controls.Add(Me.btnIndexListeLoeschen)
        Me.PanZuweisungen.Controls.Add(Me.Command6)
        Me.PanZuweisungen.Controls.Add(Me.Label1a)
        Me.PanZuweisungen.Controls.Add(Me.LbAktien)
        Me.PanZuweisungen.Controls.Add(Me.Text7)
        Me.PanZuweisungen.Controls.Add(Me.lbMiniCharts)
        Me.PanZuweisungen.Controls.Add(Me.lbFavoritenliste)
        Me.PanZuweisungen.Controls.Add(Me.lbIndexliste)
        Me.PanZuweisungen.Name = "PanZuweisungen"
        Me.HelpProvider1.SetShowHelp(Me.PanZuweisungen, CType(resources.GetObject("PanZuweisungen.ShowHelp"), Boolean))
        '
        'LvProtokoll
        '
        resources.ApplyResources(Me.LvProtokoll, "LvProtokoll")
        Me.LvProtokoll.BackColor = System.Drawing.Color.Black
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
        'btnStelenWertRunter
        '
        resources.ApplyResources(Me.btnStelenWertRunter, "btnStelenWertRunter")
        Me.btnStelenWertRunter.BackColor = System.Drawing.Color.Transparent
        Me.btnStelenWertRunter.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnStelenWertRunter.Image = My.Resources.Resources._16karrow_down
        Me.btnStelenWertRunter.Name = "btnStelenWertRunter"
        Me.HelpProvider1.SetShowHelp(Me.btnStelenWertRunter, CType(resources.GetObject("btnStelenWertRunter.ShowHelp"), Boolean))
        '
        'btnStelenWertHoch
        '
        resources.ApplyResources(Me.btnStelenWertHoch, "btnStelenWertHoch")
        Me.btnStelenWertHoch.BackColor = System.Drawing.Color.Transparent
        Me.btnStelenWertHoch.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnStelenWertHoch.Image = My.Resources.Resources._16karrow_up
        Me.btnStelenWertHoch.Name = "btnStelenWertHoch"
        Me.HelpProvider1.SetShowHelp(Me.btnStelenWertHoch, CType(resources.GetObject("btnStelenWertHoch.ShowHelp"), Boolean))
        '
        'btnStelenWertAdd
        '
        resources.ApplyResources(Me.btnStelenWertAdd, "btnStelenWertAdd")
        Me.btnStelenWertAdd.BackColor = System.Drawing.Color.Transparent
        Me.btnStelenWertAdd.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnStelenWertAdd.Image = My.Resources.Resources._16hinzufuegen
        Me.btnStelenWertAdd.Name = "btnStelenWertAdd"
        Me.HelpProvider1.SetShowHelp(Me.btnStelenWertAdd, CType(resources.GetObject("btnStelenWertAdd.ShowHelp"), Boolean))
        '
        'btnStelenWertDelete
        '
        resources.ApplyResources(Me.btnStelenWertDelete, "btnStelenWertDelete")
        Me.btnStelenWertDelete.BackColor = System.Drawing.Color.Transparent
        Me.btnStelenWertDelete.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnStelenWertDelete.Image = My.Resources.Resources._16loeschen
        Me.btnStelenWertDelete.Name = "btnStelenWertDelete"
        Me.HelpProvider1.SetShowHelp(Me.btnStelenWertDelete, CType(resources.GetObject("btnStelenWertDelete.ShowHelp"), Boolean))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'lbStelen
        '
        resources.ApplyResources(Me.lbStelen, "lbStelen")
        Me.lbStelen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.lbStelen.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbStelen.ForeColor = System.Drawing.Color.Yellow
        Me.lbStelen.FormattingEnabled = True
        Me.lbStelen.Name = "lbStelen"
        Me.HelpProvider1.SetShowHelp(Me.lbStelen, CType(resources.GetObject("lbStelen.ShowHelp"), Boolean))
        '
        'btnEinzelWertRunter
        '
        resources.ApplyResources(Me.btnEinzelWertRunter, "btnEinzelWertRunter")
        Me.btnEinzelWertRunter.BackColor = System.Drawing.Color.Transparent
        Me.btnEinzelWertRunter.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnEinzelWertRunter.Image = My.Resources.Resources._16karrow_down
        Me.btnEinzelWertRunter.Name = "btnEinzelWertRunter"
        Me.HelpProvider1.SetShowHelp(Me.btnEinzelWertRunter, CType(resources.GetObject("btnEinzelWertRunter.ShowHelp"), Boolean))
        '
        'btnEinzelWertHoch
        '
        resources.ApplyResources(Me.btnEinzelWertHoch, "btnEinzelWertHoch")
        Me.btnEinzelWertHoch.BackColor = System.Drawing.Color.Transparent
        Me.btnEinzelWertHoch.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnEinzelWertHoch.Image = My.Resources.Resources._16karrow_up
        Me.btnEinzelWertHoch.Name = "btnEinzelWertHoch"
        Me.HelpProvider1.SetShowHelp(Me.btnEinzelWertHoch, CType(resources.GetObject("btnEinzelWertHoch.ShowHelp"), Boolean))
        '
        'btnEinzelWertHinzufuegen
        '
        resources.ApplyResources(Me.btnEinzelWertHinzufuegen, "btnEinzelWertHinzufuegen")
        Me.btnEinzelWertHinzufuegen.BackColor = System.Drawing.Color.Transparent
        Me.btnEinzelWertHinzufuegen.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnEinzelWertHinzufuegen.Image = My.Resources.Resources._16hinzufuegen
        Me.btnEinzelWertHinzufuegen.Name = "btnEinzelWertHinzufuegen"
        Me.HelpProvider1.SetShowHelp(Me.btnEinzelWertHinzufuegen, CType(resources.GetObject("btnEinzelWertHinzufuegen.ShowHelp"), Boolean))
        '
        'btnEinzelWertLoeschen
        '
        resources.ApplyResources(Me.btnEinzelWertLoeschen, "btnEinzelWertLoeschen")
        Me.btnEinzelWertLoeschen.BackColor = System.Drawing.Color.Transparent
        Me.btnEinzelWertLoeschen.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnEinzelWertLoeschen.Image = My.Resources.Resources._16loeschen
        Me.btnEinzelWertLoeschen.Name = "btnEinzelWertLoeschen"
        Me.HelpProvider1.SetShowHelp(Me.btnEinzelWertLoeschen, CType(resources.GetObject("btnEinzelWertLoeschen.ShowHelp"), Boolean))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'lbEinzelwerte
        '
        resources.ApplyResources(Me.lbEinzelwerte, "lbEinzelwerte")
        Me.lbEinzelwerte.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.lbEinzelwerte.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbEinzelwerte.ForeColor = System.Drawing.Color.Yellow
        Me.lbEinzelwerte.FormattingEnabled = True
        Me.lbEinzelwerte.Name = "lbEinzelwerte"
        Me.HelpProvider1.SetShowHelp(Me.lbEinzelwerte, CType(resources.GetObject("lbEinzelwerte.ShowHelp"), Boolean))
        '
        'cboMarkt
        '
        resources.ApplyResources(Me.cboMarkt, "cboMarkt")
        Me.cboMarkt.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.cboMarkt.ForeColor = System.Drawing.Color.Yellow
        Me.cboMarkt.FormattingEnabled = True
        Me.cboMarkt.Name = "cboMarkt"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Name = "Label3"
        '
        'btnMiniChartsRunter
        '
        resources.ApplyResources(Me.btnMiniChartsRunter, "btnMiniChartsRunter")
        Me.btnMiniChartsRunter.BackColor = System.Drawing.Color.Transparent
        Me.btnMiniChartsRunter.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnMiniChartsRunter.Image = My.Resources.Resources._16karrow_down
        Me.btnMiniChartsRunter.Name = "btnMiniChartsRunter"
        Me.HelpProvider1.SetShowHelp(Me.btnMiniChartsRunter, CType(resources.GetObject("btnMiniChartsRunter.ShowHelp"), Boolean))
        '
        'btnMiniChartsHoch
        '
        resources.ApplyResources(Me.btnMiniChartsHoch, "btnMiniChartsHoch")
        Me.btnMiniChartsHoch.BackColor = System.Drawing.Color.Transparent
        Me.btnMiniChartsHoch.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnMiniChartsHoch.Image = My.Resources.Resources._16karrow_up
        Me.btnMiniChartsHoch.Name = "btnMiniChartsHoch"
        Me.HelpProvider1.SetShowHelp(Me.btnMiniChartsHoch, CType(resources.GetObject("btnMiniChartsHoch.ShowHelp"), Boolean))
        '
        'btnFavoritenRunter
        '
        resources.ApplyResources(Me.btnFavoritenRunter, "btnFavoritenRunter")
        Me.btnFavoritenRunter.BackColor = System.Drawing.Color.Transparent
        Me.btnFavoritenRunter.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnFavoritenRunter.Image = My.Resources.Resources._16karrow_down
        Me.btnFavoritenRunter.Name = "btnFavoritenRunter"
        Me.HelpProvider1.SetShowHelp(Me.btnFavoritenRunter, CType(resources.GetObject("btnFavoritenRunter.ShowHelp"), Boolean))
        '
        'btnFavoritenHoch
        '
        resources.ApplyResources(Me.btnFavoritenHoch, "btnFavoritenHoch")
        Me.btnFavoritenHoch.BackColor = System.Drawing.Color.Transparent
        Me.btnFavoritenHoch.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnFavoritenHoch.Image = My.Resources.Resources._16karrow_up
        Me.btnFavoritenHoch.Name = "btnFavoritenHoch"
        Me.HelpProvider1.SetShowHelp(Me.btnFavoritenHoch, CType(resources.GetObject("btnFavoritenHoch.ShowHelp"), Boolean))
        '
        'btnIndexListeRunter
        '
        resources.ApplyResources(Me.btnIndexListeRunter, "btnIndexListeRunter")
        Me.btnIndexListeRunter.BackColor = System.Drawing.Color.Transparent
        Me.btnIndexListeRunter.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnIndexListeRunter.Image = My.Resources.Resources._16karrow_down
        Me.btnIndexListeRunter.Name = "btnIndexListeRunter"
        Me.HelpProvider1.SetShowHelp(Me.btnIndexListeRunter, CType(resources.GetObject("btnIndexListeRunter.ShowHelp"), Boolean))
        '
        'btnIndexListeHoch
        '
        resources.ApplyResources(Me.btnIndexListeHoch, "btnIndexListeHoch")
        Me.btnIndexListeHoch.BackColor = System.Drawing.Color.Transparent
        Me.btnIndexListeHoch.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnIndexListeHoch.Image = My.Resources.Resources._16karrow_up
        Me.btnIndexListeHoch.Name = "btnIndexListeHoch"
        Me.HelpProvider1.SetShowHelp(Me.btnIndexListeHoch, CType(resources.GetObject("btnIndexListeHoch.ShowHelp"), Boolean))
        '
        'btnMiniChartsHinzufuegen
        '
        resources.ApplyResources(Me.btnMiniChartsHinzufuegen, "btnMiniChartsHinzufuegen")
        Me.btnMiniChartsHinzufuegen.BackColor = System.Drawing.Color.Transparent
        Me.btnMiniChartsHinzufuegen.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnMiniChartsHinzufuegen.Image = My.Resources.Resources._16hinzufuegen
        Me.btnMiniChartsHinzufuegen.Name = "btnMiniChartsHinzufuegen"
        Me.HelpProvider1.SetShowHelp(Me.btnMiniChartsHinzufuegen, CType(resources.GetObject("btnMiniChartsHinzufuegen.ShowHelp"), Boolean))
        '
        'btnMiniChartsLoeschen
        '
        resources.ApplyResources(Me.btnMiniChartsLoeschen, "btnMiniChartsLoeschen")
        Me.btnMiniChartsLoeschen.BackColor = System.Drawing.Color.Transparent
        Me.btnMiniChartsLoeschen.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnMiniChartsLoeschen.Image = My.Resources.Resources._16loeschen
        Me.btnMiniChartsLoeschen.Name = "btnMiniChartsLoeschen"
        Me.HelpProvider1.SetShowHelp(Me.btnMiniChartsLoeschen, CType(resources.GetObject("btnMiniChartsLoeschen.ShowHelp"), Boolean))
        '
        'btnFavoritenHinzufuegen
        '
        resources.ApplyResources(Me.btnFavoritenHinzufuegen, "btnFavoritenHinzufuegen")
        Me.btnFavoritenHinzufuegen.BackColor = System.Drawing.Color.Transparent
        Me.btnFavoritenHinzufuegen.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnFavoritenHinzufuegen.Image = My.Resources.Resources._16hinzufuegen
        Me.btnFavoritenHinzufuegen.Name = "btnFavoritenHinzufuegen"
        Me.HelpProvider1.SetShowHelp(Me.btnFavoritenHinzufuegen, CType(resources.GetObject("btnFavoritenHinzufuegen.ShowHelp"), Boolean))
        '
        'btnFavoritenLoeschen
        '
        resources.ApplyResources(Me.btnFavoritenLoeschen, "btnFavoritenLoeschen")
        Me.btnFavoritenLoeschen.BackColor = System.Drawing.Color.Transparent
        Me.btnFavoritenLoeschen.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnFavoritenLoeschen.Image = My.Resources.Resources._16loeschen
        Me.btnFavoritenLoeschen.Name = "btnFavoritenLoeschen"
        Me.HelpProvider1.SetShowHelp(Me.btnFavoritenLoeschen, CType(resources.GetObject("btnFavoritenLoeschen.ShowHelp"), Boolean))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'btnIndexListeHinzufuegen
        '
        resources.ApplyResources(Me.btnIndexListeHinzufuegen, "btnIndexListeHinzufuegen")
        Me.btnIndexListeHinzufuegen.BackColor = System.Drawing.Color.Transparent
        Me.btnIndexListeHinzufuegen.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnIndexListeHinzufuegen.Image = My.Resources.Resources._16hinzufuegen
        Me.btnIndexListeHinzufuegen.Name = "btnIndexListeHinzufuegen"
        Me.HelpProvider1.SetShowHelp(Me.btnIndexListeHinzufuegen, CType(resources.GetObject("btnIndexListeHinzufuegen.ShowHelp"), Boolean))
        '
        'btnIndexListeLoeschen
        '
        resources.ApplyResources(Me.btnIndexListeLoeschen, "btnIndexListeLoeschen")
        Me.btnIndexListeLoeschen.BackColor = System.Drawing.Color.Transparent
        Me.btnIndexListeLoeschen.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnIndexListeLoeschen.Image = My.Resources.Resources._16loeschen
        Me.btnIndexListeLoeschen.Name = "btnIndexListeLoeschen"
        Me.HelpProvider1.SetShowHelp(Me.btnIndexListeLoeschen, CType(resources.GetObject("btnIndexListeLoeschen.ShowHelp"), Boolean))
        '
        'Command6
        '
        resources.ApplyResources(Me.Command6, "Command6")
        Me.Command6.BackColor = System.Drawing.Color.Transparent
        Me.Command6.DialogResult = System.Windows.Forms.DialogResult.None
        Me.Command6.Image = My.Resources.Resources._16Undo
        Me.Command6.Name = "Command6"
        Me.HelpProvider1.SetShowHelp(Me.Command6, CType(resources.GetObject("Command6.ShowHelp"), Boolean))
        '
        'Label1a
        '
        resources.ApplyResources(Me.Label1a, "Label1a")
        Me.Label1a.BackColor = System.Drawing.Color.Cyan
        Me.Label1a.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1a.ForeColor = System.Drawing.Color.Blue
        Me.Label1a.Name = "Label1a"
        Me.HelpProvider1.SetShowHelp(Me.Label1a, CType(resources.GetObject("Label1a.ShowHelp"), Boolean))
        '
        'LbAktien
        '
        resources.ApplyResources(Me.LbAktien, "LbAktien")
        Me.LbAktien.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LbAktien.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LbAktien.ForeColor = System.Drawing.Color.White
        Me.LbAktien.FormattingEnabled = True
        Me.LbAktien.Name = "LbAktien"
        Me.HelpProvider1.SetShowHelp(Me.LbAktien, CType(resources.GetObject("LbAktien.ShowHelp"), Boolean))
        '
        'Text7
        '
        resources.ApplyResources(Me.Text7, "Text7")
        Me.Text7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Text7.Name = "Text7"
        Me.HelpProvider1.SetShowHelp(Me.Text7, CType(resources.GetObject("Text7.ShowHelp"), Boolean))
        '
        'lbMiniCharts
        '
        resources.ApplyResources(Me.lbMiniCharts, "lbMiniCharts")
        Me.lbMiniCharts.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.lbMiniCharts.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbMiniCharts.ForeColor = System.Drawing.Color.Yellow
        Me.lbMiniCharts.FormattingEnabled = True
        Me.lbMiniCharts.Name = "lbMiniCharts"
        Me.HelpProvider1.SetShowHelp(Me.lbMiniCharts, CType(resources.GetObject("lbMiniCharts.ShowHelp"), Boolean))
        '
        'lbFavoritenliste
        '
        resources.ApplyResources(Me.lbFavoritenliste, "lbFavoritenliste")
        Me.lbFavoritenliste.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.lbFavoritenliste.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbFavoritenliste.ForeColor = System.Drawing.Color.Yellow
        Me.lbFavoritenliste.FormattingEnabled = True
        Me.lbFavoritenliste.Name = "lbFavoritenliste"
        Me.HelpProvider1.SetShowHelp(Me.lbFavoritenliste, CType(resources.GetObject("lbFavoritenliste.ShowHelp"), Boolean))
        '
        'lbIndexliste
        '
        resources.ApplyResources(Me.lbIndexliste, "lbIndexliste")
        Me.lbIndexliste.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.lbIndexliste.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbIndexliste.ForeColor = System.Drawing.Color.Yellow
        Me.lbIndexliste.FormattingEnabled = True
        Me.lbIndexliste.Name = "lbIndexliste"
        Me.HelpProvider1.SetShowHelp(Me.lbIndexliste, CType(resources.GetObject("lbIndexliste.ShowHelp"), Boolean))
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'Ribbon1
        '
        Me.Ribbon1.CaptionBarVisible = False
        resources.ApplyResources(Me.Ribbon1, "Ribbon1")
        Me.Ribbon1.Minimized = False
        Me.Ribbon1.Name = "Ribbon1"
        Me.Ribbon1.OrbDropDown.BorderRoundness = 8
        Me.Ribbon1.OrbDropDown.Location = CType(resources.GetObject("Ribbon1.OrbDropDown.Location"), System.Drawing.Point)
        Me.Ribbon1.OrbDropDown.Name = ""
        Me.Ribbon1.OrbDropDown.Size = CType(resources.GetObject("Ribbon1.OrbDropDown.Size"), System.Drawing.Size)
        Me.Ribbon1.OrbDropDown.TabIndex = CType(resources.GetObject("Ribbon1.OrbDropDown.TabIndex"), Integer)
        Me.Ribbon1.OrbImage = Nothing
        Me.Ribbon1.OrbStyle = System.Windows.Forms.RibbonOrbStyle.Office_2010
        Me.Ribbon1.OrbVisible = False
        Me.Ribbon1.QuickAcessToolbar.Visible = False
        Me.Ribbon1.RibbonTabFont = New System.Drawing.Font("Trebuchet MS", 9.0!)
        Me.HelpProvider1.SetShowHelp(Me.Ribbon1, CType(resources.GetObject("Ribbon1.ShowHelp"), Boolean))
        Me.Ribbon1.Tabs.Add(Me.RibbonTab2)
        Me.Ribbon1.TabsMargin = New System.Windows.Forms.Padding(12, 2, 20, 0)
        Me.Ribbon1.ThemeColor = System.Windows.Forms.RibbonTheme.Black
        '
        'RibbonTab2
        '
        Me.RibbonTab2.Panels.Add(Me.RibbonPanel3)
        Me.RibbonTab2.Panels.Add(Me.RibbonPanel2)
        resources.ApplyResources(Me.RibbonTab2, "RibbonTab2")
        '
        'RibbonPanel3
        '
        Me.RibbonPanel3.Items.Add(Me.RbModul)
        resources.ApplyResources(Me.RibbonPanel3, "RibbonPanel3")
        '
        'RbModul
        '
        Me.RbModul.Image = My.Resources.Resources.btnZurueck48
        Me.RbModul.SmallImage = CType(resources.GetObject("RbModul.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbModul, "RbModul")
        '
        'RibbonPanel2
        '
        Me.RibbonPanel2.Items.Add(Me.RbZuweisungen)
        Me.RibbonPanel2.Items.Add(Me.RbHilfe)
        resources.ApplyResources(Me.RibbonPanel2, "RibbonPanel2")
        '
        'RbZuweisungen
        '
        Me.RbZuweisungen.Image = My.Resources.Resources.i_boers5
        Me.RbZuweisungen.SmallImage = CType(resources.GetObject("RbZuweisungen.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbZuweisungen, "RbZuweisungen")
        '
        'RbHilfe
        '
        Me.RbHilfe.Image = My.Resources.Resources.grHilfe
        Me.RbHilfe.SmallImage = CType(resources.GetObject("RbHilfe.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RbHilfe, "RbHilfe")
        '
        'lbFehler
        '
        Me.lbFehler.FormattingEnabled = True
        resources.ApplyResources(Me.lbFehler, "lbFehler")
        Me.lbFehler.Name = "lbFehler"
        '
        'Aktien_BoerseHeute_Einstellungen
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Controls.Add(Me.Ribbon1)
        Me.Controls.Add(Me.lbFehler)
        Me.Controls.Add(Me.PanZuweisungen)
        Me.Controls.Add(Me.PanHilfe)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Aktien_BoerseHeute_Einstellungen"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.PanHilfe.ResumeLayout(False)
        Me.PanZuweisungen.ResumeLayout(False)
        Me.PanZuweisungen.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanHilfe As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PanZuweisungen As System.Windows.Forms.Panel
    Friend WithEvents lbMiniCharts As System.Windows.Forms.ListBox
    Friend WithEvents lbFavoritenliste As System.Windows.Forms.ListBox
    Friend WithEvents lbIndexliste As System.Windows.Forms.ListBox
    Friend WithEvents Command6 As System.Windows.Forms.Button
    Friend WithEvents Label1a As System.Windows.Forms.Label
    Friend WithEvents LbAktien As System.Windows.Forms.ListBox
    Friend WithEvents Text7 As System.Windows.Forms.TextBox
    Friend WithEvents btnIndexListeHinzufuegen As System.Windows.Forms.Button
    Friend WithEvents btnIndexListeLoeschen As System.Windows.Forms.Button
    Friend WithEvents btnMiniChartsHinzufuegen As System.Windows.Forms.Button
    Friend WithEvents btnMiniChartsLoeschen As System.Windows.Forms.Button
    Friend WithEvents btnFavoritenHinzufuegen As System.Windows.Forms.Button
    Friend WithEvents btnFavoritenLoeschen As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents btnMiniChartsRunter As System.Windows.Forms.Button
    Friend WithEvents btnMiniChartsHoch As System.Windows.Forms.Button
    Friend WithEvents btnFavoritenRunter As System.Windows.Forms.Button
    Friend WithEvents btnFavoritenHoch As System.Windows.Forms.Button
    Friend WithEvents btnIndexListeRunter As System.Windows.Forms.Button
    Friend WithEvents btnIndexListeHoch As System.Windows.Forms.Button
    Friend WithEvents cboMarkt As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnEinzelWertRunter As System.Windows.Forms.Button
    Friend WithEvents btnEinzelWertHoch As System.Windows.Forms.Button
    Friend WithEvents btnEinzelWertHinzufuegen As System.Windows.Forms.Button
    Friend WithEvents btnEinzelWertLoeschen As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbEinzelwerte As System.Windows.Forms.ListBox
    Friend WithEvents lbFehler As System.Windows.Forms.ListBox
    Friend WithEvents btnStelenWertRunter As System.Windows.Forms.Button
    Friend WithEvents btnStelenWertHoch As System.Windows.Forms.Button
    Friend WithEvents btnStelenWertAdd As System.Windows.Forms.Button
    Friend WithEvents btnStelenWertDelete As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbStelen As System.Windows.Forms.ListBox
    Friend WithEvents Ribbon1 As System.Windows.Forms.Ribbon
    Friend WithEvents RibbonTab2 As System.Windows.Forms.RibbonTab
    Friend WithEvents RibbonPanel2 As System.Windows.Forms.RibbonPanel
    Friend WithEvents RbZuweisungen As System.Windows.Forms.RibbonButton
    Friend WithEvents RbHilfe As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonPanel3 As System.Windows.Forms.RibbonPanel
    Friend WithEvents RbModul As System.Windows.Forms.RibbonButton
    Friend WithEvents LvProtokoll As System.Windows.Forms.ListView
    Friend WithEvents ChZeile As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChCode As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChProtokoll As System.Windows.Forms.ColumnHeader
End Class
