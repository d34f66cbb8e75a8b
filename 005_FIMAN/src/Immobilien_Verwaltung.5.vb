Option Strict Off
Option Explicit On

Imports System.Web.Mail
Imports System.Drawing.Printing


Partial Public Class Immobilien_Verwaltung

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the acquisition on the form: LBoo_Art True adds a new row, False changes the loaded
    ''' one. It needs a non-empty name and a property number above 0; otherwise only the message is
    ''' shown.
    ''' </summary>
    Private Sub Sichern_IMMOBILIEN_Anschaffungen(ByVal LBoo_Art As Boolean, ByVal LSQLServer As SQLDatenbank)

        Dim X_Datum As DateTime
        Dim D_Einsprungzeit As Double

        D_Einsprungzeit = Now.ToOADate

        If Trim(TxtAnschaffungName.Text) <> "" And MInt_Immobilien_Nummer > 0 Then


            ' Each date is checked and written back into its picker before
            ' ImmobilienAnschaffungen_uebernehmen runs, so whatever is taken from the form
            ' afterwards sees the checked value. Keep these steps ahead of that call.
            X_Datum = Datum_Check(CDate(Me.DtpAnschaffungDatumForderung.Value), 2, True)
            Me.DtpAnschaffungDatumForderung.Value = Datum_Check(X_Datum, 2, True)

            X_Datum = Datum_Check(CDate(Me.DtpAnschaffungDatumZahlungsausgang.Value), 2, True)
            Me.DtpAnschaffungDatumZahlungsausgang.Value = Datum_Check(X_Datum, 2, True)


            If LBoo_Art = True Then

                'Anschaffungen hinzufügen
                Call ImmobilienAnschaffungen_uebernehmen()
                If ImmobilienAnschaffungen_schreiben(LSQLServer) = True Then
                    Call Anschaffungen_neu()
                    'Suchbox wieder aktivieren


                    If MBoo_Suchbegriff_aendern = True Then

                        ' The list is refilled here only when MBoo_Suchbegriff_aendern is set.
                        ' Anschaffungen_hinzufuegen and Anschaffungen_aendern set it to True
                        ' before calling.
                        Call Liste_fuellen_Immobilien_Anschaffungen(LSQLServer, True, MStr_gewaehltes_Jahr)

                    End If


                End If
            Else

                'Anschaffungen ändern
                Call ImmobilienAnschaffungen_uebernehmen()
                If ImmobilienAnschaffungen_aendern(LSQLServer) = True Then
                    Call Anschaffungen_neu()
                    'Suchbox wieder aktivieren

                    If MBoo_Suchbegriff_aendern = True Then

                        Call Liste_fuellen_Immobilien_Anschaffungen(LSQLServer, True, MStr_gewaehltes_Jahr)


                    End If

                End If



            End If

        Else

            MsgBox("Bitte Immobilien-Namen eingeben!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Problem")

        End If

    End Sub

    ''' <summary>
    ''' Same add or change pattern for expenses. The field that must be filled is TxtAusgabeAdresse,
    ''' together with a property number above 0.
    ''' </summary>
    Private Sub Sichern_IMMOBILIEN_Ausgaben(ByVal LBoo_Art As Boolean, ByVal LSQLServer As SQLDatenbank)


        Dim X_Datum As String
        Dim D_Einsprungzeit As Double

        D_Einsprungzeit = Now.ToOADate

        If Trim(TxtAusgabeAdresse.Text) <> "" And MInt_Immobilien_Nummer > 0 Then


            X_Datum = Format(Me.DtpAusgabeDatumForderung.Value, "dd.MM.yyyy")
            X_Datum = Format(Me.DtpAusgabeDatumZahlungsausgang.Value, "dd.MM.yyyy")



            If LBoo_Art = True Then

                'Ausgaben hinzufügen
                Call ImmobilienAusgaben_uebernehmen()
                If ImmobilienAusgaben_schreiben(LSQLServer) = True Then
                    Call Ausgaben_neu()
                    'Suchbox wieder aktivieren



                    If MBoo_Suchbegriff_aendern = True Then


                        Call Liste_fuellen_Immobilien_Ausgaben(LSQLServer, True, MStr_gewaehltes_Jahr)

                    End If

                End If
            Else

                'Ausgaben ändern
                Call ImmobilienAusgaben_uebernehmen()
                If ImmobilienAusgaben_aendern(LSQLServer) = True Then
                    Call Ausgaben_neu()
                    'Suchbox wieder aktivieren


                    If MBoo_Suchbegriff_aendern = True Then

                        Call Liste_fuellen_Immobilien_Ausgaben(LSQLServer, True, MStr_gewaehltes_Jahr)

                    End If
                End If

            End If

        Else

            MsgBox("Bitte Immobilien-Namen eingeben!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Problem")

        End If

    End Sub

    ''' <summary>
    ''' Same add or change pattern for rental income. The tenant box must be filled and a property
    ''' number above 0 must be set.
    ''' </summary>
    Private Sub Sichern_IMMOBILIEN_Einnahmen(ByVal LBoo_Art As Boolean, ByVal LSQLServer As SQLDatenbank)

        Dim X_Datum As DateTime
        Dim D_Einsprungzeit As Double

        D_Einsprungzeit = Now.ToOADate

        If Trim(TxtEinnahmenMieter.Text) <> "" And MInt_Immobilien_Nummer > 0 Then

            X_Datum = Datum_Check(CDate(Me.DtpEinnahmenDatumForderung.Value), 2, True)
            Me.DtpEinnahmenDatumForderung.Value = Datum_Check(X_Datum, 2, True)

            X_Datum = Datum_Check(CDate(Me.DtpEinnahmenDatumZahlungseingang.Value), 2, True)
            Me.DtpEinnahmenDatumZahlungseingang.Value = Datum_Check(X_Datum, 2, True)



            If LBoo_Art = True Then

                'Einnahmen hinzufügen
                Call ImmobilienEinnahmen_uebernehmen()

                If ImmobilienEinnahmen_schreiben(GSQLServer) = True Then
                    Call Einnahmen_neu()
                    'Suchbox wieder aktivieren

                    If MBoo_Suchbegriff_aendern = True Then

                        Dim MIS As FIMANImmobilienSummen

                        MIS = Liste_fuellen_Immobilien_Einnahmen(LSQLServer, True, MStr_gewaehltes_Jahr)

                    End If

                End If
            Else

                'Einnahmen ändern
                Call ImmobilienEinnahmen_uebernehmen()
                If ImmobilienEinnahmen_aendern(GSQLServer) = True Then
                    Call Einnahmen_neu()
                    'Suchbox wieder aktivieren

                    If MBoo_Suchbegriff_aendern = True Then

                        Dim MIS As FIMANImmobilienSummen

                        MIS = Liste_fuellen_Immobilien_Einnahmen(LSQLServer, True, MStr_gewaehltes_Jahr)

                    End If
                End If

            End If

        Else

            MsgBox("Bitte Immobilien-Namen eingeben!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Problem")

        End If

    End Sub

    ''' <summary>
    ''' Saves the property master data: True adds, False changes. Only the name is required; unlike
    ''' the other save routines there is no check on MInt_Immobilien_Nummer.
    ''' </summary>
    Private Sub Sichern_IMMOBILIEN_Stammdaten(ByVal LBoo_Hinzufuegen As Boolean)


        Dim X_Datum As DateTime
        Dim D_Einsprungzeit As Double
        'Sichern der Stammdaten

        D_Einsprungzeit = Now.ToOADate


        If Trim(TxtStammdatenNameImmobilie.Text) <> "" Then


            ' An exception from the date checks or the save goes to Fehler.Anzeige. Stammdaten_neu
            ' is then skipped, so the entries stay on the form.
            Try

                X_Datum = Datum_Check(CDate(Me.DtpStammdatenKaufdatum.Value), 2, True)
                Me.DtpStammdatenKaufdatum.Value = Datum_Check(X_Datum, 2, True)

                X_Datum = Datum_Check(CDate(Me.DtpStammdatenDatumFertigstellung.Value), 2, True)
                Me.DtpStammdatenDatumFertigstellung.Value = Datum_Check(X_Datum, 2, True)

                X_Datum = Datum_Check(CDate(Me.DtpStammdatenMietanpassungLetzte.Value), 2, True)
                Me.DtpStammdatenMietanpassungLetzte.Value = Datum_Check(X_Datum, 2, True)

                X_Datum = Datum_Check(CDate(Me.DtpStammdatenDatumErstbezug.Value), 2, True)
                Me.DtpStammdatenDatumErstbezug.Value = Datum_Check(X_Datum, 2, True)


                If LBoo_Hinzufuegen = True Then

                    'Stammdaten hinzufügen
                    Call ImmobilienStamm_uebernehmen()

                    If ImmobilienStamm_schreiben(GSQLServer) = True Then

                        Call Stammdaten_neu()

                        'Suchbox wieder aktivieren

                        If MBoo_Suchbegriff_aendern = True Then

                            Dim X As Boolean

                            X = Liste_fuellen_Immobilien_Stamm(True)

                        End If

                    End If
                Else

                    'Stammdaten ändern
                    Call ImmobilienStamm_uebernehmen()
                    If ImmobilienStamm_aendern(GSQLServer) = True Then
                        Call Stammdaten_neu()
                        'Suchbox wieder aktivieren

                        If MBoo_Suchbegriff_aendern = True Then

                            Dim X As Boolean

                            X = Liste_fuellen_Immobilien_Stamm(True)

                        End If
                    End If

                End If

            Catch ex As Exception
                Call Fehler.Anzeige("ERROR", NameOf(Sichern_IMMOBILIEN_Stammdaten), ex, ex.Message, True, True, False)
            End Try

        Else

            MsgBox("Bitte Immobilien-Namen eingeben!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Problem")
        End If

    End Sub

    Private Sub Abrechnungen_hinzufuegen()

        Dim LInt_Nr As Integer

        LInt_Nr = Get_Tag(LbImmobilienobjekte)

        ' With a property number of 0 or less nothing is saved and no message is shown.
        If LInt_Nr > 0 Then

            Dim NewAbr As New FIMANImmobilienAbrechnungen

            NewAbr.Anmerkungen = TxtAbrechnungAnmerkungen.Text
            ' The combo index is stored as the bill type. It only matches while the item order in
            ' AbrechnungsArten_auflisten stays 0 to 5 and agrees with AbrechnungsArten_darstellen.
            NewAbr.Art = CbAbrechnungArt.SelectedIndex
            NewAbr.DatumBis = DtpAbrechnungDatumBis.Value
            NewAbr.DatumVon = DtpAbrechnungDatumVon.Value
            NewAbr.Einheit = TxtAbrechnungEinheit.Text
            NewAbr.KostenEinheit = ConvertToDouble(TxtAbrechnungKosten.Text)
            NewAbr.KostenGesamt = ConvertToDouble(TxtAbrechnungGesamtkosten.Text)
            NewAbr.Lieferant = TxtAbrechnungLieferant.Text
            NewAbr.Nr_Immobilie = LInt_Nr
            NewAbr.Verbrauch = ConvertToDouble(TxtAbrechnungVerbrauch.Text)


            ' The bill list is refreshed only after a successful Add. The form fields are not
            ' cleared in either case.
            If NewAbr.Add(GSQLServer, FIMANMandant.GMandant) = False Then
                Info_Zeile("ERROR", "Die Abrechnung " & TxtAbrechnungLieferant.Text & " konnte nicht hinzugefügt werden.", "", False)
            Else
                Info_Zeile("INFO", "Die Abrechnung " & NewAbr.Lieferant & " wurde hinzugefügt.", "", False)
                Call Abrechnungen_auflisten()

            End If

        End If


    End Sub

    Private Sub Dokument_hinzufuegen()

        Dim LStr_Titel As String
        Dim LStr_Beschreibung As String
        Dim LStr_Link As String
        Dim LInt_Nr_IMMO As Long

        LStr_Titel = TxtTitel.Text
        LStr_Beschreibung = TxtBeschreibung.Text
        LStr_Link = TxtLink.Text
        LInt_Nr_IMMO = Get_Tag(LbImmobilienobjekte)

        ' The document is stored under the property number taken from the property list's Tag.
        ' Once it is stored the fields are cleared; the document list is reloaded.
        If Dokumente_speichern(eQuelle.Immobilie, LInt_Nr_IMMO, LStr_Titel, LStr_Beschreibung, LStr_Link) Then
            Call FIMANDokumente.Dokumente_leeren(TxtTitel, TxtBeschreibung, TxtLink)
        End If
        Call Dokumente_Auflisten()

    End Sub

    Private Sub Dokument_aendern()

    End Sub

    Private Sub Abrechnungen_loeschen(LSQLServer As SQLDatenbank, LMandant As FIMANMandant)

        Dim LInt_Nr As Integer

        ' Deletes the bill whose number comes from the Tag of LvAbrechnungen, without a
        ' confirmation prompt, and then relists the bills.
        LInt_Nr = Get_Tag(LvAbrechnungen)

        Call Immobilien_Modul.Abrechnung_Loeschen(LInt_Nr, LSQLServer, LMandant)
        Call Abrechnungen_auflisten()

    End Sub

    Private Sub Dokument_loeschen(ByVal LSQLServer As SQLDatenbank)

        Dim LInt_Nr As Integer

        LInt_Nr = Get_Tag(LbDokumente)
        ' Deletes the document whose number comes from the Tag of LbDokumente, then reloads the
        ' document list.
        Call Dokumente_Loeschen(LInt_Nr)
        Call Dokumente_Auflisten()

    End Sub

    Private Sub Abrechnungen_neu()

        ' Resets the bill form: type back to index 0 (no assignment) and both dates to now.
        TxtAbrechnungAnmerkungen.Text = ""

        TxtAbrechnungEinheit.Text = ""
        TxtAbrechnungGesamtkosten.Text = ""
        TxtAbrechnungKosten.Text = ""
        TxtAbrechnungLieferant.Text = ""
        TxtAbrechnungVerbrauch.Text = ""
        CbAbrechnungArt.SelectedIndex = 0
        DtpAbrechnungDatumBis.Value = Now
        DtpAbrechnungDatumVon.Value = Now

    End Sub

    Public Sub ZaehlerArten_auflisten()

        ' The item order is the stored meter code and must match ZaehlerArten_darstellen. Here
        ' Sonstiges is 4, not 5 as for bill types, so the two codings must not be mixed.
        CboZaehlerArt.Items.Clear()
        CboZaehlerArt.Items.Add("--ohne Zuweisung--")       '0
        CboZaehlerArt.Items.Add("Strom")                    '1 
        CboZaehlerArt.Items.Add("Gas")                      '2
        CboZaehlerArt.Items.Add("Wasser")                   '3
        CboZaehlerArt.Items.Add("Sonstiges")                '4

        CboZaehlerArt.SelectedIndex = 0


        CboZaehlerArtFilter.Items.Clear()
        CboZaehlerArtFilter.Items.Add("--ohne Zuweisung--")       '0
        CboZaehlerArtFilter.Items.Add("Strom")                    '1 
        CboZaehlerArtFilter.Items.Add("Gas")                      '2
        CboZaehlerArtFilter.Items.Add("Wasser")                   '3
        CboZaehlerArtFilter.Items.Add("Sonstiges")                '4

        CboZaehlerArtFilter.SelectedIndex = 0

    End Sub

    Public Sub AbrechnungsArten_auflisten()

        ' The item order is the stored code: 0 none, 1 Strom, 2 Gas, 3 Wasser, 4
        ' Grundbesitzabgaben, 5 Sonstiges. The filter box gets the same list, so its index equals
        ' the stored code as well.
        Me.CbAbrechnungArt.Items.Clear()
        Me.CbAbrechnungArt.Items.Add("--ohne Zuweisung--")
        Me.CbAbrechnungArt.Items.Add("Strom")
        Me.CbAbrechnungArt.Items.Add("Gas")
        Me.CbAbrechnungArt.Items.Add("Wasser")
        Me.CbAbrechnungArt.Items.Add("Grundbesitzabgaben")
        Me.CbAbrechnungArt.Items.Add("Sonstiges")

        Me.CbAbrechnungArt.SelectedIndex = 0

        Me.CbAbrechnungArtFilter.Items.Clear()
        Me.CbAbrechnungArtFilter.Items.Add("--ohne Zuweisung--")
        Me.CbAbrechnungArtFilter.Items.Add("Strom")
        Me.CbAbrechnungArtFilter.Items.Add("Gas")
        Me.CbAbrechnungArtFilter.Items.Add("Wasser")
        Me.CbAbrechnungArtFilter.Items.Add("Grundbesitzabgaben")
        Me.CbAbrechnungArtFilter.Items.Add("Sonstiges")

        Me.CbAbrechnungArtFilter.SelectedIndex = 0

    End Sub

    Public Function AbrechnungsArten_darstellen(ByVal LInt_Art As Integer) As String

        Dim X As String

        X = ""

        ' Turns a stored bill type code into its label. Codes outside 0 to 5 give an empty string.
        Select Case LInt_Art

            Case 0

                X = "--ohne Zuweisung--"

            Case 1

                X = "Strom"

            Case 2

                X = "Gas"

            Case 3

                X = "Wasser"

            Case 4

                X = "Grundbesitzabgaben"

            Case 5

                X = "Sonstiges"


        End Select

        Return X

    End Function

    Public Function ZaehlerArten_darstellen(ByVal LInt_Art As Integer) As String

        Dim X As String

        X = ""

        ' Turns a stored meter code into its label. Codes outside 0 to 4 give an empty string.
        Select Case LInt_Art

            Case 0

                X = "--ohne Zuweisung--"

            Case 1

                X = "Strom"

            Case 2

                X = "Gas"

            Case 3

                X = "Wasser"

            Case 4

                X = "Sonstiges"


        End Select

        Return X

    End Function


    ''' <summary>
    ''' Clears the document fields, leaves change mode and brings the new-document page to the
    ''' front.
    ''' </summary>
    Private Sub Dokument_neu()

        Call FIMANDokumente.Dokumente_leeren(TxtTitel, TxtBeschreibung, TxtLink)
        MBoo_AenderungsModus = False
        PagDokumentNeu.Select()
        Call Immobilien_Verwaltung_SetMode()

    End Sub

    Private Sub Command9_Click(sender As Object, e As EventArgs) Handles BtnEinnahmenAdresse.Click
        'Adresse übertragen

        Try

            ' Replaces the shared FIMANDatenbank.GSQLServer with the connection returned here, so
            ' later code reading it uses this one. The tenant text is then read from key
            ' Schluessel in section Draveno_Zwischenspeicher of the INI file.
            FIMANDatenbank.GSQLServer = Adressen_Modul.Draveno_Datenbank_oeffnen(True, True)
            TxtEinnahmenMieter.Text = INIFile.Auslesen("Draveno_Zwischenspeicher", "Schluessel", "", 9)

        Catch ex As Exception

            Call Fehler.Anzeige("ERROR", NameOf(Command9_Click), ex, ex.Message, True, True, False)

        End Try

    End Sub
    'Einnahmen

    Private Sub VSFlexGrid2_Click(sender As Object, e As EventArgs) Handles LvEinnahmen.Click

        ' Clicking a row loads that income entry into the form.
        Call Darstellen_Immobilien_Einnahmen()

    End Sub


    Private Sub Einnahmen_hinzufuegen(ByVal LSQLServer As SQLDatenbank)

        TxtEinnahmenMieter.Refresh()

        ' Set so that Sichern_IMMOBILIEN_Einnahmen refills the list after a successful save.
        MBoo_Suchbegriff_aendern = True

        'Sichern
        Call Sichern_IMMOBILIEN_Einnahmen(True, LSQLServer)

        ' Clearing the form and refilling the list run whether or not the save succeeded.
        Call Einnahmen_neu()

        If TxtEinnahmenMieter.Visible = True Then TxtEinnahmenMieter.Focus()

        Call Liste_fuellen_Immobilien_Einnahmen(LSQLServer, True, MStr_gewaehltes_Jahr)

    End Sub

    Private Sub Einnahmen_aendern(ByVal LSQLServer As SQLDatenbank)

        TxtEinnahmenMieter.Refresh()

        MBoo_Suchbegriff_aendern = True

        'Sichern
        Call Sichern_IMMOBILIEN_Einnahmen(False, LSQLServer)

        Call Einnahmen_neu()

        If TxtEinnahmenMieter.Visible = True Then TxtEinnahmenMieter.Focus()

        Call Liste_fuellen_Immobilien_Einnahmen(LSQLServer, True, MStr_gewaehltes_Jahr)

    End Sub

    Private Sub Einnahmen_loeschen(ByVal LSQLServer As SQLDatenbank)

        Dim Result As Integer
        Dim MLng_ID As Long
        Dim MIS As FIMANImmobilienSummen


        Result = MsgBox("Wollen Sie diesen Einnahmen-Datensatz wirklich löschen ?", MsgBoxStyle.YesNo, "Datensatz löschen")

        If Result = MsgBoxResult.Yes Then

            'Daten löschen
            MLng_ID = CStr(LvEinnahmen.FocusedItem.Tag)

            Try

                ' MLng_ID was converted from the focused row's Tag before the Try, so a
                ' non-numeric Tag throws outside this handler. Str(42) gives " 42", and Trim makes
                ' it "42" before it goes into the statement.
                Call Datenbank_Befehl("Delete From EINNAHMEN WHERE NR = " & Trim(Str(MLng_ID)), LSQLServer, FIMANMandant.GMandant)

            Catch ex As Exception

                Call Fehler.Anzeige("ERROR", "Immobilien_Verwaltung/Image14_Click", ex, ex.Message, True, True, False)

            End Try

            ' The form is cleared and the list refilled even when the delete failed, so the list
            ' shows the database state either way.
            Call Einnahmen_neu()


            MIS = Liste_fuellen_Immobilien_Einnahmen(LSQLServer, True, MStr_gewaehltes_Jahr)

        End If

    End Sub

    Private Sub Einnahmen_neu()

        TxtEinnahmenMieter.Text = ""
        TxtEinnahmenAnmerkungen.Text = ""
        TxtEinnahmenMietforderung.Text = ""
        TxtEinnahmenMieteingang.Text = ""
        TxtEinnahmenMietrueckstand.Text = ""
        ' Resets change mode so the form is back to entering a new record; SetMode updates the
        ' controls to match.
        MBoo_AenderungsModus = False
        Call Immobilien_Verwaltung_SetMode()

    End Sub

    Public Sub Fenster_ausschalten()

    End Sub


    'Ausgaben

    Private Sub Ausgaben_neu()

        TxtAusgabeAdresse.Text = ""
        TxtAusgabeAnmerkungen.Text = ""
        TxtAusgabeVerbindlichkeit.Text = ""
        TxtAusgabeGezahlteVerbindlichkeit.Text = ""
        TxtAusgabeRueckstandVerbindlichkeit.Text = ""
        MBoo_AenderungsModus = False
        Call Immobilien_Verwaltung_SetMode()

    End Sub

    Private Sub Ausgaben_loeschen(ByVal LSQLServer As SQLDatenbank)

        Dim Result As Integer
        Dim MLng_ID As Long

        Result = MsgBox("Wollen Sie diesen Ausgaben-Datensatz wirklich löschen ?", MsgBoxStyle.YesNo, "Datensatz löschen")

        If Result = MsgBoxResult.Yes Then

            'Daten löschen
            MLng_ID = CStr(LvAusgaben.FocusedItem.Tag)

            Try

                ' Same delete pattern as for income: Str() output is trimmed, and the form and
                ' list are reset even if the delete failed.
                Call Datenbank_Befehl("Delete From AUSGABEN WHERE NR = " & Trim(Str(MLng_ID)), LSQLServer, FIMANMandant.GMandant)

            Catch ex As Exception

                Call Fehler.Anzeige("ERROR", "Immobilien_Verwaltung/Image18_Click", ex, ex.Message, True, True, False)

            End Try

            Call Ausgaben_neu()
            Call Liste_fuellen_Immobilien_Ausgaben(LSQLServer, True, MStr_gewaehltes_Jahr)

        End If

    End Sub

    Private Sub Ausgaben_aendern(ByVal LSQLServer As SQLDatenbank)

        TxtAusgabeAdresse.Refresh()

        MBoo_Suchbegriff_aendern = True

        'Sichern
        Call Sichern_IMMOBILIEN_Ausgaben(False, LSQLServer)

        Call Ausgaben_neu()

        If TxtAusgabeAdresse.Visible = True Then TxtAusgabeAdresse.Focus()

        Call Liste_fuellen_Immobilien_Ausgaben(LSQLServer, True, MStr_gewaehltes_Jahr)

    End Sub

    Private Sub Ausgaben_hinzufuegen(ByVal LSQLServer As SQLDatenbank)

        TxtAusgabeAdresse.Refresh()

        MBoo_Suchbegriff_aendern = True

        'Sichern
        Call Sichern_IMMOBILIEN_Ausgaben(True, LSQLServer)

        Call Ausgaben_neu()

        If TxtAusgabeAdresse.Visible = True Then TxtAusgabeAdresse.Focus()

        Call Liste_fuellen_Immobilien_Ausgaben(LSQLServer, True, MStr_gewaehltes_Jahr)


    End Sub

    'Stammdaten

    Private Sub Stammdaten_hinzufuegen()

        TxtStammdatenNameImmobilie.Refresh()

        MBoo_Suchbegriff_aendern = True

        'Sichern
        Call Sichern_IMMOBILIEN_Stammdaten(True)

        Call Stammdaten_neu()

        If TxtStammdatenNameImmobilie.Visible = True Then TxtStammdatenNameImmobilie.Focus()

        Dim X As Boolean

        X = Liste_fuellen_Immobilien_Stamm(True)

    End Sub

    ''' <summary>
    ''' Does not set MBoo_Suchbegriff_aendern, so whether the save refills the list depends on its
    ''' current value. The list is refilled below in any case.
    ''' </summary>
    Private Sub Stammdaten_aendern()

        TxtStammdatenNameImmobilie.Refresh()

        'Sichern
        Call Sichern_IMMOBILIEN_Stammdaten(False)


        ' This notice appears whether or not the change was saved.
        Call Info_Zeile("Änderung", "Ändern", "", False)

        Call Stammdaten_neu()

        If TxtStammdatenNameImmobilie.Visible = True Then TxtStammdatenNameImmobilie.Focus()

        Dim X As Boolean

        X = Liste_fuellen_Immobilien_Stamm(True)


    End Sub

    Private Sub Stammdaten_loeschen(ByVal LSQLServer As SQLDatenbank)

        Dim Result As Integer
        Dim erfolg As Boolean
        'Löschen des gewählten Stammdatensatzes inkl. aller abhängigen Anschaffungen, Ausgaben, Berichte, Einnahmen, Zähler

        Result = MsgBox("Wollen Sie diesen Stamm-Datensatz wirklich löschen ?", MsgBoxStyle.YesNo, "Datensatz löschen")

        If Result = MsgBoxResult.Yes Then


            Try

                ' Deletes all rows of the current property (MInt_Immobilien_Nummer, not a list
                ' selection) from each dependent table before the master row. Str() puts a leading
                ' space before a non-negative number, and the SQL text accepts that space.
                Call Datenbank_Befehl("Delete From ANSCHAFFUNGEN WHERE NR_IMMOBILIE = " & Str(MInt_Immobilien_Nummer), LSQLServer, FIMANMandant.GMandant)
                Call Datenbank_Befehl("Delete From AUSGABEN WHERE NR_IMMOBILIE = " & Str(MInt_Immobilien_Nummer), LSQLServer, FIMANMandant.GMandant)
                Call Datenbank_Befehl("Delete From BERICHTE WHERE NR_IMMOBILIE = " & Str(MInt_Immobilien_Nummer), LSQLServer, FIMANMandant.GMandant)
                Call Datenbank_Befehl("Delete From EINNAHMEN WHERE NR_IMMOBILIE = " & Str(MInt_Immobilien_Nummer), LSQLServer, FIMANMandant.GMandant)
                Call Datenbank_Befehl("Delete From ZAEHLER WHERE NR_IMMOBILIE = " & Str(MInt_Immobilien_Nummer), LSQLServer, FIMANMandant.GMandant)


                ' Runs only after the five dependent tables are cleared. If an earlier command
                ' throws, the Try stops there and the IMMOBILIEN row is kept, but the deletions
                ' already run are not undone.
                Call Datenbank_Befehl("Delete From IMMOBILIEN WHERE NR = " & Str(MInt_Immobilien_Nummer), LSQLServer, FIMANMandant.GMandant)

            Catch ex As Exception

                Call Fehler.Anzeige("ERROR", NameOf(Immobilien_Verwaltung) & "/" & NameOf(Stammdaten_loeschen), ex, ex.Message, True, True, False)

            End Try

            Call Stammdaten_neu()
            ' Refills the property list after the delete, also when one of the delete commands
            ' failed.
            erfolg = Liste_fuellen_Immobilien_Stamm(True)


        End If

    End Sub

    Private Sub Stammdaten_neu()


        TxtStammdatenNameImmobilie.Text = ""
        TxtStammdatenAnzahlRaeume.Text = ""
        TxtStammdatenKaufsumme.Text = ""
        TxtStammdatenProvision.Text = ""
        TxtStammdatenKaufsummeGesamt.Text = ""
        TxtStammdatenBautraeger.Text = ""
        TxtStammdatenMakler.Text = ""
        TxtStammdatenWohnflaeche.Text = ""
        TxtStammdatenAdresseObjekt.Text = ""
        TxtStammdatenBauzeitraum.Text = ""
        TxtStammdatenArtImmobilie.Text = ""
        TxtStammdatenMieteinnameLetzte.Text = ""
        TxtStammdatenEinheitswert.Text = ""
        TxtStammdatenGesamtwertGeschaetzt.Text = ""
        TxtStammdatenBrandversicherungSumme.Text = ""
        TxtStammdatenGrundflaeche.Text = ""
        TxtStammdatenVerwalter.Text = ""
        TxtStammdatenBewohner.Text = ""
        TxtStammdatenNutzflaeche.Text = ""

        TxtStammdatenBalkonanzahl.Text = ""
        TxtStammdatenBalkonflaeche.Text = ""
        TxtStammdatenBadanzahl.Text = ""
        TxtStammdatenBadflaecheM2.Text = ""
        TxtStammdatenKuechenanzahl.Text = ""
        TxtStammdatenKuechenflaecheM2.Text = ""
        TxtStammdatenKuechenbauart.Text = ""
        TxtStammdatenKuechenausstattung.Text = ""
        TxtStammdatenKelleranzahl.Text = ""
        TxtStammdatenKellerflaecheM2.Text = ""
        TxtStammdatenHeizungstyp.Text = ""
        TxtStammdatenSpeicheranzahl.Text = ""
        TxtStammdatenSpeicherflaecheM2.Text = ""

        TxtStammdatenNebenkostenZuletzt.Text = ""
        TxtStammdatenKaution.Text = ""

        TxtStammdatenBadausstattung.Text = ""
        RtbStammdatenBemerkungen.Text = ""

        TxtStammEnergieEndenergieverbrauch.Text = ""
        TxtStammEnergieEnergieklasse.Text = ""
        TxtStammEnergieErneuerbareEnergienArt.Text = ""
        TxtStammEnergieErneuerbareEnergienVerwendung.Text = ""
        TxtStammEnergiePrimaerenergieverbrauch.Text = ""
        TxtStammEnergieRegistriernummer.Text = ""
        TxtStammEnergieWesentlicheEnergietraeger.Text = ""
        DtpStammEnergieStandDatum.Value = Now

        If TxtStammdatenNameImmobilie.Visible = True Then TxtStammdatenNameImmobilie.Focus()



    End Sub

    Private Sub SSCommand3_Click(sender As Object, e As EventArgs) Handles SSCommand3.Click
        'Adresse übertragen

        FIMANDatenbank.GSQLServer = Adressen_Modul.Draveno_Datenbank_oeffnen(True, True)
        ' Same address transfer as for the tenant, but without a Try, so an error is not caught in
        ' this handler.
        TxtStammdatenBautraeger.Text = INIFile.Auslesen("Draveno_Zwischenspeicher", "Schluessel", "", 9)

    End Sub

    Private Sub SSCommand4_Click(sender As Object, e As EventArgs) Handles SSCommand4.Click
        'Adresse übertragen

        FIMANDatenbank.GSQLServer = Adressen_Modul.Draveno_Datenbank_oeffnen(True, True)
        ' Same address transfer for the broker field, also without a Try.
        TxtStammdatenMakler.Text = INIFile.Auslesen("Draveno_Zwischenspeicher", "Schluessel", "", 9)

    End Sub

    'Neu
    'Anschaffungen
    Private Sub Anschaffungen_hinzufuegen()

        TxtAnschaffungName.Refresh()

        MBoo_Suchbegriff_aendern = True

        'Sichern
        Call Sichern_IMMOBILIEN_Anschaffungen(True, GSQLServer)

        Call Anschaffungen_neu()

        If TxtAnschaffungName.Visible = True Then TxtAnschaffungName.Focus()

        'Suchbox wieder aktivieren

        Call Liste_fuellen_Immobilien_Anschaffungen(GSQLServer, True, MStr_gewaehltes_Jahr)

    End Sub

    Private Sub Anschaffungen_aendern()

        TxtAnschaffungName.Refresh()

        MBoo_Suchbegriff_aendern = True

        'Sichern
        Call Sichern_IMMOBILIEN_Anschaffungen(False, GSQLServer)

        Call Anschaffungen_neu()

        If TxtAnschaffungName.Visible = True Then TxtAnschaffungName.Focus()

        'Suchbox wieder aktivieren


        Call Liste_fuellen_Immobilien_Anschaffungen(GSQLServer, True, MStr_gewaehltes_Jahr)

    End Sub

    Private Sub Anschaffungen_loeschen(ByVal LSQLServer As SQLDatenbank)

        Dim Result As Integer
        Dim MLng_ID As Long

        Result = MsgBox("Wollen Sie diesen Anschaffungen-Datensatz wirklich löschen ?", MsgBoxStyle.YesNo, "Datensatz löschen")

        If Result = MsgBoxResult.Yes Then

            'Daten löschen
            MLng_ID = CStr(LvAnschaffungen.FocusedItem.Tag)

            Try

                ' Same delete pattern for acquisitions, keyed by the Tag of the focused row in
                ' LvAnschaffungen.
                Call Datenbank_Befehl("Delete From ANSCHAFFUNGEN WHERE NR = " & Trim(Str(MLng_ID)), LSQLServer, FIMANMandant.GMandant)

            Catch ex As Exception

                Call Fehler.Anzeige("ERROR", "Immobilien_Verwaltung/Image9_Click", ex, ex.Message, True, True, False)

            End Try

            Call Anschaffungen_neu()
            'Suchbox wieder aktivieren


            Call Liste_fuellen_Immobilien_Anschaffungen(LSQLServer, True, MStr_gewaehltes_Jahr)

        End If

    End Sub

    Private Sub Anschaffungen_neu()

        TxtAnschaffungName.Text = ""
        TxtAnschaffungAnmerkungen.Text = ""
        TxtAnschaffungVerbindlichkeit.Text = ""
        TxtAnschaffungVerbindlichkeitGezahlt.Text = ""
        TxtAnschaffungRueckstand.Text = ""
        MBoo_AenderungsModus = False
        Call Immobilien_Verwaltung_SetMode()

    End Sub


    Private Sub Command1_Click(sender As Object, e As EventArgs) Handles BtnArtikelAnschaffung.Click

        Call Noch_Nicht_Planung("Artikelverwaltung kann noch nicht aufgerufen werden")

    End Sub

    Private Sub VSFlexGrid3_Click(sender As Object, e As EventArgs) Handles LvAusgaben.Click

        ' Clicking a row loads that expense entry into the form, read through
        ' FIMANDatenbank.GSQLServer.
        Call Darstellen_Immobilien_Ausgaben(FIMANDatenbank.GSQLServer)

    End Sub

    Private Sub BtnAdresseAusgabe_Click(sender As Object, e As EventArgs) Handles BtnAdresseAusgabe.Click
        'Adresse übertragen
        FIMANDatenbank.GSQLServer = Adressen_Modul.Draveno_Datenbank_oeffnen(True, True)
        TxtAusgabeAdresse.Text = INIFile.Auslesen("Draveno_Zwischenspeicher", "Schluessel", "", INIFile.ENUM_INIPROFIL.INI_ABLAGE_9)
    End Sub

    Private Sub BtnStammdatenBemerkungSchriftGelb_Click(sender As Object, e As EventArgs) Handles BtnStammdatenBemerkungSchriftGelb.Click
        RtbStammdatenBemerkungen.SelectionColor = Color.Yellow
    End Sub

    ''' <summary>
    ''' Takes the year of CbJahr for the lists; an empty box lists all years.
    ''' </summary>
    Private Sub BtnRefreshJahr_Click(sender As Object, e As EventArgs) Handles BtnRefreshJahr.Click
        MStr_gewaehltes_Jahr = Trim(CbJahr.Text)
        Call Immobilie_Listen_fuellen()
    End Sub

    Private Sub LbImmobilienobjekte_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LbImmobilienobjekte.SelectedIndexChanged
        ' Loads the chosen property into the Stammdaten fields.
        MInt_Immobilien_Nummer = Immobilien_Modul.IMMOBILIENStamm_Auswahl(GSQLServer, LbImmobilienobjekte.Text)
        If MInt_Immobilien_Nummer > 0 Then Call Darstellen_Immobilien_Stamm()
    End Sub

    Private Sub LbImmobilienobjekte_Click(sender As Object, e As EventArgs) Handles LbImmobilienobjekte.Click
        ' Mono raises Click before SelectedIndexChanged: the number of the chosen property is taken here too.
        MInt_Immobilien_Nummer = Immobilien_Modul.IMMOBILIENStamm_Auswahl(GSQLServer, LbImmobilienobjekte.Text)
        If MInt_Immobilien_Nummer > 0 Then Call Immobilie_Listen_fuellen()
    End Sub

    Private Sub LvAnschaffungen_Click(sender As Object, e As EventArgs) Handles LvAnschaffungen.Click
        Call Darstellen_Immobilien_Anschaffungen()
    End Sub

    Private Sub LvZaehler_Click(sender As Object, e As EventArgs) Handles LvZaehler.Click
        Call Darstellen_Immobilien_Zaehler()
    End Sub

    Private Sub LvAbrechnungen_Click(sender As Object, e As EventArgs) Handles LvAbrechnungen.Click
        Call Darstellen_Immobilien_Abrechnung()
    End Sub

    ''' <summary>
    ''' Fills the lists of the chosen property for the year MStr_gewaehltes_Jahr.
    ''' </summary>
    Private Sub Immobilie_Listen_fuellen()
        Call Liste_fuellen_Immobilien_Anschaffungen(GSQLServer, True, MStr_gewaehltes_Jahr)
        Call Liste_fuellen_Immobilien_Einnahmen(GSQLServer, True, MStr_gewaehltes_Jahr)
        Call Liste_fuellen_Immobilien_Ausgaben(GSQLServer, True, MStr_gewaehltes_Jahr)
        Call Zaehler_auflisten()
        Call Abrechnungen_auflisten()
        Call Dokumente_Auflisten()
    End Sub

    Public Sub Abrechnungen_auflisten()
        Try
            LvAbrechnungen.Items.Clear()
            For Each LAbr As FIMANImmobilienAbrechnungen In FIMANImmobilienAbrechnungen.ReadListeNrImmobilie(MInt_Immobilien_Nummer, GSQLServer, GMandant)
                Dim LItem As New ListViewItem(LAbr.Lieferant)
                LItem.SubItems.Add(AbrechnungsArten_darstellen(LAbr.Art))
                LItem.SubItems.Add(Format$(LAbr.DatumVon, "dd.MM.yyyy"))
                LItem.SubItems.Add(Format$(LAbr.DatumBis, "dd.MM.yyyy"))
                LItem.SubItems.Add(Zahlformat(LAbr.Verbrauch, , , , 2))
                LItem.SubItems.Add(LAbr.Einheit)
                LItem.SubItems.Add(Zahlformat(LAbr.KostenGesamt, , , , 2))
                LItem.Tag = LAbr.Nr
                LvAbrechnungen.Items.Add(LItem)
            Next
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Abrechnungen_auflisten", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Public Sub Darstellen_Immobilien_Abrechnung()
        Try
            Dim LAbr As New FIMANImmobilienAbrechnungen
            If LAbr.Read(CInt(LvAbrechnungen.FocusedItem.Tag), GSQLServer, GMandant) > 0 Then
                TxtAbrechnungLieferant.Text = LAbr.Lieferant
                CbAbrechnungArt.SelectedIndex = LAbr.Art
                DtpAbrechnungDatumVon.Value = LAbr.DatumVon
                DtpAbrechnungDatumBis.Value = LAbr.DatumBis
                TxtAbrechnungEinheit.Text = LAbr.Einheit
                TxtAbrechnungVerbrauch.Text = Zahlformat(LAbr.Verbrauch, , , , 2)
                TxtAbrechnungKosten.Text = Zahlformat(LAbr.KostenEinheit, , , , 4)
                TxtAbrechnungGesamtkosten.Text = Zahlformat(LAbr.KostenGesamt, , , , 2)
                TxtAbrechnungAnmerkungen.Text = LAbr.Anmerkungen
            End If
            MBoo_AenderungsModus = True
            Immobilien_Verwaltung_SetMode()
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Darstellen_Immobilien_Abrechnung", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Tells the main window which edit buttons this screen offers: change and delete only while
    ''' an entry is shown.
    ''' </summary>
    Public Sub Immobilien_Verwaltung_SetMode()
        Dim FANS As New FIMANAnsicht
        FANS.Titel = "Immobilien"
        FANS.TabStart = True
        FANS.GroupModul = True
        FANS.TextExit = My.Resources.SpracheRessource.strModulBeenden
        FANS.Assistent = True
        FANS.GroupEditieren = True
        FANS.GroupEditierenNeu = True
        FANS.GroupEditierenHinzufuegen = True
        FANS.GroupEditierenAendern = MBoo_AenderungsModus
        FANS.GroupEditierenLoeschen = MBoo_AenderungsModus
        ' The edit buttons act on the section shown (Edit_Neu to Edit_Loeschen), so they name it.
        Dim LStr_Bereich() As String = {"Immobilie", "Zählerablesung", "Abrechnung", "Anschaffungskosten", "Einnahmen", "Ausgaben", "Dokument"}
        If MInt_ModulNummer >= 1 AndAlso MInt_ModulNummer <= 7 Then
            FANS.TextNeu = If(MInt_ModulNummer = 7, "neues ", "neue ") & LStr_Bereich(MInt_ModulNummer - 1) & " beginnen"
            FANS.TextHinzufuegen = LStr_Bereich(MInt_ModulNummer - 1) & " hinzufügen"
            FANS.TextAendern = LStr_Bereich(MInt_ModulNummer - 1) & " ändern"
            FANS.TextLoeschen = LStr_Bereich(MInt_ModulNummer - 1) & " löschen"
        End If
        FANS.GroupAnsichtDrucken = False
        FANS.GroupAnsichtGrafik = True : FANS.TextGrafik = My.Resources.SpracheRessource.strGrafik
        FANS.GroupAktionen = True
        FANS.GroupAktion1 = True : FANS.TextAktion1 = My.Resources.SpracheRessource.strStammdaten
        FANS.GroupAktion2 = True : FANS.TextAktion2 = My.Resources.SpracheRessource.strZaehlerablesung
        FANS.GroupAktion3 = True : FANS.TextAktion3 = My.Resources.SpracheRessource.strAbrechnungen
        FANS.GroupAktion4 = True : FANS.TextAktion4 = My.Resources.SpracheRessource.strAnschaffungskosten
        FANS.GroupAktion5 = True : FANS.TextAktion5 = My.Resources.SpracheRessource.strEinnahmen
        FANS.GroupAktion6 = True : FANS.TextAktion6 = My.Resources.SpracheRessource.strAusgaben
        FANS.GroupAktion7 = True : FANS.TextAktion7 = "Dokumente"
        Hauptmenue_MDIForm.SetMode(FANS)
    End Sub

    Private Sub Immobilien_Verwaltung_Load(sender As Object, e As EventArgs) Handles Me.Load
        tp = New TabPage("Immobilien")
        pForm = TabSteuerung(pForm, Me, tp)
        ZaehlerArten_auflisten()
        AbrechnungsArten_auflisten()
        Eingabefelder_faerben(Me)
        Modul_Auswahl(1)
    End Sub

    ''' <summary>
    ''' The input boxes that the designer left in the panels' own near-black get the scheme's colours for
    ''' boxes (Tablet_TextBox), so that a box stands out from its panel.
    ''' </summary>
    Private Sub Eingabefelder_faerben(Behaelter As Control)
        For Each C As Control In Behaelter.Controls
            If (TypeOf C Is TextBox OrElse TypeOf C Is ComboBox) AndAlso C.BackColor.ToArgb() = Color.FromArgb(31, 36, 42).ToArgb() Then
                FIMANFarben.Tablet_TextBox(C, FormArt.Eingabe)
            ElseIf C.HasChildren Then
                Eingabefelder_faerben(C)
            End If
        Next
    End Sub

    ''' <summary>Tells the main window that the properties are the active module, with their ribbon.</summary>
    Private Sub Immobilien_Verwaltung_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Immobilien_Verwaltung_SetMode()
        Hauptmenue_MDIForm.HauptMenue_Name_Anzeige("Immobilien", Modul.Immobilien_Modul, True, pForm, tp)
    End Sub

    Private Sub Immobilien_Verwaltung_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        TabSteuerungRemove(pForm, tp)
    End Sub

    ''' <summary>
    ''' Shows one section (Aktion 1 to 7 of the ribbon): 1 Stammdaten, 2 Zähler, 3 Abrechnungen,
    ''' 4 Anschaffungen, 5 Einnahmen, 6 Ausgaben, 7 Dokumente. The edit buttons act on the section shown.
    ''' </summary>
    Public Sub Modul_Auswahl(ByVal LInt_ModulNummer As Integer)
        MInt_ModulNummer = LInt_ModulNummer
        Ansichten_abblenden()
        Dim LPan As Panel = {PanStammdaten, PanZaehler, PanAbrechnungen, PanAnschaffung, PanEinnahmen, PanAusgabe, PanDokumente}(LInt_ModulNummer - 1)
        LPan.Visible = True
        LPan.BringToFront()
        MBoo_AenderungsModus = False
        Immobilien_Verwaltung_SetMode()
    End Sub

    Public Sub Edit_Neu()
        Select Case MInt_ModulNummer
            Case 1 : Stammdaten_neu()
            Case 2 : Zaehler_neu()
            Case 3 : Abrechnungen_neu()
            Case 4 : Anschaffungen_neu()
            Case 5 : Einnahmen_neu()
            Case 6 : Ausgaben_neu()
            Case 7 : Dokument_neu()
        End Select
    End Sub

    Public Sub Edit_Hinzufuegen()
        Select Case MInt_ModulNummer
            Case 1 : Stammdaten_hinzufuegen()
            Case 2 : Zaehler_hinzufuegen()
            Case 3 : Abrechnungen_hinzufuegen()
            Case 4 : Anschaffungen_hinzufuegen()
            Case 5 : Einnahmen_hinzufuegen(GSQLServer)
            Case 6 : Ausgaben_hinzufuegen(GSQLServer)
            Case 7 : Dokument_hinzufuegen()
        End Select
    End Sub

    Public Sub Edit_Aendern()
        Select Case MInt_ModulNummer
            Case 1 : Stammdaten_aendern()
            Case 2 : Zaehler_aendern()
            Case 3 : Abrechnungen_aendern()
            Case 4 : Anschaffungen_aendern()
            Case 5 : Einnahmen_aendern(GSQLServer)
            Case 6 : Ausgaben_aendern(GSQLServer)
            Case 7 : Dokument_aendern()
        End Select
    End Sub

    Public Sub Edit_Loeschen()
        Select Case MInt_ModulNummer
            Case 1 : Stammdaten_loeschen(GSQLServer)
            Case 2 : Zaehler_loeschen(GSQLServer)
            Case 3 : Abrechnungen_loeschen(GSQLServer, GMandant)
            Case 4 : Anschaffungen_loeschen(GSQLServer)
            Case 5 : Einnahmen_loeschen(GSQLServer)
            Case 6 : Ausgaben_loeschen(GSQLServer)
            Case 7 : Dokument_loeschen(GSQLServer)
        End Select
    End Sub

    ''' <summary>
    ''' Lists the documents of the chosen property in LbDokumente; the Tag of each entry is its number.
    ''' </summary>
    Public Sub Dokumente_Auflisten()
        Try
            LbDokumente.Items.Clear()
            For Each LDok As FIMANDokumente In FIMANDokumente.ReadListe(MInt_Immobilien_Nummer, eQuelle.Immobilie, GSQLServer, GMandant)
                LbDokumente.Items.Add(New ObteNix.ListBoxItem(LDok.Titel, LDok.NR))
            Next
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Dokumente_Auflisten", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the sum of the acquisitions in the Stammdaten of the chosen property.
    ''' </summary>
    Private Sub Sichern_Summe_Anschaffungen(ByVal LDbl_Summe As Double)
        If GT_ImmobilienStamm_Daten.Nr = MInt_Immobilien_Nummer And MInt_Immobilien_Nummer > 0 Then
            GT_ImmobilienStamm_Daten.SUMME_ANSCHAFFUNGEN = LDbl_Summe
            GT_ImmobilienStamm_Daten.Change(GSQLServer, GMandant)
        End If
    End Sub

End Class
