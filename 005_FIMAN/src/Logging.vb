Imports System.Windows.Forms
Imports System.Diagnostics

Imports FIMANHelper.Ansicht
Imports FIMANHelper.FIMANAnsicht

Imports System.Deployment.Application
Imports System.Data.OleDb

Imports System.Data.SqlClient

Public Class Logging
    Private ReadOnly tp As New TabPage(My.Resources.SpracheRessource.strLogging)
    Private pForm As Hauptmenue_MDIForm
    Private MBoo_Berechnung_laeuft As Boolean = False

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub
    Public Sub ModulBeenden()
        If MBoo_Berechnung_laeuft = False Then
            Me.Close()
        Else
            HelperModul.Agenten_Speak("Logging", "Es läuft noch eine Berechnung. Bitte auf das Berechnungsende warten.", True, True, AgentenSpeakIcons.Keine)
        End If
    End Sub

    Private Sub Logging_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        ' Runs on every activation, so the four count queries repeat each time the form gets focus
        ' and the offered delete actions stay current.
        Logging_SetMode()
        Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(My.Resources.SpracheRessource.strLogging, Modul.Logging, True, pForm, tp)
    End Sub

    Public Sub Logging_SetMode()
        ' So muss die Ansicht zusammengestellt werden.
        Dim MAnsicht As New FIMANAnsicht
        With MAnsicht
            .Titel = My.Resources.SpracheRessource.strLogging
            .TabStart = True

            .GroupModul = True
            .TextExit = My.Resources.SpracheRessource.strModulBeenden

            .GroupEditieren = False
            .GroupEditierenNeu = False
            .GroupEditierenHinzufuegen = False

            .GroupAktualisieren = True

            .GroupAktionen = True

            ' Ist überhaupt was zum Löschen vorhanden
            ' Prüfe, ob Logs älter als 1 Jahr, 1/2 Jahr, 1/4 Jahr bzw. 1 Monat vorhanden sind, und biete an, diese zu löschen.
            HelperModul.Info_Zeile("Info", "Logs > 1 Jahr prüfen", "", False)
            ' Repaints so the status line set just above shows before the count query blocks the
            ' UI thread.
            Me.Refresh()
            ' Each check counts entries older than a fixed number of days (365, 180, 90, 30), not
            ' calendar months; a delete action is offered only when its count is above zero.
            If FIMANLogging.ReadCount("Datum", Now.AddDays(-365), FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) > 0 Then
                .GroupAktion4 = True
            Else
                .GroupAktion4 = False
            End If
            HelperModul.Info_Zeile("Info", "Logs > 1/2 Jahr prüfen", "", False)
            Me.Refresh()
            If FIMANLogging.ReadCount("Datum", Now.AddDays(-180), FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) > 0 Then
                .GroupAktion3 = True
            Else
                .GroupAktion3 = False
            End If
            HelperModul.Info_Zeile("Info", "Logs > 1/4 Jahr prüfen", "", False)
            Me.Refresh()
            If FIMANLogging.ReadCount("Datum", Now.AddDays(-90), FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) > 0 Then
                .GroupAktion2 = True
            Else
                .GroupAktion2 = False
            End If
            HelperModul.Info_Zeile("Info", "Logs > 1 Monat prüfen", "", False)
            Me.Refresh()
            If FIMANLogging.ReadCount("Datum", Now.AddDays(-30), FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) > 0 Then
                .GroupAktion1 = True
            Else
                .GroupAktion1 = False
            End If
            Me.Refresh()
            .Assistent = True
            .TextAktion4 = "Logs älter 1 Jahr löschen"
            .TextAktion3 = "Logs älter 1/2 Jahr löschen"
            .TextAktion2 = "Logs älter 1/4 Jahr löschen"
            .TextAktion1 = "Logs älter 1 Monat löschen"

            .TextAktualisieren = "aktualisieren"
            .GroupAnsichtDrucken = False
        End With
        Hauptmenue_MDIForm.SetMode(MAnsicht)

    End Sub

    Private Sub Logging_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Position der Form sichern
        INIFile.Schreiben("Fenster", "Logging_Top", Me.Top, 0)
        INIFile.Schreiben("Fenster", "Logging_Left", Me.Left, 0)

        SpaltenBreite_speichern()

        ' Removes this form's tab page from the main menu so no tab outlives the window.
        Hauptmenue_Steuerung_Modul.TabSteuerungRemove(pForm, tp)
    End Sub

    Private Sub Logging_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The field pForm is set here and later passed to the main menu on activation and closing
        ' together with tp.
        pForm = Hauptmenue_Steuerung_Modul.TabSteuerung(pForm, Me, tp)

        HelperModul.OKON()
        ' While this flag is set, ModulBeenden refuses to close the form.
        MBoo_Berechnung_laeuft = True
        Try
            ' Farben Formular
            FarbenFestlegen()

            ' Infowindows aufzeichnen
            HelperModul.Info_Zeile("DEBUG", "--- Das Logging wurde aufgerufen ---", "", False)

            ' Now.Date drops the time, so the picker starts at today's date at midnight.
            dtpDatum.Value = Now.Date
            SpaltenBreite_laden()
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Logging_Load", ex, ex.Message, True, True, False)
        End Try
        ' Reached after both success and the caught error, so a failed load still leaves the form
        ' closable.
        MBoo_Berechnung_laeuft = False
        HelperModul.OKOFF()

    End Sub

    Private Sub SpaltenBreite_laden()
        SpaltenBreite_laden_Tabelle("Logging", LvLogging)
    End Sub
    Sub SpaltenBreite_speichern()
        SpaltenBreite_speichern_Tabelle("Logging", LvLogging)
    End Sub

    Sub FarbenFestlegen()
        Me.DoubleBuffered = True
        Call HintergrundAnpassungForm(Me, FormArt.Standard)
        Call SchriftanpassungenAlle(Me, FormArt.Standard)
        Call Tablet_Textbox_Suchfeld(txtSuchen)
        Call ButtonAnpassung(btnSuchenLoeschen, FormArt.Standard, True)
        Call TitelAnpassung(lblTitelLogging, FormArt.Standard)
        Call ListViewAnpassung(LvLogging, True, FormArt.Standard, False, False, FormName.Keine)
    End Sub
    Sub Offline_Hilfe_anzeigen()
        Call Noch_Nicht("Offline-Hilfe geht noch nicht")
    End Sub

    Sub Suchen()
        Logging_Anzeigen(txtSuchen.Text, dtpDatum.Value, LvLogging)
    End Sub
    Private Sub btnSuchenLoeschen_Click(sender As Object, e As EventArgs) Handles btnSuchenLoeschen.Click
        txtSuchen.Text = ""
    End Sub
    Sub Hilfe_Assistent()

        ' This local pForm hides the field of the same name; the tab form reference is not
        ' changed.
        Dim pForm = New AssistentAllgemein
        Dim tmpModul As String = "Logging"
        pForm.ModulName = "Assistent für '" & tmpModul & "'"
        pForm.ModulVerwendung = "'" & tmpModul & "' verwenden"
        pForm.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'" & tmpModul & "'"
        pForm.Info = "Kein System ist perfekt. Hier werden viele Aktivitäten mitgeschrieben (loggen). Sie können sich hier das Logging für die verschiedenen Tage anschauen."
        pForm.OfflineHilfe = "OFFLINE_HILFE_Logging"
        pForm.Show()
        Call Vordergrund(pForm, HelperModul.VordergrundArt.BringToFront)

    End Sub

    Private Sub TxtSuchen_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSuchen.KeyPress
        BingBlogger(e)
    End Sub

    Private Sub LvLogging_Click(sender As Object, e As EventArgs) Handles LvLogging.Click
        ' A tag of zero or less leaves the detail fields showing the previous entry.
        Dim MID As Integer = Get_Tag(LvLogging)

        If MID > 0 Then
            Dim tmpLogging As New FIMANLogging

            If tmpLogging.ReadNR(MID, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = True Then
                txtModul.Text = tmpLogging.Modul
                txtText.Text = tmpLogging.Text
                ' Shows both date and time, e.g. a short date followed by a long time such as
                ' hours, minutes and seconds.
                txtDatum.Text = tmpLogging.Datum.ToShortDateString & " " & tmpLogging.Datum.ToLongTimeString
                TxtPC.Text = tmpLogging.PC
                TxtVersion.Text = tmpLogging.Version
            Else
                txtModul.Text = ""
                txtText.Text = ""
                txtDatum.Text = ""
                TxtPC.Text = ""
                TxtVersion.Text = ""
            End If
        End If
    End Sub
End Class
