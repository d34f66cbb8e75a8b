Partial Public Class Dauer_Buchungen
    Inherits System.Windows.Forms.Form

    '============================================================================================
    '== Adressen Zuordnung  Start
    '============================================================================================
    'Adressen in der Draveno-Datenbank auswählen und dem Dokument zuordnen
    ' Adressen aus der Draveno Datenbank zuordnen
    '=====================================================================================

    Private Sub BtnAdresse_Click(sender As Object, e As EventArgs) Handles btnAdresse.Click
        'Draveno_Datenbank wird geöffnet
        GSQLServer = Adressen_Modul.Draveno_Datenbank_oeffnen(True, True)

        ' The address picker has just been opened, so this reads back whatever selection it left
        ' in the "Draveno_Zwischenspeicher" INI section. If either key is missing, the default is
        ' String.Empty. The call also replaces the global GSQLServer, which BtnNummer later passes
        ' to Get_Beleg_Nummer.
        Dim Draveno_Zwischenspeicher_Key As String = INIFile.Auslesen("Draveno_Zwischenspeicher", "Schluessel", String.Empty, 9)

        ' The Tag holds the "nr" value and the Text holds the "Schluessel" value. Both are taken
        ' from the same INI section, so they must be read after the open call above, not before.
        txtEmpfaengerAdresseSchluessel.Tag = INIFile.Auslesen("Draveno_Zwischenspeicher", "nr", String.Empty, 9)
        txtEmpfaengerAdresseSchluessel.Text = Draveno_Zwischenspeicher_Key

    End Sub
    Private Sub BtnAdresseDauerbuchung_Click(sender As Object, e As EventArgs) Handles btnAdresseDauerbuchung.Click
        'Draveno_Datenbank wird geöffnet
        GSQLServer = Adressen_Modul.Draveno_Datenbank_oeffnen(True, True)

        ' This is the same sequence as BtnAdresse, but the result goes into the standing-booking
        ' address field. Here too the global GSQLServer is reassigned.
        Dim Draveno_Zwischenspeicher_Key As String = INIFile.Auslesen("Draveno_Zwischenspeicher", "Schluessel", String.Empty, 9)

        txtDauerbuchungAdressenSchluessel.Tag = INIFile.Auslesen("Draveno_Zwischenspeicher", "nr", String.Empty, 9)
        txtDauerbuchungAdressenSchluessel.Text = Draveno_Zwischenspeicher_Key

    End Sub
    '========================================================================================================

    'Belegnummer aktualisieren
    '=========================
    Private Sub BtnNummer_Click(sender As Object, e As EventArgs) Handles btnNummer.Click
        ' The number depends on the globals GStr_BuchungsJahr, GSQLServer and Gmandant at click
        ' time. Changing the booking year or mandant beforehand changes the result.
        Dim IntBelegNummer As Integer = Get_Beleg_Nummer(GStr_BuchungsJahr, True, GSQLServer, Gmandant)
        TxtBeleg.Text = IntBelegNummer.ToString

    End Sub
    'Fällige Dauerbuchungen anzeigen
    '------------------------------------------------------------------------
    Private Sub LvDauerbuchungen_Click(sender As Object, e As EventArgs) Handles LvDauerbuchungen.Click
        ' This runs on every click in the list, even when the selection does not change.
        Call Dauerbuchung_faellig()

    End Sub
    '------------------------------------------------------------------------

