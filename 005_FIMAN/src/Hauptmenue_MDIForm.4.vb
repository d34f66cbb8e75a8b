Imports System.ServiceModel

Partial Public Class Hauptmenue_MDIForm

    Inherits RibbonForm


#Region "Statusleiste"
    'Zuweisungen
    Public Property ErrorStatus As String
        Get
            Return mErrorStatus
        End Get
        Set(value As String)
            mErrorStatus = value
        End Set
    End Property
    Public Property InfoText1 As String
        Get
            Return mInfoText1
        End Get
        Set(value As String)
            mInfoText1 = value
        End Set
    End Property
    Public Property InfoText2 As String
        Get
            Return mInfoText2
        End Get
        Set(value As String)
            mInfoText2 = value
        End Set
    End Property
    Public Property ZusatzzeileAnzeigen As Boolean
        Get
            Return mZusatzzeileAnzeigen
        End Get
        Set(value As Boolean)
            mZusatzzeileAnzeigen = value
        End Set
    End Property
    ''' <summary>
    ''' Setting the four properties alone does not change the display; this call pushes their
    ''' current values into the status line.
    ''' </summary>
    Public Sub InfoZeile()
        Call Info_Zeile(ErrorStatus, InfoText1, InfoText2, ZusatzzeileAnzeigen)
    End Sub

