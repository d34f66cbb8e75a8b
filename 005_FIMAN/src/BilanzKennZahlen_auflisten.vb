Public Class BilanzKennZahlen_auflisten


    Private Sub SSCommand10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonat1.Click

        Call Kennzahlen_auflisten(1, FIMANDatenbank.GSQLServer)
    End Sub

    Private Sub SSCommand11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonat2.Click

        Call Kennzahlen_auflisten(2, FIMANDatenbank.GSQLServer)
    End Sub


    Private Sub SSCommand12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonat3.Click

        Call Kennzahlen_auflisten(3, FIMANDatenbank.GSQLServer)
    End Sub


    Private Sub SSCommand13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonat4.Click

        Call Kennzahlen_auflisten(4, FIMANDatenbank.GSQLServer)
    End Sub


    Private Sub SSCommand14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonat5.Click

        Call Kennzahlen_auflisten(5, FIMANDatenbank.GSQLServer)
    End Sub


    Private Sub SSCommand15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonat6.Click

        Call Kennzahlen_auflisten(6, FIMANDatenbank.GSQLServer)
    End Sub

    Private Sub SSCommand16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonat7.Click

        Call Kennzahlen_auflisten(7, FIMANDatenbank.GSQLServer)
    End Sub


    Private Sub SSCommand17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonat8.Click

        Call Kennzahlen_auflisten(8, FIMANDatenbank.GSQLServer)
    End Sub


    Private Sub SSCommand18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonat9.Click

        Call Kennzahlen_auflisten(9, FIMANDatenbank.GSQLServer)
    End Sub


    Private Sub SSCommand19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonat10.Click

        Call Kennzahlen_auflisten(10, FIMANDatenbank.GSQLServer)
    End Sub


    Private Sub SSCommand110_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonat11.Click

        Call Kennzahlen_auflisten(11, FIMANDatenbank.GSQLServer)
    End Sub


    Private Sub SSCommand111_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonat12.Click
        Call Kennzahlen_auflisten(12, FIMANDatenbank.GSQLServer)
    End Sub


    Private Sub SSCommand17a_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJahr.Click

        Call Kennzahlen_auflisten(0, FIMANDatenbank.GSQLServer)
    End Sub
    ''' <summary>
    ''' The mode is applied again on every activation so the main window's action menu matches this
    ''' form after a tab switch.
    ''' </summary>
    Private Sub BilanzKennZahlen_auflisten_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        BilanzKennZahlen_SetMode()
        Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(My.Resources.SpracheRessource.strBilanzkennzahlen, Modul.Buchhaltung, True, pForm, tp)
    End Sub

    Public Sub BilanzKennZahlen_SetMode()
        Dim LJa As New FIMANAnsicht
        LJa.Titel = "Bilanzkennzahlen"
        LJa.TabStart = True
        LJa.GroupModul = True
        LJa.TextExit = My.Resources.SpracheRessource.strModulBeenden
        LJa.TextAktion1 = "allgemein"
        LJa.TextAktion2 = "einf. Rentablilität"
        LJa.TextAktion3 = "Cash Flow"
        LJa.TextAktion4 = "Wirtschaftlichkeit"
        LJa.TextAktion5 = "Liquidität"
        LJa.TextAktion6 = "Anlagendeckung"
        LJa.GroupAktionen = True
        LJa.GroupAktion1 = True
        LJa.GroupAktion2 = True
        LJa.GroupAktion3 = True
        LJa.GroupAktion4 = True
        LJa.GroupAktion5 = True
        LJa.GroupAktion6 = True
        Hauptmenue_MDIForm.SetMode(LJa)
    End Sub
    ''' <summary>
    ''' This removes this form's tab page from the main window.
    ''' </summary>
    Private Sub BilanzKennZahlen_auflisten_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Hauptmenue_Steuerung_Modul.TabSteuerungRemove(pForm, tp)
    End Sub
    Public Sub FarbenFestlegen()
        Me.DoubleBuffered = True
        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Normal)
        ButtonAnpassung(Me.btnJahr)
        ButtonAnpassung(Me.btnMonat1)
        ButtonAnpassung(Me.btnMonat2)
        ButtonAnpassung(Me.btnMonat3)
        ButtonAnpassung(Me.btnMonat4)
        ButtonAnpassung(Me.btnMonat5)
        ButtonAnpassung(Me.btnMonat6)
        ButtonAnpassung(Me.btnMonat7)
        ButtonAnpassung(Me.btnMonat8)
        ButtonAnpassung(Me.btnMonat9)
        ButtonAnpassung(Me.btnMonat10)
        ButtonAnpassung(Me.btnMonat11)
        ButtonAnpassung(Me.btnMonat12)
        FIMANFarben.SchriftanpassungenLabel(Me, FormArt.Normal)
        FIMANFarben.SchriftanpassungenTextBoxen(Me, FormArt.Normal)
    End Sub
    ''' <summary>
    ''' The field is created before the constructor body runs, so it exists when Load hands it to
    ''' TabSteuerung.
    ''' </summary>
    Private tp As New TabPage(My.Resources.SpracheRessource.strBilanzkennzahlen)

    Public Sub New()
        'Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' This must come after InitializeComponent, since it adjusts controls created there.
        FarbenFestlegen()
    End Sub

    Private pForm As Hauptmenue_MDIForm
    Private Sub BilanzKennZahlen_auflisten_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' pForm is still Nothing here; the main window returned by the call is kept for the name
        ' display and for removing the tab.
        pForm = Hauptmenue_Steuerung_Modul.TabSteuerung(pForm, Me, tp)


        Call Info_Zeile("INFO", "Bilanzkennzahlen wurden aufgerufen", "", False)


        Dim i As Integer
        Dim LInt_Anzahl As Integer
        Dim LInt_Zaehler As Integer
        Dim LInt_Index As Integer

        LInt_Anzahl = Buchungsjahre_suchen(FIMANDatenbank.GSQLServer)

        If LInt_Anzahl > 0 Then
            cboBuchungsJahre.Items.Clear()
            LInt_Zaehler = 0
            For i = 1 To LInt_Anzahl
                cboBuchungsJahre.Items.Add(Trim(GStr_Jahre(i)))
                LInt_Zaehler = LInt_Zaehler + 1
                If Trim(GStr_Jahre(i)) = FIMANParameter.GStr_BuchungsJahr Then
                    LInt_Index = LInt_Zaehler
                End If
            Next i


            ' LInt_Index counts from 1, so subtracting 1 gives the list index. If the current
            ' booking year is not in the list, LInt_Index stays 0 and the index becomes -1, which
            ' leaves the box with no selection.
            cboBuchungsJahre.SelectedIndex = LInt_Index - 1
        Else
            'Keine Buchungsjahre gefunden !!
            cboBuchungsJahre.Items.Clear()
            cboBuchungsJahre.Items.Add(FIMANParameter.GStr_BuchungsJahr)
            cboBuchungsJahre.SelectedIndex = 0
        End If
        If Werbe_Modu.GEnu_Demo < ENUM_DEMO_STATUS.STATUS0VOLLVERSION Then
            'Dieser Button macht nur im Einzelplatz- und Kleinnetzwerk einen Sinn
            'Alle anderen Programmvarianten sind datensicher in die SQL-geschrieben
            befehl4.Visible = False
        End If
        ' The order matters. Kennzahlen_auflisten fills the shared figures that rent_list and
        ' liqu_list only read, and rent_list makes the debt sums positive before liqu_list shows
        ' them.
        Kennzahlen_auflisten(0, FIMANDatenbank.GSQLServer)
        Call rent_list(0)
        Call liqu_list(0)
        Call Allgemein()

        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_BilanzKennzahlen")
    End Sub

    ''' <summary>
    ''' Every section method calls this first, so only one panel is visible at a time.
    ''' </summary>
    Public Sub Module_ausblenden()
        Picture1.Visible = False
        Picture2.Visible = False
        Picture3.Visible = False
        Picture4.Visible = False
        Picture5.Visible = False
        Picture6.Visible = False
        Picture7.Visible = False
    End Sub


    Private Sub befehl4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles befehl4.Click

        ' CStr writes the value in the current culture, the one Text1_LostFocus reads it back in.
        Text1.Visible = True
        'Wert der Bilanzkennzahl nach oben schreiben
        Text1.Text = CStr(GDou_BILANZKENNZAHL_altes_Kapital)
        Text1.Focus()

    End Sub

    Private Sub Text1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text1.LostFocus
        ' The text is read as a number in the current culture. Empty or non-numeric input keeps
        ' the capital as it was.
        If IsNumeric(Text1.Text) Then GDou_BILANZKENNZAHL_altes_Kapital = Convert.ToDouble(Text1.Text)
        Text1.Visible = False

        ' Only the main figures are recomputed, and for month 0. The rent_list and liqu_list
        ' panels keep their earlier values.
        Call Kennzahlen_auflisten(0, FIMANDatenbank.GSQLServer)
    End Sub

    Private Sub Kennzahlen_auflisten(ByVal LInt_Monat As Integer, ByVal LSQLServer As SQLDatenbank)
        ' OKOFF after the Try is always reached, because the Catch does not rethrow.
        OKON()
        Dim LStr_Buchungsjahr As String = Helper.Trim(cboBuchungsJahre.Text)

        'Berechnungen
        'Berechnung verschiedener Bilanzkennzahlen Monat vom GEnu-Wert

        Try

            ' This fills the shared GDou_BILANZKENNZAHL_ values that everything below reads. The
            ' handlers pass months 1 to 12, or 0.
            Call Kennzahlen_Ermitteln(LStr_Buchungsjahr, LInt_Monat, LSQLServer)

            bezeichnung8.Text = Helper.Zahlformat(GDou_BILANZKENNZAHL_Summe_Aktiv_Konten, ZAHLFORMAT_ART.WAEHRUNG, True, True, 2)
            bezeichnung9.Text = Helper.Zahlformat(GDou_BILANZKENNZAHL_Summe_Passiv_Konten, ZAHLFORMAT_ART.WAEHRUNG, True, True, 2)

            ' Both branches store the same difference; only the target label and which caption is
            ' enabled differ. A tie goes to the loss side. Example: assets 12,000 and liabilities
            ' 9,500 give a profit of 2,500 in bezeichnung10.
            If GDou_BILANZKENNZAHL_Summe_Aktiv_Konten > GDou_BILANZKENNZAHL_Summe_Passiv_Konten Then
                GDou_BILANZKENNZAHL_neuer_Gewinn = GDou_BILANZKENNZAHL_Summe_Aktiv_Konten - GDou_BILANZKENNZAHL_Summe_Passiv_Konten
                bezeichnung10.Text = Helper.Zahlformat(GDou_BILANZKENNZAHL_neuer_Gewinn, ZAHLFORMAT_ART.WAEHRUNG, False, True, 2)
                Label3.Enabled = True
                Label9.Enabled = False
            Else
                GDou_BILANZKENNZAHL_neuer_Gewinn = GDou_BILANZKENNZAHL_Summe_Aktiv_Konten - GDou_BILANZKENNZAHL_Summe_Passiv_Konten
                bezeichnung11.Text = Helper.Zahlformat(GDou_BILANZKENNZAHL_neuer_Gewinn, ZAHLFORMAT_ART.WAEHRUNG, False, True, 2)
                Label3.Enabled = False
                Label9.Enabled = True
            End If

            ' A zero opening capital becomes 0.01 so the return at 1671 and the ratios in
            ' rent_list never divide by zero. This is a shared value, so the 0.01 stays for later
            ' calls and shows in bezeichnung6. Example: with 0 capital and a profit of 500, the
            ' return becomes 500 * 100 / 0.01 = 5,000,000.
            If GDou_BILANZKENNZAHL_altes_Kapital = 0 Then
                GDou_BILANZKENNZAHL_altes_Kapital = 0.01
            End If
            ' Zero expense becomes 0.01 for the same reason. It then also shows in bezeichnung17
            ' and Panel2 and lowers the cash flow at 1684 by 0.01.
            If GDou_BILANZKENNZAHL_Aufwand = 0 Then
                GDou_BILANZKENNZAHL_Aufwand = 0.01
            End If
            bezeichnung6.Text = Helper.Zahlformat(GDou_BILANZKENNZAHL_altes_Kapital, ZAHLFORMAT_ART.WAEHRUNG, False, True, 2)
            ' Example: an opening capital of 10,000 plus a result of 2,500 gives a new capital of
            ' 12,500.
            GDou_BILANZKENNZAHL_neues_Kapital = GDou_BILANZKENNZAHL_altes_Kapital + GDou_BILANZKENNZAHL_Summe_Aktiv_Konten - GDou_BILANZKENNZAHL_Summe_Passiv_Konten

            bezeichnung12.Text = Helper.Zahlformat(GDou_BILANZKENNZAHL_neues_Kapital, ZAHLFORMAT_ART.WAEHRUNG, False, True, 2)

            If GDou_BILANZKENNZAHL_altes_Kapital <> 0 Then
                ' Example: 2,500 * 100 / 10,000 = 25.
                bezeichnung13.Text = Helper.Zahlformat(GDou_BILANZKENNZAHL_neuer_Gewinn * 100 / GDou_BILANZKENNZAHL_altes_Kapital, ZAHLFORMAT_ART.WAEHRUNG, False, True, 2)
            End If

            bezeichnung16.Text = Helper.Zahlformat(GDou_BILANZKENNZAHL_Ertrag, ZAHLFORMAT_ART.WAEHRUNG, False, True, 2)
            bezeichnung17.Text = Helper.Zahlformat(GDou_BILANZKENNZAHL_Aufwand, ZAHLFORMAT_ART.WAEHRUNG, False, True, 2)

            If GDou_BILANZKENNZAHL_Aufwand <> 0 Then
                ' Example: income 8,000 and expense 6,000 give 8,000 * 100 / 6,000 = 133.33.
                bezeichnung19.Text = Helper.Zahlformat(GDou_BILANZKENNZAHL_Ertrag * 100 / GDou_BILANZKENNZAHL_Aufwand, ZAHLFORMAT_ART.WAEHRUNG, False, True, 2)
            End If

            'Berechnung Cash-Flow
            Panel1.Text = Helper.Zahlformat(GDou_BILANZKENNZAHL_Ertrag, ZAHLFORMAT_ART.WAEHRUNG, False, True, 2)
            Panel2.Text = Helper.Zahlformat(GDou_BILANZKENNZAHL_Aufwand, ZAHLFORMAT_ART.WAEHRUNG, False, True, 2)
            Panel3.Text = Helper.Zahlformat(GDou_BILANZKENNZAHL_Ertrag - GDou_BILANZKENNZAHL_Aufwand, ZAHLFORMAT_ART.WAEHRUNG, False, True, 2)

            ' neues Kapital
            If Not GDou_BILANZKENNZAHL_neues_Kapital + GDou_BILANZKENNZAHL_Summe_kurzfr_Fremdkapital + GDou_BILANZKENNZAHL_Summe_langfr_Fremdkapital = 0 Then

                ' Equity share and debt share of total capital always add up to 100. Example:
                ' 12,500 equity, 5,000 short-term and 7,500 long-term debt give 50 and 50.
                Label49.Text = Helper.Zahlformat(GDou_BILANZKENNZAHL_neues_Kapital * 100 / (GDou_BILANZKENNZAHL_neues_Kapital + GDou_BILANZKENNZAHL_Summe_kurzfr_Fremdkapital + GDou_BILANZKENNZAHL_Summe_langfr_Fremdkapital), ZAHLFORMAT_ART.WAEHRUNG, False, True, 2)
                ' Fremdkapital
                Label50.Text = Helper.Zahlformat((GDou_BILANZKENNZAHL_Summe_kurzfr_Fremdkapital + GDou_BILANZKENNZAHL_Summe_langfr_Fremdkapital) * 100 / (GDou_BILANZKENNZAHL_neues_Kapital + GDou_BILANZKENNZAHL_Summe_kurzfr_Fremdkapital + GDou_BILANZKENNZAHL_Summe_langfr_Fremdkapital), ZAHLFORMAT_ART.WAEHRUNG, False, True, 2)

            End If

            'Berechnung Wirtschaftlichkeit
            If Not GDou_BILANZKENNZAHL_neues_Kapital = 0 Then
                ' Debt as a percentage of equity. Example: 12,500 debt on 12,500 equity gives 100.
                Label51.Text = Helper.Zahlformat((GDou_BILANZKENNZAHL_Summe_kurzfr_Fremdkapital + GDou_BILANZKENNZAHL_Summe_langfr_Fremdkapital) * 100 / GDou_BILANZKENNZAHL_neues_Kapital, ZAHLFORMAT_ART.WAEHRUNG, False, True, 2)

            End If
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Kennzahlen_auflisten", ex, ex.Message, True, True, False)
        End Try

        Call OKOFF()
    End Sub
    Private Sub liqu_list(ByVal LInt_Monat As Integer)


        Call OKON()

        ' Every figure is shown as an absolute value, so the sign convention of the accounts never
        ' shows up in this section.
        Panel21.Text = Helper.Zahlformat(Math.Abs(GDou_BILANZKENNZAHL_Summe_kurzfr_Forderungen), ZAHLFORMAT_ART.WAEHRUNG, False, True, 2)
        Panel22.Text = Helper.Zahlformat(Math.Abs(GDou_BILANZKENNZAHL_Summe_langfr_Forderungen), ZAHLFORMAT_ART.WAEHRUNG, False, True, 2)
        Panel23.Text = Helper.Zahlformat(Math.Abs(GDou_BILANZKENNZAHL_Summe_Bankkonten), ZAHLFORMAT_ART.WAEHRUNG, False, True, 2)
        Panel24.Text = Helper.Zahlformat(Math.Abs(GDou_BILANZKENNZAHL_Summe_Kassenkonten), ZAHLFORMAT_ART.WAEHRUNG, False, True, 2)

        Panel25.Text = Helper.Zahlformat(Math.Abs(GDou_BILANZKENNZAHL_Summe_kurzfr_Fremdkapital), ZAHLFORMAT_ART.WAEHRUNG, False, True, 2)
        Panel26.Text = Helper.Zahlformat(Math.Abs(GDou_BILANZKENNZAHL_Summe_langfr_Fremdkapital), ZAHLFORMAT_ART.WAEHRUNG, False, True, 2)

        Panel27.Text = Helper.Zahlformat(Math.Abs(GDou_BILANZKENNZAHL_Summe_Kassenkonten + GDou_BILANZKENNZAHL_Summe_Bankkonten), ZAHLFORMAT_ART.WAEHRUNG, False, True, 2)

        If Not GDou_BILANZKENNZAHL_Summe_kurzfr_Fremdkapital = 0 Then
            ' When short-term debt is zero, Panel28 and Panel29 keep their previous text. Example:
            ' cash 1,000 and bank 4,000 against 10,000 give 0.5; adding 3,000 of short-term
            ' receivables gives 0.8 at 1723.
            Panel28.Text = Helper.Zahlformat(Math.Abs((GDou_BILANZKENNZAHL_Summe_Kassenkonten + GDou_BILANZKENNZAHL_Summe_Bankkonten) / GDou_BILANZKENNZAHL_Summe_kurzfr_Fremdkapital), ZAHLFORMAT_ART.WAEHRUNG, False, True, 2)
            Panel29.Text = Helper.Zahlformat(Math.Abs((GDou_BILANZKENNZAHL_Summe_Bankkonten + GDou_BILANZKENNZAHL_Summe_Kassenkonten + GDou_BILANZKENNZAHL_Summe_kurzfr_Forderungen) / GDou_BILANZKENNZAHL_Summe_kurzfr_Fremdkapital), ZAHLFORMAT_ART.WAEHRUNG, False, True, 2)

        End If

        Panel30.Text = Helper.Zahlformat(Math.Abs(GDou_BILANZKENNZAHL_Summe_kurzfr_Forderungen + GDou_BILANZKENNZAHL_Summe_langfr_Forderungen + GDou_BILANZKENNZAHL_Summe_Bankkonten + GDou_BILANZKENNZAHL_Summe_Kassenkonten), ZAHLFORMAT_ART.WAEHRUNG, False, True, 2)
        Panel31.Text = Helper.Zahlformat(Math.Abs(GDou_BILANZKENNZAHL_Summe_kurzfr_Fremdkapital + GDou_BILANZKENNZAHL_Summe_langfr_Fremdkapital), ZAHLFORMAT_ART.WAEHRUNG, False, True, 2)

        Call OKOFF()
    End Sub

    Private MDou_g1 As Double
    Private MDou_g2 As Double
    Private MDou_g3 As Double
    Private MDou_g4 As Double
    Private MInt_y As Integer
    Private MInt_m_x As Integer
    Private MDou_max As Double
    Private MDou_max_x As Double


    Private MInt_x0 As Integer
    Private MInt_y0 As Integer


    Private Sub rent_list(ByVal LInt_Monat As Integer)

        Call OKON()
        'Hoehe eines Balken
        MInt_y = CInt(Bild1.Height / 4)


        'Halbe Breite
        MInt_m_x = CInt(Bild1.Width / 2)
        'eine leicht kleinere Breite
        MDou_max_x = MInt_m_x * 0.9

        'Koordinaten aus neue Rentabilitaetsrechnung merken
        MInt_x0 = Bild1.Left
        MInt_y0 = Bild1.Top

        ' This overwrites the shared debt sums with their absolute values, and that lasts beyond
        ' this call. Calls to Kennzahlen_auflisten made after this see only positive debt, while
        ' the first call in Load still sees the raw signs.
        GDou_BILANZKENNZAHL_Summe_kurzfr_Fremdkapital = Math.Abs(GDou_BILANZKENNZAHL_Summe_kurzfr_Fremdkapital)
        GDou_BILANZKENNZAHL_Summe_langfr_Fremdkapital = Math.Abs(GDou_BILANZKENNZAHL_Summe_langfr_Fremdkapital)

        ' Each ratio is only reassigned when its divisor is nonzero; otherwise the field keeps its
        ' value from the previous call, or 0 on the first call.
        If Not GDou_BILANZKENNZAHL_altes_Kapital = 0 Then MDou_g1 = GDou_BILANZKENNZAHL_neuer_Gewinn * 100 / GDou_BILANZKENNZAHL_altes_Kapital
        If Not GDou_BILANZKENNZAHL_altes_Kapital + GDou_BILANZKENNZAHL_Summe_kurzfr_Fremdkapital = 0 Then
            MDou_g2 = GDou_BILANZKENNZAHL_neuer_Gewinn * 100 / (GDou_BILANZKENNZAHL_altes_Kapital + GDou_BILANZKENNZAHL_Summe_kurzfr_Fremdkapital)
            MDou_g3 = GDou_BILANZKENNZAHL_neuer_Gewinn * 100 / (GDou_BILANZKENNZAHL_altes_Kapital + GDou_BILANZKENNZAHL_Summe_langfr_Fremdkapital)
        End If
        If Not GDou_BILANZKENNZAHL_altes_Kapital + GDou_BILANZKENNZAHL_Summe_kurzfr_Fremdkapital + GDou_BILANZKENNZAHL_Summe_langfr_Fremdkapital = 0 Then MDou_g4 = GDou_BILANZKENNZAHL_neuer_Gewinn * 100 / (GDou_BILANZKENNZAHL_altes_Kapital + GDou_BILANZKENNZAHL_Summe_kurzfr_Fremdkapital + GDou_BILANZKENNZAHL_Summe_langfr_Fremdkapital)


        Panel11.Text = Helper.Zahlformat(GDou_BILANZKENNZAHL_altes_Kapital, ZAHLFORMAT_ART.WAEHRUNG, False, True, 2)
        Panel12.Text = Helper.Zahlformat(GDou_BILANZKENNZAHL_neues_Kapital, ZAHLFORMAT_ART.WAEHRUNG, False, True, 2)
        Panel13.Text = Helper.Zahlformat(GDou_BILANZKENNZAHL_neuer_Gewinn, ZAHLFORMAT_ART.WAEHRUNG, False, True, 2)
        Panel14.Text = Helper.Zahlformat(GDou_BILANZKENNZAHL_Summe_kurzfr_Fremdkapital, ZAHLFORMAT_ART.WAEHRUNG, False, True, 2)
        Panel15.Text = Helper.Zahlformat(GDou_BILANZKENNZAHL_Summe_langfr_Fremdkapital, ZAHLFORMAT_ART.WAEHRUNG, False, True, 2)
        Panel16.Text = Helper.Zahlformat(MDou_g1, ZAHLFORMAT_ART.WAEHRUNG, False, True, 2)
        Panel17.Text = Helper.Zahlformat(MDou_g2, ZAHLFORMAT_ART.WAEHRUNG, False, True, 2)
        Panel18.Text = Helper.Zahlformat(MDou_g3, ZAHLFORMAT_ART.WAEHRUNG, False, True, 2)
        Panel19.Text = Helper.Zahlformat(MDou_g4, ZAHLFORMAT_ART.WAEHRUNG, False, True, 2)

        If Not GDou_BILANZKENNZAHL_neues_Kapital = 0 Then
            Panel20.Text = Helper.Zahlformat((GDou_BILANZKENNZAHL_Summe_kurzfr_Fremdkapital + GDou_BILANZKENNZAHL_Summe_langfr_Fremdkapital) / GDou_BILANZKENNZAHL_neues_Kapital, ZAHLFORMAT_ART.WAEHRUNG, False, True, 2)
        End If

        MDou_max = MDou_g1
        If MDou_max < MDou_g2 Then
            MDou_max = MDou_g2
        ElseIf MDou_max < MDou_g3 Then
            MDou_max = MDou_g3
        ElseIf MDou_max < MDou_g4 Then
            MDou_max = MDou_g4
        End If

        ' MDou_max is never left at zero.
        If MDou_max = 0 Then MDou_max = 0.01

        Bild1.Refresh()
        Call OKOFF()
    End Sub
    Public Sub Allgemein()
        Call Module_ausblenden()
        Picture1.Visible = True
    End Sub
    Public Sub Rentabilität()
        Call Module_ausblenden()
        Picture2.Visible = True
    End Sub
    Public Sub TaskItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Module_ausblenden()
        Picture3.Visible = True
    End Sub
    Public Sub CashFlow()
        Call Module_ausblenden()
        Picture4.Visible = True
    End Sub
    Public Sub Wirtschaftlichkeit()
        Call Module_ausblenden()
        Picture5.Visible = True
    End Sub
    Public Sub Liquidität()
        Call Module_ausblenden()
        Picture6.Visible = True
    End Sub
    Public Sub Anlagendeckung()
        Call Module_ausblenden()
        Picture7.Visible = True
    End Sub

    Public Sub TaskItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Modul_beenden()
    End Sub

    Public Sub Modul_beenden()
        Close()
    End Sub
End Class
