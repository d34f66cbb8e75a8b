' Event handlers and master-data routines of the price administration form. Changing the filter
' sets a listing mode and runs the security search again, while the service-menu buttons hand over
' to search routines or to menu-item handlers. SetMode sets up the main window's ribbon for this
' module. Master data of a security is added, changed or deleted through FIMANAktienName objects,
' and after a successful save the modified flags are cleared and the list is refreshed through
' auflisten. Change and delete look up the record by the name in TxtAktie, so that text box must
' hold the stored name.
Imports WebBrowser

Partial Public Class Aktien_Kurseverwaltung
    Inherits System.Windows.Forms.Form

    Private Sub RbFavoritenAuflisten_Click(sender As Object, e As EventArgs)
        ' Mode 2 is the same value that cboFilterListe gives for its second entry.
        MInt_Auflisten = 2
        ' Aktie_suchen reads MInt_Auflisten, so the mode has to be assigned before this call, as
        ' both filter handlers do.
        Aktie_suchen()
    End Sub

    Private Sub cboFilterListe_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFilterListe.SelectedIndexChanged
        ' SelectedIndex is zero-based, so the mode is one higher than the list position: the
        ' second entry (index 1) gives mode 2, the same mode the favourites option sets. With no
        ' selection the index is -1 and the mode becomes 0.
        MInt_Auflisten = cboFilterListe.SelectedIndex + 1
        Aktie_suchen()
    End Sub

    Private Sub BtnServiceMenueAlleWerteSuchen_Click(sender As Object, e As EventArgs) Handles BtnServiceMenueAlleWerteSuchen.Click
        ' The search buttons each call their search routine with no arguments, unlike the edit
        ' buttons below, which forward sender and e.
        Suchen_alle_auflisten()
    End Sub

    Private Sub BtnServiceMenueAktienSuchen_Click(sender As Object, e As EventArgs) Handles BtnServiceMenueAktienSuchen.Click
        Suchen_nur_Aktien_auflisten()
    End Sub

    Private Sub BtnServiceMenueFondsSuchen_Click(sender As Object, e As EventArgs) Handles BtnServiceMenueFondsSuchen.Click
        Suchen_nur_Fonds_auflisten()
    End Sub

    Private Sub BtnServiceMenueIndexSuchen_Click(sender As Object, e As EventArgs) Handles BtnServiceMenueIndexSuchen.Click
        Suchen_nur_Statistiken_auflisten()
    End Sub

    Private Sub BtnServiceMenueInfoSuchen_Click(sender As Object, e As EventArgs) Handles BtnServiceMenueInfoSuchen.Click
        Suchen_nur_Infos_auflisten()
    End Sub

    Private Sub BtnServiceMenueWKNSuchen_Click(sender As Object, e As EventArgs) Handles BtnServiceMenueWKNSuchen.Click
        Suchen_nach_WKN()
    End Sub

    Private Sub BtnServiceMenueISINSuchen_Click(sender As Object, e As EventArgs) Handles BtnServiceMenueISINSuchen.Click
        Suchen_nach_ISIN()
    End Sub

    Private Sub BtnServiceMenueSuchnameSuchen_Click(sender As Object, e As EventArgs) Handles BtnServiceMenueSuchnameSuchen.Click
        Suchen_nach_Suchname()
    End Sub

    Private Sub BtnServiceMenueTickerSuchen_Click(sender As Object, e As EventArgs) Handles BtnServiceMenueTickerSuchen.Click
        Suchen_nach_Tickernummer()
    End Sub

    Private Sub BtnServiceMenueTicker2Suchen_Click(sender As Object, e As EventArgs) Handles BtnServiceMenueTicker2Suchen.Click
        Suchen_nach_Ticker2nummer()
    End Sub

    Private Sub BtnServiceMenueMarktSuchen_Click(sender As Object, e As EventArgs) Handles BtnServiceMenueMarktSuchen.Click
        Suchen_nach_Markt()
    End Sub

    Private Sub BtnServiceMenueKategorieSuchen_Click(sender As Object, e As EventArgs) Handles BtnServiceMenueKategorieSuchen.Click
        Suchen_nach_Kategorien()
    End Sub

    ''' <summary>
    ''' Each service menu button passes its own sender and arguments on to the matching menu item
    ''' handler, so both entry points run one shared implementation.
    ''' </summary>
    Private Sub BtnServiceMenueKurszeitraumLoeschen_Click(sender As Object, e As EventArgs) Handles BtnServiceMenueKurszeitraumLoeschen.Click
        KurszeitraumLöschenEinzelwerteToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub BtnServiceMenueKurszeitraumLoeschenAlle_Click(sender As Object, e As EventArgs) Handles BtnServiceMenueKurszeitraumLoeschenAlle.Click
        KurszeitraumLöschenalleWerteToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub BtnServiceMenueMehrereWerteLoeschen_Click(sender As Object, e As EventArgs) Handles BtnServiceMenueMehrereWerteLoeschen.Click
        MehrereWerteKomplettLöschenToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub BtnServiceMenueSplitsAnpassen_Click(sender As Object, e As EventArgs) Handles BtnServiceMenueSplitsAnpassen.Click
        SplitsAnpassenToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub BtnServiceMenueMarktsegmentImportieren_Click(sender As Object, e As EventArgs) Handles BtnServiceMenueMarktsegmentImportieren.Click
        MarktsegmentImportierenToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub BtnServiceMenueMarktsegmentExportieren_Click(sender As Object, e As EventArgs) Handles BtnServiceMenueMarktsegmentExportieren.Click
        MarktsegmentExportierenToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub BtnServiceMenueManuellerImportKurse_Click(sender As Object, e As EventArgs) Handles BtnServiceMenueManuellerImportKurse.Click
        ManuellerImportVonKursenToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub BtnServiceMenueWachstumswerteSuchen_Click(sender As Object, e As EventArgs) Handles BtnServiceMenueWachstumswerteSuchen.Click
        SucheNachWachstumswerten()
    End Sub

    Private Sub BtnServiceMenueExportKurslisteErstellen_Click(sender As Object, e As EventArgs) Handles BtnServiceMenueExportKurslisteErstellen.Click
        KursExport()
    End Sub

    Private Sub BtnSchliessenSubmenue_Click(sender As Object, e As EventArgs) Handles BtnSchliessenSubmenue.Click
        SuchenMenue_ausblenden()
    End Sub

    Private Sub RbAssistent_Click(sender As Object, e As EventArgs) Handles RbAssistent.Click
        Hilfe_Assistent(True)
    End Sub

    Private Sub RbGrafik_Click(sender As Object, e As EventArgs) Handles RbGrafik.Click
        ProfiChart_darstellen()
    End Sub


    ''' <summary>
    ''' Start-Tab buttons of the price administration: New, Add, Change and Delete work on the
    ''' selected tab (Kurse_Ribbon_Auswertung).
    ''' </summary>
    Public Sub SetMode()
        ' A new FIMANAnsicht is built on every call. Properties not set here keep whatever
        ' defaults the class gives them, and the whole object is handed to the main window only at
        ' the end.
        Dim NeueAnsicht As New FIMANAnsicht
        NeueAnsicht.Titel = My.Resources.SpracheRessource.strKursverwaltung
        NeueAnsicht.TabStart = True
        NeueAnsicht.GroupModul = True
        NeueAnsicht.GroupAktualisieren = True
        NeueAnsicht.TextExit = My.Resources.SpracheRessource.strModulBeenden
        NeueAnsicht.GroupEditieren = True
        NeueAnsicht.GroupEditierenNeu = True
        NeueAnsicht.GroupEditierenHinzufuegen = True
        NeueAnsicht.GroupEditierenAendern = True
        NeueAnsicht.GroupEditierenLoeschen = True
        ' The four edit captions are fixed German strings, while the title and exit text come from
        ' the language resources.
        NeueAnsicht.TextNeu = "neuen Wert beginnen"
        NeueAnsicht.TextHinzufuegen = "Wert hinzufügen"
        NeueAnsicht.TextAendern = "Wert ändern"
        NeueAnsicht.TextLoeschen = "Wert löschen"
        NeueAnsicht.GroupAktionen = True
        NeueAnsicht.GroupAnsichtDrucken = True
        NeueAnsicht.GroupHilfe = True
        NeueAnsicht.Hilfe = True
        NeueAnsicht.Assistent = True
        Hauptmenue_MDIForm.SetMode(NeueAnsicht)
    End Sub

    ''' <summary>
    ''' Lists the securities again with the current search term and filter.
    ''' </summary>
    Public Sub auflisten(LSQLServer As SQLDatenbank)
        Aktie_suchen()
    End Sub

    ''' <summary>
    ''' The security shown in the master data; an empty class when none is stored under that name.
    ''' </summary>
    Private Function Aktie_auslesen(LSQLServer As SQLDatenbank) As FIMANAktienName
        ' The lookup goes by the text typed in TxtAktie. A Nothing result is replaced by an empty
        ' object, so callers can read members such as NR without their own null check.
        Dim LAktie As FIMANAktienName = Aktienname_readAktie(TxtAktie.Text, LSQLServer)
        If LAktie Is Nothing Then LAktie = New FIMANAktienName
        Return LAktie
    End Function

    Public Sub Stammdaten_hinzufuegen()
        Try
            ' AktienStamm_uebernehmen starts from a new, empty FIMANAktienName here, and the
            ' object it returns is what gets inserted.
            Dim LAktie As FIMANAktienName = AktienStamm_uebernehmen(New FIMANAktienName)
            If LAktie.Add(GSQLServer, GMandant) Then
                ' Add reports only success or failure here, so the new number is read back by
                ' looking the record up again under its name. Trim turns NR into text and strips
                ' surrounding spaces before it is shown.
                lblAktienNummer.Text = Trim(Aktienname_readAktie(LAktie.AKTIE, GSQLServer).NR)
                ' Both flags are cleared because the record now exists in the database and has no
                ' unsaved edits.
                MBoo_Neusatz_Stamm = False
                MBoo_Änderung_Stamm = False
                ' The list is refreshed so the new security appears with its current filter and
                ' search term.
                auflisten(GSQLServer)
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Aktien_Kursverwaltung:Stammdaten_hinzufuegen", ex, ex.Message, True)
        End Try
    End Sub

    Public Sub Stammdaten_aendern()
        Try
            ' AktienStamm_uebernehmen starts from the stored record rather than an empty one, so
            ' ChangeAktie works on that record's data. If no record matches TxtAktie, the empty
            ' object from Aktie_auslesen is used instead.
            Dim LAktie As FIMANAktienName = AktienStamm_uebernehmen(Aktie_auslesen(GSQLServer))
            If LAktie.ChangeAktie(GSQLServer, GMandant) Then
                ' Only the change flag is reset, and the new-record flag keeps its current value.
                MBoo_Änderung_Stamm = False
                auflisten(GSQLServer)
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Aktien_Kursverwaltung:Stammdaten_aendern", ex, ex.Message, True)
        End Try
    End Sub

    Public Sub Stammdaten_loeschen()
        ' If no record matches the name, LAktie is the empty object from Aktie_auslesen, and its
        ' NR, converted with CStr, is passed on together with the typed name.
        Dim LAktie As FIMANAktienName = Aktie_auslesen(GSQLServer)
        Loeschen_Stammdaten(LAktie, GSQLServer, TxtAktie.Text, CStr(LAktie.NR))
    End Sub
End Class
