' Manages a vehicle fleet's master data and, per vehicle, its purchases, income, expenses and
' meter readings. Modul_Auswahl switches panels by module number; each time it clears that panel's
' input fields and refills its ListView for the current vehicle MInt_Fuhrpark_Nummer and the year
' taken from cboJahr. The save paths copy form fields into a shared record object
' (GT_FuhrparkAnschaffungen, GT_FuhrparkEinnahmen) or a new FIMANFuhrpark, write it to the
' database, then clear the fields and reload the list. Most loading and saving needs
' MInt_Fuhrpark_Nummer above 0, and the add and change wrappers set MBoo_Suchbegriff_aendern
' before saving so the save step reloads the list. The delete routines ask for confirmation and
' use the record number that the list fill put into the focused row's Tag.
Imports FIMANFassade.FIMANFuhrpark
Imports FIMANFassade.FIMANFuhrparkAnschaffungen
Imports FIMANHost
Imports FIMANFassade.FIMANFuhrparkEinnahmen
Imports FIMANFassade.FIMANFuhrparkAusgaben
Imports FIMANFassade.FIMANFuhrparkZaehler
Imports FIMANKonstante

Partial Public Class Fahrzeug_Verwaltung
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refills LvAusgaben with the current vehicle's expense records and totals their
    ''' VERBINDLICHKEIT. An LStr_Jahr of "" takes all years; otherwise only records whose
    ''' DATUM_FORDERUNG year text equals LStr_Jahr are counted. The returned FIMANFuhrparkSummen has
    ''' only GesamtAusgaben (for "") or JahresAusgaben (for a year) filled. When
    ''' MInt_Fuhrpark_Nummer is 0 or LBoo_Auflisten is False, nothing is read and every returned sum
    ''' is 0.
    ''' </summary>
    Public Function Liste_fuellen_Fuhrpark_Ausgaben(ByVal LSQLServer As SQLDatenbank,
            ByVal LBoo_Auflisten As Boolean, ByVal LStr_Jahr As String) As FIMANfuhrparkSummen
        '.....................................................................
        Dim LInt_Anzahl As Integer
        ' Running total of the counted amounts; it starts at 0 for each call.
        Dim LDbl_Saldo As Double
        Dim LItm_Reg As ListViewItem
        Dim LDbl_dieser_Saldo As Double
        ' Every field starts empty or 0, so a field that is not set below reaches the caller as 0.
        Dim LSumme As New FIMANFuhrparkSummen With {.Jahr = "", .GesamtEinnahmen = 0, .GesamtAusgaben = 0, .GesamtUeberschuss = 0,
                                                    .JahresEinnahmen = 0, .JahresAusgaben = 0, .JahresUeberschuss = 0}
        'begin...............................................................
        If MInt_Fuhrpark_Nummer > 0 Then
            ' OKON here is matched by the OKOFF call before the return; that OKOFF call also runs
            ' when the vehicle check fails.
            Call OKON()
            Call Info_Zeile("INFO", "Die Ausgaben werden geladen")
            If LBoo_Auflisten Then
                ' Cleared before reading so that a reload replaces the rows instead of appending
                ' them.
                LvAusgaben.Items.Clear()
                'Liste anzeigen.................................................
                Dim LFimanfuhrparkAusgaben As List(Of FIMANFuhrparkAusgaben) = FIMANFuhrparkAusgaben.
                    ReadListeNrFuhrpark(MInt_Fuhrpark_Nummer, LSQLServer, FIMANMandant.GMandant)
                ' With no records, the list stays empty and the labels show a sum of 0.
                If LFimanfuhrparkAusgaben.Count > 0 Then
                    For Each LAusgaben As FIMANFuhrparkAusgaben In LFimanfuhrparkAusgaben
                        If LBoo_Auflisten Then
                            ' Format with "yyyy" gives a four-digit year text, so a claim dated
                            ' 15.03.2023 matches only when LStr_Jahr is "2023". VB's Or evaluates
                            ' both sides, which is harmless here.
                            If LStr_Jahr = "" Or Format(LAusgaben.DATUM_FORDERUNG, "yyyy") = LStr_Jahr Then
                                ' Row columns in order: address, claim date as dd.MM.yyyy, amount
                                ' through Zahlformat, notes.
                                LItm_Reg = New ListViewItem(LAusgaben.Adresse)
                                LItm_Reg.SubItems.Add(Format(LAusgaben.DATUM_FORDERUNG, "dd.MM.yyyy"))
                                LItm_Reg.SubItems.Add(Zahlformat(LAusgaben.VERBINDLICHKEIT))
                                LItm_Reg.SubItems.Add(LAusgaben.ANMERKUNGEN)
                                ' Ausgaben_loeschen later reads the record Nr back from the
                                ' focused row's Tag.
                                LItm_Reg.Tag = LAusgaben.Nr
                                LItm_Reg.ToolTipText = LAusgaben.Adresse
                                LvAusgaben.Items.Add(LItm_Reg)
                                LInt_Anzahl += 1
                            End If
                        End If
                        ' Uses the same year test as the rows, so the label total matches the rows
                        ' shown. Example: with 100.50 and 49.50 dated 2023 and 30 dated 2022, Jahr
                        ' "2023" lists two rows and gives 150.
                        If LStr_Jahr = "" Or Format(LAusgaben.DATUM_FORDERUNG, "yyyy") = LStr_Jahr Then
                            LDbl_dieser_Saldo = LAusgaben.VERBINDLICHKEIT
                            LDbl_Saldo += LDbl_dieser_Saldo
                        End If
                    Next
                End If
                lblSummeAusgaben.Text = Zahlformat(LDbl_Saldo)
                ' The year text decides which sum field gets the total: "" fills the overall field
                ' and any year fills the yearly field.
                Select Case LStr_Jahr
                    Case ""
                        lblJahr_Ausgaben.Text = "(Gesamt)"
                        LSumme.GesamtAusgaben = LDbl_Saldo
                    Case Else
                        lblJahr_Ausgaben.Text = "(" & LStr_Jahr & ")"
                        LSumme.JahresAusgaben = LDbl_Saldo
                End Select
            End If
            Call Info_Zeile("", "", "", False)
        End If
        Call OKOFF()
        Return LSumme
    End Function
    ''' <summary>
    ''' Saves the purchase form. LBoo_Art True inserts through FuhrparkAnschaffungen_schreiben and
    ''' False changes through Anschaffungen_aendern. Both paths first copy the fields into
    ''' GT_FuhrparkAnschaffungen. A blank address (after Trim) or no chosen vehicle only shows a
    ''' message and saves nothing. After a successful save the fields are cleared, and the list is
    ''' reloaded only when MBoo_Suchbegriff_aendern is set.
    ''' </summary>
    Private Sub Sichern_Fuhrpark_Anschaffungen(LBoo_Art As Boolean, LSQLServer As SQLDatenbank)
        '........................................................................
        Dim Jahr As Double = Now.ToOADate
        Dim Datum_neu As Date
        'Begin....................................................................
        If Not Trim(TxtAnschaffungAdresse.Text) = "" And MInt_Fuhrpark_Nummer > 0 Then
            ' Each date is passed through Datum_Check with mode 2 and written back to its picker.
            ' This step must come before Anschaffungen_uebernehmen, which reads the pickers, so
            ' that the saved dates are the checked ones.
            Datum_neu = Datum_Check(DtpAnschaffungDatumForderung.Value, 2)
            DtpAnschaffungDatumForderung.Value = Datum_Check(Datum_neu, 2)
            Datum_neu = Datum_Check(DtpAnschaffungDatumZahlungsausgang.Value, 2)
            DtpAnschaffungDatumZahlungsausgang.Value = Datum_Check(Datum_neu, 2)
            If LBoo_Art Then
                Anschaffungen_uebernehmen()
                ' The fields are cleared only when the write reports success. After a failure the
                ' user's input stays in the form.
                If FuhrparkAnschaffungen_schreiben(LSQLServer) Then
                    Anschaffungen_neu()
                    If MBoo_Suchbegriff_aendern Then
                        Liste_fuellen_Fuhrpark_Anschaffungen(LSQLServer, True, MStr_gewaehltes_Jahr)
                    End If
                    MBoo_Änderung_Zaehler = False
                    MBoo_Neusatz_Zaehler = False
                End If
            Else
                Anschaffungen_uebernehmen()
                If Anschaffungen_aendern(LSQLServer) Then
                    Anschaffungen_neu()
                    If MBoo_Suchbegriff_aendern Then
                        Liste_fuellen_Fuhrpark_Anschaffungen(LSQLServer, True, MStr_gewaehltes_Jahr)
                    End If
                    MBoo_Änderung_Zaehler = False
                    MBoo_Neusatz_Zaehler = False
                End If
            End If
        Else
            MsgBox("Bitte Fuhrpark-Namen eingeben!", MsgBoxStyle.Critical, "Problem")
        End If
    End Sub
    ''' <summary>
    ''' Returns the result of GT_FuhrparkAnschaffungen.Change, so Anschaffungen_uebernehmen must
    ''' have filled the shared object first. The parameterless Anschaffungen_aendern further below
    ''' is a separate overload.
    ''' </summary>
    Public Function Anschaffungen_aendern(LSQLServer As SQLDatenbank) As Boolean
        '..................................................................
        Dim LBoo_Check As Boolean
        'Begin.............................................................
        LBoo_Check = GT_FuhrparkAnschaffungen.Change(LSQLServer, GMandant)
        Return LBoo_Check
    End Function
    ''' <summary>
    ''' Copies the purchase form into the shared GT_FuhrparkAnschaffungen and ties it to the current
    ''' vehicle. The address is cut to 40 characters. Any amount text that IsNumeric rejects,
    ''' including an empty box, becomes 0; for example "abc" and "" both store 0.
    ''' </summary>
    Public Sub Anschaffungen_uebernehmen()
        '................................................................
        'Begin...........................................................
        GT_FuhrparkAnschaffungen.Nr_Fuhrpark = MInt_Fuhrpark_Nummer
        GT_FuhrparkAnschaffungen.Waehrung = cboWaehrungAnschaffungen.Text
        GT_FuhrparkAnschaffungen.Adresse = LeftS(TxtAnschaffungAdresse.Text(), 40)
        GT_FuhrparkAnschaffungen.DATUM_FORDERUNG = DtpAnschaffungDatumForderung.Value
        GT_FuhrparkAnschaffungen.DATUM_ZAHLUNGSAUSGANG = DtpAnschaffungDatumZahlungsausgang.Value
        GT_FuhrparkAnschaffungen.ANMERKUNGEN = TxtAnschaffungAnmerkungen.Text
        If IsNumeric(TxtAnschaffungVerbindlichkeit.Text()) = False Then
            GT_FuhrparkAnschaffungen.VERBINDLICHKEIT = 0
        Else
            GT_FuhrparkAnschaffungen.VERBINDLICHKEIT = Convert.ToDouble(TxtAnschaffungVerbindlichkeit.Text)
        End If
        If IsNumeric(TxtAnschaffungGezahlteVerbindlichkeit.Text()) = False Then
            GT_FuhrparkAnschaffungen.GEZAHLTE_VERBINDLICHKEIT = 0
        Else
            GT_FuhrparkAnschaffungen.GEZAHLTE_VERBINDLICHKEIT = Convert.ToDouble(TxtAnschaffungGezahlteVerbindlichkeit.Text)
        End If
        If IsNumeric(TxtAnschaffungRueckstandVerbindlichkeit.Text()) = False Then
            GT_FuhrparkAnschaffungen.RÜCKSTAND_VERBINDLICHKEIT = 0
        Else
            GT_FuhrparkAnschaffungen.RÜCKSTAND_VERBINDLICHKEIT = Convert.ToDouble(TxtAnschaffungRueckstandVerbindlichkeit.Text)
        End If
    End Sub
    ''' <summary>
    ''' Adds an income record. Setting MBoo_Suchbegriff_aendern first makes the save step reload the
    ''' list. Afterwards the form is cleared and the list is reloaded again with the chosen year,
    ''' whether or not the save succeeded.
    ''' </summary>
    Public Sub Einnahmen_hinzufuegen(ByVal LSQLServer As SQLDatenbank)
        '...................................................................
        TxtEinnahmenAdresse.Refresh()
        MBoo_Suchbegriff_aendern = True
        Sichern_Fuhrpark_Einnahmen(True, LSQLServer)
        MBoo_Änderung_Stamm = False
        MBoo_Neusatz_Stamm = True
        Einnahmen_neu()
        ' The focus moves only while the income panel's address box is visible.
        If TxtEinnahmenAdresse.Visible Then
            TxtEinnahmenAdresse.Focus()
        End If
        MBoo_Änderung_Stamm = False
        Liste_fuellen_Fuhrpark_Einnahmen(LSQLServer, True, MStr_gewaehltes_Jahr)
    End Sub
    ''' <summary>
    ''' Prints nothing itself; it only calls Noch_Nicht.
    ''' </summary>
    Public Sub Drucken()
        '...........................................................
        'Begin.....................................................................
        Noch_Nicht()
    End Sub
    ''' <summary>
    ''' Switches the module by number: 0 ends, 1 shows master data, 2 purchases, 3 income, 4
    ''' expenses and 6 meter readings. Any other number changes no panel, but the number and year
    ''' are still stored and Fuhrpark_Verwaltung_SetMode still runs. Any exception is reported
    ''' through Anzeige.
    ''' </summary>
    Public Sub Modul_Auswahl(ByVal LInt_ModulNummer As Integer, ByVal LSQLServer As SQLDatenbank)
        '....................................................................
        Dim LIntJahr As Integer

        'Begin.............................................................
        Try
            MInt_ModulNummer = LInt_ModulNummer
            ' The year text is kept so that later saves and deletes reload the list with the same
            ' year filter.
            MStr_gewaehltes_Jahr = cboJahr.Text
            LIntJahr = ConvertToInteger(cboJahr.Text)
            Select Case MInt_ModulNummer
                Case 0 '....beenden
                    Modul_beenden()
                Case 1 '....Stammdaten
                    lblTitel.Text = "Fuhrpark verwalten"
                    Fuhrpark_auslesen()
                    PanStammdaten.Visible = True
                    PanStammdaten.BringToFront()
                Case 2 '....Anschaffungen
                    lblTitel.Text = "Anschaffungskosten verwalten"
                    ' Each panel is cleared before its list is filled, and it is shown and brought
                    ' to the front last.
                    Anschaffungen_neu()
                    Liste_fuellen_Fuhrpark_Anschaffungen(LSQLServer, True, MStr_gewaehltes_Jahr)
                    PanAnschaffung.Visible = True
                    PanAnschaffung.BringToFront()
                Case 3 '....Einnahmen
                    lblTitel.Text = "Einnahmen verwalten"
                    Einnahmen_neu()
                    Liste_fuellen_Fuhrpark_Einnahmen(LSQLServer, True, MStr_gewaehltes_Jahr)
                    PanEinnahmen.Visible = True
                    PanEinnahmen.BringToFront()
                Case 4 '....Ausgaben 
                    lblTitel.Text = "Ausgaben verwalten"
                    Ausgaben_neu()
                    Liste_fuellen_Fuhrpark_Ausgaben(LSQLServer, True, MStr_gewaehltes_Jahr)
                    PanAusgabe.Visible = True
                    PanAusgabe.BringToFront()
                Case 6 '....Zählerstände
                    lblTitel.Text = "Zählerstände"
                    Zaehler_neu()
                    ' Meter readings are always listed for all years (""), and on GSQLServer
                    ' rather than the LSQLServer argument.
                    Liste_fuellen_Fuhrpark_Zaehler(GSQLServer, True, "")
                    PanZaehler.Visible = True
                    PanZaehler.BringToFront()
            End Select
            ' Runs after every case, including case 0.
            Fuhrpark_Verwaltung_SetMode()
        Catch ex As Exception
            Anzeige("Error", "Fahrzeug_Verwaltung:Modul_Auswahl", ex, ex.Message, True)
        End Try
    End Sub
    ''' <summary>
    ''' Resets the master-data fields to empty, the purchase date to now and the currency to
    ''' Konstanten.Waehrung_Standard, then clears the change flag.
    ''' </summary>
    Private Sub Stammdaten_neu()
        '............................................................................
        txtArtFahrzeug.Text = ""
        txtBemerkung.Text = ""
        txtGesamteKaufsumme.Text = ""
        txtHaendler.Text = ""
        txtKaufsumme.Text = ""
        txtNameFahrzeug.Text = ""
        txtProvision.Text = ""
        dtpKaufdaum.Value = Now
        If txtNameFahrzeug.Visible = True Then
            txtNameFahrzeug.Focus()
        End If
        cboWaehrungStammdaten.Text = Konstanten.Waehrung_Standard
        MBoo_Änderung_Stamm = False
    End Sub
    ''' <summary>
    ''' Empties the purchase fields, sets both dates to now and clears MBoo_AenderungsModus before
    ''' Fuhrpark_Verwaltung_SetMode runs, so that SetMode sees the cleared flag.
    ''' </summary>
    Public Sub Anschaffungen_neu()
        '............................................................................
        TxtAnschaffungAnmerkungen.Text = ""
        TxtAnschaffungGezahlteVerbindlichkeit.Text = ""
        TxtAnschaffungAdresse.Text = ""
        TxtAnschaffungRueckstandVerbindlichkeit.Text = ""
        TxtAnschaffungVerbindlichkeit.Text = ""
        DtpAnschaffungDatumForderung.Value = Now
        DtpAnschaffungDatumZahlungsausgang.Value = Now
        MBoo_AenderungsModus = False
        Fuhrpark_Verwaltung_SetMode()
    End Sub
    ''' <summary>
    ''' Resets the income fields in the same way as the purchase reset, clearing
    ''' MBoo_AenderungsModus before Fuhrpark_Verwaltung_SetMode.
    ''' </summary>
    Public Sub Einnahmen_neu()
        '............................................................................
        TxtEinnahmenAnmerkungen.Text = ""
        TxtEinnahmenEingang.Text = ""
        TxtEinnahmenForderung.Text = ""
        TxtEinnahmenAdresse.Text = ""
        TxtEinnahmenRueckstand.Text = ""
        TxtZaehlerEinheit.Text = ""
        DtpEinnahmenForderung.Value = Now
        DtpEinnahmenZahlungseingang.Value = Now
        MBoo_AenderungsModus = False
        Fuhrpark_Verwaltung_SetMode()
    End Sub
    ''' <summary>
    ''' Resets the expense fields in the same way, clearing MBoo_AenderungsModus before
    ''' Fuhrpark_Verwaltung_SetMode.
    ''' </summary>
    Private Sub Ausgaben_neu()
        '............................................................................
        TxtAusgabeAnmerkungen.Text = ""
        TxtAusgabeGezahlteVerbindlichkeit.Text = ""
        TxtAusgabeAdresse.Text = ""
        TxtAusgabeRueckstandVerbindlichkeiten.Text = ""
        TxtAusgabeVerbindlichkeit.Text = ""
        DtpAusgabeForderung.Value = Now
        DtpAusgabeZahlungsausgang.Value = Now
        MBoo_AenderungsModus = False
        Fuhrpark_Verwaltung_SetMode()
    End Sub
    ''' <summary>
    ''' Resets the meter-reading fields and sets the reading date to now before
    ''' Fuhrpark_Verwaltung_SetMode.
    ''' </summary>
    Private Sub Zaehler_neu()
        '............................................................................
        DtpZaehlerDatumAblesung.Value = Now
        TxtZaehlerAnmerkungen.Text = ""
        TxtZaehlerBeschreibung.Text = ""
        TxtZaehlerEinheit.Text = ""
        TxtZaehlerNummer.Text = ""
        TxtZaehlerStandAlt.Text = ""
        TxtZaehlerStandNeu.Text = ""
        MBoo_AenderungsModus = False
        Fuhrpark_Verwaltung_SetMode()
    End Sub
    ''' <summary>
    ''' Builds a new FIMANFuhrpark from the master-data fields for Stammdaten_add and
    ''' Stammdaten_aendern. The name is cut to 40 characters and trimmed. Purchase sum and
    ''' commission become 0 when not numeric. The total uses the ConvertToDouble helper instead.
    ''' </summary>
    Public Function Stammdaten_uebernehmen() As FIMANFuhrpark
        '........................................................
        Dim LClsFuhrpark As New FIMANFuhrpark
        'begin.......................................................
        LClsFuhrpark.SQLServer = GSQLServer
        LClsFuhrpark.NAME = Trim(LeftS(txtNameFahrzeug.Text(), 40))
        If IsNumeric(txtKaufsumme.Text) = False Then
            LClsFuhrpark.KAUFSUMME = 0
        Else
            LClsFuhrpark.KAUFSUMME = Convert.ToDouble(txtKaufsumme.Text)
        End If
        If IsNumeric(txtProvision.Text) = False Then
            LClsFuhrpark.PROVISION = 0
        Else
            LClsFuhrpark.PROVISION = Convert.ToDouble(txtProvision.Text)
        End If
        LClsFuhrpark.GESAMTE_KAUFSUMME = ConvertToDouble(txtGesamteKaufsumme.Text)
        LClsFuhrpark.HAENDLER = LeftS(txtHaendler.Text(), 40)
        LClsFuhrpark.DATUM_KAUF = dtpKaufdaum.Value
        ' Stores the RTF markup of txtBemerkung rather than its plain text.
        LClsFuhrpark.BESCHREIBUNG = txtBemerkung.Rtf
        LClsFuhrpark.ART_FUHRPARK = txtArtFahrzeug.Text()
        ' The number of the vehicle chosen last in LvFahrzeuge, 0 when none (a first vehicle).
        LClsFuhrpark.NR = Stammdaten_Nr_lesen()
        LClsFuhrpark.Waehrung = cboWaehrungStammdaten.Text
        Return LClsFuhrpark
    End Function
    ''' <summary>
    ''' Returns MInt_Fuhrpark_Nummer unchanged.
    ''' </summary>
    Public Function Stammdaten_Nr_lesen() As Integer
        '................................................................
        Dim LInt_ID As Integer
        'begin...........................................................
        LInt_ID = MInt_Fuhrpark_Nummer
        Return LInt_ID
    End Function
    ''' <summary>
    ''' Inserts a new vehicle from the form. On success it relists the vehicles (the result is
    ''' ignored) and then clears the fields. On failure the fields keep their input and
    ''' Agenten_Speak reports the error.
    ''' </summary>
    Private Sub Stammdaten_add()
        '...................................................................
        Dim LFimanFuhrpark As FIMANFuhrpark
        Dim LBoo_OK As Boolean
        'begin..............................................................
        LFimanFuhrpark = Stammdaten_uebernehmen()
        LBoo_OK = LFimanFuhrpark.Add(GSQLServer, GMandant)
        If LBoo_OK Then 'speichern hat geklappt
            txtNameFahrzeug.Refresh()
            If Stammdaten_auflisten() Then
            End If
            Stammdaten_neu() 'Textboxen leeren
        Else
            Agenten_Speak("Hinzufügen", "Beim Hinzufügen kam es zu einem Fehler")
        End If
    End Sub
    ''' <summary>
    ''' Changes an expense record (LBoo_Art False). It then clears the form and reloads the expense
    ''' list with the chosen year, whether or not the save succeeded.
    ''' </summary>
    Private Sub Ausgaben_aendern(ByVal LSQLServer As SQLDatenbank)
        '................................................................
        TxtAusgabeAdresse.Refresh()
        MBoo_Suchbegriff_aendern = True
        Sichern_Fuhrpark_Ausgaben(False, LSQLServer)
        MBoo_Änderung_Ausgaben = False
        MBoo_Neusatz_Ausgaben = True
        Ausgaben_neu()
        MBoo_Änderung_Ausgaben = False
        Liste_fuellen_Fuhrpark_Ausgaben(LSQLServer, True, MStr_gewaehltes_Jahr)
    End Sub
    ''' <summary>
    ''' Adds an expense record (LBoo_Art True), clears the form, focuses the address box when it is
    ''' visible and reloads the list with the chosen year.
    ''' </summary>
    Private Sub Ausgaben_hinzufuegen(ByVal LSQLServer As SQLDatenbank)
        '.................................................................................
        TxtAusgabeAdresse.Refresh()
        MBoo_Suchbegriff_aendern = True
        Sichern_Fuhrpark_Ausgaben(True, LSQLServer)
        MBoo_Änderung_Stamm = False
        MBoo_Neusatz_Stamm = True
        Ausgaben_neu()
        If TxtAusgabeAdresse.Visible Then
            TxtAusgabeAdresse.Focus()
        End If
        MBoo_Änderung_Stamm = False
        Liste_fuellen_Fuhrpark_Ausgaben(LSQLServer, True, MStr_gewaehltes_Jahr)
    End Sub
    ''' <summary>
    ''' Adds a meter reading, clears the form and reloads the meter list for all years; the list's
    ''' return value is not used.
    ''' </summary>
    Private Sub Zaehler_hinzufuegen()
        '.................................................................................
        MBoo_Suchbegriff_aendern = True
        Sichern_Fuhrpark_Zaehler(True)
        MBoo_Änderung_Zaehler = False
        MBoo_Neusatz_Zaehler = True
        Zaehler_neu()
        MBoo_Änderung_Zaehler = False
        If Liste_fuellen_Fuhrpark_Zaehler(GSQLServer, True, "") Then
        End If
    End Sub
    ''' <summary>
    ''' Writes the form values over the record whose number Stammdaten_uebernehmen put into NR.
    ''' Fields are cleared only after a successful change.
    ''' </summary>
    Private Sub Stammdaten_aendern()
        '.........................................................
        Dim LClsFuhrpark As FIMANFuhrpark
        Dim LBoo_Check As Boolean
        'Begin..................................................
        LClsFuhrpark = Stammdaten_uebernehmen()
        ' This changes the record of the vehicle chosen last in LvFahrzeuge.
        LBoo_Check = LClsFuhrpark.Change(LClsFuhrpark.NR, GSQLServer, GMandant)
        If LBoo_Check Then
            txtNameFahrzeug.Refresh()
            If Stammdaten_auflisten() Then
            End If
            Stammdaten_neu()
        Else
            Agenten_Speak("Ändern", "Beim Ändern kam es zu einem Fehler")
        End If
    End Sub
    ''' <summary>
    ''' Copies the income form into the shared GT_FuhrparkEinnahmen for the current vehicle. The
    ''' address is cut to 40 characters, and each amount that IsNumeric rejects (for example an
    ''' empty box) is stored as 0.
    ''' </summary>
    Public Sub Einnahmen_uebernehmen()
        '................................................................
        'Begin...........................................................
        GT_FuhrparkEinnahmen.Nr_Fuhrpark = MInt_Fuhrpark_Nummer
        GT_FuhrparkEinnahmen.Waehrung = CboWaehrungEinnahmen.Text
        GT_FuhrparkEinnahmen.Adresse = LeftS(TxtEinnahmenAdresse.Text(), 40)
        GT_FuhrparkEinnahmen.DATUM_FORDERUNG = DtpEinnahmenForderung.Value
        GT_FuhrparkEinnahmen.DATUM_ZAHLUNGSEINGANG = DtpEinnahmenZahlungseingang.Value
        GT_FuhrparkEinnahmen.ANMERKUNGEN = TxtEinnahmenAnmerkungen.Text
        If IsNumeric(TxtEinnahmenForderung.Text()) = False Then
            GT_FuhrparkEinnahmen.FORDERUNG = 0
        Else
            GT_FuhrparkEinnahmen.FORDERUNG = Convert.ToDouble(TxtEinnahmenForderung.Text)
        End If
        If IsNumeric(TxtEinnahmenEingang.Text()) = False Then
            GT_FuhrparkEinnahmen.EINGANG = 0
        Else
            GT_FuhrparkEinnahmen.EINGANG = Convert.ToDouble(TxtEinnahmenEingang.Text)
        End If
        If IsNumeric(TxtEinnahmenRueckstand.Text()) = False Then
            GT_FuhrparkEinnahmen.RÜCKSTAND = 0
        Else
            GT_FuhrparkEinnahmen.RÜCKSTAND = Convert.ToDouble(TxtEinnahmenRueckstand.Text)
        End If
    End Sub
    ''' <summary>
    ''' Saves the income form: LBoo_Art True inserts and False changes. The address test has no
    ''' Trim, so an address of spaces only passes here but would fail in the purchase save. Writes
    ''' go to GSQLServer while the reload uses LSQLServer.
    ''' </summary>
    Private Sub Sichern_Fuhrpark_Einnahmen(LBoo_Art As Boolean, LSQLServer As SQLDatenbank)
        '........................................................................
        Dim Jahr As Double = Now.ToOADate
        Dim Datum_neu As Date

        'Begin....................................................................
        If TxtEinnahmenAdresse.Text <> "" And MInt_Fuhrpark_Nummer > 0 Then
            ' The dates are checked and written back before Einnahmen_uebernehmen reads the
            ' pickers, so the checked values are saved.
            Datum_neu = Datum_Check(DtpEinnahmenForderung.Value, 2)
            DtpEinnahmenForderung.Value = Datum_Check(Datum_neu, 2)
            Datum_neu = Datum_Check(DtpEinnahmenZahlungseingang.Value, 2)
            DtpEinnahmenZahlungseingang.Value = Datum_Check(Datum_neu, 2)
            If LBoo_Art Then 'Einnahmen hinzufügen
                Einnahmen_uebernehmen()
                If FuhrparkEinnahmen_schreiben(GSQLServer) Then
                    Einnahmen_neu()
                    If MBoo_Suchbegriff_aendern Then
                        ' Only the refill matters here; the returned sums are not used afterwards.
                        Dim LSumme As FIMANFuhrparkSummen = Liste_fuellen_Fuhrpark_Einnahmen(LSQLServer, True, MStr_gewaehltes_Jahr)
                    End If
                    MBoo_Änderung_Zaehler = False
                    MBoo_Neusatz_Zaehler = False
                End If
            Else 'Einnahmen ändern
                Einnahmen_uebernehmen()
                If FuhrparkEinnahmen_aendern(GSQLServer) Then
                    Einnahmen_neu()
                    If MBoo_Suchbegriff_aendern Then
                        Dim LSumme As FIMANFuhrparkSummen = Liste_fuellen_Fuhrpark_Einnahmen(LSQLServer, True, MStr_gewaehltes_Jahr)
                    End If
                    MBoo_Änderung_Zaehler = False
                    MBoo_Neusatz_Zaehler = False
                End If
            End If
        Else
            MsgBox("Bitte Fuhrpark-Namen eingeben!", MsgBoxStyle.Critical, "Problem")
        End If
    End Sub
    ''' <summary>
    ''' Overload without a parameter that changes a purchase on GSQLServer. It then clears the form,
    ''' focuses the address box when visible and reloads the list with the chosen year.
    ''' </summary>
    Public Sub Anschaffungen_aendern()
        '................................................................
        TxtAnschaffungAdresse.Refresh()
        MBoo_Suchbegriff_aendern = True
        Sichern_Fuhrpark_Anschaffungen(False, GSQLServer)
        MBoo_Änderung_Stamm = False
        MBoo_Neusatz_Stamm = True
        Anschaffungen_neu()
        If TxtAnschaffungAdresse.Visible Then
            TxtAnschaffungAdresse.Focus()
        End If
        MBoo_Änderung_Stamm = False
        Liste_fuellen_Fuhrpark_Anschaffungen(GSQLServer, True, MStr_gewaehltes_Jahr)
    End Sub
    ''' <summary>
    ''' Changes an income record, clears the form, focuses the address box when visible and reloads
    ''' the list with the chosen year.
    ''' </summary>
    Public Sub Einnahmen_aendern(LSQLServer As SQLDatenbank)
        '................................................................
        TxtEinnahmenAdresse.Refresh()
        MBoo_Suchbegriff_aendern = True
        Sichern_Fuhrpark_Einnahmen(False, LSQLServer)
        MBoo_Änderung_Einnahmen = False
        MBoo_Neusatz_Einnahmen = True
        Einnahmen_neu()
        If TxtEinnahmenAdresse.Visible Then
            TxtEinnahmenAdresse.Focus()
        End If
        MBoo_Änderung_Einnahmen = False
        Liste_fuellen_Fuhrpark_Einnahmen(LSQLServer, True, MStr_gewaehltes_Jahr)
    End Sub
    ''' <summary>
    ''' Refills LvEinnahmen with the current vehicle's income and totals FORDERUNG, with the same
    ''' year rules and the same return shape as the expense list. Reading and filling run inside
    ''' Try: on an error Anzeige reports it, rows added so far stay, and the returned sums stay 0.
    ''' OKOFF runs in every case.
    ''' </summary>
    Public Function Liste_fuellen_Fuhrpark_Einnahmen(ByVal LSQLServer As SQLDatenbank, ByVal LBoo_Auflisten As Boolean,
                    ByVal LStr_Jahr As String) As FIMANfuhrparkSummen
        '.......................................................................
        Dim LInt_Anzahl As Integer
        Dim LDbl_Saldo As Double
        Dim LItm_Reg As ListViewItem
        Dim LDbl_dieser_Saldo As Double
        Dim LSumme As New FIMANFuhrparkSummen With {.Jahr = "", .GesamtEinnahmen = 0, .GesamtAusgaben = 0, .GesamtUeberschuss = 0,
                                                    .JahresEinnahmen = 0, .JahresAusgaben = 0, .JahresUeberschuss = 0}
        'Begin.............................................................
        If MInt_Fuhrpark_Nummer > 0 Then
            Call OKON()
            Call Info_Zeile("INFO", "Die Einnahmen werden geladen")
            If LBoo_Auflisten Then
                LvEinnahmen.Items.Clear()
                'Liste anzeigen-------------------------------------------
                Try
                    Dim LFimanfuhrparkEinnahmen As List(Of FIMANFuhrparkEinnahmen) = FIMANFuhrparkEinnahmen.
                        ReadListeNrFuhrpark(MInt_Fuhrpark_Nummer, LSQLServer, FIMANMandant.GMandant)
                    If LFimanfuhrparkEinnahmen.Count > 0 Then
                        For Each LEinnahmen As FIMANFuhrparkEinnahmen In LFimanfuhrparkEinnahmen
                            ' One test decides both whether a row is shown and whether it is
                            ' counted. Example: claims of 200 and 50 in 2024 with Jahr "" and a
                            ' further 80 in 2023 give a total of 330.
                            If LStr_Jahr = "" Or Format(LEinnahmen.DATUM_FORDERUNG, "yyyy") = LStr_Jahr Then
                                LInt_Anzahl += 1
                                LItm_Reg = New ListViewItem(LEinnahmen.Adresse)
                                LItm_Reg.SubItems.Add(Format(LEinnahmen.DATUM_FORDERUNG, "dd.MM.yyyy"))
                                LItm_Reg.SubItems.Add(Zahlformat(LEinnahmen.FORDERUNG))
                                LItm_Reg.SubItems.Add(LEinnahmen.ANMERKUNGEN)
                                LItm_Reg.Tag = LEinnahmen.Nr
                                LItm_Reg.ToolTipText = LEinnahmen.Adresse
                                LvEinnahmen.Items.Add(LItm_Reg)
                                LDbl_dieser_Saldo = LEinnahmen.FORDERUNG
                                LDbl_Saldo += LDbl_dieser_Saldo
                            End If
                        Next
                    End If
                    lblSummeEinnahmen.Text = Zahlformat(LDbl_Saldo)
                    ' "" fills GesamtEinnahmen and shows "(Gesamt)"; any other year text fills
                    ' JahresEinnahmen and shows it in brackets.
                    Select Case LStr_Jahr
                        Case ""
                            lblJahr_Einnahmen.Text = "(Gesamt)"
                            LSumme.GesamtEinnahmen = LDbl_Saldo
                        Case Else
                            lblJahr_Einnahmen.Text = "(" & LStr_Jahr & ")"
                            LSumme.JahresEinnahmen = LDbl_Saldo
                    End Select
                Catch ex As Exception
                    Anzeige("ERROR", "Liste_fuellen_Fuhrpark_Einnahmen2", ex, ex.Message, True)
                End Try
            End If
            Call Info_Zeile("", "", "", False)
        End If
        Call OKOFF()
        Return LSumme
    End Function
    ''' <summary>
    ''' Changes a meter reading (False), clears the form and reloads the meter list for all years on
    ''' GSQLServer.
    ''' </summary>
    Private Sub Zaehler_aendern()
        '................................................................
        MBoo_Suchbegriff_aendern = True
        Sichern_Fuhrpark_Zaehler(False)
        MBoo_Änderung_Zaehler = False
        MBoo_Neusatz_Zaehler = True
        Zaehler_neu()
        MBoo_Änderung_Zaehler = False
        If Liste_fuellen_Fuhrpark_Zaehler(GSQLServer, True, "") Then
        End If
    End Sub
    ''' <summary>
    ''' Deletes the vehicle chosen last in LvFahrzeuge, but only after a Yes answer.
    ''' </summary>
    Private Sub Stammdaten_loeschen(ByVal LSQLServer As SQLDatenbank)
        '........................................................
        Dim LInt_ID As Integer
        Dim LInt_Drop As Integer
        Dim LClsFuhrpark As FIMANFuhrpark
        Dim LBoo_OK As Boolean
        'Begin..................................................
        LInt_Drop = MsgBox("Wollen Sie dieses Fahrzeug wirklich löschen ?", MsgBoxStyle.YesNo, "Datensatz löschen")
        If LInt_Drop = MsgBoxResult.Yes Then
            ' The vehicle number comes from MInt_Fuhrpark_Nummer, not from the focused list row.
            LInt_ID = Stammdaten_Nr_lesen()
            LClsFuhrpark = New FIMANFuhrpark
            LClsFuhrpark.SQLServer = GSQLServer
            LBoo_OK = LClsFuhrpark.Delete(LInt_ID, GSQLServer, GMandant)
            If LBoo_OK Then
                ' Fields are cleared before the vehicles are relisted; a failed relist is reported
                ' separately from a failed delete.
                Stammdaten_neu()
                If Stammdaten_auflisten() = False Then
                    Agenten_Speak("Löschen", "Das Auflisten war nicht erfolgreich")
                End If
            Else
                Agenten_Speak("Löschen", "Das Löschen war nicht erfolgreich")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Deletes the focused expense row by its record number after a Yes answer, then clears the
    ''' form and reloads the list with the chosen year.
    ''' </summary>
    Private Sub Ausgaben_loeschen(ByVal LSQLServer As SQLDatenbank)
        '...................................................................
        Dim Drop As Integer
        Dim LInt_NR As Long
        'Begin.............................................................
        Drop = MsgBox("Wollen Sie diesen Ausgaben-Datensatz wirklich löschen ?", MsgBoxStyle.YesNo, "Datensatz löschen")
        ' With no row in focus nothing is deleted.
        If Drop = vbYes AndAlso LvAusgaben.FocusedItem IsNot Nothing Then
            ' The row's Tag holds the record Nr stored when the list was filled.
            LInt_NR = CLng(CStr(LvAusgaben.FocusedItem.Tag))
            Try
                ' Str gives a leading space for a non-negative number (42 becomes " 42"), so Trim
                ' makes "NR = 42". A database error is reported through Anzeige, and the form is
                ' still cleared and the list reloaded.
                FIMANDatenbank.Datenbank_Befehl("Delete From FuhrparkAUSGABEN WHERE NR = " & Trim(Str(LInt_NR)), LSQLServer, GMandant)
            Catch ex As Exception
                Anzeige("ERROR", "Fuhrpark_Verwaltung/Image18_Click", ex, ex.Message, True)
            End Try
            Ausgaben_neu()
            Liste_fuellen_Fuhrpark_Ausgaben(LSQLServer, True, MStr_gewaehltes_Jahr)
        End If
    End Sub
    ''' <summary>
    ''' Deletes the chosen purchase from FuhrparkANSCHAFFUNGEN by NR, after a Yes answer.
    ''' </summary>
    Private Sub Anschaffungen_loeschen(ByVal LSQLServer As SQLDatenbank)
        ' AndAlso tests the focused row only after a Yes answer. There is no Try here, so a
        ' database error reaches the caller before the form is cleared.
        If MsgBox("Wollen Sie diesen Anschaffungs-Datensatz wirklich löschen ?", MsgBoxStyle.YesNo, "Datensatz löschen") = vbYes AndAlso LvAnschaffungen.FocusedItem IsNot Nothing Then
            Dim ParameterListe As New List(Of System.Data.Common.DbParameter)
            ' The Tag is passed as an Int32 parameter named @Nr instead of being placed into the
            ' SQL text.
            ParameterListe.Add(FIMANDatenbank.Parameter("@Nr", DbType.Int32, LSQLServer, CInt(CStr(LvAnschaffungen.FocusedItem.Tag))))
            FIMANDatenbank.Datenbank_Befehl("Delete From FuhrparkANSCHAFFUNGEN WHERE NR = @Nr", ParameterListe, LSQLServer, GMandant)
            Anschaffungen_neu()
            Liste_fuellen_Fuhrpark_Anschaffungen(LSQLServer, True, MStr_gewaehltes_Jahr)
        End If
    End Sub
    ''' <summary>
    ''' Deletes the chosen income from FuhrparkEINNAHMEN by NR, after a Yes answer.
    ''' </summary>
    Private Sub Einnahmen_loeschen(ByVal LSQLServer As SQLDatenbank)
        ' Works like the purchase delete, but on FuhrparkEINNAHMEN and the focused row of
        ' LvEinnahmen; here too an error is not caught.
        If MsgBox("Wollen Sie diesen Einnahmen-Datensatz wirklich löschen ?", MsgBoxStyle.YesNo, "Datensatz löschen") = vbYes AndAlso LvEinnahmen.FocusedItem IsNot Nothing Then
            Dim ParameterListe As New List(Of System.Data.Common.DbParameter)
            ParameterListe.Add(FIMANDatenbank.Parameter("@Nr", DbType.Int32, LSQLServer, CInt(CStr(LvEinnahmen.FocusedItem.Tag))))
            FIMANDatenbank.Datenbank_Befehl("Delete From FuhrparkEINNAHMEN WHERE NR = @Nr", ParameterListe, LSQLServer, GMandant)
            Einnahmen_neu()
            Liste_fuellen_Fuhrpark_Einnahmen(LSQLServer, True, MStr_gewaehltes_Jahr)
        End If
    End Sub

End Class
