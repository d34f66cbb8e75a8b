Imports System.Math
Imports System.Deployment
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports System.Web
Imports System.Windows.Forms.DataVisualization.Charting


''' <summary>
''' MDI child form for the depot overview. Tab 0 holds the per-holding summary and, on top of it,
''' the drill-down panel; tab 1 holds the reached limits; tab 2 holds the chart.
''' </summary>
Public Class Aktien_Depot_Limits

    ''' <summary>
    ''' One tab page per form instance. It is registered with the main window in Load and removed
    ''' again in FormClosing.
    ''' </summary>
    Dim tp As New TabPage(My.Resources.SpracheRessource.strDepotuebersicht)
    Private PrintListView As New PrintListView
    Private pForm As Hauptmenue_MDIForm

    ''' <summary>
    ''' While this is True, Modul_beenden refuses to close the form. ChartDrucken sets it for the
    ''' time its preview dialog is open.
    ''' </summary>
    Dim MBoo_Berechnung_laeuft As Boolean = False
    ''' <summary>
    ''' Name of the holding shown in the drill-down. It is taken from the tag of LvZusammenfassung,
    ''' and the price management button requires it to be non-blank.
    ''' </summary>
    Dim MStr_Aktienname As String = ""

#Region "Steuerung/Anzeige"


    ''' <summary>
    ''' Runs on every activation, so the main window's mode and title always match this form.
    ''' Exceptions are swallowed here on purpose of the shown code path: nothing is reported.
    ''' </summary>
    Private Sub AktienDepot_Limits_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try
            '06.12.2023: Immer beim Aktivieren das Formular darstellen
            'Siehe auch Bug 313
            Call AktienDepot_Limits_SetMode()

            Call Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(My.Resources.SpracheRessource.strDepotuebersicht, Modul.Depot, True, pForm, tp)
        Catch ex As Exception
        End Try
    End Sub

    Public Sub AktienDepot_Limits_SetMode()

        Dim FIMANAnsicht As New FIMANAnsicht
        FIMANAnsicht.Titel = "Depotübersicht"
        FIMANAnsicht.TabStart = True
        FIMANAnsicht.GroupModul = True
        FIMANAnsicht.Assistent = True
        FIMANAnsicht.GroupAktualisieren = True
        FIMANAnsicht.TextExit = My.Resources.SpracheRessource.strModulBeenden
        FIMANAnsicht.GroupAnsichtDrucken = True
        Call Hauptmenue_MDIForm.SetMode(FIMANAnsicht)

    End Sub

    ''' <summary>
    ''' The keys "Zusammenfassung" and "Limits" must match the ones used in Load, or saved widths
    ''' are never read back.
    ''' </summary>
    Private Sub AktienDepot_Limits_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try

            Call SpaltenBreite_speichern_Tabelle("Zusammenfassung", LvZusammenfassung)
            Call SpaltenBreite_speichern_Tabelle("Limits", LvLimits)

            Call TabSteuerungRemove(pForm, tp)
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "AktienDepot_Limits_FormClosing", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Public Sub FarbenFestlegen()

        Me.DoubleBuffered = True

        Call HintergrundAnpassungForm(Me, FormArt.Standard)
        TabPage1.BackColor = Tablet_Backcolor(FormArt.Standard)
        TabPage2.BackColor = Tablet_Backcolor(FormArt.Standard)
        TabPage3.BackColor = Tablet_Backcolor(FormArt.Standard)
        Call ListViewAnpassung(LvZusammenfassung, True, FormArt.Standard, False, False, FormName.Aktien_Depot_Limits)
        Call ListViewAnpassung(LvLimits, True, FormArt.Standard, False, False, FormName.Aktien_Depot_Limits)
        Call Schriftanpassung(LvZusammenfassung, FormName.Aktien_Depot_Limits)
        Call Schriftanpassung(LvLimits, FormName.Aktien_Depot_Limits)
        Call ChartsAnpassung(chaDepotuebersicht, FormArt.Standard, True)
        Call ListViewAnpassung(LvAktien, True, FormArt.Standard, False, False, FormName.Aktien_Depot_Limits)
        Call Schriftanpassung(LvAktien, FormName.Aktien_Depot_Limits)

        Call ButtonAnpassung(BtnKursverwaltung, FormArt.Standard, True)
        Call ButtonAnpassung(BtnOK, FormArt.Standard, True)
        Call LabelAnpassung(LblFehler, FormArt.Standard)
    End Sub

    Public Sub Aktualisieren()
        Call Aktien_Modul.AktienDepotWerte_auflisten(chaDepotuebersicht, LvZusammenfassung, LvLimits, tcAuflistungen, True, 1)
    End Sub

    Private Sub AktienDepot_Limits_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            ' pForm is the value returned here and is reused in Activated and FormClosing for the
            ' same tab page.
            pForm = TabSteuerung(pForm, Me, tp)

            Call SpaltenBreite_laden_Tabelle("Zusammenfassung", LvZusammenfassung)
            Call SpaltenBreite_laden_Tabelle("Limits", LvLimits)

            '###################################
            Call Info_Zeile("DEBUG", "--- Depotübersicht wurde aufgerufen ---", "", False)
            '###################################

        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "AktienDepot_Limits_Load", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Public Sub Hilfe_Assistent()

        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Depotverwaltung")

        Dim frm As New AssistentAllgemein
        Dim Modulname As String = "Limits"
        frm.ModulName = "Assistent für '" & Modulname & "'"
        frm.ModulVerwendung = "'" & Modulname & "' verwenden"
        frm.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'" & Modulname & "'"
        frm.Info = "In der Depotverwaltung können Limits und Verkaufsziele, sowie Stop/Loss-Ziele angegeben werden. Die erreichen/unterschrittenen Werte werden hier dargestellt."
        frm.OfflineHilfe = "OFFLINE_HILFE_Depotverwaltung"
        frm.Show()
        Call Vordergrund(frm, VordergrundArt.BringToFront)

    End Sub

    Public Sub Modul_beenden()

        If MBoo_Berechnung_laeuft Then
            Call Agenten_Speak("Depotübersicht", "Es läuft noch eine Berechnung. Bitte auf das Berechnungsende warten.", True, True, AgentenSpeakIcons.Standard)
        Else
            Me.Close()
        End If

    End Sub


    Public Sub Offline_Hilfe_anzeigen()
        Call Onlinehilfe_anzeigen("ONLINE_HILFE_Depotverwaltung")
    End Sub

