Imports Calendar
Imports System.IO

''' <summary>
''' Wizard that shows its panels one at a time: Picture0 start, Picture3 client, Picture5 booking
''' year, Picture1 folder search, Picture2 choice of a found file, Picture4 log. Each button hides
''' its own panel and shows the next or previous one.
''' </summary>
Public Class Demo_Laden

#Region "Variablen Deklaration"

#Region "Declare"

    Private MBoo_Modul_geladen As Boolean
    Private Declare Function MakePath Lib "imagehlp.dll" Alias "MakeSureDirectoryPathExists" (ByVal lpPath As String) As Long
    Private Const Attr As Long = 63
    Private MStr_Pfad As String 'als Public wird geprüft
    Private MInt_aendern As Integer
    Private MInt_Jahr_Anzahl As Integer 'entspricht der Mandanten_List.count
    Private Const CInt_Jahr_Max As Integer = 50
    ''' <summary>
    ''' Slots 1 to CInt_Jahr_Max hold the years in List2 order; slot 0 stays unused so that a list
    ''' index plus one finds the year.
    ''' </summary>
    Private MStr_Jahre(CInt_Jahr_Max) As String
    Private MInt_Mandant_Nr As Integer

#End Region

#End Region

#Region "Steuerung DataReportFrame"



#Region "Steuerung DataReportBenutzerFrame"

#Region "roCommand1 - roCommand9 (CommandButtons)"


    Private Sub roCommand1_Click(sender As Object, e As EventArgs) Handles btnPFadZurueck.Click
        Picture5.Visible = True
        Picture1.Visible = False
    End Sub

    Private Sub roCommand2_Click(sender As Object, e As EventArgs) Handles btnPfadSuchen.Click

        ' Disabled during the search because GetFiles calls Application_DoEvents, which could
        ' otherwise let a second click start another search.
        btnPfadSuchen.Enabled = False
        Me.Pfade_Listen("FKONTEN.DAT", True)
        Picture1.Visible = False
        Picture2.Visible = True
        btnPfadSuchen.Enabled = True
    End Sub

#End Region

#End Region

    Public Sub FarbenFestlegen()
        DoubleBuffered = True
        Me.Opacity = FIMANFarben.Opacity_auslesen
#Disable Warning BC42016 ' Impliziter Typ "ListBox" in "Control" konvertiert.
        Call FIMANFarben.SchriftanpassungenAlle(Me)
#Enable Warning BC42016 ' Impliziter Typ "ListBox" in "Control" konvertiert.
        Call FIMANFarben.TitelAnpassung(Me.lblTitel)
        Call FIMANFarben.Schriftanpassung(Me.ListProtokoll)
        Call FIMANFarben.Schriftanpassung(Me.DiskInhalt)
        Call FIMANFarben.Schriftanpassung(Me.List2)
        Call FIMANFarben.Schriftanpassung(Me.lbJahre)
        Call FIMANFarben.Schriftanpassung(Me.ListBox1)
        Call FIMANFarben.HintergrundAnpassungForm(Me)
        Call FIMANFarben.ButtonAnpassung(Me.btnWeiter)
        Call FIMANFarben.ButtonAnpassung(Me.btnAbbrechen)
        Call FIMANFarben.ButtonAnpassung(Me.btnBenutzerWeiter)
        Call FIMANFarben.ButtonAnpassung(Me.btnBenutzerZurueck)
        Call FIMANFarben.ButtonAnpassung(Me.btnHeute)
        Call FIMANFarben.ButtonAnpassung(Me.btnBenutzerAnlegen)
        Call FIMANFarben.ButtonAnpassung(Me.btnBenutzerZurueck2)
        Call FIMANFarben.ButtonAnpassung(Me.btnFertig)
        Call FIMANFarben.ButtonAnpassung(Me.btnJahreKopieren)
        Call FIMANFarben.ButtonAnpassung(Me.btnJahreZurueck)
        Call FIMANFarben.ButtonAnpassung(Me.btnPfadSuchen)
        Call FIMANFarben.ButtonAnpassung(Me.btnPFadZurueck)
        Call FIMANFarben.ButtonAnpassung(Me.btnProtokollZurueck)
        Call FIMANFarben.ButtonAnpassung(Me.btnWeiter)
        Call FIMANFarben.ListBoxAnpassung(Me.lbJahre, False)
        Call FIMANFarben.ListBoxAnpassung(Me.List2, False)
        Call FIMANFarben.ListBoxAnpassung(Me.ListBox1, False)
    End Sub

    Private Sub Demo_Laden_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call Mandanten_auflisten(MInt_Mandant_Nr)
        MBoo_Modul_geladen = True
        Me.HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Demo_laden")
    End Sub

    Private Sub roCommand4_Click(sender As Object, e As EventArgs) Handles btnJahreZurueck.Click
        Picture2.Visible = False
        Picture1.Visible = True
    End Sub

    ''' <summary>
    ''' Source is Label12\Label13\Label14 (root, client, year) from the chosen file. Target is
    ''' Text2\Text1\Text5 (client path, client name, year), for example "D:\Neu\Meier\2019".
    ''' </summary>
    Private Sub roCommand3_Click(sender As Object, e As EventArgs) Handles btnJahreKopieren.Click

        Dim LStr_QuellPfad As String
        Dim LStr_ZielPfad As String

        ' Both buttons stay off until copying ends, so the log panel cannot be left midway.
        btnFertig.Enabled = False
        btnProtokollZurueck.Enabled = False

        LStr_QuellPfad = Label12.Text

        If Helper.RightS(LStr_QuellPfad, 1) <> "\" Then
            LStr_QuellPfad = LStr_QuellPfad & "\"
        End If
        LStr_QuellPfad = LStr_QuellPfad & Label13.Text

        If Helper.RightS(LStr_QuellPfad, 1) <> "\" Then
            LStr_QuellPfad = LStr_QuellPfad & "\"
        End If
        LStr_QuellPfad = LStr_QuellPfad & Label14.Text
        Call Protokoll_auflisten("Quellpfad = " & LStr_QuellPfad)

        Picture2.Visible = False

        LStr_ZielPfad = Text2.Text
        If Helper.RightS(LStr_ZielPfad, 1) <> "\" Then
            LStr_ZielPfad = LStr_ZielPfad & "\"
        End If
        LStr_ZielPfad = LStr_ZielPfad & Text1.Text
        If Helper.RightS(LStr_ZielPfad, 1) <> "\" Then
            LStr_ZielPfad = LStr_ZielPfad & "\"
        End If

        LStr_ZielPfad = LStr_ZielPfad & Text5.Text
        Call Protokoll_auflisten("Zielpfad = " & LStr_ZielPfad)

        Picture4.Visible = True
        ' DiskInhalt must be filled before Verzeichnis_kopieren, which copies exactly the entries
        ' listed there.
        Call DiskInhalt_ermitteln(LStr_QuellPfad)


        'Zielpfad erzeugen
        If Not ExistFolder(LStr_ZielPfad) Then
            Try
                Call Protokoll_auflisten("lege Zielpfad an :" & LStr_ZielPfad)
                My.Computer.FileSystem.CreateDirectory(LStr_ZielPfad)
            Catch ex As Exception
                Call Fehler.Anzeige("ERROR", "roCommand3_Click", ex, ex.Message)
            End Try
        End If

        If ExistFolder(LStr_ZielPfad) Then
            Call Protokoll_auflisten("Verzeichnis wird kopiert")
            Call Verzeichnis_kopieren(LStr_QuellPfad, LStr_ZielPfad)
        Else
            Call Protokoll_auflisten("Diesen Pfad gibt es nicht. Bitte legen Sie den Pfad erst an: " & LStr_ZielPfad)
            ' Goes back to the folder search when the target folder cannot be created, and nothing
            ' is copied.
            Picture4.Visible = False
            Picture1.Visible = True
        End If


        btnFertig.Enabled = True
        btnProtokollZurueck.Enabled = True
    End Sub

    Private Sub roCommand8_Click(sender As Object, e As EventArgs) Handles btnProtokollZurueck.Click
        Picture4.Visible = False
        Picture2.Visible = True
    End Sub

    Private Sub roCommand7_Click(sender As Object, e As EventArgs) Handles btnFertig.Click
        Me.Close()
    End Sub


#Region "List/Text Change"
    Private Sub List1_Click(sender As Object, e As EventArgs) Handles lbJahre.Click
        Dim LStr_Jahr As String
        Dim LStr_Pfad As String
        Dim LStr_Mandant_Name As String
        Dim LInt_i As Integer
        Dim LInt_y As Integer
        LStr_Jahr = lbJahre.Text
        ' Entries are full paths ending in FKONTEN.DAT, case ignored. The file must lie in a
        ' 4-character year folder below a client folder.
        If (UCase(Helper.RightS(LStr_Jahr, Len("FKONTEN.DAT"))) = "FKONTEN.DAT") Then
            ' Cuts the last 17 characters, "\yyyy\FKONTEN.DAT". For example,
            ' "D:\Alt\Meier\2019\FKONTEN.DAT" gives "D:\Alt\Meier".
            LStr_Pfad = LeftS(LStr_Jahr, Len(LStr_Jahr) - Len("FKONTEN.DAT") - 5 - 1)
            ' Reads the 4 characters before "\FKONTEN.DAT", which is "2019" in the example.
            Label14.Text = Mid(LStr_Jahr, Len(LStr_Jahr) - Len("\FKONTEN.DAT") - 3, 4)
            LInt_i = 0
            LInt_y = 0
            ' Ends with LInt_y at the last backslash of LStr_Pfad, which is 7 in "D:\Alt\Meier".
            ' That gives "Meier" as the client and "D:\Alt" as the root.
            Do Until LInt_i >= Len(LStr_Pfad)
                LInt_i = LInt_i + 1
                Dim px As Integer = 0
                px = InStr(LInt_i, LStr_Pfad, "\")
                If px > 0 Then
                    LInt_y = px
                End If
            Loop
            LStr_Mandant_Name = Mid(LStr_Pfad, LInt_y + 1, Len(LStr_Pfad) - LInt_y)
            Label13.Text = LStr_Mandant_Name
            LStr_Pfad = LeftS(LStr_Pfad, LInt_y - 1)
            Label12.Text = LStr_Pfad
            btnJahreKopieren.Enabled = True
        End If
    End Sub
    Private Sub roCommand9_Click(sender As Object, e As EventArgs) Handles btnBenutzerAnlegen.Click
        ' At most 7 clients can exist; beyond that no new client is created.
        If GInt_neue_Mandanten < 7 Then

            Call Info_Zeile("INFO", "Mandanten anlegen")
            Mandanten_anlegen_Assistent.ShowDialog()
            ' Reloads the fields and the list so that a newly created client appears.
            Call Mandant_List(MInt_Mandant_Nr)
            Call Mandanten_auflisten(MInt_Mandant_Nr)
        Else

            Call Agenten_Speak("Benutzer", "Die max. Anzahl von Benutzern (" & Str(7) & ") ist erreicht.")
        End If
    End Sub

    Private Sub Mandanten_auflisten(Index As Integer)

        Dim LInt_index As Integer
        Dim LInt_i As Integer
        Dim LStr_Pfad As String

        ListBox1.Items.Clear()
        LInt_i = 0

        For LInt_i = 1 To GInt_neue_Mandanten
            ListBox1.Items.Add(MandantListe(LInt_i).MANDANTEN_NAME)
        Next

        If GInt_neue_Mandanten < 1 Then
            btnJahrFestlegen.Enabled = False
        Else
            btnJahrFestlegen.Enabled = True
        End If

        LStr_Pfad = ""
        Call Jahr_Exist(LStr_Pfad, MandantListe(GInt_Mandanten_NR).MANDANTEN_NAME)
        ' Stays disabled after every reload until a client is clicked in ListBox1, overriding the
        ' setting above.
        btnJahrFestlegen.Enabled = False

    End Sub
#End Region


    Public Sub Jahr_Exist(LStr_PfadName As String, LStr_MandantName As String)
        'Kontrolliert, ob es bereits Jahre vorhanden sind
        Dim LInt_Jahr As Integer
        Dim LStr_Pfad As String
        Dim LStr_Mandant As String
        Dim LStr_NameNeu As String

        If Helper.RightS(LStr_PfadName, 1) <> "\" Then
            LStr_Pfad = LStr_PfadName & "\"
        Else
            LStr_Pfad = LStr_PfadName
        End If

        If Helper.RightS(LStr_MandantName, 1) <> "\" Then
            LStr_Mandant = LStr_MandantName & "\"
        Else
            LStr_Mandant = LStr_MandantName
        End If

        LStr_NameNeu = LStr_Pfad & LStr_Mandant

        List2.Items.Clear()

        MInt_Jahr_Anzahl = 0
        ' Counting down makes List2 show the newest year first.
        For LInt_Jahr = GInt_MAX_Buchungs_Jahre To 0 Step -1

            'Auflistung der Jahre soll absteigend sein.
            If UCase(Directory.Exists(LStr_NameNeu & FStr_Jahr(LInt_Jahr))) = True Then
                'Nur, wenn die maximale AnzahL von Jahren noch nicht erreicht ist.
                If MInt_Jahr_Anzahl < CInt_Jahr_Max Then
                    Try
                        List2.Items.Add(FStr_Jahr(LInt_Jahr))
                        MInt_Jahr_Anzahl = MInt_Jahr_Anzahl + 1
                        MStr_Jahre(MInt_Jahr_Anzahl) = FStr_Jahr(LInt_Jahr)
                    Catch ex As Exception

                    End Try

                End If
            End If
        Next

    End Sub

    Private Sub Mandant_List(LInt_Aendern As Integer)

        Text1.Text = Helper.Trim(MandantListe(LInt_Aendern).MANDANTEN_NAME)
        Text2.Text = Helper.Trim(MandantListe(LInt_Aendern).MANDANTEN_PFAD)
        Text3.Text = MandantListe(LInt_Aendern).MANDANTEN_ZUSATZINFO

    End Sub

    Private Sub roCommand6_Click(sender As Object, e As EventArgs) Handles btnBenutzerZurueck2.Click
        Picture3.Visible = False
        Picture0.Visible = True
    End Sub

    Private Sub roCommand5_Click(sender As Object, e As EventArgs) Handles btnJahrFestlegen.Click
        Picture3.Visible = False
        Picture5.Visible = True
    End Sub

    Public Sub DiskInhalt_ermitteln(LStr_Pfad As String)
        Dim LArrList As ArrayList = New ArrayList()

        Call OKON()
        Me.DiskInhalt.Items.Clear()

        Call GetFiles(LStr_Pfad, "*.*", LArrList)

        DiskInhalt.Items.AddRange(CType(LArrList.ToArray(GetType(String)), String()))

        Call OKOFF()
    End Sub

    Private Sub GetFiles(path As String, pattern As String, ByRef arr As ArrayList)
        ' Any exception, such as a folder without read access, silently ends the listing of that
        ' folder and its subfolders. An empty or missing path yields an empty list.
        Try
            arr.AddRange(Directory.GetFiles(path, pattern))
            For Each d In System.IO.Directory.GetDirectories(path)
                GetFiles(d, pattern, arr)
                ' Keeps the form responsive during long searches. It runs whenever the count is
                ' not a multiple of 4.
                If (arr.Count Mod 4) <> 0 Then Call Application_DoEvents()

            Next
        Catch ex As Exception
        End Try
    End Sub


    Public Sub Pfade_Listen(LStr_SuchText As String, LBoo_Modul_geladen As Boolean)
        Dim LArrList As ArrayList = New ArrayList()
        Call OKON(True)

        lbJahre.Items.Clear()
        Datei_Suche_Info.Text = "Bitte warten ..."

        Call GetFiles(txtPfad.Text, LStr_SuchText, LArrList)

        lbJahre.Items.AddRange(CType(LArrList.ToArray(GetType(String)), String()))

        Datei_Suche_Info.Text = ""
        Call OKOFF(True)
    End Sub

    Public Sub Verzeichnis_kopieren(LStr_QuellPfad As String, LStr_ZielPfad As String)
        Dim LStr_Text As String
        Dim LInt_i As Integer
        Dim LInt_len As Integer
        Dim LInt_Index As Integer
        Dim LStr_Dateiname As String


        ListProtokoll.Visible = True


        For LInt_i = 0 To DiskInhalt.Items.Count - 1
            ' Selecting each entry shows progress and makes DiskInhalt.Text return that entry.
            DiskInhalt.SelectedIndex = LInt_i
            LStr_Text = DiskInhalt.Text
            Protokoll_auflisten("kopiere " & LStr_Text)
            LInt_len = 0
            LInt_Index = 0
            Do Until LInt_len >= Len(LStr_Text)
                LInt_len = LInt_len + 1
                Dim px As Integer = 0
                px = InStr(LInt_len, LStr_Text, "\")
                If px > 0 Then
                    LInt_Index = px
                End If
            Loop
            ' Only the file name is kept, so files from subfolders land directly in the target
            ' folder. A later file with the same name replaces an earlier one.
            LStr_Dateiname = Mid(LStr_Text, LInt_Index + 1, Len(LStr_Text) - LInt_Index)
            If (FileExist(LStr_Text)) Then
                Try
                    FileCopy(LStr_Text, LStr_ZielPfad & "\" & LStr_Dateiname)
                Catch ex As Exception
                    Call Protokoll_auflisten("Datei kann nicht kopiert werden :" & LStr_Text & " (" & ex.Message & ")")
                End Try
            Else
                Call Protokoll_auflisten("Datei existiert nicht :" & LStr_Text)
            End If

        Next

    End Sub


    Public Sub Protokoll_auflisten(LStr_Text As String)
        ListProtokoll.Items.Add(LStr_Text)
        ' Selecting the last entry keeps the newest line in view.
        ListProtokoll.SelectedIndex = ListProtokoll.Items.Count - 1
    End Sub

    Public Sub Offline_Hilfe_anzeigen()
        Call Onlinehilfe_anzeigen("ONLINE_HILFE_Demo_laden")
    End Sub


    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnWeiter.Click
        Picture3.Visible = True
        Picture0.Visible = False
    End Sub

    Private Sub ListBox1_Click(sender As Object, e As EventArgs) Handles ListBox1.Click

        Dim LStr_Pfad As String

        ' MandantListe is 1-based, hence the list index plus one.
        MInt_aendern = ListBox1.SelectedIndex + 1

        GInt_Mandanten_NR = ListBox1.SelectedIndex + 1

        Call Mandant_List(MInt_aendern)

        LStr_Pfad = Helper.Trim(MandantListe(MInt_aendern).MANDANTEN_PFAD)

        Call Jahr_Exist(LStr_Pfad, MandantListe(MInt_aendern).MANDANTEN_NAME)

        Label9.Text = MandantListe(MInt_aendern).MANDANTEN_NAME

        btnJahrFestlegen.Enabled = True
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles btnBenutzerZurueck.Click
        Picture5.Visible = False
        Picture3.Visible = True
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles btnHeute.Click
        ' Text5 accepts only 1900 to 3000.
        Me.Text5.Value = (Val(Format(Now, "yyyy")))
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles btnBenutzerWeiter.Click
        Picture5.Visible = False
        Picture1.Visible = True
    End Sub

    Private Sub List2_Click(sender As Object, e As EventArgs) Handles List2.Click
        If List2.SelectedIndex < 0 Then Exit Sub
        Me.Text5.Value = Val(MStr_Jahre(List2.SelectedIndex + 1))
        ' Called directly because NumericUpDown raises ValueChanged only when the value actually
        ' changes. The button state must also be rechecked when the same year is clicked again.
        Text5_ValueChanged(sender, e)
    End Sub
    Private Sub Text5_ValueChanged(sender As Object, e As EventArgs) Handles Text5.ValueChanged
        Dim LStr_Name As String
        Dim LStr_Pfad As String
        LStr_Name = Text1.Text
        LStr_Pfad = Text2.Text
        Dim LStr_Jahr As String = Trim(CStr(Val(Text5.Value)))
        If Helper.RightS(LStr_Pfad, 1) <> "\" Then
            LStr_Pfad = LStr_Pfad & "\"
        End If
        ' The trailing backslash is removed because one is added when the path is built below.
        If Helper.RightS(LStr_Name, 1) = "\" Then
            LStr_Name = LeftS(LStr_Name, Len(LStr_Name) - 1)
        End If

        ' Dir returns the folder name only when that year folder already exists. The next step is
        ' then blocked, so an existing year is never chosen as the target.
        If UCase(Dir(LStr_Pfad & LStr_Name & "\" & Trim(LStr_Jahr), FileAttribute.Directory)) = UCase(Trim(LStr_Jahr)) Then
            btnBenutzerWeiter.Enabled = False

        Else
            btnBenutzerWeiter.Enabled = True
        End If
    End Sub

#End Region


    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Call FarbenFestlegen()

    End Sub


    Private Sub BtnDirectoryPath_Click(sender As Object, e As EventArgs) Handles BtnDirectoryPath.Click
        Call Helper.Pfad_anzeigen_nach_Auswahl(FolderBrowserDialog1, txtPfad)
    End Sub
End Class
