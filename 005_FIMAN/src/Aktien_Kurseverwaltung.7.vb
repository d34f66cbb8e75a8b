' Form logic for price administration: list searches, deleting whole securities or price ranges,
' exporting market segments, and switching the quote views. Every search builds a SELECT over
' AKTIEN with a LIKE on @Suchbegriff, wraps the term in % signs, and inserts the favourites filter
' from Favoriten_auflisten(MInt_Auflisten). It then passes the SQL, the term and MInt_Auflisten to
' CreateDataTable_AKTIEN and reports errors through Fehler.Anzeige. Most menu handlers call
' Fenster_ausschalten before acting. Displaying a record sets MBoo_AenderungsModus and calls
' SetMode, while a tab click clears that flag, resets MBoo_Aktie_suchen and relists through
' auflisten.
Imports System.Math
Imports System.String
Imports FIBUKERN
Imports FIBU_Global
Imports System.Globalization.CultureInfo
Imports FIMAN.Aktien_Modul
Imports ObteNix
Imports Microsoft.Web.WebView2
Imports FIMANFassade


Partial Public Class Aktien_Kurseverwaltung
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tab page created together with the form, captioned with the localized resource text
    ''' strKursverwaltung.
    ''' </summary>
    Public tp As New System.Windows.Forms.TabPage(My.Resources.SpracheRessource.strKursverwaltung)
    ''' <summary>
    ''' Flag for whether a calculation is in progress.
    ''' </summary>
    Private MBoo_Berechnung_laeuft As Boolean = False
    ''' <summary>
    ''' Set True when a single price or a note is displayed and False when the tab control is
    ''' clicked, each time followed by SetMode so the controls match the mode.
    ''' </summary>
    Private MBoo_AenderungsModus As Boolean = False
    ''' <summary>
    ''' Security instance handed to the today, yesterday and the-day-before buttons.
    ''' </summary>
    Private MAktienName As New FIMANAktienName()
    Private MBoo_WaehrungWirdAufgelistet As Boolean = False
    Private MBoo_Stop As Boolean = False
    Private MKursHeute_Liste As New List(Of FIMANAktienKurs)
    ''' <summary>
    ''' Listing mode used by every search in this file, both to build the favourites fragment and as
    ''' the last argument of CreateDataTable_AKTIEN.
    ''' </summary>
    Private MInt_Auflisten As Integer = 1


    ''' <summary>
    ''' Writes one fixed-width line per security from FIMANAktienName.ReadListe into the segment
    ''' file under the client's data path, after the user confirms.
    ''' </summary>
    Private Sub Marktsegment_exportieren(ByVal LSQLServer As SQLDatenbank) 'Kursverwaltung
        'WKN - Segment - Splittingfaktor 
        Dim Lstr_WKN As String
        Dim Lstr_Segment As String
        Dim Lbln_Splittingfaktor As Double
        Dim Lint_Datei As Integer
        Dim Lstr_Datei As String
        Dim Lstr_Zeile As String
        Dim Lint_Zaehler As Double
        Dim Lint_Antwort As Integer
        Dim Lclas_Aktien As FIMANAktienName
        Dim Llst_Aktien As List(Of FIMANAktienName)
        Dim Litem_Aktien As FIMANAktienName
        Fenster_ausschalten()
        BitteWarten_Anzeigen(True)
        ' FreeFile supplies an unused VB file number, which identifies the file in FileOpen,
        ' PrintLine and FileClose below.
        Lint_Datei = FreeFile()
        Lstr_Datei = FIMANMandant.GMandant.Datenpfad & FIMANMandant.GHomepage.MarktSegmentDatei
        ' The wait indicator is already on when this question appears; answering No goes straight
        ' to hiding it again.
        Lint_Antwort = MsgBox("Sollen die Marktsegmente und Splittingfaktoren in die Datei " & Lstr_Datei & " exportiert werden ? Der Vorgang kann einige Minuten dauern.", vbYesNo, "Marktsegment/Splittingfaktor-Import")
        If Lint_Antwort = vbYes Then
            Lclas_Aktien = New FIMANAktienName
            FileClose(Lint_Datei)
            ' Output mode creates the file or truncates an existing one, so every export replaces
            ' the previous contents.
            FileOpen(Lint_Datei, Lstr_Datei, OpenMode.Output, OpenAccess.Write)
            Try
                Llst_Aktien = FIMANAktienName.ReadListe("", LSQLServer, FIMANMandant.GMandant)
                If Llst_Aktien.Count > 0 Then
                    For Each Litem_Aktien In Llst_Aktien

                        Lstr_WKN = Litem_Aktien.WKN
                        Lstr_Segment = Litem_Aktien.SEGMENT
                        Lbln_Splittingfaktor = Litem_Aktien.SPLITTINGFAKTOR
                        ' Each column is padded with 40 spaces and cut to 40 characters, so a line
                        ' is always 120 characters. For example, WKN 840400, segment DAX and
                        ' factor 2 give "840400" plus 34 spaces, "DAX" plus 37 spaces, and Str(2)
                        ' = " 2" plus 38 spaces. Longer values are truncated.
                        Lstr_Zeile = LeftS(Lstr_WKN & Space(40), 40) &
                        LeftS(Lstr_Segment & Space(40), 40) &
                        LeftS(Str(Lbln_Splittingfaktor) & Space(40), 40)
                        Lint_Zaehler = Lint_Zaehler + 1
                        PrintLine(Lint_Datei, Lstr_Zeile)
                    Next
                End If
            Catch ex As Exception
                Lclas_Aktien = AktienNamen_leer(Lclas_Aktien)
                Fehler.Anzeige("ERROR", "Marktsegment_exportieren", ex, ex.Message, True, True)
            End Try
            ' Closed on both the normal and the error path, so the file number is released before
            ' the result is announced.
            FileClose(Lint_Datei)
            Agenten_Speak("Export der Marktdaten", "Es wurde eine Datei in der Datei " + Lstr_Datei + " erstellt.", True, True)

        End If
        BitteWarten_Anzeigen(False)
    End Sub
    ''' <summary>
    ''' Refills the deletion list with securities whose name contains the search-box text. An empty
    ''' box becomes "%%" and matches every name. Unlike the other searches, it passes 1 as the
    ''' second argument of CreateDataTable_AKTIEN.
    ''' </summary>
    Private Sub Liste_löschen_aktualisieren()
        Dim Lint_Anzahl As Double
        Dim Lstr_Where As String
        Dim Lstr_Sql As String
        Lstr_Where = "%" & TxtSuchen.Text & "%"
        Lstr_Sql = "Select * from AKTIEN where AKTIE like @Suchbegriff " & Favoriten_auflisten(MInt_Auflisten) & " order by AKTIE"
        LbListeZumLoeschen.Items.Clear()
        Try


            CreateDataTable_AKTIEN(Lstr_Sql, 1, FIMANDatenbank.GSQLServer, Lstr_Where, MInt_Auflisten)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "KURSVERWALTUNG_SUCHEN", ex, ex.Message, True, True)
        End Try
        Label13.Text = Str(Lint_Anzahl)

    End Sub

    ''' <summary>
    ''' Deletes every selected entry of the deletion list completely after one confirmation,
    ''' skipping any security that cannot be found or has its delete protection set.
    ''' </summary>
    Private Sub Liste_Löschen_ausgewählte_Werte_löschen(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Lstr_Aktie As String
        Dim Lint_Zaehler As Integer
        Dim Lint_Antwort As Integer
        Lint_Antwort = MsgBox("Sollen diese Werte wirklich komplett (Stammdaten, Kurse, Informationen, etc.).", vbYesNo, "Werte löschen")
        If Lint_Antwort = vbYes Then
            Dim Lboo_Loeschen As Boolean
            ' Walks all items by index and acts only on the selected ones. Entries are identified
            ' by their display text, which is used as the security name for the lookup.
            For Lint_Zaehler = 0 To LbListeZumLoeschen.Items.Count - 1
                If LbListeZumLoeschen.GetSelected(Lint_Zaehler) Then
                    Lstr_Aktie = LbListeZumLoeschen.Items.Item(Lint_Zaehler).ToString
                    Wait(1)

                    Dim Habe_Daten As New FIMANAktienName()

                    ' Reads the master record by name. A Nothing result means no match, and the
                    ' entry is skipped silently.
                    Habe_Daten = Aktienname_readAktie(Lstr_Aktie, FIMANDatenbank.GSQLServer)

                    If Not Habe_Daten Is Nothing Then
                        ' LOESCHSCHUTZ on the master record blocks deletion. The user is told to
                        ' clear it in the master data instead.
                        Lboo_Loeschen = Habe_Daten.LOESCHSCHUTZ
                        If Not Lboo_Loeschen Then
                            ' The record is shown on the form first, then removed by
                            ' Loeschen_Stammdaten using the record, the name and its number as
                            ' text.
                            Darstellen_AKTIEN(Habe_Daten, FIMANDatenbank.GSQLServer)
                            Loeschen_Stammdaten(Habe_Daten, FIMANDatenbank.GSQLServer, Lstr_Aktie, CStr(Habe_Daten.NR))
                        Else
                            Agenten_Speak("Löschschutz", "Für " + Lstr_Aktie + " ist ein Löschschutz aktiviert und daher kann dieser Wert nicht gelöscht werden. Bitte bei den Stammdaten entfernen.", True, True)
                        End If
                    End If


                End If
            Next
        End If
        ' Runs whether or not the user confirmed, so the status line always reports the end of the
        ' operation.
        Info_Zeile("INFO", "Löschvorgang ist beendet ...", "", False)
        Fenster_ausschalten()
    End Sub
    ''' <summary>
    ''' Asks for a from/to date range and deletes all AKTIENKURSE rows of one security inside that
    ''' range, both ends included, then relists.
    ''' </summary>
    Private Sub KurszeitRaum_loeschen(ByVal LAktie As FIMANAktienKurs, ByVal LSQLServer As SQLDatenbank)
        Dim Lstr_Beschreibung As String
        Dim Lbln_DatumVon As Double
        Dim Lbln_DatumBis As Double
        Dim Lstr_Sql As String
        Dim Lint_Antwort As Integer
        Lstr_Beschreibung = "Bitte geben Sie das Start- und Enddatum ein:"
        DatumsAbfrageVonBis.Beschreibung = Lstr_Beschreibung
        ' Both dates default to the current moment, so accepting without changes targets only the
        ' current day.
        DatumsAbfrageVonBis.DatumVon = Now
        DatumsAbfrageVonBis.DatumBis = Now
        DatumsAbfrageVonBis.TextAnzeige()
        DatumsAbfrageVonBis.ShowDialog()
        If DatumsAbfrageVonBis.AbfrageOk Then
            ' DATUM is compared as an OLE Automation day number: the whole part counts days and
            ' the fraction is the time of day. A bound of 45000.5 (noon) therefore includes only
            ' rows stored at 45000.5 or later on that day.
            Lbln_DatumVon = DatumsAbfrageVonBis.DatumVon.ToOADate
            Lbln_DatumBis = DatumsAbfrageVonBis.DatumBis.ToOADate
            Lint_Antwort = MsgBox("Wollen Sie die Kurse vom " & Format(Date.FromOADate(Lbln_DatumVon), "dd.MM.yyyy") & " bis " & Format(Date.FromOADate(Lbln_DatumBis), "dd.MM.yyyy") & " löschen ?", vbYesNo, "Aktienkurse löschen")
            If Lint_Antwort = vbYes Then
                BitteWarten_Anzeigen(True)
                ' A row matches if any of five identifiers equals the security's value: name, its
                ' number as text (both in AKTIENFIRMA), ISIN, WKN, or the ticker in KUERZEL. Each
                ' value is trimmed and single quotes are doubled, so a name such as O'Neil stays
                ' inside its SQL literal.
                Lstr_Sql = "Delete from AKTIENKURSE where (AKTIENFIRMA='" & Strings.Replace(Helper.Trim(LAktie.AKTIENFIRMA), "'", "''") & "' OR AKTIENFIRMA='" & Strings.Replace(Helper.Trim(LAktie.NR.ToString), "'", "''") & "' OR ISIN='" & Strings.Replace(Helper.Trim(LAktie.ISIN), "'", "''") & "' OR WKN='" & Strings.Replace(Helper.Trim(LAktie.WKN), "'", "''") & "' OR KUERZEL='" & Strings.Replace(Helper.Trim(LAktie.TICKER), "'", "''") & "' )" & "AND DATUM >=" & Lbln_DatumVon.ToString & " AND DATUM <=" & Lbln_DatumBis.ToString
                FIMANDatenbank.Datenbank_Befehl(Lstr_Sql, LSQLServer, FIMANMandant.GMandant)
                ' Clearing the search flag before auflisten makes the refresh list normally
                ' instead of repeating a single-security search.
                MBoo_Aktie_suchen = False
                auflisten(LSQLServer)
                BitteWarten_Anzeigen(False)
                Info_Zeile("INFO", "Löschvorgang ist beendet ...", "", False)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The menu handlers from here on only forward to the matching search routine, so search
    ''' behaviour is changed in the Suchen_ methods, not here.
    ''' </summary>
    Private Sub NachWKNSuchenToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Suchen_nach_WKN()
    End Sub

    Private Sub NachISINSuchenToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Suchen_nach_ISIN()
    End Sub

    Private Sub AlleWerteAuflistenToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Suchen_alle_auflisten()
    End Sub

    Private Sub NurAktienAuflistenToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Suchen_nur_Aktien_auflisten()
    End Sub

    Private Sub NurFondsAuflistenToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Suchen_nur_Fonds_auflisten()
    End Sub

    Private Sub NurStatistikenIndexeAuflistenToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Suchen_nur_Statistiken_auflisten()
    End Sub

    Private Sub InInfoSuchenToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Suchen_nur_Infos_auflisten()
    End Sub

    Private Sub NachSuchnameSuchenToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Suchen_nach_Suchname()
    End Sub

    Private Sub NachTickernrSuchenToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Suchen_nach_Tickernummer()
    End Sub

    Private Sub NachTicker2SuchenToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Suchen_nach_Ticker2nummer()
    End Sub
    Private Sub NachMarktSuchenToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Suchen_nach_Markt()
    End Sub
    ''' <summary>
    ''' Searches the SEGMENT column with a term typed into the Suche dialog rather than the search
    ''' box. Cancelling does nothing, not even Fenster_ausschalten.
    ''' </summary>
    Private Sub Suchen_nach_Markt()
        'Suche nach einem Market 
        Dim LStr_SQL As String
        Dim llit_WhereText As String
        Suche.ShowDialog()
        If Suche.Cancel = False Then
            LStr_SQL = ""

            llit_WhereText = "%" & Suche.Suchbegriff & "%"
            ' The favourites fragment sits between the WHERE condition and ORDER BY, so it must
            ' either continue the condition or be empty.
            LStr_SQL = "Select * from AKTIEN where SEGMENT like @Suchbegriff " & Favoriten_auflisten(MInt_Auflisten) & " order by AKTIE"
            Try

                CreateDataTable_AKTIEN(LStr_SQL, 0, FIMANDatenbank.GSQLServer, llit_WhereText, MInt_Auflisten)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "KURSVERWALTUNG_SUCHEN", ex, ex.Message, True, True)
            End Try
            Fenster_ausschalten()
        Else


        End If
    End Sub
    ''' <summary>
    ''' Lists only rows with AKTIENART 0 whose name contains the search-box text. The fund and
    ''' statistics lists below differ only in the AKTIENART value, 1 and 8.
    ''' </summary>
    Private Sub Suchen_nur_Aktien_auflisten()
        Dim LStr_SQL As String
        Dim llit_WhereText As String
        llit_WhereText = "%" & TxtSuchen.Text & "%"
        LStr_SQL = "Select * from AKTIEN where AKTIE like @Suchbegriff and AKTIENART=0 " & Favoriten_auflisten(MInt_Auflisten) & " order by AKTIE"
        Try


            CreateDataTable_AKTIEN(LStr_SQL, 0, FIMANDatenbank.GSQLServer, llit_WhereText, MInt_Auflisten)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "KURSVERWALTUNG_SUCHEN", ex, ex.Message, True, True)
        End Try
        Fenster_ausschalten()
    End Sub
    ''' <summary>
    ''' As in the other searches, the text is wrapped in %, so an empty search box lists every value.
    ''' The UNION merges securities with category names under the column name AKTIE and drops
    ''' duplicate AKTIE/NR pairs. The final ORDER BY sorts the combined result. The favourites
    ''' fragment applies only to the first SELECT.
    ''' </summary>
    Private Sub Suchen_alle_auflisten()
        Dim LStr_SQL As String
        Dim llit_WhereText As String
        llit_WhereText = "%" & TxtSuchen.Text & "%"
        LStr_SQL = "Select AKTIE,NR from AKTIEN where AKTIE like @Suchbegriff" & Favoriten_auflisten(MInt_Auflisten)
        LStr_SQL = LStr_SQL & " UNION"
        LStr_SQL = LStr_SQL & " Select NAME AKTIE,NR from AKTIEN_KATEGORIEN where NAME like @Suchbegriff order by AKTIE"
        Try

            CreateDataTable_AKTIEN(LStr_SQL, 0, FIMANDatenbank.GSQLServer, llit_WhereText, MInt_Auflisten)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "KURSVERWALTUNG_SUCHEN", ex, ex.Message, True, True)
        End Try
        Fenster_ausschalten()
    End Sub
    ''' <summary>
    ''' Matches the term from the Suche dialog anywhere in SUCHNAME, so a partial name finds every
    ''' security containing it.
    ''' </summary>
    Private Sub Suchen_nach_Suchname()
        Dim LStr_SQL As String
        Dim llit_WhereText As String

        Suche.ShowDialog()
        If Suche.Cancel = False Then
            LStr_SQL = ""
            llit_WhereText = "%" & Suche.Suchbegriff & "%"
            LStr_SQL = "Select * from AKTIEN where SUCHNAME like @Suchbegriff " & Favoriten_auflisten(MInt_Auflisten) & " order by AKTIE"
            Try

                CreateDataTable_AKTIEN(LStr_SQL, 0, FIMANDatenbank.GSQLServer, llit_WhereText, MInt_Auflisten)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "KURSVERWALTUNG_SUCHEN", ex, ex.Message, True, True)
            End Try
            Fenster_ausschalten()
        Else


        End If
    End Sub
    ''' <summary>
    ''' Matches the dialog term anywhere in the INFO text of the security, not in its name.
    ''' </summary>
    Private Sub Suchen_nur_Infos_auflisten()
        Dim LStr_SQL As String
        Dim llit_WhereText As String

        Suche.ShowDialog()
        If Suche.Cancel = False Then
            LStr_SQL = ""
            llit_WhereText = "%" & Suche.Suchbegriff & "%"
            LStr_SQL = "Select * from AKTIEN where INFO like @Suchbegriff " & Favoriten_auflisten(MInt_Auflisten) & " order by AKTIE"
            Try

                CreateDataTable_AKTIEN(LStr_SQL, 0, FIMANDatenbank.GSQLServer, llit_WhereText, MInt_Auflisten)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "KURSVERWALTUNG_SUCHEN", ex, ex.Message, True, True)
            End Try
            Fenster_ausschalten()
        Else


        End If
    End Sub
    ''' <summary>
    ''' Same search as the stock list, restricted to AKTIENART 8.
    ''' </summary>
    Private Sub Suchen_nur_Statistiken_auflisten()
        Dim LStr_SQL As String
        Dim llit_WhereText As String
        llit_WhereText = "%" & TxtSuchen.Text & "%"
        LStr_SQL = "Select * from AKTIEN where AKTIE like @Suchbegriff and AKTIENART=8 " & Favoriten_auflisten(MInt_Auflisten) & " order by AKTIE"
        Try


            CreateDataTable_AKTIEN(LStr_SQL, 0, FIMANDatenbank.GSQLServer, llit_WhereText, MInt_Auflisten)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "KURSVERWALTUNG_SUCHEN", ex, ex.Message, True, True)
        End Try
        Fenster_ausschalten()
    End Sub
    ''' <summary>
    ''' Same search as the stock list, restricted to AKTIENART 1.
    ''' </summary>
    Private Sub Suchen_nur_Fonds_auflisten()
        Dim LStr_SQL As String
        Dim llit_WhereText As String
        llit_WhereText = "%" & TxtSuchen.Text & "%"
        LStr_SQL = "Select * from AKTIEN where AKTIE like @Suchbegriff and AKTIENART=1 " & Favoriten_auflisten(MInt_Auflisten) & " order by AKTIE"
        Try

            CreateDataTable_AKTIEN(LStr_SQL, 0, FIMANDatenbank.GSQLServer, llit_WhereText, MInt_Auflisten)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "KURSVERWALTUNG_SUCHEN", ex, ex.Message, True, True)
        End Try
        Fenster_ausschalten()
    End Sub
    ''' <summary>
    ''' Matches the dialog term against TICKER2. Cancelling leaves the current list untouched.
    ''' </summary>
    Private Sub Suchen_nach_Ticker2nummer()
        Dim LStr_SQL As String
        Dim llit_WhereText As String

        Suche.ShowDialog()
        If Suche.Cancel = False Then
            LStr_SQL = ""
            llit_WhereText = "%" & Suche.Suchbegriff & "%"
            LStr_SQL = "Select * from AKTIEN where TICKER2 like @Suchbegriff " & Favoriten_auflisten(MInt_Auflisten) & " order by AKTIE"
            Try

                CreateDataTable_AKTIEN(LStr_SQL, 0, FIMANDatenbank.GSQLServer, llit_WhereText, MInt_Auflisten)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "KURSVERWALTUNG_SUCHEN", ex, ex.Message, True, True)
            End Try
            Fenster_ausschalten()
        Else


        End If
    End Sub
    ''' <summary>
    ''' Matches the dialog term against TICKER. Cancelling leaves the current list untouched.
    ''' </summary>
    Private Sub Suchen_nach_Tickernummer()
        Dim LStr_SQL As String
        Dim llit_WhereText As String
        Suche.ShowDialog()
        If Suche.Cancel = False Then 'nicht abgebrochen
            LStr_SQL = ""
            llit_WhereText = "%" & Suche.Suchbegriff & "%"
            LStr_SQL = "Select * from AKTIEN where TICKER like @Suchbegriff " & Favoriten_auflisten(MInt_Auflisten) & " order by AKTIE"
            Try

                CreateDataTable_AKTIEN(LStr_SQL, 0, FIMANDatenbank.GSQLServer, llit_WhereText, MInt_Auflisten)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "KURSVERWALTUNG_SUCHEN", ex, ex.Message, True, True)
            End Try
            Fenster_ausschalten()
        Else


        End If
    End Sub

    ''' <summary>
    ''' Opens the deletion panel and fills it immediately from the current search-box text.
    ''' </summary>
    Private Sub ToolStripMenuItem12_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem12.Click
        Fenster_ausschalten()
        PanListeZumLoeschen.Visible = True
        Liste_löschen_aktualisieren()
    End Sub

    ''' <summary>
    ''' Shows the panel and deletes whatever is selected in the deletion list at this moment, after
    ''' the confirmation in Liste_Löschen_ausgewählte_Werte_löschen.
    ''' </summary>
    Private Sub ToolStripMenuItem13_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem13.Click
        Fenster_ausschalten()
        PanListeZumLoeschen.Visible = True
        Liste_Löschen_ausgewählte_Werte_löschen(sender, e)
    End Sub

    ''' <summary>
    ''' Deletes a price range for the security shown in the form, unless the protection checkbox for
    ''' prices and news is ticked.
    ''' </summary>
    Private Sub KurszeitraumLöschenEinzelwerteToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Dim LAktie As FIMANAktienKurs

        Fenster_ausschalten()
        If ChkLoeschschutzKurseNachrichten.Checked = False Then
            'von und bis anzeigen
            LAktie = New FIMANAktienKurs
            ' The key fields come from the form: the number is parsed from the number label, and
            ' the name is trimmed here. KurszeitRaum_loeschen trims all five values again before
            ' building its SQL.
            LAktie.NR = ConvertToInteger(lblAktienNummer.Text)
            LAktie.AKTIENFIRMA = TxtAktie.Text.Trim
            LAktie.ISIN = txtISIN.Text
            LAktie.WKN = txtWKN.Text
            LAktie.TICKER = txtTicker.Text
            KurszeitRaum_loeschen(LAktie, FIMANDatenbank.GSQLServer)
        Else
            Agenten_Speak("Löschschutz", "Hier ist ein Löschschutz aktiviert und daher kann hier kein Wert gelöscht werden.", True, True)
        End If
    End Sub

    Private Sub KurszeitraumLöschenalleWerteToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Fenster_ausschalten()
        KurszeitRaum_für_alle_loeschen(FIMANDatenbank.GSQLServer)
    End Sub

    Private Sub SplitsAnpassenToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Fenster_ausschalten()
        Split_anpassen(FIMANDatenbank.GSQLServer)
    End Sub

    ''' <summary>
    ''' Only shows the deletion panel and brings it to the front. Its contents stay as they are
    ''' until Liste_löschen_aktualisieren refills them.
    ''' </summary>
    Private Sub MehrereWerteKomplettLöschenToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Fenster_ausschalten()
        PanListeZumLoeschen.Visible = True
        PanListeZumLoeschen.BringToFront()
    End Sub

    Private Sub MarktsegmentImportierenToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Fenster_ausschalten()
        Marktsegment_importieren(FIMANDatenbank.GSQLServer)
    End Sub

    Private Sub MarktsegmentExportierenToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Fenster_ausschalten()
        Marktsegment_exportieren(FIMANDatenbank.GSQLServer)
    End Sub

    Private Sub ManuellerImportVonKursenToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Fenster_ausschalten()
        manueller_Import_von_Kursen()
    End Sub

    Private Sub SucheNachWachstumswertenToolStripMenuItem_Click(sender As Object, e As EventArgs)
        SucheNachWachstumswerten()
    End Sub

    ''' <summary>
    ''' Closes the current panels before the growth-stock search in Aktien_Modul opens.
    ''' </summary>
    Private Sub SucheNachWachstumswerten()
        Fenster_ausschalten()
        Aktien_Modul.Wachstumswerte_aufrufen()
    End Sub

    ''' <summary>
    ''' Shows the help page registered under the key ONLINE_HILFE_Kursverwaltung.
    ''' </summary>
    Public Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_Kursverwaltung")
    End Sub


    'Notizen

    Private Sub List3_Click(sender As Object, e As EventArgs) Handles LbNotizen.Click
        ' Clicking a note loads the info record whose ID is stored in the selected ListBoxItem. A
        ' click with no selection (index -1) does nothing.
        Dim Litem As ListBoxItem
        Try
            If LbNotizen.SelectedIndex < 0 Then
            Else
                Litem = CType(LbNotizen.Items(LbNotizen.SelectedIndex), ListBoxItem)
                Dim erg As Boolean
                BitteWarten_Anzeigen(True)
                ' The search-term change flag is cleared before the selection, and the news change
                ' flag only after a successful display, so freshly loaded data does not count as
                ' an edit.
                MBoo_Suchbegriff_aendern = False
                erg = AktienInfo_Auswahl(FIMANDatenbank.GSQLServer, CInt(Litem.ItemID))
                If erg Then
                    Darstellen_AKTIENINFO(0)
                    MBoo_Änderung_Nachrichten = False
                End If
                BitteWarten_Anzeigen(False)

                ' Edit mode is switched on even when AktienInfo_Auswahl found nothing.
                MBoo_AenderungsModus = True
                SetMode()
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AktienKurse_verwalten4_List3_Click", ex, ex.Message, True, True)
        End Try
    End Sub

    Private Sub FunktionBeendenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FunktionBeendenToolStripMenuItem.Click
        PanListeZumLoeschen.Visible = False
    End Sub


    Private Sub SuchenButton_Click(sender As System.Object, e As System.EventArgs)
        Aktie_suchen()
    End Sub
    Public Sub CreateSuchenTextBox()


        Dim coloffset As Integer
        coloffset = 5376  'Spaltenabstand
        Dim NewX As Integer 'Position links
        NewX = coloffset + 1

    End Sub
    ''' <summary>
    ''' Shows the price export form, brings it to the front and refreshes the MDI main window.
    ''' </summary>
    Private Shared Sub KursExport()
        AktienKurse_Export.Show()
        Vordergrund(AktienKurse_Export)
        Hauptmenue_MDIForm_Refresh()
    End Sub
    Private Sub ListView1_Click(sender As System.Object, e As System.EventArgs)
        Noch_Nicht("Diese Auswahl ist noch nicht möglich")

    End Sub


    Private Sub Text7_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtSuchen.KeyDown
        Dim Lint_Asc As Integer
        MBoo_Aktie_suchen = False
        Lint_Asc = Asc(CStr(e.KeyCode))
        If Lint_Asc = 13 Then
            auflisten(FIMANDatenbank.GSQLServer)

        End If
    End Sub
    ''' <summary>
    ''' Pressing Enter in the search box relists through auflisten and then passes the key event to
    ''' BingBlogger. Every key press clears MBoo_Aktie_suchen first.
    ''' </summary>
    Private Sub Text7_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtSuchen.KeyPress
        Dim Lint_Asc As Integer
        MBoo_Aktie_suchen = False
        Lint_Asc = Asc(e.KeyChar)
        If Lint_Asc = 13 Then
            auflisten(FIMANDatenbank.GSQLServer)
            BingBlogger(e)
        End If
    End Sub
    Private Sub btnHeute_Click(sender As System.Object, e As System.EventArgs) Handles btnHeute.Click
        ' Passes the form's MAktienName instance to BoerseHeute_heute. The yesterday and
        ' the-day-before buttons below do the same with their own routines.
        BoerseHeute_heute(MAktienName, FIMANDatenbank.GSQLServer)
    End Sub

    Private Sub btnGestern_Click(sender As System.Object, e As System.EventArgs) Handles btnGestern.Click
        BoerseHeute_gestern(MAktienName, FIMANDatenbank.GSQLServer)
    End Sub
    Private Sub btnVorgestern_Click(sender As System.Object, e As System.EventArgs) Handles btnVorgestern.Click
        BoerseHeute_vorgestern(MAktienName, FIMANDatenbank.GSQLServer)
    End Sub
    ''' <summary>
    ''' Clears the search box first, so Aktie_suchen runs with an empty term.
    ''' </summary>
    Private Sub btnSuchenLoeschen_Click(sender As System.Object, e As System.EventArgs) Handles BtnSuchenLoeschen.Click
        TxtSuchen.Text = ""
        Aktie_suchen()
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles BtnInternet.Click
        Internet_aufrufen(TxtHomepage.Text)
    End Sub

    ''' <summary>
    ''' Single-quote layout: the quote label is visible and the price list is 165 pixels high.
    ''' </summary>
    Public Sub EinzelkursAnzeige()
        lbKurs.Visible = True
        LvKursliste.Visible = True
        LvKursliste.Height = 165
    End Sub

    ''' <summary>
    ''' Table layout: the quote label is hidden and the price list grows to 274 pixels to fill the
    ''' space.
    ''' </summary>
    Public Sub TabellenAnzeigeKursliste()
        lbKurs.Visible = False
        LvKursliste.Height = 274
        LvKursliste.Visible = True
    End Sub

    Public Sub TabellenAnzeigeDividende()
        LvDividende.Visible = True
    End Sub

    Public Sub TabellenAnzeigeVerknuepfungen()
        LvVerknuepfungenZu.Visible = True
        LvVerknuepfungenIn.Visible = True
    End Sub

    ''' <summary>
    ''' Loads one price row by number and security type and shows it in the single-quote layout. A
    ''' number of zero or less only shows a message and loads nothing.
    ''' </summary>
    Public Sub EinzelKursDarstellen(Llon_Nr As Long, LInt_Aktienart As Integer)
        Dim Lstr_SQL As String
        Dim Lstr_Nr As String
        EinzelkursAnzeige()
        If Llon_Nr > 0 Then
            Lstr_Nr = Strings.Trim(Str(Llon_Nr))
            Lstr_SQL = "Select * from AKTIENKURSE where nr=" + Lstr_Nr
            Dim Habe_Daten As New FIMANAktienKurs
            Dim Lbln_Datum As Double = 0
            Dim LInt_mode = LInt_Aktienart
            ' ReadNr is called with a date of 0 and the security type as its mode, and returns
            ' whether a row was found.
            Dim Lboo_Da As Boolean = Habe_Daten.ReadNr(Llon_Nr, FIMANDatenbank.GSQLServer, Lbln_Datum, LInt_mode, FIMANMandant.GMandant)
            If Lboo_Da Then
                Info_Zeile("", "", "", False)
                Darstellen_AKTIENKURSE(Habe_Daten)
                MBoo_Änderung_Kurse = False
            Else
                ' When nothing was found, the object is emptied instead of displayed, but edit
                ' mode, SetMode and hiding the wait indicator still follow.
                Habe_Daten.Leer()

            End If
            MBoo_AenderungsModus = True
            SetMode()
            KursInChartAnzeigen()
            BitteWarten_Anzeigen(False)
        Else
            Meldung_KeinLoeschenMoeglich("EinzelkursDarstellen")
        End If

    End Sub

    Private Sub KursInChartAnzeigen()


    End Sub

    ''' <summary>
    ''' Opens the intraday chart for the current security. It needs both a master record for
    ''' MStr_Aktiename_Kurse and a non-empty chart name, otherwise it asks the user to pick a value.
    ''' </summary>
    Private Sub btnTagesEntwicklung_Click(sender As Object, e As EventArgs) Handles btnTagesEntwicklung.Click
        Try
            Dim Lclas_Aktien_Name As FIMANAktienName

            Lclas_Aktien_Name = New FIMANAktienName()
            Lclas_Aktien_Name = Aktienname_readAktie(MStr_Aktiename_Kurse, FIMANDatenbank.GSQLServer)

            If Not Lclas_Aktien_Name Is Nothing Then
                If GStr_Aktien_Chart_Name <> "" Then
                    'Chart aufrufen

                    Aktien_TagesEntwicklung.Aktienname = GStr_Aktien_Chart_Name
                    Aktien_TagesEntwicklung.HOMEPAGE = TxtHomepage.Text
                    Aktien_TagesEntwicklung.INFO = txtInfo.Text
                    ' CLng throws if the chart number is not numeric; the Catch below then reports
                    ' it.
                    Aktien_TagesEntwicklung.NrAktie = CLng(GStr_Aktien_Chart_Nummer)
                    Aktien_TagesEntwicklung.ISIN = txtISIN.Text
                    Aktien_TagesEntwicklung.WKN = txtWKN.Text
                    Aktien_TagesEntwicklung.KUERZEL = txtTicker.Text
                    Aktien_TagesEntwicklung.AktienArt = MInt_Aktien_Art
                    ' The form is shown before Berechnen runs, so the calculation works on an
                    ' already displayed window.
                    Aktien_TagesEntwicklung.Show()
                    Aktien_TagesEntwicklung.Berechnen()
                    Vordergrund(Aktien_TagesEntwicklung)
                    Hauptmenue_MDIForm_Refresh()
                Else
                    Agenten_Speak("Auswahl", "Bitte eine Aktie/Fonds auswählen.", True, True)
                End If
            Else
                Agenten_Speak("Auswahl", "Bitte eine Aktie/Fonds auswählen.", True, True)
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Aktien_Kurseverwaltung:SSCommand11_Click", ex.Message & "/" & If(ex.InnerException Is Nothing, "", ex.InnerException.ToString), True, True)
        End Try

    End Sub

    ''' <summary>
    ''' Any click on the tab control leaves edit mode and rebuilds the list, with the
    ''' single-security search flag cleared.
    ''' </summary>
    Private Sub QTabControl1_Click(sender As Object, e As EventArgs) Handles TcKursverwaltung.Click

        MBoo_AenderungsModus = False
        MBoo_Aktie_suchen = False
        auflisten(FIMANDatenbank.GSQLServer)
    End Sub

    Public Sub New()
        Try
            InitializeComponent()
            ' Colours are applied after InitializeComponent has created the controls. Any error is
            ' reported instead of thrown, so the form is still constructed.
            FarbenFestlegen()
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Aktien_Kurseverwaltung:New", ex, ex.Message, True, True)
        End Try
    End Sub


    'Nachrichten:

    Private Sub btnAktualisierenNews_Click(sender As Object, e As EventArgs) Handles btnAktualisierenNews.Click
        ' Refills the news list view LvNews.
        Liste_füllen_Nachrichten(LvNews)
    End Sub
End Class
