Imports System.Data.OleDb
Imports MSHTML
Imports FIMAN_PrintListViewVB
Imports FIMAN_Bankleitzahlen

Partial Public Class EinkommensSteuer_Berechnung
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Saves the tax and letting inputs when the form has closed. Text boxes and combo boxes are
    ''' passed as their raw Text with no parsing here, so empty or non-numeric entries are handed on
    ''' unchanged. Each return code goes into iret and is overwritten by the next call, so one
    ''' failed write does not stop the rest.
    ''' </summary>
    Private Sub EinkommensSteuer_Berechnung_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs)
        Dim iret As Integer
        ' Section and key strings are the entry names in the settings file. Renaming one, or
        ' correcting a spelling such as "Versorung", stores the value under a different entry.
        iret = INIFile.Schreiben("Steuern", "Brutto", Text13.Text, 1)
        iret = INIFile.Schreiben("Steuern", "VWL", Text19.Text, 1)
        iret = INIFile.Schreiben("Steuern", "sonstige", Text36.Text, 1)
        iret = INIFile.Schreiben("Steuern", "Versorung", Text37.Text, 1)
        iret = INIFile.Schreiben("Steuern", "Freibetrag", Text24.Text, 1)
        iret = INIFile.Schreiben("Steuern", "Soli", Text20.Text, 1)
        iret = INIFile.Schreiben("Steuern", "KST", Text18.Text, 1)
        iret = INIFile.Schreiben("Steuern", "KV_Prozent", Text17.Text, 1)
        iret = INIFile.Schreiben("Steuern", "KV_Pauschal", Text38.Text, 1)
        iret = INIFile.Schreiben("Steuern", "RV", Text16.Text, 1)
        iret = INIFile.Schreiben("Steuern", "ALO", Text15.Text, 1)
        iret = INIFile.Schreiben("Steuern", "PV", Text14.Text, 1)
        iret = INIFile.Schreiben("Steuern", "VWL_Auszahlung", Text12.Text, 1)
        ' The check boxes pass their Checked Boolean rather than text, so these entries take
        ' whatever form Schreiben produces for a Boolean.
        iret = INIFile.Schreiben("Steuern", "Minijob", sevCheck1.Checked, 1)
        iret = INIFile.Schreiben("Steuern", "Sachsen", sevCheck2.Checked, 1)
        iret = INIFile.Schreiben("Steuern", "kinderlos", sevCheck3.Checked, 1)
        iret = INIFile.Schreiben("Steuern", "ueber64", sevCheck4.Checked, 1)
        iret = INIFile.Schreiben("Steuern", "Ost", sevCheck5.Checked, 1)
        iret = INIFile.Schreiben("Steuern", "besondereTabelle", sevCheck6.Checked, 1)
        ' The mode is written from the MInt_KV_Art field, not from a control, so the saved value
        ' is whatever that field last held.
        iret = INIFile.Schreiben("Steuern", "KV_Art", MInt_KV_Art, 1)

        ' ab hier Vermietung und Verpachtung

        iret = INIFile.Schreiben("Finanzierung", "Kaufpreis", Text41.Text, 1)
        iret = INIFile.Schreiben("Finanzierung", "Grundsteuer", Text42.Text, 1)
        iret = INIFile.Schreiben("Finanzierung", "Finanzsumme", Text46.Text, 1)
        iret = INIFile.Schreiben("Finanzierung", "Zinssatz", Text44.Text, 1)
        ' The combo box is saved by its displayed Text, not its SelectedIndex, so an entry typed
        ' in or changed in the list is stored as shown.
        iret = INIFile.Schreiben("Finanzierung", "Zinsbindung", Combo8.Text, 1)
        iret = INIFile.Schreiben("Finanzierung", "ZinssatzAnschluss", Text49.Text, 1)
        iret = INIFile.Schreiben("Finanzierung", "Laufzeit", Text45.Text, 1)
        iret = INIFile.Schreiben("Finanzierung", "Miete", Text47.Text, 1)
        iret = INIFile.Schreiben("Finanzierung", "Niessbrauch", Text50.Text, 1)
        ' Tilgungsart, AFAArt and Splitting come from form-level integer fields, like KV_Art,
        ' rather than from control state.
        iret = INIFile.Schreiben("Finanzierung", "Tilgungsart", MInt_TilgungsArt, 1)
        iret = INIFile.Schreiben("Finanzierung", "Tilgung", Combo7.Text, 1)
        iret = INIFile.Schreiben("Finanzierung", "AFAArt", MInt_AfaArt, 1)
        iret = INIFile.Schreiben("Finanzierung", "Einkommen", Text48.Text, 1)
        iret = INIFile.Schreiben("Finanzierung", "Splitting", MInt_Splitting, 1)

        ' The Neu and Alt groups form three rows, 0 to 2, each of Von, Bis and AFA. The same digit
        ' across Von, Bis and AFA belongs to one row, so renaming or adding a row means changing
        ' all three keys together.
        iret = INIFile.Schreiben("Finanzierung", "NeuVon0", NeuVon0.Text, 1)
        iret = INIFile.Schreiben("Finanzierung", "NeuVon1", NeuVon1.Text, 1)
        iret = INIFile.Schreiben("Finanzierung", "NeuVon2", NeuVon2.Text, 1)

        iret = INIFile.Schreiben("Finanzierung", "NeuBis0", NeuBis0.Text, 1)
        iret = INIFile.Schreiben("Finanzierung", "NeuBis1", NeuBis1.Text, 1)
        iret = INIFile.Schreiben("Finanzierung", "NeuBis2", NeuBis2.Text, 1)

        iret = INIFile.Schreiben("Finanzierung", "NeuAFA0", NeuAFA0.Text, 1)
        iret = INIFile.Schreiben("Finanzierung", "NeuAFA1", NeuAFA1.Text, 1)
        iret = INIFile.Schreiben("Finanzierung", "NeuAFA2", NeuAFA2.Text, 1)


        iret = INIFile.Schreiben("Finanzierung", "AltVon0", AltVon0.Text, 1)
        iret = INIFile.Schreiben("Finanzierung", "AltVon1", AltVon1.Text, 1)
        iret = INIFile.Schreiben("Finanzierung", "AltVon2", AltVon2.Text, 1)

        iret = INIFile.Schreiben("Finanzierung", "AltBis0", AltBis0.Text, 1)
        iret = INIFile.Schreiben("Finanzierung", "AltBis1", AltBis1.Text, 1)
        iret = INIFile.Schreiben("Finanzierung", "AltBis2", AltBis2.Text, 1)

        iret = INIFile.Schreiben("Finanzierung", "AltAFA0", AltAFA0.Text, 1)
        iret = INIFile.Schreiben("Finanzierung", "AltAFA1", AltAFA1.Text, 1)
        iret = INIFile.Schreiben("Finanzierung", "AltAFA2", AltAFA2.Text, 1)

    End Sub

    ''' <summary>
    ''' FormClosing is raised before FormClosed, so the window position is stored while the form
    ''' still has its bounds. The key "EST_Berechnung" is the name the coordinates are filed under.
    ''' </summary>
    Private Sub EinkommensSteuer_Berechnung_FormClosing(sender As Object, e As FormClosingEventArgs)
        FIMANKoordinaten.Fenster_Koordinaten_speichern("EST_Berechnung", Me)
    End Sub

    ''' <summary>
    ''' Applies the colour theme to the form and its titles, buttons and ribbon. Every call passes
    ''' FormArt.MDI_Kind, so the styling matches a child window of the MDI parent.
    ''' </summary>
    Sub FarbenFestlegen()
        ' Double buffering paints the form off-screen first, which cuts flicker once the
        ' background and fonts below are restyled.
        Me.DoubleBuffered = True
        Me.Opacity = FIMANFarben.Opacity_auslesen
        ' Form-wide background and font changes run first, and the per-control title and button
        ' calls follow. Whatever those later calls set on the same controls is what remains.
        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.MDI_Kind)
        FIMANFarben.SchriftanpassungenAlle(Me, FormArt.MDI_Kind)
        FIMANFarben.TitelAnpassung(lblTitelAnnuitaetenDarlehen, FormArt.MDI_Kind)
        FIMANFarben.TitelAnpassung(lblTitelEffektivzins, FormArt.MDI_Kind)
        FIMANFarben.TitelAnpassung(lblTitelEinleitung, FormArt.MDI_Kind)
        FIMANFarben.TitelAnpassung(lblTitelKFZNutzung, FormArt.MDI_Kind)
        FIMANFarben.TitelAnpassung(lblTitelMonatlZinseszinsrechnung, FormArt.MDI_Kind)
        FIMANFarben.TitelAnpassung(lblTitelProgressionstabelle, FormArt.MDI_Kind)
        FIMANFarben.TitelAnpassung(lblTitelVermietung, FormArt.MDI_Kind)
        FIMANFarben.TitelAnpassung(lblTitelZinsenzinsrechnung, FormArt.MDI_Kind)
        ' Only these five buttons get button styling. A new button added to the form keeps the
        ' form-wide styling unless it is added here.
        FIMANFarben.ButtonAnpassung(SSCommand1, FormArt.MDI_Kind, False)
        FIMANFarben.ButtonAnpassung(SSCommand2, FormArt.MDI_Kind, False)
        FIMANFarben.ButtonAnpassung(BtnBerechnen, FormArt.MDI_Kind, False)
        FIMANFarben.ButtonAnpassung(SSCommand4, FormArt.MDI_Kind, False)
        FIMANFarben.ButtonAnpassung(SSCommand5, FormArt.MDI_Kind, False)
        FIMANFarben.RibbonAnpassung(Ribbon1, False, False, 200)
    End Sub
    ''' <summary>
    ''' The ribbon buttons each show their calculator panel and hide the others.
    ''' </summary>
    Private Sub Panel_anzeigen(LPan_Anzeige As Panel)
        For Each LPan As Panel In {PanLohnsteuer, PanZinseszinsrechnung, PanEffektivzins, PanAnnuitaetenDarlehen, PanZinseszinsrechnungMonatl,
                                   PanEinkommenssteuerSplitting, PanVermietungVerpachtung, PanKFZNutzung, PanInfo}
            LPan.Visible = LPan Is LPan_Anzeige
        Next
        LPan_Anzeige.BringToFront()
    End Sub

    Private Sub BtnLohnsteuer_Click(sender As Object, e As EventArgs) Handles BtnLohnsteuer.Click
        Panel_anzeigen(PanLohnsteuer)
    End Sub

    Private Sub BtnEinkommenssteuer_Click(sender As Object, e As EventArgs) Handles BtnEinkommenssteuer.Click
        Panel_anzeigen(PanEinkommenssteuerSplitting)
    End Sub

    Private Sub BtnKFZNutzung_Click(sender As Object, e As EventArgs) Handles BtnKFZNutzung.Click
        Panel_anzeigen(PanKFZNutzung)
    End Sub

    Private Sub BtnZinseszins_Click(sender As Object, e As EventArgs) Handles BtnZinseszins.Click
        Panel_anzeigen(PanZinseszinsrechnung)
    End Sub

    Private Sub BtnRatenzahlung_Click(sender As Object, e As EventArgs) Handles BtnRatenzahlung.Click
        Panel_anzeigen(PanZinseszinsrechnungMonatl)
    End Sub

    Private Sub BtnEffektivzins_Click(sender As Object, e As EventArgs) Handles BtnEffektivzins.Click
        Panel_anzeigen(PanEffektivzins)
    End Sub

    Private Sub BtnAnnuitaeten_Click(sender As Object, e As EventArgs) Handles BtnAnnuitaeten.Click
        Panel_anzeigen(PanAnnuitaetenDarlehen)
    End Sub

    Private Sub BtnVermietungVerpachtung_Click(sender As Object, e As EventArgs) Handles BtnVermietungVerpachtung.Click
        Panel_anzeigen(PanVermietungVerpachtung)
    End Sub

    Private Sub BtnModul_Click(sender As Object, e As EventArgs) Handles BtnModul.Click
        Me.Close()
    End Sub

    Private Sub BtnHilfe_Click(sender As Object, e As EventArgs) Handles BtnHilfe.Click
        Onlinehilfe_anzeigen("ONLINE_HILFE_Steuern")
    End Sub

    Private Sub RbAssistent_Click(sender As Object, e As EventArgs) Handles RbAssistent.Click
        Dim LFor_Hilfe As New AssistentAllgemein
        LFor_Hilfe.ModulName = "Assistent für 'Steuer- und Zinsrechner'"
        LFor_Hilfe.ModulVerwendung = "'Steuer- und Zinsrechner' verwenden"
        LFor_Hilfe.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'Steuer- und Zinsrechner'"
        LFor_Hilfe.Info = "Oben im Menü den Rechner wählen: Lohnsteuer, Einkommensteuer, KFZ-Nutzung, Zinseszins, Ratenzahlung, Effektivzins, Annuitäten oder Vermietung."
        LFor_Hilfe.Show()
        HelperModul.Vordergrund(LFor_Hilfe, HelperModul.VordergrundArt.BringToFront)
    End Sub

    ''' <summary>
    ''' Basic table (Splitting_JaNein0) gives MInt_Splitting 1, splitting table 2, which
    ''' EinkommensSteuer_Betrag takes as the divisor.
    ''' </summary>
    Private Sub Splitting_JaNein_Click(sender As Object, e As EventArgs) Handles Splitting_JaNein0.Click, Splitting_JaNein1.Click
        MInt_Splitting = If(sender Is Splitting_JaNein1, 2, 1)
    End Sub

    Private Sub TilgungsArt_Click(sender As Object, e As EventArgs) Handles TilgungsArt0.Click, TilgungsArt1.Click
        MInt_TilgungsArt = If(sender Is TilgungsArt1, 1, 0)
    End Sub

    Private Sub sevOption_Click(sender As Object, e As EventArgs) Handles sevOption10.Click, sevOption11.Click
        MInt_KV_Art = If(sender Is sevOption11, 1, 0)
    End Sub

    ''' <summary>
    ''' The income tax page's and the wage tax page's year boxes offer the years with a tariff, as the Vermietung page's.
    ''' The calculators' panels lie on top of each other: the introduction shows alone until one is chosen.
    ''' </summary>
    Private Sub EinkommensSteuer_Berechnung_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        EinkommensSteuer_Jahre(CboJahreEinkommensSteuer)
        EinkommensSteuer_Jahre(Combo6)
        Panel_anzeigen(PanInfo)
    End Sub

    ''' <summary>
    ''' Income tax of the income in TxtEinkommensSteuerEinkommen for the chosen year (the current
    ''' year without a choice), with the table chosen by Splitting_JaNein.
    ''' </summary>
    Private Sub BtnSteuerBerechnen_Click(sender As Object, e As EventArgs) Handles BtnSteuerBerechnen.Click
        Dim LDou_Einkommen As Double = ConvertToDouble(TxtEinkommensSteuerEinkommen.Text)
        Dim LStr_Jahr As String = If(Trim(CboJahreEinkommensSteuer.Text) <> "", Trim(CboJahreEinkommensSteuer.Text), Year(Now).ToString)
        Dim LDou_Steuer As Double = EinkommensSteuer_Betrag(Math.Max(MInt_Splitting, 1), LDou_Einkommen, LDou_Einkommen, LStr_Jahr)
        MsgBox("Einkommensteuer " & LStr_Jahr & ": " & Format(LDou_Steuer, "#,##0.00"), MsgBoxStyle.Information, "Einkommensteuer")
    End Sub

    ''' <summary>
    ''' Wage tax of one pay period through LohnSteuer_Betrag into the first result field (Label37).
    ''' Gross is Text13 plus the employer's VWL in Text19; class Combo1 (1 without a choice), child
    ''' allowances Combo2, pay period Combo3 (list position + 1: year, month, week, day; none:
    ''' year), months of pension Combo5, year Combo6; health rate Text17 in % when sevOption10
    ''' (MInt_KV_Art 0) is set.
    ''' </summary>
    Private Sub BtnBerechnen_Click(sender As Object, e As EventArgs) Handles BtnBerechnen.Click
        Dim LInt_Klasse As Integer = If(Val(Combo1.Text) > 0, CInt(Val(Combo1.Text)), 1)
        Dim LDou_KV As Double = If(MInt_KV_Art = 0, ConvertToDouble(Text17.Text) / 100, 0)
        Dim LDou_Lohnsteuer As Double = LohnSteuer_Betrag(LInt_Klasse, ConvertToDouble(Text13.Text) + ConvertToDouble(Text19.Text), Combo6.Text,
                                                          sevCheck6.Checked, Val(Combo2.Text), ConvertToDouble(Text18.Text), LDou_KV, sevCheck5.Checked,
                                                          sevCheck4.Checked, ConvertToDouble(Text24.Text), ConvertToDouble(Text37.Text), CInt(Val(Combo5.Text)), 0,
                                                          ConvertToDouble(Text36.Text), sevCheck1.Checked, sevCheck2.Checked, sevCheck3.Checked, Combo3.SelectedIndex + 1)
        Label37.Text = Format(LDou_Lohnsteuer, "#,##0.00")
    End Sub

    ''' <summary>
    ''' The help buttons of the wage tax panel open the module's online help, as BtnHilfe does.
    ''' </summary>
    Private Sub Lohnsteuer_Hilfe_Click(sender As Object, e As EventArgs) Handles roCommand1.Click, roCommand2.Click, roCommand3.Click, Command30.Click
        Onlinehilfe_anzeigen("ONLINE_HILFE_Steuern")
    End Sub

    ''' <summary>
    ''' Zinseszins: capital Text2 at Text3 % a year for Text4 years gives the end capital Text5 and
    ''' the interest Text6.
    ''' </summary>
    Private Sub SSCommand1_Click(sender As Object, e As EventArgs) Handles SSCommand1.Click
        Dim LDou_Kapital As Double = ConvertToDouble(Text2.Text)
        Dim LDou_Ende As Double = LDou_Kapital * (1 + ConvertToDouble(Text3.Text) / 100) ^ ConvertToDouble(Text4.Text)
        Text5.Text = Format(LDou_Ende, "#,##0.00")
        Text6.Text = Format(LDou_Ende - LDou_Kapital, "#,##0.00")
    End Sub

    ''' <summary>
    ''' Monthly compound interest: start capital Text7 and a rate Text8 paid at each month's end,
    ''' Text9 % a year credited monthly, Text10 years. End capital Text11, payments Text21, interest
    ''' Text22; List1 holds year, payments so far and capital.
    ''' </summary>
    Private Sub SSCommand2_Click(sender As Object, e As EventArgs) Handles SSCommand2.Click
        Dim LDou_Kapital As Double = ConvertToDouble(Text7.Text)
        Dim LDou_Rate As Double = ConvertToDouble(Text8.Text)
        Dim LDou_Einzahlung As Double = LDou_Kapital
        List1.Items.Clear()
        For LInt_Jahr As Integer = 1 To CInt(Math.Min(ConvertToDouble(Text10.Text), MInt_FinanzierungMax))
            For LInt_Monat As Integer = 1 To MonateProJahr
                LDou_Kapital = LDou_Kapital * (1 + ConvertToDouble(Text9.Text) / 1200) + LDou_Rate
                LDou_Einzahlung += LDou_Rate
            Next
            List1.Items.Add(New ListViewItem({LInt_Jahr.ToString, Format(LDou_Einzahlung, "#,##0.00"), Format(LDou_Kapital, "#,##0.00")}))
        Next
        Text11.Text = Format(LDou_Kapital, "#,##0.00")
        Text21.Text = Format(LDou_Einzahlung, "#,##0.00")
        Text22.Text = Format(LDou_Kapital - LDou_Einzahlung, "#,##0.00")
    End Sub

    ''' <summary>
    ''' Annuity loan: loan Text26, interest Text23 % and first repayment Text25 % a year give the
    ''' constant yearly annuity Text27 and monthly rate Text40; List2 shows year, interest,
    ''' repayment, annuity and remaining debt until paid off, or for Text28 years when set, whose
    ''' remaining debt goes to Text39. A change of interest, repayment or years recomputes.
    ''' </summary>
    Private Sub Annuitaeten_berechnen(sender As Object, e As EventArgs) Handles SSCommand4.Click, Text23.TextChanged, Text25.TextChanged, Text28.TextChanged
        Dim LDou_Rest As Double = ConvertToDouble(Text26.Text)
        Dim LDou_Zins As Double = ConvertToDouble(Text23.Text)
        Dim LDou_Annuitaet As Double = LDou_Rest * (LDou_Zins + ConvertToDouble(Text25.Text)) / 100
        Dim LInt_Jahre As Integer = If(ConvertToDouble(Text28.Text) > 0, CInt(Math.Min(ConvertToDouble(Text28.Text), MInt_FinanzierungMax)), MInt_FinanzierungMax)
        Text27.Text = Format(LDou_Annuitaet, "#,##0.00")
        Text40.Text = Format(LDou_Annuitaet / MonateProJahr, "#,##0.00")
        List2.Items.Clear()
        For LInt_Jahr As Integer = 1 To LInt_Jahre
            If LDou_Rest <= 0.005 Or LDou_Annuitaet <= LDou_Rest * LDou_Zins / 100 Then Exit For
            Dim LDou_Zinsen As Double = LDou_Rest * LDou_Zins / 100
            Dim LDou_Tilgung As Double = Math.Min(LDou_Annuitaet - LDou_Zinsen, LDou_Rest)
            LDou_Rest -= LDou_Tilgung
            List2.Items.Add(New ListViewItem({LInt_Jahr.ToString, Format(LDou_Zinsen, "#,##0.00"), Format(LDou_Tilgung, "#,##0.00"),
                                              Format(LDou_Zinsen + LDou_Tilgung, "#,##0.00"), Format(LDou_Rest, "#,##0.00")}))
        Next
        Text39.Text = Format(LDou_Rest, "#,##0.00")
    End Sub

    ''' <summary>
    ''' Effective interest of an instalment credit: amount Text29, nominal rate Text30 % a year,
    ''' Text31 months, fee Text32 and discount Text33 % of the amount kept back at payout. Monthly
    ''' rate to Label67; the yearly effective rate ((1 + i)^12 - 1, i found by halving) to Label65.
    ''' </summary>
    Private Sub SSCommand5_Click(sender As Object, e As EventArgs) Handles SSCommand5.Click
        Dim LDou_Kredit As Double = ConvertToDouble(Text29.Text)
        Dim LDou_q As Double = ConvertToDouble(Text30.Text) / 1200
        Dim LInt_Monate As Integer = CInt(ConvertToDouble(Text31.Text))
        If LDou_Kredit <= 0 Or LInt_Monate <= 0 Then Exit Sub
        Dim LDou_Rate As Double = If(LDou_q > 0, LDou_Kredit * LDou_q / (1 - (1 + LDou_q) ^ -LInt_Monate), LDou_Kredit / LInt_Monate)
        Dim LDou_Auszahlung As Double = LDou_Kredit - ConvertToDouble(Text32.Text) - LDou_Kredit * ConvertToDouble(Text33.Text) / 100
        Dim LDou_Unten As Double = 0, LDou_Oben As Double = 1
        For LInt_Schritt As Integer = 1 To 100
            Dim LDou_i As Double = (LDou_Unten + LDou_Oben) / 2
            If LDou_Rate * (1 - (1 + LDou_i) ^ -LInt_Monate) / LDou_i > LDou_Auszahlung Then LDou_Unten = LDou_i Else LDou_Oben = LDou_i
        Next
        Label67.Text = Format(LDou_Rate, "#,##0.00")
        Label65.Text = Format(((1 + LDou_Unten) ^ MonateProJahr - 1) * 100, "#,##0.00")
    End Sub

    ''' <summary>
    ''' Private use of a company car by the 1 % rule: list price Text35, distance home-work Text34
    ''' km; the monthly benefit (1 % plus 0.03 % per km of the list price) goes to Label73.
    ''' </summary>
    Private Sub Command1_Click(sender As Object, e As EventArgs) Handles Command1.Click
        Dim LDou_Listenpreis As Double = ConvertToDouble(Text35.Text)
        Label73.Text = Format(LDou_Listenpreis * (0.01 + 0.0003 * ConvertToDouble(Text34.Text)), "#,##0.00")
    End Sub

    ''' <summary>
    ''' Letting: for each year of the term Text45 the loan Text46 bears Text44 % (Text49 % after the
    ''' fixed years in Combo8) and is repaid by Combo7 % of the loan, as constant annuity with
    ''' TilgungsArt1, else as fixed repayment. Depreciation of the price Text41 follows the new (Neu)
    ''' or old building rows (Alt, AFABauArt1): year from, year to, % a year. Income of a year is
    ''' the monthly rent Text47 x 12 less interest, depreciation and property tax Text42. The years
    ''' go to JahreAuflisten; Text51 shows the change of income tax in the first year (tax year
    ''' Combo11) at the income Text48, with the table set by Splitting_JaNein.
    ''' </summary>
    Private Sub roCommand4_Click(sender As Object, e As EventArgs) Handles roCommand4.Click
        Dim LInt_Jahre As Integer = CInt(Math.Min(ConvertToDouble(Text45.Text), MInt_FinanzierungMax))
        If LInt_Jahre < 1 Then Exit Sub
        MInt_AfaArt = If(AFABauArt1.Checked, 1, 0)
        ReDim MDou_FinanzierungTilgung(LInt_Jahre), MDou_FinanzierungZinsen(LInt_Jahre), MDou_FinanzierungRestSchuld(LInt_Jahre), MDou_FinanzierungAfa(LInt_Jahre), MDou_Miete(LInt_Jahre)
        Dim LDou_Rest As Double = ConvertToDouble(Text46.Text)
        Dim LDou_Tilgung As Double = LDou_Rest * Val(Combo7.Text) / 100
        Dim LDou_Annuitaet As Double = LDou_Rest * ConvertToDouble(Text44.Text) / 100 + LDou_Tilgung
        Dim LTxt_Afa As TextBox(,) = If(MInt_AfaArt = 1, {{AltVon0, AltBis0, AltAFA0}, {AltVon1, AltBis1, AltAFA1}, {AltVon2, AltBis2, AltAFA2}},
                                                         {{NeuVon0, NeuBis0, NeuAFA0}, {NeuVon1, NeuBis1, NeuAFA1}, {NeuVon2, NeuBis2, NeuAFA2}})
        JahreAuflisten.Items.Clear()
        For LInt_Jahr As Integer = 1 To LInt_Jahre
            Dim LDou_Zins As Double = If(Val(Combo8.Text) > 0 And LInt_Jahr > Val(Combo8.Text) And ConvertToDouble(Text49.Text) > 0, ConvertToDouble(Text49.Text), ConvertToDouble(Text44.Text))
            MDou_FinanzierungZinsen(LInt_Jahr) = LDou_Rest * LDou_Zins / 100
            MDou_FinanzierungTilgung(LInt_Jahr) = Math.Max(Math.Min(If(TilgungsArt1.Checked, LDou_Annuitaet - MDou_FinanzierungZinsen(LInt_Jahr), LDou_Tilgung), LDou_Rest), 0)
            LDou_Rest -= MDou_FinanzierungTilgung(LInt_Jahr)
            MDou_FinanzierungRestSchuld(LInt_Jahr) = LDou_Rest
            For LInt_Zeile As Integer = 0 To 2
                If LInt_Jahr >= Val(LTxt_Afa(LInt_Zeile, 0).Text) And LInt_Jahr <= Val(LTxt_Afa(LInt_Zeile, 1).Text) Then
                    MDou_FinanzierungAfa(LInt_Jahr) = ConvertToDouble(Text41.Text) * ConvertToDouble(LTxt_Afa(LInt_Zeile, 2).Text) / 100
                End If
            Next
            MDou_Miete(LInt_Jahr) = ConvertToDouble(Text47.Text) * MonateProJahr
            JahreAuflisten.Items.Add(LInt_Jahr.ToString)
        Next
        JahreAuflisten.SelectedIndex = 0
        If Combo11.Items.Count = 0 Then EinkommensSteuer_Jahre(Combo11)
        Dim LDou_Einkommen As Double = ConvertToDouble(Text48.Text)
        Dim LDou_Mit As Double = LDou_Einkommen + MDou_Miete(1) - MDou_FinanzierungZinsen(1) - MDou_FinanzierungAfa(1) - ConvertToDouble(Text42.Text)
        Dim LInt_Tabelle As Integer = Math.Max(MInt_Splitting, 1)
        Text51.Text = Format(EinkommensSteuer_Betrag(LInt_Tabelle, LDou_Mit, LDou_Mit, Combo11.Text) - EinkommensSteuer_Betrag(LInt_Tabelle, LDou_Einkommen, LDou_Einkommen, Combo11.Text), "#,##0.00")
    End Sub
End Class
