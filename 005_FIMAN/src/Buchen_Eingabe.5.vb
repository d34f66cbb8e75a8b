Imports System.IO

Imports FIMAN.FIMANAdresse
Imports FIMAN.FIMANDatenbank
Imports FIMAN.FIMANMandant
Imports FIMAN.FIMANWaehrung
Imports FIMAN.FIMANParameter
Imports FIMAN.FIMANKontenplan
Imports FIMAN.Zugriffe_Modul
Imports FIMAN.Fehler
Imports FIMAN.Adressen_Modul
Imports FIMAN.FIBU_Global
Imports FIMAN.FIBU_Modul
Imports FIMAN.OP_Modul
Imports FIMAN.Aktien_Modul
Imports FIMAN.Help
Imports FIMAN.HelperModul

Partial Public Class Buchen_Eingabe
    Inherits System.Windows.Forms.Form


    Public Sub Op_Anzeige_Soll(LInt_op_nr As Integer, LInt_op_klasse As Integer)
        Try


            Buchung_Anzeigen()

            ' Group 0 reads the simple structure key and any other group reads the complex one.
            ' The same choice is repeated in every lookup in this class.
            If GInt_Konten_Arten_Gruppe = 0 Then
                MStr_GliederungsPunkt = T_BilanzGliederung_Art(KontoDB(LInt_op_nr, LInt_op_klasse).Kontenart_Gliederung_einfach, GInt_Konten_Arten_Gruppe).ART2
            Else
                MStr_GliederungsPunkt = T_BilanzGliederung_Art(KontoDB(LInt_op_nr, LInt_op_klasse).Kontenart_Gliederung_komplex, GInt_Konten_Arten_Gruppe).ART2
            End If

            ' Only structure codes 00010 and 00011 switch to open-item kind 1. The address is
            ' loaded only when the account has an ad_ID above 0; otherwise the address box keeps
            ' its previous text.
            If (MStr_GliederungsPunkt = "00010") Or (MStr_GliederungsPunkt = "00011") Then
                OPD_Fenster()

                If KontoDB(LInt_op_nr, LInt_op_klasse).ad_ID > 0 Then
                    Adresse_aus_DB_lesen(KontoDB(LInt_op_nr, LInt_op_klasse).ad_ID)

                    Dim LStr_Schlüssel As String = GT_Adressen_Daten.SCHLUESSEL

                    Adresse_Schluessel_ID(GT_Adressen_Daten.NR, txtAdresseSchluessel, GSQLServer, GMandant)
                End If
            End If

        Catch ex As Exception
            Anzeige("ERROR", "Buchen_Eingabe:Op_Anzeige_Soll", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Both open-item modes pre-check CbTerminBuchen; only Befehl9_Click resets the kind to 0.
    ''' </summary>
    Private Sub OPK_Fenster()
        MInt_Offene_Posten_Art = 2

        CbTerminBuchen.Checked = True
    End Sub

    Private Sub OPD_Fenster()
        MInt_Offene_Posten_Art = 1

        CbTerminBuchen.Checked = True
    End Sub


    Public Sub Op_Anzeige_Haben(LInt_op_nr As Integer, LInt_op_klasse As Integer)
        Try

            Buchung_Anzeigen()

            If GInt_Konten_Arten_Gruppe = 0 Then
                MStr_GliederungsPunkt = T_BilanzGliederung_Art(KontoDB(LInt_op_nr, LInt_op_klasse).Kontenart_Gliederung_einfach, GInt_Konten_Arten_Gruppe).ART2
            Else
                MStr_GliederungsPunkt = T_BilanzGliederung_Art(KontoDB(LInt_op_nr, LInt_op_klasse).Kontenart_Gliederung_komplex, GInt_Konten_Arten_Gruppe).ART2
            End If

            ' This mirrors Op_Anzeige_Soll, but uses codes 00100 and 00101, open-item kind 2, and
            ' the address box of the double-entry tab.
            If (MStr_GliederungsPunkt = "00100") Or (MStr_GliederungsPunkt = "00101") Then
                OPK_Fenster()

                If KontoDB(LInt_op_nr, LInt_op_klasse).ad_ID > 0 Then
                    Adresse_aus_DB_lesen(KontoDB(LInt_op_nr, LInt_op_klasse).ad_ID)

                    Adresse_Schluessel_ID(GT_Adressen_Daten.NR, TxtAdresseSchluesselDoppelbuchung, GSQLServer, GMandant)
                End If
            End If
        Catch ex As Exception
            Anzeige("ERROR", "Buchen_Eingabe:Op_Anzeige_Haben", ex, ex.Message, True, True, False)
        End Try

    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboKontoHabenErstellung.SelectedIndexChanged
        Try

            Dim LStr_Konto_Haben As String = CboKontoHabenErstellung.Text
            Dim LStr_Waehrung As String = cboWaehrungEB.Text

            Dim LStr_UstKonto As String

            If Kontopruefen(GStr_BuchungsJahr, LStr_Konto_Haben) Then

                LblKontoBeschreibungHaben.Text = KontoDB(GInt_Konto_Suche_Zeile, GInt_Konto_Suche_Klasse).Namen1

                If SaldenListe_Summen_ermitteln(GStr_BuchungsJahr, GInt_Konto_Suche_Zeile, GInt_Konto_Suche_Klasse) Then
                    ' The old balance is Soll minus Haben: Soll 500 and Haben 200 give 300.
                    LblKontostandHabenAlt.Text = Helper.Zahlformat(T_SaldenListe_Saldo.SUMME_SOLL - T_SaldenListe_Saldo.SUMME_HABEN, ZAHLFORMAT_ART.Wahl, True, LStr_Waehrung, 2)
                End If
            Else
                LblKontoBeschreibungHaben.Text = "?"
            End If

            ' This runs even when Kontopruefen fails, using whatever row and class the search
            ' globals hold at that moment.
            Op_Anzeige_Haben(GInt_Konto_Suche_Zeile, GInt_Konto_Suche_Klasse)

            LStr_UstKonto = ""

            ' MBoo_UeberweisenErlaubt is True only when Verbindlichkeitskonto returns a non-empty
            ' account number for the entered Haben account.
            LStr_UstKonto = Verbindlichkeitskonto(CboKontoHabenErstellung.Text)

            If LStr_UstKonto <> "" Then
                MBoo_UeberweisenErlaubt = True
            Else
                MBoo_UeberweisenErlaubt = False
            End If


        Catch ex As Exception
            Anzeige("ERROR", "Buchen_Eingabe:cboHabenkonto_SelectedIndexChanged", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' This handler also fires on TextChanged, so the account lookup and the open-item check rerun
    ''' on every keystroke.
    ''' </summary>
    Private Sub ComboBox3_SelectedValueChanged(sender As Object, e As EventArgs) Handles CboKontoHabenErstellung.SelectedValueChanged, CboKontoHabenErstellung.TextChanged
        ComboBox3_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub ComboBox2_SelectedValueChanged(sender As Object, e As EventArgs) Handles CboKontoSollErstellung.SelectedValueChanged, CboKontoSollErstellung.TextChanged
        ComboBox2_SelectedIndexChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Soll side of ComboBox3_SelectedIndexChanged: name and old balance of the Soll account, and
    ''' the open-item view for it.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboKontoSollErstellung.SelectedIndexChanged
        Try
            Dim LStr_Waehrung As String = cboWaehrungEB.Text
            If Kontopruefen(GStr_BuchungsJahr, CboKontoSollErstellung.Text) Then
                LblKontoBeschreibungSoll.Text = KontoDB(GInt_Konto_Suche_Zeile, GInt_Konto_Suche_Klasse).Namen1
                If SaldenListe_Summen_ermitteln(GStr_BuchungsJahr, GInt_Konto_Suche_Zeile, GInt_Konto_Suche_Klasse) Then
                    LblKontostandSollAlt.Text = Helper.Zahlformat(T_SaldenListe_Saldo.SUMME_SOLL - T_SaldenListe_Saldo.SUMME_HABEN, ZAHLFORMAT_ART.Wahl, True, LStr_Waehrung, 2)
                End If
            Else
                LblKontoBeschreibungSoll.Text = "?"
            End If
            Op_Anzeige_Soll(GInt_Konto_Suche_Zeile, GInt_Konto_Suche_Klasse)
        Catch ex As Exception
            Anzeige("ERROR", "Buchen_Eingabe:cboSollkonto_SelectedIndexChanged", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Entering a field of the single booking selects its text, as a mouse click does.
    ''' </summary>
    Private Sub Einzelbuchung_GotFocus(sender As Object, e As EventArgs) Handles CboKontoHabenErstellung.GotFocus, CboKontoSollErstellung.GotFocus, Text3.GotFocus, txtBeleg.GotFocus, txtBetrag.GotFocus, txtText1.GotFocus, txtText2.GotFocus, txtText3.GotFocus
        If TypeOf sender Is TextBox Then
            DirectCast(sender, TextBox).SelectAll()
        ElseIf TypeOf sender Is ComboBox Then
            DirectCast(sender, ComboBox).SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Leaving a field of the single booking, or picking a tax key, refreshes the preview.
    ''' </summary>
    Private Sub Einzelbuchung_LostFocus(sender As Object, e As EventArgs) Handles CboKontoHabenErstellung.LostFocus, CboKontoSollErstellung.LostFocus, Text3.LostFocus, dtpEinzelbuchungen.LostFocus, txtBeleg.LostFocus, txtBetrag.LostFocus, txtText1.LostFocus, txtText2.LostFocus, txtText3.LostFocus, List5.LostFocus, List5.Click
        Buchung_Anzeigen()
    End Sub

    ''' <summary>
    ''' The booking type buttons (Option1) set GInt_Buchungsart_Ist to their index.
    ''' </summary>
    Private Sub rbBuchungsart_Click(sender As Object, e As EventArgs) Handles rbBuchungsart0.Click, rbBuchungsart1.Click, rbBuchungsart2.Click, rbBuchungsart3.Click
        GInt_Buchungsart_Ist = Option1.IndexOf(DirectCast(sender, RadioButton))
        Buchung_Anzeigen()
    End Sub

    ''' <summary>
    ''' The VAT buttons (Option3D1) set MInt_Umsatzsteuer_Art to their index.
    ''' </summary>
    Private Sub RadioButton_Click(sender As Object, e As EventArgs) Handles RadioButton1.Click, RadioButton2.Click
        MInt_Umsatzsteuer_Art = Option3D1.IndexOf(DirectCast(sender, RadioButton))
        Buchung_Anzeigen()
    End Sub

    ''' <summary>
    ''' Posts the split booking of the page Doppelbuchungen (rows 1 to 8) and clears the preview.
    ''' </summary>
    Private Sub Doppelbuchen_nach_Click()
        Try
            Dim LDou_Soll(7), LDou_Haben(7) As Double
            For I As Integer = 0 To 7
                LDou_Soll(I) = If(IsNumeric(Betrag_S(I).Text), CDbl(Betrag_S(I).Text), 0)
                LDou_Haben(I) = If(IsNumeric(Betrag_H(I).Text), CDbl(Betrag_H(I).Text), 0)
            Next
            If Splittbuchung_buchen(txtBelegDB.Text.Trim, Format(dtpDoppelbuchungen.Value, "dd.MM.yyyy"),
                                    Combo_S.Select(Function(c) c.Text).ToArray, LDou_Soll, Combo_H.Select(Function(c) c.Text).ToArray, LDou_Haben,
                                    txtZusatzText1.Text, txtZusatzText2.Text, Text_3(0).Text, cboWaehrungDB.Text,
                                    Buchungsquelle_ART.Doppelbuchung, LvLetzteBuchungen) > 0 Then
                For I As Integer = 0 To 7
                    Betrag_S(I).Text = ""
                    Betrag_H(I).Text = ""
                Next
                List_Buch_Leer()
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Buchen_Eingabe:Doppelbuchen_nach_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the eight preview rows of List_Buch.
    ''' </summary>
    Private Sub List_Buch_Leer()
        For LInt_Zeile As Integer = 0 To 7
            List_Buch(LInt_Zeile, "", "", "", "", 0, 0, "", cboWaehrungEB.Text)
        Next
    End Sub


    Private Sub TextBox3_MouseDown(sender As Object, e As MouseEventArgs) Handles txtBetrag.MouseDown
        txtBetrag.SelectAll()
    End Sub

    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles txtBetrag.TextChanged
        Try

            Dim LDbl_Betrag As Double

            ' A non-numeric amount returns early and leaves both new-balance labels as they were.
            If Not IsNumeric(txtBetrag.Text) Then
                Exit Sub
            End If

            LDbl_Betrag = Convert.ToDouble(txtBetrag.Text)

            If Not IsNumeric(LblKontostandSollAlt.Text) Then
                LblKontostandSollNeu.Text = ""
            Else
                ' The Soll side adds the amount and the Haben side subtracts it. With old balances
                ' of 100 on both sides and an amount of 25, Soll shows 125 and Haben shows 75. A
                ' non-numeric old balance blanks the matching new label.
                LblKontostandSollNeu.Text = Helper.Zahlformat(Convert.ToDouble(LblKontostandSollAlt.Text) + LDbl_Betrag, ZAHLFORMAT_ART.Wahl, True, False, 2)
            End If

            If Not IsNumeric(LblKontostandHabenAlt.Text) Then
                LblKontostandHabenNeu.Text = ""
            Else
                LblKontostandHabenNeu.Text = Helper.Zahlformat(Convert.ToDouble(LblKontostandHabenAlt.Text) - LDbl_Betrag, ZAHLFORMAT_ART.Wahl, True, False, 2)
            End If

            If ConvertToDouble(LblKontostandHabenAlt.Text) - LDbl_Betrag < 0 Then
                If GInt_Konten_Arten_Gruppe = 0 Then
                    MStr_GliederungsPunkt = T_BilanzGliederung_Art(KontoDB(GInt_Konto_Suche_Zeile, GInt_Konto_Suche_Klasse).Kontenart_Gliederung_einfach, GInt_Konten_Arten_Gruppe).ART2
                Else
                    MStr_GliederungsPunkt = T_BilanzGliederung_Art(KontoDB(GInt_Konto_Suche_Zeile, GInt_Konto_Suche_Klasse).Kontenart_Gliederung_komplex, GInt_Konten_Arten_Gruppe).ART2
                End If
                If MStr_GliederungsPunkt = "01000" Then
                End If
            Else
            End If


        Catch ex As Exception
            Anzeige("ERROR", "Buchen_Eingabe:txtBetrag_TextChanged", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs)

        Hinzufuegen()
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs)
        BuchenPruefen_Click()
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs)
        Hilfe_Assistent()

    End Sub


    Public Sub Buchen_Kontenplan()
        Try
            ' Codes above 10 do nothing at all: no window opens and no message appears.
            ' Kein_Zugriff is shown only for codes up to 10 whose KONTENPLAN flag is off.
            If Not (GInt_ZugangsBerechtigungs_Code_Nr > 10) Then
                If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).KONTENPLAN Then
                    Kontenplan_Kurz.Show()
                    Kontenplan_Kurz.BringToFront()
                Else
                    Kein_Zugriff()
                End If
            End If
        Catch ex As Exception
            Anzeige("ERROR", "Buchen_Eingabe:Buchen_Kontenplan", ex, ex.Message, True, True, False)
        End Try
    End Sub


    Public Sub Zwischenspeichern()
        ' The visible tab is identified by comparing Name, not by object identity.
        If MPag_Ansicht.Name = pagEinzelbuchungen.Name Then
            'Buchung einfügen
            If Not KontoSperre(GStr_BuchungsJahr, CboKontoSollErstellung.Text) And
                Not KontoSperre(GStr_BuchungsJahr, CboKontoSollAusgleich.Text) And
                Not KontoSperre(GStr_BuchungsJahr, CboKontoHabenErstellung.Text) And
                Not KontoSperre(GStr_BuchungsJahr, CboKontoHabenAusgleich.Text) Then

                Dim LClassM As New FIMANJournal

                ' A non-numeric amount is parked as 0 instead of rejecting the entry.
                If IsNumeric(txtBetrag.Text) = False Then
                    LClassM.BetragEinzelbuchung = 0
                Else
                    LClassM.BetragEinzelbuchung = Convert.ToDouble(txtBetrag.Text)
                End If
                LClassM.Beleg = txtBeleg.Text
                LClassM.Datum = dtpEinzelbuchungen.Value()
                LClassM.SollKontoEinzelbuchung_Erstellung = CboKontoSollErstellung.Text
                LClassM.SollKontoEinzelbuchung_Ausgleich = CboKontoSollAusgleich.Text
                LClassM.HabenKontoEinzelbuchung_Erstellung = CboKontoHabenErstellung.Text
                LClassM.HabenKontoEinzelbuchung_Ausgleich = CboKontoHabenAusgleich.Text
                LClassM.Text1 = txtText1.Text
                LClassM.Text2 = txtText2.Text
                LClassM.Text3 = txtText3.Text
                LClassM.Adresse_Schluessel = Adresse_Schluessel_Name(txtAdresseSchluessel)
                LClassM.Waehrung = cboWaehrungEB.Text
                LClassM.Steuerrelevanz = ChkSteuerrelevanz.Checked
                LClassM.SteuerrelevanzKategorie = CboSteuerrelevanzKategorie.Text

                ' The form is cleared and the list refreshed only when AddTemporary returns a
                ' positive value. On failure the input stays in place so it can be retried.
                If LClassM.AddTemporary(GSQLServer, GMandant) > 0 Then
                    Loeschen_nach_Click(pagEinzelbuchungen)

                    Zwischengespeichert_auflisten()
                Else
                    Info_Zeile("ERROR", "Die Buchung konnte nicht zwischengespeichert werden.", "", False)
                End If

            Else
                MsgBox("Es existiert eine Kontosperre, daher ist die Buchung nicht möglich !", MsgBoxStyle.Critical, "Zwischenspeichern")
            End If
        ElseIf MPag_Ansicht.Name = pagDoppelbuchungen.Name Then
            Noch_Nicht_Planung("Doppelbuchungen werden noch nicht zwischengespeichert.")
        End If
    End Sub

    Public Sub Stapelbuchungen(LStr_FileName As String)
        Dim LWert_Boolean As Boolean
        Dim LStr_Box As String
        Dim openFileDialog1 As OpenFileDialog
        Dim LDia_Result As DialogResult

        'StreamReader Deklarationen
        Dim MyFileStream As StreamReader
        Dim StrZeile As String
        Dim StrSplit() As String
        Dim LInt_Anzahl As Integer

        Dim LInt_Buchungsnummer As Integer

        '*************************************************************************************
        MsgBox("Aufbau einer Datei für Stapelbuchungen:" & NewLine() &
               "Beleg;Datum;Konto-Soll;Konto-Haben;Betrag;Währung;Text 1;Text 2;Text 3")

        ' A file name passed in skips the dialog. Cancelling the dialog leaves before anything is
        ' read or closed.
        If LStr_FileName = "" Then
            openFileDialog1 = New OpenFileDialog
            With openFileDialog1
                .Title = "Import-Datei laden ..."
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
                .Filter = "Alle Dateien|*.*"
                .Multiselect = False
                .SupportMultiDottedExtensions = True
            End With

            LDia_Result = openFileDialog1.ShowDialog
            If LDia_Result = Windows.Forms.DialogResult.OK Then
                LStr_FileName = openFileDialog1.FileName
            Else
                LStr_FileName = ""
                Exit Sub
            End If
        End If

        If LStr_FileName <> "" Then
            'Suche das Konto in Zeile und Spalte
            konten_schliessen()

            LInt_Anzahl = 0

            Try

                'Lesen der Datei
                MyFileStream = New StreamReader(LStr_FileName, System.Text.Encoding.Default)
                StrZeile = String.Empty
                Do Until MyFileStream.EndOfStream
                    LWert_Boolean = True
                    StrZeile = MyFileStream.ReadLine
                    If StrZeile.IndexOf(";") < 0 Then
                        'nicht vorhanden
                    Else
                        StrSplit = StrZeile.Split(";"c)
                        ' Only lines that split into exactly 9 fields are imported. A trailing
                        ' semicolon gives 10 fields, and a semicolon inside a text gives more, so
                        ' such lines are dropped without any message.
                        If StrSplit.Length = 9 Then


                            '0 - Beleg
                            '1 - Datum
                            '2 - Konto-Soll
                            '3 - Konto-Haben
                            '4 - Betrag 
                            '5 - Währung
                            '6 - Text 1
                            '7 - Text 2
                            '8 - Text 3

                            Dim OneJournal As New FIMANJournal
                            Wait(1)

                            OneJournal.Beleg = StrSplit(0)

                            ' A date or amount that fails to parse only clears LWert_Boolean. The
                            ' line is then skipped silently, with neither a log entry nor an info
                            ' line.
                            If Not (Date.TryParse(PunktUmwandlung(StrSplit(1)), OneJournal.Datum)) Then
                                LWert_Boolean = False
                            End If

                            OneJournal.SollKontoEinzelbuchung_Erstellung = StrSplit(2)
                            OneJournal.HabenKontoEinzelbuchung_Erstellung = StrSplit(3)
                            If Not (Double.TryParse(PunktUmwandlung(StrSplit(4)), OneJournal.BetragEinzelbuchung)) Then
                                LWert_Boolean = False
                            End If
                            OneJournal.Waehrung = StrSplit(5)
                            OneJournal.Text1 = StrSplit(6)
                            OneJournal.Text2 = StrSplit(7)
                            OneJournal.Text3 = StrSplit(8)
                            ' Every imported line is posted with source 18, whatever the file
                            ' contains.
                            OneJournal.Buchungsquelle = 18
                            '------------------------------------------------------------------------
                            If LWert_Boolean Then
                                ' Each line is posted as soon as it is read. An exception later in
                                ' the file ends the loop, but the lines already posted stay
                                ' posted. The Ausgleich accounts, address key and tax fields are
                                ' never set from the file, so whatever a new FIMANJournal holds
                                ' for them is passed to Buchen_Ust.
                                LInt_Buchungsnummer = Buchen_Ust(OneJournal.Beleg, OneJournal.Datum.ToShortDateString, OneJournal.SollKontoEinzelbuchung_Erstellung, OneJournal.HabenKontoEinzelbuchung_Erstellung,
                                            OneJournal.SollKontoEinzelbuchung_Ausgleich, OneJournal.HabenKontoEinzelbuchung_Ausgleich,
                                            OneJournal.BetragEinzelbuchung, OneJournal.Text1, OneJournal.Text2, OneJournal.Text3,
                                            OneJournal.Waehrung, OneJournal.Adresse_Schluessel, OneJournal.Buchungsquelle,
                                            OneJournal.Steuerrelevanz, OneJournal.SteuerrelevanzKategorie)
                                If LInt_Buchungsnummer > 0 Then
                                    LStr_Box = "Stapelbuchung war erfolgreich, Buchungsnummer:" & CStr(LInt_Buchungsnummer)

                                    Info_Zeile("INFO", LStr_Box, "", False)
                                    '-----------------------------------------------------------------------
                                Else
                                    ' The raw input line is appended to the log entry so a failed
                                    ' booking can be traced back to its place in the file.
                                    FIMANLogging.WriteErrorLog("ERROR", "Stapelbuchungen", "Stapelbuchung war nicht erfolgreich, Buchungsnummer:" & CStr(LInt_Buchungsnummer) & " / " & StrZeile)
                                    LStr_Box = "Stapelbuchung war nicht erfolgreich, Buchungsnummer:" & CStr(LInt_Buchungsnummer) & " / " & StrZeile

                                    Info_Zeile("ERROR", LStr_Box, "", False)
                                    '-----------------------------------------------------------------------
                                End If
                            Else
                                'Daten sind nicht korrekt in der Textdatei
                            End If
                        End If
                        '-----------------------------------------------------------------------
                    End If

                Loop


            Catch ex As Exception
                Anzeige("ERROR", "Buchen_Eingabe:Stapelbuchungen", ex, ex.Message, True, True, False)
            Finally
                ' The reader is Nothing if the StreamReader constructor threw, so it is checked
                ' before closing. Closing here also releases the file after a mid-file exception.
                If MyFileStream IsNot Nothing Then
                    MyFileStream.Close()
                End If
            End Try


        End If

    End Sub


    Private Sub TextBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles txtBeleg.MouseDown
        txtBeleg.SelectAll()
    End Sub

    Private Sub TextBox10_LostFocus(sender As Object, e As EventArgs) Handles txtBetragSoll2.LostFocus

        Doppelbuchung_anzeigen()
    End Sub

    Private Sub TextBox10_MouseDown(sender As Object, e As MouseEventArgs) Handles txtBetragSoll2.MouseDown
        txtBetragSoll2.SelectAll()
    End Sub

    Private Sub TextBox11_LostFocus(sender As Object, e As EventArgs) Handles txtBetragSoll3.LostFocus

        Doppelbuchung_anzeigen()
    End Sub

    Private Sub TextBox11_MouseDown(sender As Object, e As MouseEventArgs) Handles txtBetragSoll3.MouseDown
        txtBetragSoll3.SelectAll()
    End Sub

    Private Sub TextBox12_LostFocus(sender As Object, e As EventArgs) Handles txtBetragSoll4.LostFocus

        Doppelbuchung_anzeigen()
    End Sub

    Private Sub TextBox12_MouseDown(sender As Object, e As MouseEventArgs) Handles txtBetragSoll4.MouseDown
        txtBetragSoll4.SelectAll()
    End Sub

    Private Sub TextBox13_LostFocus(sender As Object, e As EventArgs) Handles txtBetragHaben1.LostFocus

        Doppelbuchung_anzeigen()
    End Sub

    Private Sub TextBox13_MouseDown(sender As Object, e As MouseEventArgs) Handles txtBetragHaben1.MouseDown
        txtBetragHaben1.SelectAll()
    End Sub

    Private Sub TextBox14_LostFocus(sender As Object, e As EventArgs) Handles txtBetragHaben2.LostFocus

        Doppelbuchung_anzeigen()
    End Sub

    Private Sub TextBox14_MouseDown(sender As Object, e As MouseEventArgs) Handles txtBetragHaben2.MouseDown
        txtBetragHaben2.SelectAll()
    End Sub

    Private Sub TextBox15_LostFocus(sender As Object, e As EventArgs) Handles txtBetragHaben3.LostFocus

        Doppelbuchung_anzeigen()
    End Sub

    Private Sub TextBox15_MouseDown(sender As Object, e As MouseEventArgs) Handles txtBetragHaben3.MouseDown
        txtBetragHaben3.SelectAll()
    End Sub

    Private Sub TextBox16_LostFocus(sender As Object, e As EventArgs) Handles txtBetragHaben4.LostFocus

        Doppelbuchung_anzeigen()
    End Sub

    Private Sub TextBox16_MouseDown(sender As Object, e As MouseEventArgs) Handles txtBetragHaben4.MouseDown
        txtBetragHaben4.SelectAll()
    End Sub

    Private Sub TextBox17_LostFocus(sender As Object, e As EventArgs) Handles txtZusatzText3_1.LostFocus

        Doppelbuchung_anzeigen()
    End Sub

    Private Sub TextBox17_MouseDown(sender As Object, e As MouseEventArgs) Handles txtZusatzText3_1.MouseDown
        txtZusatzText3_1.SelectAll()
    End Sub

    Private Sub TextBox18_LostFocus(sender As Object, e As EventArgs) Handles txtZusatzText3_2.LostFocus

        Doppelbuchung_anzeigen()
    End Sub

    Private Sub TextBox18_MouseDown(sender As Object, e As MouseEventArgs) Handles txtZusatzText3_2.MouseDown
        txtZusatzText3_2.SelectAll()
    End Sub

    Private Sub TextBox19_LostFocus(sender As Object, e As EventArgs) Handles txtZusatzText3_3.LostFocus

        Doppelbuchung_anzeigen()
    End Sub

    Private Sub TextBox19_MouseDown(sender As Object, e As MouseEventArgs) Handles txtZusatzText3_3.MouseDown
        txtZusatzText3_3.SelectAll()
    End Sub



    Private Sub TextBox2_MouseDown(sender As Object, e As MouseEventArgs) Handles Text3.MouseDown
        Text3.SelectAll()
    End Sub

    Private Sub TextBox20_LostFocus(sender As Object, e As EventArgs) Handles txtZusatzText3_4.LostFocus

        Doppelbuchung_anzeigen()
    End Sub

    Private Sub TextBox20_MouseDown(sender As Object, e As MouseEventArgs) Handles txtZusatzText3_4.MouseDown
        txtZusatzText3_4.SelectAll()
    End Sub

    Private Sub TextBox21_LostFocus(sender As Object, e As EventArgs) Handles txtZusatzText2.LostFocus

        Doppelbuchung_anzeigen()
    End Sub

    Private Sub TextBox21_MouseDown(sender As Object, e As MouseEventArgs) Handles txtZusatzText2.MouseDown
        txtZusatzText2.SelectAll()
    End Sub

    Private Sub TextBox4_MouseDown(sender As Object, e As MouseEventArgs) Handles txtText1.MouseDown
        txtText1.SelectAll()
    End Sub

    Private Sub TextBox5_MouseDown(sender As Object, e As MouseEventArgs) Handles txtText2.MouseDown
        txtText2.SelectAll()
    End Sub

    Private Sub TextBox6_MouseDown(sender As Object, e As MouseEventArgs) Handles txtText3.MouseDown
        txtText3.SelectAll()
    End Sub

    Private Sub TextBox7_LostFocus(sender As Object, e As EventArgs) Handles txtZusatzText1.LostFocus

        Doppelbuchung_anzeigen()
    End Sub

    Private Sub TextBox7_MouseDown(sender As Object, e As MouseEventArgs) Handles txtZusatzText1.MouseDown
        txtZusatzText1.SelectAll()
    End Sub

    Private Sub TextBox8_LostFocus(sender As Object, e As EventArgs) Handles txtBelegDB.LostFocus

        Doppelbuchung_anzeigen()
    End Sub

    Private Sub TextBox8_MouseDown(sender As Object, e As MouseEventArgs) Handles txtBelegDB.MouseDown
        txtBelegDB.SelectAll()
    End Sub

    Private Sub TextBox9_LostFocus(sender As Object, e As EventArgs) Handles txtBetragSoll1.LostFocus

        Doppelbuchung_anzeigen()
    End Sub

    Private Sub TextBox9_MouseDown(sender As Object, e As MouseEventArgs) Handles txtBetragSoll1.MouseDown
        txtBetragSoll1.SelectAll()
    End Sub

    Public Sub Buchen_prüfen()
        Dim LStr_UstKonto As String
        LStr_UstKonto = ""
        Try

            ' Waehrung_Nr counts from 0 and the preset counts from 1, so index 0 matches preset 1.
            ' Answering anything but Yes aborts before OKON runs.
            If Not (Waehrung_Nr + 1 = GInt_Währung_Vorgabe_Buchen) Then
                If Not (MsgBox("Sind Sie sicher, doch die Währung " & GStr_Währung_Name(Waehrung_Nr) & " zu nehmen ?", MsgBoxStyle.YesNo, "Währungs-Prüfung") = MsgBoxResult.Yes) Then
                    Exit Sub
                End If
            End If

            OKON()

            ' The full table is scanned: classes 0 to 9 and rows 0 to 330. If several rows carry
            ' the same number, the last match decides. Progress is J*100/9, so J = 1 shows about
            ' 11.1 and J = 9 shows 100.
            For J As Integer = 0 To 9
                FortschrittsAnzeige(J * 100 / 9)

                For K As Integer = 0 To 330

                    If Trim(KontoDB(K, J).Nummer) = Trim(CboKontoHabenErstellung.Text) Then
                        If GInt_Konten_Arten_Gruppe = 0 Then
                            MStr_GliederungsPunkt = T_BilanzGliederung_Art(KontoDB(K, J).Kontenart_Gliederung_einfach, GInt_Konten_Arten_Gruppe).ART2
                        Else
                            MStr_GliederungsPunkt = T_BilanzGliederung_Art(KontoDB(K, J).Kontenart_Gliederung_komplex, GInt_Konten_Arten_Gruppe).ART2
                        End If

                        ' A Haben account with structure code 00100 or 00101 is not posted here.
                        ' The transfer panel is shown instead and posting is disabled.
                        If (MStr_GliederungsPunkt = "00100") Or (MStr_GliederungsPunkt = "00101") Then
                            LStr_UstKonto = KontoDB(K, J).Nummer
                        End If

                    End If

                Next K
            Next J

            If LStr_UstKonto <> "" Then
                'In diesem Fall handelt es sich um einen Ausgangsbetrag mit USt - dafür muss die Steuer an die Verbindlichkeit überwiesen werden....

                Text17.Text = txtText1.Text
                Text18.Text = txtText2.Text

                panUeberweisung.Visible = True
                panUeberweisung.BringToFront()

                MBoo_BuchenErlaubt = False

                Buchen_Eingabe_Modul_SetMode()
            Else
                Buchen_durchführen()

                panUeberweisung.Visible = False
            End If

            FortschrittsAnzeigeOff()

        Catch ex As Exception
            Anzeige("ERROR", "Buchen_Eingabe_Modul:Buchen_prüfen", ex, ex.Message, True, True, False)
        End Try

        ' OKOFF sits after the Try, so it runs after both the normal path and a caught exception.
        OKOFF()
    End Sub

    Private Sub Command1_Click(sender As Object, e As EventArgs) Handles btnAdresse.Click
        Dim LStr_Name As String
        Dim LStr_Nr As String

        Try
            ' This replaces the shared GSQLServer connection that later postings in this form use.
            GSQLServer = Draveno_Datenbank_oeffnen(True, True)

            'Adresse auslesen
            LStr_Name = INIFile.Auslesen("Draveno_Zwischenspeicher", "Schluessel", "", 9)
            LStr_Nr = INIFile.Auslesen("Draveno_Zwischenspeicher", "nr", "", 9)
            ' Only the nr entry decides. If it is empty, both fields are cleared even when a name
            ' was stored. Tag holds the number as a String.
            If LStr_Nr <> "" Then
                txtAdresseSchluessel.Text = LStr_Name
                txtAdresseSchluessel.Tag = LStr_Nr
            Else
                txtAdresseSchluessel.Text = ""
                txtAdresseSchluessel.Tag = ""
            End If

        Catch ex As Exception
            Anzeige("ERROR", "Buchen_Eingabe_Modul:Command1_Click", ex, ex.Message, True, True, False)
        End Try


    End Sub

    Private Sub Befehl9_Click(sender As Object, e As EventArgs)
        'Offener Posten
        MInt_Offene_Posten_Art = 0
    End Sub

    Private Sub Befehl8_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Command6_Click(sender As Object, e As EventArgs) Handles btnOP.Click
        Noch_Nicht_Planung("Hier ist geplant, daß ein OP-Beleg (Debitoren) angesehen und gebucht wird (Zahlungseingang)")
    End Sub


End Class
