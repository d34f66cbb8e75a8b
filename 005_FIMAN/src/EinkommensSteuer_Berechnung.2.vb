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
    ''' Income tax of the income in TxtEinkommensSteuerEinkommen for the chosen year (the current
    ''' year without a choice), with the table chosen by Splitting_JaNein.
    ''' </summary>
    Private Sub BtnSteuerBerechnen_Click(sender As Object, e As EventArgs) Handles BtnSteuerBerechnen.Click
        Dim LDou_Einkommen As Double = ConvertToDouble(TxtEinkommensSteuerEinkommen.Text)
        Dim LStr_Jahr As String = If(Trim(CboJahreEinkommensSteuer.Text) <> "", Trim(CboJahreEinkommensSteuer.Text), Year(Now).ToString)
        Dim LDou_Steuer As Double = EinkommensSteuer_Betrag(Math.Max(MInt_Splitting, 1), LDou_Einkommen, LDou_Einkommen, LStr_Jahr)
        MsgBox("Einkommensteuer " & LStr_Jahr & ": " & Format(LDou_Steuer, "#,##0.00"), MsgBoxStyle.Information, "Einkommensteuer")
    End Sub
End Class