#End Region

#Region "Drucken"

    ''' <summary>
    ''' The indices follow the order the designer adds TabPage1, TabPage2 and TabPage3. On tab 0, a
    ''' visible PanAuflistung means the drill-down is showing, so LvAktien is printed instead of the
    ''' summary.
    ''' </summary>
    Public Sub Drucken()

        If tcAuflistungen.SelectedIndex = 0 Then 'Zusammenfassung
            If PanAuflistung.Visible = False Then
                Call Drucken_Zusammenfassung()
            Else
                Call Drucken_Einzelaufstellung()
            End If
        ElseIf tcAuflistungen.SelectedIndex = 1 Then 'limits
            Call Drucken_Limits()
        ElseIf tcAuflistungen.SelectedIndex = 2 Then 'Chart anzeigen
            Call ChartDrucken()

        End If

    End Sub

    Public Sub Drucken_Limits()


        Einstellungen_Drucker.Ueberschrift = "Depotzusammenstellung"
        Einstellungen_Drucker.Landscape = True
        Einstellungen_Drucker.Farbe = Color.LightBlue
        Einstellungen_Drucker.SizeColumn = PrintListView.SizeColumn.FillHeader
        Einstellungen_Drucker.ShowDialog()

        ' Defaults are set before ShowDialog so the dialog shows them, and the user's choices are
        ' read back from Einstellungen_Drucker afterwards. A new PrintListView is built for each
        ' print and replaces the field.
        PrintListView = New PrintListView(LvLimits)

        PrintListView.AutoSizeColumn = Einstellungen_Drucker.SizeColumn 'FillHeader
        PrintListView.Ueberschrift = Einstellungen_Drucker.Ueberschrift
        PrintListView.Landscape = Einstellungen_Drucker.Landscape
        PrintListView.HeaderColor = Einstellungen_Drucker.Farbe
        PrintListView.GitterlinienZeichnen = Einstellungen_Drucker.GitterlinienZeichnen

        PrintListView.Preview(Einstellungen_Drucker.Drucker)

    End Sub

    Public Sub Drucken_Zusammenfassung()

        Einstellungen_Drucker.Ueberschrift = "Depotzusammenstellung"
        Einstellungen_Drucker.Landscape = True
        Einstellungen_Drucker.Farbe = Color.LightBlue
        Einstellungen_Drucker.SizeColumn = PrintListView.SizeColumn.FillHeader
        Einstellungen_Drucker.ShowDialog()

        PrintListView = New PrintListView(LvZusammenfassung)

        PrintListView.AutoSizeColumn = Einstellungen_Drucker.SizeColumn 'FillHeader
        PrintListView.Ueberschrift = Einstellungen_Drucker.Ueberschrift
        PrintListView.Landscape = Einstellungen_Drucker.Landscape
        PrintListView.HeaderColor = Einstellungen_Drucker.Farbe
        PrintListView.GitterlinienZeichnen = Einstellungen_Drucker.GitterlinienZeichnen

        PrintListView.Preview(Einstellungen_Drucker.Drucker)

    End Sub

    Public Sub Drucken_Einzelaufstellung()

        Einstellungen_Drucker.Ueberschrift = "Einzelaufstellung"
        Einstellungen_Drucker.Landscape = True
        Einstellungen_Drucker.Farbe = Color.LightBlue
        Einstellungen_Drucker.SizeColumn = PrintListView.SizeColumn.FillHeader
        Einstellungen_Drucker.ShowDialog()

        PrintListView = New PrintListView(LvAktien)

        PrintListView.AutoSizeColumn = Einstellungen_Drucker.SizeColumn 'FillHeader
        PrintListView.Ueberschrift = Einstellungen_Drucker.Ueberschrift
        PrintListView.Landscape = Einstellungen_Drucker.Landscape
        PrintListView.HeaderColor = Einstellungen_Drucker.Farbe
        PrintListView.GitterlinienZeichnen = Einstellungen_Drucker.GitterlinienZeichnen

        PrintListView.Preview(Einstellungen_Drucker.Drucker)

    End Sub

#End Region

#Region "Auflisten..."


    ''' <summary>
    ''' Only loads the saved column widths for LvAktien, under the key "Depotverwaltung". On failure
    ''' it also clears the running flag.
    ''' </summary>
    Private Sub CreateListview()

        Try

            Call SpaltenBreite_laden_Tabelle("Depotverwaltung", LvAktien)

        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Aktien_Depot_Limits_CreateListview", ex, ex.Message, True, True, False)
            MBoo_Berechnung_laeuft = False
        End Try

    End Sub


    Public Sub ChartDrucken()

        ' Blocks Modul_beenden until the preview dialog below has been closed.
        MBoo_Berechnung_laeuft = True

        Einstellungen_Drucker.Ueberschrift = ""
        Einstellungen_Drucker.Landscape = True
        Einstellungen_Drucker.SizeColumn = PrintListView.SizeColumn.Graph
        Einstellungen_Drucker.ShowDialog()

        Dim Printdocument As New Printing.PrintDocument
        Dim PPD As New PrintPreviewDialog
        Printdocument.DefaultPageSettings.Landscape = Einstellungen_Drucker.Landscape
        'Drucken des Dokument und UeberschriftenText



        AddHandler Printdocument.PrintPage, New Drawing.Printing.PrintPageEventHandler(AddressOf Graph_PrintPage)
        PPD.Document = Printdocument
        UserControls.PrintListView.Vorschau_einrichten(PPD, Printdocument)
        PPD.ShowDialog()
        PPD.Dispose()
        Printdocument.Dispose()

        MBoo_Berechnung_laeuft = False
    End Sub

    Private Sub Graph_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        chaDepotuebersicht.Printing.PrintPaint(e.Graphics, e.MarginBounds)
        e.HasMorePages = False
    End Sub

#End Region

    ''' <summary>
    ''' FarbenFestlegen must run after InitializeComponent, because it styles controls that are
    ''' created there.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Call FarbenFestlegen()
    End Sub

