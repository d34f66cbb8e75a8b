Imports System.Globalization.CultureInfo
Imports System.Threading

Partial Public Class Vorbuchungen_Verwalten
    Inherits System.Windows.Forms.Form

    Dim tp As TabPage = New TabPage(My.Resources.SpracheRessource.strVorbuchungen)
    Private PrintListView As New PrintListView()

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        MBoo_AenderungsModus = False

        InitializeComponent()
        FarbenFestlegen()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub

    ''' <summary>
    ''' Every amount box cleared here raises TextChanged, so the sums are recalculated once per box
    ''' and end at zero.
    ''' </summary>
    Public Sub Felder_loeschen2()
        'Alle Felder auf blanco stellen...
        txtDoppelBezeichnung.Text = "" : txtDoppelDatum.Text = ""

        cboKontoSoll1.Text = "" : cboKontoSoll2.Text = "" : cboKontoSoll3.Text = "" : cboKontoSoll4.Text = "" : cboKontoSoll5.Text = "" : cboKontoSoll6.Text = "" : cboKontoSoll7.Text = "" : cboKontoSoll8.Text = ""
        cboKontoHaben1.Text = "" : cboKontoHaben2.Text = "" : cboKontoHaben3.Text = "" : cboKontoHaben4.Text = "" : cboKontoHaben5.Text = "" : cboKontoHaben6.Text = "" : cboKontoHaben7.Text = "" : cboKontoHaben8.Text = ""

        txtBetragSoll1.Text = "" : txtBetragSoll2.Text = "" : txtBetragSoll3.Text = "" : txtBetragSoll4.Text = "" : txtBetragSoll5.Text = "" : txtBetragSoll6.Text = "" : txtBetragSoll7.Text = "" : txtBetragSoll8.Text = ""
        txtBetragHaben1.Text = "" : txtBetragHaben2.Text = "" : txtBetragHaben3.Text = "" : txtBetragHaben4.Text = "" : txtBetragHaben5.Text = "" : txtBetragHaben6.Text = "" : txtBetragHaben7.Text = "" : txtBetragHaben8.Text = ""

        ' Box names follow the record fields Text1, Text2 and Text31 to Text38 loaded in
        ' Vorbuchen_Anzeigen.
        txtDoppelText1.Text = "" : txtDoppelText2.Text = "" : txtDoppelText31.Text = "" : txtDoppelText32.Text = "" : txtDoppelText33.Text = "" : txtDoppelText34.Text = "" : txtDoppelText35.Text = "" : txtDoppelText36.Text = "" : txtDoppelText37.Text = "" : txtDoppelText38.Text = ""
        ' Resets the double template to type 0, matching Case 0 in Vorbuchen_Anzeigen.
        Option1D0.Checked = True
        txtDoppelAdresseSchluessel.Text = ""
    End Sub


    Private Sub Vorbuchen_Anzeigen()
        ' Set before any selection or read check. After this call the form is in change mode even
        ' when no row is selected or the read fails.
        MBoo_AenderungsModus = True

        Try
            ' The tab is found by comparing captions, while EditNeu uses SelectedIndex 0 and 1.
            ' Both tab captions must stay distinct, and the tab order must stay single first,
            ' double second.
            If TcVorbuchungen.SelectedTab.Text = TpEinzelbuchungen.Text Then
                If LvVorbuchen.SelectedItems.Count > 0 Then

                    MInt_aendern = Helper.Get_Tag(LvVorbuchen)

                    Dim stvorbuch As New FIMANVorbuchen

                    Dim Boo_Read_ok As Boolean = stvorbuch.Read(MInt_aendern, gSQLServer, GMandant)

                    If Boo_Read_ok = True Then
                        txtBezeichnung.Text = RTrim(stvorbuch.Bezeichnung) : CboKontoSollErstellung.Text = RTrim(stvorbuch.Konto_Soll_Erstellung) : CboKontoHabenErstellung.Text = RTrim(stvorbuch.Konto_Haben_Erstellung)
                        CboKontoSollAusgleich.Text = RTrim(stvorbuch.Konto_Soll_Ausgleich) : CboKontoHabenAusgleich.Text = RTrim(stvorbuch.Konto_Haben_Ausgleich)
                        txtBetrag.Text = Zahlformat(stvorbuch.Betrag, 0, False, False, 2) : txtText1.Text = RTrim(stvorbuch.Text1) : txtText2.Text = RTrim(stvorbuch.Text2) : txtText3.Text = RTrim(stvorbuch.Text3) : txtDatum.Text = RTrim(stvorbuch.Datum)
                        GInt_Buchungsart_Ist = stvorbuch.Kontenart_Gliederung_Einfach
                        cboWaehrungEB.Text = stvorbuch.Waehrung
                        Adresse_Schluessel_ID(stvorbuch.Adresse_Schluessel, Me.txtAdresseSchluessel, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)

                        ' Only 0 to 3 are mapped. Any other value leaves the radio button from the
                        ' previous record checked.
                        Select Case GInt_Buchungsart_Ist
                            Case 0 : Option10.Checked = True
                            Case 1 : Option11.Checked = True
                            Case 2 : Option12.Checked = True
                            Case 3 : Option13.Checked = True
                        End Select

                        ' SelectedIndex throws ArgumentOutOfRangeException for a stored value
                        ' below -1 or at or above Items.Count. The outer Catch then skips the
                        ' remaining fields and Vorbuchen_SetMode.
                        cboKategorienSoll.SelectedIndex = stvorbuch.Kategorie_Soll
                        cboKategorienHaben.SelectedIndex = stvorbuch.Kategorie_Haben

                        ' Set before CbAusgabeArt and CbObjekt: its SelectedIndexChanged handler
                        ' passes both boxes to Kostenarten_Objekt_auflisten. Setting them first
                        ' would let that call overwrite them.
                        CbKostenart.SelectedIndex = stvorbuch.Kostenart

                        CbAusgabeArt.SelectedIndex = stvorbuch.Ausgabeart

                        ChkSteuerrelevanz.Checked = stvorbuch.Steuerrelevanz
                        CboSteuerrelevanzKategorie.Text = stvorbuch.SteuerrelevanzKategorie
                        Anzeige_Steuerrelevanz(CboSteuerrelevanzKategorie, stvorbuch.SteuerrelevanzKategorie)

                        'Objekt, falls gefüllt, anzeigen
                        If CbObjekt.Items.Count > 0 Then
                            Dim ItemCount As Integer = CbObjekt.Items.Count - 1
                            ' The loop does not stop at a match, so the last matching ItemID wins.
                            ' With no match, the previous selection stays.
                            For i As Integer = 0 To ItemCount
                                Dim theListBoxItem As ObteNix.ListBoxItem
                                theListBoxItem = CbObjekt.Items(i)

                                If CInt(theListBoxItem.ItemID) = stvorbuch.Objekt Then
                                    CbObjekt.SelectedIndex = i
                                End If
                            Next i
                        End If


                        'Dokument anzeigen
                        Try
                            ' Has its own Try so a document lookup failure does not abort the rest
                            ' of the display. Category 9 must match BtnDokumentSave_Click and
                            ' BtnDokumentAnsehen_Click.
                            Dokument_ButtonAnzeige(BtnDokumentAnsehen, MInt_aendern, 9, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)

                        Catch ex As Exception
                            Call Fehler.Anzeige("ERROR", "JournalZeile_anzeigen", ex, ex.Message, True, True, False)
                        End Try
                    Else
                        ' Reports the failure but leaves the fields from the previously shown
                        ' template in place.
                        Call Fehler.Anzeige("Vorbuchen lesen", "Vorbuchen_Anzeigen", "Die Vorbuchung konnte nicht gelesen werden.", True, False, False)
                    End If
                End If

            ElseIf TcVorbuchungen.SelectedTab.Text = TpDoppelbuchungen.Text Then
                If LvDoppelVorbuchen.SelectedItems.Count > 0 Then
                    ' Same shared key as the single branch. The last shown template of either kind
                    ' is the one MInt_aendern points to.
                    MInt_aendern = CInt(Helper.Get_Tag(LvDoppelVorbuchen))

                    Dim stvorbuch As New FIMANDoppelVorbuchen

                    Dim Boo_Read_ok As Boolean = stvorbuch.Read(MInt_aendern, gSQLServer, gMandant)

                    If Boo_Read_ok = True Then
                        ' The double template date is formatted as dd.MM.yyyy, while the single
                        ' template date is shown as stored, only right-trimmed.
                        txtDoppelBezeichnung.Text = RTrim(stvorbuch.Bezeichnung) : txtDoppelDatum.Text = Format(stvorbuch.Datum, "dd.MM.yyyy")

                        cboKontoSoll1.Text = RTrim(stvorbuch.Konto_Soll1) : cboKontoSoll2.Text = RTrim(stvorbuch.Konto_Soll2) : cboKontoSoll3.Text = RTrim(stvorbuch.Konto_Soll3) : cboKontoSoll4.Text = RTrim(stvorbuch.Konto_Soll4) : cboKontoSoll5.Text = RTrim(stvorbuch.Konto_Soll5) : cboKontoSoll6.Text = RTrim(stvorbuch.Konto_Soll6) : cboKontoSoll7.Text = RTrim(stvorbuch.Konto_Soll7) : cboKontoSoll8.Text = RTrim(stvorbuch.Konto_Soll8)
                        cboKontoHaben1.Text = RTrim(stvorbuch.Konto_Haben1) : cboKontoHaben2.Text = RTrim(stvorbuch.Konto_Haben2) : cboKontoHaben3.Text = RTrim(stvorbuch.Konto_Haben3) : cboKontoHaben4.Text = RTrim(stvorbuch.Konto_Haben4) : cboKontoHaben5.Text = RTrim(stvorbuch.Konto_Haben5) : cboKontoHaben6.Text = RTrim(stvorbuch.Konto_Haben6) : cboKontoHaben7.Text = RTrim(stvorbuch.Konto_Haben7) : cboKontoHaben8.Text = RTrim(stvorbuch.Konto_Haben8)

                        txtBetragSoll1.Text = Zahlformat(stvorbuch.Betrag_Soll1, 0, False, False, 2) : txtBetragSoll2.Text = Zahlformat(stvorbuch.Betrag_Soll2, 0, False, False, 2) : txtBetragSoll3.Text = Zahlformat(stvorbuch.Betrag_Soll3, 0, False, False, 2) : txtBetragSoll4.Text = Zahlformat(stvorbuch.Betrag_Soll4, 0, False, False, 2) : txtBetragSoll5.Text = Zahlformat(stvorbuch.Betrag_Soll5, 0, False, False, 2) : txtBetragSoll6.Text = Zahlformat(stvorbuch.Betrag_Soll6, 0, False, False, 2) : txtBetragSoll7.Text = Zahlformat(stvorbuch.Betrag_Soll7, 0, False, False, 2) : txtBetragSoll8.Text = Zahlformat(stvorbuch.Betrag_Soll8, 0, False, False, 2)
                        txtBetragHaben1.Text = Zahlformat(stvorbuch.Betrag_Haben1, 0, False, False, 2) : txtBetragHaben2.Text = Zahlformat(stvorbuch.Betrag_Haben2, 0, False, False, 2) : txtBetragHaben3.Text = Zahlformat(stvorbuch.Betrag_Haben3, 0, False, False, 2) : txtBetragHaben4.Text = Zahlformat(stvorbuch.Betrag_Haben4, 0, False, False, 2) : txtBetragHaben5.Text = Zahlformat(stvorbuch.Betrag_Haben5, 0, False, False, 2) : txtBetragHaben6.Text = Zahlformat(stvorbuch.Betrag_Haben6, 0, False, False, 2) : txtBetragHaben7.Text = Zahlformat(stvorbuch.Betrag_Haben7, 0, False, False, 2) : txtBetragHaben8.Text = Zahlformat(stvorbuch.Betrag_Haben8, 0, False, False, 2)

                        txtDoppelText1.Text = RTrim(stvorbuch.Text1) : txtDoppelText2.Text = RTrim(stvorbuch.Text2) : txtDoppelText31.Text = RTrim(stvorbuch.Text31) : txtDoppelText32.Text = RTrim(stvorbuch.Text32) : txtDoppelText33.Text = RTrim(stvorbuch.Text33) : txtDoppelText34.Text = RTrim(stvorbuch.Text34) : txtDoppelText35.Text = RTrim(stvorbuch.Text35) : txtDoppelText36.Text = RTrim(stvorbuch.Text36) : txtDoppelText37.Text = RTrim(stvorbuch.Text37) : txtDoppelText38.Text = RTrim(stvorbuch.Text38)

                        cboWaehrungDB.Text = stvorbuch.Waehrung
                        Adresse_Schluessel_ID(stvorbuch.Adresse_Schluessel, Me.txtDoppelAdresseSchluessel, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)

                        ' The double record also uses Kontenart_Gliederung_Einfach for its type,
                        ' mapped to the Option1D buttons.
                        GInt_Buchungsart_Ist = stvorbuch.Kontenart_Gliederung_Einfach
                        Select Case GInt_Buchungsart_Ist
                            Case 0 : Option1D0.Checked = True
                            Case 1 : Option1D1.Checked = True
                            Case 2 : Option1D2.Checked = True
                            Case 3 : Option1D3.Checked = True
                        End Select

                    Else
                        Call Fehler.Anzeige("Vorbuchen lesen", "DoppelVorbuchen_Anzeigen", "Die Vorbuchung konnte nicht gelesen werden.", True, False, False)
                    End If

                End If ' LvDoppelVorbuchen.SelectedItems.Count > 0 Then
            End If


            ' Runs after either branch, including when nothing is selected, so the mode set at the
            ' top is always applied.
            Vorbuchen_SetMode()


        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Vorbuchungen_Verwalten:Vorbuchen_Anzeigen", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs)
        EditLoeschen()
    End Sub

    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs)
        AktionDrucken()
    End Sub

    Private Sub ToolStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs)
    End Sub

    Public Sub Offline_Hilfe_anzeigen()
        FIMANHilfe.aufrufen("OFFLINE_HILFE_Vorbuchungen")
    End Sub

    ''' <summary>
    ''' Both SelectedIndexChanged and TextChanged call Konto_Anzeige_Soll, so picking an entry can
    ''' run the lookup twice.
    ''' </summary>
    Private Sub Kombi1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboKontoSollErstellung.SelectedIndexChanged
        'Combobox1
        Call Konto_Anzeige_Soll()
    End Sub

    Public Sub Konto_Anzeige_Soll()
        ' The name is read from KontoDB at GInt_Konto_Suche_Zeile and GInt_Konto_Suche_Klasse
        ' right after the check. Nothing may run in between that changes those two values.
        If FIBU_Modul.Kontopruefen(FIMANParameter.GStr_BuchungsJahr, CboKontoSollErstellung.Text) = True Then
            labKontoSoll.Text = FIMANKontenplan.KontoDB(FIMANParameter.GInt_Konto_Suche_Zeile, FIMANParameter.GInt_Konto_Suche_Klasse).Namen1
        Else
            labKontoSoll.Text = ""
        End If
    End Sub

    Private Sub Kombi2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboKontoHabenErstellung.SelectedIndexChanged
        'Combobox2
        Call Konto_Anzeige_Haben()
    End Sub

    Public Sub Konto_Anzeige_Haben()
        If FIBU_Modul.Kontopruefen(FIMANParameter.GStr_BuchungsJahr, CboKontoHabenErstellung.Text) = True Then
            labKontoHaben.Text = FIMANKontenplan.KontoDB(FIMANParameter.GInt_Konto_Suche_Zeile, FIMANParameter.GInt_Konto_Suche_Klasse).Namen1
        Else
            labKontoHaben.Text = ""
        End If
    End Sub

    Public Sub EditNeu()
        'Neue Buchung vorbereiten

        Select Case TcVorbuchungen.SelectedIndex
            Case 0 'Einzelvorbuchungen
                ' Clears only the fields of the active tab; the other tab keeps its contents.
                Call Felder_loeschen()

            Case 1 'Doppelvorbuchungen
                Call Felder_loeschen2()
        End Select

        ' Mode is reset after clearing so Vorbuchen_SetMode sees new-entry mode on empty fields.
        MBoo_AenderungsModus = False
        Vorbuchen_SetMode()
    End Sub

    ''' <summary>
    ''' Each of the 16 amount boxes has its own TextChanged handler calling SummenAnzeigen. A new
    ''' amount row needs one too, or its edits will not update the totals until another box changes.
    ''' </summary>
    Private Sub Text2_TextChanged(sender As Object, e As EventArgs) Handles txtBetragSoll1.TextChanged
        'Bei Änderung Summierung durchführen!
        Call SummenAnzeigen()
    End Sub

    Public Sub SummenAnzeigen()
        Dim Dbl_Summe_Soll, Dbl_Summe_Haben As Double
        Dim Str_Summe_Soll, Str_Summe_Haben, Str_Differenz As String
        Try
            Dbl_Summe_Soll = 0
            Dbl_Summe_Haben = 0

            If IsNumeric(txtBetragSoll1.Text) Then
                Dbl_Summe_Soll = Dbl_Summe_Soll + Convert.ToDouble(txtBetragSoll1.Text)
            End If

            If IsNumeric(txtBetragSoll2.Text) Then
                Dbl_Summe_Soll = Dbl_Summe_Soll + Convert.ToDouble(txtBetragSoll2.Text)
            End If

            If IsNumeric(txtBetragSoll3.Text) Then
                Dbl_Summe_Soll = Dbl_Summe_Soll + Convert.ToDouble(txtBetragSoll3.Text)
            End If

            If IsNumeric(txtBetragSoll4.Text) Then
                Dbl_Summe_Soll = Dbl_Summe_Soll + Convert.ToDouble(txtBetragSoll4.Text)
            End If

            If IsNumeric(txtBetragSoll5.Text) Then
                Dbl_Summe_Soll = Dbl_Summe_Soll + Convert.ToDouble(txtBetragSoll5.Text)
            End If

            If IsNumeric(txtBetragSoll6.Text) Then
                Dbl_Summe_Soll = Dbl_Summe_Soll + Convert.ToDouble(txtBetragSoll6.Text)
            End If

            If IsNumeric(txtBetragSoll7.Text) Then
                Dbl_Summe_Soll = Dbl_Summe_Soll + Convert.ToDouble(txtBetragSoll7.Text)
            End If

            If IsNumeric(txtBetragSoll8.Text) Then
                Dbl_Summe_Soll = Dbl_Summe_Soll + Convert.ToDouble(txtBetragSoll8.Text)
            End If


            '## Haben
            If IsNumeric(txtBetragHaben1.Text) Then
                Dbl_Summe_Haben = Dbl_Summe_Haben + Convert.ToDouble(txtBetragHaben1.Text)
            End If

            If IsNumeric(txtBetragHaben2.Text) Then
                Dbl_Summe_Haben = Dbl_Summe_Haben + Convert.ToDouble(txtBetragHaben2.Text)
            End If

            If IsNumeric(txtBetragHaben3.Text) Then
                Dbl_Summe_Haben = Dbl_Summe_Haben + Convert.ToDouble(txtBetragHaben3.Text)
            End If

            If IsNumeric(txtBetragHaben4.Text) Then
                Dbl_Summe_Haben = Dbl_Summe_Haben + Convert.ToDouble(txtBetragHaben4.Text)
            End If

            If IsNumeric(txtBetragHaben5.Text) Then
                Dbl_Summe_Haben = Dbl_Summe_Haben + Convert.ToDouble(txtBetragHaben5.Text)
            End If

            If IsNumeric(txtBetragHaben6.Text) Then
                Dbl_Summe_Haben = Dbl_Summe_Haben + Convert.ToDouble(txtBetragHaben6.Text)
            End If

            If IsNumeric(txtBetragHaben7.Text) Then
                Dbl_Summe_Haben = Dbl_Summe_Haben + Convert.ToDouble(txtBetragHaben7.Text)
            End If

            If IsNumeric(txtBetragHaben8.Text) Then
                Dbl_Summe_Haben = Dbl_Summe_Haben + Convert.ToDouble(txtBetragHaben8.Text)
            End If

            Str_Summe_Soll = Zahlformat(Dbl_Summe_Soll, 0, False, False, 2)
            Str_Summe_Haben = Zahlformat(Dbl_Summe_Haben, 0, False, False, 2)

            lblSummeSoll.Text = Str_Summe_Soll
            lblSummeHaben.Text = Str_Summe_Haben

            Str_Differenz = ""
            ' The difference is Soll minus Haben and is shown only when it is not zero after
            ' rounding to cents. For example, Soll 100,00 and Haben 80,00 show 20,00, and the reverse shows
            ' -20,00. An empty label means the sides balance.
            If Math.Round(Dbl_Summe_Soll - Dbl_Summe_Haben, 2) <> 0 Then
                Str_Differenz = Zahlformat(Dbl_Summe_Soll - Dbl_Summe_Haben, 0, False, False, 2)
            Else
                Str_Differenz = ""
            End If
            LblDifferenz.Text = Str_Differenz


        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Vorbuchungen_SummenAnzeigen", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub Text10_TextChanged(sender As Object, e As EventArgs) Handles txtBetragSoll4.TextChanged
        Call SummenAnzeigen()
    End Sub

    Private Sub Text8_TextChanged(sender As Object, e As EventArgs) Handles txtBetragSoll2.TextChanged
        Call SummenAnzeigen()
    End Sub

    Private Sub Text9_TextChanged(sender As Object, e As EventArgs) Handles txtBetragSoll3.TextChanged
        Call SummenAnzeigen()
    End Sub

    Private Sub Text11_TextChanged(sender As Object, e As EventArgs) Handles txtBetragHaben1.TextChanged
        Call SummenAnzeigen()
    End Sub

    Private Sub Text12_TextChanged(sender As Object, e As EventArgs) Handles txtBetragHaben2.TextChanged
        Call SummenAnzeigen()
    End Sub

    Private Sub Text13_TextChanged(sender As Object, e As EventArgs) Handles txtBetragHaben3.TextChanged
        Call SummenAnzeigen()
    End Sub

    Private Sub Text14_TextChanged(sender As Object, e As EventArgs) Handles txtBetragHaben4.TextChanged
        Call SummenAnzeigen()
    End Sub

    Private Sub TabControl1_Selected(sender As Object, e As TabControlEventArgs) Handles TcVorbuchungen.Selected
        ' Switching tabs leaves change mode but does not clear fields, so the previously loaded
        ' values stay visible.
        MBoo_AenderungsModus = False
        Vorbuchen_SetMode()
    End Sub

    Private Sub Label12_Click(sender As Object, e As EventArgs) Handles Label12.Click
    End Sub

    Private Sub txtBetragSoll5_TextChanged(sender As Object, e As EventArgs) Handles txtBetragSoll5.TextChanged
        Call SummenAnzeigen()
    End Sub

    Private Sub txtBetragSoll6_TextChanged(sender As Object, e As EventArgs) Handles txtBetragSoll6.TextChanged
        Call SummenAnzeigen()
    End Sub

    Private Sub txtBetragSoll7_TextChanged(sender As Object, e As EventArgs) Handles txtBetragSoll7.TextChanged
        Call SummenAnzeigen()
    End Sub

    Private Sub txtBetragSoll8_TextChanged(sender As Object, e As EventArgs) Handles txtBetragSoll8.TextChanged
        Call SummenAnzeigen()
    End Sub

    Private Sub txtBetragHaben8_TextChanged(sender As Object, e As EventArgs) Handles txtBetragHaben8.TextChanged
        Call SummenAnzeigen()
    End Sub

    Private Sub txtBetragHaben7_TextChanged(sender As Object, e As EventArgs) Handles txtBetragHaben7.TextChanged
        Call SummenAnzeigen()
    End Sub

    Private Sub txtBetragHaben6_TextChanged(sender As Object, e As EventArgs) Handles txtBetragHaben6.TextChanged
        Call SummenAnzeigen()
    End Sub

    Private Sub txtBetragHaben5_TextChanged(sender As Object, e As EventArgs) Handles txtBetragHaben5.TextChanged
        Call SummenAnzeigen()
    End Sub

    Public Sub Hilfe_Assistent()

        Dim Str_titel As String
        Dim frmAssi As AssistentAllgemein

        ' The same keyword is passed to the assistant as OfflineHilfe, so both open the same help
        ' page.
        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Vorbuchungen")

        frmAssi = New AssistentAllgemein

        Str_titel = "Vorbuchungen"

        frmAssi.ModulName = "Assistent für '" & Str_titel & "'"
        frmAssi.ModulVerwendung = "'" & Str_titel & "' verwenden"
        frmAssi.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'" & Str_titel & "'"

        frmAssi.Info = "In den Vorbuchungen werden vielfach wiederkehrende Buchungsfälle erfaßt. Diese sind nicht unbedingt immer zeitlich fix, es kann auch Änderungen an den Beträgen ergeben. Entscheidend ist, man muß nicht immer den Buchungssatz immer wieder zusammensuchen. Eine Vorbuchung wird nicht autom. durchgeführt, sondern wird im Buchungsmodul separat ausgewählt."
        frmAssi.OfflineHilfe = "OFFLINE_HILFE_Vorbuchungen"

        frmAssi.Show()  'Ein Aufruf über FIMANAssistent.Show(me) führt zum Anzeigen im 2.Monitor

        Vordergrund(frmAssi, HelperModul.VordergrundArt.BringToFront)

    End Sub

    Private Sub BtnAdresse_Click(sender As Object, e As EventArgs) Handles btnAdresse.Click
        Dim Str_Schluessel As String
        Try

            ' Replaces the shared FIMANDatenbank.gSQLServer with the value returned here, which
            ' affects later database calls that use it.
            FIMANDatenbank.gSQLServer = Draveno_Datenbank_oeffnen(True, True)

            ' The section is read only after Draveno_Datenbank_oeffnen returns. "Schluessel" goes
            ' to Text and "nr" to Tag.
            Str_Schluessel = INIFile.Auslesen("Draveno_Zwischenspeicher", "Schluessel", "", 9)

            txtAdresseSchluessel.Tag = INIFile.Auslesen("Draveno_Zwischenspeicher", "nr", "", 9)
            txtAdresseSchluessel.Text = Str_Schluessel 'Nr gibt INI...Auslesen zurück

        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Vorbuchungen_Verwalten:BtnAdresse_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub BtnAdresseDoppelbuchung_Click(sender As Object, e As EventArgs) Handles btnAdresseDoppelbuchung.Click
        Dim Str_Schluessel As String
        Try

            FIMANDatenbank.gSQLServer = Draveno_Datenbank_oeffnen(True, True)

            ' Same INI section and keys as BtnAdresse_Click, but filled into the double template
            ' box.
            Str_Schluessel = INIFile.Auslesen("Draveno_Zwischenspeicher", "Schluessel", "", 9)

            txtDoppelAdresseSchluessel.Tag = INIFile.Auslesen("Draveno_Zwischenspeicher", "nr", "", 9)
            txtDoppelAdresseSchluessel.Text = Str_Schluessel 'Nr gibt INI...Auslesen zurück
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Vorbuchungen_Verwalten:BtnAdresseDoppelbuchung_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub CboKontoSollErstellung_TextChanged(sender As Object, e As EventArgs) Handles CboKontoSollErstellung.TextChanged
        Call Konto_Anzeige_Soll()
    End Sub

    Private Sub CboKontoHabenErstellung_TextChanged(sender As Object, e As EventArgs) Handles CboKontoHabenErstellung.TextChanged
        Call Konto_Anzeige_Haben()
    End Sub

    Private Sub LvVorbuchen_Click(sender As Object, e As EventArgs) Handles LvVorbuchen.Click
        Call Vorbuchen_Anzeigen()
    End Sub

    Private Sub LvDoppelVorbuchen_Click(sender As Object, e As EventArgs) Handles LvDoppelVorbuchen.Click
        Call Vorbuchen_Anzeigen()
    End Sub

    Private Sub BtnLink_Click(sender As Object, e As EventArgs) Handles BtnLink.Click
        Try
            'Link  - nach AuswahlVor... manuell anfügen:
            Call Dokument_GetFilename(TxtLink, TxtTitel, LblPfad)
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Vorbuchungen_Verwalten:BtnLink_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub BtnDokumentSave_Click(sender As Object, e As EventArgs) Handles BtnDokumentSave.Click
        Dim Str_Titel, Str_Beschreibung, Str_Link As String
        Dim Lng_Schlüssel As Long

        Try
            Str_Titel = TxtTitel.Text
            Str_Beschreibung = TxtBeschreibung.Text
            Str_Link = TxtLink.Text

            ' The document is stored under the tag of the selected row in LvVorbuchen.
            Lng_Schlüssel = Get_Tag(LvVorbuchen)

            ' The entry fields are cleared only when the document was stored, so a failed save
            ' keeps the input.
            If Dokumente_speichern(9, Lng_Schlüssel, Str_Titel, Str_Beschreibung, Str_Link) Then
                Call Dokumente_leeren(TxtTitel, TxtBeschreibung, TxtLink)
            End If

        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Vorbuchungen_Verwalten:BtnDokumentSave_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub BtnDokumentAnsehen_Click(sender As Object, e As EventArgs) Handles BtnDokumentAnsehen.Click
        ' Category 9 is the same one used when the button is prepared in Vorbuchen_Anzeigen.
        Call Dokumentanzeige_Aufrufen(Helper.ConvertToInteger(BtnDokumentAnsehen.Tag), 9)
    End Sub

    Private Sub CbKostenart_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbKostenart.SelectedIndexChanged
        Call Kostenarten_Objekt_auflisten(CbKostenart, CbAusgabeArt, CbObjekt)
    End Sub

    ''' <summary>
    ''' Bound to Click, not CheckedChanged, so setting Checked in Vorbuchen_Anzeigen does not run
    ''' SteuerrelevanzAktivieren; only a user click does.
    ''' </summary>
    Private Sub ChkSteuerrelevanz_Click(sender As Object, e As EventArgs) Handles ChkSteuerrelevanz.Click
        Call SteuerrelevanzAktivieren(ChkSteuerrelevanz, CboSteuerrelevanzKategorie)
    End Sub

End Class
