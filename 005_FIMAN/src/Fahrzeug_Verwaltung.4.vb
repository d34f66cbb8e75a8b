' Manages a vehicle fleet on one form: it lists vehicles, loads a clicked vehicle into the
' master-data fields, and shows acquisition, income, expense and meter records when their rows are
' clicked. It also saves expenses, deletes meter records, attaches documents and picks address
' keys. A click in LvFahrzeuge runs Fuhrpark_auslesen. That reads the vehicle whose number is the
' item's Tag and stores it in MInt_Fuhrpark_Nummer. It then lets Listen_fuellen load the list for
' the current MInt_ModulNummer, and finally shows the vehicle through Darstellen_Fuhrpark_Stamm.
' The routines share form state through GSQLServer, the GT_Fuhrpark* records and the flags
' MBoo_AenderungsModus and MBoo_Berechnung_laeuft. Each display routine sets MBoo_AenderungsModus
' to True before Fuhrpark_Verwaltung_SetMode runs; Stammdaten_auflisten sets it back to False.
Imports FIMANFassade
Imports System.Data.OleDb
Imports FIMAN_Bankleitzahlen
Imports FIMANKonstante
Imports FIMANHost
Imports UserControls
Imports FIMAN.FIBUHB_Global
Imports FIMAN.FIBU_Global
Imports FIMAN.Dokumente_Global
Imports FIMAN.Adressen_Modul
Imports FIMAN.Dokument_Modul
Imports FIMAN.FIBU_Sonderfunktionen_Modul
Imports FIMAN.DokumentStatistik_Modul
Imports FIMANHelper
Imports System.Speech
Imports System.Web
Imports System.Deployment.Application
Imports FIMAN_PrintListViewVB