#Region "Depotübersicht Limit Tab"

#Region "Auflisten"

    ''' <summary>
    ''' Fills the drill-down list with every depot position whose company equals the holding named
    ''' in the summary's tag, then adds the sum rows. Depot number and share type come from the
    ''' selected indices of the combo boxes on Aktien_Depot.
    ''' </summary>
    Public Sub Zusammenfassung_auflisten()
        PanAuflistung.Visible = True
        PanAuflistung.BringToFront()
        LvAktien.Items.Clear()
        Dim DepotNummer As Integer = Aktien_Depot.cboDepotNummer.SelectedIndex
        Dim Aktienart As Integer = Aktien_Depot.cboAktienart.SelectedIndex

        Dim AKNr As Integer
        Dim AKArt As Integer

        AKNr = DepotNummer
        AKArt = Aktienart

        Dim DepotListe As New List(Of FIMANAktienDepot)
        Dim Waehrungen As List(Of String) = FIMANAktienName.Waehrungen_ermitteln(GSQLServer, GMandant)

        Dim dkurs_PositionSumme As Double

        Dim dFremdZugangsspesen As Double
        Dim dInWaehrungSumme As Double
        Dim dKaufschulden As Double
        Dim dArbeitswert As Double
        Dim dOnlinekurswert As Double
        Dim dVerkaufsoll As Double
        Dim Kurswert() As Double
        Dim KaufSumme() As Double
        Dim VerkaufSumme() As Double
        Dim GewinnSumme() As Double
        Dim VerlustSumme() As Double
        Dim FirmenName1 As String = ""
        Dim Boo_anderer_Name As Boolean = False
        Dim Boo_Gesamtuebersicht As Boolean = False
        Dim Boo_Auflisten As Boolean

        ' ReDim takes an upper bound, so each array has Waehrungen.Count + 2 slots. For example, 3
        ' currencies give indices 0 to 4.
        ReDim Kurswert(Waehrungen.Count + 1)
        ReDim KaufSumme(Waehrungen.Count + 1)
        ReDim VerkaufSumme(Waehrungen.Count + 1)
        ReDim GewinnSumme(Waehrungen.Count + 1)
        ReDim VerlustSumme(Waehrungen.Count + 1)

        'Sortierung
        Dim Sortierung As String = Konstanten.DepotSortierung_Standard

        'Liste einlesen
        Dim boo_nurDepot As Boolean = False

        Call CreateListview()

        DepotListe = FIMANAktienDepot.ReadListe(DepotNummer, boo_nurDepot, GSQLServer, FIMAN.Help.Waehrung_Nr, GMandant, Sortierung)

        Dim i As Integer = 0 'Zählvariable für die Feldnummer

        ' An empty tag means no holding was chosen. In that case nothing is listed and a message
        ' is shown instead.
        MStr_Aktienname = Helper.Get_TagString(LvZusammenfassung)

        Call OKON()

        If MStr_Aktienname <> "" Then

            If DepotListe.Count > 0 Then

                ' Nothing in this method sets it back to False. The Else branch below can only be
                ' reached if Depot_auflisten_Position changes it.
                Boo_Auflisten = True

                For Each objDepotposition As FIMANAktienDepot In DepotListe

                    If objDepotposition.Aktienfirma = MStr_Aktienname Then
                        If Boo_Auflisten Then
                            ' Restored for each matching position, because the Else branch
                            ' overwrites DepotNummer and Aktienart.
                            DepotNummer = AKNr
                            Aktienart = AKArt
                        Else
                            DepotNummer = objDepotposition.DEPOT_NUMMER
                            Aktienart = 0
                        End If
                        Call Depot_auflisten_Position(Boo_Auflisten, _
                                     Boo_anderer_Name, _
                                     dkurs_PositionSumme, _
                                     i, _
                                     dFremdZugangsspesen, _
                                     dInWaehrungSumme, _
                                     dKaufschulden, _
                                     dArbeitswert, _
                                     Boo_Gesamtuebersicht, _
                                     DepotNummer, _
                                     Aktienart, _
                                     Kurswert, _
                                     KaufSumme, _
                                     VerkaufSumme, _
                                     GewinnSumme, _
                                     VerlustSumme, _
                                     objDepotposition, _
                                     Waehrungen, _
                                     LvAktien, Me)
                    End If

                Next

                ' Sum rows are only added while Boo_Auflisten is still True after the loop.
                If Boo_Auflisten Then
                    Call Depot_auflisten_Summen(GSQLServer, _
                                 Kurswert, _
                                 KaufSumme, _
                                 VerkaufSumme, _
                                 GewinnSumme, _
                                 VerlustSumme, _
                                 Waehrungen, _
                                 LvAktien)
                End If

            End If

            Call OKOFF()

        Else
            Call Agenten_Speak("Depot laden", "Depot konnte nicht geladen werden.", True, True, AgentenSpeakIcons.Standard)
        End If

    End Sub

#End Region

#Region "Buttons"


    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles BtnOK.Click

        ' Hiding the panel also makes Drucken print the summary again instead of the single
        ' positions.
        PanAuflistung.Visible = False

    End Sub

    Private Sub BtnKursverwaltung_Click(sender As Object, e As EventArgs) Handles BtnKursverwaltung.Click

        If Trim(MStr_Aktienname) <> "" Then

            '###################################
            Call Info_Zeile("DEBUG", "--- Aktien_Depot_Limits:AKTIEN_Datenbank_oeffnen/BtnKursverwaltung_Click ---", "", False)
            '###################################

            GSQLServer = AKTIEN_Datenbank_oeffnen(False, True, ENU_FORMMODULE.AktienKurse_verwalten4, False)

            ' The search text must be set before Aktie_suchen, so the search finds this holding.
            Aktien_Kurseverwaltung.TxtSuchen.Text = MStr_Aktienname
            Call Chat_Eingabe("kursverwaltung")
            Aktien_Kurseverwaltung.Aktie_suchen()
            Aktien_Kurseverwaltung.auflisten(GSQLServer)
        Else

            Call Agenten_Speak("Kursanzeige", "Es wurde noch kein Wert eingegeben", True, True, AgentenSpeakIcons.Standard)
        End If

    End Sub

#End Region


    ''' <summary>
    ''' A double click opens the drill-down for the holding held in the summary's tag.
    ''' </summary>
    Private Sub LvZusammenfassung_DoubleClick(sender As Object, e As EventArgs) Handles LvZusammenfassung.DoubleClick
        Call Zusammenfassung_auflisten()
    End Sub

    Private Sub LvZusammenfassung_ColumnClick(sender As Object, e As System.Windows.Forms.ColumnClickEventArgs) Handles LvZusammenfassung.ColumnClick
        ' One entry per column of LvZusammenfassung, in column order: the name column sorts as
        ' text and the six value columns sort as numbers. Adding a column without adding an entry
        ' here makes Item throw for that column index.
        Dim MSort As New ArrayList(New String() {"Text", "Zahl", "Zahl", "Zahl", "Zahl", "Zahl", "Zahl"})
        Call ListviewSorter(LvZusammenfassung, sender, e, MSort.Item(e.Column).ToString)
    End Sub


#End Region


End Class