#End Region

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)

    End Sub

    Private Sub ShowNewForm(sender As Object, e As EventArgs)
        Call Modulaufruf_ShowNewForm()
    End Sub

    Private Sub OpenFile(sender As Object, e As EventArgs)
        Call Modulaufruf_OpenFile()
    End Sub

    Public Sub ExitToolsStripMenuItem_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub Hauptmenue_MDIForm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Only a normal window's bounds are stored. When minimized or maximized, Top, Left,
            ' Width and Height do not describe the restored window, so the last saved values stay.
            If WindowState = FormWindowState.Normal Then
                ' The key "Hauptmenue" must match the one passed to Fenster_Koordinaten_laden in
                ' ProgrammStart, or the position is not restored.
                Fenster_Koordinaten_speichern("Hauptmenue", Me)
                WriteInfoZeile_FIMAN(Konstanten.Programmname(), "DEBUG", "Hauptmenue_Fenster_Koordinate_TOP write:" & Top.ToString, "")
                WriteInfoZeile_FIMAN(Konstanten.Programmname(), "DEBUG", "Hauptmenue_Fenster_Koordinate_LEFT write:" & Left.ToString, "")
                WriteInfoZeile_FIMAN(Konstanten.Programmname(), "DEBUG", "Hauptmenue_Fenster_Koordinate_HEIGHT write:" & Height.ToString, "")
                WriteInfoZeile_FIMAN(Konstanten.Programmname(), "DEBUG", "Hauptmenue_Fenster_Koordinate_WIDTH write:" & Width.ToString, "")
                WriteInfoZeile_FIMAN(Konstanten.Programmname(), "DEBUG", "Hauptmenue_Fenster_Koordinate_WINDOWSTATE write:" & WindowState.ToString, "")
            End If
        Catch ex As Exception
            ' Errors while saving the position are shown but cannot stop the close, since the form
            ' is already closed.
            Call Fehler.Anzeige("ERROR", "Hauptmenue_MDIForm_FormClosed", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Public Sub Hauptmenue_MDIForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try

            ' True from the helper keeps the window open and FormClosed does not run. If the call
            ' throws, e.Cancel keeps its incoming value.
            e.Cancel = Modulaufruf_Hauptmenue_MDIForm_FormClosing()

        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Hauptmenue_MDIForm_FormClosing", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub Hauptmenue_MDIForm_HelpRequested(sender As Object, hlpevent As HelpEventArgs) Handles Me.HelpRequested
        ' F1 opens the offline help through the assistant rather than a help file.
        KI.Chat_Eingabe("offlinehilfe")
    End Sub

    Private Sub HauptmenueMDIForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            FarbenFestlegen()
            Parameter_laden_WCF(NotifyIcon1)
            ' This inner Try keeps a failing endpoint from stopping the program start;
            ' ProgrammStart still runs afterwards.
            Try
                If GBoo_Host = True Then
                    tssHost.Visible = True
                    tssHost.ToolTipText = GStr_Host
                    Dim binding As New WSHttpBinding
                    binding.Security.Mode = SecurityMode.Message
                    binding.Security.Message.ClientCredentialType = MessageCredentialType.Certificate
                    client = New FIMANHost.WcfHost
                    host = New ServiceHost(client, New Uri(GStr_Host))
                    host.Open()
                End If
            Catch ex As Exception
                ' Any failure while opening the host hides the host indicator, so the status bar
                ' never shows a host that is not listening.
                tssHost.Visible = False
                ' Matching is on the exception message text, so it only recognises a
                ' German-language system message; on any other language the same failure falls
                ' through to the full error dialog.
                If ex.InnerException IsNot Nothing AndAlso ex.InnerException.Message.StartsWith("Normalerweise darf jede Socketadresse (Protokoll, Netzwerkadresse oder Anschluss) nur jeweils einmal verwendet werden") = True Then
                    Info_Zeile("ERROR", ex.Message, "", False)
                ElseIf ex.Message.StartsWith("Für den IP-Endpunkt") = True Then
                    Info_Zeile("ERROR", ex.Message, "", False)
                Else
                    Call Fehler.Anzeige("ERROR", "Hauptmenue_Load_WCF", ex, ex.Message, True, True, False)
                End If
            End Try
            ' Runs only after the host attempt, whatever its outcome.
            Call ProgrammStart()
            Call Microfon_aktivieren()
        Catch ex As Exception
            ' An exception escaping ProgrammStart also skips Microfon_aktivieren.
            Call Fehler.Anzeige("ERROR", "Hauptmenue_Load", ex, ex.Message, True, True, False)
        End Try

    End Sub
    Private Sub ProgrammStart()

        ' IDE checken
        IsRunningFromIDE()

        Me.Text = GMandant.ProgrammName & " " & GMandant.ProgrammNameZusatz

        Call Info_Zeile("INFO", "Startbildschirm starten", "", False)

        ' Errors of the start screen are caught here so window position and client loading still
        ' run.
        Try
            'Titelbild starten
            StartBildschirm.MdiParent = Me
            StartBildschirm.WindowState = FormWindowState.Maximized
            StartBildschirm.Show()
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Hauptmenue_Startbildschirm", ex, ex.Message, True, True, False)
        End Try

        Call Info_Zeile("INFO", "Betriebssystem ist ermittelt", "", False)

        Try
            ' Restores the size and position saved under "Hauptmenue" in FormClosed.
            Call Fenster_Koordinaten_laden("Hauptmenue", Me, 1024, 768)

            WriteInfoZeile_FIMAN(Konstanten.Programmname(), "DEBUG", "Hauptmenue_Fenster_Koordinate_TOP read:" & Top.ToString, "")
            WriteInfoZeile_FIMAN(Konstanten.Programmname(), "DEBUG", "Hauptmenue_Fenster_Koordinate_LEFT read:" & Left.ToString, "")
            WriteInfoZeile_FIMAN(Konstanten.Programmname(), "DEBUG", "Hauptmenue_Fenster_Koordinate_HEIGHT read:" & Height.ToString, "")
            WriteInfoZeile_FIMAN(Konstanten.Programmname(), "DEBUG", "Hauptmenue_Fenster_Koordinate_WIDTH read:" & Width.ToString, "")
            WriteInfoZeile_FIMAN(Konstanten.Programmname(), "DEBUG", "Hauptmenue_Fenster_Koordinate_WINDOWSTATE read:" & WindowState.ToString, "")
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "KOORD_Hauptmenue", ex, ex.Message, True, True, False)
        End Try

        Call Info_Zeile("INFO", "prüfe auf externe Parameter-Aufrufe", "", False)

        ' Einmaliges Anzeigen der geänderten Programm-Updates
        ProgrammUpdateInfos()

        Try
            ' An empty Command_Mandant means no client was given at start, so the setup assistant
            ' runs instead of loading books.
            If Command_Mandant = "" Then
                ' Mandantenliste vor dem Start-Assistenten laden, weil alle Pfade gebraucht werden
                If GBoo_ProgrammGeStartet = False Then
                    Call Mandantenliste_laden()

                    Call Info_Zeile("INFO", "Start-Assistent aufrufen", "", False)
                    Call StartAssistent_aufrufen()
                End If
            Else
                ' When no data path is found for the client given at start, the name is cleared so
                ' it is not kept for books that were never opened.
                If Datenpfad_ermitteln(Command_Mandant, True, LvProtokoll) Then
                    ' The books must be loaded before the booking check and the autostart, which
                    ' work on the loaded year.
                    Call Datei_laden(GStr_BuchungsJahr, GMandant.Datenpfad, BootPfad(), GSQLServer, LvProtokoll, False)
                    Call Check_KALKMAN_Buchungen()
                    ' Declared without New, so setting its fields relies on Verlaufsanzeige being
                    ' a structure; a class here would throw on the next line.
                    Dim verlauf As Help.Verlaufsanzeige
                    verlauf.PanelName = panVerlaufsanzeige
                    verlauf.sichtbar = False
                    Call AutoStart_Aufruf(WebBrowser1, verlauf, LvProtokoll, BtnAbbrechen)
                Else
                    Command_Mandant = ""
                End If
            End If
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Hauptmenue_Parameteraufruf", ex, ex.Message, True, True, False)
        End Try

        ' The splash screen stays up until client loading has finished, whether it succeeded or
        ' not.
        Call SplashScreen_schliessen()

        ' Set only after the splash screen is closed and the client is loaded.
        GBoo_MDIForm_aktiv = True

        If GBoo_Lizenz_Anzeige = True Then
            KI.Chat_Eingabe("lizenzhinweis")
        End If

        Try
            'einmaliges Anzeigen der geänderten Programm-Updates
            ProgrammUpdateInfos()
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Hauptmenue_UpdatePrüfung", ex, ex.Message, True, True, False)
        End Try

        ' Empties the status line once startup has finished.
        Call Info_Zeile("", "", "", False)

    End Sub
    Public Sub FarbenFestlegen()
        Call HintergrundAnpassungForm(Me, FormArt.Hauptmenue)

        BackColor = Tablet_Backcolor(FormArt.Hauptmenue)
        panLeiste.BackColor = Tablet_Backcolor(FormArt.Hauptmenue)

        Call RibbonAnpassung(ribbon1, True, True, 200)

    End Sub

    Private l As String = ""
    Private Sub ShowToolTip_MouseOverHandler(sender As Object, e As MouseEventArgs)

        'anzeige nur einmal je Steuerelement 
        Dim tsi As ToolStripItem = DirectCast(sender, ToolStripItem)
        ' l holds the name of the last item a tooltip was shown for, so repeated mouse moves over
        ' the same item show it only once. Moving to another item and back shows it again.
        If tsi.Name = l Then
            Exit Sub
        End If

        Dim parent As Control = tsi.GetCurrentParent() 'parent bestimmen

        Dim msg As String = "" 'Variable ggf ermitteln

        ' Only ToolStripStatusLabel1 has a text; every other item shows an empty message.
        Select Case tsi.Name
            Case "ToolStripStatusLabel1"
                msg = "Versionsstatus"
        End Select

        ' The tooltip is centred horizontally over the item for 1500 ms. For Left 100, Width 80
        ' and Bottom 22 it appears at x 140, y 11.
        tt.Show(msg, parent, tsi.Bounds.Left + CInt((tsi.Bounds.Width) / 2), CInt((tsi.Bounds.Bottom) / 2), 1500)

        l = tsi.Name

    End Sub
    Private Sub SaveToolStripMenuItem_Click(sender As Object, e As EventArgs)
        KI.Chat_Eingabe("speichern")
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs)
        KI.Chat_Eingabe("programminfo")
    End Sub

    Private Sub SaldenlisteToolStripMenuItem_Click(sender As Object, e As EventArgs)
        KI.Chat_Eingabe("saldenliste")
    End Sub

    Private Sub StandardKontenplanToolStripMenuItem_Click(sender As Object, e As EventArgs)
        KI.Chat_Eingabe("kontenplan")
    End Sub

    Private Sub KToolStripMenuItem_Click(sender As Object, e As EventArgs)
        KI.Chat_Eingabe("kurzkontenplan")
    End Sub
    Private Sub BilanzgliederungToolStripMenuItem_Click(sender As Object, e As EventArgs)
        KI.Chat_Eingabe("bilanzgliederung")
    End Sub

    Private Sub VermögensspiegelToolStripMenuItem_Click(sender As Object, e As EventArgs)
        KI.Chat_Eingabe("vermögensspiegel")
    End Sub

    Private Sub JournalToolStripMenuItem_Click(sender As Object, e As EventArgs)
        KI.Chat_Eingabe("journal")
    End Sub

    Private Sub KassenbuchToolStripMenuItem_Click(sender As Object, e As EventArgs)
        KI.Chat_Eingabe("kassenbuch")
    End Sub

    Private Sub KreditorenToolStripMenuItem_Click(sender As Object, e As EventArgs)
        KI.Chat_Eingabe("opk")
    End Sub

    Private Sub DebitorenToolStripMenuItem_Click(sender As Object, e As EventArgs)
        KI.Chat_Eingabe("opd")
    End Sub

    Private Sub OnlineBankingToolStripMenuItem1_Click(sender As Object, e As EventArgs)
        KI.Chat_Eingabe("banking")
    End Sub

    Private Sub DatenbankToolStripMenuItem_Click(sender As Object, e As EventArgs)
        KI.Chat_Eingabe("überweisungendatenbank")
    End Sub

    Private Sub SteuersätzeToolStripMenuItem_Click(sender As Object, e As EventArgs)
        KI.Chat_Eingabe("steuersätze")
    End Sub

    Private Sub UmsatzsteuererklärungToolStripMenuItem_Click(sender As Object, e As EventArgs)
        KI.Chat_Eingabe("umsatzsteuererklärung")
    End Sub

    ''' <summary>
    ''' Opens the same list as the balance list menu item.
    ''' </summary>
    Private Sub MenuePunkt27_Click(sender As Object, e As EventArgs)
        KI.Chat_Eingabe("saldenliste")
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles TimerStatusLeiste.Tick


    End Sub

    Public Sub Ribbon_Darstellung()
        ' Values other than 0 and 1 leave the ribbon visibility unchanged.
        Select Case GInt_Menues_Ribbon_Menue_ArtDarstellung
            Case 0
                ribbon1.Visible = True
            Case 1
                ribbon1.Visible = False
        End Select
    End Sub

    Public Sub ToolBar_Anzeige(LBoo_Anzeige As Boolean)
        Ribbon_Darstellung()
    End Sub

    Public Sub HauptMenue_Name_Anzeige(LStr_MenueName As String, LEnu_aktuelles_Modul As Modul, LBoo_MDI_Anzeige As Boolean, pForm As Hauptmenue_MDIForm, tp As TabPage)
        MEnu_aktuelles_Modul = LEnu_aktuelles_Modul
        MStr_MenueName = LStr_MenueName
        Call TabSteuerungRefresh(pForm, tp)
    End Sub

    ''' <summary>
    ''' Applies one view to the ribbon. The exit, title, edit and action texts are only replaced
    ''' when the view gives a non-empty text, otherwise the old text stays.
    ''' </summary>
    Public Sub SetMode(Ansicht As FIMANAnsicht)
        If Ansicht.TextExit <> "" Then
            BtnExit.Text = Ansicht.TextExit
            BtnExit.ToolTip = Ansicht.TextExit
        End If
        If Ansicht.Titel <> "" Then
            rtStart.Text = Ansicht.Titel
            rtStart.ToolTip = Ansicht.Titel
        End If
        If Ansicht.TextNeu <> "" Then
            rbNeu.Text = Ansicht.TextNeu
            rbNeu.ToolTip = Ansicht.TextNeu
        End If
        If Ansicht.TextHinzufuegen <> "" Then
            rbHinzufuegen.Text = Ansicht.TextHinzufuegen
            rbHinzufuegen.ToolTip = Ansicht.TextHinzufuegen
        End If
        If Ansicht.TextAendern <> "" Then
            rbAendern.Text = Ansicht.TextAendern
            rbAendern.ToolTip = Ansicht.TextAendern
        End If
        If Ansicht.TextLoeschen <> "" Then
            rbLoeschen.Text = Ansicht.TextLoeschen
            rbLoeschen.ToolTip = Ansicht.TextLoeschen
        End If

        rtStart.Visible = Ansicht.TabStart
        rpModul.Visible = Ansicht.GroupModul
        rpEditieren.Visible = Ansicht.GroupEditieren
        rpAktualisieren.Visible = Ansicht.GroupAktualisieren
        rbHinzufuegen.Visible = Ansicht.GroupEditierenHinzufuegen
        rbLoeschen.Visible = Ansicht.GroupEditierenLoeschen
        rbAendern.Visible = Ansicht.GroupEditierenAendern
        rbNeu.Visible = Ansicht.GroupEditierenNeu
        ' These two texts are fixed and do not depend on the view.
        rbAktualisieren.Text = "Aktualisieren"
        rbDrucken.ToolTip = "drucken"
        rpAusgabe.Visible = Ansicht.GroupAnsichtDrucken
        RpGrafik.Visible = Ansicht.GroupAnsichtGrafik
        RbGrafik.Visible = Ansicht.GroupAnsichtGrafik
        RbGrafik.Text = Ansicht.TextGrafik

        rpAktionen.Visible = Ansicht.GroupAktionen
        rbAktion1.Visible = Ansicht.GroupAktion1
        rbAktion2.Visible = Ansicht.GroupAktion2
        ' Each separator follows the visibility of the action after it, so it disappears together
        ' with that action.
        rsAktionen1.Visible = Ansicht.GroupAktion3
        rbAktion3.Visible = Ansicht.GroupAktion3
        rbAktion4.Visible = Ansicht.GroupAktion4
        rsAktionen2.Visible = Ansicht.GroupAktion5
        rbAktion5.Visible = Ansicht.GroupAktion5
        rbAktion6.Visible = Ansicht.GroupAktion6
        rsAktionen3.Visible = Ansicht.GroupAktion7
        rbAktion7.Visible = Ansicht.GroupAktion7
        rbAktion8.Visible = Ansicht.GroupAktion8
        rsAktionen4.Visible = Ansicht.GroupAktion9
        rbAktion9.Visible = Ansicht.GroupAktion9
        rbAktion10.Visible = Ansicht.GroupAktion10
        rbAktion11.Visible = Ansicht.GroupAktion11
        rbAktion12.Visible = Ansicht.GroupAktion12

        If Ansicht.TextAktion1 <> "" Then
            rbAktion1.Text = Ansicht.TextAktion1
            rbAktion1.ToolTip = Ansicht.TextAktion1
        End If
        If Ansicht.TextAktion2 <> "" Then
            rbAktion2.Text = Ansicht.TextAktion2
            rbAktion2.ToolTip = Ansicht.TextAktion2
        End If
        If Ansicht.TextAktion3 <> "" Then
            rbAktion3.Text = Ansicht.TextAktion3
            rbAktion3.ToolTip = Ansicht.TextAktion3
        End If
        If Ansicht.TextAktion4 <> "" Then
            rbAktion4.Text = Ansicht.TextAktion4
            rbAktion4.ToolTip = Ansicht.TextAktion4
        End If
        If Ansicht.TextAktion5 <> "" Then
            rbAktion5.Text = Ansicht.TextAktion5
            rbAktion5.ToolTip = Ansicht.TextAktion5
        End If
        If Ansicht.TextAktion6 <> "" Then
            rbAktion6.Text = Ansicht.TextAktion6
            rbAktion6.ToolTip = Ansicht.TextAktion6
        End If
        If Ansicht.TextAktion7 <> "" Then
            rbAktion7.Text = Ansicht.TextAktion7
            rbAktion7.ToolTip = Ansicht.TextAktion7
        End If
        If Ansicht.TextAktion8 <> "" Then
            rbAktion8.Text = Ansicht.TextAktion8
            rbAktion8.ToolTip = Ansicht.TextAktion8
        End If
        If Ansicht.TextAktion9 <> "" Then
            rbAktion9.Text = Ansicht.TextAktion9
            rbAktion9.ToolTip = Ansicht.TextAktion9
        End If
        If Ansicht.TextAktion10 <> "" Then
            rbAktion10.Text = Ansicht.TextAktion10
            rbAktion10.ToolTip = Ansicht.TextAktion10
        End If
        If Ansicht.TextAktion11 <> "" Then
            rbAktion11.Text = Ansicht.TextAktion11
            rbAktion11.ToolTip = Ansicht.TextAktion11
        End If
        If Ansicht.TextAktion12 <> "" Then
            rbAktion12.Text = Ansicht.TextAktion12
            rbAktion12.ToolTip = Ansicht.TextAktion12
        End If

        rpEinstellungen.Visible = Ansicht.GroupEinstellungen
        ' The settings, help and assistant texts are always overwritten, even with an empty text.
        rpEinstellungen.Text = Ansicht.TextEinstellungen
        rbEinstellungen.ToolTip = Ansicht.TextEinstellungen

        rpHilfe.Visible = Ansicht.GroupHilfe
        rbHilfe.Visible = Ansicht.Hilfe
        rbHilfe.Text = Ansicht.TextHilfe
        rbHilfe.ToolTip = Ansicht.TextHilfe
        rbAssistent.Text = Ansicht.TextAssistent
        rbAssistent.Visible = Ansicht.Assistent

        ' Every call switches back to the start tab.
        ribbon1.ActiveTab = rtStart
    End Sub

End Class
