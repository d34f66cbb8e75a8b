Partial Public Class Immobilien_Verwaltung
    Inherits System.Windows.Forms.Form

#Region "Speicherroutinen"

#Region "Speichern der Stammdaten der Immobilie"

    Public Sub ImmobilienStamm_uebernehmen()
        Try
            ' Übernahme der Immobilien-Stammdaten in das Immobilienmodul
            GT_ImmobilienStamm_Daten.NAME = Trim(LeftS(TxtStammdatenNameImmobilie.Text, 40))
            ' The RTF markup is kept rather than the plain text, so formatting survives the round
            ' trip through the record.
            GT_ImmobilienStamm_Daten.INFO = RtbStammdatenBemerkungen.Rtf
            GT_ImmobilienStamm_Daten.Waehrung = cboWaehrungStammdaten.Text
            ' Every numeric field follows the same rule: empty or non-numeric text is stored as 0,
            ' so a blank field cannot later be told apart from a real zero.
            If IsNumeric(TxtStammdatenAnzahlRaeume.Text) = False Then
                GT_ImmobilienStamm_Daten.ZIMMER_ANZAHL = 0
            Else
                GT_ImmobilienStamm_Daten.ZIMMER_ANZAHL = System.Convert.ToDouble(TxtStammdatenAnzahlRaeume.Text)
            End If
            If IsNumeric(TxtStammdatenKaufsumme.Text) = False Then
                GT_ImmobilienStamm_Daten.KAUFSUMME = 0
            Else
                GT_ImmobilienStamm_Daten.KAUFSUMME = System.Convert.ToDouble(TxtStammdatenKaufsumme.Text)
            End If
            If IsNumeric(TxtStammdatenProvision.Text) = False Then
                GT_ImmobilienStamm_Daten.PROVISION = 0
            Else
                GT_ImmobilienStamm_Daten.PROVISION = System.Convert.ToDouble(TxtStammdatenProvision.Text)
            End If
            If IsNumeric(TxtStammdatenKaufsummeGesamt.Text) = False Then
                GT_ImmobilienStamm_Daten.GESAMTE_KAUFSUMME = 0
            Else
                GT_ImmobilienStamm_Daten.GESAMTE_KAUFSUMME = System.Convert.ToDouble(TxtStammdatenKaufsummeGesamt.Text)
            End If
            ' The length limits differ per field, 40 for some address fields and 120 for others,
            ' so they are not interchangeable when fields are added or moved.
            GT_ImmobilienStamm_Daten.BAUTRAEGER_ADRESSE_DRAVENO = LeftS(TxtStammdatenBautraeger.Text, 40)
            GT_ImmobilienStamm_Daten.MAKLER_ADRESSE_DRAVENO = LeftS(TxtStammdatenMakler.Text, 120)
            If IsNumeric(TxtStammdatenWohnflaeche.Text) = False Then
                GT_ImmobilienStamm_Daten.GROESSE = 0
            Else
                GT_ImmobilienStamm_Daten.GROESSE = System.Convert.ToDouble(TxtStammdatenWohnflaeche.Text)
            End If
            GT_ImmobilienStamm_Daten.ADRESSE_OBJEKT = LeftS(TxtStammdatenAdresseObjekt.Text, 120)
            GT_ImmobilienStamm_Daten.BAUZEITRAUM = LeftS(TxtStammdatenBauzeitraum.Text, 120)
            GT_ImmobilienStamm_Daten.DATUM_FERTIGSTELLUNG = DtpStammdatenDatumFertigstellung.Value
            GT_ImmobilienStamm_Daten.ART_IMMOBILIE = LeftS(TxtStammdatenArtImmobilie.Text, 120)
            GT_ImmobilienStamm_Daten.Waehrung = cboWaehrungStammdaten.Text
            If IsNumeric(TxtStammdatenMieteinnameLetzte.Text) = False Then
                GT_ImmobilienStamm_Daten.LETZTE_MIETEINNAME = 0
            Else
                GT_ImmobilienStamm_Daten.LETZTE_MIETEINNAME = System.Convert.ToDouble(TxtStammdatenMieteinnameLetzte.Text)
            End If
            If IsNumeric(TxtStammdatenEinheitswert.Text) = False Then
                GT_ImmobilienStamm_Daten.EINHEITSWERT = 0
            Else
                GT_ImmobilienStamm_Daten.EINHEITSWERT = System.Convert.ToDouble(TxtStammdatenEinheitswert.Text)
            End If
            If IsNumeric(TxtStammdatenGesamtwertGeschaetzt.Text) = False Then
                GT_ImmobilienStamm_Daten.SUMME_WERT = 0
            Else
                GT_ImmobilienStamm_Daten.SUMME_WERT = System.Convert.ToDouble(TxtStammdatenGesamtwertGeschaetzt.Text)
            End If
            If IsNumeric(TxtStammdatenBrandversicherungSumme.Text) = False Then
                GT_ImmobilienStamm_Daten.SUMME_BRAND = 0
            Else
                GT_ImmobilienStamm_Daten.SUMME_BRAND = System.Convert.ToDouble(TxtStammdatenBrandversicherungSumme.Text)
            End If
            If IsNumeric(TxtStammdatenGrundflaeche.Text) = False Then
                GT_ImmobilienStamm_Daten.GROESSE_GRUND = 0
            Else
                GT_ImmobilienStamm_Daten.GROESSE_GRUND = System.Convert.ToDouble(TxtStammdatenGrundflaeche.Text)
            End If
            GT_ImmobilienStamm_Daten.DATUM_KAUF = DtpStammdatenKaufdatum.Value
            GT_ImmobilienStamm_Daten.VERWALTER_ADRESSE_DRAVENO = LeftS(TxtStammdatenVerwalter.Text, 40)
            GT_ImmobilienStamm_Daten.MIETER_ADRESSE_DRAVENO = LeftS(TxtStammdatenBewohner.Text, 40)
            GT_ImmobilienStamm_Daten.LETZTE_MIETANPASSUNG = DtpStammdatenMietanpassungLetzte.Value
            GT_ImmobilienStamm_Daten.DATUM_ERSTBEZUG = DtpStammdatenDatumErstbezug.Value
            If IsNumeric(TxtStammdatenNutzflaeche.Text) = False Then
                GT_ImmobilienStamm_Daten.NUTZFLAECHE = 0
            Else
                GT_ImmobilienStamm_Daten.NUTZFLAECHE = System.Convert.ToDouble(TxtStammdatenNutzflaeche.Text)
            End If
            If IsNumeric(TxtStammdatenBalkonanzahl.Text) = False Then
                GT_ImmobilienStamm_Daten.BALKON_ANZAHL = 0
            Else
                ' Counts such as balconies go through the same conversion as areas, so a
                ' fractional entry like 1.5 is kept as entered.
                GT_ImmobilienStamm_Daten.BALKON_ANZAHL = System.Convert.ToDouble(TxtStammdatenBalkonanzahl.Text)
            End If
            If IsNumeric(TxtStammdatenBalkonflaeche.Text) = False Then
                GT_ImmobilienStamm_Daten.BALKON_FLAECHE = 0
            Else
                GT_ImmobilienStamm_Daten.BALKON_FLAECHE = System.Convert.ToDouble(TxtStammdatenBalkonflaeche.Text)
            End If
            If IsNumeric(TxtStammdatenBadanzahl.Text) = False Then
                GT_ImmobilienStamm_Daten.BAD_ANZAHL = 0
            Else
                GT_ImmobilienStamm_Daten.BAD_ANZAHL = System.Convert.ToDouble(TxtStammdatenBadanzahl.Text)
            End If
            If IsNumeric(TxtStammdatenBadflaecheM2.Text) = False Then
                GT_ImmobilienStamm_Daten.BAD_FLAECHE = 0
            Else
                GT_ImmobilienStamm_Daten.BAD_FLAECHE = System.Convert.ToDouble(TxtStammdatenBadflaecheM2.Text)
            End If
            If IsNumeric(TxtStammdatenKuechenanzahl.Text) = False Then
                GT_ImmobilienStamm_Daten.KUECHEN_ANZAHL = 0
            Else
                GT_ImmobilienStamm_Daten.KUECHEN_ANZAHL = System.Convert.ToDouble(TxtStammdatenKuechenanzahl.Text)
            End If
            If IsNumeric(TxtStammdatenKuechenflaecheM2.Text) = False Then
                GT_ImmobilienStamm_Daten.KUECHEN_FLAECHE = 0
            Else
                GT_ImmobilienStamm_Daten.KUECHEN_FLAECHE = System.Convert.ToDouble(TxtStammdatenKuechenflaecheM2.Text)
            End If
            GT_ImmobilienStamm_Daten.KUECHEN_BAUART = LeftS(TxtStammdatenKuechenbauart.Text, 120)
            GT_ImmobilienStamm_Daten.KUECHEN_AUSSTATTUNG = LeftS(TxtStammdatenKuechenausstattung.Text, 120)
            If IsNumeric(TxtStammdatenKelleranzahl.Text) = False Then
                GT_ImmobilienStamm_Daten.KELLER_ANZAHL = 0
            Else
                GT_ImmobilienStamm_Daten.KELLER_ANZAHL = System.Convert.ToDouble(TxtStammdatenKelleranzahl.Text)
            End If
            If IsNumeric(TxtStammdatenKellerflaecheM2.Text) = False Then
                GT_ImmobilienStamm_Daten.KELLER_FLAECHE = 0
            Else
                GT_ImmobilienStamm_Daten.KELLER_FLAECHE = System.Convert.ToDouble(TxtStammdatenKellerflaecheM2.Text)
            End If
            GT_ImmobilienStamm_Daten.HEIZUNGSTYP = LeftS(TxtStammdatenHeizungstyp.Text, 120)
            If IsNumeric(TxtStammdatenSpeicheranzahl.Text) = False Then
                GT_ImmobilienStamm_Daten.SPEICHER_ANZAHL = 0
            Else
                GT_ImmobilienStamm_Daten.SPEICHER_ANZAHL = System.Convert.ToDouble(TxtStammdatenSpeicheranzahl.Text)
            End If
            If IsNumeric(TxtStammdatenSpeicherflaecheM2.Text) = False Then
                GT_ImmobilienStamm_Daten.SPEICHER_FLAECHE = 0
            Else
                GT_ImmobilienStamm_Daten.SPEICHER_FLAECHE = System.Convert.ToDouble(TxtStammdatenSpeicherflaecheM2.Text)
            End If
            If IsNumeric(TxtStammdatenNebenkostenZuletzt.Text) = False Then
                GT_ImmobilienStamm_Daten.NEBENKOSTEN = 0
            Else
                GT_ImmobilienStamm_Daten.NEBENKOSTEN = System.Convert.ToDouble(TxtStammdatenNebenkostenZuletzt.Text)
            End If
            If IsNumeric(TxtStammdatenKaution.Text) = False Then
                GT_ImmobilienStamm_Daten.KAUTION = 0
            Else
                GT_ImmobilienStamm_Daten.KAUTION = System.Convert.ToDouble(TxtStammdatenKaution.Text)
            End If
            GT_ImmobilienStamm_Daten.BAD_AUSSTATTUNG = LeftS(TxtStammdatenBadausstattung.Text, 120)

            ' Übernahme der Energiewerte in das Immobilienmodul
            GT_ImmobilienStamm_Daten.EnergieEndenergieverbrauch = TxtStammEnergieEndenergieverbrauch.Text
            ' Energy values are copied as raw text without a numeric check, so units or free text
            ' typed by the user pass through unchanged.
            GT_ImmobilienStamm_Daten.EnergieEnergieklasse = TxtStammEnergieEnergieklasse.Text
            GT_ImmobilienStamm_Daten.EnergieErneuerbareEnergienArt = TxtStammEnergieErneuerbareEnergienArt.Text
            GT_ImmobilienStamm_Daten.EnergieErneuerbareEnergienVerwendung = TxtStammEnergieErneuerbareEnergienVerwendung.Text
            GT_ImmobilienStamm_Daten.EnergiePrimaerenergieverbrauch = TxtStammEnergiePrimaerenergieverbrauch.Text
            GT_ImmobilienStamm_Daten.EnergieRegistriernummer = TxtStammEnergieRegistriernummer.Text
            GT_ImmobilienStamm_Daten.EnergieWesentlicheEnergietraeger = TxtStammEnergieWesentlicheEnergietraeger.Text
            GT_ImmobilienStamm_Daten.EnergieStandDatum = DtpStammEnergieStandDatum.Value

        Catch ex As Exception
            ' Any exception is shown and swallowed, so fields assigned before the failing line
            ' already hold the new values while later fields keep the previous ones.
            Fehler.Anzeige("ERROR", "Immobilien_Verwaltung:ImmobilienStamm_uebernehmen", ex, ex.Message)
        End Try
    End Sub

