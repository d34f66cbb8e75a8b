Imports System.ComponentModel
''' <summary>
''' Three steps share one form: search (Picture2), file list (Picture1) and accounts per class
''' (Picture3). The buttons switch which panel is visible.
''' </summary>
Public Class Eröffnungsbilanz_Kontenplan
    Private Const CInt_max_SuchPfade As Integer = 100 'Maximalzahl der suchpfade
    Dim MStr_Pattern As String
    Dim MStr_Quell_Pfad As String
    Dim MStr_Ziel_Pfad As String

    Dim MBoo_Modul_geladen As Boolean

    Private Sub roCommand1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        ' An empty GStr_Datei_Name marks the dialog as cancelled.
        GStr_Datei_Name = ""
        Me.Close()
    End Sub

    Public Sub FarbenFestlegen()
        Me.DoubleBuffered = True
        Opacity = Opacity_auslesen()

        'Hintergrund und Schrift anpassen
        HintergrundAnpassungForm(Me, 0)
        SchriftanpassungenAlle(Me, 0)
        'Titelanpassungen
        TitelAnpassung(lblTitel, 0)
        'Button aussehen
        ButtonAnpassung(btnAbbrechen, 0, True)
        'Button aussehen
        ButtonAnpassung(btnKontenplanWeiter, 0, True)
        'Button aussehen
        ButtonAnpassung(btnKontenplanZurueck, 0, True)
        'Button aussehen
        ButtonAnpassung(btnSuchen, 0, True)
        'Button aussehen
        ButtonAnpassung(btnWeiter, 0, True)
        'Button aussehen
        ButtonAnpassung(btnZurueck, 0, True)
        'ListBox aussehen
        ListBoxAnpassung(List1, False, 0, BorderStyle.None, 0)
        'ListBox aussehen
        ListBoxAnpassung(List3, False, 0, BorderStyle.None, 0)

    End Sub

    Private Sub roCommand2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuchen.Click
        Agenten_Speak("Kontenpläne suchen", "Bitte etwas Geduld. Die Suche könnte länger dauern.", True, True, 0)
        ' Both buttons stay disabled while the search pumps messages, so the dialog cannot be
        ' cancelled or confirmed in the middle of the recursion.
        btnAbbrechen.Enabled = False
        btnWeiter.Enabled = False
        Picture2.Visible = False
        Picture1.Visible = True
        Pfade_Listen("*.KPL", MBoo_Modul_geladen)
        btnAbbrechen.Enabled = True
        btnWeiter.Enabled = True
    End Sub


    Private Sub roCommand3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKontenplanZurueck.Click
        Picture1.Visible = False
        Picture2.Visible = True
    End Sub

    Private Sub roCommand5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKontenplanWeiter.Click
        Picture1.Visible = False
        Picture3.Visible = True
    End Sub

    Private Sub Befehl30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Befehl30.Click
        Kontenplan_auflisten(0)
    End Sub

    Private Sub Befehl31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Befehl31.Click
        Kontenplan_auflisten(1)
    End Sub

    Private Sub Befehl32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Befehl32.Click
        Kontenplan_auflisten(2)
    End Sub

    Private Sub Befehl33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Befehl33.Click
        Kontenplan_auflisten(3)
    End Sub

    Private Sub Befehl34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Befehl34.Click
        Kontenplan_auflisten(4)
    End Sub

    Private Sub Befehl35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Befehl35.Click
        Kontenplan_auflisten(5)
    End Sub

    Private Sub Befehl36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Befehl36.Click
        Kontenplan_auflisten(6)
    End Sub

    Private Sub Befehl37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Befehl37.Click
        Kontenplan_auflisten(7)
    End Sub

    Private Sub Befehl38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Befehl38.Click
        Kontenplan_auflisten(8)
    End Sub

    Private Sub Befehl39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Befehl39.Click
        Kontenplan_auflisten(9)

    End Sub
    ''' <summary>
    ''' LInt_Klasse selects the class column 0 to 9 of KontenPlan.
    ''' </summary>
    Private Sub Kontenplan_auflisten(ByVal LInt_Klasse As Integer)
        OKON(True)

        Dim LInt_Zeile As Integer
        'Anzeige im Kontenplanfenster der Konten je Klasse
        List3.Items.Clear()

        ' Always adds exactly 331 rows (0 to 330) for the class, empty rows included, so
        ' KontenPlan must have at least 331 rows in its first dimension.
        For LInt_Zeile = 0 To 330
            ' Each value gets 15 spaces before LeftS(..., 16), so even an empty number fills a
            ' 16-character column: "1200" becomes "1200" plus 12 spaces, and anything longer than
            ' 16 is cut.
            List3.Items.Add(LeftS(KontenPlan(LInt_Zeile, LInt_Klasse).Nummer + Space(15), 16) + LeftS(KontenPlan(LInt_Zeile, LInt_Klasse).Kurzzeichen + Space(15), 16) + KontenPlan(LInt_Zeile, LInt_Klasse).Namen1)
        Next LInt_Zeile

        ' Str puts a leading space before non-negative numbers, so class 3 is shown as " 3".
        Label6.Text = Str(LInt_Klasse)

        OKOFF(True)
    End Sub

    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWeiter.Click
        ' With no list entry selected this stores an empty name, the same value that cancel
        ' stores.
        GStr_Datei_Name = List1.Text
        Me.Close()
    End Sub

    Private Sub roCommand4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZurueck.Click
        Picture1.Visible = True
        Picture3.Visible = False
    End Sub

    Private Sub Pfade_Listen(ByVal LStr_SuchText As String, ByVal LBoo_Modul_geladen As Boolean)
        Dim LArr_SuchergebnisListe As New ArrayList
        OKON(True)
        List1.Items.Clear()
        Datei_Suche_Info.Text = "Bitte warten ..."

        GetFiles(TxtVerzeichnis.Text, LStr_SuchText, LArr_SuchergebnisListe)
        ' ToArray(GetType(String)) works because GetFiles only adds full path strings.
        Me.List1.Items.AddRange(CType(LArr_SuchergebnisListe.ToArray(GetType(System.String)), String()))
        Datei_Suche_Info.Text = ""
        OKOFF(True)

    End Sub


    Private Sub GetFiles(ByVal path As String, ByVal pattern As String, ByRef arr As ArrayList)
        Try
            ' Any exception ends this folder and its remaining subfolders silently, but hits
            ' already added stay. A failing subfolder is caught in its own call, so its siblings
            ' are still searched.
            arr.AddRange(IO.Directory.GetFiles(path, pattern))

            Dim subfolders() As String = IO.Directory.GetDirectories(path)

            For Each subfolder As String In subfolders
                GetFiles(subfolder, pattern, arr)

                ' Pumps messages between subfolders so the form can repaint during a long search.
                ' It is skipped whenever the hit count is a multiple of 4, including 0.
                If arr.Count Mod 4 <> 0 Then Application_DoEvents()
            Next
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Eröffnungsbilanz_Kontenplan_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Coordinates are saved only in the normal state, so maximized or minimized bounds are
        ' never stored.
        If WindowState = FormWindowState.Normal Then
            Fenster_Koordinaten_speichern("Eröffnungsbilanz_Kontenplan", Me)
        End If

    End Sub

    Private Sub Eröffnungsbilanz_Kontenplan_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        'User anzeigen
        Info_Zeile("INFO",
                   "-- Kontenplanauswahl für die Eröffnungsbilanz wurde aufgerufen ---", "", False)

        'Formkoordinaten laden 
        Try
            Fenster_Koordinaten_laden("Eröffnungsbilanz_Kontenplan", Me,
                                      ScreenkoordinatenWidth(Me.Width),
                                      ScreenkoordinatenHeight(Me.Height))
        Catch ex As Exception
            ' A failure is reported, but the dialog still opens.
            Fehler.Anzeige("ERROR", "KOORD_Bilanz_Gliederung_erstellen_Export", ex, ex.Message, True, True, False)
        End Try
        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Eroeffnungsbilanz_Buchen")

    End Sub

    Public Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_Eroeffnungsbilanz_Buchen")
    End Sub

    Private Sub List1_Click(sender As System.Object, e As System.EventArgs) Handles List1.Click
        OKON(True)

        Dim LStr_Kontenplan_Name As String
        'Name des Kontenplanes holen
        LStr_Kontenplan_Name = List1.Text

        Label3.Text = LStr_Kontenplan_Name

        'Kontenplan laden
        Kontenplan_laden(LStr_Kontenplan_Name)

        'Kontenplan auflisten
        Kontenplan_auflisten(0)

        OKOFF(True)
    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        'Farben festlegen
        FarbenFestlegen()


    End Sub

    Private Sub BtnDirectoryPath_Click(sender As Object, e As EventArgs) Handles BtnDirectoryPath.Click
        Pfad_anzeigen_nach_Auswahl(FolderBrowserDialog1, TxtVerzeichnis)
    End Sub
End Class
