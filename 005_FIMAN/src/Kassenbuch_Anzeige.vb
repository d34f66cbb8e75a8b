Imports System.Windows.Forms.ListView


Public Class Kassenbuch_Anzeige

    Dim tp As New TabPage(My.Resources.SpracheRessource.strKassenbuch)
    Dim pForm As Hauptmenue_MDIForm
    Dim MInt_v As Integer
    Dim MInt_gedruckt As Integer

    Dim PrintListView As New PrintListView()

    Dim MBoo_Berechnung_laeuft As Boolean = False

    Dim MStr_SortierSpalte As String = "koID"


    Sub Modul_beenden()

        ' als erstes im Parameter den Account-Namen eintragen

        Dim LStr_Konto As String = txtKonto.Text

        ' The cash account is replaced and saved only if the typed account passes the check.
        If FIBU_Modul.Kontopruefen(FIMANParameter.GStr_BuchungsJahr, LStr_Konto) = True Then


            Dim LSQLServer As SQLDatenbank = FIMANDatenbank.GSQLServer

            FIMANParameter.GStr_KassenKonto = FIMANKontenplan.KontoDB(FIMANParameter.GInt_Konto_Suche_Zeile, FIMANParameter.GInt_Konto_Suche_Klasse).Nummer
            FIMANParameter.GInt_KassenKonto_Klasse = FIMANParameter.GInt_Konto_Suche_Klasse
            FIMANParameter.GInt_KassenKonto_Zeile = FIMANParameter.GInt_Konto_Suche_Zeile

            FIMANParameter.Parameter_speichern(Hauptmenue_MDIForm.NotifyIcon1, LSQLServer)
            FIBU_Global.Menue_Update()
        End If

        ' The account is saved even when closing is refused because a calculation is still
        ' running.
        If MBoo_Berechnung_laeuft = False Then
            Me.Close()

        Else
            HelperModul.Agenten_Speak("Kassenbuch", "Es läuft noch eine Berechnung. Bitte auf das Berechnungsende warten.")
        End If
    End Sub


    Sub Kassenbuch_berechnen()
        ' The flag blocks Modul_beenden from closing the form and is cleared in both branches.
        MBoo_Berechnung_laeuft = True


        Dim LStr_Konto As String = txtKonto.Text
        If FIBU_Modul.Kontopruefen(FIMANParameter.GStr_BuchungsJahr, LStr_Konto) = True Then

            ' OKON and OKOFF are paired only inside the successful branch.
            HelperModul.OKON()

            '********************************
            '*   DB-  Initialisierungen     *
            '********************************


            Dim LInt_Tag As Integer
            Dim LInt_Monat As Integer
            Dim LDat_Datum As Date

            FIMANParameter.GStr_KassenKonto = FIMANKontenplan.KontoDB(FIMANParameter.GInt_Konto_Suche_Zeile, FIMANParameter.GInt_Konto_Suche_Klasse).Nummer
            FIMANParameter.GInt_KassenKonto_Klasse = FIMANParameter.GInt_Konto_Suche_Klasse
            FIMANParameter.GInt_KassenKonto_Zeile = FIMANParameter.GInt_Konto_Suche_Zeile


            ' The label shows the checked account's name, while Load uses the saved cash account's
            ' row and class.
            Label9.Text = FIMANKontenplan.KontoDB(FIMANParameter.GInt_Konto_Suche_Zeile, FIMANParameter.GInt_Konto_Suche_Klasse).Namen1


            Dim LSQLServer As SQLDatenbank = FIMANDatenbank.GSQLServer

            FIMANParameter.Parameter_speichern(Hauptmenue_MDIForm.NotifyIcon1, LSQLServer)
            FIBU_Global.Menue_Update()

            LInt_Tag = HelperModul.ConvertToInteger(Me.Text1.Text)
            LInt_Monat = HelperModul.ConvertToInteger(Me.Text2.Text)

            ' Any day outside 1 to 31 or month outside 1 to 12 falls back to today's day or month;
            ' the fields themselves keep what was typed.
            If LInt_Tag < 1 Or LInt_Tag > 31 Then LInt_Tag = HelperModul.ConvertToInteger(Format(Now, "dd"))
            If LInt_Monat < 1 Or LInt_Monat > 12 Then LInt_Monat = HelperModul.ConvertToInteger(Format(Now, "MM"))
            LInt_Tag = Math.Min(LInt_Tag, Date.DaysInMonth(HelperModul.ConvertToInteger(FIMANParameter.GStr_BuchungsJahr), LInt_Monat))


            ' The date is built as "day.month.year" text, e.g. day 5 and month 3 give "5.3."
            ' followed by the booking year, so parsing relies on a culture that reads
            ' dot-separated day-first dates.
            LDat_Datum = Date.Parse(Helper.Trim(LInt_Tag.ToString()) & "." & Helper.Trim(LInt_Monat.ToString()) & "." & FIMANParameter.GStr_BuchungsJahr)

            Kassenbuch_auflisten(Me.LvKontoauszug, FIMANParameter.GStr_BuchungsJahr, LDat_Datum, FIMANKontenplan.KontoDB(FIMANParameter.GInt_Konto_Suche_Zeile, FIMANParameter.GInt_Konto_Suche_Klasse).Nummer, "", True, FIMANDatenbank.GSQLServer)


            HelperModul.OKOFF()
        End If
        MBoo_Berechnung_laeuft = False


    End Sub


    Sub Kassenbuch_auflisten(ByVal LvAuszug As ListView, ByVal LStr_Jahr As String, ByVal LDat_Datum As Date, ByVal LStr_Konto_Name As String, ByVal LStr_Suchbegriff As String, ByVal LBooEinzeilig As Boolean, ByVal LSQLServer As SQLDatenbank)
        Dim MStr_Kontrolle As String
        Dim MStr_Text As String

        Dim MDbl_Einnahme As Double
        Dim MDbl_Ausgabe As Double
        Dim MDbl_EinnahmeSumme As Double
        Dim MDbl_AusgabeSumme As Double
        Dim MDbl_SaldoGeparkt As Double

        HelperModul.Info_Zeile("INFO", "Kontoauszug wird geladen")
        ' Row order, and with it the running balance, comes from the sort column passed here, not
        ' from later column clicks.
        Dim MKtoauszugDB As List(Of FIMANKontoauszug) = FIMANKontoauszug.readlisteJahrDatumKontoSuchbegriff(LStr_Jahr, LDat_Datum, LStr_Konto_Name, LStr_Suchbegriff, MStr_SortierSpalte, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)

        LvAuszug.Items.Clear()
        If MKtoauszugDB.Count > 0 Then
            For Each MKtoauszug In MKtoauszugDB
                ' On the cash account the S amount counts as a receipt and the H amount as a
                ' payment.
                MDbl_Einnahme = MKtoauszug.BetragSEinzelbuchung
                MDbl_Ausgabe = MKtoauszug.BetragHEinzelbuchung

                Dim MStr_Einnahme As String = Helper.Zahlformat(MDbl_Einnahme)
                Dim MStr_Ausgabe As String = Helper.Zahlformat(MDbl_Ausgabe)

                MDbl_EinnahmeSumme = MDbl_EinnahmeSumme + MDbl_Einnahme
                MDbl_AusgabeSumme = MDbl_AusgabeSumme + MDbl_Ausgabe

                ' The running balance starts at zero for the shown day and adds each row in query
                ' order, e.g. receipts 100 then 0 and payments 0 then 30 give balances 100 and 70.
                MDbl_SaldoGeparkt = MDbl_EinnahmeSumme - MDbl_AusgabeSumme

                Dim Mstr_text1 As String = Trim(MKtoauszug.Text1)
                Dim Mstr_text2 As String = Trim(MKtoauszug.Text2)
                Dim Mstr_text3 As String = Trim(MKtoauszug.Text3)


                MStr_Text = FIMANParameter.GStr_PlatzVorSpalte & Mstr_text1

                ' Only the single-line form is requested by Kassenbuch_berechnen, so Text2 and
                ' Text3 are never shown from there.
                If LBooEinzeilig = False Then
                    If Trim(Mstr_text2) <> "" Then MStr_Text = MStr_Text & vbCrLf & vbCr & FIMANParameter.GStr_PlatzVorSpalte & Mstr_text2
                    If Trim(Mstr_text3) <> "" Then MStr_Text = MStr_Text & vbCrLf & vbCr & FIMANParameter.GStr_PlatzVorSpalte & Mstr_text3

                End If

                ' Sub-items must follow the column order; the trailing numbers give the column.
                Dim LLvIt_Liste_Kontoauszug As New ListViewItem(MKtoauszug.ID.ToString) '1
                LLvIt_Liste_Kontoauszug.SubItems.Add(MKtoauszug.Beleg) '2
                LLvIt_Liste_Kontoauszug.SubItems.Add(Format(MKtoauszug.Datum, "dd.MM")) '3
                LLvIt_Liste_Kontoauszug.SubItems.Add(MKtoauszug.Gegenkonto) '4
                LLvIt_Liste_Kontoauszug.SubItems.Add(MStr_Einnahme) '5
                LLvIt_Liste_Kontoauszug.SubItems.Add(MStr_Ausgabe) '6
                LLvIt_Liste_Kontoauszug.SubItems.Add(Helper.Zahlformat(MDbl_SaldoGeparkt, ZAHLFORMAT_ART.FESTKOMMA)) '7
                LLvIt_Liste_Kontoauszug.SubItems.Add(MStr_Text) '8

                If MKtoauszug.Kontrolle = True Then
                    MStr_Kontrolle = "X"
                Else
                    MStr_Kontrolle = ""
                End If
                LLvIt_Liste_Kontoauszug.SubItems.Add(MStr_Kontrolle) '9
                ' The booking ID is kept in Tag and tooltip, independent of the visible first
                ' column.
                LLvIt_Liste_Kontoauszug.Tag = MKtoauszug.ID
                LLvIt_Liste_Kontoauszug.ToolTipText = MKtoauszug.ID.ToString()
                LvAuszug.Items.Add(LLvIt_Liste_Kontoauszug)
            Next
        End If

        ' With no bookings both totals still show zero.
        Label4.Text = Helper.Zahlformat(MDbl_EinnahmeSumme, ZAHLFORMAT_ART.FESTKOMMA, True)
        Label5.Text = Helper.Zahlformat(MDbl_AusgabeSumme, ZAHLFORMAT_ART.FESTKOMMA, True)

        MBoo_Berechnung_laeuft = False

        HelperModul.OKOFF()
    End Sub


    Sub Drucken()

        ' The heading uses the typed day and month, not the corrected ones.
        Einstellungen_Drucker.Ueberschrift = "Kassenbuch " & FIBU_Modul.Konto_KassenKonto_anzeigen() & " " & Text1.Text & "." & Text2.Text
        Einstellungen_Drucker.Landscape = True
        Einstellungen_Drucker.Farbe = Color.LightBlue
        Einstellungen_Drucker.SizeColumn = PrintListView.SizeColumn.OPTIMAL
        Einstellungen_Drucker.ShowDialog()

        HelperModul.OKON()

        ' A new print object is built each time from the list as currently displayed.
        PrintListView = New PrintListView(LvKontoauszug)
        PrintListView.AutoSizeColumn = Einstellungen_Drucker.SizeColumn
        PrintListView.Landscape = Einstellungen_Drucker.Landscape
        PrintListView.Ueberschrift = Einstellungen_Drucker.Ueberschrift
        PrintListView.HeaderColor = Einstellungen_Drucker.Farbe
        PrintListView.GitterlinienZeichnen = Einstellungen_Drucker.GitterlinienZeichnen
        PrintListView.Preview(Einstellungen_Drucker.Drucker)

        HelperModul.OKOFF()
    End Sub


    Private Sub Kassenbuch_Anzeige_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dim LMen_Anzeige As New FIMANAnsicht
        LMen_Anzeige.Titel = My.Resources.SpracheRessource.strKassenbuch
        LMen_Anzeige.TabStart = True
        LMen_Anzeige.GroupModul = True
        LMen_Anzeige.GroupAnsichtDrucken = True
        LMen_Anzeige.TextExit = My.Resources.SpracheRessource.strModulBeenden
        Hauptmenue_MDIForm.SetMode(LMen_Anzeige)

        Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(My.Resources.SpracheRessource.strKassenbuch, Modul.Kassenbuch_Form, True, pForm, tp)
    End Sub

    Private Sub Kassenbuch_Anzeige_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call Helper.SpaltenBreite_speichern_Tabelle("Kassenbuch", LvKontoauszug)

        Hauptmenue_Steuerung_Modul.TabSteuerungRemove(pForm, tp)
    End Sub

    Sub FarbenFestlegen()
        Me.DoubleBuffered = True

        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.LAYOUTFORM)

        FIMANFarben.SchriftanpassungenAlle(Me, FormArt.LAYOUTFORM)
        FIMANFarben.ListViewAnpassung(LvKontoauszug, True, FormArt.LAYOUTFORM)
        FIMANFarben.ButtonAnpassung(btnKalender, FormArt.LAYOUTFORM)
        FIMANFarben.ButtonAnpassung(btnAktualisieren, FormArt.LAYOUTFORM)
    End Sub

    Private Sub Kassenbuch_Anzeige_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The tab page registered here is removed again in FormClosing.
        pForm = Hauptmenue_Steuerung_Modul.TabSteuerung(pForm, Me, tp)

        HelperModul.Info_Zeile("DEBUG", "--- Das Kassenbuch wurde aufgerufen ---")
        HelperModul.OKON()


        txtKonto.Text = FIBU_Modul.Konto_KassenKonto_anzeigen

        Label9.Text = FIMANKontenplan.KontoDB(FIMANParameter.GInt_KassenKonto_Zeile, FIMANParameter.GInt_KassenKonto_Klasse).Namen1

        Text1.Text = Format(Now, "dd")
        Text2.Text = Format(Now, "MM")

        ' Column widths are restored after the first fill and saved on closing under the same key
        ' "Kassenbuch".
        Call Kassenbuch_berechnen()
        Call Helper.SpaltenBreite_laden_Tabelle("Kassenbuch", LvKontoauszug)

        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Kassenbuch")
        HelperModul.OKOFF()
    End Sub

    Sub Hilfe_Assistent()
        Dim LFor_Hilfe As New AssistentAllgemein
        LFor_Hilfe.ModulName = "Assistent für 'Kassenbuch'"  '---- PFLICHT ----
        LFor_Hilfe.ModulVerwendung = "'Kassenbuch' verwenden"  '---- PFLICHT ----
        LFor_Hilfe.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'Kassenbuch'"
        LFor_Hilfe.Info = "Im Kassenbuch werden die Buchungen für einen Tag aus der Kasse angezeigt. Dabei k" & ChrW(246) & "nnen Sie das Kassenkonto ausw" & ChrW(228) & "hlen." '---- optional ----
        LFor_Hilfe.OfflineHilfe = "OFFLINE_HILFE_Kassenbuch"  '---- optional ----
        LFor_Hilfe.Show()
        HelperModul.Vordergrund(LFor_Hilfe, HelperModul.VordergrundArt.BringToFront)
        HelperModul.Hauptmenue_MDIForm_Refresh()
    End Sub

    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKalender.Click


        DatumsAbfrage.ShowDialog()

        ' The list is recalculated only when the date dialog was confirmed.
        If DatumsAbfrage.AbfrageOk Then
            Text1.Text = Format(DatumsAbfrage.Datum, "dd")
            Text2.Text = Format(DatumsAbfrage.Datum, "MM")
            Kassenbuch_berechnen()
        End If
    End Sub

    Private Sub ToolStripButton5_Click()
        Kassenbuch_berechnen()
    End Sub

    Private Sub ToolStripButton6_Click()
        Drucken()
    End Sub

    Sub Offline_Hilfe_anzeigen()
        HelperModul.Onlinehilfe_anzeigen("ONLINE_HILFE_Kassenbuch")
    End Sub

    Private Sub btnAktualisieren_Click(sender As Object, e As EventArgs) Handles btnAktualisieren.Click
        Kassenbuch_berechnen()

    End Sub

    ''' <summary>
    ''' Colours are applied after InitializeComponent so that all controls already exist.
    ''' </summary>
    Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FarbenFestlegen()

    End Sub

    Private Sub LvKontoauszug_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles LvKontoauszug.ColumnClick

        ' One sort type per column, in ColumnHeader1 to ColumnHeader9 order, indexed by e.Column;
        ' a new column needs a new entry here.
        Dim MstrLst_Sortierung As New ArrayList(New String() {"Zahl", "Text", "Datum", "Text", "Zahl", "Zahl", "Zahl", "Text", "Text"})

        Call Helper.ListviewSorter(LvKontoauszug, sender, e, MstrLst_Sortierung.Item(e.Column).ToString())
    End Sub


End Class
