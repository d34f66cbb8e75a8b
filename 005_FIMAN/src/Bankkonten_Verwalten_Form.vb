''' <summary>
''' The own bank accounts (table EigeneBanken): list, add, change and delete. The ribbon reaches
''' these through Bankkonten_Ribbon_Auswertung.
''' </summary>
Public Class Bankkonten_Verwalten_Form

    ' The record shown in the fields; NR 0 means a new one.
    Private MCla_Bank As New FIMANEigeneBank
    Private tp As New TabPage(My.Resources.SpracheRessource.strBankkontenVerwalten)
    Private pForm As Hauptmenue_MDIForm

    Private Sub Bankkonten_Verwalten_Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pForm = Hauptmenue_Steuerung_Modul.TabSteuerung(pForm, Me, tp)
        Banken_auflisten()
    End Sub

    ''' <summary>Tells the main window that the bank accounts are the active module, with their ribbon.</summary>
    Private Sub Bankkonten_Verwalten_Form_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Dim LMen_Anzeige As New FIMANAnsicht
        LMen_Anzeige.Titel = My.Resources.SpracheRessource.strBankkontenVerwalten
        LMen_Anzeige.TabStart = True
        LMen_Anzeige.GroupModul = True
        LMen_Anzeige.TextExit = My.Resources.SpracheRessource.strModulBeenden
        LMen_Anzeige.GroupEditieren = True
        LMen_Anzeige.GroupEditierenNeu = True
        LMen_Anzeige.GroupEditierenHinzufuegen = True
        LMen_Anzeige.GroupEditierenAendern = True
        LMen_Anzeige.GroupEditierenLoeschen = True
        LMen_Anzeige.TextNeu = "neues Bankkonto"
        LMen_Anzeige.TextHinzufuegen = "Bankkonto hinzufügen"
        LMen_Anzeige.TextAendern = "Bankkonto ändern"
        LMen_Anzeige.TextLoeschen = "Bankkonto löschen"
        LMen_Anzeige.GroupAktionen = True
        LMen_Anzeige.GroupAktion1 = True
        LMen_Anzeige.TextAktion1 = "Konten-Info"
        LMen_Anzeige.Assistent = True
        Hauptmenue_MDIForm.SetMode(LMen_Anzeige)
        Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(My.Resources.SpracheRessource.strBankkontenVerwalten, Modul.Bankkonten, True, pForm, tp)
    End Sub

    Private Sub Bankkonten_Verwalten_Form_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Hauptmenue_Steuerung_Modul.TabSteuerungRemove(pForm, tp)
    End Sub

    Public Sub Modul_beenden()
        Me.Close()
    End Sub

    Public Sub Felder_loeschen()
        MCla_Bank = New FIMANEigeneBank
        For Each LTxt As TextBox In {txtBezeichnung, txtBank, txtBLZ, txtKonto, txtIBAN, txtBIC, txtNummer}
            LTxt.Text = ""
        Next
        lblKontenZeile.Text = "0"
        lblKontenKlasse.Text = "0"
    End Sub

    Public Sub Banken_auflisten()
        Try
            LvBanken.Items.Clear()
            For Each LBank As FIMANEigeneBank In FIMANEigeneBank.Liste(GSQLServer, GMandant)
                Dim LItem As New ListViewItem(LBank.Bezeichnung)
                LItem.SubItems.AddRange({LBank.Bank, LBank.BLZ, LBank.Konto, LBank.IBAN, LBank.BIC, LBank.Nummer})
                LItem.Tag = LBank.NR
                LvBanken.Items.Add(LItem)
            Next
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Bankkonten_Verwalten_Form:Banken_auflisten", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Public Sub Banken_hinzufuegen()
        Felder_uebernehmen()
        MCla_Bank.NR = 0
        If MCla_Bank.Add(GSQLServer, GMandant) Then
            Felder_loeschen()
            Banken_auflisten()
        End If
    End Sub

    Public Sub Banken_aendern()
        If MCla_Bank.NR > 0 Then
            Felder_uebernehmen()
            If MCla_Bank.Change(GSQLServer, GMandant) Then Banken_auflisten()
        End If
    End Sub

    Public Sub Banken_loeschen()
        If MCla_Bank.NR > 0 Then
            If MsgBox("Wollen Sie dieses Bankkonto wirklich löschen ?", vbYesNo, "Bankkonto löschen") = vbYes Then
                If MCla_Bank.delete(GSQLServer, GMandant) Then
                    Felder_loeschen()
                    Banken_auflisten()
                End If
            End If
        End If
    End Sub

    Public Sub Hilfe_Assistent()
        Dim LFor_Hilfe As New AssistentAllgemein
        Dim Modulname As String = "Bankkonten verwalten"
        LFor_Hilfe.ModulName = "Assistent für '" & Modulname & "'"
        LFor_Hilfe.ModulVerwendung = "'" & Modulname & "' verwenden"
        LFor_Hilfe.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'" & Modulname & "'"
        LFor_Hilfe.Info = "Sie sehen hier Ihre eigenen Bankkonten und das Sachkonto, auf das jedes gebucht wird."
        LFor_Hilfe.OfflineHilfe = "OFFLINE_HILFE_Bankkonten"
        LFor_Hilfe.Show()
    End Sub

    ''' <summary>The fields go into the record; its other values (DTA, HBCI, PIN) stay as read.</summary>
    Private Sub Felder_uebernehmen()
        MCla_Bank.Bezeichnung = txtBezeichnung.Text
        MCla_Bank.Bank = txtBank.Text
        MCla_Bank.BLZ = txtBLZ.Text
        MCla_Bank.Konto = txtKonto.Text
        MCla_Bank.IBAN = txtIBAN.Text.Replace(" ", "")
        MCla_Bank.BIC = txtBIC.Text.Replace(" ", "")
        MCla_Bank.Nummer = txtNummer.Text
    End Sub

    Private Sub LvBanken_Click(sender As Object, e As EventArgs) Handles LvBanken.Click
        Try
            Dim LCla_Bank As New FIMANEigeneBank
            If LCla_Bank.read(Get_Tag(LvBanken), GSQLServer, GMandant) Then
                MCla_Bank = LCla_Bank
                txtBezeichnung.Text = LCla_Bank.Bezeichnung
                txtBank.Text = LCla_Bank.Bank
                txtBLZ.Text = LCla_Bank.BLZ
                txtKonto.Text = LCla_Bank.Konto
                txtIBAN.Text = LCla_Bank.IBAN
                txtBIC.Text = LCla_Bank.BIC
                txtNummer.Text = LCla_Bank.Nummer
                ' Row and class of the booking account, for the account info of the ribbon.
                If KontenplanDatenbank_suchen(GStr_BuchungsJahr, LCla_Bank.Nummer, GSQLServer) Then
                    lblKontenZeile.Text = GInt_Konto_Suche_Zeile.ToString
                    lblKontenKlasse.Text = GInt_Konto_Suche_Klasse.ToString
                End If
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Bankkonten_Verwalten_Form:LvBanken_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub

End Class
