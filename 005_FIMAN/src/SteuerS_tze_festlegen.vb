''' <summary>
''' Dialog for the eight tax rates: each row has an account checked against the chart of the booking
''' year, a rate, a text and a VAT flag.
''' </summary>
Public Class SteuerSätze_festlegen
    Dim MInt_ok As Integer
    Dim MInt_z As Integer

    ''' <summary>
    ''' These lists gather the designer controls so that index 0 to 7 addresses one rate row. They
    ''' are filled in Load in that order.
    ''' </summary>
    Dim Command4 As New List(Of Button)
    Dim Kombo1 As New List(Of ComboBox)
    Dim Text1 As New List(Of TextBox)
    Dim Text2 As New List(Of TextBox)
    Dim MwSt_Kennung As New List(Of CheckBox)
    Dim Panel1 As New List(Of Label)

    Private Sub Kombo10_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Kombo10.SelectedIndexChanged
        Call Kombo1_Click(0)
    End Sub


    Private Sub Kombo11_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Kombo11.SelectedIndexChanged
        Call Kombo1_Click(1)
    End Sub

    Private Sub Kombo12_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Kombo12.SelectedIndexChanged
        Call Kombo1_Click(2)
    End Sub

    Private Sub Kombo13_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Kombo13.SelectedIndexChanged
        Call Kombo1_Click(3)
    End Sub

    Private Sub Kombo14_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Kombo14.SelectedIndexChanged
        Call Kombo1_Click(4)
    End Sub

    Private Sub Kombo15_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Kombo15.SelectedIndexChanged
        Call Kombo1_Click(5)
    End Sub

    Private Sub Kombo16_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Kombo16.SelectedIndexChanged
        Call Kombo1_Click(6)
    End Sub

    Private Sub Kombo17_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Kombo17.SelectedIndexChanged
        Call Kombo1_Click(7)
    End Sub


    ''' <summary>
    ''' OK stores the values first and then closes the dialog; a refused account keeps it open.
    ''' </summary>
    Private Sub Command3_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Call Command2_Click(sender, e)
        If MInt_ok = 1 Then Call Command1_Click(sender, e)
    End Sub

    Private Sub Command1_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        Close()
    End Sub

    Private Sub Command2_Click(sender As Object, e As EventArgs) Handles btnUebernehmen.Click
        Dim I As Integer
        OKON()

        ' The rows run from 7 down to 0, so when several accounts fail, focus ends on the
        ' lowest-numbered failing row, which is visited last.
        MInt_ok = 1
        For I = 7 To 0 Step -1
            Dim MInt_Konto_ok As Integer
            Dim MStr_K As String
            ' The account is padded with fifteen spaces and cut to fifteen characters, so "4000"
            ' becomes "4000" followed by eleven spaces. This fixed-width form is both checked and
            ' written back into the box.
            MStr_K = LeftS(Kombo1(I).Text & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) _
            & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32) & Chr(32), 15)
            If (Kontopruefen(GStr_BuchungsJahr, MStr_K)) Then
                Kombo1(I).Text = MStr_K
                Bezeichnung4.Text = ""
            Else
                MInt_Konto_ok = 0 ' beschädigtes LEER-Konto
                ' An empty row is stored blank below; an account the chart lacks refuses the save.
                If Trim(MStr_K) <> "" Then MInt_ok = 0
                Bezeichnung4.Text = "Dieses Konto gibt es nicht !"
                Kombo1(I).Focus()
            End If
        Next I

        If MInt_ok = 1 Then
            ' GT_STEUERN is indexed 1 to 8 while the control lists are indexed 0 to 7, hence I -
            ' 1.
            For I = 1 To 8
                FIMANSteuer.GT_STEUERN(I).KONTO = Kombo1(I - 1).Text
                ' Each account is checked again here. An empty row, the only one that fails here,
                ' is stored fully blank, with rate 0 and no VAT flag, instead of keeping its old values.
                If (Kontopruefen(GStr_BuchungsJahr, FIMANSteuer.GT_STEUERN(I).KONTO)) Then
                    FIMANSteuer.GT_STEUERN(I).SATZ = Convert.ToDouble(Text1(I - 1).Text)
                    FIMANSteuer.GT_STEUERN(I).TEXT1 = Text2(I - 1).Text
                    FIMANSteuer.GT_STEUERN(I).MWST = MwSt_Kennung(I - 1).Checked
                Else
                    FIMANSteuer.GT_STEUERN(I).KONTO = ""
                    FIMANSteuer.GT_STEUERN(I).SATZ = 0
                    FIMANSteuer.GT_STEUERN(I).TEXT1 = ""
                    FIMANSteuer.GT_STEUERN(I).MWST = False
                End If
            Next I

            Steuern_save()

            Close()
        Else
            MsgBox("Es wurden Konten, angegeben, die noch nicht existieren !", MsgBoxStyle.Information, "Fehler !")
        End If
        ' OKOFF still runs after Close, because Close does not leave this method.
        OKOFF()
    End Sub

    Private Sub Kombo1_Click(ByVal Index As Integer)

        Dim MStr_Konto As String = Kombo1(Index).Text

        ' The name label changes only for an existing account. An unknown account leaves the
        ' previous name in place.
        If Kontopruefen(GStr_BuchungsJahr, MStr_Konto) Then

            Panel1(Index).Text = KontoDB(GInt_Konto_Suche_Zeile, GInt_Konto_Suche_Klasse).Namen1
        End If

    End Sub


    Private Sub Command4_Click(sender As Object, e As EventArgs)

        Dim MInt_Index As Integer = sender.tag

        KurzKontenPlan_Modal_aufrufen(True)

        ' An empty lookup result leaves the account box unchanged.
        If GStr_Kurzkontenplan_Konto_Suche = "" Then Exit Sub
        Kombo1(MInt_Index).Text = GStr_Kurzkontenplan_Konto_Suche

    End Sub

    Sub FarbenFestlegen()
        Me.DoubleBuffered = True
        Me.Opacity = Opacity_auslesen()
        ' Farbgebung der Form
        HintergrundAnpassungForm(Me, FormArt.Startformular)
        Call SchriftanpassungenAlle(Me, FormArt.Startformular)
        Call ButtonAnpassung(Command41, FormArt.Startformular, True)
        Call ButtonAnpassung(Command40, FormArt.Startformular, True)
        Call ButtonAnpassung(Command42, FormArt.Startformular, True)
        Call ButtonAnpassung(Command43, FormArt.Startformular, True)
        Call ButtonAnpassung(Command44, FormArt.Startformular, True)
        Call ButtonAnpassung(Command45, FormArt.Startformular, True)
        Call ButtonAnpassung(Command46, FormArt.Startformular, True)
        Call ButtonAnpassung(Command47, FormArt.Startformular, True)

        Call ButtonAnpassung(btnAbbrechen, FormArt.Startformular, True)
        Call ButtonAnpassung(btnOK, FormArt.Startformular, True)
        Call ButtonAnpassung(btnUebernehmen, FormArt.Startformular, True)
        Call ButtonAnpassung(BtnHilfe, FormArt.Startformular, True)
        Call ButtonAnpassung(btnAssistent, FormArt.Startformular, True)
        ' KEINE Farbgebung in Komponenten !!!!
    End Sub

    Private Sub SteuerSätze_festlegen_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim ix As Integer
        Dim Z As Integer
        Dim Y As Integer
        Dim I As Integer

        Me.Text = Jahresanzeige(My.Resources.SpracheRessource.strSteuersaetzeFestlegen)

        Command4.Add(Command40)
        Command4.Add(Command41)
        Command4.Add(Command42)
        Command4.Add(Command43)
        Command4.Add(Command44)
        Command4.Add(Command45)
        Command4.Add(Command46)
        Command4.Add(Command47)

        For ix = 0 To 7
            ' The Tag holds the row index that Command4_Click reads back from the sender. It is each
            ' row button's only click handler: the dialog opens once, and a cancelled choice leaves the row.
            Command4(ix).Tag = ix
            AddHandler Command4(ix).Click, AddressOf Command4_Click
        Next ix

        Kombo1.Add(Kombo10)
        Kombo1.Add(Kombo11)
        Kombo1.Add(Kombo12)
        Kombo1.Add(Kombo13)
        Kombo1.Add(Kombo14)
        Kombo1.Add(Kombo15)
        Kombo1.Add(Kombo16)
        Kombo1.Add(Kombo17)

        Text1.Add(Text10)
        Text1.Add(Text11)
        Text1.Add(Text12)
        Text1.Add(Text13)
        Text1.Add(Text14)
        Text1.Add(Text15)
        Text1.Add(Text16)
        Text1.Add(Text17)


        Text2.Add(Text20)
        Text2.Add(Text21)
        Text2.Add(Text22)
        Text2.Add(Text23)
        Text2.Add(Text24)
        Text2.Add(Text25)
        Text2.Add(Text26)
        Text2.Add(Text27)

        MwSt_Kennung.Add(MwSt_Kennung0)
        MwSt_Kennung.Add(MwSt_Kennung1)
        MwSt_Kennung.Add(MwSt_Kennung2)
        MwSt_Kennung.Add(MwSt_Kennung3)
        MwSt_Kennung.Add(MwSt_Kennung4)
        MwSt_Kennung.Add(MwSt_Kennung5)
        MwSt_Kennung.Add(MwSt_Kennung6)
        MwSt_Kennung.Add(MwSt_Kennung7)

        Panel1.Add(Panel10)
        Panel1.Add(Panel11)
        Panel1.Add(Panel12)
        Panel1.Add(Panel13)
        Panel1.Add(Panel14)
        Panel1.Add(Panel15)
        Panel1.Add(Panel16)
        Panel1.Add(Panel17)


        ' The control lists above must be filled before this point, because Kombo1_Click and the
        ' loops below address the rows by index.
        Call OKON()    ' Pseudo Tastatursperre

        Call Texte_anzeigen_Steuersätze_festlegen()

        ' If the chart cannot be loaded, the boxes get no items, but the stored values are still
        ' shown below.
        KontoDB = KontenplanDatenbank_laden(KontoDB, GStr_BuchungsJahr, "", GSQLServer)
        If Not IsNothing(KontoDB) Then

            ' KontoDB is read as a fixed grid of classes 0 to 9 and rows 0 to 330. Progress is 100
            ' * Y / 9, so Y = 4 gives 44 and Y = 9 gives 100.
            For Y = 0 To 9
                FortschrittsAnzeige(CInt((100 * Y) / 9))
                For Z = 0 To 330
                    If KontoDB(Z, Y).Konto_belegt = CSho_KONTOBELEGT Then
                        ' Anzeige eines Kontos
                        For I = 0 To 7
                            ' Every occupied account is offered in all eight boxes, so each row
                            ' can pick from the whole chart.
                            Kombo1(I).Items.Add(KontoDB(Z, Y).Nummer)
                            Panel1(I).Text = KontoDB(Z, Y).Namen1
                        Next I
                    End If
                Next Z
            Next Y
        Else
            ' Kontenplandatenbank konnte nicht geladen werden.
        End If


        ' The rates stored by Übernehmen (STEUERN.ART of the booking year), so that the rows show them.
        FIMANSteuer.Steuern_laden(False, Hauptmenue_MDIForm.NotifyIcon1)
        For ix = 1 To 8
            ' RTrim drops the fifteen-character padding the stored account carries.
            Kombo1(ix - 1).Text = RTrim(FIMANSteuer.GT_STEUERN(ix).KONTO)
            Text1(ix - 1).Text = Zahlformat(FIMANSteuer.GT_STEUERN(ix).SATZ, ZAHLFORMAT_ART.NORMAL, False, False, 2)
            Text2(ix - 1).Text = RTrim(FIMANSteuer.GT_STEUERN(ix).TEXT1)
            MwSt_Kennung(ix - 1).Checked = FIMANSteuer.GT_STEUERN(ix).MWST
        Next ix


        FortschrittsAnzeigeOff()
        Call OKOFF()    ' Pseudo Tastatursperre

        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Steuer")

    End Sub

    Sub Texte_anzeigen_Steuersätze_festlegen()
        Me.Bezeichnung1.Text = "Konto"
        Me.Bezeichnung2.Text = "Satz"
        Me.Bezeichnung3.Text = "Steuer-Text"
        Me.Label2.Text = "MwSt."
    End Sub


    Sub Hilfe_Assistent()
        Dim FormAssistent = New AssistentAllgemein
        Dim strModulName As String = "Steuersätze"

        FormAssistent.ModulName = "Assistent für '" + strModulName + "'"
        FormAssistent.ModulVerwendung = "'" + strModulName + "' verwenden"
        FormAssistent.Titel = My.Resources.SpracheRessource.strAufgabeVon + "'" + strModulName + "'"
        FormAssistent.Info = "Sie können hier die Steuersätze mit K. Diese können in den KALKMAN, Inventurliste, Jumbos, etc. übernommen werden. Die Preise können vorher kalkuliert und hinterlegt werden."

        FormAssistent.OfflineHilfe = "OFFLINE_HILFE_Steuer"
        FormAssistent.Show()
        Call Vordergrund(FormAssistent, VordergrundArt.BringToFront)


    End Sub

    Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_Steuer")
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles BtnHilfe.Click
        Call Offline_Hilfe_anzeigen()
    End Sub

    Public Sub New()
        MyBase.New()
        'Den Aufruf der InitializeComponent()-Prozedur nicht vergessen
        InitializeComponent()
        ' Farbpalette festlegen
        Call FarbenFestlegen()

    End Sub

    Private Sub btnAssistent_Click(sender As Object, e As EventArgs) Handles btnAssistent.Click
        Call Hilfe_Assistent()
    End Sub
End Class