Partial Public Class Fahrzeug_Verwaltung
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the meter record keyed by the Tag of the focused LvZaehler row after the user
    ''' confirms. It then clears the meter input fields with Zaehler_neu and reloads the meter list.
    ''' A database error is shown through Fehler.Anzeige, and the reset and reload still run
    ''' afterwards.
    ''' </summary>
    Private Sub Zaehler_loeschen(LSQLServer As SQLDatenbank)
        Dim LInt_Returncode As Integer
        Dim LStr_Abfrage As String
        Dim LBoo_Zwischenwert As Boolean
        'Beleg löschen wollen

        LInt_Returncode = MsgBox("Wollen Sie diesen Zähler-Datensatz wirklich löschen ?", 4, "Datensatz löschen")

        ' With 4 (Yes/No buttons), only an explicit Yes deletes. No or closing the dialog does
        ' nothing, and so does a Yes with no row in focus.
        If LInt_Returncode = vbYes AndAlso LvZaehler.FocusedItem IsNot Nothing Then
            'Auf physikalisches Löschen umstellen
            Dim LLng_Zaehler_Nr As Long
            ' The Tag is turned into a string and then implicitly into a Long. This line sits
            ' before the Try, so a Tag that is not a number throws out of this method instead of
            ' reaching the handler below.
            LLng_Zaehler_Nr = CStr(LvZaehler.FocusedItem.Tag)

            Try
                ' Str gives a leading space for non-negative numbers, which Trim removes. For
                ' example, 42 becomes " 42" and then "42", so the statement ends in "WHERE NR =
                ' 42". The numeric key is inserted without quotes.
                LStr_Abfrage = "Delete From FuhrparkZaehler WHERE NR = " & Trim(Str(LLng_Zaehler_Nr))
                ' The Boolean result is not inspected. Zaehler_neu and the list reload below run
                ' whether or not the delete succeeded.
                LBoo_Zwischenwert = Datenbank_Befehl(LStr_Abfrage, LSQLServer, FIMANMandant.GMandant)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", NameOf(Fahrzeug_Verwaltung) & "/" & NameOf(Zaehler_loeschen), ex, ex.Message, True, True, False)
            Finally

            End Try

            Zaehler_neu()

            LBoo_Zwischenwert = Liste_fuellen_Fuhrpark_Zaehler(LSQLServer, True)
        End If
    End Sub
    ''' <summary>
    ''' Copies a loaded FIMANFuhrpark into the master-data controls, updates the document button for
    ''' that vehicle and switches the form into change mode. The inner Try blocks let the remaining
    ''' fields fill even if the description or the document button fails. The outer Try reports any
    ''' other error.
    ''' </summary>
    Public Sub Darstellen_Fuhrpark_Stamm(Fahrzeug As FIMANFuhrpark)

        Try

            txtNameFahrzeug.Text = Trim(Fahrzeug.NAME)
            Try
                ' BESCHREIBUNG is assigned as RTF. If the text is not valid RTF, the setter
                ' throws; the field is then emptied and the error shown, and the numeric and text
                ' fields below are still filled.
                txtBemerkung.Rtf = Trim(Fahrzeug.BESCHREIBUNG)
            Catch ex As Exception
                txtBemerkung.Text = ""
                Fehler.Anzeige("Fehler beim Anzeigen des Info-Textes", NameOf(Darstellen_Fuhrpark_Stamm), ex, ex.Message, True, True, False)
            End Try
            ' Aufbereiten der Zahleninhalte
            txtKaufsumme.Text = Zahlformat(Fahrzeug.KAUFSUMME, ZAHLFORMAT_ART.Zahl_mit_Tausenderpunkt, False, False, 2)
            ' Every amount is formatted with thousands separators and two decimals, matching the
            ' other display routines in this form.
            txtProvision.Text = Zahlformat(Fahrzeug.PROVISION, ZAHLFORMAT_ART.Zahl_mit_Tausenderpunkt, False, False, 2)
            txtGesamteKaufsumme.Text = Zahlformat(Fahrzeug.GESAMTE_KAUFSUMME, ZAHLFORMAT_ART.Zahl_mit_Tausenderpunkt, False, False, 2)
            txtHaendler.Text = Trim(Fahrzeug.HAENDLER)
            txtArtFahrzeug.Text = Trim(Fahrzeug.ART_FUHRPARK)
            cboWaehrungStammdaten.Text = Fahrzeug.Waehrung

            ' A purchase date equal to Nothing, the default of its type, is skipped. In that case
            ' the picker keeps whatever value it showed before.
            If Fahrzeug.DATUM_KAUF <> Nothing Then
                dtpKaufdaum.Value = Fahrzeug.DATUM_KAUF
            End If
            ' This marks that an existing vehicle is being edited. It is set before the document
            ' button and SetMode run, so both already see change mode.
            MBoo_AenderungsModus = True
            ' A failure while updating the document button is caught here on its own, so the
            ' fields already filled stay visible and Fuhrpark_Verwaltung_SetMode still runs.
            Try
                ' 13 is the document source for vehicles. It must match eQuelle.Fuhrpark in
                ' the save handler and the 13 passed when opening a document.
                HelperModul.Dokument_ButtonAnzeige(BtnDokumentAnsehen, Fahrzeug.NR, 13, GSQLServer, FIMANMandant.GMandant)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "JournalZeile_anzeigen", ex, ex.Message, True, True, False)
            End Try
            Fuhrpark_Verwaltung_SetMode()
        Catch ex As Exception
            Fehler.Anzeige("ERROR", NameOf(Darstellen_Fuhrpark_Stamm), ex, ex.Message, True, True, False)
        End Try

    End Sub

    ''' <summary>
    ''' Auflisten der Fahrzeuge.
    ''' </summary>
    Public Function Stammdaten_auflisten() As Boolean

        Dim LStr_Pfad_Datei As String

        ' OKON is paired with the OKOFF at the end of the function. That OKOFF sits after the Try,
        ' so it runs on both the success path and the error path.
        OKON()

        Try
            'Prüfen ob '\' am Ende des Pfades ist
            If RightS(GStr_Fuhrpark_Pfad, 1) <> "\" Then
                ' This appends a missing trailing backslash, so "C:\Daten" becomes "C:\Daten\" and
                ' the file name can be joined directly.
                GStr_Fuhrpark_Pfad = GStr_Fuhrpark_Pfad & "\"
            End If

            LStr_Pfad_Datei = GStr_Fuhrpark_Pfad & GStr_Fuhrpark_Datei & ".MDB"

            ' The percent signs are SQL LIKE wildcards around the typed text, so "bus" becomes
            ' "%bus%". An empty search box gives "%%".
            Dim suchtext As String = "%" & txtSuchen.Text & "%"

            Dim gefunden As List(Of FIMANFuhrpark) = FIMANFuhrpark.Liste(GSQLServer, suchtext, FIMANMandant.GMandant)

            ' Alte Einträge entfernen
            LvFahrzeuge.Items.Clear()

            Dim item As ObteNix.ListBoxItem

            For Each fahrzeug As FIMANFuhrpark In gefunden
                ' Each entry shows the vehicle NAME and carries its NR. Fuhrpark_auslesen and
                ' BtnDokumentSave_Click read that number back through Helper.Get_Tag.
                item = New ObteNix.ListBoxItem(fahrzeug.NAME, fahrzeug.NR)
                LvFahrzeuge.Items.Add(item)
            Next

            ' After the list is rebuilt, the input fields are cleared and both flags are reset, so
            ' no vehicle counts as being edited until one is clicked.
            Call Stammdaten_neu()

            MBoo_AenderungsModus = False
            MBoo_Berechnung_laeuft = False

            Fuhrpark_Verwaltung_SetMode()

            Stammdaten_auflisten = True

        Catch ex As Exception
            ' On an error the function returns False, and the list may be left partly filled.
            Stammdaten_auflisten = False
            Fehler.Anzeige("ERROR", NameOf(Stammdaten_auflisten), ex, ex.Message, True, True, False)
        End Try

        OKOFF()

    End Function

    ''' <summary>
    ''' Does its work only when a vehicle is selected (MInt_Fuhrpark_Nummer &gt; 0); in that case it
    ''' resets the info line. OKOFF runs on both paths, including when OKON was never called.
    ''' </summary>
    Public Function Liste_fuellen_Fuhrpark_Zaehler(LSQLServer As SQLDatenbank, LBoo_Auflisten As Boolean, Optional LStr_SQL As String = "") As Boolean

        If MInt_Fuhrpark_Nummer > 0 Then

            OKON()

            Call Info_Zeile("", "", "", False)

        End If

        OKOFF()

    End Function

    Public Function Liste_fuellen_Fuhrpark_Ausgaben(LSQLServer As SQLDatenbank, LBoo_Auflisten As Boolean, LStr_Jahr As String, Optional LStr_SQL As String = "") As Boolean

        Dim LBoo_Erg As Boolean


        LBoo_Erg = False

        OKOFF()


    End Function

    ''' <summary>
    ''' Saves the expense input as a new record when LBoo_Art is True, or as a change to an existing
    ''' one when it is False. Both paths first copy the form into GT_FuhrparkAusgaben. On success
    ''' they clear the inputs, reload the expense list only if MBoo_Suchbegriff_aendern is set, and
    ''' reset the meter change flags. Nothing is saved unless an address is entered and a vehicle is
    ''' selected.
    ''' </summary>
    Private Sub Sichern_Fuhrpark_Ausgaben(LBoo_Art As Boolean, LSQLServer As SQLDatenbank)

        Dim LDbl_Datum_Aktion As Double
        Dim LStr_Datum_Forderung_von As String
        Dim LStr_Datum_Faellig_von As String

        LDbl_Datum_Aktion = Now().ToOADate

        ' Both conditions are required. A blank address, or MInt_Fuhrpark_Nummer of 0 because no
        ' vehicle has been read yet, leads to the message in the Else branch.
        If Trim(TxtAusgabeAdresse.Text) <> "" And MInt_Fuhrpark_Nummer > 0 Then


            LStr_Datum_Forderung_von = Format(DtpAusgabeForderung.Value, "dd.MM.yyyy")
            LStr_Datum_Faellig_von = Format(DtpAusgabeZahlungsausgang.Value, "dd.MM.yyyy")

            'Neu anlegen
            If LBoo_Art = True Then

                ' The write call takes no record argument, so GT_FuhrparkAusgaben has to be filled
                ' from the form first.
                Ausgaben_uebernehmen()
                'nur schreiben, wenn neu anzulegen
                If Fahrzeug_Modul.FuhrparkAusgaben_schreiben(LSQLServer) = True Then
                    ' The inputs are cleared only after a successful write. A failed save leaves
                    ' the entered values in place for another attempt.
                    Ausgaben_neu()
                    If MBoo_Suchbegriff_aendern = True Then
                        Liste_fuellen_Fuhrpark_Ausgaben(LSQLServer, True, MStr_gewaehltes_Jahr)
                    End If
                    MBoo_Änderung_Zaehler = False
                    MBoo_Neusatz_Zaehler = False
                End If
                'Ändern
            Else

                Ausgaben_uebernehmen()
                If Fahrzeug_Modul.FuhrparkAusgaben_aendern(LSQLServer) = True Then

                    Ausgaben_neu()

                    If MBoo_Suchbegriff_aendern = True Then
                        Liste_fuellen_Fuhrpark_Ausgaben(LSQLServer, True, MStr_gewaehltes_Jahr)

                    End If
                    MBoo_Änderung_Zaehler = False
                    MBoo_Neusatz_Zaehler = False
                End If
            End If
        Else
            MsgBox("Bitte Fuhrpark-Namen eingeben!", vbCritical, "Problem")
        End If

    End Sub

    ''' <summary>
    ''' Copies the expense input fields into the shared record GT_FuhrparkAusgaben, linked to the
    ''' vehicle in MInt_Fuhrpark_Nummer. Sichern_Fuhrpark_Ausgaben calls it before both insert and
    ''' update.
    ''' </summary>
    Public Sub Ausgaben_uebernehmen()

        GT_FuhrparkAusgaben.Nr_Fuhrpark = MInt_Fuhrpark_Nummer
        GT_FuhrparkAusgaben.Waehrung = CboWaehrungAusgaben.Text
        ' Only the first 40 characters of the address are kept. A longer key is cut rather than
        ' rejected.
        GT_FuhrparkAusgaben.Adresse = HelperModul.LeftS(TxtAusgabeAdresse.Text, 40)
        GT_FuhrparkAusgaben.DATUM_FORDERUNG = DtpAusgabeForderung.Value
        GT_FuhrparkAusgaben.DATUM_ZAHLUNGSAUSGANG = DtpAusgabeZahlungsausgang.Value
        GT_FuhrparkAusgaben.ANMERKUNGEN = TxtAusgabeAnmerkungen.Text 'alles
        ' Any text that IsNumeric rejects, such as an empty box or "abc", stores 0 instead of
        ' raising an error. The same rule applies to all three amounts.
        If Not IsNumeric(TxtAusgabeVerbindlichkeit.Text) Then
            GT_FuhrparkAusgaben.VERBINDLICHKEIT = 0
        Else
            GT_FuhrparkAusgaben.VERBINDLICHKEIT = Convert.ToDouble(TxtAusgabeVerbindlichkeit.Text)
        End If
        If Not IsNumeric(TxtAusgabeGezahlteVerbindlichkeit.Text) Then
            GT_FuhrparkAusgaben.GEZAHLTE_VERBINDLICHKEIT = 0
        Else
            GT_FuhrparkAusgaben.GEZAHLTE_VERBINDLICHKEIT = Convert.ToDouble(TxtAusgabeGezahlteVerbindlichkeit.Text)
        End If
        If Not IsNumeric(TxtAusgabeRueckstandVerbindlichkeiten.Text) Then
            GT_FuhrparkAusgaben.RÜCKSTAND_VERBINDLICHKEIT = 0
        Else
            GT_FuhrparkAusgaben.RÜCKSTAND_VERBINDLICHKEIT = Convert.ToDouble(TxtAusgabeRueckstandVerbindlichkeiten.Text)
        End If

    End Sub

    Private Sub Sichern_Fuhrpark_Zaehler(LBoo_ArtHinzufuegen As Boolean)

        Dim LDbl_Datum_Aktion As Double


        LDbl_Datum_Aktion = Now().ToOADate

        FIBU_Global.Noch_Nicht()

    End Sub

    ''' <summary>
    ''' Opens the help assistant for this module as a non-modal window filled with module name,
    ''' usage, title, info text and offline help key. Vordergrund then brings that window to the
    ''' front.
    ''' </summary>
    Sub Hilfe_Assistent()
        Dim f As New AssistentAllgemein

        f.ModulName = "Assistent für 'Fuhrpark-Verwaltung'"
        f.ModulVerwendung = "'Fuhrpark-Verwaltung' verwenden"
        f.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'Fuhrpark-Verwaltung'"
        f.Info = "Hier werden die Fahrzeuge verwaltet. Ausgaben und Zählerstände werden hier verwaltet und können verglichen werden. Zum Vergleich kann auch eine Grafik angezeigt werden."
        f.OfflineHilfe = "OFFLINE_HILFE_Fuhrpark"

        f.Show()
        Vordergrund(f, VordergrundArt.BringToFront)

    End Sub

    ''' <summary>
    ''' Loading a vehicle is triggered by a click, not by a change of selection; the
    ''' SelectedIndexChanged handler below is empty.
    ''' </summary>
    Private Sub lswFahrzeuge_Click(sender As Object, e As EventArgs) Handles LvFahrzeuge.Click
        Fuhrpark_auslesen()
    End Sub

    ''' <summary>
    ''' Loads the vehicle selected in LvFahrzeuge, fills the lists of the current module for it, and
    ''' shows its master data. The input fields are cleared first, so a failed or skipped read
    ''' leaves an empty form.
    ''' </summary>
    Public Sub Fuhrpark_auslesen()


        OKON()

        Try
            ' While MBoo_Fuhrpark_suchen is True, a click loads nothing.
            If MBoo_Fuhrpark_suchen = False Then

                ' The flag marks that loading is in progress. It is reset both after the read and
                ' again after the Try, so it ends False even when an exception occurs.
                MBoo_Berechnung_laeuft = True

                Call Stammdaten_neu()

                ' Only a positive number from the selected item's Tag leads to a database read;
                ' otherwise the cleared form stays as it is.
                Dim nr As Integer = Helper.Get_Tag(LvFahrzeuge)

                If nr > 0 Then

                    ' A new object is created for each click, so no values from a previously
                    ' loaded vehicle carry over.
                    Dim fahrzeug As New FIMANFuhrpark

                    fahrzeug.SQLServer = GSQLServer

                    If fahrzeug.Read(nr, FIMANMandant.GMandant, GSQLServer) Then

                        MInt_Fuhrpark_Nummer = fahrzeug.NR

                        If MInt_Fuhrpark_Nummer > 0 Then

                            ' MInt_Fuhrpark_Nummer must be set before this, because the list
                            ' loaders check it. The vehicle is shown only after the lists are
                            ' filled. Module 1 is skipped: there this call would run
                            ' Stammdaten_auflisten, which refills the vehicle list and clears
                            ' the input fields.
                            If MInt_ModulNummer <> 1 Then
                                Call Listen_fuellen(MInt_ModulNummer, GSQLServer)
                            End If
                            Darstellen_Fuhrpark_Stamm(fahrzeug)
                        End If

                        MBoo_Berechnung_laeuft = False

                    Else
                        ' A failed Read shows a message. MInt_Fuhrpark_Nummer keeps its previous
                        ' value in that case.
                        Fehler.Anzeige("Fahrzeug lesen", "", "Das Fahrzeug kann nicht ausgelesen werden.", True, True, False)
                    End If
                End If

            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", NameOf(Fuhrpark_auslesen), ex, ex.Message, True, True, False)
        End Try

        ' This runs after the Try, so the flag is cleared on every path before OKOFF.
        MBoo_Berechnung_laeuft = False

        OKOFF()

    End Sub

    Private Sub lswFahrzeuge_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LvFahrzeuge.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Stores the module number and the year from cboJahr, then loads the data that belongs to that
    ''' module. Module 0 ends the module and module 1 lists vehicles. Modules 2 to 4 and 6 load one
    ''' list for the chosen year. Module 5 loads three lists without a year and then shows the
    ''' not-yet-available notice, and modules 7 and 8 show only that notice. Any other number just
    ''' updates the control mode.
    ''' </summary>
    Public Sub Listen_fuellen(LInt_ModulNummer As Integer, LSQLServer As SQLDatenbank)
        Try
            MInt_ModulNummer = LInt_ModulNummer
            MStr_gewaehltes_Jahr = cboJahr.Text
            ' The document button is hidden for every module. Darstellen_Fuhrpark_Stamm later
            ' passes this button to Dokument_ButtonAnzeige for the shown vehicle.
            BtnDokumentAnsehen.Visible = False

            Select Case MInt_ModulNummer

                Case 0
                    'Modul beendet

                    Modul_beenden()

                Case 1

                    Stammdaten_auflisten()

                Case 2
                    Liste_fuellen_Fuhrpark_Anschaffungen(LSQLServer, True, MStr_gewaehltes_Jahr)

                Case 3
                    Liste_fuellen_Fuhrpark_Einnahmen(LSQLServer, True, MStr_gewaehltes_Jahr)

                Case 4
                    Liste_fuellen_Fuhrpark_Ausgaben(LSQLServer, True, MStr_gewaehltes_Jahr)

                Case 5
                    ' Module 5 passes False and an empty year to all three loaders, unlike the
                    ' single-list modules.
                    Liste_fuellen_Fuhrpark_Anschaffungen(LSQLServer, False, "")
                    Liste_fuellen_Fuhrpark_Ausgaben(LSQLServer, False, "")
                    Liste_fuellen_Fuhrpark_Einnahmen(LSQLServer, False, "")
                    FIBU_Global.Noch_Nicht()

                Case 6
                    Liste_fuellen_Fuhrpark_Zaehler(LSQLServer, True, MStr_gewaehltes_Jahr)

                Case 7
                    FIBU_Global.Noch_Nicht()

                Case 8
                    FIBU_Global.Noch_Nicht()

            End Select

            ' SetMode runs after every case, including case 0 after Modul_beenden.
            Fuhrpark_Verwaltung_SetMode()

        Catch ex As Exception
            Fehler.Anzeige("ERROR", NameOf(Fahrzeug_Verwaltung) & ":" & NameOf(Listen_fuellen), ex, ex.Message, True, True, False)
        End Try
    End Sub


    Private Sub TxtSuchen_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSuchen.KeyPress
        BingBlogger(e)
    End Sub

    Private Sub BtnLink_Click(sender As Object, e As EventArgs) Handles BtnLink.Click

        Dokument_GetFilename(TxtLink, TxtTitel, LblPfad)

    End Sub

    ''' <summary>
    ''' Stores a document for the vehicle selected in LvFahrzeuge under the source eQuelle.Fuhrpark.
    ''' The title, description and link fields are cleared only when Dokumente_speichern reports
    ''' success.
    ''' </summary>
    Private Sub BtnDokumentSave_Click(sender As Object, e As EventArgs) Handles BtnDokumentSave.Click

        Dim LStr_Titel As String
        Dim LStr_Beschreibung As String
        Dim LStr_Link As String
        Dim LLng_Empfänger_Nr As Long

        LStr_Titel = TxtTitel.Text
        LStr_Beschreibung = TxtBeschreibung.Text
        LStr_Link = TxtLink.Text
        ' The receiver number comes from the list selection, not from MInt_Fuhrpark_Nummer. The
        ' two can differ after a failed Read.
        LLng_Empfänger_Nr = Helper.Get_Tag(LvFahrzeuge)

        If Dokumente_speichern(eQuelle.Fuhrpark, LLng_Empfänger_Nr, LStr_Titel, LStr_Beschreibung, LStr_Link) Then
            Call Dokumente_leeren(TxtTitel, TxtBeschreibung, TxtLink)
        End If

    End Sub

    Private Sub BtnDokumentAnsehen_Click(sender As Object, e As EventArgs) Handles BtnDokumentAnsehen.Click

        ' The button's Tag holds the document key and is converted to an integer before the viewer
        ' is opened.
        Dokumentanzeige_Aufrufen(ConvertToInteger(BtnDokumentAnsehen.Tag), 13)

    End Sub

    Private Sub LvAusgaben_Click(sender As Object, e As EventArgs) Handles LvAusgaben.Click

        Darstellen_Fuhrpark_Ausgaben(GSQLServer)

    End Sub

    Private Sub LvEinnahmen_Click(sender As Object, e As EventArgs) Handles LvEinnahmen.Click
        Darstellen_Fuhrpark_Einnahmen()
    End Sub

    Private Sub LvZaehler_Click(sender As Object, e As EventArgs) Handles LvZaehler.Click
        Darstellen_Fuhrpark_Zaehler()

    End Sub

    ''' <summary>
    ''' Reads the meter record whose key is the Tag of the focused LvZaehler row into
    ''' GT_FuhrparkZaehler, then fills the meter fields from it. If no row has focus, FocusedItem is
    ''' Nothing; the resulting exception is caught and shown.
    ''' </summary>
    Public Sub Darstellen_Fuhrpark_Zaehler()

        Try
            Dim ID As Integer = CInt(CStr(LvZaehler.FocusedItem.Tag))

            If GT_FuhrparkZaehler.Read(ID, GSQLServer, FIMANMandant.GMandant) > 0 Then
                TxtZaehlerBeschreibung.Text = GT_FuhrparkZaehler.ZAEHLER_BESCHREIBUNG
                DtpZaehlerDatumAblesung.Value = GT_FuhrparkZaehler.DATUM
                TxtZaehlerEinheit.Text = GT_FuhrparkZaehler.EINHEIT
                TxtZaehlerNummer.Text = GT_FuhrparkZaehler.ZAEHLER_NUMMER
                TxtZaehlerStandAlt.Text = Zahlformat(GT_FuhrparkZaehler.ZAEHLER_STAND_ALT, ZAHLFORMAT_ART.Zahl_mit_Tausenderpunkt, False, False, 2)
                TxtZaehlerStandNeu.Text = Zahlformat(GT_FuhrparkZaehler.ZAEHLER_STAND_NEU, ZAHLFORMAT_ART.Zahl_mit_Tausenderpunkt, False, False, 2)
                TxtZaehlerAnmerkungen.Text = GT_FuhrparkZaehler.ANMERKUNGEN
            End If

            ' Change mode is set even when Read returns 0. In that case the fields keep the values
            ' they showed before.
            MBoo_AenderungsModus = True
            Fuhrpark_Verwaltung_SetMode()

        Catch ex As Exception
            Fehler.Anzeige("ERROR", NameOf(Darstellen_Fuhrpark_Zaehler), ex, ex.Message, True, True, False)
        End Try

    End Sub

    Private Sub LvBerichte_Click(sender As Object, e As EventArgs) Handles LvBerichte.Click

    End Sub

    Private Sub LvAnschaffungen_Click(sender As Object, e As EventArgs) Handles LvAnschaffungen.Click
        Darstellen_Fuhrpark_Anschaffungen()
    End Sub

    ''' <summary>
    ''' Uses the same pattern as Darstellen_Fuhrpark_Zaehler for acquisitions. The focused row's Tag
    ''' is read into GT_FuhrparkAnschaffungen, and only a positive result from read fills the
    ''' fields.
    ''' </summary>
    Public Sub Darstellen_Fuhrpark_Anschaffungen()

        Try

            Dim ID As Integer = CInt(CStr(LvAnschaffungen.FocusedItem.Tag))

            Dim erg As Double = GT_FuhrparkAnschaffungen.read(ID, GSQLServer, FIMANMandant.GMandant)

            If erg > 0 Then
                cboWaehrungAnschaffungen.Text = GT_FuhrparkAnschaffungen.Waehrung
                TxtAnschaffungAdresse.Text = GT_FuhrparkAnschaffungen.Adresse
                DtpAnschaffungDatumZahlungsausgang.Value = GT_FuhrparkAnschaffungen.DATUM_ZAHLUNGSAUSGANG
                DtpAnschaffungDatumForderung.Value = GT_FuhrparkAnschaffungen.DATUM_FORDERUNG
                TxtAnschaffungVerbindlichkeit.Text = Zahlformat(GT_FuhrparkAnschaffungen.VERBINDLICHKEIT, ZAHLFORMAT_ART.Zahl_mit_Tausenderpunkt, False, False, 2)
                TxtAnschaffungGezahlteVerbindlichkeit.Text = Zahlformat(GT_FuhrparkAnschaffungen.GEZAHLTE_VERBINDLICHKEIT, ZAHLFORMAT_ART.Zahl_mit_Tausenderpunkt, False, False, 2)
                TxtAnschaffungRueckstandVerbindlichkeit.Text = Zahlformat(GT_FuhrparkAnschaffungen.RÜCKSTAND_VERBINDLICHKEIT, ZAHLFORMAT_ART.Zahl_mit_Tausenderpunkt, False, False, 2)
                TxtAnschaffungAnmerkungen.Text = GT_FuhrparkAnschaffungen.ANMERKUNGEN
            End If

            MBoo_AenderungsModus = True
            Fuhrpark_Verwaltung_SetMode()

        Catch ex As Exception
            Fehler.Anzeige("ERROR", NameOf(Darstellen_Fuhrpark_Anschaffungen), ex, ex.Message, True, True, False)
        End Try

    End Sub

    ''' <summary>
    ''' Uses the same pattern for income records through GT_FuhrparkEinnahmen. Amounts are shown
    ''' with two decimals, and a missing focused row ends in the error display.
    ''' </summary>
    Public Sub Darstellen_Fuhrpark_Einnahmen()

        Try

            Dim ID As Integer = CInt(CStr(LvEinnahmen.FocusedItem.Tag))

            If GT_FuhrparkEinnahmen.Read(ID, GSQLServer, FIMANMandant.GMandant) > 0 Then

                TxtEinnahmenAdresse.Text = GT_FuhrparkEinnahmen.Adresse
                CboWaehrungEinnahmen.Text = GT_FuhrparkEinnahmen.Waehrung

                DtpEinnahmenForderung.Value = GT_FuhrparkEinnahmen.DATUM_FORDERUNG
                DtpEinnahmenZahlungseingang.Value = GT_FuhrparkEinnahmen.DATUM_ZAHLUNGSEINGANG

                TxtEinnahmenForderung.Text = Zahlformat(GT_FuhrparkEinnahmen.FORDERUNG, ZAHLFORMAT_ART.Zahl_mit_Tausenderpunkt, False, False, 2)
                TxtEinnahmenEingang.Text = Zahlformat(GT_FuhrparkEinnahmen.EINGANG, ZAHLFORMAT_ART.Zahl_mit_Tausenderpunkt, False, False, 2)
                TxtEinnahmenRueckstand.Text = Zahlformat(GT_FuhrparkEinnahmen.RÜCKSTAND, ZAHLFORMAT_ART.Zahl_mit_Tausenderpunkt, False, False, 2)
                TxtEinnahmenAnmerkungen.Text = GT_FuhrparkEinnahmen.ANMERKUNGEN
            End If

            MBoo_AenderungsModus = True
            Fuhrpark_Verwaltung_SetMode()

        Catch ex As Exception
            Fehler.Anzeige("ERROR", NameOf(Darstellen_Fuhrpark_Einnahmen), ex, ex.Message, True, True, False)
        End Try

    End Sub

    ''' <summary>
    ''' Uses the same pattern for expense records through GT_FuhrparkAusgaben, which
    ''' Ausgaben_uebernehmen later overwrites from these same fields when saving. The read uses
    ''' GSQLServer.
    ''' </summary>
    Public Sub Darstellen_Fuhrpark_Ausgaben(LSQLServer As SQLDatenbank)

        Try

            Dim ID As Integer = CInt(CStr(LvAusgaben.FocusedItem.Tag))

            If GT_FuhrparkAusgaben.Read(ID, GSQLServer, FIMANMandant.GMandant) > 0 Then

                TxtAusgabeAdresse.Text = GT_FuhrparkAusgaben.Adresse

                CboWaehrungAusgaben.Text = GT_FuhrparkAusgaben.Waehrung

                DtpAusgabeForderung.Value = GT_FuhrparkAusgaben.DATUM_FORDERUNG
                DtpAusgabeZahlungsausgang.Value = GT_FuhrparkAusgaben.DATUM_ZAHLUNGSAUSGANG

                TxtAusgabeVerbindlichkeit.Text = Zahlformat(GT_FuhrparkAusgaben.VERBINDLICHKEIT, ZAHLFORMAT_ART.Zahl_mit_Tausenderpunkt, False, False, 2)
                TxtAusgabeGezahlteVerbindlichkeit.Text = Zahlformat(GT_FuhrparkAusgaben.GEZAHLTE_VERBINDLICHKEIT, ZAHLFORMAT_ART.Zahl_mit_Tausenderpunkt, False, False, 2)
                TxtAusgabeRueckstandVerbindlichkeiten.Text = Zahlformat(GT_FuhrparkAusgaben.RÜCKSTAND_VERBINDLICHKEIT, ZAHLFORMAT_ART.Zahl_mit_Tausenderpunkt, False, False, 2)

                TxtAusgabeAnmerkungen.Text = GT_FuhrparkAusgaben.ANMERKUNGEN

            End If

            MBoo_AenderungsModus = True
            Fuhrpark_Verwaltung_SetMode()

        Catch ex As Exception
            Fehler.Anzeige("ERROR", NameOf(Darstellen_Fuhrpark_Ausgaben), ex, ex.Message, True, True, False)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the address book as a dialog and returns the key of the address chosen there. The
    ''' key comes back through the INI section "Draveno_Zwischenspeicher", not through the return
    ''' value of the call; a missing key gives "", which empties the field. GSQLServer is restored
    ''' afterwards, since every later Read and edit action on this form uses it.
    ''' </summary>
    Private Function Adressschluessel_auswaehlen() As String
        Dim LSQLServer_Fuhrpark As SQLDatenbank = GSQLServer
        ' The INI value below is read only after this call returns, so it reflects the choice just
        ' made in the address dialog.
        Draveno_Datenbank_oeffnen(True, True)
        GSQLServer = LSQLServer_Fuhrpark
        Return INIFile.Auslesen("Draveno_Zwischenspeicher", "Schluessel", "", INIFile.ENUM_INIPROFIL.INI_ABLAGE_9)
    End Function

    ''' <summary>
    ''' The three address buttons share one helper and differ only in which text field receives the
    ''' key.
    ''' </summary>
    Private Sub BtnAdresseAnschaffung_Click(sender As Object, e As EventArgs) Handles BtnAdresseAnschaffung.Click
        TxtAnschaffungAdresse.Text = Adressschluessel_auswaehlen()
    End Sub

    Private Sub BtnAdresseAusgabe_Click(sender As Object, e As EventArgs) Handles BtnAdresseAusgabe.Click
        TxtAusgabeAdresse.Text = Adressschluessel_auswaehlen()
    End Sub

    Private Sub BtnAdresseEinnahmen_Click(sender As Object, e As EventArgs) Handles BtnAdresseEinnahmen.Click
        TxtEinnahmenAdresse.Text = Adressschluessel_auswaehlen()
    End Sub

End Class
