Imports UHelper
Imports ObteNix
Partial Public Class Buchen_EingabePrivat
	Inherits System.Windows.Forms.Form

	Friend WithEvents BtnAdresse3 As System.Windows.Forms.Button
	Friend WithEvents BtnAdresse4 As System.Windows.Forms.Button
	Friend WithEvents BtnAdresse2 As System.Windows.Forms.Button
	Friend WithEvents BtnAdresse1 As System.Windows.Forms.Button
	Friend WithEvents BtnAdresse0 As System.Windows.Forms.Button
	Friend WithEvents TxtAdresseSchluessel7 As System.Windows.Forms.TextBox
	Friend WithEvents TxtAdresseSchluessel6 As System.Windows.Forms.TextBox
	Friend WithEvents TxtAdresseSchluessel5 As System.Windows.Forms.TextBox
	Friend WithEvents TxtAdresseSchluessel4 As System.Windows.Forms.TextBox
	Friend WithEvents TxtAdresseSchluessel3 As System.Windows.Forms.TextBox
	Friend WithEvents TxtAdresseSchluessel2 As System.Windows.Forms.TextBox
	Friend WithEvents TxtAdresseSchluessel1 As System.Windows.Forms.TextBox
	Friend WithEvents TxtAdresseSchluessel0 As System.Windows.Forms.TextBox
	Friend WithEvents PanBuchen As System.Windows.Forms.Panel
	Friend WithEvents CbTerminBuchen As System.Windows.Forms.CheckBox
	Friend WithEvents Label17 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents cboKontoHaben_Ausgleich As System.Windows.Forms.ComboBox
	Friend WithEvents cboKontoSoll_Ausgleich As System.Windows.Forms.ComboBox
	Friend WithEvents LvLetzteBuchungen As System.Windows.Forms.ListView
	Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
	Friend WithEvents BtnLink As System.Windows.Forms.Button
	Friend WithEvents TxtBeschreibung As System.Windows.Forms.TextBox
	Friend WithEvents TxtLink As System.Windows.Forms.TextBox
	Friend WithEvents Label29 As System.Windows.Forms.Label
	Friend WithEvents TxtTitel As System.Windows.Forms.TextBox
	Friend WithEvents Label30 As System.Windows.Forms.Label
	Friend WithEvents Label31 As System.Windows.Forms.Label
	Friend WithEvents LblPfad As System.Windows.Forms.Label

	Private components As System.ComponentModel.IContainer
	Private MInt_OP As Integer
	Private MInt_Buchungs_Art As Integer
	Private MStr_OffenePosten_KundenNummer As String
	Private MStr_OffenePosten_Bemerkung As String
	Private MBoo_Berechnung_laeuft As Boolean

	Private Sub Command11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command11.Click
        Call Module_ausblenden()
		Me.panBuchen_Uebersicht.Visible = True
		Call op_Ansicht_deaktivieren()
	End Sub

    ''' <summary>
    ''' The order matters: Befehl8 runs first because it branches on MInt_OP, and Befehl7 resets
    ''' MInt_OP to 0 once an address is set. Swapped, the reminder would never be created. The flag
    ''' blocks Modul_beenden from closing the form while these steps run.
    ''' </summary>
    Private Sub Command12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command12.Click

        MBoo_Berechnung_laeuft = True
        Call Befehl8_Click(sender, e) 'Termin buchen
        Call Befehl7_Click(sender, e) 'OP anlegen
        Call Image2_Click()
        Me.panBuchungDetails.Visible = False
        Call op_Ansicht_deaktivieren()
        Me.panBisherigeBuchungen.Visible = False
        Me.panBuchen_Uebersicht.Visible = True
        Me.BtnWeiterAuswahl.Enabled = False
        Call Termine_Modul.Aufgaben_in_Reg_schreiben("Buchen", Now)
        MBoo_Berechnung_laeuft = False
    End Sub

    ''' <summary>
    ''' Clearing MInt_OP means the next Command12 run creates neither a reminder nor an open item.
    ''' </summary>
    Private Sub Befehl9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btmOhneOP.Click
        MInt_OP = 0
    End Sub

	''' <summary>
	''' Creates the open item from the form fields. It does nothing unless the address number in
	''' txtAdresseSchluessel.Tag converts to a value above 0.
	''' </summary>
	Private Sub Befehl7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOPBuchen.Click

		Dim MLng_Adress_Schluessel As Integer
		Dim MOPK As New FIMANOpK
        Dim MBetrag As Double

		'Prüfen ob eine Adresse ausgewählt wurde
		MLng_Adress_Schluessel = Helper.ConvertToInteger(txtAdresseSchluessel.Tag)
		If MLng_Adress_Schluessel > 0 Then
			MOPK.Beleg = txtOPBeleg.Text
			MOPK.Forderungsdatum = DtpDatum_Buchen.Value
			MOPK.Termindatum = dtpTermin.Value
			MOPK.Zahlungen = 0
			MOPK.Mahnstufe = 0
			MOPK.Bemerkung = TxtBuchungsText1.Text
			MOPK.Betrag = HelperModul.ConvertToDouble(Me.TxtBuchungsBetrag.Text)
			MOPK.KD = MStr_OffenePosten_KundenNummer
			MOPK.Bemerkung = MStr_OffenePosten_Bemerkung
			MOPK.Adresse_Schluessel = MLng_Adress_Schluessel
            MBetrag = HelperModul.ConvertToDouble(Me.TxtBuchungsBetrag.Text)

            ' MInt_OP 1 only reports that this is not planned yet, 2 adds a payable, and any other
            ' value creates nothing.
            If MInt_OP = 1 Then
                Call Noch_Nicht_Planung("OP-Forderungen geht noch nicht")
            ElseIf MInt_OP = 2 Then
                Call Kreditoren_hinzufuegen(MOPK)
			End If
			' MInt_OP is reset only on this path. With no address, the earlier choice stays set
			' for the next run.
			MInt_OP = 0
		End If 'Adresse ist vorhanden
	End Sub


	''' <summary>
	''' Creates a reminder only when a date is set and an address key is shown. MInt_OP 0 creates
	''' none.
	''' </summary>
	Private Sub Befehl8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTerminverwaltung.Click
		If Me.dtpTermin.Value <> Date.MinValue And txtAdresseSchluessel.Text <> "" Then
			Dim MStr_Text As String		'Text_für_Termin
			Dim MStr_Notiz As String		'Notitentext für Termin
			Dim MStr_Beleg As String		'Belegnummer für Termin
			Dim MDat_Termin_Datum As Date


			' The address key text becomes the reminder text. Befehl7 uses the Tag (the address
			' number) instead.
			MStr_Text = txtAdresseSchluessel.Text
			MStr_Notiz = Text10.Text
			MStr_Beleg = Text1.Text
			MDat_Termin_Datum = dtpTermin.Value

            If MInt_OP = 1 Then
                Call OPD_Termine(MStr_Text, MStr_Notiz, MStr_Beleg, MDat_Termin_Datum, GDat_Standard_Uhrzeit)
            ElseIf MInt_OP = 2 Then
                Call OPK_Termine(MStr_Text, MStr_Notiz, MStr_Beleg, MDat_Termin_Datum, GDat_Standard_Uhrzeit)
            End If
            Me.btnOPBuchen.Focus()
        End If
	End Sub


	''' <summary>
	''' The address database is opened first. Then the picked address is read from the INI section
	''' Draveno_Zwischenspeicher.
	''' </summary>
	Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdresse.Click
		Dim MStr_Adresse_Schluessel, MStr_Adresse_Nummer As String		'Schlüssel der Adresse hier

		'Adress DB öffnen, falls noch nicht offen
		GSQLServer = Adressen_Modul.Draveno_Datenbank_oeffnen(True, True)

		MStr_Adresse_Schluessel = INIFile.Auslesen("Draveno_Zwischenspeicher", "Schluessel", "", 9)
		MStr_Adresse_Nummer = INIFile.Auslesen("Draveno_Zwischenspeicher", "nr", "", 9)
		' The text box holds the key and the Tag holds the number. Befehl8 reads the first and
		' Befehl7 the second, so both must be set together.
		txtAdresseSchluessel.Text = MStr_Adresse_Schluessel
		txtAdresseSchluessel.Tag = MStr_Adresse_Nummer

	End Sub

	Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBelegnummerEinzelbeleg.Click
        Dim MLng_Beleg_Nummer As Integer

		MLng_Beleg_Nummer = Get_Beleg_Nummer(GStr_BuchungsJahr, True, GSQLServer, FIMANMandant.GMandant)
		' Str puts a leading blank before a non-negative number, so 42 is shown as " 42".
		Text1.Text = Str(MLng_Beleg_Nummer)
	End Sub


	Private Sub Command4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command4.Click

        DatumsAbfrage.ShowDialog()
		' A cancelled dialog leaves the booking date as it was.
		If DatumsAbfrage.AbfrageOk = True Then
			DtpDatum_Buchen.Value = DatumsAbfrage.Datum
		End If
	End Sub

	Private Sub Command6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOP.Click
		MsgBox("Hier ist geplant, daß ein OP-Beleg (Debitoren) angesehen und gebucht wird (Zahlungseingang)")
		Call Noch_Nicht_Planung("Hier ist geplant, daß ein OP-Beleg (Debitoren) angesehen und gebucht wird (Zahlungseingang)")
	End Sub

	Private Sub Command8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSoll.Click
		Call KurzKontenPlan_Modal_aufrufen(True, Me.cboKontoSoll_Erstellung)
    End Sub


	Private Sub Command9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHaben.Click
		Call KurzKontenPlan_Modal_aufrufen(True, Me.cboKontoHaben_Erstellung)
    End Sub

    Sub Modul_beenden(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAbbrechenBuchen.Click
        Call Modul_beenden()
    End Sub

    ''' <summary>
    ''' Beendet das Modul 
    ''' </summary>
    Sub Modul_beenden()
        GBoo_Assistent_Buchen = Check1.Checked
        If MBoo_Berechnung_laeuft = False Then
            Me.Close()
        Else
            Agenten_Speak("Buchen", "Es läuft noch eine Berechnung. Bitte auf das Berechnungsende warten.", True, True, AgentenSpeakIcons.Standard)
        End If
    End Sub

    Private Sub Command10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnWeiterAuswahl.Click
        Dim Mint_ausgewaelter_Index As Integer
        Mint_ausgewaelter_Index = Me.List1.SelectedIndex 'ausgewaehlten Listeneintrag sichern

        Call Module_ausblenden()
        Me.panBisherigeBuchungen.Visible = True
        Agenten_Speak("Info zur Buchhaltung", "In der Buchhaltung werden die einzelnen Geldquellen, Aufwendungen, Erträge, etc. immer als Konto bezeichnet. Daher verschiebt man einfach Geld von Konto zu Konto. Je nach Kontenart (= Ertrag, Aufwendung, etc.), wird es zu einer Vermehrung oder Minderung kommen. Bei einer Verschiebung zwischen Bestandskonten (= Bank, Kasse, Immobilien, etc.) ist das dann nur noch eine Verlagerung oder Umbuchung.", True, True, AgentenSpeakIcons.Standard)

        ' MInt_Buchungs_Art is 0 after a click in List1 (simple booking) and 1 after a click in
        ' List2 (split booking). Any other value shows neither booking panel.
        If MInt_Buchungs_Art = 0 Then
            Call Vorgaben_Einzel_Buchung()
            Me.PanBuchen.Visible = True
            Me.panBuchungDetails.Visible = True

        ElseIf MInt_Buchungs_Art = 1 Then
            Call Vorgaben_Doppel_Buchung(sender, e)
            Me.PanBuchen.Visible = True
            Me.panDoppelbuchung.Visible = True
        End If
    End Sub


	''' <summary>
	''' Loads a simple template into the booking fields and enables BtnWeiterAuswahl.
	''' </summary>
	Private Sub List1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1.Click
		Dim MLng_Temp_Zahl As Integer
		Dim MLbi As ListBoxItem
		Dim MVBuch As FIMANVorbuchen

        ' The open-item view is switched off before the selection check, so even a click with no
        ' selection hides it.
        Call op_Ansicht_deaktivieren()
        If Me.List1.SelectedIndex < 0 Then Exit Sub

		MLbi = Me.List1.Items(Me.List1.SelectedIndex)		'INDEX statt SELECTEDITEM
        MLng_Temp_Zahl = CInt(MLbi.ItemID)
		' The booking type is set before the ID check, so a non-positive ID still switches to
		' simple booking but loads nothing.
		MInt_Buchungs_Art = 0

        If MLng_Temp_Zahl > 0 Then
            MVBuch = New FIMANVorbuchen

            If MVBuch.Read(MLng_Temp_Zahl, GSQLServer, FIMANMandant.GMandant) = True Then

                ' The account combos are filled for the template's categories before the stored
                ' account texts are set.
                Call Konten_auflisten(MVBuch.Kategorie_Soll, MVBuch.Kategorie_Haben, GSQLServer)
                Me.cboKontoSoll_Erstellung.Text = RTrim(MVBuch.Konto_Soll_Erstellung)
                Me.cboKontoHaben_Erstellung.Text = RTrim(MVBuch.Konto_Haben_Erstellung)
                Me.cboKontoSoll_Ausgleich.Text = RTrim(MVBuch.Konto_Soll_Ausgleich)
                Me.cboKontoHaben_Ausgleich.Text = RTrim(MVBuch.Konto_Haben_Ausgleich)
                ' A zero or negative template amount leaves the amount field as it was.
                If MVBuch.Betrag > 0 Then
                    Me.TxtBuchungsBetrag.Text = Zahlformat(MVBuch.Betrag, ZAHLFORMAT_ART.Standard, True, False, 2)
                End If

                Me.TxtBuchungsText1.Text = RTrim(MVBuch.Text1)
                Me.TxtBuchungsText2.Text = RTrim(MVBuch.Text2)
                Me.TxtBuchungsText3.Text = RTrim(MVBuch.Text3)

                Call Buchung_Anzeigen()
                Me.BtnWeiterAuswahl.Enabled = True

            Else
                Fehler.Anzeige("Vorbuchen lesen", "List1_Click", "Die Vorbuchung konnte nicht gelesen werden.", True, False, False)
            End If
        End If
    End Sub 'Click Liste 1 für Vorbuchung

	''' <summary>
	''' Loads a split template: up to eight debit and eight credit accounts, their amounts and extra
	''' texts.
	''' </summary>
	Private Sub List2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List2.Click
		Dim MLng_Temp_Zahl As Integer
		Dim MLbi As ListBoxItem
		Dim MVBuch As FIMANDoppelVorbuchen

		Call op_Ansicht_deaktivieren()
		If Me.List2.SelectedIndex < 0 Then Exit Sub

		MLbi = Me.List2.Items(Me.List2.SelectedIndex)		'INDEX statt SELECTEDITEM
		MLng_Temp_Zahl = MLbi.ItemID
		' The booking type is set before the ID check, so a non-positive ID still switches to
		' split booking but loads nothing.
		MInt_Buchungs_Art = 1
		If MLng_Temp_Zahl > 0 Then
			MVBuch = New FIMANDoppelVorbuchen
			If MVBuch.Read(MLng_Temp_Zahl, GSQLServer, FIMANMandant.GMandant) = True Then
				' Stored fields count from 1 and the controls from 0, so Konto_Soll1 goes to
				' Combo_S0 and Konto_Haben8 to Combo_H7.
				Me.Combo_S0.Text = RTrim(MVBuch.Konto_Soll1)
				Me.Combo_S1.Text = RTrim(MVBuch.Konto_Soll2)
				Me.Combo_S2.Text = RTrim(MVBuch.Konto_Soll3)
				Me.Combo_S3.Text = RTrim(MVBuch.Konto_Soll4)
				Me.Combo_S4.Text = RTrim(MVBuch.Konto_Soll5)
				Me.Combo_S5.Text = RTrim(MVBuch.Konto_Soll6)
				Me.Combo_S6.Text = RTrim(MVBuch.Konto_Soll7)
				Me.Combo_S7.Text = RTrim(MVBuch.Konto_Soll8)
				Me.Combo_H0.Text = RTrim(MVBuch.Konto_Haben1)
				Me.Combo_H1.Text = RTrim(MVBuch.Konto_Haben2)
				Me.Combo_H2.Text = RTrim(MVBuch.Konto_Haben3)
				Me.Combo_H3.Text = RTrim(MVBuch.Konto_Haben4)
				Me.Combo_H4.Text = RTrim(MVBuch.Konto_Haben5)
				Me.Combo_H5.Text = RTrim(MVBuch.Konto_Haben6)
				Me.Combo_H6.Text = RTrim(MVBuch.Konto_Haben7)
				Me.Combo_H7.Text = RTrim(MVBuch.Konto_Haben8)

				' An amount shows only when above 0, so a zero or negative stored amount keeps the
				' field's current text.
				If MVBuch.Betrag_Soll1 > 0 Then Me.Betrag_S0.Text = Zahlformat(MVBuch.Betrag_Soll1, ZAHLFORMAT_ART.Standard, False, False, 2)
				If MVBuch.Betrag_Soll2 > 0 Then Me.Betrag_S1.Text = Zahlformat(MVBuch.Betrag_Soll2, ZAHLFORMAT_ART.Standard, False, False, 2)
				If MVBuch.Betrag_Soll3 > 0 Then Me.Betrag_S2.Text = Zahlformat(MVBuch.Betrag_Soll3, ZAHLFORMAT_ART.Standard, False, False, 2)
				If MVBuch.Betrag_Soll4 > 0 Then Me.Betrag_S3.Text = Zahlformat(MVBuch.Betrag_Soll4, ZAHLFORMAT_ART.Standard, False, False, 2)
				If MVBuch.Betrag_Soll5 > 0 Then Me.Betrag_S4.Text = Zahlformat(MVBuch.Betrag_Soll5, ZAHLFORMAT_ART.Standard, False, False, 2)
				If MVBuch.Betrag_Soll6 > 0 Then Me.Betrag_S5.Text = Zahlformat(MVBuch.Betrag_Soll6, ZAHLFORMAT_ART.Standard, False, False, 2)
				If MVBuch.Betrag_Soll7 > 0 Then Me.Betrag_S6.Text = Zahlformat(MVBuch.Betrag_Soll7, ZAHLFORMAT_ART.Standard, False, False, 2)
				If MVBuch.Betrag_Soll8 > 0 Then Me.Betrag_S7.Text = Zahlformat(MVBuch.Betrag_Soll8, ZAHLFORMAT_ART.Standard, False, False, 2)

				If MVBuch.Betrag_Haben1 > 0 Then Me.Betrag_H0.Text = Zahlformat(MVBuch.Betrag_Haben1, ZAHLFORMAT_ART.Standard, False, False, 2)
				If MVBuch.Betrag_Haben2 > 0 Then Me.Betrag_H1.Text = Zahlformat(MVBuch.Betrag_Haben2, ZAHLFORMAT_ART.Standard, False, False, 2)
				If MVBuch.Betrag_Haben3 > 0 Then Me.Betrag_H2.Text = Zahlformat(MVBuch.Betrag_Haben3, ZAHLFORMAT_ART.Standard, False, False, 2)
				If MVBuch.Betrag_Haben4 > 0 Then Me.Betrag_H3.Text = Zahlformat(MVBuch.Betrag_Haben4, ZAHLFORMAT_ART.Standard, False, False, 2)
				If MVBuch.Betrag_Haben5 > 0 Then Me.Betrag_H4.Text = Zahlformat(MVBuch.Betrag_Haben5, ZAHLFORMAT_ART.Standard, False, False, 2)
				If MVBuch.Betrag_Haben6 > 0 Then Me.Betrag_H5.Text = Zahlformat(MVBuch.Betrag_Haben6, ZAHLFORMAT_ART.Standard, False, False, 2)
				If MVBuch.Betrag_Haben7 > 0 Then Me.Betrag_H6.Text = Zahlformat(MVBuch.Betrag_Haben7, ZAHLFORMAT_ART.Standard, False, False, 2)
				If MVBuch.Betrag_Haben8 > 0 Then Me.Betrag_H7.Text = Zahlformat(MVBuch.Betrag_Haben8, ZAHLFORMAT_ART.Standard, False, False, 2)

				Me.txtText1.Text = RTrim(MVBuch.Text1)
				Me.txtText2.Text = RTrim(MVBuch.Text2)
				' Text31 to Text38 fill ZusatzText_30 to ZusatzText_37, shifted by one in the same
				' way.
				Me.ZusatzText_30.Text = RTrim(MVBuch.Text31)
				Me.ZusatzText_31.Text = RTrim(MVBuch.Text32)
				Me.ZusatzText_32.Text = RTrim(MVBuch.Text33)
				Me.ZusatzText_33.Text = RTrim(MVBuch.Text34)
				Me.ZusatzText_34.Text = RTrim(MVBuch.Text35)
				Me.ZusatzText_35.Text = RTrim(MVBuch.Text36)
				Me.ZusatzText_36.Text = RTrim(MVBuch.Text37)
				Me.ZusatzText_37.Text = RTrim(MVBuch.Text38)

				Call Splitt_buchung_anzeigen()
				Me.BtnWeiterAuswahl.Enabled = True

			Else
				Fehler.Anzeige("Vorbuchen lesen", "List2_Click", "Die Vorbuchung konnte nicht gelesen werden.", True, False, False)
			End If
		End If
	End Sub 'Click Liste 2 für Vorbuchung

    Private Sub Buchen_EingabePrivat_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Vorbuchungen_auflisten()
    End Sub

    ''' <summary>
    ''' Lists the planned bookings in List1 and the planned split bookings in List2, each with the
    ''' number that List1_Click and List2_Click read back.
    ''' </summary>
    Private Sub Vorbuchungen_auflisten()
        List1.Items.Clear()
        List2.Items.Clear()
        For Each LVorbuchung As FIMANVorbuchen In FIMANVorbuchen.Liste(GSQLServer, FIMANMandant.GMandant)
            List1.Items.Add(New ListBoxItem(LVorbuchung.Bezeichnung, LVorbuchung.NR))
        Next
        For Each LVorbuchung As FIMANDoppelVorbuchen In FIMANDoppelVorbuchen.Liste(GSQLServer, FIMANMandant.GMandant)
            List2.Items.Add(New ListBoxItem(LVorbuchung.Bezeichnung, LVorbuchung.NR))
        Next
    End Sub

    ''' <summary>
    ''' Hides the step panels; the caller then shows the one it needs.
    ''' </summary>
    Private Sub Module_ausblenden()
        Me.panBuchen_Uebersicht.Visible = False
        Me.panBisherigeBuchungen.Visible = False
        Me.PanBuchen.Visible = False
        Me.panBuchungDetails.Visible = False
        Me.panDoppelbuchung.Visible = False
    End Sub

    Private Sub op_Ansicht_deaktivieren()
        Me.OP_Ansicht.Visible = False
    End Sub

    ''' <summary>
    ''' Fills the Soll and Haben account boxes with the occupied accounts whose type (ART2) is the
    ''' open-item group chosen in the template (Offene_Posten(Kategorie).TYP). A group without a
    ''' type lists every account.
    ''' </summary>
    Private Sub Konten_auflisten(LInt_Kategorie_Soll As Integer, LInt_Kategorie_Haben As Integer, LSQLServer As SQLDatenbank)
        cboKontoSoll_Erstellung.Items.Clear()
        cboKontoHaben_Erstellung.Items.Clear()
        KontoDB = KontenplanDatenbank_laden(KontoDB, GStr_BuchungsJahr, "", LSQLServer)
        If IsNothing(KontoDB) Then Exit Sub
        Dim LStr_Typ_Soll As String = If(LInt_Kategorie_Soll >= 0 And LInt_Kategorie_Soll <= FIMANOp.GCInt_Max_OP, FIMANOp.Offene_Posten(LInt_Kategorie_Soll).TYP, "")
        Dim LStr_Typ_Haben As String = If(LInt_Kategorie_Haben >= 0 And LInt_Kategorie_Haben <= FIMANOp.GCInt_Max_OP, FIMANOp.Offene_Posten(LInt_Kategorie_Haben).TYP, "")
        For LInt_Klasse As Integer = 0 To GCInt_Max_Klasse
            For LInt_Zeile As Integer = 0 To GCInt_Max_Zeile
                If Not IsNothing(KontoDB(LInt_Zeile, LInt_Klasse)) AndAlso KontoDB(LInt_Zeile, LInt_Klasse).Konto_belegt = 1 Then
                    Dim LInt_Art As Integer = If(GInt_Konten_Arten_Gruppe = 0, KontoDB(LInt_Zeile, LInt_Klasse).Kontenart_Gliederung_einfach, KontoDB(LInt_Zeile, LInt_Klasse).Kontenart_Gliederung_komplex)
                    Dim LStr_Art As String = T_BilanzGliederung_Art(LInt_Art, GInt_Konten_Arten_Gruppe).ART2
                    If String.IsNullOrEmpty(LStr_Typ_Soll) OrElse LStr_Art = LStr_Typ_Soll Then cboKontoSoll_Erstellung.Items.Add(Kontoanzeige(LInt_Zeile, LInt_Klasse))
                    If String.IsNullOrEmpty(LStr_Typ_Haben) OrElse LStr_Art = LStr_Typ_Haben Then cboKontoHaben_Erstellung.Items.Add(Kontoanzeige(LInt_Zeile, LInt_Klasse))
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Presets of a simple booking: today's date, the next document number and the currency.
    ''' </summary>
    Private Sub Vorgaben_Einzel_Buchung()
        DtpDatum_Buchen.Value = Now
        Text1.Text = Str(Get_Beleg_Nummer(GStr_BuchungsJahr, True, GSQLServer, FIMANMandant.GMandant))
        Waehrung_Standard(cboWaehrungEB)
        Buchung_Anzeigen()
    End Sub

    Private Sub Vorgaben_Doppel_Buchung(sender As Object, e As EventArgs)
        dtpDatum.Value = Now
        txtBeleg.Text = Str(Get_Beleg_Nummer(GStr_BuchungsJahr, True, GSQLServer, FIMANMandant.GMandant))
        Waehrung_Standard(cboWaehrungDB)
        Splitt_buchung_anzeigen()
    End Sub

    ''' <summary>
    ''' Shows the names of the chosen accounts and the amount of the simple booking.
    ''' </summary>
    Private Sub Buchung_Anzeigen()
        Bezeichnung10.Text = If(Kontopruefen(GStr_BuchungsJahr, cboKontoSoll_Erstellung.Text), KontoDB(GInt_Konto_Suche_Zeile, GInt_Konto_Suche_Klasse).Namen1, "?")
        Bezeichnung11.Text = If(Kontopruefen(GStr_BuchungsJahr, cboKontoHaben_Erstellung.Text), KontoDB(GInt_Konto_Suche_Zeile, GInt_Konto_Suche_Klasse).Namen1, "?")
        Bezeichnung15.Text = Zahlformat(HelperModul.ConvertToDouble(TxtBuchungsBetrag.Text), ZAHLFORMAT_ART.Standard, True, True, 2)
    End Sub

    ''' <summary>
    ''' Shows the soll and haben totals of the split booking; Bezeichnung25 warns when they differ.
    ''' </summary>
    Private Sub Splitt_buchung_anzeigen()
        Dim LDou_Soll As Double = 0
        Dim LDou_Haben As Double = 0
        For I As Integer = 0 To 7
            LDou_Soll += HelperModul.ConvertToDouble(Betrag_S(I).Text)
            LDou_Haben += HelperModul.ConvertToDouble(Betrag_H(I).Text)
        Next
        Bezeichnung25.Text = Zahlformat(LDou_Soll, ZAHLFORMAT_ART.Standard, True, True, 2) & " / " & Zahlformat(LDou_Haben, ZAHLFORMAT_ART.Standard, True, True, 2)
        Bezeichnung25.ForeColor = If(Math.Round(LDou_Soll - LDou_Haben, 2) = 0, Color.White, Color.Red)
    End Sub

    Private Function Betrag_S(I As Integer) As TextBox
        Return {Betrag_S0, Betrag_S1, Betrag_S2, Betrag_S3, Betrag_S4, Betrag_S5, Betrag_S6, Betrag_S7}(I)
    End Function

    Private Function Betrag_H(I As Integer) As TextBox
        Return {Betrag_H0, Betrag_H1, Betrag_H2, Betrag_H3, Betrag_H4, Betrag_H5, Betrag_H6, Betrag_H7}(I)
    End Function

    ''' <summary>
    ''' Posts the simple booking (document number Text1, date, Soll/Haben account, amount, texts)
    ''' and stores a linked document for it.
    ''' </summary>
    Private Sub Image2_Click()
        Try
            Dim LDou_Betrag As Double = HelperModul.ConvertToDouble(TxtBuchungsBetrag.Text)
            If Trim(Text1.Text) = "" Or LDou_Betrag <= 0 Then
                Info_Zeile("WARNING", "Es fehlen Belegnummer oder Betrag. Daher erfolgt keine Buchung.", "", False)
                Exit Sub
            End If
            If Not Kontopruefen(GStr_BuchungsJahr, cboKontoSoll_Erstellung.Text) Then Info_Zeile("ERROR", "Das Sollkonto gibt es nicht.", "", False) : Exit Sub
            Dim LInt_Zeile1 As Integer = GInt_Konto_Suche_Zeile
            Dim LInt_Klasse1 As Integer = GInt_Konto_Suche_Klasse
            If Not Kontopruefen(GStr_BuchungsJahr, cboKontoHaben_Erstellung.Text) Then Info_Zeile("ERROR", "Das Habenkonto gibt es nicht.", "", False) : Exit Sub
            Dim LStr_Soll As String = Trim(cboKontoSoll_Erstellung.Text)
            Dim LStr_Haben As String = Trim(cboKontoHaben_Erstellung.Text)
            Dim LInt_Quelle As Integer = Buchungsquelle_ART.NormalBuchung
            Dim LJournal As FIMANJournal = JournalZeile(GStr_BuchungsJahr, 0, 0, Trim(Text1.Text), Format(DtpDatum_Buchen.Value, "dd.MM.yyyy"), LStr_Soll, LStr_Haben, Trim(cboKontoSoll_Ausgleich.Text), Trim(cboKontoHaben_Ausgleich.Text), LDou_Betrag, TxtBuchungsText1.Text, TxtBuchungsText2.Text, TxtBuchungsText3.Text, False, False, 0, 0, 0, 0, 0, LInt_Quelle,
                LStr_Soll, "", "", "", "", "", "", "", LStr_Haben, "", "", "", "", "", "", "", LDou_Betrag, 0, 0, 0, 0, 0, 0, 0, LDou_Betrag, 0, 0, 0, 0, 0, 0, 0,
                New FIMANJournal, cboWaehrungEB.Text, HelperModul.ConvertToInteger(txtAdresseSchluessel.Tag), False, "")
            Dim LInt_ID As Integer = BUCHEN(GStr_BuchungsJahr, 1, GT_BuchungsArt(GInt_Buchungsart_Ist, GInt_Sprache).Code, 0, LInt_Quelle, True, False, LInt_Klasse1, LInt_Zeile1, GInt_Konto_Suche_Klasse, GInt_Konto_Suche_Zeile, LDou_Betrag, LvLetzteBuchungen, LJournal)
            If LInt_ID > 0 And Trim(TxtLink.Text) <> "" Then
                Dokumente_speichern(eQuelle.Buchung, LInt_ID, TxtTitel.Text, TxtBeschreibung.Text, TxtLink.Text)
                Dokumente_leeren(TxtTitel, TxtBeschreibung, TxtLink)
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Buchen_EingabePrivat:Image2_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Posts the split booking and returns to the template overview.
    ''' </summary>
    Private Sub btnBuchen_Click(sender As Object, e As EventArgs) Handles btnBuchen.Click
        Dim LStr_Soll(7), LStr_Haben(7) As String
        Dim LDou_Soll(7), LDou_Haben(7) As Double
        Dim LCbo_S() As ComboBox = {Combo_S0, Combo_S1, Combo_S2, Combo_S3, Combo_S4, Combo_S5, Combo_S6, Combo_S7}
        Dim LCbo_H() As ComboBox = {Combo_H0, Combo_H1, Combo_H2, Combo_H3, Combo_H4, Combo_H5, Combo_H6, Combo_H7}
        If Trim(txtBeleg.Text) = "" Then
            Info_Zeile("WARNING", "Es fehlt die Belegnummer. Daher erfolgt keine Buchung.", "", False)
            Exit Sub
        End If
        For I As Integer = 0 To 7
            LStr_Soll(I) = LCbo_S(I).Text
            LStr_Haben(I) = LCbo_H(I).Text
            LDou_Soll(I) = HelperModul.ConvertToDouble(Betrag_S(I).Text)
            LDou_Haben(I) = HelperModul.ConvertToDouble(Betrag_H(I).Text)
        Next
        MBoo_Berechnung_laeuft = True
        If Splittbuchung_buchen(Trim(txtBeleg.Text), Format(dtpDatum.Value, "dd.MM.yyyy"), LStr_Soll, LDou_Soll, LStr_Haben, LDou_Haben,
                                txtText1.Text, txtText2.Text, ZusatzText_30.Text, cboWaehrungDB.Text, Buchungsquelle_ART.Doppelbuchung, LvLetzteBuchungen) > 0 Then
            btnZurueck_Click(sender, e)
        End If
        MBoo_Berechnung_laeuft = False
    End Sub

    Private Sub btnZurueck_Click(sender As Object, e As EventArgs) Handles btnZurueck.Click
        Module_ausblenden()
        Me.panBuchen_Uebersicht.Visible = True
    End Sub

    Private Sub btnBelegnummer_Click(sender As Object, e As EventArgs) Handles btnBelegnummer.Click
        txtBeleg.Text = Str(Get_Beleg_Nummer(GStr_BuchungsJahr, True, GSQLServer, FIMANMandant.GMandant))
    End Sub

    Private Sub btnKalender_Click(sender As Object, e As EventArgs) Handles btnKalender.Click
        DatumsAbfrage.ShowDialog()
        If DatumsAbfrage.AbfrageOk = True Then dtpDatum.Value = DatumsAbfrage.Datum
    End Sub

    Private Sub BtnLink_Click(sender As Object, e As EventArgs) Handles BtnLink.Click
        Dokument_GetFilename(TxtLink, TxtTitel, LblPfad)
    End Sub

    ''' <summary>
    ''' Entering a field selects its text.
    ''' </summary>
    Private Sub Feld_GotFocus(sender As Object, e As EventArgs) Handles Betrag_H0.GotFocus, Betrag_H1.GotFocus, Betrag_H2.GotFocus, Betrag_H3.GotFocus, Betrag_S0.GotFocus, Betrag_S1.GotFocus, Betrag_S2.GotFocus, Betrag_S3.GotFocus,
            Text1.GotFocus, TxtBuchungsBetrag.GotFocus, TxtBuchungsText1.GotFocus, TxtBuchungsText2.GotFocus, TxtBuchungsText3.GotFocus, ZusatzText_30.GotFocus, ZusatzText_31.GotFocus, ZusatzText_32.GotFocus, ZusatzText_33.GotFocus,
            txtBeleg.GotFocus, txtText1.GotFocus, txtText2.GotFocus
        DirectCast(sender, TextBox).SelectAll()
    End Sub

    Private Sub Splittbetrag_Changed(sender As Object, e As EventArgs) Handles Betrag_H0.TextChanged, Betrag_H1.LostFocus, Betrag_H2.LostFocus, Betrag_H3.LostFocus, Betrag_S0.LostFocus, Betrag_S1.LostFocus, Betrag_S2.LostFocus, Betrag_S3.LostFocus
        Splitt_buchung_anzeigen()
    End Sub

    Private Sub Einzelbuchung_Changed(sender As Object, e As EventArgs) Handles TxtBuchungsBetrag.TextChanged, cboKontoHaben_Erstellung.TextChanged, cboKontoSoll_Erstellung.TextChanged
        Buchung_Anzeigen()
    End Sub

    Private Sub LvLetzteBuchungen_DrawColumnHeader(sender As Object, e As DrawListViewColumnHeaderEventArgs) Handles LvLetzteBuchungen.DrawColumnHeader
        e.DrawDefault = True
    End Sub

    Private Sub LvLetzteBuchungen_DrawItem(sender As Object, e As DrawListViewItemEventArgs) Handles LvLetzteBuchungen.DrawItem
        e.DrawDefault = True
    End Sub

    Private Sub LvLetzteBuchungen_DrawSubItem(sender As Object, e As DrawListViewSubItemEventArgs) Handles LvLetzteBuchungen.DrawSubItem
        e.DrawDefault = True
    End Sub

End Class
