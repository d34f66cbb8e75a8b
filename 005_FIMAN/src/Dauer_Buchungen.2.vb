Imports FIMANHost
Imports System.Windows

Imports FIMANFassade
Imports FIMANKonstante



Imports ObteNix

Partial Public Class Dauer_Buchungen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The keys "DauerBuchungen" and "NET_BUCHEN" must stay equal to the ones Dauer_Buchungen_Load
    ''' reads.
    ''' </summary>
    Private Sub Dauer_Buchungen_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        FIMANKoordinaten.Fenster_Koordinaten_speichern("DauerBuchungen", Me)
        'Spaltenbreite sichern
        Helper.SpaltenBreite_speichern_Tabelle("NET_BUCHEN", LvLetzteBuchungen)
    End Sub
    ''' <summary>
    ''' Closing runs before Closed, so position and column widths are written here and again in
    ''' FormClosed, both times under the same keys.
    ''' </summary>
    Private Sub Dauer_Buchungen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        FIMANKoordinaten.Fenster_Koordinaten_speichern("DauerBuchungen", Me)
        'Spaltenbreite sichern
        Helper.SpaltenBreite_speichern_Tabelle("NET_BUCHEN", LvLetzteBuchungen)
    End Sub
    ''' <summary>
    ''' Sets opacity and colours. Booking controls use FormArt.Haupt and transfer controls
    ''' FormArt.Ueberweisung.
    ''' </summary>
    Public Sub FarbenFestlegen()
        ' All styling shares one Try. An exception on any control skips the styling of every
        ' control after it.
        Try
            Me.DoubleBuffered = True
            Me.Opacity = FIMANFarben.Opacity_auslesen()
            FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Haupt)
            FIMANFarben.ListViewAnpassung(LvDauerbuchungen, True, FormArt.Haupt, False, False)
            FIMANFarben.ListBoxAnpassung(LbUeberweisungen)
            FIMANFarben.ListBoxAnpassung(LbDauerbuchungen)
            FIMANFarben.ListBoxAnpassung(LbOffeneJahr)
            FIMANFarben.ListBoxAnpassung(LbOffeneMonat)
            FIMANFarben.ListViewAnpassung(LvLetzteBuchungen, True, FormArt.Haupt, False, False)

            Label1.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            Label2.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            Label3.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            Label4.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            Label5.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            Label6.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            Label7.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            Label8.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            Label10.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            Label23.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            Label25.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            Label26.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            Label27.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            Label28.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            Label29.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            Label36.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            Label35.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            Label37.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            Label38.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            Label34.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            Label33.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            Label31.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            Label32.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            Label66.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            Label67.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            Label75.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            Label76.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            Label77.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            Label81.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            Label82.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            Label83.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            LblPfadDauerbuchung.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            ChkNurBuchungsjahrDauerbuchung.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            ChkSteuerrelevanz.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            Label68.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            Label69.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            Label70.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            Label9.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            CbTerminBuchen.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)

            rbDauerbuchungTaeglich.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            rbDauerbuchungWoechentlich.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            rbDauerbuchung2Woechentlich.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            rbDauerbuchungMonatlich.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            rbDauerbuchungVierteljaehrlich.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            rbDauerbuchungHalbjaehrlich.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            rbDauerbuchungJaehrlich.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            rbDauerbuchung2Monatlich.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            Label16.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            Label17.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            Label19.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            Label20.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            Label22.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            Label23.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Haupt)
            FIMANFarben.Tablet_TextBox(txtDauerbuchungBuchungstext3, FormArt.Haupt)
            FIMANFarben.Tablet_TextBox(txtDauerbuchungBuchungstext2, FormArt.Haupt)
            FIMANFarben.Tablet_TextBox(txtDauerbuchungBuchungstext1, FormArt.Haupt)
            FIMANFarben.Tablet_TextBox(txtDauerbuchungBetrag, FormArt.Haupt)
            FIMANFarben.Tablet_TextBox(txtDauerbuchungAdressenSchluessel, FormArt.Haupt)
            FIMANFarben.ComboBoxAnpassung(cboWaehrungNormalBuchung, FormArt.Haupt)
            FIMANFarben.Tablet_TextBox(CboDauerbuchungHabenErstellung, FormArt.Haupt)
            FIMANFarben.Tablet_TextBox(CboDauerbuchungSollErstellung, FormArt.Haupt)
            FIMANFarben.Tablet_TextBox(TxtOffeneBuchung_Text3, FormArt.Haupt)
            FIMANFarben.Tablet_TextBox(TxtOffeneBuchung_Text2, FormArt.Haupt)
            FIMANFarben.Tablet_TextBox(TxtOffeneBuchung_Text1, FormArt.Haupt)
            FIMANFarben.Tablet_TextBox(TxtOffeneBuchung_Betrag, FormArt.Haupt)
            FIMANFarben.Tablet_TextBox(TxtOffeneBuchung_Haben, FormArt.Haupt)
            FIMANFarben.Tablet_TextBox(TxtOffeneBuchung_Soll, FormArt.Haupt)
            FIMANFarben.Tablet_TextBox(txtOffeneJahrSoll_Erstellung, FormArt.Haupt)
            FIMANFarben.Tablet_TextBox(txtOffeneJahrHaben_Erstellung, FormArt.Haupt)
            FIMANFarben.Tablet_TextBox(txtOffeneJahrBetrag, FormArt.Haupt)
            FIMANFarben.Tablet_TextBox(txtOffeneJahrBuchungstext1, FormArt.Haupt)
            FIMANFarben.Tablet_TextBox(txtOffeneJahrBuchungstext2, FormArt.Haupt)
            FIMANFarben.Tablet_TextBox(txtOffeneJahrBuchungstext3, FormArt.Haupt)
            FIMANFarben.Tablet_TextBox(TxtOffeneMonatText3, FormArt.Haupt)
            FIMANFarben.Tablet_TextBox(TxtOffeneMonatText2, FormArt.Haupt)
            FIMANFarben.Tablet_TextBox(TxtOffeneMonatText1, FormArt.Haupt)
            FIMANFarben.Tablet_TextBox(TxtOffeneMonatBetrag, FormArt.Haupt)
            FIMANFarben.Tablet_TextBox(TxtOffeneMonatHaben_Erstellung, FormArt.Haupt)
            FIMANFarben.Tablet_TextBox(TxtOffeneMonatSoll_Erstellung, FormArt.Haupt)
            FIMANFarben.Tablet_TextBox(TxtBeleg, FormArt.Haupt)
            FIMANFarben.Tablet_Textbox_Suchfeld(txtDauerbuchungBetreff)
            FIMANFarben.ComboBoxAnpassung(CboKreditinstitut, FormArt.Ueberweisung)
            FIMANFarben.Tablet_TextBox(TxtBLZUeberweisung, FormArt.Ueberweisung)
            FIMANFarben.Tablet_TextBox(txtIBAN, FormArt.Ueberweisung)
            FIMANFarben.Tablet_TextBox(txtBIC, FormArt.Ueberweisung)
            FIMANFarben.DateTimePickerAnpassung(DTPTerminUeberweisung, FormArt.Ueberweisung)
            FIMANFarben.ComboBoxAnpassung(cboVerfahren, FormArt.Ueberweisung)
            FIMANFarben.DateTimePickerAnpassung(DTPTerminUeberweisungEnde, FormArt.Ueberweisung)
            FIMANFarben.Tablet_TextBox(txtEmpfaengerName, FormArt.Ueberweisung)
            FIMANFarben.Tablet_TextBox(txtEmpfaengerAdresseSchluessel, FormArt.Ueberweisung)
            FIMANFarben.Tablet_TextBox(txtEmpfaengerIBANDB, FormArt.Ueberweisung)
            FIMANFarben.Tablet_TextBox(txtEmpfaengerBICDB, FormArt.Ueberweisung)
            FIMANFarben.Tablet_TextBox(txtKreditinstitut, FormArt.Ueberweisung)
            FIMANFarben.ComboBoxAnpassung(cboWaehrungUeberweisungPflegen, FormArt.Ueberweisung, 3)
            FIMANFarben.Tablet_TextBox(txtBetrag, FormArt.Ueberweisung)
            FIMANFarben.Tablet_TextBox(txtVerwendungszweck1, FormArt.Ueberweisung)
            FIMANFarben.Tablet_TextBox(txtVerwendungszweck2, FormArt.Ueberweisung)
            FIMANFarben.Tablet_TextBox(txtVerwendungszweck3, FormArt.Ueberweisung)
            FIMANFarben.ComboBoxAnpassung(cboKontoAuftraggeber, FormArt.Ueberweisung)
            FIMANFarben.ComboBoxAnpassung(cboKontoSoll_Erstellung, FormArt.Ueberweisung, 15)
            FIMANFarben.ComboBoxAnpassung(cboKontoHaben_Erstellung, FormArt.Ueberweisung, 15)
            FIMANFarben.ComboBoxAnpassung(cboKontoSoll_Ausgleich, FormArt.Ueberweisung, 15)
            FIMANFarben.ComboBoxAnpassung(cboKontoHaben_Ausgleich, FormArt.Ueberweisung, 15)
            FIMANFarben.Tablet_TextBox(LStrBeleg, FormArt.Ueberweisung)
            FIMANFarben.CheckBoxAnpassung(ChkNurBuchungsjahrDauerbuchung, FormArt.Haupt)
            FIMANFarben.CheckBoxAnpassung(ChkNurBuchungsjahrUeberweisung, FormArt.Ueberweisung)

            FIMANFarben.ButtonAnpassung(BtnLinkUeberweisung, FormArt.Haupt)
            FIMANFarben.Tablet_TextBox(TxtBeschreibungUeberweisung, FormArt.Ueberweisung, 255)
            FIMANFarben.Tablet_TextBox(TxtTitelUeberweisung, FormArt.Ueberweisung, 100)
            FIMANFarben.Tablet_TextBox(TxtLinkUeberweisung, FormArt.Ueberweisung, 255)

            FIMANFarben.TabAnpassungen(QTabDokumenteDauerbuchung, FormArt.Haupt)
            FIMANFarben.TabPageAnpassung(PageDokumenteDauerbuchung, False, FormArt.Haupt)
            FIMANFarben.TabPageAnpassung(PagKostenverteilung, False, FormArt.Haupt)
            FIMANFarben.TabPageAnpassung(PagSteuern, False, FormArt.Haupt)
            FIMANFarben.Tablet_TextBox(TxtTitelDauerbuchung, FormArt.Haupt, 100)
            FIMANFarben.Tablet_TextBox(TxtBeschreibungDauerbuchung, FormArt.Haupt, 255)
            FIMANFarben.Tablet_TextBox(TxtLinkDauerbuchung, FormArt.Haupt, 255)

            FIMANFarben.ButtonAnpassung(BtnLinkDauerbuchung, FormArt.Haupt)
            FIMANFarben.ButtonAnpassung(BtnDokumentAnsehenDauerbuchung, FormArt.Haupt, True)
            FIMANFarben.ButtonAnpassung(BtnDokumentSpeichernDauerbuchung, FormArt.Haupt, True)

            FIMANFarben.ButtonAnpassung(BtnDokumentSaveUeberweisung, FormArt.Haupt, True)
            FIMANFarben.ButtonAnpassung(BtnDokumentAnsehenUeberweisung, FormArt.Haupt, True)
            FIMANFarben.RibbonAnpassung(Ribbon1)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "FarbenFestlegen", ex, ex.Message, True)
        End Try

    End Sub
    Private Sub Dauer_Buchungen_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        HelperModul.Info_Zeile("INFO", "Dauerbuchungen wurden aufgerufen", "", False)
        'Fenstergröße bzw Position aus DB holen 
        Try
            ' This has its own Try so that a failure restoring the position or column widths does
            ' not stop the lists from loading. The keys must match the ones written when the form
            ' closes.
            FIMANKoordinaten.Fenster_Koordinaten_laden("DauerBuchungen", Me, 934, 760)
            Helper.SpaltenBreite_laden_Tabelle("NET_BUCHEN", LvLetzteBuchungen)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "KOORD_DauerBuchungen", ex, ex.Message, True)
        End Try
        'print the year
        Text = HelperModul.Jahresanzeige(My.Resources.SpracheRessource.strDauerbuchungen)
        ' Hiding all modules first leaves only the maintenance module visible.
        Module_ausblenden()
        Modul_DauerbuchungPflegen.Visible = True
        IBAN_anzeigen(chkAusfuehrenAuslandsueberweisungDB.Checked)
        Kostenarten_auflisten(CbKostenartDB, CbAusgabeArtDB, CbObjektDB)
        Kostenarten_auflisten(CbKostenartUeberweisung, CbAusgabeArtUeberweisung, CbObjektUeberweisung)

        DTPicker1.Value = Now
        DTPicker2.Value = Now
        DTPTerminUeberweisung.Value = Now
        ' Unlike the other pickers, the end date starts at the standard end for standing transfers
        ' instead of today.
        DTPTerminUeberweisungEnde.Value = FIBU_Modul.GDat_Standard_DauerbuchungsEnde

        ' One Try covers all loads. If one step throws, every later step in this block is skipped,
        ' for example currencies and tax relevance.
        Try
            Lastbuchen_List(FIMANParameter.GStr_BuchungsJahr, LvLetzteBuchungen, FIMANDatenbank.GSQLServer)
            fällige_Dauerbuchungen_auflisten()
            Dauerbuchungen_auflisten()
            UWDB_Konten_auflisten()
            DauerUeberweisungen_auflisten()
            Waehrungen_auflisten()
            HelperModul.Steuerrelevanz_auflisten(ChkSteuerrelevanz, CboSteuerrelevanzKategorie)
            HelperModul.Steuerrelevanz_auflisten(ChkSteuerrelevanzDU, CboSteuerrelevanzKategorieDU)

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "DauerBuchungen:Dauer_Buchungen_Load", ex, ex.Message, True)
        End Try

        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Dauerbuchungen")


    End Sub
    Private Sub Waehrungen_auflisten()
        Waehrung_Standard_DM_EUR(cboWaehrungNormalBuchung)
    End Sub
    ''' <summary>
    ''' Each task item hides all modules first, so only one module is visible at a time.
    ''' </summary>
    Private Sub TaskItem1_Click(sender As Object, e As System.EventArgs)
        Module_ausblenden()
        Modul_DauerbuchungPflegen.Visible = True
    End Sub
    ''' <summary>
    ''' The month list is rebuilt each time this module is shown, so it follows the current data and
    ''' date.
    ''' </summary>
    Private Sub TaskItem3_Click(sender As Object, e As System.EventArgs)
        Module_ausblenden()
        Dauerbuchungen_desMonats_auflisten()
        Modul_offeneDauerbuchungenMonat.Visible = True
    End Sub
    ''' <summary>
    ''' The year list is rebuilt each time this module is shown.
    ''' </summary>
    Private Sub TaskItem4_Click(sender As Object, e As System.EventArgs)
        Module_ausblenden()
        Dauerbuchungen_desJahres_auflisten()
        Modul_offeneDauerbuchungenJahr.Visible = True
    End Sub
    ''' <summary>
    ''' Rebuilding the due list also reloads LvLetzteBuchungen.
    ''' </summary>
    Private Sub TaskItem5_Click(sender As Object, e As System.EventArgs)
        Module_ausblenden()
        fällige_Dauerbuchungen_auflisten()
        Modul_offeneBuchen.Visible = True
    End Sub
    Private Sub TaskItem6_Click(sender As Object, e As System.EventArgs)
        Offline_Hilfe_anzeigen()
    End Sub
    Private Sub TaskItem7_Click(sender As Object, e As System.EventArgs)
        'Zurück zur Startmaske
        Image1_Click(sender, e)
    End Sub
    Private Sub TaskItem2_Click(sender As Object, e As System.EventArgs)
        Module_ausblenden()
        Modul_UeberweisungPflegen.Visible = True
    End Sub
    ''' <summary>
    ''' Fills LbOffeneMonat with the standing bookings whose termin falls in the current month. Each
    ''' item is built from NAME and NR.
    ''' </summary>
    Public Sub Dauerbuchungen_desMonats_auflisten()
        Dim X As Integer

        Dim MList_Dauerbuchungen As New List(Of FIMANDauerbuchung)
        ' There is no Try here, so an error while loading goes to the caller.
        MList_Dauerbuchungen = FIMANDauerbuchung.Liste(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)

        LbOffeneMonat.Items.Clear()

        If MList_Dauerbuchungen.Count > 0 Then
            For X = 0 To MList_Dauerbuchungen.Count - 1
                ' Month and year must both match the current date, so an entry in the same month
                ' of last year is not listed. Earlier and later termins within this month are both
                ' included. The booking year plays no part here.
                If Format(MList_Dauerbuchungen.Item(X).TERMIN, "MM.yyyy") = Format(Now, "MM.yyyy") Then
                    MStr_Dummy = MList_Dauerbuchungen.Item(X).NAME
                    LbOffeneMonat.Items.Add(New ListBoxItem(MStr_Dummy, MList_Dauerbuchungen.Item(X).NR))
                End If
            Next
        End If
        Me.Refresh()
    End Sub
    Public Sub Dauerbuchungen_desJahres_auflisten()
        Dim X As Integer

        Dim MList_Dauerbuchungen As New List(Of FIMANDauerbuchung)
        ' There is no Try here either, so an error while loading goes to the caller.
        MList_Dauerbuchungen = FIMANDauerbuchung.Liste(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)

        LbOffeneJahr.Items.Clear()
        If MList_Dauerbuchungen.Count > 0 Then
            For X = 0 To MList_Dauerbuchungen.Count - 1
                ' Compares with the current calendar year, not the booking year, and ignores
                ' NurBuchungsjahr.
                If Format(MList_Dauerbuchungen.Item(X).TERMIN, "yyyy") = Format(Now, "yyyy") Then
                    MStr_Dummy = MList_Dauerbuchungen.Item(X).NAME
                    LbOffeneJahr.Items.Add(New ListBoxItem(MStr_Dummy, MList_Dauerbuchungen.Item(X).NR))
                End If
            Next
        End If
        Me.Refresh()
    End Sub

    Private Sub Dauerbuchungen_auflisten()
        Try
            Dim X As Integer

            Dim MList_Dauerbuchungen As New List(Of FIMANDauerbuchung)
            ' Lists every standing booking regardless of termin or booking year.
            MList_Dauerbuchungen = FIMANDauerbuchung.Liste(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)

            LbDauerbuchungen.Items.Clear()
            If MList_Dauerbuchungen.Count > 0 Then
                For X = 0 To MList_Dauerbuchungen.Count - 1
                    MStr_Dummy = MList_Dauerbuchungen.Item(X).NAME
                    LbDauerbuchungen.Items.Add(New ListBoxItem(MStr_Dummy, MList_Dauerbuchungen.Item(X).NR))
                Next
            End If
            ' Reloads the last bookings together with the standing bookings.
            Lastbuchen_List(FIMANParameter.GStr_BuchungsJahr, LvLetzteBuchungen, FIMANDatenbank.GSQLServer)
            Me.Refresh()
            Editieren_anzeigen(True, True, False, False)

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Dauer_Buchungen:Dauerbuchungen_auflisten", ex, ex.Message, True)
        End Try

    End Sub
    ''' <summary>
    ''' Fills LvDauerbuchungen with the standing bookings and standing transfers that are due now,
    ''' then reloads the last bookings.
    ''' </summary>
    Public Sub fällige_Dauerbuchungen_auflisten()
        'zu erledigende noch in einer liste anzeigen. nur die die fällig sind
        Dim X As Integer, Y As Integer
        Dim MList_Dauerbuchungen As New List(Of FIMANDauerbuchung)

        ' One Try covers both lists. If loading the transfers fails, the standing-booking rows
        ' already added stay in the list and the error is only reported.
        Try
            MList_Dauerbuchungen = FIMANDauerbuchung.Liste(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)

            ' Hidden whenever the list is rebuilt. Nothing in this method shows it again.
            RpBuchen.Visible = False

            LvDauerbuchungen.Items.Clear()
            Y = 0
            If MList_Dauerbuchungen.Count > 0 Then
                For X = 0 To MList_Dauerbuchungen.Count - 1

                    ' Overdue entries are kept as well. Only a termin still in the future is left
                    ' out.
                    If MList_Dauerbuchungen.Item(X).TERMIN <= Now Then
                        'only if Jahr is Buchungsjahr
                        If (MList_Dauerbuchungen.Item(X).NurBuchungsjahr And FIMANParameter.GStr_BuchungsJahr = DateTime.Now.Year.ToString) Or Not MList_Dauerbuchungen.Item(X).NurBuchungsjahr Then
                            MStr_Dummy = MList_Dauerbuchungen.Item(X).NAME

                            Y = Y + 1
                            ' Add new item.
                            Dim newRow As New ListViewItem(MStr_Dummy)
                            ' The tag is "0" for a standing booking, followed by Str of NR. Str
                            ' puts a leading space before a non-negative number, so NR 17 gives "0
                            ' 17" with two spaces. Code reading the tag has to split off the
                            ' prefix and trim the number.
                            newRow.Tag = "0 " & Str(MList_Dauerbuchungen.Item(X).NR)
                            newRow.ToolTipText = MStr_Dummy
                            LvDauerbuchungen.Items.Add(newRow)
                        End If
                    End If
                Next

            End If

            ' Transfer rows come after all standing bookings, in the order of the standard sort.
            Dim StrSql As String = Konstanten.UeberweisungSortierung_Standard()
            'Termin heute nur bis Endedatum
            Dim MList_Ueberweisung As New List(Of FIMANUeberweisung)
            MList_Ueberweisung = FIMANUeberweisung.DauerListe(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant, StrSql)
            If MList_Ueberweisung.Count > 0 Then
                For X = 0 To MList_Ueberweisung.Count - 1

                    ' A transfer is due from its start termin up to its end termin. Both bounds
                    ' are compared with Now including the time of day, so an end value stored at
                    ' midnight stops matching from the start of that same day.
                    If MList_Ueberweisung.Item(X).TERMIN_DATUM <= Now And MList_Ueberweisung.Item(X).TERMIN_DATUM_ENDE >= Now Then
                        ' Same booking-year rule as for standing bookings above.
                        If (MList_Ueberweisung.Item(X).NurBuchungsjahr And FIMANParameter.GStr_BuchungsJahr = DateTime.Now.Year.ToString) Or Not MList_Ueberweisung.Item(X).NurBuchungsjahr Then
                            MStr_Dummy = MList_Ueberweisung.Item(X).EMPFAENGER_NAME & Space(1) & MList_Ueberweisung.Item(X).VERWENDUNGSZWECK1
                            Y = Y + 1
                            Dim newRow As New ListViewItem(MStr_Dummy)
                            ' Transfers get the prefix "1" in the same format, so NR 17 gives "1
                            ' 17". Rows of both kinds share one list, and only this prefix tells
                            ' them apart.
                            newRow.Tag = "1 " & Str(MList_Ueberweisung.Item(X).NR)
                            newRow.ToolTipText = MStr_Dummy
                            LvDauerbuchungen.Items.Add(newRow)
                        End If

                    End If
                Next
            End If
            Lastbuchen_List(FIMANParameter.GStr_BuchungsJahr, LvLetzteBuchungen, FIMANDatenbank.GSQLServer)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Dauer_Buchungen:fällige_Dauerbuchungen_auflisten", ex, ex.Message, True)
        End Try

        ' Runs even when the Try above has reported an error.
        Me.Refresh()
    End Sub

End Class
