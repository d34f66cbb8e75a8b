''' <summary>
''' Assistant of the exchange file (DTA) that Ueberweisungs_Modul.Aufrufen_Überweisungen_DTA opens:
''' own bank, drive, kind of file and payment key, currency and printouts. "Durchführen" sets the
''' DTA globals and GBoo_DTA_durchführen; closing it any other way leaves GBoo_DTA_durchführen False.
''' </summary>
Public Class überweisungen_DTA_Assistent
    Inherits Form

    Private ReadOnly CboBank As New ComboBox With {.Location = New Point(160, 12), .Width = 240, .DropDownStyle = ComboBoxStyle.DropDownList}
    Private ReadOnly CboLaufwerk As New ComboBox With {.Location = New Point(160, 42), .Width = 240, .Text = "A:\"}
    Private ReadOnly CboZahlungArt As New ComboBox With {.Location = New Point(160, 72), .Width = 240, .DropDownStyle = ComboBoxStyle.DropDownList}
    Private ReadOnly RbGutschrift As New RadioButton With {.Text = "Gutschrift", .Location = New Point(160, 102), .Checked = True}
    Private ReadOnly RbLastschrift As New RadioButton With {.Text = "Lastschrift", .Location = New Point(280, 102)}
    Private ReadOnly PanDiskette As New Panel With {.Location = New Point(160, 130), .Size = New Size(240, 26)}
    Private ReadOnly RbKundendiskette As New RadioButton With {.Text = "Kundendiskette", .Location = New Point(0, 2), .Checked = True, .Width = 120}
    Private ReadOnly RbBankdiskette As New RadioButton With {.Text = "Bankdiskette", .Location = New Point(120, 2)}
    Private ReadOnly CboWaehrung As New ComboBox With {.Location = New Point(160, 160), .Width = 240, .DropDownStyle = ComboBoxStyle.DropDownList}
    Private ReadOnly ChkZettelKopie As New CheckBox With {.Text = "Begleitzettel mit Kopie", .Location = New Point(160, 190), .Width = 240}
    Private ReadOnly ChkAbsenderKopf As New CheckBox With {.Text = "Absender im Kopf", .Location = New Point(160, 214), .Width = 240}
    Private ReadOnly ChkKontrolListe As New CheckBox With {.Text = "Kontrolliste drucken", .Location = New Point(160, 238), .Width = 240}
    Private WithEvents BtnDurchfuehren As New Button With {.Text = "Durchführen", .Location = New Point(220, 272), .Width = 90}
    Private WithEvents BtnAbbrechen As New Button With {.Text = "Abbrechen", .Location = New Point(316, 272), .Width = 84, .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Text = "Datenträgeraustausch (DTA)"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        MaximizeBox = False
        MinimizeBox = False
        ClientSize = New Size(414, 308)
        Dim LInt_Zeile As Integer = 0
        For Each LStr_Text As String In {"Eigene Bank", "Laufwerk", "Textschlüssel", "Art", "Diskette", "Währung"}
            Controls.Add(New Label With {.Text = LStr_Text, .Location = New Point(12, 15 + LInt_Zeile * 30), .Width = 140})
            LInt_Zeile += 1
        Next
        ' The list positions are GInt_Überweisung_ZahlungArt; the keys are the ones the file takes.
        CboZahlungArt.Items.AddRange({"04000", "05000", "05005", "05006", "05008", "05015", "51000", "53000", "54XXJ", "56000"})
        ' Position 0 writes a blank currency mark, position 1 the mark "1".
        CboWaehrung.Items.AddRange({"DM", "Euro"})
        PanDiskette.Controls.AddRange(New Control() {RbKundendiskette, RbBankdiskette})
        Controls.AddRange(New Control() {CboBank, CboLaufwerk, CboZahlungArt, RbGutschrift, RbLastschrift, PanDiskette, CboWaehrung,
                                         ChkZettelKopie, ChkAbsenderKopf, ChkKontrolListe, BtnDurchfuehren, BtnAbbrechen})
        CancelButton = BtnAbbrechen
    End Sub

    Private Sub überweisungen_DTA_Assistent_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GBoo_DTA_durchführen = False
        CboBank.Items.Clear()
        Try
            For Each LBank As FIMANEigeneBank In FIMANEigeneBank.Liste(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                CboBank.Items.Add(LBank.Bank)
            Next
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "überweisungen_DTA_Assistent_Load", ex, ex.Message, True, True, False)
        End Try
        If CboBank.Items.Count > 0 Then CboBank.SelectedIndex = 0
        If GStr_DTA_LW <> "" Then CboLaufwerk.Text = GStr_DTA_LW
        CboZahlungArt.SelectedIndex = Math.Max(0, Math.Min(GInt_Überweisung_ZahlungArt, CboZahlungArt.Items.Count - 1))
        CboWaehrung.SelectedIndex = If(GInt_Währung_DTA_Nummer = 0, 0, 1)
        RbLastschrift.Checked = GInt_Überweisung_Gutschrift <> 0
        RbBankdiskette.Checked = GInt_Überweisung_Kundendiskette <> 0
        ChkZettelKopie.Checked = GBoo_Überweisung_Zettel_Kopie
        ChkAbsenderKopf.Checked = GBoo_Überweisung_Absender_Kopf
        ChkKontrolListe.Checked = GBoo_Überweisung_KontrolListe
    End Sub

    Private Sub BtnDurchfuehren_Click(sender As Object, e As EventArgs) Handles BtnDurchfuehren.Click
        GStr_DTA_Bank = CboBank.Text
        GStr_DTA_LW = CboLaufwerk.Text
        GInt_Überweisung_ZahlungArt = CboZahlungArt.SelectedIndex
        GInt_Überweisung_Gutschrift = If(RbGutschrift.Checked, 0, 1)
        GInt_Überweisung_Kundendiskette = If(RbKundendiskette.Checked, 0, 1)
        GInt_Währung_DTA_Nummer = CboWaehrung.SelectedIndex
        GBoo_Überweisung_Zettel_Kopie = ChkZettelKopie.Checked
        GBoo_Überweisung_Absender_Kopf = ChkAbsenderKopf.Checked
        GBoo_Überweisung_KontrolListe = ChkKontrolListe.Checked
        GBoo_DTA_durchführen = True
        Close()
    End Sub

    Private Sub BtnAbbrechen_Click(sender As Object, e As EventArgs) Handles BtnAbbrechen.Click
        Close()
    End Sub

End Class
