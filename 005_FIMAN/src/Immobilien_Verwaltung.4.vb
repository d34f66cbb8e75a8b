Imports FIMAN.Helper
Imports FIMAN.FIMANImmobilienBewohner

Partial Public Class Immobilien_Verwaltung
    Inherits System.Windows.Forms.Form

    Public Sub Darstellen_Immobilien_Stamm()
        Try
            TxtStammdatenNameImmobilie.Text = Trim(GT_ImmobilienStamm_Daten.NAME)
            Try
                ' Setting Rtf throws when the stored text is not valid RTF. The field is then
                ' cleared rather than showing raw markup.
                RtbStammdatenBemerkungen.Rtf = Trim(GT_ImmobilienStamm_Daten.INFO)
            Catch ex As Exception
                RtbStammdatenBemerkungen.Text = ""
            End Try

            cboWaehrungStammdaten.Text = GT_ImmobilienStamm_Daten.Waehrung
            TxtStammdatenAnzahlRaeume.Text = Zahlformat(GT_ImmobilienStamm_Daten.ZIMMER_ANZAHL)
            TxtStammdatenKaufsumme.Text = Zahlformat(GT_ImmobilienStamm_Daten.KAUFSUMME, , , , 2)
            TxtStammdatenProvision.Text = Zahlformat(GT_ImmobilienStamm_Daten.PROVISION, , , , 2)
            TxtStammdatenKaufsummeGesamt.Text = Zahlformat(GT_ImmobilienStamm_Daten.GESAMTE_KAUFSUMME, , , , 2)
            TxtStammdatenBautraeger.Text = Trim(GT_ImmobilienStamm_Daten.BAUTRAEGER_ADRESSE_DRAVENO)
            TxtStammdatenMakler.Text = Trim(GT_ImmobilienStamm_Daten.MAKLER_ADRESSE_DRAVENO)
            TxtStammdatenWohnflaeche.Text = Zahlformat(GT_ImmobilienStamm_Daten.GROESSE)
            TxtStammdatenAdresseObjekt.Text = Trim(GT_ImmobilienStamm_Daten.ADRESSE_OBJEKT)
            TxtStammdatenBauzeitraum.Text = Trim(GT_ImmobilienStamm_Daten.BAUZEITRAUM)
            ' An unset date sets the picker to its minimum date, so no previous value is carried
            ' over.
            If GT_ImmobilienStamm_Daten.DATUM_FERTIGSTELLUNG <> Nothing Then DtpStammdatenDatumFertigstellung.Value = GT_ImmobilienStamm_Daten.DATUM_FERTIGSTELLUNG Else DtpStammdatenDatumFertigstellung.Value = DtpStammdatenDatumFertigstellung.MinDate
            TxtStammdatenArtImmobilie.Text = Trim(GT_ImmobilienStamm_Daten.ART_IMMOBILIE)
            TxtStammdatenMieteinnameLetzte.Text = Zahlformat(GT_ImmobilienStamm_Daten.LETZTE_MIETEINNAME, , , , 2)
            TxtStammdatenEinheitswert.Text = Zahlformat(GT_ImmobilienStamm_Daten.EINHEITSWERT, , , , 2)
            TxtStammdatenGesamtwertGeschaetzt.Text = Zahlformat(GT_ImmobilienStamm_Daten.SUMME_WERT, , , , 2)
            TxtStammdatenBrandversicherungSumme.Text = Zahlformat(GT_ImmobilienStamm_Daten.SUMME_BRAND, , , , 2)
            TxtStammdatenGrundflaeche.Text = Zahlformat(GT_ImmobilienStamm_Daten.GROESSE_GRUND)
            If GT_ImmobilienStamm_Daten.DATUM_KAUF <> Nothing Then DtpStammdatenKaufdatum.Value = GT_ImmobilienStamm_Daten.DATUM_KAUF Else DtpStammdatenKaufdatum.Value = DtpStammdatenKaufdatum.MinDate
            TxtStammdatenVerwalter.Text = Trim(GT_ImmobilienStamm_Daten.VERWALTER_ADRESSE_DRAVENO)
            TxtStammdatenBewohner.Text = Trim(GT_ImmobilienStamm_Daten.MIETER_ADRESSE_DRAVENO)
            If GT_ImmobilienStamm_Daten.LETZTE_MIETANPASSUNG <> Nothing Then DtpStammdatenMietanpassungLetzte.Value = GT_ImmobilienStamm_Daten.LETZTE_MIETANPASSUNG Else DtpStammdatenMietanpassungLetzte.Value = DtpStammdatenMietanpassungLetzte.MinDate
            If GT_ImmobilienStamm_Daten.DATUM_ERSTBEZUG <> Nothing Then DtpStammdatenDatumErstbezug.Value = GT_ImmobilienStamm_Daten.DATUM_ERSTBEZUG Else DtpStammdatenDatumErstbezug.Value = DtpStammdatenDatumErstbezug.MinDate
            TxtStammdatenNutzflaeche.Text = Zahlformat(GT_ImmobilienStamm_Daten.NUTZFLAECHE, , , , 2)
            TxtStammdatenBalkonanzahl.Text = Zahlformat(GT_ImmobilienStamm_Daten.BALKON_ANZAHL)
            TxtStammdatenBalkonflaeche.Text = Zahlformat(GT_ImmobilienStamm_Daten.BALKON_FLAECHE, , , , 2)
            TxtStammdatenBadanzahl.Text = Zahlformat(GT_ImmobilienStamm_Daten.BAD_ANZAHL)
            TxtStammdatenBadflaecheM2.Text = Zahlformat(GT_ImmobilienStamm_Daten.BAD_FLAECHE, , , , 2)
            TxtStammdatenKuechenanzahl.Text = Zahlformat(GT_ImmobilienStamm_Daten.KUECHEN_ANZAHL)
            TxtStammdatenKuechenflaecheM2.Text = Zahlformat(GT_ImmobilienStamm_Daten.KUECHEN_FLAECHE, , , , 2)
            TxtStammdatenKuechenbauart.Text = Trim(GT_ImmobilienStamm_Daten.KUECHEN_BAUART)
            TxtStammdatenKuechenausstattung.Text = Trim(GT_ImmobilienStamm_Daten.KUECHEN_AUSSTATTUNG)
            TxtStammdatenKelleranzahl.Text = Zahlformat(GT_ImmobilienStamm_Daten.KELLER_ANZAHL)
            TxtStammdatenKellerflaecheM2.Text = Zahlformat(GT_ImmobilienStamm_Daten.KELLER_FLAECHE, , , , 2)
            TxtStammdatenHeizungstyp.Text = Trim(GT_ImmobilienStamm_Daten.HEIZUNGSTYP)
            TxtStammdatenSpeicheranzahl.Text = Zahlformat(GT_ImmobilienStamm_Daten.SPEICHER_ANZAHL)
            TxtStammdatenSpeicherflaecheM2.Text = Zahlformat(GT_ImmobilienStamm_Daten.SPEICHER_FLAECHE, , , , 2)
            TxtStammdatenNebenkostenZuletzt.Text = Zahlformat(GT_ImmobilienStamm_Daten.NEBENKOSTEN, , , , 2)
            TxtStammdatenKaution.Text = Zahlformat(GT_ImmobilienStamm_Daten.KAUTION, , , , 2)
            TxtStammdatenBadausstattung.Text = Trim(GT_ImmobilienStamm_Daten.BAD_AUSSTATTUNG)

            TxtStammEnergieEndenergieverbrauch.Text = GT_ImmobilienStamm_Daten.EnergieEndenergieverbrauch
            TxtStammEnergieEnergieklasse.Text = GT_ImmobilienStamm_Daten.EnergieEnergieklasse
            TxtStammEnergieErneuerbareEnergienArt.Text = GT_ImmobilienStamm_Daten.EnergieErneuerbareEnergienArt
            TxtStammEnergieErneuerbareEnergienVerwendung.Text = GT_ImmobilienStamm_Daten.EnergieErneuerbareEnergienVerwendung
            TxtStammEnergiePrimaerenergieverbrauch.Text = GT_ImmobilienStamm_Daten.EnergiePrimaerenergieverbrauch
            TxtStammEnergieRegistriernummer.Text = GT_ImmobilienStamm_Daten.EnergieRegistriernummer
            TxtStammEnergieWesentlicheEnergietraeger.Text = GT_ImmobilienStamm_Daten.EnergieWesentlicheEnergietraeger
            ' This date uses the same unset check as above. A value the picker rejects
            ' raises an exception and is reported by the outer handler.
            If GT_ImmobilienStamm_Daten.EnergieStandDatum <> Nothing Then DtpStammEnergieStandDatum.Value = GT_ImmobilienStamm_Daten.EnergieStandDatum Else DtpStammEnergieStandDatum.Value = DtpStammEnergieStandDatum.MinDate

            ' This only runs if every assignment above succeeded. Any exception skips the mode
            ' switch.
            MBoo_AenderungsModus = True
            Immobilien_Verwaltung_SetMode()
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Darstellen_Immobilien_Stamm", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Public Sub Darstellen_Immobilien_Zaehler()
        Try
            ' The tag holds the record number set when the list was filled. With no focused item
            ' this throws and is reported by the handler.
            Dim LInt_Nummer = CInt(CStr(LvZaehler.FocusedItem.Tag))
            ' When no record is found, the fields keep the previous reading, but the form still
            ' switches mode below.
            If GT_ImmobilienZaehler.Read(LInt_Nummer, GSQLServer, GMandant) > 0 Then
                TxtZaehlerBeschreibung.Text = GT_ImmobilienZaehler.ZAEHLER_BESCHREIBUNG
                DtpZaehlerDatumAblesung.Value = GT_ImmobilienZaehler.DATUM
                TxtZaehlerEinheit.Text = GT_ImmobilienZaehler.EINHEIT
                TxtZaehlerNummer.Text = GT_ImmobilienZaehler.ZAEHLER_NUMMER
                TxtZaehlerStandAlt.Text = Zahlformat(GT_ImmobilienZaehler.ZAEHLER_STAND_ALT, , , , 2)
                TxtZaehlerStandNeu.Text = Zahlformat(GT_ImmobilienZaehler.ZAEHLER_STAND_NEU, , , , 2)
                TxtZaehlerAnmerkungen.Text = GT_ImmobilienZaehler.ANMERKUNGEN
                ' The type value is used directly as the list index. The entries of CboZaehlerArt
                ' must match the stored values, and a value out of range throws into the handler
                ' below.
                CboZaehlerArt.SelectedIndex = GT_ImmobilienZaehler.Art
            End If

            MBoo_AenderungsModus = True
            Immobilien_Verwaltung_SetMode()
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Darstellen_Immobilien_Zaehler", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Public Sub Immobilien_Verwaltung_Update()
        LbImmobilienobjekte.Refresh()
    End Sub

    Public Function Liste_fuellen_Immobilien_Anschaffungen(LSQLServer As SQLDatenbank, LBoo_Auflisten As Boolean, LStr_Jahr As String) As FIMANImmobilienSummen
        Dim LInt_Anzahl As Integer
        Dim LDbl_Summe As Double
        Dim LDbl_Betrag As Double
        Dim LSumme As New FIMANImmobilienSummen With {.Jahr = "", .GesamtEinnahmen = 0, .GesamtAusgaben = 0, .GesamtUeberschuss = 0, .JahresEinnahmen = 0, .JahresAusgaben = 0, .JahresUeberschuss = 0}

        ' Without a selected property, every sum in the result stays at zero and the lists are
        ' left untouched.
        If MInt_Immobilien_Nummer > 0 Then

            OKON()

            If LBoo_Auflisten Then
                LvAnschaffungen.Items.Clear()
            End If

            Info_Zeile("INFO", "Die Anschaffungen werden geladen")

            Dim LListe_Anschaffungen = FIMANImmobilienAnschaffungen.ReadListeNrImmobilie(MInt_Immobilien_Nummer, LSQLServer, GMandant)
            ' With no records at all, the sum label keeps whatever it showed before, and both sum
            ' fields stay at their initial value.
            If LListe_Anschaffungen.Count > 0 Then
                For Each LAnschaffung In LListe_Anschaffungen
                    ' An empty year means all years. Otherwise the year must be a four digit
                    ' string such as "2021", because it is compared as text with the "yyyy"
                    ' format.
                    If LBoo_Auflisten AndAlso (LStr_Jahr = "" Or Format$(LAnschaffung.DATUM_FORDERUNG, "yyyy") = LStr_Jahr) Then
                        Dim LItem As New ListViewItem(LAnschaffung.QUELLE)
                        LItem.SubItems.Add(Format$(LAnschaffung.DATUM_FORDERUNG, "dd.MM.yyyy"))
                        LItem.SubItems.Add(Zahlformat(LAnschaffung.VERBINDLICHKEIT, , , , 2))
                        LItem.SubItems.Add(HelperModul.LeftS(LAnschaffung.ANMERKUNGEN, 40))
                        ' The tag carries the record number of the purchase for later lookups.
                        LItem.Tag = LAnschaffung.Nr
                        LItem.ToolTipText = LAnschaffung.QUELLE

                        LvAnschaffungen.Items.Add(LItem)
                        LInt_Anzahl += 1
                    End If

                    ' The sum uses the same year filter as the list above. Any change to the
                    ' filter must be made in both places, or the total and the list will differ.
                    If LStr_Jahr = "" Or Format$(LAnschaffung.DATUM_FORDERUNG, "yyyy") = LStr_Jahr Then
                        LDbl_Betrag = LAnschaffung.VERBINDLICHKEIT
                        LDbl_Summe += LDbl_Betrag
                    End If
                Next

                lblSummeAnschaffungen.Text = Zahlformat(LDbl_Summe, , , , 2)
                Sichern_Summe_Anschaffungen(LDbl_Summe)

                ' An empty year fills only the Gesamt field and a given year only the Jahres
                ' field. Callers must read the field that matches the year they passed.
                Select Case LStr_Jahr
                    Case ""
                        lblJahr_Anschaffungen.Text = "(Gesamt)"
                        LSumme.GesamtAnschaffungen = LDbl_Summe
                    Case Else
                        lblJahr_Anschaffungen.Text = "(" & LStr_Jahr & ")"
                        LSumme.JahresAnschaffungen = LDbl_Summe
                End Select
            End If
        End If

        ' Info_Zeile and OKOFF also run when OKON was skipped because no property is selected.
        Info_Zeile()

        OKOFF()
        Return LSumme
    End Function

    Public Function Liste_fuellen_Immobilien_Ausgaben(LSQLServer As SQLDatenbank, LBoo_Auflisten As Boolean, LStr_Jahr As String) As FIMANImmobilienSummen
        Dim LInt_Anzahl As Integer
        Dim LDbl_Summe As Double
        Dim LDbl_Betrag As Double
        Dim LSumme As New FIMANImmobilienSummen With {.Jahr = "", .GesamtEinnahmen = 0, .GesamtAusgaben = 0, .GesamtUeberschuss = 0, .JahresEinnahmen = 0, .JahresAusgaben = 0, .JahresUeberschuss = 0}

        If MInt_Immobilien_Nummer > 0 Then

            OKON()

            Info_Zeile("INFO", "Die Ausgaben werden geladen")

            If LBoo_Auflisten Then
                LvAusgaben.Items.Clear()
            End If

            Dim LListe_Ausgaben = FIMANImmobilienAusgaben.ReadListeNrImmobilie(MInt_Immobilien_Nummer, LSQLServer, GMandant)
            If LListe_Ausgaben.Count > 0 Then
                For Each LAusgabe In LListe_Ausgaben
                    If LBoo_Auflisten Then
                        If LStr_Jahr = "" Or Format$(LAusgabe.DATUM_FORDERUNG, "yyyy") = LStr_Jahr Then
                            Dim LItem As New ListViewItem(LAusgabe.QUELLE)
                            LItem.SubItems.Add(Format$(LAusgabe.DATUM_FORDERUNG, "dd.MM.yyyy"))
                            LItem.SubItems.Add(Zahlformat(LAusgabe.VERBINDLICHKEIT, , , , 2))
                            LItem.SubItems.Add(LAusgabe.ANMERKUNGEN)
                            ' The tag carries the record number of the expense for later lookups.
                            LItem.Tag = LAusgabe.Nr
                            LItem.ToolTipText = LAusgabe.QUELLE
                            LvAusgaben.Items.Add(LItem)
                            LInt_Anzahl += 1
                        End If
                    End If
                    ' The total is built even when nothing is listed, so callers can ask for sums
                    ' only by passing False.
                    If LStr_Jahr = "" Or Format$(LAusgabe.DATUM_FORDERUNG, "yyyy") = LStr_Jahr Then
                        LDbl_Betrag = LAusgabe.VERBINDLICHKEIT
                        LDbl_Summe += LDbl_Betrag
                    End If
                Next

                lblSummeAusgaben.Text = Zahlformat(LDbl_Summe, , , , 2)
                Select Case LStr_Jahr
                    Case ""
                        lblJahr_Ausgaben.Text = "(Gesamt)"
                        LSumme.GesamtAusgaben = LDbl_Summe
                    Case Else
                        lblJahr_Ausgaben.Text = "(" & LStr_Jahr & ")"
                        LSumme.JahresAusgaben = LDbl_Summe
                End Select
            End If

            Info_Zeile()
        End If

        OKOFF()
        Return LSumme
    End Function

    Public Function Liste_fuellen_Immobilien_Einnahmen(LSQLServer As SQLDatenbank, LBoo_Auflisten As Boolean, LStr_Jahr As String) As FIMANImmobilienSummen
        Dim LInt_Anzahl As Integer
        Dim LDbl_Summe As Double
        Dim LDbl_Betrag As Double
        Dim LSumme As New FIMANImmobilienSummen With {.Jahr = "", .GesamtEinnahmen = 0, .GesamtAusgaben = 0, .GesamtUeberschuss = 0, .JahresEinnahmen = 0, .JahresAusgaben = 0, .JahresUeberschuss = 0}

        If MInt_Immobilien_Nummer > 0 Then

            OKON()

            Info_Zeile("INFO", "Die Mieteinnahmen werden geladen")

            If LBoo_Auflisten Then
                LvEinnahmen.Items.Clear()
            End If

            ' A failed read is reported here, and the function still returns the sums gathered so
            ' far.
            Try
                Dim LListe_Einnahmen = FIMANImmobilienEinnahmen.ReadListeNrImmobilie(MInt_Immobilien_Nummer, LSQLServer, GMandant)
                If LListe_Einnahmen.Count > 0 Then
                    For Each LEinnahme In LListe_Einnahmen
                        If LStr_Jahr = "" Or Format$(LEinnahme.DATUM_FORDERUNG, "yyyy") = LStr_Jahr Then
                            ' Income is counted once per matching record, whether or not it is
                            ' listed.
                            LInt_Anzahl += 1
                            If LBoo_Auflisten Then
                                Dim LItem As New ListViewItem(LEinnahme.MIETER)
                                LItem.SubItems.Add(Format$(LEinnahme.DATUM_FORDERUNG, "dd.MM.yyyy"))
                                LItem.SubItems.Add(Zahlformat(LEinnahme.MIETFORDERUNG, , , , 2))
                                LItem.SubItems.Add(LEinnahme.ANMERKUNGEN)
                                ' The tag carries the record number of the income entry for later
                                ' lookups.
                                LItem.Tag = LEinnahme.Nr
                                LItem.ToolTipText = LEinnahme.MIETER
                                LvEinnahmen.Items.Add(LItem)
                            End If
                            LDbl_Betrag = LEinnahme.MIETFORDERUNG
                            LDbl_Summe += LDbl_Betrag
                        End If
                    Next

                    lblSummeEinnahmen.Text = Zahlformat(LDbl_Summe, , , , 2)
                    Select Case LStr_Jahr
                        Case ""
                            lblJahr_Einnahmen.Text = "(Gesamt)"
                            LSumme.GesamtEinnahmen = LDbl_Summe
                        Case Else
                            lblJahr_Einnahmen.Text = "(" & LStr_Jahr & ")"
                            LSumme.JahresEinnahmen = LDbl_Summe
                    End Select
                End If
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Liste_fuellen_Immobilien_Einnahmen2", ex, ex.Message, True, True, False)
            End Try

            Info_Zeile()
        End If

        OKOFF()
        Return LSumme
    End Function

    Public Sub Liste_fuellen_Immobilien_GuV(LSQLServer As SQLDatenbank)
        Try
            Dim LSumme As New FIMANImmobilienSummen
            ' The totals use an empty year and False, so the lists are not refilled here. The sum
            ' labels are still overwritten with the all-time figures.
            LSumme.GesamtEinnahmen = Liste_fuellen_Immobilien_Einnahmen(LSQLServer, False, "").GesamtEinnahmen
            LSumme.GesamtAusgaben = Liste_fuellen_Immobilien_Ausgaben(LSQLServer, False, "").GesamtAusgaben
            ' Surplus is income minus expenses, for example 12,000.00 - 4,500.00 = 7,500.00.
            ' Purchases are not subtracted.
            LSumme.GesamtUeberschuss = LSumme.GesamtEinnahmen - LSumme.GesamtAusgaben
            lblGesamtEinnahmen.Text = Zahlformat(LSumme.GesamtEinnahmen, , , , 2)
            lblGesamtAusgaben.Text = Zahlformat(LSumme.GesamtAusgaben, , , , 2)
            lblGesamtUeberdeckung.Text = Zahlformat(LSumme.GesamtUeberschuss, , , , 2)
            JahresSummenAuflisten(LSQLServer)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Liste_fuellen_Immobilien_GuV", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Public Sub JahresSummenAuflisten(LSQLServer As SQLDatenbank)
        LvGuV.Items.Clear()
        Dim LListe_Summen As New List(Of FIMANImmobilienSummen)
        Dim LStr_SummeEinnahmen = lblSummeEinnahmen.Text
        Dim LStr_JahrEinnahmen = lblJahr_Einnahmen.Text
        Dim LStr_SummeAusgaben = lblSummeAusgaben.Text
        Dim LStr_JahrAusgaben = lblJahr_Ausgaben.Text

        Dim LInt_Jahr_Aktuell = Date.Now.Year
        ' Runs from the current year down to 1990, one row per year. In 2024 that is 35 rows, and
        ' each row reads income, expenses and purchases from the database, so 105 list reads.
        For LInt_Jahr = LInt_Jahr_Aktuell To 1990 Step -1
            Dim LSumme As New FIMANImmobilienSummen
            LSumme.Jahr = Helper.Trim(LInt_Jahr.ToString)
            ' Passing False leaves LvEinnahmen as it is. Its sum labels are restored after the
            ' loop.
            LSumme.JahresEinnahmen = Liste_fuellen_Immobilien_Einnahmen(LSQLServer, False, LSumme.Jahr).JahresEinnahmen
            ' Passing False leaves LvAusgaben as it is. Its sum labels are restored after the
            ' loop.
            LSumme.JahresAusgaben = Liste_fuellen_Immobilien_Ausgaben(LSQLServer, False, LSumme.Jahr).JahresAusgaben
            ' Same rule per year: purchases are shown in their own column and do not lower the
            ' surplus.
            LSumme.JahresUeberschuss = LSumme.JahresEinnahmen - LSumme.JahresAusgaben
            ' Purchases are read with an explicit year, so only the Jahres field of the result is
            ' filled.
            LSumme.JahresAnschaffungen = Liste_fuellen_Immobilien_Anschaffungen(LSQLServer, False, LSumme.Jahr).JahresAnschaffungen

            LListe_Summen.Add(LSumme)

            Dim LItem As New ListViewItem(LSumme.Jahr)
            LItem.SubItems.Add(Zahlformat(LSumme.JahresEinnahmen, , , , 2))
            LItem.SubItems.Add(Zahlformat(LSumme.JahresAusgaben, , , , 2))
            LItem.SubItems.Add(Zahlformat(LSumme.JahresUeberschuss, , , , 2))
            LItem.SubItems.Add(Zahlformat(LSumme.JahresAnschaffungen, , , , 2))
            ' These rows are yearly totals, not records, so the tag carries no record number.
            LItem.Tag = 0
            LItem.ToolTipText = LSumme.Jahr
            LvGuV.Items.Add(LItem)
        Next
        lblSummeEinnahmen.Text = LStr_SummeEinnahmen
        lblJahr_Einnahmen.Text = LStr_JahrEinnahmen
        lblSummeAusgaben.Text = LStr_SummeAusgaben
        lblJahr_Ausgaben.Text = LStr_JahrAusgaben

    End Sub

    Public Function Liste_fuellen_Immobilien_Stamm(LBoo_Auflisten As Boolean) As Boolean
        Try
            ' The return value only tells whether the table could be built. Errors are shown to
            ' the user before False is returned.
            CreateDataTable_IMMOBILIEN(GSQLServer)

            Return True
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Liste_fuellen_Immobilien_Stamm", ex, ex.Message, True, True, False)
            Return False
        End Try
    End Function

    Public Sub Zaehler_auflisten()
        Dim LInt_Jahr = ConvertToInteger(CbJahr.Text)
        Call Liste_fuellen_Immobilien_Zaehler(LInt_Jahr, GSQLServer, True)
    End Sub

    Public Function Liste_fuellen_Immobilien_Zaehler(LInt_Jahr As Integer, LSQLServer As SQLDatenbank, LBoo_Auflisten As Boolean) As Boolean
        Dim LBoo_Rc As Boolean = False

        If MInt_Immobilien_Nummer > 0 Then

            OKON()

            Info_Zeile("INFO", "Die Zählerstände werden geladen")

            ' When nothing is to be listed, no meter readings are read at all.
            If LBoo_Auflisten Then
                LvZaehler.Items.Clear()

                Try
                    Dim LIndex = CboZaehlerArtFilter.SelectedIndex
                    Dim LListe_Zaehler As List(Of FIMANImmobilienZaehler)

                    ' Index 0 of the filter means every meter type. Any other index is passed on
                    ' as the type value, so the filter entries must stay in the same order as
                    ' those values.
                    If LIndex = 0 Then
                        LListe_Zaehler = FIMANImmobilienZaehler.ReadListeNrImmobilie(MInt_Immobilien_Nummer, LInt_Jahr, LSQLServer, GMandant)
                    Else
                        LListe_Zaehler = FIMANImmobilienZaehler.ReadListeNrImmobilie(MInt_Immobilien_Nummer, LInt_Jahr, LIndex, LSQLServer, GMandant)
                    End If

                    If LListe_Zaehler.Count > 0 Then
                        For Each LZaehler In LListe_Zaehler
                            Dim LItem As New ListViewItem(LZaehler.ZAEHLER_BESCHREIBUNG)
                            LItem.SubItems.Add(ZaehlerArten_darstellen(LZaehler.Art))
                            LItem.SubItems.Add(LZaehler.EINHEIT)
                            LItem.SubItems.Add(Format$(LZaehler.DATUM, "dd.MM.yyyy"))
                            LItem.SubItems.Add(LZaehler.ZAEHLER_NUMMER)
                            LItem.SubItems.Add(Zahlformat(LZaehler.ZAEHLER_STAND_NEU, , , , 2))
                            LItem.SubItems.Add(LZaehler.ANMERKUNGEN)
                            ' The record number stored here is read back when a meter reading is
                            ' displayed.
                            LItem.Tag = LZaehler.NR
                            LItem.ToolTipText = LZaehler.ZAEHLER_BESCHREIBUNG
                            LvZaehler.Items.Add(LItem)
                        Next
                    End If

                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "Liste_fuellen_Immobilien_Zaehler2", ex, ex.Message, True, True, False)
                End Try
            End If

            Info_Zeile()
        End If

        OKOFF()
        Return LBoo_Rc
    End Function

End Class
