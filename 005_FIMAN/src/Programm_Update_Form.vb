' Lets the user check for a newer program build and install it. Clicking the check button reads
' the published program info into the ProgrammInfos field and compares its version with the build
' literal of this form. Only a newer version shows the install button. That button downloads the
' setup file into the boot folder of GMandant, launches it and ends the program. Styling is
' applied once from the constructor, and the window position is restored on load and saved on
' closing under the key ProgrammUpdate, so both calls must keep using that same key.
Imports System.Deployment.Application
Imports System.Text

Public Class Programm_Update_Form
    Private appDeployment As ApplicationDeployment
    Private Sub Programm_Update_Form_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Fenster_Koordinaten_speichern("ProgrammUpdate", Me)
    End Sub
    ''' <summary>
    ''' Applies the shared tablet styling helpers to the designer-created controls, mixed with
    ''' single colour overrides for labels the helpers do not receive here.
    ''' </summary>
    Public Sub FarbenFestlegen()
        DoubleBuffered = True
        Opacity = Opacity_auslesen()
        HintergrundAnpassungForm(Me, FormArt.Tablet)
        SchriftanpassungenAlle(Me, FormArt.Tablet)
        Label6.ForeColor = Color.Blue
        BitteWarten_Label.ForeColor = Color.Blue
        TitelAnpassung(lblTitel, FormArt.Tablet)
        Panel1.BackColor = Tablet_Backcolor(FormArt.Tablet)
        LabelAnpassung(Label1, FormArt.Tablet)

        LabelAnpassung(Label4, FormArt.Tablet)
        LabelAnpassung(Label5, FormArt.Tablet)
        Label6.BackColor = Color.FromArgb(192, 255, 192)
        TextBoxAnpassung(asyncCheckStatusLabel, FormArt.Tablet)
        ButtonAnpassung(btnUpdatePruefen, FormArt.Tablet, True)
        ButtonAnpassung(btnUpdateDurchfuehren, FormArt.Tablet, True)
        ButtonAnpassung(BtnProxy, FormArt.Tablet, True)
        LabelAnpassung(Label1, FormArt.Tablet)
        LabelAnpassung(Label3, FormArt.Tablet)
        ' Placed after LabelAnpassung for Label3 so that any colour the helper assigns is
        ' overridden by this blue.
        Label3.ForeColor = Color.Blue

        LabelAnpassung(Label4, FormArt.Tablet)
        LabelAnpassung(versionLabel, FormArt.Tablet)
    End Sub
    Private Sub Internet_Updates_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Info_Zeile("INFO", "Das Programm kann über das Internet aktualisiert werden", "", False)

        Try
            ' Only the coordinate restore is guarded; a failure is reported through Fehler.Anzeige
            ' and loading continues with the remaining steps.
            Fenster_Koordinaten_laden("ProgrammUpdate", Me, Me.Width, Me.Height)

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "KOORD_ProgrammUpdate", ex, ex.Message, True, True, False)
        End Try
        ' This text and the comparison literal in the check handler describe the same build and
        ' must be changed together.
        Label5.Text = "24.04.22.2061 vom 22.04.2024"

    End Sub
    Private Sub OKON_Update()
        BitteWarten_Label.Visible = True

    End Sub
    Private Sub OKOFF_Update()
        BitteWarten_Label.Visible = False
    End Sub
    ''' <summary>
    ''' Deletes any old copy of the setup file first so the download writes a fresh file, fetches it
    ''' from ProgrammInfos.URL, then starts it. Whether the setup exits within 10000 ms only changes
    ''' the status text, because both paths hide the form and call Programm_Ende(1). An exception
    ''' anywhere in the try block is shown via Fehler.Anzeige, and the wait label is hidden again
    ''' before returning.
    ''' </summary>
    Private Sub Upgrade_durchfuehren()
        OKON_Update()
        ' ProgrammInfos starts as a new instance, so this branch is skipped only when the version
        ' read stored Nothing.
        If Not IsNothing(ProgrammInfos) Then
            Try
                If My.Computer.FileSystem.FileExists(QualifyPath(GMandant.Boot_EigeneDateien) & ProgrammInfos.EXE) Then
                    Info_Zeile("INFO", "Alte Datei wird gelöscht. Bitte warten ...", "", False)
                    My.Computer.FileSystem.DeleteFile(QualifyPath(GMandant.Boot_EigeneDateien) & ProgrammInfos.EXE)

                End If
                Info_Zeile("INFO", "Die Aktualisierung wird durchgeführt. Bitte warten ...", "", False)
                My.Computer.Network.DownloadFile(ProgrammInfos.URL, QualifyPath(GMandant.Boot_EigeneDateien) & ProgrammInfos.EXE)
                Agenten_Speak("Aktualisierung ausführen", "Die Aktualisierung wird ausgeführt.", True, True, AgentenSpeakIcons.info)

                Info_Zeile("INFO", "Die Aktualisierung wird ausgeführt. Bitte warten ...", "", False)
                Dim prozess = Process.Start(QualifyPath(GMandant.Boot_EigeneDateien) & ProgrammInfos.EXE)
                ' WaitForExit returns False when the setup process is still running after 10
                ' seconds.
                If Not prozess.WaitForExit(10000) Then
                    asyncCheckStatusLabel.Text = "Die SetupRoutine " & QualifyPath(GMandant.Boot_EigeneDateien) & ProgrammInfos.EXE & " wird ausgeführt."
                    Info_Zeile("INFO", "Die SetupRoutine " & QualifyPath(GMandant.Boot_EigeneDateien) & ProgrammInfos.EXE & " wird ausgeführt.", "", False)
                    Me.Hide()
                    Programm_Ende(1)
                Else
                    asyncCheckStatusLabel.Text = "Sie müssen nun " & GMandant.ProgrammVollbezeichnung & " beenden"
                    Info_Zeile("", "", "", False)
                    Me.Hide()
                    Programm_Ende(1)

                End If

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Upgrade_durchfuehren", ex, ex.Message, True, True, False)
            End Try
        Else
            Agenten_Speak("Fehler beim Update", "Die Aktualisierung konnte nicht durchgeführt werden. Es wurden keine Werte ausgelesen.", True, True, AgentenSpeakIcons.fehler)
            Info_Zeile("ERROR", "Die Aktualisierung konnte nicht durchgeführt werden. Es wurden keine Werte ausgelesen.", "", False)
        End If
        OKOFF_Update()
    End Sub

    Public Sub QueryRestart()
        asyncCheckStatusLabel.Text = "Das Programm muß neu gestartet werden, damit alle Aktualisierunge durchgeführt werden. Bitte starten Sie das Programm neu."
        asyncCheckStatusLabel.Text = "Das Programm muß neu gestartet werden, damit alle Aktualisierunge durchgeführt werden. Bitte starten Sie das Programm neu."
        asyncCheckStatusLabel.BackColor = Color.Blue
        asyncCheckStatusLabel.ForeColor = Color.Yellow
    End Sub

    ''' <summary>
    ''' Created when the form is constructed and replaced on each click of the check button; the
    ''' install and changelog handlers use whatever was stored last.
    ''' </summary>
    Private ProgrammInfos As New FIMANProgramm
    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Must follow InitializeComponent, because the styling sets properties on controls created
        ' there.
        FarbenFestlegen()


        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    ''' <summary>
    ''' Formats progress as percentage plus byte count, so 40 and 2048 give 40% [2048 bytes] in both
    ''' the info line and the status box.
    ''' </summary>
    Private Sub appDeployment_CheckForUpdateProgressChanged(ByVal sender As Object, ByVal e As System.Deployment.Application.DeploymentProgressChangedEventArgs)
        Info_Zeile("INFO", e.ProgressPercentage.ToString() & "% [" & e.BytesCompleted.ToString() & " bytes]", "", False)
        asyncCheckStatusLabel.Text = e.ProgressPercentage.ToString() & "% [" & e.BytesCompleted.ToString() & " bytes]"
    End Sub
    ''' <summary>
    ''' Hiding the install button means no install can be started while no newer build is known.
    ''' </summary>
    Public Sub FeedbackNoUpdateAvailable()

        asyncCheckStatusLabel.Text = "Dieses Programm ist aktuell. Es steht kein neueres Update zur Verfügung."
        btnUpdateDurchfuehren.Visible = False
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Internet_aufrufen(GHomepage.Domain)
    End Sub
    Public Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_ProgrammUpdate.htm")

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnUpdatePruefen.Click
        ProgrammInfos = ProgrammVersion_auslesen()
        ' Newer-build test against the same literal shown in Label5; any version that does not
        ' compare greater hides the install button instead.
        If ProgrammInfos.Version > "24.04.22.2061" Then
            Dim updateString As New StringBuilder
            updateString.AppendLine(ProgrammInfos.Title)
            updateString.AppendLine("Details:")
            updateString.AppendLine("   Verfügbare Version: " & ProgrammInfos.Version)
            updateString.AppendLine("   URL: " & ProgrammInfos.URL)
            asyncCheckStatusLabel.Text = updateString.ToString()
            asyncCheckStatusLabel.ScrollBars = ScrollBars.Vertical
            lnkChangeLog.Visible = True
            versionLabel.Text = "Verfügbare Version: " & ProgrammInfos.Version

            btnUpdateDurchfuehren.Visible = True
        Else
            versionLabel.Text = "Sie arbeiten mit der aktuellsten Version."
            btnUpdateDurchfuehren.Visible = False
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles btnUpdateDurchfuehren.Click
        Upgrade_durchfuehren()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles BtnProxy.Click
        Einstellungen_Proxy_Show()
    End Sub

    Private Sub asyncCheckStatusLabel_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Opens the changelog address from the last check; the link is made visible only after a newer
    ''' version was found.
    ''' </summary>
    Private Sub lnkChangeLog_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkChangeLog.LinkClicked
        Internet_aufrufen(ProgrammInfos.Changelog)
    End Sub
End Class
