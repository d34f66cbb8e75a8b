Option Strict On
Option Explicit On
Imports System.Windows.Forms.DataVisualization.Charting

Public Class Grafik_Bilanzverhältnisse
    Private pForm As Hauptmenue_MDIForm
    ''' <summary>
    ''' One page per form instance; the same object goes to Activated, Load and FormClosing so the
    ''' main window can find and remove it.
    ''' </summary>
    Dim tp As TabPage = New TabPage(My.Resources.SpracheRessource.strBilanzVerhaeltnisse)

    Private Sub Grafik_Bilanzverhältnisse_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Dim FIMANAnzeigen As New FIMANAnsicht
        FIMANAnzeigen.Titel = "Bilanz-Verhältnisse"
        FIMANAnzeigen.TabStart = True
        FIMANAnzeigen.GroupModul = True
        FIMANAnzeigen.Assistent = True
        FIMANAnzeigen.TextExit = My.Resources.SpracheRessource.strModulBeenden
        Hauptmenue_MDIForm.SetMode(FIMANAnzeigen)
        Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(My.Resources.SpracheRessource.strBilanzVerhaeltnisse, Modul.BILANZ_VERHÄLTNISSE, True, pForm, tp)
    End Sub

    'WICHTIG: FIMAN Tab entfernen!
    Private Sub Grafik_Bilanzverhältnisse_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Hauptmenue_Steuerung_Modul.TabSteuerungRemove(pForm, tp)
    End Sub

    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Call FarbenFestlegen()
    End Sub

    ''' <summary>
    ''' Called after InitializeComponent, so these colours replace the DimGray set on TabPage1 by
    ''' the designer.
    ''' </summary>
    Public Sub FarbenFestlegen()
        DoubleBuffered = True
        Call FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Standard)
        TabPage1.BackColor = FIMANFarben.Tablet_Backcolor(FormArt.Standard)
        TabPage2.BackColor = FIMANFarben.Tablet_Backcolor(FormArt.Standard)
        TabPage3.BackColor = FIMANFarben.Tablet_Backcolor(FormArt.Standard)
        TabPage4.BackColor = FIMANFarben.Tablet_Backcolor(FormArt.Standard)
        TabPage5.BackColor = FIMANFarben.Tablet_Backcolor(FormArt.Standard)
        TabPage6.BackColor = FIMANFarben.Tablet_Backcolor(FormArt.Standard)
    End Sub

    Private Sub Grafik_Bilanzverhältnisse_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Load runs before the first Activated event, so pForm is set before Activated passes it
        ' on.
        pForm = Hauptmenue_Steuerung_Modul.TabSteuerung(pForm, Me, tp)
        Call HelperModul.Info_Zeile("DEBUG", "--- Bilanz-Verhältnisse wurde aufgerufen ---", "", False)
        Call Bilanz_ermitteln()
        Call Grafik_Anzeige_Bilanz()
    End Sub

    ''' <summary>
    ''' Fills what the charts read from the balances of the booking year (SBK_Modul): T_Bilanz(1..n,
    ''' 0/1/2) with the asset, liability and profit-and-loss accounts and their counts, the asset
    ''' total (soll balance), the liability total (haben balance), expenses (soll) and income (haben).
    ''' </summary>
    Private Sub Bilanz_ermitteln()
        GDou_Bilanz_Aktiv = 0 : GDou_Bilanz_Passiv = 0 : GDou_Bilanz_Aufwand = 0 : GDou_Bilanz_Ertrag = 0
        SBK_Modul.SBK_Load(GStr_Datenpfad_Buchungsjahr)
        GInt_Sbk_AK_Anz = SBK_Modul.SBK_ermitteln(0)
        GInt_Sbk_PA_Anz = SBK_Modul.SBK_ermitteln(1)
        GInt_Guv_Anz = SBK_Modul.SBK_ermitteln(2)
        For LInt_Seite As Integer = 0 To 2
            For i As Integer = 1 To {GInt_Sbk_AK_Anz, GInt_Sbk_PA_Anz, GInt_Guv_Anz}(LInt_Seite)
                T_Bilanz(i, LInt_Seite) = T_SBK_BILANZ(i, LInt_Seite)
                If LInt_Seite = 0 Then GDou_Bilanz_Aktiv += T_Bilanz(i, 0).summe
                If LInt_Seite = 1 Then GDou_Bilanz_Passiv -= T_Bilanz(i, 1).summe
                If LInt_Seite = 2 Then GDou_Bilanz_Aufwand += T_Bilanz(i, 2).soll : GDou_Bilanz_Ertrag += T_Bilanz(i, 2).haben
            Next
        Next
    End Sub

    Public Sub Hilfe_Assistent()
        ' The help keyword is bound to the form each time the assistant is opened.
        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Bilanzverhaeltnisse")
        Dim Assi As New AssistentAllgemein
        Dim ModulName As String = "Bilanzverhältnisse"
        Assi.ModulName = "Assistent für '" & ModulName & "'"
        Assi.ModulVerwendung = "'" & ModulName & "' verwenden"
        Assi.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'" & ModulName & "'"
        Assi.Info = "Eine grafische Darstellung für die Bilanzspalten, Aktiv, Passiv, GuV."
        Assi.OfflineHilfe = "OFFLINE_HILFE_Bilanzverhältnisse"
        Assi.Show()
        Call HelperModul.Vordergrund(Assi, HelperModul.VordergrundArt.BringToFront)
    End Sub

    Public Sub Modul_beenden()
        Me.Close()
    End Sub


    Public Sub Chart_Drucken()
        With Einstellungen_Drucker
            .Ueberschrift = ""
            .Landscape = True
            .SizeColumn = PrintListView.SizeColumn.Mittel
            If .ShowDialog() = DialogResult.Cancel Then Exit Sub
        End With
        Dim PrintDokument As New Printing.PrintDocument
        Dim PrintPreview As New PrintPreviewDialog
        ' The settings dialog is modal, so Landscape already holds the user's choice when it is
        ' copied here.
        PrintDokument.DefaultPageSettings.Landscape = Einstellungen_Drucker.Landscape
        ' The page shows the chart of the selected tab.
        AddHandler PrintDokument.PrintPage, Sub(s, e) TabControl1.SelectedTab.Controls.OfType(Of Chart)().First().Printing.PrintPaint(e.Graphics, e.MarginBounds)
        PrintPreview.Document = PrintDokument
        PrintListView.Vorschau_einrichten(PrintPreview, PrintDokument)
        PrintPreview.ShowDialog()

    End Sub

    ''' <summary>
    ''' Every click rebuilds the selected tab's chart from the current global values; Load only
    ''' builds the first tab.
    ''' </summary>
    Private Sub TabControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.Click
        Select Case TabControl1.SelectedIndex
            Case 0
                Call Grafik_Anzeige_Bilanz()
            Case 1
                Call Grafik_Anzeige_GuV()
            Case 2
                Call Grafik_Anzeige_Aktiv()
            Case 3
                Call Grafik_Anzeige_Passiv()
            Case 4
                Call Grafik_Anzeige_Ertraege()
            Case 5
                Call Grafik_Anzeige_Aufwendungen()
        End Select
    End Sub

    Private Sub Grafik_Anzeige_Bilanz()
        Try
            ChBilanz.Visible = True
            ' Clearing first keeps repeated tab clicks from stacking duplicate points and keeps
            ' Points(0) and Points(1) pointing at the two values added below.
            ChBilanz.Series("Bilanz").Points.Clear()
            ChBilanz.Legends(0).Title = "Bilanz"
            ChBilanz.Series("Bilanz").ChartType = SeriesChartType.Pie
            ChBilanz.Series("Bilanz").Points.AddXY("Aktiv", GDou_Bilanz_Aktiv)
            ChBilanz.Series("Bilanz").Points.AddXY("Passiv", GDou_Bilanz_Passiv)
            ChBilanz.Series("Bilanz").Points(0).Label = "AKTIVA"
            ChBilanz.Series("Bilanz").Points(0).ToolTip = "AKTIVA"
            ChBilanz.Series("Bilanz").Points(1).Label = "PASSIVA"
            ChBilanz.Series("Bilanz").Points(1).ToolTip = "PASSIVA"
        Catch ex As Exception
            ' On an exception the chart keeps whatever points were added before the failure.
            Call Fehler.Anzeige("ERROR", "Grafik_Bilanzverhältnisse:Grafik_Anzeige_Bilanz", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub Grafik_Anzeige_GuV()
        Try
            ChGuV.Visible = True
            ChGuV.Series("Bilanz").Points.Clear()
            ChGuV.Legends(0).Title = "GuV"
            ChGuV.Series("Bilanz").ChartType = SeriesChartType.Pie
            ' The X texts are not what is displayed, because Label and ToolTip below override
            ' them: point 0 is expense, point 1 is income.
            ChGuV.Series("Bilanz").Points.AddXY("Aktiv", GDou_Bilanz_Aufwand)
            ChGuV.Series("Bilanz").Points.AddXY("Passiv", GDou_Bilanz_Ertrag)
            ChGuV.Series("Bilanz").Points(0).Label = "Aufwand"
            ChGuV.Series("Bilanz").Points(0).ToolTip = "Aufwand"
            ChGuV.Series("Bilanz").Points(1).Label = "Ertrag"
            ChGuV.Series("Bilanz").Points(1).ToolTip = "Ertrag"
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Grafik_Bilanzverhältnisse:Grafik_Anzeige_GuV", ex, ex.Message, True, True, False)
        End Try
    End Sub

    'Aktiv-Konten anzeigen
    Private Sub Grafik_Anzeige_Aktiv()
        ' With one account or none, only a message is shown and the chart keeps whatever points it
        ' had before.
        If GInt_Sbk_AK_Anz > 1 Then
            Try
                ChAktiv.Visible = True
                ChAktiv.Series("Bilanz").Points.Clear()
                ChAktiv.Legends(0).Title = "Aktiv-Konten"
                ChAktiv.Series("Bilanz").ChartType = SeriesChartType.Pie
                Dim i, z As Integer
                ' z counts only the points actually added, apart from i, because zero-balance
                ' accounts are skipped; Points(z) is always the point just added, so indexing by i
                ' would mislabel the slices once one account is skipped.
                For i = 1 To GInt_Sbk_AK_Anz
                    ' Column 0 holds the asset accounts, in rows 1 to GInt_Sbk_AK_Anz; the slice
                    ' size is soll minus haben, and accounts at 0 get no slice or label.
                    If T_Bilanz(i, 0).soll - T_Bilanz(i, 0).haben <> 0 Then
                        ChAktiv.Series("Bilanz").Points.AddXY(T_Bilanz(i, 0).Nummer & Space(1) & T_Bilanz(i, 0).KURZZ, (T_Bilanz(i, 0).soll - T_Bilanz(i, 0).haben))
                        ChAktiv.Series("Bilanz").Points(z).Label = T_Bilanz(i, 0).Nummer & Space(1) & T_Bilanz(i, 0).KURZZ
                        ChAktiv.Series("Bilanz").Points(z).ToolTip = T_Bilanz(i, 0).Nummer & Space(1) & T_Bilanz(i, 0).KURZZ
                        z = z + 1
                    End If
                Next i
            Catch ex As Exception
                Call Fehler.Anzeige("ERROR", "Grafik_Bilanzverhältnisse:Grafik_Anzeige_Aktiv", ex, ex.Message, True, True, False)
            End Try
        Else
            MsgBox("Kann hier keine Grafik bilden !", MsgBoxStyle.Critical, "Fehler")
        End If
    End Sub

    'Passiv-Konten anzeigen
    Private Sub Grafik_Anzeige_Passiv()
        If GInt_Sbk_PA_Anz > 1 Then
            Try
                ChPassiv.Visible = True
                ChPassiv.Series("Bilanz").Points.Clear()
                ChPassiv.Legends(0).Title = "Passiv-Konten"
                ChPassiv.Series("Bilanz").ChartType = SeriesChartType.Pie
                Dim i, z As Integer
                For i = 1 To GInt_Sbk_PA_Anz
                    ' Column 1 holds the liability accounts; the same balance and skip rule as the
                    ' asset chart applies.
                    If T_Bilanz(i, 1).soll - T_Bilanz(i, 1).haben <> 0 Then
                        ChPassiv.Series("Bilanz").Points.AddXY(T_Bilanz(i, 1).Nummer & Space(1) & T_Bilanz(i, 1).KURZZ, (T_Bilanz(i, 1).soll - T_Bilanz(i, 1).haben))
                        ChPassiv.Series("Bilanz").Points(z).Label = T_Bilanz(i, 1).Nummer & Space(1) & T_Bilanz(i, 1).KURZZ
                        ChPassiv.Series("Bilanz").Points(z).ToolTip = T_Bilanz(i, 1).Nummer & Space(1) & T_Bilanz(i, 1).KURZZ
                        z = z + 1
                    End If
                Next i
            Catch ex As Exception
                Call Fehler.Anzeige("ERROR", "Grafik_Bilanzverhältnisse:Grafik_Anzeige_Passiv", ex, ex.Message, True, True, False)
            End Try
        Else
            MsgBox("Kann hier keine Grafik bilden !", MsgBoxStyle.Critical, "Fehler")
        End If
    End Sub

    'GuV Erträge anzeigen
    Private Sub Grafik_Anzeige_Ertraege()
        If GInt_Guv_Anz > 1 Then
            Try
                ChErtraege.Visible = True
                ChErtraege.Series("Bilanz").Points.Clear()
                ChErtraege.Legends(0).Title = "Erträge"
                ChErtraege.Series("Bilanz").ChartType = SeriesChartType.Pie
                Dim i, z As Integer
                For i = 1 To GInt_Guv_Anz
                    ' Income and expenses both read column 2 of the same rows: this chart takes
                    ' haben, the expense chart takes soll.
                    If T_Bilanz(i, 2).haben <> 0 Then
                        ChErtraege.Series("Bilanz").Points.AddXY(T_Bilanz(i, 2).Nummer & Space(1) & T_Bilanz(i, 2).KURZZ, (T_Bilanz(i, 2).haben))
                        ChErtraege.Series("Bilanz").Points(z).Label = T_Bilanz(i, 2).Nummer & Space(1) & T_Bilanz(i, 2).KURZZ
                        ChErtraege.Series("Bilanz").Points(z).ToolTip = T_Bilanz(i, 2).Nummer & Space(1) & T_Bilanz(i, 2).KURZZ
                        z = z + 1
                    End If
                Next i
            Catch ex As Exception
                Call Fehler.Anzeige("ERROR", "Grafik_Bilanzverhältnisse:Grafik_Anzeige_Ertraege", ex, ex.Message, True, True, False)
            End Try
        Else
            MsgBox("Kann hier keine Grafik bilden !", MsgBoxStyle.Critical, "Fehler")
        End If
    End Sub

    'GuV Aufwendungen anzeigen
    Private Sub Grafik_Anzeige_Aufwendungen()
        If GInt_Guv_Anz > 1 Then
            Try
                ChAufwendungen.Visible = True
                ChAufwendungen.Series("Bilanz").Points.Clear()
                ChAufwendungen.Legends(0).Title = "Aufwendungen"
                ChAufwendungen.Series("Bilanz").ChartType = SeriesChartType.Pie
                Dim i, z As Integer
                For i = 1 To GInt_Guv_Anz
                    If T_Bilanz(i, 2).soll <> 0 Then
                        ' The soll amount is plotted with its sign flipped, and the label uses the
                        ' trimmed account number passed through LeftS with a length of 10.
                        ChAufwendungen.Series("Bilanz").Points.AddXY(HelperModul.LeftS(Trim(T_Bilanz(i, 2).Nummer), 10) & Space(1) & T_Bilanz(i, 2).KURZZ, (-T_Bilanz(i, 2).soll))
                        ChAufwendungen.Series("Bilanz").Points(z).Label = HelperModul.LeftS(Trim(T_Bilanz(i, 2).Nummer), 10) & Space(1) & T_Bilanz(i, 2).KURZZ
                        ChAufwendungen.Series("Bilanz").Points(z).ToolTip = HelperModul.LeftS(Trim(T_Bilanz(i, 2).Nummer), 10) & Space(1) & T_Bilanz(i, 2).KURZZ
                        z = z + 1
                    End If
                Next i
            Catch ex As Exception
                Call Fehler.Anzeige("ERROR", "Grafik_Bilanzverhältnisse:Grafik_Anzeige_Aufwendungen", ex, ex.Message, True, True, False)
            End Try
        Else
            MsgBox("Kann hier keine Grafik bilden !", MsgBoxStyle.Critical, "Fehler")
        End If
    End Sub

    Public Sub Offline_Hilfe_anzeigen()
        Call HelperModul.Onlinehilfe_anzeigen("ONLINE_HILFE_Bilanzverhaeltnisse")
    End Sub

    Private Sub MSChart10_Load(sender As Object, e As EventArgs)

    End Sub
End Class