#Region "Dokumentenzuordnung"
    '============================================================================================
    '== Link-Zuordnung für Dokument zu Überweisung
    '============================================================================================
    Private Sub BtnLink_Click(sender As Object, e As EventArgs) Handles BtnLinkUeberweisung.Click

        Call Dokument_GetFilename(TxtLinkUeberweisung, TxtTitelUeberweisung, LblPfadUeberweisung)

    End Sub
    Private Sub BtnDokumentSave_Click(sender As Object, e As EventArgs) Handles BtnDokumentSaveUeberweisung.Click
        Dim StrTitel As String = TxtTitelUeberweisung.Text
        Dim StrBeschreibung As String = TxtBeschreibungUeberweisung.Text
        Dim StrLink As String = TxtLinkUeberweisung.Text

        ' The cross reference comes from the selected transfer in LbUeberweisungen. The document
        ' is stored against that entry, so a transfer has to be selected before saving.
        Dim LngQuerverweis As Long = Get_Tag(LbUeberweisungen)


        ' The title, description and link fields are cleared only once the document is stored. A
        ' second click would save whatever is then in the fields.
        If Dokumente_speichern(eQuelle.DauerUeberweisung, LngQuerverweis, StrTitel, StrBeschreibung, StrLink) Then
            Call Dokumente_leeren(TxtTitelUeberweisung, TxtBeschreibungUeberweisung, TxtLinkUeberweisung)
        End If

    End Sub
    '============================================================================================
    Private Sub BtnDokumentAnsehen_Click(sender As Object, e As EventArgs) Handles BtnDokumentAnsehenUeberweisung.Click

        ' The document id comes from the button's Tag, which is assigned outside this handler.
        ' ConvertToInteger turns the Object Tag into the id that is passed on.
        Call Dokumentanzeige_Aufrufen(ConvertToInteger(BtnDokumentAnsehenUeberweisung.Tag), eQuelle.DauerUeberweisung)

    End Sub
    '============================================================================================
    '== Link-Zuordnung für Dokument zu Dauerbuchung
    '============================================================================================
    Private Sub BtnLinkDauerbuchung_Click(sender As Object, e As EventArgs) Handles BtnLinkDauerbuchung.Click

        Call Dokument_GetFilename(TxtLinkDauerbuchung, TxtTitelDauerbuchung, LblPfadDauerbuchung)

    End Sub

    Private Sub BtnDokumentSpeichernDauerbuchung_Click(sender As Object, e As EventArgs) Handles BtnDokumentSpeichernDauerbuchung.Click
        Dim StrTitel As String = TxtTitelDauerbuchung.Text
        Dim StrBeschreibung As String = TxtBeschreibungDauerbuchung.Text
        Dim StrLink As String = TxtLinkDauerbuchung.Text

        ' The document is tied to the selected standing booking through the Tag of
        ' LbDauerbuchungen.
        Dim LngQuerverweis As Long = Get_Tag(LbDauerbuchungen)

        If Dokumente_speichern(eQuelle.Dauerbuchung, LngQuerverweis, StrTitel, StrBeschreibung, StrLink) Then
            Call Dokumente_leeren(TxtTitelDauerbuchung, TxtBeschreibungDauerbuchung, TxtLinkDauerbuchung)
        End If

    End Sub
    '============================================================================================
    Private Sub BtnDokumentAnsehenDauerbuchung_Click(sender As Object, e As EventArgs) Handles BtnDokumentAnsehenDauerbuchung.Click

        ' Same as for transfers, but the Tag of the standing-booking button is read and the source
        ' is eQuelle.Dauerbuchung.
        Call Dokumentanzeige_Aufrufen(ConvertToInteger(BtnDokumentAnsehenDauerbuchung.Tag), eQuelle.Dauerbuchung)

    End Sub