#End Region

#Region "Speichern der Zählerdaten der Immobilie"

    Public Sub ImmobilienZaehler_uebernehmen()
        Try
            ' The reading is tied to the property currently open in the form, so this must run
            ' only after MInt_Immobilien_Nummer has been set.
            GT_ImmobilienZaehler.NR_IMMOBILIE = MInt_Immobilien_Nummer
            GT_ImmobilienZaehler.ZAEHLER_BESCHREIBUNG = LeftS(TxtZaehlerBeschreibung.Text, 40)
            GT_ImmobilienZaehler.DATUM = DtpZaehlerDatumAblesung.Value
            ' The unit is cut to 10 characters, shorter than the other text fields of a reading.
            GT_ImmobilienZaehler.EINHEIT = LeftS(TxtZaehlerEinheit.Text, 10)
            GT_ImmobilienZaehler.ZAEHLER_NUMMER = LeftS(TxtZaehlerNummer.Text, 40)
            ' The stored kind is the position in the combo box, so reordering its items changes
            ' the meaning of existing records, and no selection stores -1.
            GT_ImmobilienZaehler.Art = CboZaehlerArt.SelectedIndex
            If IsNumeric(TxtZaehlerStandAlt.Text) = False Then
                GT_ImmobilienZaehler.ZAEHLER_STAND_ALT = 0
            Else
                ' Old and new readings are converted independently; an invalid old value becomes 0
                ' while a valid new value is kept.
                GT_ImmobilienZaehler.ZAEHLER_STAND_ALT = System.Convert.ToDouble(TxtZaehlerStandAlt.Text)
            End If
            If IsNumeric(TxtZaehlerStandNeu.Text) = False Then
                GT_ImmobilienZaehler.ZAEHLER_STAND_NEU = 0
            Else
                GT_ImmobilienZaehler.ZAEHLER_STAND_NEU = System.Convert.ToDouble(TxtZaehlerStandNeu.Text)
            End If
            GT_ImmobilienZaehler.ANMERKUNGEN = LeftS(TxtZaehlerAnmerkungen.Text, 40)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Immobilien_Verwaltung:ImmobilienZaehler_uebernehmen", ex, ex.Message)
        End Try
    End Sub

