Imports FIMAN
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Drawing.Text

Namespace Global.FIMAN
Partial Public Class Immobilien_Verwaltung
    Inherits System.Windows.Forms.Form


#Region " STAMMDATEN"
    ''' <summary>
    ''' Text colours apply only to the selected text, or to what is typed next when nothing is
    ''' selected. The background buttons below recolour the whole box.
    ''' </summary>
    Private Sub BtnStammdatenBemerkungSchriftWeiss_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStammdatenBemerkungSchriftWeiss.Click
        RtbStammdatenBemerkungen.SelectionColor = Color.White
    End Sub
    Private Sub BtnStammdatenBemerkungSchriftSchwarz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStammdatenBemerkungSchriftSchwarz.Click
        RtbStammdatenBemerkungen.SelectionColor = Color.Black
    End Sub
    Private Sub BtnStammdatenBemerkungSchriftBlau_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStammdatenBemerkungSchriftBlau.Click
        RtbStammdatenBemerkungen.SelectionColor = Color.Blue
    End Sub
    Private Sub BtnStammdatenBemerkungHintergrundSchwarz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStammdatenBemerkungHintergrundSchwarz.Click
        RtbStammdatenBemerkungen.BackColor = Color.Black
    End Sub
    Private Sub BtnStammdatenBemerkungHintergrundGrau_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStammdatenBemerkungHintergrundGrau.Click
        RtbStammdatenBemerkungen.BackColor = Color.Gray
    End Sub
    Private Sub BtnStammdatenBemerkungHintergrundWeiss_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStammdatenBemerkungHintergrundWeiss.Click
        RtbStammdatenBemerkungen.BackColor = Color.White
    End Sub

    Private Sub BtnStammdatenBemerkungSchrift_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnStammdatenBemerkungSchrift.Click
        Dim Font As New FontDialog
        Font.ShowColor = True
        ' The dialog only offers sizes from 8 to 20 points.
        Font.MinSize = 8
        Font.MaxSize = 20
        If Font.ShowDialog = Windows.Forms.DialogResult.OK Then
            RtbStammdatenBemerkungen.SelectionFont = New System.Drawing.Font(Font.Font.Name, Font.Font.Size, Font.Font.Style)
            RtbStammdatenBemerkungen.SelectionColor = Font.Color
        End If
    End Sub

    Private Sub BtnRefreshAbrechnungen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefreshAbrechnungen.Click
        MInt_Immobilien_Nummer = Immobilien_Modul.IMMOBILIENStamm_Auswahl(FIMANDatenbank.GSQLServer, LbImmobilienobjekte.Text)
        ' Zero or less means no property matched the list box text, and the statements list is not
        ' refreshed.
        If MInt_Immobilien_Nummer > 0 Then Call Abrechnungen_auflisten()
    End Sub

    Private Sub BtnVerbrauchRechnerKostenEinheit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnVerbrauchRechnerKostenEinheit.Click
        Dim Verbrauch As Double = HelperModul.ConvertToDouble(TxtAbrechnungVerbrauch.Text)
        Dim Gesamtkosten As Double = HelperModul.ConvertToDouble(TxtAbrechnungGesamtkosten.Text)
        ' Double division does not throw, so a consumption of zero gives Infinity (or NaN if the
        ' total is zero too) instead of an error. Example: a total of 120 over a consumption of 40
        ' gives 3 per unit.
        Dim Kostenpreis As Double = Gesamtkosten / Verbrauch
        TxtAbrechnungKosten.Text = Helper.Zahlformat(Kostenpreis, 0, False, False, 4)
    End Sub

    Private Sub BtnVerbrauchRechnerGesamtkosten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnVerbrauchRechnerGesamtkosten.Click
        Dim Verbrauch As Double = HelperModul.ConvertToDouble(TxtAbrechnungVerbrauch.Text)
        Dim Einheitspreis As Double = HelperModul.ConvertToDouble(TxtAbrechnungKosten.Text)
        ' This is the reverse of the unit price calculation. Example: a consumption of 40 at 3 per
        ' unit gives 120.
        Dim Kostenpreis As Double = Verbrauch * Einheitspreis
        TxtAbrechnungGesamtkosten.Text = Helper.Zahlformat(Kostenpreis, 0, False, False, 4)
    End Sub

    Private Sub BtnAdresseBewohner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdresseBewohner.Click
        Try
            ' This overwrites the shared GSQLServer, which the refresh buttons below also pass to
            ' IMMOBILIENStamm_Auswahl.
            FIMANDatenbank.GSQLServer = Adressen_Modul.Draveno_Datenbank_oeffnen(True, True)
            Dim Name As String
            Dim Nr As String
            Name = INIFile.Auslesen("Draveno_Zwischenspeicher", "Schluessel", "", 9)
            Nr = INIFile.Auslesen("Draveno_Zwischenspeicher", "nr", "", 9)
            ' Only the number decides whether an address was picked. When it is empty, both Text
            ' and Tag are cleared so no earlier choice remains, even if a name was read.
            If Nr <> "" Then
                TxtStammdatenBewohner.Text = Name
                TxtStammdatenBewohner.Tag = Nr
            Else
                TxtStammdatenBewohner.Text = ""
                TxtStammdatenBewohner.Tag = ""
            End If
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Immobilien_Verwaltung:BtnAdresseBewohner_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub BtnAdresseVerwalter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdresseVerwalter.Click
        Try
            FIMANDatenbank.GSQLServer = Adressen_Modul.Draveno_Datenbank_oeffnen(True, True)
            Dim Name As String
            Dim Nr As String
            Name = INIFile.Auslesen("Draveno_Zwischenspeicher", "Schluessel", "", 9)
            Nr = INIFile.Auslesen("Draveno_Zwischenspeicher", "nr", "", 9)
            If Nr <> "" Then
                TxtStammdatenVerwalter.Text = Name
                TxtStammdatenVerwalter.Tag = Nr
            Else
                TxtStammdatenVerwalter.Text = ""
                TxtStammdatenVerwalter.Tag = ""
            End If
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Immobilien_Verwaltung:BtnAdresseVerwalter_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub
#End Region

#Region "ZÄHLER "
    Private Sub BtnRefreshZaehler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefreshZaehler.Click
        MInt_Immobilien_Nummer = Immobilien_Modul.IMMOBILIENStamm_Auswahl(FIMANDatenbank.GSQLServer, LbImmobilienobjekte.Text)
        ' Same lookup as for statements. The meters are only listed for a positive property
        ' number.
        If MInt_Immobilien_Nummer > 0 Then Call Zaehler_auflisten()
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs)
        PanZaehlerGrafik.Visible = False
    End Sub
#End Region

End Class
End Namespace
