Imports FIMANFassade

Partial Module FIBU_Modul

    ' Funktion      : Ermittelt ob eine Jahr auf der oberften
    '                 Datenstruktur der Festplatte anzulegen
    '                 ist. Im Erfolgsfall wird die Variable
    '                 FIMANParameter.GStr_Datenpfad_Buchungsjahr
    '                 auf das neue Jahr umgestellt und die
    '                 Jahr dazu angelegt.
    '
    ' Parameterïbergabe : LStr_Laufwerk - auf welchem Laufwerk soll das BuJa gesucht werden
    '                   : LStr_Pfad - gibt den Pfad auf dem das Jahr angelegt werden soll
    '                   : LStr_Jahr - das Jahr welches angelegt werden soll
    ' Variablen     : LStr_Jahr - anzulegendes Buchungsjahr
    '                 LStr_Laufwerk - anzulegendes Laufwerk
    '                 Link_Pfad - anzulegender Pfad
    '
    ' Rückgabewert    : Boolean - Lage des neuen Buchungsjahres
    ' <---Parameter---> Funktion Jahr_Anlegen(LStr_Laufwerk, LStr_Pfad, LStr_Jahr)
    ' <---Aufgerufen--> ### Gui_MsgBox
    ' <---Aufgerufen--> fehler_anzeige
    ' <---Aufruf------- Buchungsjahre --> Jahr_öffnen_anlegen
    Public Function Jahr_Anlegen(
        ByVal LStr_Laufwerk As String,
        ByVal LStr_Pfad As String,
        ByVal LStr_Jahr As String) As Boolean

        Jahr_Anlegen = False
        ' LStr_Pfad becomes the full year folder path, base path plus year. The check below uses
        ' Dir with vbDirectory, which returns the name of a matching folder or file. The year
        ' counts as existing when that name equals LStr_Jahr in any letter case, so a file of that
        ' name also blocks creation.
        LStr_Pfad = Helper.QualifyPath(LStr_Pfad) & LStr_Jahr
        ' Prüfen ob Jahr nicht schon existiert
        If UCase(Dir(LStr_Pfad, vbDirectory)) <> UCase(LStr_Jahr) Then
            Try
                If IO.Path.VolumeSeparatorChar = ":"c Then ChDrive(Helper.QualifyPath(LStr_Laufwerk))
                MkDir(LStr_Pfad)
                ' The global year and data path change only after MkDir succeeded. On failure they
                ' keep the previous year.
                FIMANParameter.GStr_BuchungsJahr = LStr_Jahr
                FIMANParameter.GStr_Datenpfad_Buchungsjahr = LStr_Pfad
                ' The stored path is qualified again so later code can append file names such as
                ' KONTEN.ART to it directly.
                FIMANParameter.GStr_Datenpfad_Buchungsjahr = Helper.QualifyPath(FIMANParameter.GStr_Datenpfad_Buchungsjahr)
                Jahr_Anlegen = True
            Catch Except As Exception
                Jahr_Anlegen = False
                Fehler.Anzeige("ERROR", "Jahr_Anlegen", Except, Except.Message, True, True, False)
            End Try
        Else
            MsgBox("Dieses Jahr gibt es auf diesem Laufwerk schon !", vbCritical, "Fehler !")
            Jahr_Anlegen = False
        End If

    End Function


    ' Funktion      : Wird geprüft, ob am aktuellen Tage noch
    '                 Dauerbuchungen ausstehend sind. 
    '                 Wenn welche vorhanden sind wird das
    '                 Formular fuer die Dauerbuchungen geoeffnet.
    ' Variablen     : i - Schleifenindex
    '                 Buchen_Vor_Offen - Dauerbuchung schon behandelt
    '                 Ist beim Jahreswechsel wichtig, weil damit
    '                 eine Dauerbuchung mehrfach gebacht werden kann
    '                 Liste - Liste aller Dauerbuchungen
    '                 Anzahl - anzahl der Datensaetze
    ' <---Parameter---> Funktion Dauerbuchungen_pruefen()
    ' <---Aufgerufen--> ### Form Dauer_buchungen
    ' <---Aufgerufen--> Modul_ausblenden()
    ' <---Aufruf------- fibu_start_kal_aufruf_programm
    Public Sub Dauerbuchungen_pruefen()

        Dim i As Integer
        Dim Buchen_Vor_Offen As Boolean
        HelperModul.Info_Zeile("INFO", "Dauerbuchungen prüfen", "", False)


        ' Erstmal den Status auf normal setzen:
        Buchen_Vor_Offen = False

        ' wenn wir uns gerade im Monatsabschluss befinden geht das nicht
        If FIBU_Global.GInt_AbSchluss = 1 Then
        Else
            ' Reached only outside month-end closing (GInt_AbSchluss not 1). During closing no
            ' standing order is checked and no form opens.
            Dim Liste As New List(Of FIMANDauerbuchung)
            Dim Anzahl As Integer

            Liste = FIMANDauerbuchung.Liste(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
            Anzahl = Liste.Count

            If Anzahl > 0 Then
                ' A standing order counts as open when its date is now or earlier, overdue ones
                ' included. One such entry is enough to show the form.
                For i = 0 To (Anzahl - 1)
                    ' Einesteils muessen sie bis einschließlich heute aktualisiert werden ..
                    If Liste.Item(i).TERMIN <= Now Then
                        Buchen_Vor_Offen = True
                    End If
                Next i

                ' Wenn eine offene Buchung am aktuellen Tage ausstehend war, die 
                ' Dauerbuchungen erst mal anzeigen.
                If Buchen_Vor_Offen = True Then
                    Dauer_Buchungen.Show()
                    ' Module_ausblenden runs before the open-bookings panel is made visible and
                    ' raised, so it cannot hide that panel again.
                    Dauer_Buchungen.Module_ausblenden()

                    ' die offenen Buchen anzeigen
                    Dauer_Buchungen.Modul_offeneBuchen.Visible = True
                    Dauer_Buchungen.Modul_offeneBuchen.BringToFront()
                End If
            End If

        End If

    End Sub

    ' Funktion      : Datenbank schließen.
    '
    ' Variablen     : Nix
    ' <---Parameter---> Funktion DatenBanken_schließen()
    ' <---Aufruf------- Datei_Menü_Click
    ' <---Aufruf------- fibu_start
    ' <---Aufruf------- fibu_start_kal_aufruf_programm
    ' <---Aufruf------- ProgrammEnde
    Public Sub DatenBanken_schließen()

        ' die Datenbanken braucht man hier nicht mehr zu schließen
        ' das erledigt der DraveNoManager 
        DravenoMANager_Form.Close()

    End Sub


    ' Funktion      : Abspeichern des Kontenplanes in der Datei
    '                 KONTEN.ART, worin der Aufbau der Kontogruppen
    '                 enthalten ist.
    '
    ' Kontenpläne ------------------------------------
    ' Variablen     : i - Schleifenindex
    '                 ii - Schleifenindex
    '                 LStr_Buchungsjahr - Buchungsjahr, Parameter
    '                 DateiNr - Datei-Handle
    ' <---Parameter---> Funktion Kontenarten_speichern(LStr_Buchungsjahr)
    ' <---Aufruf------- arten
    ' <---Aufruf------- arten_save
    Public Sub Kontenarten_speichern(
        ByVal LStr_Buchungsjahr As String)

        HelperModul.OKON()

        Dim i As Integer
        Dim ii As Integer

        Dim DateiNr As Integer ' neuer Dateihandler
        DateiNr = FreeFile()

        ' Datei zuvor schließen
        FileClose(DateiNr)
        ' OpenMode.Output replaces any existing KONTEN.ART. The name is appended straight to
        ' GStr_Datenpfad_Buchungsjahr, so that path must end with a separator.
        FileOpen(DateiNr,
                 FIMANParameter.GStr_Datenpfad_Buchungsjahr &
                 "KONTEN.ART",
                 OpenMode.Output)      ' es soll sequentiell nach CSV geschrieben werden
        ' Lock without record numbers locks the whole file for other processes until Unlock.
        Lock(DateiNr)

        ' The layout is fixed: version tag, two class counts, two non-account values, the group
        ' count, then the records. A reader must follow the same order.
        PrintLine(DateiNr, "KONTENARTEN5") ' einen Text mit Merkmal der Version drucken
        PrintLine(DateiNr, FIMANKontenplan.GInt_T_KoAnz(0)) ' Anzahl der Konten Klasse 0
        PrintLine(DateiNr, FIMANKontenplan.GInt_T_KoAnz(1)) ' Anzahl der Konten Klasse 1
        PrintLine(DateiNr, FIMANKontenplan.T_Nichtkonten_Arten(0)) ' Summen- und Unterkonten
        PrintLine(DateiNr, FIMANKontenplan.T_Nichtkonten_Arten(1)) ' Summen- und Unterkonten
        PrintLine(DateiNr, FIMANKontenplan.GInt_Konten_Arten_Gruppe) ' aktuell vorhandenen Kontengruppen 

        For ii = 0 To 1
            ' The bound is inclusive. A count of 3 writes entries 0 to 3, i.e. 4 records of ten
            ' lines each, 40 lines for that class.
            For i = 0 To FIMANKontenplan.GInt_T_KoAnz(ii)

                ' Each record is ten lines in this field order, and all of class 0 comes before
                ' class 1.
                PrintLine(DateiNr, FIMANKontenplan.T_BilanzGliederung_Art(i, ii).TEXT)
                PrintLine(DateiNr, FIMANKontenplan.T_BilanzGliederung_Art(i, ii).ABSCHLUSS_AUF.ToString)
                PrintLine(DateiNr, FIMANKontenplan.T_BilanzGliederung_Art(i, ii).ART2)
                PrintLine(DateiNr, FIMANKontenplan.T_BilanzGliederung_Art(i, ii).ART3)
                PrintLine(DateiNr, FIMANKontenplan.T_BilanzGliederung_Art(i, ii).INFO)
                PrintLine(DateiNr, FIMANKontenplan.T_BilanzGliederung_Art(i, ii).KOMMENTAR)
                PrintLine(DateiNr, FIMANKontenplan.T_BilanzGliederung_Art(i, ii).BERECHNUNG)
                PrintLine(DateiNr, FIMANKontenplan.T_BilanzGliederung_Art(i, ii).INDEX1)
                PrintLine(DateiNr, FIMANKontenplan.T_BilanzGliederung_Art(i, ii).POS_KONTENPLAN)
                PrintLine(DateiNr, FIMANKontenplan.T_BilanzGliederung_Art(i, ii).BERECH1)
            Next i
        Next ii

        Unlock(DateiNr)
        FileClose(DateiNr)

        HelperModul.OKOFF()

    End Sub

    ' Funktion      : Abspeichern des Kontenplanes in der Datei
    '                 <Name>.ART, worin der Aufbau der Kontogruppen
    '                 enthalten ist.
    ' Sonderfunktion: Der Kontenplan wird bei alter Funktionalität
    '                 als solcher gesichert
    '
    ' Kontenpläne ------------------------------------
    ' Variablen     : DateiNr - Dateihandle des neuen Filehandlers
    ' <---Parameter---> Funktion Kontenarten_save2(LStr_Datei_Name)
    ' <---Aufgerufen--> fehler_anzeige
    ' <---Aufruf------- aufruf_funktionstasten_editor
    Public Sub Kontenarten_save2(
        ByVal LStr_Datei_Name As String)

        HelperModul.OKON()

        Try
            Dim i As Integer
            Dim ii As Integer

            Dim DateiNr As Integer ' neuer Dateihandler
            DateiNr = FreeFile()

            ' Datei zuvor schließen
            FileClose(DateiNr)
            FileOpen(DateiNr,
                     LStr_Datei_Name & ".ART",
                     OpenMode.Output)      ' es soll sequentiell nach CSV geschrieben werden
            Lock(DateiNr)

            PrintLine(DateiNr, "KONTENARTEN5") ' einen Text mit Merkmal der Version drucken
            ' Same layout as KONTEN.ART, but the counts come from GInt_T_KoAnz_list and the
            ' records from T_BilanzGliederung_Art_Export. The given name gets ".ART" appended.
            PrintLine(DateiNr, FIMANKontenplan.GInt_T_KoAnz_list(0)) ' Anzahl der Konten Klasse 0
            PrintLine(DateiNr, FIMANKontenplan.GInt_T_KoAnz_list(1)) ' Anzahl der Konten Klasse 1
            PrintLine(DateiNr, FIMANKontenplan.T_Nichtkonten_Arten(0)) ' Summen- und Unterkonten
            PrintLine(DateiNr, FIMANKontenplan.T_Nichtkonten_Arten(1)) ' Summen- und Unterkonten
            PrintLine(DateiNr, FIMANKontenplan.GInt_Konten_Arten_Gruppe) ' aktuell vorhandenen Kontengruppen 

            For ii = 0 To 1
                For i = 0 To FIMANKontenplan.GInt_T_KoAnz_list(ii)

                    PrintLine(DateiNr, FIMANKontenplan.T_BilanzGliederung_Art_Export(i, ii).TEXT)
                    PrintLine(DateiNr, FIMANKontenplan.T_BilanzGliederung_Art_Export(i, ii).ABSCHLUSS_AUF.ToString)
                    PrintLine(DateiNr, FIMANKontenplan.T_BilanzGliederung_Art_Export(i, ii).ART2)
                    PrintLine(DateiNr, FIMANKontenplan.T_BilanzGliederung_Art_Export(i, ii).ART3)
                    PrintLine(DateiNr, FIMANKontenplan.T_BilanzGliederung_Art_Export(i, ii).INFO)
                    PrintLine(DateiNr, FIMANKontenplan.T_BilanzGliederung_Art_Export(i, ii).KOMMENTAR)
                    PrintLine(DateiNr, FIMANKontenplan.T_BilanzGliederung_Art_Export(i, ii).BERECHNUNG)
                    PrintLine(DateiNr, FIMANKontenplan.T_BilanzGliederung_Art_Export(i, ii).INDEX1)
                    PrintLine(DateiNr, FIMANKontenplan.T_BilanzGliederung_Art_Export(i, ii).POS_KONTENPLAN)
                    PrintLine(DateiNr, FIMANKontenplan.T_BilanzGliederung_Art_Export(i, ii).BERECH1)
                Next i
            Next ii

            Unlock(DateiNr)
            FileClose(DateiNr)
        Catch ex As Exception
            ' The error is reported here, and OKOFF below still runs.
            Fehler.Anzeige("ERROR", "ko_arten_save2", ex, ex.Message, True, True, False)
        End Try

        HelperModul.OKOFF()

    End Sub


    ' Funktion      : Abspeichern des Kontenplanes in der Datei
    '                 <Name>.ART
    ' Sonderfunktion: Der Kontenplan wird bei alter Funktionalität als solcher gesichert
    '
    ' Kontenpläne ------------------------------------
    ' Variablen     : DateiNr - Dateihandle des neuen Filehandlers
    ' <---Parameter---> Funktion Kontenarten_save3(LStr_Datei_Name)
    ' <---Aufgerufen--> fehler_anzeige
    ' <---Aufruf------- aufruf_funktionstasten_editor
    Public Sub Kontenarten_save3(
        ByVal LStr_Datei_Name As String)

        HelperModul.OKON()

        Dim DateiNr As Integer ' neuer Dateihandler
        DateiNr = FreeFile()

        Try
            Dim i As Integer
            Dim ii As Integer

            ' Datei zuvor schließen
            FileClose(DateiNr)
            FileOpen(DateiNr,
                     LStr_Datei_Name & ".ART",
                     OpenMode.Output)      ' es soll sequentiell nach CSV geschrieben werden
            Lock(DateiNr)

            ' No header or counts are written. Every line is a key=value assignment naming index i
            ' and class ii.
            For ii = 0 To 1
                For i = 0 To FIMANKontenplan.GInt_T_KoAnz_list(ii)

                    ' TEXT, ART2 and INFO are written in double quotes, the other fields bare.
                    PrintLine(DateiNr, "T_BilanzGliederung_Art(" & i.ToString & "," & ii.ToString & ").TEXT=""" & FIMANKontenplan.T_BilanzGliederung_Art_Export(i, ii).TEXT & """")
                    ' ABSCHLUSS_AUF is labelled ART, and BERECH1 further down is labelled INDEX3.
                    ' A reader must use these labels, not the member names.
                    PrintLine(DateiNr, "T_BilanzGliederung_Art(" & i.ToString & "," & ii.ToString & ").ART=" & FIMANKontenplan.T_BilanzGliederung_Art_Export(i, ii).ABSCHLUSS_AUF.ToString)
                    PrintLine(DateiNr, "T_BilanzGliederung_Art(" & i.ToString & "," & ii.ToString & ").ART2=""" & FIMANKontenplan.T_BilanzGliederung_Art_Export(i, ii).ART2 & """")
                    PrintLine(DateiNr, "T_BilanzGliederung_Art(" & i.ToString & "," & ii.ToString & ").ART3=" & FIMANKontenplan.T_BilanzGliederung_Art_Export(i, ii).ART3.ToString)
                    PrintLine(DateiNr, "T_BilanzGliederung_Art(" & i.ToString & "," & ii.ToString & ").INFO=""" & FIMANKontenplan.T_BilanzGliederung_Art_Export(i, ii).INFO & """")
                    PrintLine(DateiNr, "T_BilanzGliederung_Art(" & i.ToString & "," & ii.ToString & ").KOMMENTAR=" & FIMANKontenplan.T_BilanzGliederung_Art_Export(i, ii).KOMMENTAR.ToString)
                    PrintLine(DateiNr, "T_BilanzGliederung_Art(" & i.ToString & "," & ii.ToString & ").BERECHNUNG=" & FIMANKontenplan.T_BilanzGliederung_Art_Export(i, ii).BERECHNUNG.ToString)
                    PrintLine(DateiNr, "T_BilanzGliederung_Art(" & i.ToString & "," & ii.ToString & ").INDEX1=" & FIMANKontenplan.T_BilanzGliederung_Art_Export(i, ii).INDEX1.ToString)
                    PrintLine(DateiNr, "T_BilanzGliederung_Art(" & i.ToString & "," & ii.ToString & ").pos_kontenplan=" & FIMANKontenplan.T_BilanzGliederung_Art_Export(i, ii).POS_KONTENPLAN.ToString)
                    PrintLine(DateiNr, "T_BilanzGliederung_Art(" & i.ToString & "," & ii.ToString & ").INDEX3=" & FIMANKontenplan.T_BilanzGliederung_Art_Export(i, ii).BERECH1.ToString)
                Next i
            Next ii

            Unlock(DateiNr)
            FileClose(DateiNr)
        Catch ex As Exception
            FileClose(DateiNr)
            Fehler.Anzeige("ERROR", "ko_arten_save3", ex, ex.Message, True, True, False)
        End Try

        HelperModul.OKOFF()

    End Sub

    ' Funktion      : Suchen eines Kontos im Kontenplan der
    '                 Datenbank des Buchungsjahres. Bei Erfolg
    '                 wird eine True gesetzt und LStr_Konto
    '                 als Kontonummer zurückgegeben, wenn es
    '                 sich um eine Kontonummer oder Konto-Name
    '                 handeln sollte. Wird eine anderer Suchbegriff
    '                 gesetzt, wird dieser nur als Wert übergeben
    '                 und nicht überschrieben.
    '
    ' Sonderfunktion: FIMANParameter.GInt_Konto_Suche_Klasse, Zeile und Grund NEU

    ' Variablen     : LStr_Buchungsjahr - Buchungsjahr
    '                 LStr_Konto - wird als String übergeben mit Suchparametern
    ' <---Parameter---> Funktion Kontopruefen(LStr_Buchungsjahr, LStr_Konto)
    ' <---Aufgerufen--> FIBU_Modul::KontenplanDatenbank_suchen
    ' <---Aufruf------- aufruf_suche_konto_nach_link
    ' <---Aufruf------- Planung_Menu_Click
    ' <---Aufruf------- BuchungJournal_Menu_Click
    ' <---Aufruf------- aufruf_suche_konto_editor_neu
    ' <---Aufruf------- Buchung_erfassen
    ' <---Aufruf------- Umbuchung_erfassen
    ' <---Aufruf------- Vortrag_Erfassen
    Public Function Kontopruefen(
        ByVal LStr_Buchungsjahr As String,
        ByVal LStr_Konto As String) As Boolean

        Kontopruefen = False

        ' True needs both a hit in the account-plan database and a non-blank search text.
        If KontenplanDatenbank_suchen(LStr_Buchungsjahr, LStr_Konto, FIMANDatenbank.GSQLServer) Then
            If Trim(LStr_Konto) <> "" Then
                ' The number is read from KontoDB at the search row and class globals, so they
                ' must describe the account just found.
                LStr_Konto = FIMANKontenplan.KontoDB(
                         FIMANParameter.GInt_Konto_Suche_Zeile,
                         FIMANParameter.GInt_Konto_Suche_Klasse).Nummer
                Kontopruefen = True
            Else
                Kontopruefen = False
            End If

        Else
            Kontopruefen = False
        End If

    End Function


    ' Funktion      : Prüfen des Kontostatuses KONTOSPERRE,
    '                 und Rückgabe. Wenn der Status der Sperre 
    '                 false ist, wird auch ein False zurückgegeben,
    '                 und der Konto-Zugriff ist wieder freigegeben.
    ' Variablen     : LStr_Buchungsjahr - Buchungsjahr
    '               : LStr_Konto - Kontonummer
    ' <---Parameter---> Funktion KontoSperre(LStr_Buchungsjahr, LStr_Konto)
    ' <---Aufgerufen--> FIBU_REL::Read
    ' <---Aufgerufen--> fehler_anzeige
    ' <---Aufruf------- mnZeigeKontoEigenschaften
    ' <---Aufruf------- mnErfassungMenueVorCheck
    ' <---Aufruf------- ERSTELLE_SALDOLISTE_KONTO
    ' <---Aufruf------- BerichteReihenfolgeMenu
    Public Function KontoSperre(
        ByVal LStr_Buchungsjahr As String,
        ByVal LStr_Konto As String) As Boolean

        KontoSperre = False
        Try
            ' An account of Nothing returns False without a database read. An empty string is
            ' still looked up.
            If IsNothing(LStr_Konto) = False Then
                Dim KontoRel As FIMANKontenplan
                KontoRel = FIMANKontenplan.Read(LStr_Konto, LStr_Buchungsjahr, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                KontoSperre = KontoRel.KontoSperre
            End If
        Catch ex As Exception
            ' After an error the result stays False, so the account is reported as not locked.
            Fehler.Anzeige("Fehler Auslegen der Kontosperre", "FIBU_Modul:KontoSperre", ex, ex.Message, True, True, True)
        End Try

    End Function


    ' Funktion      : Buchenanlegen legt für das Konto
    '                 einen Buchungssatz mit dem Text
    '                 "angelegt" und der Summe 0,0 an.
    '                 Danach wird das Anlagedatum im
    '                 Kontenplan vermerkt.
    '
    ' Variablen     : LStr_KontenNamen - Kontonummer
    ' <---Parameter---> Funktion Buchenanlegen(LStr_Buchungsjahr, LStr_KontenNamen, LStr_Datum)
    ' <---Aufgerufen--> fehler_anzeige
    ' <---Aufruf------- kontenplan_editor_loeschen
    Public Sub Buchenanlegen(
        ByVal LStr_Buchungsjahr As String,
        ByVal LStr_KontenNamen As String,
        ByVal LStr_Datum As String)

        Dim Datei_Nr As Integer
        Dim Konten_Pruef As Boolean

        ' Merkung der Datei für die Buchungen
        Datei_Nr = FreeFile()

        Konten_Pruef = Kontopruefen(LStr_Buchungsjahr, LStr_KontenNamen)

        ' mit einer 0,00-Buchung werden nun die
        ' Konten als Ausgebucht vermerkt.
        Try
            ' The zero booking carries Beleg "FI-MAN", no contra account, zero in every amount and
            ' a single space as each debit and credit marker. It records the creation without
            ' changing any balance.
            Dim KtoAuszugAktuell As FIMANKontoauszug = New FIMANKontoauszug

            KtoAuszugAktuell.Kontonummer = LStr_KontenNamen
            KtoAuszugAktuell.Beleg = "FI-MAN"
            KtoAuszugAktuell.Gegenkonto = ""
            KtoAuszugAktuell.BetragSEinzelbuchung = 0
            KtoAuszugAktuell.BetragHEinzelbuchung = 0.0
            ' The booking date comes from HelperModul.LeftS(LStr_Datum, 5), while the full
            ' LStr_Datum only goes into Text1. A value CDate cannot read throws, and the Catch
            ' reports it with no booking made.
            KtoAuszugAktuell.Datum = CDate(HelperModul.LeftS(LStr_Datum, 5))
            KtoAuszugAktuell.Text1 = LStr_Datum & ": angelegt"
            KtoAuszugAktuell.Text2 = ""
            KtoAuszugAktuell.Text3 = ""
            KtoAuszugAktuell.Text4 = ""
            KtoAuszugAktuell.Text5 = ""
            KtoAuszugAktuell.Text6 = ""

            ' einzeln
            KtoAuszugAktuell.Soll1Doppelbuchung = " "
            KtoAuszugAktuell.Soll2Doppelbuchung = " "
            KtoAuszugAktuell.Soll3Doppelbuchung = " "
            KtoAuszugAktuell.Soll4Doppelbuchung = " "
            KtoAuszugAktuell.Soll5Doppelbuchung = " "
            KtoAuszugAktuell.Soll6Doppelbuchung = " "
            KtoAuszugAktuell.Soll7Doppelbuchung = " "
            KtoAuszugAktuell.Soll8Doppelbuchung = " "

            KtoAuszugAktuell.Haben1Doppelbuchung = " "
            KtoAuszugAktuell.Haben2Doppelbuchung = " "
            KtoAuszugAktuell.Haben3Doppelbuchung = " "
            KtoAuszugAktuell.Haben4Doppelbuchung = " "
            KtoAuszugAktuell.Haben5Doppelbuchung = " "
            KtoAuszugAktuell.Haben6Doppelbuchung = " "
            KtoAuszugAktuell.Haben7Doppelbuchung = " "
            KtoAuszugAktuell.Haben8Doppelbuchung = " "

            KtoAuszugAktuell.BetragSoll1Doppelbuchung = 0
            KtoAuszugAktuell.BetragSoll2Doppelbuchung = 0
            KtoAuszugAktuell.BetragSoll3Doppelbuchung = 0
            KtoAuszugAktuell.BetragSoll4Doppelbuchung = 0
            KtoAuszugAktuell.BetragSoll5Doppelbuchung = 0
            KtoAuszugAktuell.BetragSoll6Doppelbuchung = 0
            KtoAuszugAktuell.BetragSoll7Doppelbuchung = 0
            KtoAuszugAktuell.BetragSoll8Doppelbuchung = 0

            KtoAuszugAktuell.BetragHaben1Doppelbuchung = 0
            KtoAuszugAktuell.BetragHaben2Doppelbuchung = 0
            KtoAuszugAktuell.BetragHaben3Doppelbuchung = 0
            KtoAuszugAktuell.BetragHaben4Doppelbuchung = 0
            KtoAuszugAktuell.BetragHaben5Doppelbuchung = 0
            KtoAuszugAktuell.BetragHaben6Doppelbuchung = 0
            KtoAuszugAktuell.BetragHaben7Doppelbuchung = 0
            KtoAuszugAktuell.BetragHaben8Doppelbuchung = 0

            KtoAuszugAktuell.Splitting = False
            KtoAuszugAktuell.Kontrolle = False
            KtoAuszugAktuell.Buchungsjahr = LStr_Buchungsjahr
            KtoAuszugAktuell.Art = ""

            BuchungInDatenbank(KtoAuszugAktuell, "Konto abgelegt:")

        Catch ex As Exception
            Fehler.Anzeige("Fehler beim Konto anlegen", "BUCHENANLEGEN", ex, ex.Message, True, True, True)
        End Try

        ' This runs after the Try, so the creation stamp is set even when the zero booking failed.
        ' It lands on KontoDB at the search row and class globals, which must point at this
        ' account.
        If Konten_Pruef Then
            FIMANKontenplan.KontoDB(FIMANParameter.GInt_Konto_Suche_Zeile, FIMANParameter.GInt_Konto_Suche_Klasse).Anlegen = Now
        End If

    End Sub

    Public Function konvertieren_4_03_24_415() As Boolean

        Dim MeldungText As String
        Dim Antwort As Integer
        Dim DateiNr As Integer

        MeldungText = "Wegen einer größeren Umstrukturierung, bzw. Verbesserung "
        MeldungText = MeldungText & "des Programmes, ist es leider nötig, daß das Journal umbenannt "
        MeldungText = MeldungText & "und alle Konten gelöscht werden. Danach werden alle Buchungen "
        MeldungText = MeldungText & "erneut aus dem Journal herausgebucht. Wollen Sie in die neue Version "
        MeldungText = MeldungText & "wechseln? Eine Fortführung ist ansonsten nicht möglich !"

        Antwort = MsgBox(MeldungText, MsgBoxStyle.YesNo, "Kann leider keine STEUER.ART-Datei finden; dadurch werden keine Steuerkennungen angezeigt ...")

        ' Any answer other than Yes returns False without touching a file.
        If Antwort = vbYes Then

            Try
                If Helper.Disk_Test(FIMANParameter.GStr_Datenpfad_Buchungsjahr, "FJOURNAL.OLD", True, Hauptmenue_MDIForm.NotifyIcon1) Then
                    Kill(FIMANParameter.GStr_Datenpfad_Buchungsjahr & "FJOURNAL.OLD")
                End If

                ' File.Move throws if the target exists. The rename therefore runs only after a
                ' second check shows FJOURNAL.OLD is really gone.
                If Helper.Disk_Test(FIMANParameter.GStr_Datenpfad_Buchungsjahr, "FJOURNAL.OLD", True, Hauptmenue_MDIForm.NotifyIcon1) = False Then

                    ' Mit der Endung *.OLD umbenennen
                    System.IO.File.Move(FIMANParameter.GStr_Datenpfad_Buchungsjahr & "FJOURNAL.KON",
                                        FIMANParameter.GStr_Datenpfad_Buchungsjahr & "FJOURNAL.OLD")

                    ' Continues only when FJOURNAL.KON no longer exists, which confirms the
                    ' rename. Account files are deleted only after this point, so the old journal
                    ' is kept as FJOURNAL.OLD before anything is removed.
                    If Helper.Disk_Test(FIMANParameter.GStr_Datenpfad_Buchungsjahr, "FJOURNAL.KON", GBoo_Meldung, Hauptmenue_MDIForm.NotifyIcon1) = False Then

                        Dim I_Kla As Integer
                        Dim I_Zei As Integer
                        Dim Kontendatei As String

                        For I_Kla = 0 To 330
                            For I_Zei = 0 To 9
                                ' A file is deleted only for entries whose Konto_belegt equals
                                ' CSho_KONTOBELEGT. Each account file is named "F" plus the
                                ' account number plus ".KON".
                                If FIMANKontenplan.KontoDB(I_Kla, I_Zei).Konto_belegt = CSho_KONTOBELEGT Then
                                    Kontendatei = "F" & FIMANKontenplan.KontoDB(I_Kla, I_Zei).Nummer & ".KON"
                                    If Helper.Disk_Test(FIMANParameter.GStr_Datenpfad_Buchungsjahr, Kontendatei, GBoo_Meldung, Hauptmenue_MDIForm.NotifyIcon1) Then
                                        Kill(FIMANParameter.GStr_Datenpfad_Buchungsjahr & Kontendatei)
                                    End If
                                End If
                            Next I_Zei
                        Next I_Kla

                        MsgBox("Die Konten wurden gelöscht !", MsgBoxStyle.Information, "Konvertieren")

                        Journal_anlegen(Format(Now, "dd.MM.yyyy"))

                        If RelOeffnen() = False Then
                            MsgBox("FSALDEN-Datei wird bereits benutzt ! Bitte beenden !", MsgBoxStyle.Critical, "Fehler !")
                            Return False
                        End If

                        DateiNr = FreeFile()
                        RelJournal_Old(DateiNr)
                        Lock(DateiNr)  ' anfang sperren

                        Dim J_LNG As Long

                        ' GLon_Journal_gebucht_Anzahl must already hold the number of records in
                        ' the old journal. At zero nothing is rebooked, even though the account
                        ' files are already deleted and a new journal has been created.
                        For J_LNG = 0 To GLon_Journal_gebucht_Anzahl - 1

                            Try
                                ' Record numbers in FileGet start at 1, so loop index J_LNG reads
                                ' record J_LNG + 1. For 100 journal entries, records 1 to 100 are
                                ' read.
                                FileGet(DateiNr, Journalbuchen_alt, J_LNG + 1)
                            Catch ex As Exception
                                Fehler.Anzeige("ERROR", "KONVERTIEREN_4_03_24_415a", ex, ex.Message, True, True, False)
                                Continue For
                            End Try

                            Dim Kontenplan_RPCHL As String = ""
                            Dim Archiv_RPSEK_int As Integer = 0
                            Dim Journal_Buchung_RP As New FIMANJournal
                            Dim Kontenplan_RPZHL_vorher_int_ges As Integer = 0
                            Dim Kontenplan_RPZHL_vorher_int_aus As Integer = 14
                            Dim Bereich As String = ""
                            Dim Filter As String = ""
                            Dim Archiv_gefunde As Boolean = False
                            Dim Verzeichnis As String = ""

                            ' Each old entry becomes a single-line booking. The old debit account,
                            ' credit account and amount go into the first debit and credit slots,
                            ' and all other slots stay empty or zero.
                            Journal_Buchung_RP = JournalZeile(
                        FIMANParameter.GStr_BuchungsJahr,
                        0,
                        0,
                        Journalbuchen_alt.beleg,
                        Journalbuchen_alt.datum,
                        Journalbuchen_alt.soll,
                        Journalbuchen_alt.haben,
                        Bereich,
                        Filter,
                        Journalbuchen_alt.BETRAG,
                        Journalbuchen_alt.Text1, Journalbuchen_alt.Text2, Journalbuchen_alt.Text3, False, False, 0, 0, 0, 0,
                        Kontenplan_RPZHL_vorher_int_ges,
                        Kontenplan_RPZHL_vorher_int_aus,
                        Journalbuchen_alt.soll,
                        "", "", "", "", "", "", "", Journalbuchen_alt.haben, "", "", "", "", "", "", "",
                        Journalbuchen_alt.BETRAG, 0, 0, 0, 0, 0, 0, 0,
                        Journalbuchen_alt.BETRAG, 0, 0, 0, 0, 0, 0, 0,
                        Journal_Buchung_RP,
                        Kontenplan_RPCHL,
                        Archiv_RPSEK_int, Archiv_gefunde, Verzeichnis)

                            ' The booking type code comes from GT_BuchungsArt at
                            ' GInt_Buchungsart_Ist and the current language, so both must be set
                            ' before converting.
                            BUCHEN(FIMANParameter.GStr_BuchungsJahr, 1,
                               FIBU_Global.GT_BuchungsArt(GInt_Buchungsart_Ist, FIMANSprache.GInt_Sprache).Code,
                               Kontenplan_RPZHL_vorher_int_ges, Kontenplan_RPZHL_vorher_int_aus,
                               False, False, 0, 0, 0, 0, Journalbuchen_alt.BETRAG, Journal_Buchung_RP)

                            ' Progress shows the zero-based index against the last index, e.g.
                            ' 0/99 up to 99/99 for 100 entries.
                            HelperModul.Info_Zeile("Konv.:" & J_LNG.ToString & "/" & (GLon_Journal_gebucht_Anzahl - 1).ToString & ":" & Journalbuchen_alt.beleg & " " & Journalbuchen_alt.datum & " " & Journalbuchen_alt.soll & "/" & Journalbuchen_alt.haben, "", "", False)
                        Next J_LNG

                        Unlock(DateiNr)
                        FileClose(DateiNr)

                        MsgBox("Alle Buchungen sind durchgeführt worden ...")
                        MsgBox("Bitte lassen Sie den Monatsabschluß erneut durchrechnen, da hier das alte Format nicht mehr unterstützt wird ...")


                        ' The booking year is saved only after the loop has passed over every
                        ' entry.
                        BuchungsJahr_speichernDB(FIMANParameter.GStr_BuchungsJahr, False, FIMANDatenbank.GSQLServer)

                        konvertieren_4_03_24_415 = True
                    Else
                        MsgBox("Die Datei FKONTEN.KON existiert immer noch ?", MsgBoxStyle.YesNo, "Kann leider keine STEUER.ART-Datei finden; dadurch werden keine Steuerkennungen angezeigt ...")
                        konvertieren_4_03_24_415 = False
                    End If
                Else
                    MsgBox("Die Datei FJOURNAL.OLD gibt es bereits. Bitte umbenennen oder löschen !", MsgBoxStyle.Critical, "Kann leider keine STEUER.ART-Datei finden; dadurch werden keine Steuerkennungen angezeigt ...")
                    konvertieren_4_03_24_415 = False
                End If

            Catch ex As Exception
                If DateiNr <> 0 Then FileClose(DateiNr)
                Fehler.Anzeige("ERROR", "KONVERTIEREN_4_03_24_415b", ex, ex.Message, True, True, False)
            End Try

        End If

    End Function

End Module
