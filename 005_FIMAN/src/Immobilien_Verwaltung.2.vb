Partial Public Class Immobilien_Verwaltung
    Inherits System.Windows.Forms.Form

    ' True after the last meter save was written successfully.
    Private MBoo_ZaehlerGesichert As Boolean

    '  Für das Lesen und Füllen wird der verkürzte Weg yy eröffnet
    Public Sub CreateDataTable_IMMOBILIEN(LSQLServer As SQLDatenbank)

        Dim LStr_Befehl As String
        Dim LStr_Suchargument As String

        Dim LColl_IMMOBILIEN As List(Of FIMANImmobilien)

        Dim LIA_IMMOBILIEN As FIMANImmobilien

        ' Set before reading and reset only after the Try block, so the flag is cleared even when
        ' loading fails. While it is True, Modul_beenden refuses to close the form.
        MBoo_Berechnung_laeuft = True       ' nicht Threaden !

        ' Ein paar Hilfswerte festlegen
        LStr_Befehl = "Select * from IMMOBILIEN order by NAME"

        Try
            ' Der ListView wird gefüllt
            LStr_Suchargument = ""
            ' ab Datenbankversion 3.0020
            ' erfolgt die Umstellung auf die neuen Tabellen
            LColl_IMMOBILIEN = FIMANImmobilien.ReadListe(LStr_Suchargument, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
            ' Die Liste löschen, wird sonst fehlerhaft.
            LbImmobilienobjekte.Items.Clear()
            ' An empty result leaves the list box empty.
            If LColl_IMMOBILIEN.Count > 0 Then

                For Each LIA_IMMOBILIEN In LColl_IMMOBILIEN
                    ' Each entry carries the property number next to its name.
                    ' Helper.Get_Tag(LbImmobilienobjekte) later reads the selected property from
                    ' it.
                    LbImmobilienobjekte.Items.Add(New ObteNix.ListBoxItem(LIA_IMMOBILIEN.NAME, LIA_IMMOBILIEN.Nr))
                Next
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "CreateDataTable_IMMOBILIEN", ex, ex.Message, True, True, False)

        End Try

        MBoo_Berechnung_laeuft = False
    End Sub

    Public Sub Modul_beenden()

        ' Closing is only allowed when no load or calculation has set MBoo_Berechnung_laeuft.
        ' Otherwise the user gets a spoken hint and the form stays open.
        If MBoo_Berechnung_laeuft = False Then
            Me.Close()
        Else
            Call HelperModul.Agenten_Speak("Immobilienverwaltung", "Es läuft noch eine Berechnung. Bitte auf das Berechnungsende warten.", True, True, AgentenSpeakIcons.Info)
        End If


    End Sub

    Private Sub Zaehler_neu()
        TxtZaehlerBeschreibung.Text = ""
        TxtZaehlerEinheit.Text = ""
        TxtZaehlerNummer.Text = ""
        TxtZaehlerStandAlt.Text = ""
        TxtZaehlerStandNeu.Text = ""
        TxtZaehlerAnmerkungen.Text = ""
        DtpZaehlerDatumAblesung.Value = Now
        ' CboZaehlerArt must contain at least one item. Setting index 0 on an empty combo box
        ' throws ArgumentOutOfRangeException.
        CboZaehlerArt.SelectedIndex = 0

        MBoo_AenderungsModus = False    ' Add-Mode, Change-Button verstecken
        Call Immobilien_Verwaltung_SetMode()
    End Sub

    Public Sub Hilfe_Assistent()

        ' The help keyword is set on the form before the assistant opens, so offline help for this
        ' module is available from here too.
        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Immobilien")
        Dim Assi As AssistentAllgemein = New AssistentAllgemein
        Assi.ModulName = "Assistent für 'Immobilien-Verwaltung'"
        Assi.ModulVerwendung = "'Immobilien-Verwaltung' verwenden"
        Assi.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'Immobilien-Verwaltung'"
        Assi.Info = "In diesem Modul verwalten Sie Ihre Immobilien. Sie pflegen dabei die Anschaffungskosten, sowie weitere Kosten und auch Zählerstände. Natürlich können Sie auch Informationen hinterlegen."
        Assi.OfflineHilfe = "OFFLINE_HILFE_Immobilien"
        Assi.Show()
        ' The assistant is brought to the front after Show so it does not open hidden behind this
        ' form.
        HelperModul.Vordergrund(Assi, HelperModul.VordergrundArt.BringToFront)

    End Sub

    Private Sub Zaehler_loeschen(LSQLServer As SQLDatenbank)
        Dim ILng_ZaehlerNr As Long
        Dim Sicher As Integer
        Dim LStr_Befehl As String
        Dim LInt_Jahr As Integer
        Dim LBoo_Return As Boolean

        Sicher = MsgBox("Wollen Sie diesen Zähler-Datensatz wirklich löschen ?", vbYesNo, "Datensatz löschen")
        ' 6 is the value MsgBox returns for Yes. Any other answer leaves the record untouched.
        If Sicher = 6 Then
            ' Nach Rückfrage will der Benutzer oder Programmierer löschen.
            ILng_ZaehlerNr = CLng(CStr(LvZaehler.FocusedItem.Tag))

            Try
                ' Str puts a leading space in front of positive numbers, and Trim removes it.
                ' Example: Str(42) gives " 42", so the command ends in "NR = 42".
                LStr_Befehl = "Delete From ZAEHLER WHERE NR = " & Trim(Str(ILng_ZaehlerNr))
                FIMANDatenbank.Datenbank_Befehl(LStr_Befehl, LSQLServer, FIMANMandant.GMandant)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Immobilien_Verwaltung/Image26_Click", ex, ex.Message, True, True, False)
            End Try

            ' Fenster leeren
            Call Zaehler_neu()
            LInt_Jahr = HelperModul.ConvertToInteger(CbJahr.Text)
            LBoo_Return = Liste_fuellen_Immobilien_Zaehler(LInt_Jahr, LSQLServer, True)

        End If
    End Sub

    Private Sub Abrechnungen_aendern()
        Dim LInt_Immobilien_Nr As Integer
        Dim LInt_Abrechnungs_Nr As Integer

        ' Ein paar Hilfswerte festlegen
        ' getestet und funktioniert in ListView
        LInt_Immobilien_Nr = Helper.Get_Tag(LbImmobilienobjekte)
        ' Nothing is saved unless both a property and a settlement are selected. With either
        ' number at 0 or below, the method returns without a message.
        If LInt_Immobilien_Nr > 0 Then
            ' Haupttabelle ist nun "FIMANImmobilienAbrechnungen"
            LInt_Abrechnungs_Nr = Helper.Get_Tag(LvAbrechnungen)
            If LInt_Abrechnungs_Nr > 0 Then
                Dim LTab_Abrechnungen As FIMANImmobilienAbrechnungen = New FIMANImmobilienAbrechnungen()
                LTab_Abrechnungen.Anmerkungen = TxtAbrechnungAnmerkungen.Text
                ' Art stores the position in CbAbrechnungArt, not its text. Reordering the combo
                ' items changes the meaning of stored values.
                LTab_Abrechnungen.Art = CbAbrechnungArt.SelectedIndex
                LTab_Abrechnungen.DatumBis = DtpAbrechnungDatumBis.Value
                LTab_Abrechnungen.DatumVon = DtpAbrechnungDatumVon.Value
                LTab_Abrechnungen.Einheit = TxtAbrechnungEinheit.Text
                LTab_Abrechnungen.KostenEinheit = HelperModul.ConvertToDouble(TxtAbrechnungKosten.Text)
                LTab_Abrechnungen.KostenGesamt = HelperModul.ConvertToDouble(TxtAbrechnungGesamtkosten.Text)
                LTab_Abrechnungen.Lieferant = TxtAbrechnungLieferant.Text
                LTab_Abrechnungen.Nr = LInt_Abrechnungs_Nr
                LTab_Abrechnungen.Nr_Immobilie = LInt_Immobilien_Nr
                LTab_Abrechnungen.Verbrauch = HelperModul.ConvertToDouble(TxtAbrechnungVerbrauch.Text)

                ' The list is only redrawn when Change succeeds. On failure the edited values stay
                ' in the fields.
                If Not LTab_Abrechnungen.Change(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) Then
                    Call HelperModul.Info_Zeile("ERROR", "Die Abrechnung " & LInt_Abrechnungs_Nr.ToString() & " konnte nicht geändert werden.", "", False)
                Else
                    Call HelperModul.Info_Zeile("INFO", "Die Abrechnung " & LInt_Abrechnungs_Nr.ToString() & " " & LTab_Abrechnungen.Lieferant & " wurde geändert.", "", False)
                    ' Darstellung anpassen
                    Abrechnungen_auflisten()

                End If

            End If

        End If

    End Sub

    Public Sub Zaehler_Grafik_anzeigen(LSQLServer As SQLDatenbank)

        ' Both controls are hidden first, so every early exit below leaves no chart from the
        ' previously selected meter.
        ChZaehler.Visible = False
        PanZaehlerGrafik.Visible = False

        Try


            ' Checked before FocusedItem is read, so clicking into an empty list shows nothing
            ' instead of failing.
            If Not LvZaehler.SelectedItems.Count > 0 Then Return
            Dim LInt_ZaehlerNr As Integer = CInt(CStr(LvZaehler.FocusedItem.Tag))
            ' Tags of 0 or below mean no stored meter, and no chart is drawn.
            If LInt_ZaehlerNr <= 0 Then Exit Sub

            ' Zaehlernummer ermitteln
            Dim LStr_ZaehlerNummer As String = TxtZaehlerNummer.Text

            ' The readings are looked up by the meter number in TxtZaehlerNummer, not by the
            ' selected record. The text box must already show the selected meter's number.
            Dim LColl_ImmoZähler As List(Of FIMANImmobilienZaehler) = FIMANImmobilienZaehler.ReadListeZahlerNummer(MInt_Immobilien_Nummer, LStr_ZaehlerNummer, LSQLServer, FIMANMandant.GMandant)


            ' With no readings for this meter, the chart stays hidden.
            If LColl_ImmoZähler.Count <= 0 Then Exit Sub
            Call HelperModul.Info_Zeile("INFO", "Der Chart für Zähler" & LStr_ZaehlerNummer & " wird aufgebaut", "", False)
            ' Legende Setzen
            ChZaehler.Legends(0).Title = "Zähler " & LStr_ZaehlerNummer

            ' Old points are removed so that selecting a meter again does not append to the
            ' previous line.
            ChZaehler.Series("Zaehlerstand").Points.Clear()
            ' heute 01.04.2006 -- Heute anzeigen

            ChZaehler.Series("Zaehlerstand").AxisLabel = "heute"
            ChZaehler.Series("Zaehlerstand").ChartType = DataVisualization.Charting.SeriesChartType.Line
            '  zunächst der Unterschied zum Vormonat
            '  Start bei Null = Monat vor dem Ersten
            Dim LDbl_Diff As Double = 0

            ' Every reading is drawn, starting at index 0. Example: 5 readings give 5 points.
            For INaonatsnummer As Integer = 0 To LColl_ImmoZähler.Count - 1
                ' The X value is the reading date as text, so points are spaced by list order, not
                ' by elapsed time. The Y value is the absolute new reading, not the usage since
                ' the previous one.
                ChZaehler.Series("Zaehlerstand").Points.AddXY((Format(LColl_ImmoZähler(INaonatsnummer).DATUM, "dd.MM.yy")), {LColl_ImmoZähler(INaonatsnummer).ZAEHLER_STAND_NEU})
            Next
            ChZaehler.Visible = True
            PanZaehlerGrafik.Visible = True
            ' Darstellung anpassen
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Immobilien_Verwaltung:Zaehler_Grafik_anzeigen", ex, ex.Message, True, True, False)

        End Try

    End Sub

    Private Sub Zaehler_aendern()
        Dim LBoo_Return As Boolean
        Dim LInt_Jahr As Integer

        Try
            Call TxtZaehlerBeschreibung.Refresh()
            ' With this flag set, Sichern_IMMOBILIEN_Zaehler reloads the meter list after a
            ' successful save.
            MBoo_Suchbegriff_aendern = True ' neuen Eintrag in den Suchbegriff übernehmen, wird er geaendert ?
            ' Sichern 
            Call Sichern_IMMOBILIEN_Zaehler(False)
            ' Fenster leeren
            If MBoo_ZaehlerGesichert Then Call Zaehler_neu()
            ' Focus can only move to a visible control.
            If TxtZaehlerBeschreibung.Visible = True Then
                'Falls das Control unsichtbar ist, den Fokus geht ist dort nicht möglich.
                Call TxtZaehlerBeschreibung.Focus()
            End If
            ' Neu Laden
            LInt_Jahr = HelperModul.ConvertToInteger(CbJahr.Text)
            LBoo_Return = Liste_fuellen_Immobilien_Zaehler(LInt_Jahr, FIMANDatenbank.GSQLServer, True)
            If LBoo_Return Then
                ' ID ist gesetzt und ok bzw. MInt_ZaehlerNr
            End If

        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Immobilien_Verwaltung:Zaehler_aendern", ex, ex.Message, True, True, False)

        End Try

    End Sub

    Private Sub Zaehler_hinzufuegen()
        Dim LBoo_Return As Boolean
        Dim LInt_Jahr As Integer

        Try
            Call TxtZaehlerBeschreibung.Refresh()
            ' neuen Eintrag in den Suchbegriff übernehmen, wird er geaendert ?
            MBoo_Suchbegriff_aendern = True
            ' Sichern 
            Call Sichern_IMMOBILIEN_Zaehler(True)
            ' Fenster leeren
            If MBoo_ZaehlerGesichert Then Call Zaehler_neu()
            If TxtZaehlerBeschreibung.Visible = True Then
                'Falls das Control unsichtbar ist, den Fokus geht ist dort nicht möglich.
                Call TxtZaehlerBeschreibung.Focus()
            End If
            ' Neu Laden
            LInt_Jahr = HelperModul.ConvertToInteger(CbJahr.Text)
            LBoo_Return = Liste_fuellen_Immobilien_Zaehler(LInt_Jahr, FIMANDatenbank.GSQLServer, True)
            If LBoo_Return Then
                ' ID ist gesetzt und ok bzw. MInt_ZaehlerNr
            End If

        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Immobilien_Verwaltung:Zaehler_hinzufuegen", ex, ex.Message, True, True, False)

        End Try


    End Sub

    Private Sub Sichern_IMMOBILIEN_Zaehler(LBoo_ArtHinzufuegen As Boolean)
        Dim LDbl_AktuellesDatum As Double
        Dim LDat_AktuellesDatum As Date
        Dim LBoo_Return As Boolean
        Dim LInt_Jahr As Integer


        Try

            MBoo_ZaehlerGesichert = False
            LDbl_AktuellesDatum = Now.ToOADate

            LInt_Jahr = HelperModul.ConvertToInteger(CbJahr.Text)
            ' A meter is only saved with a description and a selected property. Otherwise the user
            ' is asked for a name and nothing is written.
            If (Trim(TxtZaehlerBeschreibung.Text) <> "") And (MInt_Immobilien_Nummer > 0) Then
                LDat_AktuellesDatum = HelperModul.Datum_Check(DtpZaehlerDatumAblesung.Value, 2, True)
                ' The checked date is written back into the picker, so the form shows the value
                ' the check returned.
                DtpZaehlerDatumAblesung.Value = HelperModul.Datum_Check(LDat_AktuellesDatum, 2, True)

                ' True inserts a new meter, False changes the existing one. In both cases the form
                ' is cleared and the list reloaded only when the write succeeds, so failed input
                ' stays in the fields.
                If LBoo_ArtHinzufuegen Then
                    ' Uebernehmen Felder in zentrales Feld
                    Call ImmobilienZaehler_uebernehmen()
                    ' neueinträge in einem Design
                    If ImmobilienZaehler_schreiben(FIMANDatenbank.GSQLServer) Then
                        MBoo_ZaehlerGesichert = True
                        ' Fenster leeren
                        Call Zaehler_neu()
                        If MBoo_Suchbegriff_aendern Then
                            LBoo_Return = Liste_fuellen_Immobilien_Zaehler(LInt_Jahr, FIMANDatenbank.GSQLServer, True)
                        End If
                    End If

                Else
                    ' Uebernehmen Felder in zentrales Feld
                    Call ImmobilienZaehler_uebernehmen()
                    ' Änderung/VerbraucherAendern
                    If ImmobilienZaehler_aendern(FIMANDatenbank.GSQLServer) Then
                        MBoo_ZaehlerGesichert = True
                        ' Fenster leeren
                        Call Zaehler_neu()
                        If MBoo_Suchbegriff_aendern Then
                            LBoo_Return = Liste_fuellen_Immobilien_Zaehler(LInt_Jahr, FIMANDatenbank.GSQLServer, True)
                        End If
                    End If
                End If
            Else
                MsgBox("Bitte Immobilien-Namen eingeben!", MsgBoxStyle.Critical, "Problem")
            End If

        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Immobilien_Verwaltung:Sichern_IMMOBILIEN_Zaehler", ex, ex.Message, True, True, False)

        End Try

    End Sub

    ' Die Felder entprechend dem objekt ueberfuehren
    Public Sub ImmobilienAnschaffungen_uebernehmen()

        Try

            ' MInt_Immobilien_Nummer must already hold the current property. With 0, the record is
            ' tied to no property.
            GT_ImmobilienAnschaffungen.Nr_Immobilie = MInt_Immobilien_Nummer
            GT_ImmobilienAnschaffungen.Waehrung = cboWaehrungAnschaffung.Text
            GT_ImmobilienAnschaffungen.QUELLE = HelperModul.LeftS(TxtAnschaffungName.Text, 40)
            GT_ImmobilienAnschaffungen.DATUM_FORDERUNG = DtpAnschaffungDatumForderung.Value
            GT_ImmobilienAnschaffungen.DATUM_ZAHLUNGSAUSGANG = DtpAnschaffungDatumZahlungsausgang.Value
            GT_ImmobilienAnschaffungen.ANMERKUNGEN = TxtAnschaffungAnmerkungen.Text
            GT_ImmobilienAnschaffungen.VERBINDLICHKEIT = If(IsNumeric(TxtAnschaffungVerbindlichkeit.Text) = False, 0, Convert.ToDouble(TxtAnschaffungVerbindlichkeit.Text))
            GT_ImmobilienAnschaffungen.GEZAHLTE_VERBINDLICHKEIT = If(IsNumeric(TxtAnschaffungVerbindlichkeitGezahlt.Text) = False, 0, Convert.ToDouble(TxtAnschaffungVerbindlichkeitGezahlt.Text))
            ' The arrears are taken as entered and not computed from amount minus paid. Nothing
            ' here keeps the three values consistent.
            GT_ImmobilienAnschaffungen.RÜCKSTAND_VERBINDLICHKEIT = If(IsNumeric(TxtAnschaffungRueckstand.Text) = False, 0, Convert.ToDouble(TxtAnschaffungRueckstand.Text))
            ' Gebucht ignorieren 
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Immobilien_Verwaltung:ImmobilienAnschaffungen_uebernehmen", ex, ex.Message, True, True, False)

        End Try


    End Sub

    ' Die Felder entprechend dem objekt ueberfuehren
    Public Sub ImmobilienAusgaben_uebernehmen()

        Try

            ' Same rules as for acquisitions: the current property number must be set, and
            ' non-numeric amounts become 0.
            GT_ImmobilienAusgaben.Nr_Immobilie = MInt_Immobilien_Nummer
            GT_ImmobilienAusgaben.Waehrung = cboWaehrungAusgaben.Text
            GT_ImmobilienAusgaben.QUELLE = HelperModul.LeftS(TxtAusgabeAdresse.Text, 40)
            GT_ImmobilienAusgaben.DATUM_FORDERUNG = DtpAusgabeDatumForderung.Value
            GT_ImmobilienAusgaben.DATUM_ZAHLUNGSAUSGANG = DtpAusgabeDatumZahlungsausgang.Value
            GT_ImmobilienAusgaben.ANMERKUNGEN = TxtAusgabeAnmerkungen.Text
            GT_ImmobilienAusgaben.VERBINDLICHKEIT = If(IsNumeric(TxtAusgabeVerbindlichkeit.Text) = False, 0, Convert.ToDouble(TxtAusgabeVerbindlichkeit.Text))
            GT_ImmobilienAusgaben.GEZAHLTE_VERBINDLICHKEIT = If(IsNumeric(TxtAusgabeGezahlteVerbindlichkeit.Text) = False, 0, Convert.ToDouble(TxtAusgabeGezahlteVerbindlichkeit.Text))
            GT_ImmobilienAusgaben.RÜCKSTAND_VERBINDLICHKEIT = If(IsNumeric(TxtAusgabeRueckstandVerbindlichkeit.Text) = False, 0, Convert.ToDouble(TxtAusgabeRueckstandVerbindlichkeit.Text))
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Immobilien_Verwaltung:ImmobilienAusgaben_uebernehmen", ex, ex.Message, True, True, False)

        End Try


    End Sub

    ' Die Felder entprechend dem objekt ueberfuehren
    Public Sub ImmobilienEinnahmen_uebernehmen()

        Try

            ' Same rules as for acquisitions: the current property number must be set, and
            ' non-numeric amounts become 0.
            GT_ImmobilienEinnahmen.Nr_Immobilie = MInt_Immobilien_Nummer
            GT_ImmobilienEinnahmen.Waehrung = cboWaehrungEinnahmen.Text
            GT_ImmobilienEinnahmen.MIETER = HelperModul.LeftS(TxtEinnahmenMieter.Text, 40)
            GT_ImmobilienEinnahmen.DATUM_FORDERUNG = DtpEinnahmenDatumForderung.Value
            GT_ImmobilienEinnahmen.DATUM_ZAHLUNGSEINGANG = DtpEinnahmenDatumZahlungseingang.Value
            GT_ImmobilienEinnahmen.ANMERKUNGEN = TxtEinnahmenAnmerkungen.Text
            GT_ImmobilienEinnahmen.MIETFORDERUNG = If(IsNumeric(TxtEinnahmenMietforderung.Text) = False, 0, Convert.ToDouble(TxtEinnahmenMietforderung.Text))
            GT_ImmobilienEinnahmen.MIETEINGANG = If(IsNumeric(TxtEinnahmenMieteingang.Text) = False, 0, Convert.ToDouble(TxtEinnahmenMieteingang.Text))
            GT_ImmobilienEinnahmen.MIETRÜCKSTAND = If(IsNumeric(TxtEinnahmenMietrueckstand.Text) = False, 0, Convert.ToDouble(TxtEinnahmenMietrueckstand.Text))
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Immobilien_Verwaltung:ImmobilienEinnahmen_uebernehmen", ex, ex.Message, True, True, False)

        End Try

    End Sub

End Class