#End Region

#End Region

    ''' <summary>
    ''' Hides every panel so that the caller can make exactly one visible afterwards; a new panel
    ''' must be added here or it stays on screen alongside the others.
    ''' </summary>
    Public Sub Ansichten_abblenden()
        PanStammdaten.Visible = False
        PanAnschaffung.Visible = False
        PanEinnahmen.Visible = False
        PanAusgabe.Visible = False
        PanUebersicht.Visible = False
        PanDokumente.Visible = False
        PanZaehler.Visible = False
        PanAbrechnungen.Visible = False
    End Sub

#Region "Darstellen der Daten"

    ''' <summary>
    ''' Loads the purchase cost entry selected in the list into the edit fields and switches the
    ''' form into edit mode.
    ''' </summary>
    Public Sub Darstellen_Immobilien_Anschaffungen()
        Try
            Dim Lint_ID As Integer
            Dim Lint_Ergebnis As Double
            Dim Lstr_Ergebnis As String

            ' FocusedItem is Nothing when no row has focus, and a tag that is not a whole number
            ' makes CInt throw; both end in the error display below.
            Lstr_Ergebnis = CStr(LvAnschaffungen.FocusedItem.Tag)
            Lint_ID = CInt(Lstr_Ergebnis)

            ' Datenübernahme aus der Microsoft SQL Server Tabelle
            ' Übernahme der Daten aus der Tabelle Immobilien_Anschaffungen
            ' aus der SQL Server Datenbank Tabelle Immobilien_Anschaffungen
            Lint_Ergebnis = GT_ImmobilienAnschaffungen.Read(Lint_ID, GSQLServer, GMandant)
            ' Erfolgreich ausgeführt
            If Lint_Ergebnis > 0 Then
                cboWaehrungAnschaffung.Text = GT_ImmobilienAnschaffungen.Waehrung
                TxtAnschaffungName.Text = GT_ImmobilienAnschaffungen.QUELLE
                ' A date outside the picker's MinDate to MaxDate range makes this assignment
                ' throw, so the fields below it keep their old contents and edit mode is not
                ' switched on.
                DtpAnschaffungDatumZahlungsausgang.Value = GT_ImmobilienAnschaffungen.DATUM_ZAHLUNGSAUSGANG
                DtpAnschaffungDatumForderung.Value = GT_ImmobilienAnschaffungen.DATUM_FORDERUNG
                ' Amounts pass through Zahlformat for display, and on saving they are read back
                ' through IsNumeric, so the format must stay parseable.
                TxtAnschaffungVerbindlichkeit.Text = Zahlformat(GT_ImmobilienAnschaffungen.VERBINDLICHKEIT)
                TxtAnschaffungVerbindlichkeitGezahlt.Text = Zahlformat(GT_ImmobilienAnschaffungen.GEZAHLTE_VERBINDLICHKEIT)
                ' The outstanding amount is shown as stored, not recomputed; a liability of 1000
                ' with 400 paid shows whatever backlog the record holds, not necessarily 600.
                TxtAnschaffungRueckstand.Text = Zahlformat(GT_ImmobilienAnschaffungen.RÜCKSTAND_VERBINDLICHKEIT)
                TxtAnschaffungAnmerkungen.Text = GT_ImmobilienAnschaffungen.ANMERKUNGEN
            End If
            ' Edit mode is set even when Read returned zero or less, in which case the form still
            ' shows the values of the previous entry.
            MBoo_AenderungsModus = True
            Immobilien_Verwaltung_SetMode()
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Darstellen_Immobilien_Anschaffungen", ex, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the selected expense entry into the edit fields; the read itself goes through
    ''' GSQLServer.
    ''' </summary>
    Public Sub Darstellen_Immobilien_Ausgaben(LSQLServer As SQLDatenbank)
        Try
            Dim LInt_ID As Integer
            Dim LInt_Ergebnis As Double
            Dim LStr_Ergebnis As String

            LStr_Ergebnis = CStr(LvAusgaben.FocusedItem.Tag)
            LInt_ID = CInt(LStr_Ergebnis)

            ' Datenübernahme aus der Tabelle Immobilien_Ausgaben
            LInt_Ergebnis = GT_ImmobilienAusgaben.Read(LInt_ID, GSQLServer, GMandant)
            ' Erfolgreich ausgeführt
            If LInt_Ergebnis > 0 Then
                TxtAusgabeAdresse.Text = GT_ImmobilienAusgaben.QUELLE
                cboWaehrungAusgaben.Text = GT_ImmobilienAusgaben.Waehrung
                DtpAusgabeDatumForderung.Value = GT_ImmobilienAusgaben.DATUM_FORDERUNG
                DtpAusgabeDatumZahlungsausgang.Value = GT_ImmobilienAusgaben.DATUM_ZAHLUNGSAUSGANG
                TxtAusgabeVerbindlichkeit.Text = Zahlformat(GT_ImmobilienAusgaben.VERBINDLICHKEIT)
                TxtAusgabeGezahlteVerbindlichkeit.Text = Zahlformat(GT_ImmobilienAusgaben.GEZAHLTE_VERBINDLICHKEIT)
                TxtAusgabeRueckstandVerbindlichkeit.Text = Zahlformat(GT_ImmobilienAusgaben.RÜCKSTAND_VERBINDLICHKEIT)
                TxtAusgabeAnmerkungen.Text = GT_ImmobilienAusgaben.ANMERKUNGEN
            End If
            ' Edit mode is switched on after the read regardless of its result.
            MBoo_AenderungsModus = True
            Immobilien_Verwaltung_SetMode()
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Darstellen_Immobilien_Ausgaben", ex, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the selected rental income entry into the edit fields and switches the form into edit
    ''' mode.
    ''' </summary>
    Public Sub Darstellen_Immobilien_Einnahmen()
        Try
            Dim LInt_ID As Integer
            Dim LInt_Ergebnis As Double
            Dim LStr_Ergebnis As String

            LStr_Ergebnis = CStr(LvEinnahmen.FocusedItem.Tag)
            LInt_ID = CInt(LStr_Ergebnis)

            ' Datenübernahme aus der Tabelle Immobilien_Einnahmen
            LInt_Ergebnis = GT_ImmobilienEinnahmen.Read(LInt_ID, GSQLServer, GMandant)
            ' Erfolgreich ausgeführt
            If LInt_Ergebnis > 0 Then
                TxtEinnahmenMieter.Text = GT_ImmobilienEinnahmen.MIETER
                cboWaehrungEinnahmen.Text = GT_ImmobilienEinnahmen.Waehrung
                DtpEinnahmenDatumForderung.Value = GT_ImmobilienEinnahmen.DATUM_FORDERUNG
                DtpEinnahmenDatumZahlungseingang.Value = GT_ImmobilienEinnahmen.DATUM_ZAHLUNGSEINGANG
                TxtEinnahmenMietforderung.Text = Zahlformat(GT_ImmobilienEinnahmen.MIETFORDERUNG)
                TxtEinnahmenMieteingang.Text = Zahlformat(GT_ImmobilienEinnahmen.MIETEINGANG)
                ' As with expenses, the rent backlog is displayed as stored rather than derived
                ' from claim minus receipt.
                TxtEinnahmenMietrueckstand.Text = Zahlformat(GT_ImmobilienEinnahmen.MIETRÜCKSTAND)
                TxtEinnahmenAnmerkungen.Text = GT_ImmobilienEinnahmen.ANMERKUNGEN
            End If
            MBoo_AenderungsModus = True
            Immobilien_Verwaltung_SetMode()
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Darstellen_Immobilien_Einnahmen", ex, ex.Message)
        End Try
    End Sub

#End Region

End Class