#End Region
    '==============================================================================================
    'Beenden
    '==============================================================================================
    Private Sub BtnBeenden_Click(sender As Object, e As EventArgs) Handles BtnBeenden.Click
        Call Modul_beenden()

    End Sub
    '==============================================================================================
    'Neu
    '==============================================================================================
    Private Sub BtnNeu_Click(sender As Object, e As EventArgs) Handles BtnNeu.Click


        ' These are two independent If statements, not ElseIf. Whichever maintenance panel is
        ' visible decides which record type the shared button acts on. If both panels were visible
        ' at once, both routines would run.
        If Modul_UeberweisungPflegen.Visible = True Then Call UWDauerbuchungen_Neu()

        If Modul_DauerbuchungPflegen.Visible = True Then Call Dauerbuchung_Felder_Neu()


    End Sub
    '==============================================================================================
    'Hinzufügen
    '==============================================================================================
    Private Sub BtnHinzufuegen_Click(sender As Object, e As EventArgs) Handles BtnHinzufuegen.Click
        ' Panel visibility selects the target here as it does for "Neu". Because the checks are
        ' separate, nothing stops both calls from running.
        If Modul_UeberweisungPflegen.Visible = True Then Call DauerUeberweisungen_hinzufuegen()
        If Modul_DauerbuchungPflegen.Visible = True Then Call Dauerbuchungen_hinzufuegen_Click()
    End Sub
    '==============================================================================================
    'Ändern
    '==============================================================================================
    Private Sub BtnAendern_Click(sender As Object, e As EventArgs) Handles BtnAendern.Click
        ' The change goes to whichever panel is visible. Both run if both panels are shown.
        If Modul_UeberweisungPflegen.Visible = True Then Call DauerUeberweisungen_aendern()
        If Modul_DauerbuchungPflegen.Visible = True Then Call Dauerbuchung_aendern()
    End Sub
    '==============================================================================================
    'Löschen
    '==============================================================================================
    Private Sub BtnLoeschen_Click(sender As Object, e As EventArgs) Handles BtnLoeschen.Click
        ' The delete goes to whichever panel is visible. Both run if both panels are shown.
        If Modul_UeberweisungPflegen.Visible = True Then Call DauerUeberweisungen_loeschen()
        If Modul_DauerbuchungPflegen.Visible = True Then Call Dauerbuchung_loeschen()
    End Sub
    '==============================================================================================
    'Dauerbuchungen anzeigen
    '==============================================================================================
    Private Sub BtnDauerbuchungen_Click(sender As Object, e As EventArgs) Handles BtnDauerbuchungen.Click
        Call Dauerbuchungen_pflegen()
    End Sub
    '==============================================================================================
    'Dauerüberweisungen anzeigen
    '==============================================================================================
    Private Sub BtnDauerUeberweisungen_Click(sender As Object, e As EventArgs)
        Call DauerUeberweisungen_pflegen()
    End Sub

    '==============================================================================================
    'Fällige Dauerbuchungen des Monats
    '==============================================================================================
    Private Sub BtnFaelligkeitenMonat_Click(sender As Object, e As EventArgs) Handles BtnFaelligkeitenMonat.Click
        Call Faelligkeiten_Monat_anzeigen()

    End Sub
    '==============================================================================================
    'Fällige Dauerbuchungen des Jahres
    '==============================================================================================
    Private Sub BtnFaelligkeitenJahr_Click(sender As Object, e As EventArgs) Handles BtnFaelligkeitenJahr.Click
        Call Faelligkeiten_Jahr_anzeigen()

    End Sub
    '==============================================================================================
    'Offene Buchen
    '==============================================================================================
    Private Sub BtnOffeneBuchen_Click(sender As Object, e As EventArgs) Handles BtnOffeneBuchen.Click

        Call Offene_buchen()

    End Sub
    '==============================================================================================
    'Hilfe

    Private Sub BtnHilfe_Click(sender As Object, e As EventArgs) Handles BtnHilfe.Click

        Call Hilfe_anzeigen()

    End Sub

    Private Sub BtnHilfeAssistent_Click(sender As Object, e As EventArgs) Handles BtnHilfeAssistent.Click

        Call Hilfe_Assistent()

    End Sub

    Private Sub Dauer_Buchungen_DpiChangedAfterParent(sender As Object, e As EventArgs)

    End Sub

    Private Sub Dauer_Buchungen_DpiChangedBeforeParent(sender As Object, e As EventArgs)

    End Sub

    Private Sub Dauer_Buchungen_DpiChanged(sender As Object, e As DpiChangedEventArgs)

    End Sub

    Private Sub RbBuchenFaelligkeiten_Click(sender As Object, e As EventArgs) Handles RbBuchenFaelligkeiten.Click
        ' Booking the due entries starts directly from the radio button's Click event.
        FaelligkeitBuchen()

    End Sub

    Private Sub BtnDauerUeberweisungen_Click_1(sender As Object, e As EventArgs) Handles BtnDauerUeberweisungen.Click
        Call DauerUeberweisungen_pflegen()

    End Sub

    Private Sub BtnDauerBuchungenPflegen_Click(sender As Object, e As EventArgs) Handles BtnDauerBuchungenPflegen.Click
        Call Dauerbuchungen_pflegen()

    End Sub

    'Kostentext vervollständigen
    Private Sub CbKostenartDB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbKostenartDB.SelectedIndexChanged
        ' SelectedIndexChanged also fires when the index is set in code, such as when a record is
        ' loaded. The dependent Ausgabeart and Objekt lists are then rebuilt as well.
        Call FIBU_Modul.Kostenarten_Objekt_auflisten(CbKostenartDB, CbAusgabeArtDB, CbObjektDB)

    End Sub

    Private Sub CbKostenartUeberweisung_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbKostenartUeberweisung.SelectedIndexChanged
        ' This is the transfer counterpart, working on the three transfer combo boxes.
        Call FIBU_Modul.Kostenarten_Objekt_auflisten(CbKostenartUeberweisung, CbAusgabeArtUeberweisung, CbObjektUeberweisung)

    End Sub

    'Dauerbuchungen
    Private Sub ChkSteuerrelevanzDU_Click(sender As Object, e As EventArgs) Handles ChkSteuerrelevanzDU.Click
        ' Click fires only on user interaction, not when Checked is set in code. A record loaded
        ' into the form does not pass through this call.
        Call HelperModul.SteuerrelevanzAktivieren(ChkSteuerrelevanzDU, CboSteuerrelevanzKategorieDU)

    End Sub

    Private Sub ChkSteuerrelevanz_Click(sender As Object, e As EventArgs) Handles ChkSteuerrelevanz.Click
        ' This pairs ChkSteuerrelevanz with CboSteuerrelevanzKategorie. Click fires only on user
        ' input, as for the DU pair.
        Call HelperModul.SteuerrelevanzAktivieren(ChkSteuerrelevanz, CboSteuerrelevanzKategorie)

    End Sub

End Class
