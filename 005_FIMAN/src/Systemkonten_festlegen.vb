Partial Public Class Systemkonten_festlegen

    Public Sub FarbenFestlegen()
        Me.DoubleBuffered = True
        Me.Opacity = FIMANFarben.Opacity_auslesen
        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.FreieForm)
        FIMANFarben.SchriftanpassungenAlle(Me, FormArt.FreieForm)
        ' This replaces the red set for Label1 in the designer, in the colour the scheme pairs with
        ' this window type's white background (the highlight colour, khaki, is faint on white).
        Me.Label1.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.FreieForm)

        FIMANFarben.ButtonAnpassung(btnAbbrechen, FormArt.FreieForm, True)
        FIMANFarben.ButtonAnpassung(btnOK, FormArt.FreieForm, True)
        FIMANFarben.ButtonAnpassung(BtnAssistent, FormArt.FreieForm, True)

    End Sub

    Private Sub Systemkonten_festlegen_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Info_Zeile("INFO", "Systemkonten bitte festlegen", "", False)

        Me.Text = Jahresanzeige(My.Resources.SpracheRessource.strSystemkontenFestlegen)

        ' The four system accounts are each read at their stored row and class. The text boxes per
        ' account are: number Text4/3/2/1, Namen1 Text5/6/7/8, Namen2 Text12/11/10/9, row
        ' Text20/19/18/17, class Text16/15/14/13, short code Text21/22/23/24.
        Me.Text4.Text = FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_EBK_Zeile, GInt_Koordinaten_SystemKonto_EBK_Klasse).Nummer
        Me.Text3.Text = FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_GuV_Zeile, GInt_Koordinaten_SystemKonto_GuV_Klasse).Nummer
        Me.Text2.Text = FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_EigenKapital_Zeile, GInt_Koordinaten_SystemKonto_EigenKapital_Klasse).Nummer
        Me.Text1.Text = FIMANKontenplan.KontoDB(GInt_Koordinaten_SBK1, GInt_Koordinaten_SBK2).Nummer

        Me.Text5.Text = FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_EBK_Zeile, GInt_Koordinaten_SystemKonto_EBK_Klasse).Namen1
        Me.Text6.Text = FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_GuV_Zeile, GInt_Koordinaten_SystemKonto_GuV_Klasse).Namen1
        Me.Text7.Text = FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_EigenKapital_Zeile, GInt_Koordinaten_SystemKonto_EigenKapital_Klasse).Namen1
        Me.Text8.Text = FIMANKontenplan.KontoDB(GInt_Koordinaten_SBK1, GInt_Koordinaten_SBK2).Namen1

        Me.Text12.Text = FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_EBK_Zeile, GInt_Koordinaten_SystemKonto_EBK_Klasse).Namen2
        Me.Text11.Text = FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_GuV_Zeile, GInt_Koordinaten_SystemKonto_GuV_Klasse).Namen2
        Me.Text10.Text = FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_EigenKapital_Zeile, GInt_Koordinaten_SystemKonto_EigenKapital_Klasse).Namen2
        Me.Text9.Text = FIMANKontenplan.KontoDB(GInt_Koordinaten_SBK1, GInt_Koordinaten_SBK2).Namen2

        ' Str puts a leading space before non-negative numbers, for example Str(5) gives " 5". The
        ' conversion in the OK handler accepts that space.
        Me.Text20.Text = (Str(GInt_Koordinaten_SystemKonto_EBK_Zeile))
        Me.Text19.Text = (Str(GInt_Koordinaten_SystemKonto_GuV_Zeile))
        Me.Text18.Text = (Str(GInt_Koordinaten_SystemKonto_EigenKapital_Zeile))
        Me.Text17.Text = (Str(GInt_Koordinaten_SBK1))

        Me.Text16.Text = (Str(GInt_Koordinaten_SystemKonto_EBK_Klasse))
        Me.Text15.Text = (Str(GInt_Koordinaten_SystemKonto_GuV_Klasse))
        Me.Text14.Text = (Str(GInt_Koordinaten_SystemKonto_EigenKapital_Klasse))
        Me.Text13.Text = (Str(GInt_Koordinaten_SBK2))

        Me.Text21.Text = FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_EBK_Zeile, GInt_Koordinaten_SystemKonto_EBK_Klasse).Kurzzeichen
        Me.Text22.Text = FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_GuV_Zeile, GInt_Koordinaten_SystemKonto_GuV_Klasse).Kurzzeichen
        Me.Text23.Text = FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_EigenKapital_Zeile, GInt_Koordinaten_SystemKonto_EigenKapital_Klasse).Kurzzeichen
        Me.Text24.Text = FIMANKontenplan.KontoDB(GInt_Koordinaten_SBK1, GInt_Koordinaten_SBK2).Kurzzeichen


        ' This uses the same key as the assistant's OfflineHilfe, so both open the same help
        ' topic.
        Me.HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Systemkonten")

    End Sub

    Private Sub Command6_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        Me.Close()
    End Sub

    Private Sub Command5_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        Dim intWert As Integer

        intWert = MsgBox("Achtung ! Eine Gewährleistung für einen korrekten Abschluß kann nicht mehr übernommen werden, wenn die Eröffnungsbilanz bereits eröffnet bzw. abgeschlossen wurde." & vbCr & "Trotzdem weitermachen ?", MsgBoxStyle.YesNo, "System-Konten")
        ' Answering No changes nothing and leaves the dialog open.
        If intWert = vbYes Then

            ' Row and class are written back first because every KontoDB write and save below uses
            ' the new coordinates. Changing them moves the system account to a different chart
            ' position, and nothing here touches the position it had before. Empty or non-numeric
            ' text makes the conversion throw before any value is stored.
            Dim intEBKZeile As Integer = CInt(Str(Text20.Text))
            Dim intGuVZeile As Integer = CInt(Str(Text19.Text))
            Dim intEKZeile As Integer = CInt(Str(Text18.Text))
            Dim intSBK1 As Integer = CInt(Str(Text17.Text))
            Dim intEBKKlasse As Integer = CInt(Str(Text16.Text))
            Dim intGuVKlasse As Integer = CInt(Str(Text15.Text))
            Dim intEKKlasse As Integer = CInt(Str(Text14.Text))
            Dim intSBK2 As Integer = CInt(Str(Text13.Text))

            GInt_Koordinaten_SystemKonto_EBK_Zeile = intEBKZeile
            GInt_Koordinaten_SystemKonto_GuV_Zeile = intGuVZeile
            GInt_Koordinaten_SystemKonto_EigenKapital_Zeile = intEKZeile
            GInt_Koordinaten_SBK1 = intSBK1

            GInt_Koordinaten_SystemKonto_EBK_Klasse = intEBKKlasse
            GInt_Koordinaten_SystemKonto_GuV_Klasse = intGuVKlasse
            GInt_Koordinaten_SystemKonto_EigenKapital_Klasse = intEKKlasse
            GInt_Koordinaten_SBK2 = intSBK2

            'ggf. Datenbank speichern
            ' Each system account is in use (Konto_belegt 1) like an account made by Neues Konto, so
            ' the routines that walk the accounts in use see it. Its kind in the simple and the
            ' complex outline (kontenarten in FIBU_Global) is "1. Kapital" (16) / "I. Gekennzeichnetes
            ' Kapital" (40) for Eigenkapital, a liability, and "1. System" (34 / 88) for EBK, GuV
            ' and SBK, which are closed onto no other account and stand on neither side.
            FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_EBK_Zeile, GInt_Koordinaten_SystemKonto_EBK_Klasse).Nummer = Text4.Text
            FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_EBK_Zeile, GInt_Koordinaten_SystemKonto_EBK_Klasse).Namen1 = Text5.Text
            FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_EBK_Zeile, GInt_Koordinaten_SystemKonto_EBK_Klasse).Namen2 = Text12.Text
            FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_EBK_Zeile, GInt_Koordinaten_SystemKonto_EBK_Klasse).Kurzzeichen = Text21.Text
            FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_EBK_Zeile, GInt_Koordinaten_SystemKonto_EBK_Klasse).Konto_belegt = 1
            FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_EBK_Zeile, GInt_Koordinaten_SystemKonto_EBK_Klasse).Kontenart_Gliederung_einfach = 34
            FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_EBK_Zeile, GInt_Koordinaten_SystemKonto_EBK_Klasse).Kontenart_Gliederung_komplex = 88
            KontenplanDatenbank_speichern(gStr_BuchungsJahr, GInt_Koordinaten_SystemKonto_EBK_Zeile, GInt_Koordinaten_SystemKonto_EBK_Klasse, GSQLServer)

            FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_GuV_Zeile, GInt_Koordinaten_SystemKonto_GuV_Klasse).Nummer = Text3.Text
            FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_GuV_Zeile, GInt_Koordinaten_SystemKonto_GuV_Klasse).Namen1 = Text6.Text
            FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_GuV_Zeile, GInt_Koordinaten_SystemKonto_GuV_Klasse).Namen2 = Text11.Text
            FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_GuV_Zeile, GInt_Koordinaten_SystemKonto_GuV_Klasse).Kurzzeichen = Text22.Text
            FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_GuV_Zeile, GInt_Koordinaten_SystemKonto_GuV_Klasse).Konto_belegt = 1
            FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_GuV_Zeile, GInt_Koordinaten_SystemKonto_GuV_Klasse).Kontenart_Gliederung_einfach = 34
            FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_GuV_Zeile, GInt_Koordinaten_SystemKonto_GuV_Klasse).Kontenart_Gliederung_komplex = 88
            KontenplanDatenbank_speichern(gStr_BuchungsJahr, GInt_Koordinaten_SystemKonto_GuV_Zeile, GInt_Koordinaten_SystemKonto_GuV_Klasse, GSQLServer)

            FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_EigenKapital_Zeile, GInt_Koordinaten_SystemKonto_EigenKapital_Klasse).Nummer = Text2.Text
            FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_EigenKapital_Zeile, GInt_Koordinaten_SystemKonto_EigenKapital_Klasse).Namen1 = Text7.Text
            FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_EigenKapital_Zeile, GInt_Koordinaten_SystemKonto_EigenKapital_Klasse).Namen2 = Text10.Text
            FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_EigenKapital_Zeile, GInt_Koordinaten_SystemKonto_EigenKapital_Klasse).Kurzzeichen = Text23.Text
            FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_EigenKapital_Zeile, GInt_Koordinaten_SystemKonto_EigenKapital_Klasse).Konto_belegt = 1
            FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_EigenKapital_Zeile, GInt_Koordinaten_SystemKonto_EigenKapital_Klasse).Kontenart_Gliederung_einfach = 16
            FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_EigenKapital_Zeile, GInt_Koordinaten_SystemKonto_EigenKapital_Klasse).Kontenart_Gliederung_komplex = 40
            KontenplanDatenbank_speichern(gStr_BuchungsJahr, GInt_Koordinaten_SystemKonto_EigenKapital_Zeile, GInt_Koordinaten_SystemKonto_EigenKapital_Klasse, GSQLServer)

            FIMANKontenplan.KontoDB(GInt_Koordinaten_SBK1, GInt_Koordinaten_SBK2).Nummer = Text1.Text
            FIMANKontenplan.KontoDB(GInt_Koordinaten_SBK1, GInt_Koordinaten_SBK2).Namen1 = Text8.Text
            FIMANKontenplan.KontoDB(GInt_Koordinaten_SBK1, GInt_Koordinaten_SBK2).Namen2 = Text9.Text
            FIMANKontenplan.KontoDB(GInt_Koordinaten_SBK1, GInt_Koordinaten_SBK2).Kurzzeichen = Text24.Text
            FIMANKontenplan.KontoDB(GInt_Koordinaten_SBK1, GInt_Koordinaten_SBK2).Konto_belegt = 1
            FIMANKontenplan.KontoDB(GInt_Koordinaten_SBK1, GInt_Koordinaten_SBK2).Kontenart_Gliederung_einfach = 34
            FIMANKontenplan.KontoDB(GInt_Koordinaten_SBK1, GInt_Koordinaten_SBK2).Kontenart_Gliederung_komplex = 88
            KontenplanDatenbank_speichern(gStr_BuchungsJahr, GInt_Koordinaten_SBK1, GInt_Koordinaten_SBK2, GSQLServer)

            ' The booking year is only saved as changed while GInt_AbSchluss is 0. The form stays
            ' open after saving, so pressing OK again saves everything again.
            If GInt_AbSchluss = 0 Then BuchungsJahr_speichernDB(gStr_BuchungsJahr, True, GSQLServer)
        End If

    End Sub

    Public Sub Hilfe_Assistent()
        Dim Assi As New AssistentAllgemein

        Dim strModul As String = "Systemkonten"

        Assi.ModulName = "Assistent für '" + strModul + "'"
        Assi.ModulVerwendung = "'" + strModul + "' verwenden"
        Assi.Titel = My.Resources.SpracheRessource.strAufgabeVon + "'" & strModul & "'"
        Assi.Info = "Sie können die Systemkonten hier selber bestimmen. Aber beachten Sie bitte, daß spätere Änderungen fatale Folgen haben könnten, da diese Konten evtl. nicht mehr gefunden werden. Beim Anlegen eines neuen Buchungsjahres, ist eine Änderung jedoch möglich."
        Assi.OfflineHilfe = "OFFLINE_HILFE_Systemkonten"
        ' The assistant is shown without blocking, so it is brought to the front explicitly.
        Assi.Show()
        Vordergrund(Assi, VordergrundArt.BringToFront)
    End Sub


    Public Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_Systemkonten")
    End Sub

    ''' <summary>
    ''' FarbenFestlegen must run after InitializeComponent, because the controls it styles only
    ''' exist from then on.
    ''' </summary>
    Public Sub New()
        ' Dieser Aufruf ist für Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem Aufruf InitializeComponent() hinzu.
        FarbenFestlegen()
    End Sub
    Private Sub BtnAssistent_Click(sender As Object, e As EventArgs) Handles BtnAssistent.Click
        Hilfe_Assistent()
    End Sub
End Class
