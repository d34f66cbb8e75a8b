<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Journal_Anzeige
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Journal_Anzeige))
        Me.Bezeichnung8 = New System.Windows.Forms.Label()
        Me.LblSuchbegriff = New System.Windows.Forms.Label()
        Me.LblBuchung = New System.Windows.Forms.Label()
        Me.LblSollKonten = New System.Windows.Forms.Label()
        Me.LblSollBetraege = New System.Windows.Forms.Label()
        Me.LblHabenKonten = New System.Windows.Forms.Label()
        Me.LblHabenBetraege = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblWaehrung1 = New System.Windows.Forms.Label()
        Me.lblHabenBetrag8 = New System.Windows.Forms.Label()
        Me.lblHabenKonto8 = New System.Windows.Forms.Label()
        Me.lblSollBetrag8 = New System.Windows.Forms.Label()
        Me.lblSollKonto8 = New System.Windows.Forms.Label()
        Me.lblHabenBetrag7 = New System.Windows.Forms.Label()
        Me.lblHabenKonto7 = New System.Windows.Forms.Label()
        Me.lblSollBetrag7 = New System.Windows.Forms.Label()
        Me.lblSollKonto7 = New System.Windows.Forms.Label()
        Me.lblHabenBetrag6 = New System.Windows.Forms.Label()
        Me.lblHabenKonto6 = New System.Windows.Forms.Label()
        Me.lblSollBetrag6 = New System.Windows.Forms.Label()
        Me.lblSollKonto6 = New System.Windows.Forms.Label()
        Me.lblHabenBetrag5 = New System.Windows.Forms.Label()
        Me.lblHabenKonto5 = New System.Windows.Forms.Label()
        Me.lblSollBetrag5 = New System.Windows.Forms.Label()
        Me.lblSollKonto5 = New System.Windows.Forms.Label()
        Me.lblHabenBetrag4 = New System.Windows.Forms.Label()
        Me.lblHabenKonto4 = New System.Windows.Forms.Label()
        Me.lblSollBetrag4 = New System.Windows.Forms.Label()
        Me.lblSollKonto4 = New System.Windows.Forms.Label()
        Me.lblHabenBetrag3 = New System.Windows.Forms.Label()
        Me.lblHabenKonto3 = New System.Windows.Forms.Label()
        Me.lblSollBetrag3 = New System.Windows.Forms.Label()
        Me.lblSollKonto3 = New System.Windows.Forms.Label()
        Me.lblHabenBetrag2 = New System.Windows.Forms.Label()
        Me.lblHabenKonto2 = New System.Windows.Forms.Label()
        Me.lblSollBetrag2 = New System.Windows.Forms.Label()
        Me.lblSollKonto2 = New System.Windows.Forms.Label()
        Me.lblHabenBetrag1 = New System.Windows.Forms.Label()
        Me.lblHabenKonto1 = New System.Windows.Forms.Label()
        Me.lblSollBetrag1 = New System.Windows.Forms.Label()
        Me.lblSollKonto1 = New System.Windows.Forms.Label()
        Me.Combo3 = New System.Windows.Forms.ComboBox()
        Me.prnListView = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.chkEinzeilig = New System.Windows.Forms.CheckBox()
        Me.btnSuchenLoeschen = New System.Windows.Forms.Button()
        Me.btnSortierung = New System.Windows.Forms.Button()
        Me.ctxStyle = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxZeile = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxBeleg = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxDatum = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxSollKonto = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxHabenKonto = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxText1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxKontrolle = New System.Windows.Forms.ToolStripMenuItem()
        Me.rbSortierungDESC = New System.Windows.Forms.RadioButton()
        Me.BtnDokumentAnsehen = New System.Windows.Forms.Button()
        Me.BtnDokumentHinzufuegen = New System.Windows.Forms.Button()
        Me.SuchenTextBox = New System.Windows.Forms.TextBox()
        Me.CboJahre = New System.Windows.Forms.ComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.LvJournal = New System.Windows.Forms.ListView()
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader20 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader21 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader19 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.rbSortierungASC = New System.Windows.Forms.RadioButton()
        Me.TabAdresseDokument = New System.Windows.Forms.TabControl()
        Me.PagDokument = New System.Windows.Forms.TabPage()
        Me.LblPfad = New System.Windows.Forms.Label()
        Me.BtnDokumentSave = New System.Windows.Forms.Button()
        Me.BtnLink = New System.Windows.Forms.Button()
        Me.TxtBeschreibung = New System.Windows.Forms.TextBox()
        Me.TxtLink = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TxtTitel = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.BtnRefresh = New System.Windows.Forms.Button()
        Me.ChkAktuellesJahr = New System.Windows.Forms.CheckBox()
        Me.TimerUpdate_Darstellung = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.ctxStyle.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabAdresseDokument.SuspendLayout()
        Me.PagDokument.SuspendLayout()
        Me.SuspendLayout()
        '
        'Bezeichnung8
        '
        resources.ApplyResources(Me.Bezeichnung8, "Bezeichnung8")
        Me.Bezeichnung8.BackColor = System.Drawing.Color.Transparent
        Me.Bezeichnung8.ForeColor = System.Drawing.Color.Yellow
        Me.Bezeichnung8.Name = "Bezeichnung8"
        Me.HelpProvider1.SetShowHelp(Me.Bezeichnung8, CType(resources.GetObject("Bezeichnung8.ShowHelp"), Boolean))
        '
        'LblSuchbegriff
        '
        resources.ApplyResources(Me.LblSuchbegriff, "LblSuchbegriff")
        Me.LblSuchbegriff.BackColor = System.Drawing.Color.Transparent
        Me.LblSuchbegriff.ForeColor = System.Drawing.Color.White
        Me.LblSuchbegriff.Name = "LblSuchbegriff"
        '
        'LblBuchung
        '
        resources.ApplyResources(Me.LblBuchung, "LblBuchung")
        Me.LblBuchung.BackColor = System.Drawing.Color.Transparent
        Me.LblBuchung.ForeColor = System.Drawing.Color.White
        Me.LblBuchung.Name = "LblBuchung"
        '
        'LblSollKonten
        '
        resources.ApplyResources(Me.LblSollKonten, "LblSollKonten")
        Me.LblSollKonten.BackColor = System.Drawing.Color.Transparent
        Me.LblSollKonten.ForeColor = System.Drawing.Color.White
        Me.LblSollKonten.Name = "LblSollKonten"
        '
        'LblSollBetraege
        '
        resources.ApplyResources(Me.LblSollBetraege, "LblSollBetraege")
        Me.LblSollBetraege.BackColor = System.Drawing.Color.Transparent
        Me.LblSollBetraege.ForeColor = System.Drawing.Color.White
        Me.LblSollBetraege.Name = "LblSollBetraege"
        '
        'LblHabenKonten
        '
        resources.ApplyResources(Me.LblHabenKonten, "LblHabenKonten")
        Me.LblHabenKonten.BackColor = System.Drawing.Color.Transparent
        Me.LblHabenKonten.ForeColor = System.Drawing.Color.White
        Me.LblHabenKonten.Name = "LblHabenKonten"
        '
        'LblHabenBetraege
        '
        resources.ApplyResources(Me.LblHabenBetraege, "LblHabenBetraege")
        Me.LblHabenBetraege.BackColor = System.Drawing.Color.Transparent
        Me.LblHabenBetraege.ForeColor = System.Drawing.Color.White
        Me.LblHabenBetraege.Name = "LblHabenBetraege"
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.lblWaehrung1)
        Me.Panel1.Controls.Add(Me.LblSollKonten)
        Me.Panel1.Controls.Add(Me.LblSollBetraege)
        Me.Panel1.Controls.Add(Me.LblHabenKonten)
        Me.Panel1.Controls.Add(Me.LblHabenBetraege)
        Me.Panel1.Controls.Add(Me.lblHabenBetrag8)
        Me.Panel1.Controls.Add(Me.lblHabenKonto8)
        Me.Panel1.Controls.Add(Me.lblSollBetrag8)
        Me.Panel1.Controls.Add(Me.lblSollKonto8)
        Me.Panel1.Controls.Add(Me.lblHabenBetrag7)
        Me.Panel1.Controls.Add(Me.lblHabenKonto7)
        Me.Panel1.Controls.Add(Me.lblSollBetrag7)
        Me.Panel1.Controls.Add(Me.lblSollKonto7)
        Me.Panel1.Controls.Add(Me.lblHabenBetrag6)
        Me.Panel1.Controls.Add(Me.lblHabenKonto6)
        Me.Panel1.Controls.Add(Me.lblSollBetrag6)
        Me.Panel1.Controls.Add(Me.lblSollKonto6)
        Me.Panel1.Controls.Add(Me.lblHabenBetrag5)
        Me.Panel1.Controls.Add(Me.lblHabenKonto5)
        Me.Panel1.Controls.Add(Me.lblSollBetrag5)
        Me.Panel1.Controls.Add(Me.lblSollKonto5)
        Me.Panel1.Controls.Add(Me.lblHabenBetrag4)
        Me.Panel1.Controls.Add(Me.lblHabenKonto4)
        Me.Panel1.Controls.Add(Me.lblSollBetrag4)
        Me.Panel1.Controls.Add(Me.lblSollKonto4)
        Me.Panel1.Controls.Add(Me.lblHabenBetrag3)
        Me.Panel1.Controls.Add(Me.lblHabenKonto3)
        Me.Panel1.Controls.Add(Me.lblSollBetrag3)
        Me.Panel1.Controls.Add(Me.lblSollKonto3)
        Me.Panel1.Controls.Add(Me.lblHabenBetrag2)
        Me.Panel1.Controls.Add(Me.lblHabenKonto2)
        Me.Panel1.Controls.Add(Me.lblSollBetrag2)
        Me.Panel1.Controls.Add(Me.lblSollKonto2)
        Me.Panel1.Controls.Add(Me.lblHabenBetrag1)
        Me.Panel1.Controls.Add(Me.lblHabenKonto1)
        Me.Panel1.Controls.Add(Me.lblSollBetrag1)
        Me.Panel1.Controls.Add(Me.lblSollKonto1)
        Me.Panel1.Name = "Panel1"
        Me.HelpProvider1.SetShowHelp(Me.Panel1, CType(resources.GetObject("Panel1.ShowHelp"), Boolean))
        '
        'lblWaehrung1
        '
        Me.lblWaehrung1.BackColor = System.Drawing.Color.Transparent
        Me.lblWaehrung1.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.lblWaehrung1, "lblWaehrung1")
        Me.lblWaehrung1.Name = "lblWaehrung1"
        Me.HelpProvider1.SetShowHelp(Me.lblWaehrung1, CType(resources.GetObject("lblWaehrung1.ShowHelp"), Boolean))
        '
        'lblHabenBetrag8
        '
        Me.lblHabenBetrag8.BackColor = System.Drawing.Color.Transparent
        Me.lblHabenBetrag8.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.lblHabenBetrag8, "lblHabenBetrag8")
        Me.lblHabenBetrag8.Name = "lblHabenBetrag8"
        Me.HelpProvider1.SetShowHelp(Me.lblHabenBetrag8, CType(resources.GetObject("lblHabenBetrag8.ShowHelp"), Boolean))
        '
        'lblHabenKonto8
        '
        Me.lblHabenKonto8.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblHabenKonto8, "lblHabenKonto8")
        Me.lblHabenKonto8.ForeColor = System.Drawing.Color.Yellow
        Me.lblHabenKonto8.Name = "lblHabenKonto8"
        Me.HelpProvider1.SetShowHelp(Me.lblHabenKonto8, CType(resources.GetObject("lblHabenKonto8.ShowHelp"), Boolean))
        '
        'lblSollBetrag8
        '
        Me.lblSollBetrag8.BackColor = System.Drawing.Color.Transparent
        Me.lblSollBetrag8.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.lblSollBetrag8, "lblSollBetrag8")
        Me.lblSollBetrag8.Name = "lblSollBetrag8"
        Me.HelpProvider1.SetShowHelp(Me.lblSollBetrag8, CType(resources.GetObject("lblSollBetrag8.ShowHelp"), Boolean))
        '
        'lblSollKonto8
        '
        Me.lblSollKonto8.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblSollKonto8, "lblSollKonto8")
        Me.lblSollKonto8.ForeColor = System.Drawing.Color.Yellow
        Me.lblSollKonto8.Name = "lblSollKonto8"
        Me.HelpProvider1.SetShowHelp(Me.lblSollKonto8, CType(resources.GetObject("lblSollKonto8.ShowHelp"), Boolean))
        '
        'lblHabenBetrag7
        '
        Me.lblHabenBetrag7.BackColor = System.Drawing.Color.Transparent
        Me.lblHabenBetrag7.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.lblHabenBetrag7, "lblHabenBetrag7")
        Me.lblHabenBetrag7.Name = "lblHabenBetrag7"
        Me.HelpProvider1.SetShowHelp(Me.lblHabenBetrag7, CType(resources.GetObject("lblHabenBetrag7.ShowHelp"), Boolean))
        '
        'lblHabenKonto7
        '
        Me.lblHabenKonto7.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblHabenKonto7, "lblHabenKonto7")
        Me.lblHabenKonto7.ForeColor = System.Drawing.Color.Yellow
        Me.lblHabenKonto7.Name = "lblHabenKonto7"
        Me.HelpProvider1.SetShowHelp(Me.lblHabenKonto7, CType(resources.GetObject("lblHabenKonto7.ShowHelp"), Boolean))
        '
        'lblSollBetrag7
        '
        Me.lblSollBetrag7.BackColor = System.Drawing.Color.Transparent
        Me.lblSollBetrag7.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.lblSollBetrag7, "lblSollBetrag7")
        Me.lblSollBetrag7.Name = "lblSollBetrag7"
        Me.HelpProvider1.SetShowHelp(Me.lblSollBetrag7, CType(resources.GetObject("lblSollBetrag7.ShowHelp"), Boolean))
        '
        'lblSollKonto7
        '
        Me.lblSollKonto7.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblSollKonto7, "lblSollKonto7")
        Me.lblSollKonto7.ForeColor = System.Drawing.Color.Yellow
        Me.lblSollKonto7.Name = "lblSollKonto7"
        Me.HelpProvider1.SetShowHelp(Me.lblSollKonto7, CType(resources.GetObject("lblSollKonto7.ShowHelp"), Boolean))
        '
        'lblHabenBetrag6
        '
        Me.lblHabenBetrag6.BackColor = System.Drawing.Color.Transparent
        Me.lblHabenBetrag6.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.lblHabenBetrag6, "lblHabenBetrag6")
        Me.lblHabenBetrag6.Name = "lblHabenBetrag6"
        Me.HelpProvider1.SetShowHelp(Me.lblHabenBetrag6, CType(resources.GetObject("lblHabenBetrag6.ShowHelp"), Boolean))
        '
        'lblHabenKonto6
        '
        Me.lblHabenKonto6.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblHabenKonto6, "lblHabenKonto6")
        Me.lblHabenKonto6.ForeColor = System.Drawing.Color.Yellow
        Me.lblHabenKonto6.Name = "lblHabenKonto6"
        Me.HelpProvider1.SetShowHelp(Me.lblHabenKonto6, CType(resources.GetObject("lblHabenKonto6.ShowHelp"), Boolean))
        '
        'lblSollBetrag6
        '
        Me.lblSollBetrag6.BackColor = System.Drawing.Color.Transparent
        Me.lblSollBetrag6.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.lblSollBetrag6, "lblSollBetrag6")
        Me.lblSollBetrag6.Name = "lblSollBetrag6"
        Me.HelpProvider1.SetShowHelp(Me.lblSollBetrag6, CType(resources.GetObject("lblSollBetrag6.ShowHelp"), Boolean))
        '
        'lblSollKonto6
        '
        Me.lblSollKonto6.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblSollKonto6, "lblSollKonto6")
        Me.lblSollKonto6.ForeColor = System.Drawing.Color.Yellow
        Me.lblSollKonto6.Name = "lblSollKonto6"
        Me.HelpProvider1.SetShowHelp(Me.lblSollKonto6, CType(resources.GetObject("lblSollKonto6.ShowHelp"), Boolean))
        '
        'lblHabenBetrag5
        '
        Me.lblHabenBetrag5.BackColor = System.Drawing.Color.Transparent
        Me.lblHabenBetrag5.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.lblHabenBetrag5, "lblHabenBetrag5")
        Me.lblHabenBetrag5.Name = "lblHabenBetrag5"
        Me.HelpProvider1.SetShowHelp(Me.lblHabenBetrag5, CType(resources.GetObject("lblHabenBetrag5.ShowHelp"), Boolean))
        '
        'lblHabenKonto5
        '
        Me.lblHabenKonto5.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblHabenKonto5, "lblHabenKonto5")
        Me.lblHabenKonto5.ForeColor = System.Drawing.Color.Yellow
        Me.lblHabenKonto5.Name = "lblHabenKonto5"
        Me.HelpProvider1.SetShowHelp(Me.lblHabenKonto5, CType(resources.GetObject("lblHabenKonto5.ShowHelp"), Boolean))
        '
        'lblSollBetrag5
        '
        Me.lblSollBetrag5.BackColor = System.Drawing.Color.Transparent
        Me.lblSollBetrag5.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.lblSollBetrag5, "lblSollBetrag5")
        Me.lblSollBetrag5.Name = "lblSollBetrag5"
        Me.HelpProvider1.SetShowHelp(Me.lblSollBetrag5, CType(resources.GetObject("lblSollBetrag5.ShowHelp"), Boolean))
        '
        'lblSollKonto5
        '
        Me.lblSollKonto5.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblSollKonto5, "lblSollKonto5")
        Me.lblSollKonto5.ForeColor = System.Drawing.Color.Yellow
        Me.lblSollKonto5.Name = "lblSollKonto5"
        Me.HelpProvider1.SetShowHelp(Me.lblSollKonto5, CType(resources.GetObject("lblSollKonto5.ShowHelp"), Boolean))
        '
        'lblHabenBetrag4
        '
        Me.lblHabenBetrag4.BackColor = System.Drawing.Color.Transparent
        Me.lblHabenBetrag4.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.lblHabenBetrag4, "lblHabenBetrag4")
        Me.lblHabenBetrag4.Name = "lblHabenBetrag4"
        Me.HelpProvider1.SetShowHelp(Me.lblHabenBetrag4, CType(resources.GetObject("lblHabenBetrag4.ShowHelp"), Boolean))
        '
        'lblHabenKonto4
        '
        Me.lblHabenKonto4.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblHabenKonto4, "lblHabenKonto4")
        Me.lblHabenKonto4.ForeColor = System.Drawing.Color.Yellow
        Me.lblHabenKonto4.Name = "lblHabenKonto4"
        Me.HelpProvider1.SetShowHelp(Me.lblHabenKonto4, CType(resources.GetObject("lblHabenKonto4.ShowHelp"), Boolean))
        '
        'lblSollBetrag4
        '
        Me.lblSollBetrag4.BackColor = System.Drawing.Color.Transparent
        Me.lblSollBetrag4.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.lblSollBetrag4, "lblSollBetrag4")
        Me.lblSollBetrag4.Name = "lblSollBetrag4"
        Me.HelpProvider1.SetShowHelp(Me.lblSollBetrag4, CType(resources.GetObject("lblSollBetrag4.ShowHelp"), Boolean))
        '
        'lblSollKonto4
        '
        Me.lblSollKonto4.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblSollKonto4, "lblSollKonto4")
        Me.lblSollKonto4.ForeColor = System.Drawing.Color.Yellow
        Me.lblSollKonto4.Name = "lblSollKonto4"
        Me.HelpProvider1.SetShowHelp(Me.lblSollKonto4, CType(resources.GetObject("lblSollKonto4.ShowHelp"), Boolean))
        '
        'lblHabenBetrag3
        '
        Me.lblHabenBetrag3.BackColor = System.Drawing.Color.Transparent
        Me.lblHabenBetrag3.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.lblHabenBetrag3, "lblHabenBetrag3")
        Me.lblHabenBetrag3.Name = "lblHabenBetrag3"
        Me.HelpProvider1.SetShowHelp(Me.lblHabenBetrag3, CType(resources.GetObject("lblHabenBetrag3.ShowHelp"), Boolean))
        '
        'lblHabenKonto3
        '
        Me.lblHabenKonto3.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblHabenKonto3, "lblHabenKonto3")
        Me.lblHabenKonto3.ForeColor = System.Drawing.Color.Yellow
        Me.lblHabenKonto3.Name = "lblHabenKonto3"
        Me.HelpProvider1.SetShowHelp(Me.lblHabenKonto3, CType(resources.GetObject("lblHabenKonto3.ShowHelp"), Boolean))
        '
        'lblSollBetrag3
        '
        Me.lblSollBetrag3.BackColor = System.Drawing.Color.Transparent
        Me.lblSollBetrag3.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.lblSollBetrag3, "lblSollBetrag3")
        Me.lblSollBetrag3.Name = "lblSollBetrag3"
        Me.HelpProvider1.SetShowHelp(Me.lblSollBetrag3, CType(resources.GetObject("lblSollBetrag3.ShowHelp"), Boolean))
        '
        'lblSollKonto3
        '
        Me.lblSollKonto3.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblSollKonto3, "lblSollKonto3")
        Me.lblSollKonto3.ForeColor = System.Drawing.Color.Yellow
        Me.lblSollKonto3.Name = "lblSollKonto3"
        Me.HelpProvider1.SetShowHelp(Me.lblSollKonto3, CType(resources.GetObject("lblSollKonto3.ShowHelp"), Boolean))
        '
        'lblHabenBetrag2
        '
        Me.lblHabenBetrag2.BackColor = System.Drawing.Color.Transparent
        Me.lblHabenBetrag2.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.lblHabenBetrag2, "lblHabenBetrag2")
        Me.lblHabenBetrag2.Name = "lblHabenBetrag2"
        Me.HelpProvider1.SetShowHelp(Me.lblHabenBetrag2, CType(resources.GetObject("lblHabenBetrag2.ShowHelp"), Boolean))
        '
        'lblHabenKonto2
        '
        Me.lblHabenKonto2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblHabenKonto2, "lblHabenKonto2")
        Me.lblHabenKonto2.ForeColor = System.Drawing.Color.Yellow
        Me.lblHabenKonto2.Name = "lblHabenKonto2"
        Me.HelpProvider1.SetShowHelp(Me.lblHabenKonto2, CType(resources.GetObject("lblHabenKonto2.ShowHelp"), Boolean))
        '
        'lblSollBetrag2
        '
        Me.lblSollBetrag2.BackColor = System.Drawing.Color.Transparent
        Me.lblSollBetrag2.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.lblSollBetrag2, "lblSollBetrag2")
        Me.lblSollBetrag2.Name = "lblSollBetrag2"
        Me.HelpProvider1.SetShowHelp(Me.lblSollBetrag2, CType(resources.GetObject("lblSollBetrag2.ShowHelp"), Boolean))
        '
        'lblSollKonto2
        '
        Me.lblSollKonto2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblSollKonto2, "lblSollKonto2")
        Me.lblSollKonto2.ForeColor = System.Drawing.Color.Yellow
        Me.lblSollKonto2.Name = "lblSollKonto2"
        Me.HelpProvider1.SetShowHelp(Me.lblSollKonto2, CType(resources.GetObject("lblSollKonto2.ShowHelp"), Boolean))
        '
        'lblHabenBetrag1
        '
        Me.lblHabenBetrag1.BackColor = System.Drawing.Color.Transparent
        Me.lblHabenBetrag1.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.lblHabenBetrag1, "lblHabenBetrag1")
        Me.lblHabenBetrag1.Name = "lblHabenBetrag1"
        Me.HelpProvider1.SetShowHelp(Me.lblHabenBetrag1, CType(resources.GetObject("lblHabenBetrag1.ShowHelp"), Boolean))
        '
        'lblHabenKonto1
        '
        Me.lblHabenKonto1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblHabenKonto1, "lblHabenKonto1")
        Me.lblHabenKonto1.ForeColor = System.Drawing.Color.Yellow
        Me.lblHabenKonto1.Name = "lblHabenKonto1"
        Me.HelpProvider1.SetShowHelp(Me.lblHabenKonto1, CType(resources.GetObject("lblHabenKonto1.ShowHelp"), Boolean))
        '
        'lblSollBetrag1
        '
        Me.lblSollBetrag1.BackColor = System.Drawing.Color.Transparent
        Me.lblSollBetrag1.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.lblSollBetrag1, "lblSollBetrag1")
        Me.lblSollBetrag1.Name = "lblSollBetrag1"
        Me.HelpProvider1.SetShowHelp(Me.lblSollBetrag1, CType(resources.GetObject("lblSollBetrag1.ShowHelp"), Boolean))
        '
        'lblSollKonto1
        '
        Me.lblSollKonto1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblSollKonto1, "lblSollKonto1")
        Me.lblSollKonto1.ForeColor = System.Drawing.Color.Yellow
        Me.lblSollKonto1.Name = "lblSollKonto1"
        Me.HelpProvider1.SetShowHelp(Me.lblSollKonto1, CType(resources.GetObject("lblSollKonto1.ShowHelp"), Boolean))
        '
        'Combo3
        '
        Me.Combo3.FormattingEnabled = True
        resources.ApplyResources(Me.Combo3, "Combo3")
        Me.Combo3.Name = "Combo3"
        Me.HelpProvider1.SetShowHelp(Me.Combo3, CType(resources.GetObject("Combo3.ShowHelp"), Boolean))
        '
        'prnListView
        '
        Me.prnListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8})
        Me.prnListView.HideSelection = False
        resources.ApplyResources(Me.prnListView, "prnListView")
        Me.prnListView.Name = "prnListView"
        Me.HelpProvider1.SetShowHelp(Me.prnListView, CType(resources.GetObject("prnListView.ShowHelp"), Boolean))
        Me.prnListView.UseCompatibleStateImageBehavior = False
        Me.prnListView.View = System.Windows.Forms.View.Details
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
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'chkEinzeilig
        '
        resources.ApplyResources(Me.chkEinzeilig, "chkEinzeilig")
        Me.chkEinzeilig.BackColor = System.Drawing.Color.Transparent
        Me.chkEinzeilig.ForeColor = System.Drawing.Color.White
        Me.chkEinzeilig.Name = "chkEinzeilig"
        Me.HelpProvider1.SetShowHelp(Me.chkEinzeilig, CType(resources.GetObject("chkEinzeilig.ShowHelp"), Boolean))
        Me.chkEinzeilig.UseVisualStyleBackColor = False
        '
        'btnSuchenLoeschen
        '
        resources.ApplyResources(Me.btnSuchenLoeschen, "btnSuchenLoeschen")
        Me.btnSuchenLoeschen.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSuchenLoeschen.Image = My.Resources.Resources.btnUndo32
        Me.btnSuchenLoeschen.Name = "btnSuchenLoeschen"
        Me.HelpProvider1.SetShowHelp(Me.btnSuchenLoeschen, CType(resources.GetObject("btnSuchenLoeschen.ShowHelp"), Boolean))
        Me.btnSuchenLoeschen.UseVisualStyleBackColor = False
        '
        'btnSortierung
        '
        resources.ApplyResources(Me.btnSortierung, "btnSortierung")
        Me.btnSortierung.BackColor = System.Drawing.Color.Transparent
        Me.btnSortierung.ContextMenuStrip = Me.ctxStyle
        Me.btnSortierung.Name = "btnSortierung"
        Me.HelpProvider1.SetShowHelp(Me.btnSortierung, CType(resources.GetObject("btnSortierung.ShowHelp"), Boolean))
        Me.btnSortierung.UseVisualStyleBackColor = False
        '
        'ctxStyle
        '
        Me.ctxStyle.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ctxStyle.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxZeile, Me.ctxBeleg, Me.ctxDatum, Me.ctxSollKonto, Me.ctxHabenKonto, Me.ctxText1, Me.ctxKontrolle})
        Me.ctxStyle.Name = "ctxStyle"
        Me.HelpProvider1.SetShowHelp(Me.ctxStyle, CType(resources.GetObject("ctxStyle.ShowHelp"), Boolean))
        resources.ApplyResources(Me.ctxStyle, "ctxStyle")
        '
        'ctxZeile
        '
        Me.ctxZeile.Name = "ctxZeile"
        resources.ApplyResources(Me.ctxZeile, "ctxZeile")
        Me.ctxZeile.Tag = "0"
        '
        'ctxBeleg
        '
        Me.ctxBeleg.Name = "ctxBeleg"
        resources.ApplyResources(Me.ctxBeleg, "ctxBeleg")
        Me.ctxBeleg.Tag = "1"
        '
        'ctxDatum
        '
        Me.ctxDatum.Name = "ctxDatum"
        resources.ApplyResources(Me.ctxDatum, "ctxDatum")
        Me.ctxDatum.Tag = "2"
        '
        'ctxSollKonto
        '
        Me.ctxSollKonto.Name = "ctxSollKonto"
        resources.ApplyResources(Me.ctxSollKonto, "ctxSollKonto")
        Me.ctxSollKonto.Tag = "3"
        '
        'ctxHabenKonto
        '
        Me.ctxHabenKonto.Name = "ctxHabenKonto"
        resources.ApplyResources(Me.ctxHabenKonto, "ctxHabenKonto")
        Me.ctxHabenKonto.Tag = "4"
        '
        'ctxText1
        '
        Me.ctxText1.Name = "ctxText1"
        resources.ApplyResources(Me.ctxText1, "ctxText1")
        Me.ctxText1.Tag = "7"
        '
        'ctxKontrolle
        '
        Me.ctxKontrolle.Name = "ctxKontrolle"
        resources.ApplyResources(Me.ctxKontrolle, "ctxKontrolle")
        Me.ctxKontrolle.Tag = "8"
        '
        'rbSortierungDESC
        '
        resources.ApplyResources(Me.rbSortierungDESC, "rbSortierungDESC")
        Me.rbSortierungDESC.ForeColor = System.Drawing.Color.White
        Me.rbSortierungDESC.Name = "rbSortierungDESC"
        Me.HelpProvider1.SetShowHelp(Me.rbSortierungDESC, CType(resources.GetObject("rbSortierungDESC.ShowHelp"), Boolean))
        Me.rbSortierungDESC.UseVisualStyleBackColor = True
        '
        'BtnDokumentAnsehen
        '
        resources.ApplyResources(Me.BtnDokumentAnsehen, "BtnDokumentAnsehen")
        Me.BtnDokumentAnsehen.BackColor = System.Drawing.Color.Transparent
        Me.BtnDokumentAnsehen.Image = My.Resources.Resources.iaAnalysis
        Me.BtnDokumentAnsehen.Name = "BtnDokumentAnsehen"
        Me.HelpProvider1.SetShowHelp(Me.BtnDokumentAnsehen, CType(resources.GetObject("BtnDokumentAnsehen.ShowHelp"), Boolean))
        Me.BtnDokumentAnsehen.UseVisualStyleBackColor = False
        '
        'BtnDokumentHinzufuegen
        '
        resources.ApplyResources(Me.BtnDokumentHinzufuegen, "BtnDokumentHinzufuegen")
        Me.BtnDokumentHinzufuegen.BackColor = System.Drawing.Color.Transparent
        Me.BtnDokumentHinzufuegen.Image = My.Resources.Resources.Vista_Plus
        Me.BtnDokumentHinzufuegen.Name = "BtnDokumentHinzufuegen"
        Me.HelpProvider1.SetShowHelp(Me.BtnDokumentHinzufuegen, CType(resources.GetObject("BtnDokumentHinzufuegen.ShowHelp"), Boolean))
        Me.BtnDokumentHinzufuegen.UseVisualStyleBackColor = False
        '
        'SuchenTextBox
        '
        resources.ApplyResources(Me.SuchenTextBox, "SuchenTextBox")
        Me.SuchenTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SuchenTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SuchenTextBox.ForeColor = System.Drawing.SystemColors.GrayText
        Me.SuchenTextBox.Name = "SuchenTextBox"
        Me.HelpProvider1.SetShowHelp(Me.SuchenTextBox, CType(resources.GetObject("SuchenTextBox.ShowHelp"), Boolean))
        '
        'CboJahre
        '
        Me.CboJahre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.CboJahre, "CboJahre")
        Me.CboJahre.FormattingEnabled = True
        Me.CboJahre.Name = "CboJahre"
        Me.HelpProvider1.SetShowHelp(Me.CboJahre, CType(resources.GetObject("CboJahre.ShowHelp"), Boolean))
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.LvJournal)
        Me.Panel2.Name = "Panel2"
        Me.HelpProvider1.SetShowHelp(Me.Panel2, CType(resources.GetObject("Panel2.ShowHelp"), Boolean))
        '
        'LvJournal
        '
        resources.ApplyResources(Me.LvJournal, "LvJournal")
        Me.LvJournal.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LvJournal.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader19})
        Me.LvJournal.FullRowSelect = True
        Me.LvJournal.HideSelection = False
        Me.LvJournal.Name = "LvJournal"
        Me.HelpProvider1.SetShowHelp(Me.LvJournal, CType(resources.GetObject("LvJournal.ShowHelp"), Boolean))
        Me.LvJournal.ShowItemToolTips = True
        Me.LvJournal.UseCompatibleStateImageBehavior = False
        Me.LvJournal.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader9
        '
        resources.ApplyResources(Me.ColumnHeader9, "ColumnHeader9")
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
        'ColumnHeader16
        '
        resources.ApplyResources(Me.ColumnHeader16, "ColumnHeader16")
        '
        'ColumnHeader17
        '
        resources.ApplyResources(Me.ColumnHeader17, "ColumnHeader17")
        '
        'ColumnHeader18
        '
        resources.ApplyResources(Me.ColumnHeader18, "ColumnHeader18")
        '
        'ColumnHeader20
        '
        resources.ApplyResources(Me.ColumnHeader20, "ColumnHeader20")
        '
        'ColumnHeader21
        '
        resources.ApplyResources(Me.ColumnHeader21, "ColumnHeader21")
        '
        'ColumnHeader19
        '
        resources.ApplyResources(Me.ColumnHeader19, "ColumnHeader19")
        '
        'rbSortierungASC
        '
        resources.ApplyResources(Me.rbSortierungASC, "rbSortierungASC")
        Me.rbSortierungASC.Checked = True
        Me.rbSortierungASC.ForeColor = System.Drawing.Color.White
        Me.rbSortierungASC.Name = "rbSortierungASC"
        Me.HelpProvider1.SetShowHelp(Me.rbSortierungASC, CType(resources.GetObject("rbSortierungASC.ShowHelp"), Boolean))
        Me.rbSortierungASC.TabStop = True
        Me.rbSortierungASC.UseVisualStyleBackColor = True
        '
        'TabAdresseDokument
        '
        resources.ApplyResources(Me.TabAdresseDokument, "TabAdresseDokument")
        Me.TabAdresseDokument.Controls.Add(Me.PagDokument)
        Me.TabAdresseDokument.Name = "TabAdresseDokument"
        Me.TabAdresseDokument.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.TabAdresseDokument, CType(resources.GetObject("TabAdresseDokument.ShowHelp"), Boolean))
        '
        'PagDokument
        '
        Me.PagDokument.BackColor = System.Drawing.Color.Gray
        Me.PagDokument.Controls.Add(Me.LblPfad)
        Me.PagDokument.Controls.Add(Me.BtnDokumentSave)
        Me.PagDokument.Controls.Add(Me.BtnLink)
        Me.PagDokument.Controls.Add(Me.TxtBeschreibung)
        Me.PagDokument.Controls.Add(Me.TxtLink)
        Me.PagDokument.Controls.Add(Me.Label16)
        Me.PagDokument.Controls.Add(Me.TxtTitel)
        Me.PagDokument.Controls.Add(Me.Label12)
        Me.PagDokument.Controls.Add(Me.Label15)
        resources.ApplyResources(Me.PagDokument, "PagDokument")
        Me.PagDokument.Name = "PagDokument"
        Me.HelpProvider1.SetShowHelp(Me.PagDokument, CType(resources.GetObject("PagDokument.ShowHelp"), Boolean))
        '
        'LblPfad
        '
        resources.ApplyResources(Me.LblPfad, "LblPfad")
        Me.LblPfad.BackColor = System.Drawing.Color.Transparent
        Me.LblPfad.ForeColor = System.Drawing.Color.White
        Me.LblPfad.Name = "LblPfad"
        Me.HelpProvider1.SetShowHelp(Me.LblPfad, CType(resources.GetObject("LblPfad.ShowHelp"), Boolean))
        '
        'BtnDokumentSave
        '
        resources.ApplyResources(Me.BtnDokumentSave, "BtnDokumentSave")
        Me.BtnDokumentSave.BackColor = System.Drawing.Color.Transparent
        Me.BtnDokumentSave.Image = My.Resources.Resources.Vista_Diskette
        Me.BtnDokumentSave.Name = "BtnDokumentSave"
        Me.HelpProvider1.SetShowHelp(Me.BtnDokumentSave, CType(resources.GetObject("BtnDokumentSave.ShowHelp"), Boolean))
        Me.BtnDokumentSave.UseVisualStyleBackColor = False
        '
        'BtnLink
        '
        Me.BtnLink.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.BtnLink, "BtnLink")
        Me.BtnLink.Name = "BtnLink"
        Me.HelpProvider1.SetShowHelp(Me.BtnLink, CType(resources.GetObject("BtnLink.ShowHelp"), Boolean))
        Me.BtnLink.TabStop = False
        Me.BtnLink.UseVisualStyleBackColor = False
        '
        'TxtBeschreibung
        '
        Me.TxtBeschreibung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtBeschreibung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtBeschreibung, "TxtBeschreibung")
        Me.TxtBeschreibung.ForeColor = System.Drawing.Color.Yellow
        Me.TxtBeschreibung.Name = "TxtBeschreibung"
        Me.HelpProvider1.SetShowHelp(Me.TxtBeschreibung, CType(resources.GetObject("TxtBeschreibung.ShowHelp"), Boolean))
        '
        'TxtLink
        '
        Me.TxtLink.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtLink.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtLink, "TxtLink")
        Me.TxtLink.ForeColor = System.Drawing.Color.Yellow
        Me.TxtLink.Name = "TxtLink"
        Me.HelpProvider1.SetShowHelp(Me.TxtLink, CType(resources.GetObject("TxtLink.ShowHelp"), Boolean))
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Name = "Label16"
        Me.HelpProvider1.SetShowHelp(Me.Label16, CType(resources.GetObject("Label16.ShowHelp"), Boolean))
        '
        'TxtTitel
        '
        Me.TxtTitel.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtTitel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.TxtTitel, "TxtTitel")
        Me.TxtTitel.ForeColor = System.Drawing.Color.Yellow
        Me.TxtTitel.Name = "TxtTitel"
        Me.HelpProvider1.SetShowHelp(Me.TxtTitel, CType(resources.GetObject("TxtTitel.ShowHelp"), Boolean))
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Name = "Label12"
        Me.HelpProvider1.SetShowHelp(Me.Label12, CType(resources.GetObject("Label12.ShowHelp"), Boolean))
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Name = "Label15"
        Me.HelpProvider1.SetShowHelp(Me.Label15, CType(resources.GetObject("Label15.ShowHelp"), Boolean))
        '
        'BtnRefresh
        '
        resources.ApplyResources(Me.BtnRefresh, "BtnRefresh")
        Me.BtnRefresh.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnRefresh.Image = My.Resources.Resources.btnRefresh32
        Me.BtnRefresh.Name = "BtnRefresh"
        Me.HelpProvider1.SetShowHelp(Me.BtnRefresh, CType(resources.GetObject("BtnRefresh.ShowHelp"), Boolean))
        Me.BtnRefresh.UseVisualStyleBackColor = False
        '
        'ChkAktuellesJahr
        '
        resources.ApplyResources(Me.ChkAktuellesJahr, "ChkAktuellesJahr")
        Me.ChkAktuellesJahr.BackColor = System.Drawing.Color.Transparent
        Me.ChkAktuellesJahr.Checked = True
        Me.ChkAktuellesJahr.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkAktuellesJahr.ForeColor = System.Drawing.Color.White
        Me.ChkAktuellesJahr.Name = "ChkAktuellesJahr"
        Me.HelpProvider1.SetShowHelp(Me.ChkAktuellesJahr, CType(resources.GetObject("ChkAktuellesJahr.ShowHelp"), Boolean))
        Me.ChkAktuellesJahr.UseVisualStyleBackColor = False
        '
        'TimerUpdate_Darstellung
        '
        Me.TimerUpdate_Darstellung.Interval = 60000
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Journal"
        '
        'Journal_Anzeige
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ControlBox = False
        Me.Controls.Add(Me.ChkAktuellesJahr)
        Me.Controls.Add(Me.BtnRefresh)
        Me.Controls.Add(Me.TabAdresseDokument)
        Me.Controls.Add(Me.BtnDokumentHinzufuegen)
        Me.Controls.Add(Me.BtnDokumentAnsehen)
        Me.Controls.Add(Me.rbSortierungDESC)
        Me.Controls.Add(Me.rbSortierungASC)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnSortierung)
        Me.Controls.Add(Me.btnSuchenLoeschen)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.CboJahre)
        Me.Controls.Add(Me.SuchenTextBox)
        Me.Controls.Add(Me.chkEinzeilig)
        Me.Controls.Add(Me.Combo3)
        Me.Controls.Add(Me.Bezeichnung8)
        Me.Controls.Add(Me.LblSuchbegriff)
        Me.Controls.Add(Me.LblBuchung)
        Me.Controls.Add(Me.prnListView)
        Me.Name = "Journal_Anzeige"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.ctxStyle.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.TabAdresseDokument.ResumeLayout(False)
        Me.PagDokument.ResumeLayout(False)
        Me.PagDokument.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Bezeichnung8 As Label
    Friend WithEvents LblSuchbegriff As Label
    Friend WithEvents LblBuchung As Label
    Friend WithEvents LblSollKonten As Label
    Friend WithEvents LblSollBetraege As Label
    Friend WithEvents LblHabenKonten As Label
    Friend WithEvents LblHabenBetraege As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents lblHabenBetrag4 As Label
    Friend WithEvents lblHabenKonto4 As Label
    Friend WithEvents lblSollBetrag4 As Label
    Friend WithEvents lblSollKonto4 As Label
    Friend WithEvents lblHabenBetrag3 As Label
    Friend WithEvents lblHabenKonto3 As Label
    Friend WithEvents lblSollBetrag3 As Label
    Friend WithEvents lblSollKonto3 As Label
    Friend WithEvents lblHabenBetrag2 As Label
    Friend WithEvents lblHabenKonto2 As Label
    Friend WithEvents lblSollBetrag2 As Label
    Friend WithEvents lblSollKonto2 As Label
    Friend WithEvents lblHabenBetrag1 As Label
    Friend WithEvents lblHabenKonto1 As Label
    Friend WithEvents lblSollBetrag1 As Label
    Friend WithEvents lblSollKonto1 As Label
    Friend WithEvents Combo3 As ComboBox
    Friend WithEvents prnListView As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents ColumnHeader7 As ColumnHeader
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents HelpProvider1 As HelpProvider
    Friend WithEvents chkEinzeilig As CheckBox
    Friend WithEvents TimerUpdate_Darstellung As Timer
    Friend WithEvents SuchenTextBox As TextBox
    Friend WithEvents CboJahre As ComboBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents btnSuchenLoeschen As Button
    Friend WithEvents ToolTip1 As ToolTip
    Private WithEvents btnSortierung As Button
    Private WithEvents ctxStyle As ContextMenuStrip
    Private WithEvents ctxZeile As ToolStripMenuItem
    Private WithEvents ctxBeleg As ToolStripMenuItem
    Private WithEvents ctxDatum As ToolStripMenuItem
    Private WithEvents ctxSollKonto As ToolStripMenuItem
    Friend WithEvents ctxHabenKonto As ToolStripMenuItem
    Friend WithEvents ctxText1 As ToolStripMenuItem
    Friend WithEvents ctxKontrolle As ToolStripMenuItem
    Friend WithEvents lblHabenBetrag8 As Label
    Friend WithEvents lblHabenKonto8 As Label
    Friend WithEvents lblSollBetrag8 As Label
    Friend WithEvents lblSollKonto8 As Label
    Friend WithEvents lblHabenBetrag7 As Label
    Friend WithEvents lblHabenKonto7 As Label
    Friend WithEvents lblSollBetrag7 As Label
    Friend WithEvents lblSollKonto7 As Label
    Friend WithEvents lblHabenBetrag6 As Label
    Friend WithEvents lblHabenKonto6 As Label
    Friend WithEvents lblSollBetrag6 As Label
    Friend WithEvents lblSollKonto6 As Label
    Friend WithEvents lblHabenBetrag5 As Label
    Friend WithEvents lblHabenKonto5 As Label
    Friend WithEvents lblSollBetrag5 As Label
    Friend WithEvents lblSollKonto5 As Label
    Friend WithEvents lblWaehrung1 As Label
    Friend WithEvents rbSortierungASC As RadioButton
    Friend WithEvents rbSortierungDESC As RadioButton
    Friend WithEvents LvJournal As ListView
    Friend WithEvents ColumnHeader9 As ColumnHeader
    Friend WithEvents ColumnHeader10 As ColumnHeader
    Friend WithEvents ColumnHeader11 As ColumnHeader
    Friend WithEvents ColumnHeader12 As ColumnHeader
    Friend WithEvents ColumnHeader13 As ColumnHeader
    Friend WithEvents ColumnHeader14 As ColumnHeader
    Friend WithEvents ColumnHeader15 As ColumnHeader
    Friend WithEvents ColumnHeader16 As ColumnHeader
    Friend WithEvents ColumnHeader17 As ColumnHeader
    Friend WithEvents ColumnHeader18 As ColumnHeader
    Friend WithEvents ColumnHeader20 As ColumnHeader
    Friend WithEvents BtnDokumentAnsehen As Button
    Friend WithEvents BtnDokumentHinzufuegen As Button
    Friend WithEvents TabAdresseDokument As TabControl
    Friend WithEvents PagDokument As TabPage
    Friend WithEvents BtnDokumentSave As Button
    Friend WithEvents BtnLink As Button
    Friend WithEvents TxtBeschreibung As TextBox
    Friend WithEvents TxtLink As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents TxtTitel As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents BtnRefresh As Button
    Friend WithEvents ChkAktuellesJahr As CheckBox
    Friend WithEvents LblPfad As Label
    Friend WithEvents ColumnHeader21 As ColumnHeader
    Friend WithEvents ColumnHeader19 As ColumnHeader
End Class
