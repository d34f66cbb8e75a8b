Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.Net.Sockets
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates
Imports System.Drawing.Printing
Imports System.IO.Ports
Imports System.Web
Imports System.Windows
Imports Microsoft.Win32
Imports System.Deployment.Application

Partial Module Aktien_Modul

    ''' <summary>
    ''' Shows the estimated remaining import time in the info line of the chosen import window.
    ''' LInt_Prozent is the percentage done, from 0 to 100.
    ''' </summary>
    Public Sub Zeit_Anzeige(ByVal LInt_ImportFenster As ImportFenster, ByVal LInt_Prozent As Integer)
        Try
            Dim LDou_Jetzt_Zeit As Double
            Dim lDou_Dauer As Double
            Dim LDou_Rest_Zeit As Double

            MInt_Zeit_Zähler = MInt_Zeit_Zähler + 1
            ' The counter is reset before the percent check, so a call with 0 percent still uses
            ' up its turn.
            If MInt_Zeit_Zähler > 10 Then
                MInt_Zeit_Zähler = 0
                ' Zero percent would divide by zero and give a value FromOADate cannot convert, so
                ' nothing is shown until some progress exists.
                If LInt_Prozent = 0 Then
                    Exit Sub
                End If
                LDou_Jetzt_Zeit = Now().ToOADate()
                lDou_Dauer = LDou_Jetzt_Zeit - MDou_Beginn_Zeit
                ' Linear extrapolation in days: time per percent done, times the percent left.
                ' Example: 0.01 days elapsed at 25 % gives 0.01 / 25 * 75 = 0.03 days, shown as
                ' 0:43:12.
                LDou_Rest_Zeit = lDou_Dauer / LInt_Prozent * (100 - LInt_Prozent)
                '
                '*** Anfang
                '
                Select Case LInt_ImportFenster
                    Case ImportFenster.FENSTER_INTERNET_UPDATES
                        Try
                            ' The value is formatted as a time of day, so a remainder of a day or
                            ' more wraps around the hours. A value FromOADate rejects leaves the
                            ' old text, and the refresh below still runs.
                            Internet_Updates_MDI.Info_Text1.Text = Format(DateTime.FromOADate(LDou_Rest_Zeit), "H:mm:ss")
                        Catch ex As Exception

                        End Try
                        ' Repaints the label at once instead of waiting for the next paint
                        ' message.
                        Internet_Updates_MDI.Info_Text1.Refresh()

                    Case ImportFenster.FENSTER_AKTIENIMPORT
                        Try
                            Aktien_Import.Info_Text1.Text = Format(DateTime.FromOADate(LDou_Rest_Zeit), "H:mm:ss")
                        Catch ex As Exception

                        End Try
                        Aktien_Import.Info_Text1.Refresh()

                End Select
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Zeit_Anzeige", ex, ex.Message, True, True, False)
        End Try

    End Sub

    ''' <summary>
    ''' Shows or hides the progress bar of the chosen window and clears its info text. This happens
    ''' only for protocols of kind ECHT; any other kind leaves both windows untouched.
    ''' </summary>
    Public Sub ProgressbarAnzeige(ByVal Protokoll As FIMANProtokoll, ByVal LInt_ImportFenster As ImportFenster, ByVal LBoo_Anzeige As Boolean)

        If Protokoll.Protokoll_Art = FIMANProtokoll.Art.ECHT Then
            Select Case LInt_ImportFenster
                Case ImportFenster.FENSTER_INTERNET_UPDATES
                    Internet_Updates_MDI.ProgressBar1.Visible = LBoo_Anzeige
                    Internet_Updates_MDI.Info_Text1.Text = ""
                Case ImportFenster.FENSTER_AKTIENIMPORT
                    Aktien_Import.ProgressBar1.Visible = LBoo_Anzeige
                    Aktien_Import.Info_Text1.Text = ""
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Renames a stock in the price, note, P/E and name records, in that order. The key is the
    ''' first 40 characters of LStr_AktienKurs_Nummer, trimmed. Each step has its own Try, so a
    ''' failure is reported and the remaining steps still run; the name record is changed last.
    ''' </summary>
    Public Sub AktienName_aendern(ByVal LStr_AlterName As String, ByVal LStr_AktienKurs_Nummer As String, ByVal LSQLServer As SQLDatenbank)

        Try
            '
            '*** Aktienkurse korrigieren
            '
            Try
                Call Info_Zeile("INFO", "Suche Kurse und passe diese an", "", False)
                Dim lAktienkurs As New FIMANAktienKurs
                ' A False result is only reported; nothing already changed is rolled back.
                If lAktienkurs.ChangeName(Helper.Trim(Left(LStr_AktienKurs_Nummer, 40)), LStr_AlterName, LSQLServer, FIMANMandant.GMandant) = False Then
                    Info_Zeile("ERROR", "Der Aktienname für die Aktienkurse konnte nicht angepaßt werden", "", False)
                End If
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "AktienName_aendern_AKTIENKURSE", ex, ex.Message, True, True, False)

            End Try
            '
            '*** Aktieninfos korrigieren
            '
            Try
                Call Info_Zeile("INFO", "Suche Notizen und passe diese an", "", False)
                Dim lAktieninfo As New FIMANAktienInfo
                If lAktieninfo.ChangeName(Helper.Trim(Left(LStr_AktienKurs_Nummer, 40)), LStr_AlterName, LSQLServer, FIMANMandant.GMandant) = False Then
                    Info_Zeile("ERROR", "Der Aktienname für die Aktieninfos konnte nicht angepaßt werden", "", False)
                End If

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "AktienName_aendern_AKTIENINFO", ex, ex.Message, True, True, False)
            End Try
            '
            '*** Aktien KGV korrigieren
            '
            Try
                Call Info_Zeile("INFO", "Suche KGV und passe diese an", "", False)
                Dim lAktien_KGV As New FIMANAktienKGV
                If lAktien_KGV.ChangeName(Helper.Trim(Left(LStr_AktienKurs_Nummer, 40)), LStr_AlterName, LSQLServer, FIMANMandant.GMandant) = False Then
                    Info_Zeile("ERROR", "Der Aktienname für die AktienKGV konnte nicht angepaßt werden", "", False)
                End If
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "AktienName_aendern_AKTIEN_KGV", ex, ex.Message, True, True, False)
            End Try
            '
            '*** Aktien korrigieren
            '
            Call Info_Zeile("INFO", "Suche Namen und passe diesen an", "", False)
            Try
                Call Info_Zeile("INFO", "Suche Namen und passe diesen an", "", False)
                Dim lAktienname As New FIMANAktienName
                If lAktienname.ChangeName(Helper.Trim(Left(LStr_AktienKurs_Nummer, 40)), LStr_AlterName, LSQLServer, FIMANMandant.GMandant) = False Then
                    Info_Zeile("ERROR", "Der Aktienname konnte nicht angepaßt werden", "", False)
                End If

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "AktienName_aendern_AKTIEN", ex, ex.Message, True, True, False)

            End Try
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AktienName_aendern1", ex, ex.Message, True, True, False)

        End Try
    End Sub
    ''' <summary>
    ''' Reads the last import date of one provider for the current client. The object is returned
    ''' even when Read fails or throws; callers tell an existing record by Nr &gt; 0.
    ''' </summary>
    Public Function Anzeige_letztes_Import_Datum_auslesen(ByVal LSQLServer As SQLDatenbank, ByVal LBoo_Auflistung_ergänzen As Boolean, ByVal LStr_Anbieter As String) As FIMANAktienImportDatum

        ' OKON and OKOFF bracket the read; the Catch keeps OKOFF reachable after an error.
        OKON()
        Dim LAktienImportDat As New FIMANAktienImportDatum

        Try
            If LAktienImportDat.Read(LSQLServer, FIMANMandant.GMandant, LStr_Anbieter) = True Then

            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Anzeige_letztes_Import_Datum_auslesen", ex, ex.Message, True, True, False)
        End Try
        OKOFF()

        Anzeige_letztes_Import_Datum_auslesen = LAktienImportDat

    End Function

    ''' <summary>
    ''' Saves the last import date of a provider: its record is updated if one exists, otherwise
    ''' added. Afterwards the import list view is refreshed.
    ''' </summary>
    Public Sub Protokoll_sichern_letzter_Import(ByVal LvGitter_ImportListe As ListView, ByVal LStr_Anbieter As String, ByVal LStr_letztes_ImportDatum As String, ByVal LBoo_News_unbedingt_updaten As Boolean, ByVal LSQLServer As SQLDatenbank, ByVal LInt_Art As Integer)

        Dim LStr_Message As String = ""

        Try
            Call Info_Zeile("INFO", "letztes Import-Datum wird gesichert", "", False)

            ' Without a provider nothing is saved, the info line is not cleared and the list is
            ' not refreshed.
            If LStr_Anbieter = "" Then
                Exit Sub
            End If
            If LStr_letztes_ImportDatum <> "" Then
                Dim lAktienImportDat As FIMANAktienImportDatum = Anzeige_letztes_Import_Datum_auslesen(LSQLServer, False, Helper.Trim(LStr_Anbieter))
                ' Nr > 0 means a record for this provider was read; otherwise a new one is added.
                If lAktienImportDat.Nr > 0 Then
                    If lAktienImportDat.Change(lAktienImportDat.Nr, LSQLServer, FIMANMandant.GMandant, LStr_letztes_ImportDatum, LInt_Art) = False Then
                        Info_Zeile("ERROR", "letztes Import-Datum für " & LStr_Anbieter & " wird konnte nicht geändert werden:" & LStr_letztes_ImportDatum, "", False)
                    End If
                Else
                    If lAktienImportDat.Add(LSQLServer, FIMANMandant.GMandant, LStr_letztes_ImportDatum, LInt_Art) = False Then
                        Info_Zeile("ERROR", "letztes Import-Datum für " & LStr_Anbieter & " wird konnte nicht hinzugefügt werden:" & LStr_letztes_ImportDatum, "", False)
                    End If
                End If
            Else
                ' An empty date is reported instead of stored, and the existing record stays
                ' unchanged.
                Fehler.Anzeige("ERROR", "PROTOKOLL_SICHERN_LETZTER_IMPORT", "Es wurde kein Datum (" & LStr_letztes_ImportDatum & ") übergeben. Bitte führen Sie ein Update durch:" & LStr_Anbieter, False, False, False)
            End If
            Call Info_Zeile("", "", "", False)

            ' Also runs after the empty-date message, so the list always matches the database.
            Letztes_Import_Datum_Anzeige(LSQLServer, LvGitter_ImportListe, False)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "PROTOKOLL_SICHERN_LETZTER_IMPORT4", "Es wurde kein Datum (" & LStr_letztes_ImportDatum & ")  übergeben. Bitte führen Sie ein Update durch:" & LStr_Anbieter, False, False, False)
        End Try


    End Sub

    ''' <summary>
    ''' GBoo_Modale_Ansicht is True only while the modal dialog is open, since ShowDialog returns
    ''' when it closes.
    ''' </summary>
    Public Sub Einstellungen_Internet_Show()

        GBoo_Modale_Ansicht = True
        Einstellungen_Internet.ShowDialog()
        GBoo_Modale_Ansicht = False

    End Sub

    ''' <summary>
    ''' Same pattern as the internet settings: the flag is set only while the dialog is open.
    ''' </summary>
    Public Sub Einstellungen_Proxy_Show()

        GBoo_Modale_Ansicht = True
        Einstellungen_Proxy.ShowDialog()
        GBoo_Modale_Ansicht = False

    End Sub

    ''' <summary>
    ''' Creates a stock master record from import data if the stock has a WKN, ISIN or ticker and
    ''' does not exist yet. Either the user edits the values in Aktien_Kurse_Import_Neuanlage, or
    ''' with GBoo_Import_NeuAnlage_alle the import values are taken unchanged. The price is created
    ''' with KURSTYP.FIXKURS.
    ''' </summary>
    Public Sub AktienStamm_NeuAnlage(ByVal AktienName As FIMANAktienName, ByVal kurs As FIMANAktienKurs, ByVal LStr_MarktSegment As String, ByVal LInt_AktienArt As Integer, ByVal Protokoll As FIMANProtokoll, ByVal LSQLServer As SQLDatenbank)
        Dim lStr_Aktienname As String
        Dim lStr_Info As String
        Dim LDou_Splittingfaktor As Double

        ' A split factor of 0 becomes 1, so neither the dialog nor the saved record starts with 0.
        If AktienName.SPLITTINGFAKTOR = 0 Then
            AktienName.SPLITTINGFAKTOR = 1
        End If

        ' Without any identifier nothing is created, and GBoo_Aktie_anlegen is left as it was.
        If Helper.Trim(AktienName.WKN) <> "" Or Helper.Trim(AktienName.ISIN) <> "" Or Helper.Trim(AktienName.TICKER) <> "" Then

            '
            '*** Neuanlage
            '
            lStr_Aktienname = ""
            lStr_Info = ""
            Dim lStr_WKN As String = ""
            Dim lStr_Suchname As String = ""
            Dim lStr_Ticker As String = ""
            Dim lStr_Ticker2 As String = ""
            Dim lStr_ISIN As String = ""
            Dim lStr_Ausgabeaufschlag As String = ""
            Dim LStr_Waehrung As String = ""
            Dim LStr_Aktieninfo As String = ""


            ' In take-all mode a blank AKTIE leaves the locals unfilled, so the fields below are set to
            ' empty strings and the split factor to 0.
            If GBoo_Import_NeuAnlage_alle = False Then
                If Helper.Trim(AktienName.AKTIE) = "" Then
                    Exit Sub
                End If
                If Helper.Trim(AktienName.AKTIE) <> "" Then
                    Aktien_Kurse_Import_Neuanlage.Aktienfirma = AktienName.AKTIE
                    Aktien_Kurse_Import_Neuanlage.Info = AktienName.INFO
                    Aktien_Kurse_Import_Neuanlage.Splittingfaktor = AktienName.SPLITTINGFAKTOR
                    Aktien_Kurse_Import_Neuanlage.Marktsegment = LStr_MarktSegment
                    Aktien_Kurse_Import_Neuanlage.WKN = AktienName.WKN
                    Aktien_Kurse_Import_Neuanlage.Suchname = AktienName.SUCHNAME
                    Aktien_Kurse_Import_Neuanlage.Ticker = AktienName.TICKER
                    Aktien_Kurse_Import_Neuanlage.Ticker2 = AktienName.TICKER2
                    Aktien_Kurse_Import_Neuanlage.ISIN = AktienName.ISIN
                    Aktien_Kurse_Import_Neuanlage.Aktienart = LInt_AktienArt

                    Aktien_Kurse_Import_Neuanlage.Ausgabeaufschlag = AktienName.AUSGABEAUFSCHLAG
                    Aktien_Kurse_Import_Neuanlage.Info = AktienName.INFO
                    Aktien_Kurse_Import_Neuanlage.Waehrung = AktienName.WAEHRUNG
                    'Fenster einblenden

                    Aktien_Kurse_Import_Neuanlage.ShowDialog()

                    ' Values are read back from the dialog after it closes, so the user's edits
                    ' replace the import values.
                    lStr_Aktienname = Aktien_Kurse_Import_Neuanlage.Aktienfirma
                    lStr_Info = Aktien_Kurse_Import_Neuanlage.Info
                    LDou_Splittingfaktor = Aktien_Kurse_Import_Neuanlage.Splittingfaktor
                    LStr_MarktSegment = Aktien_Kurse_Import_Neuanlage.Marktsegment
                    LInt_AktienArt = Aktien_Kurse_Import_Neuanlage.Aktienart
                    lStr_WKN = Aktien_Kurse_Import_Neuanlage.WKN
                    lStr_Suchname = Aktien_Kurse_Import_Neuanlage.Suchname
                    lStr_Ticker = Aktien_Kurse_Import_Neuanlage.Ticker
                    lStr_Ticker2 = Aktien_Kurse_Import_Neuanlage.Ticker2
                    lStr_ISIN = Aktien_Kurse_Import_Neuanlage.ISIN
                    lStr_Ausgabeaufschlag = Aktien_Kurse_Import_Neuanlage.Ausgabeaufschlag
                    LStr_Aktieninfo = Aktien_Kurse_Import_Neuanlage.Info
                    LStr_Waehrung = Aktien_Kurse_Import_Neuanlage.Waehrung
                End If
            ElseIf GBoo_Import_NeuAnlage_alle Then
                '
                '*** Alles anlegen neu
                '
                If Helper.Trim(AktienName.AKTIE) <> "" Then
                    GBoo_Aktie_anlegen = True
                    lStr_Aktienname = AktienName.AKTIE
                    lStr_Info = AktienName.INFO
                    LDou_Splittingfaktor = AktienName.SPLITTINGFAKTOR
                    LStr_MarktSegment = LStr_MarktSegment

                    lStr_WKN = AktienName.WKN
                    lStr_Suchname = AktienName.SUCHNAME
                    lStr_Ticker = AktienName.TICKER
                    lStr_Ticker2 = AktienName.TICKER2
                    lStr_ISIN = AktienName.ISIN
                    lStr_Ausgabeaufschlag = AktienName.AUSGABEAUFSCHLAG
                    LStr_Aktieninfo = AktienName.INFO
                    LStr_Waehrung = AktienName.WAEHRUNG
                End If
            End If

            '
            '*** Neuanlage
            '
            AktienName.AKTIE = Left(lStr_Aktienname, 250)
            ' Together with the name above, lengths are capped with Left: name 250, info 200,
            ' segment, WKN, search name and tickers 20, ISIN 30, issue surcharge 5, currency 3
            ' characters.
            AktienName.LOGO = " "
            AktienName.INFO = Left(lStr_Info, 200)
            AktienName.SPLITTINGFAKTOR = LDou_Splittingfaktor

            AktienName.SEGMENT = Left(LStr_MarktSegment, 20)
            AktienName.SEGMENT2 = " "
            AktienName.SEGMENT3 = " "
            AktienName.AKTIENART = LInt_AktienArt
            AktienName.WKN = Left(lStr_WKN, 20)
            AktienName.SUCHNAME = Left(lStr_Suchname, 20)
            AktienName.TICKER = Left(lStr_Ticker, 20)
            AktienName.TICKER2 = Left(lStr_Ticker2, 20)
            AktienName.ISIN = Left(lStr_ISIN, 30)
            AktienName.AUSGABEAUFSCHLAG = Left(lStr_Ausgabeaufschlag, 5)
            AktienName.INFO = Left(LStr_Aktieninfo, 200)
            AktienName.WAEHRUNG = Left(LStr_Waehrung, 3)


            Dim LCls_Aktienname As New FIMANAktienName
            '
            ' ***** Prüfen, ob es den Aktienname schon gibt, dann den Kurs anlegen, ansonsten den Namen an
            '
            LCls_Aktienname = Aktienname_readAktie(AktienName.AKTIE, AktienName.WKN, AktienName.ISIN, LSQLServer)

            ' A record is created only when the lookup by name, WKN and ISIN returns no name or a
            ' blank one. An existing stock leaves the database unchanged and clears
            ' GBoo_Aktie_anlegen.
            If LCls_Aktienname Is Nothing OrElse LCls_Aktienname.AKTIE Is Nothing Then
                Call AktienStamm_anlegen(AktienName, kurs, KURSTYP.FIXKURS, Protokoll, LSQLServer)
            Else
                If LCls_Aktienname.AKTIE Is Nothing = False Then
                    If Helper.Trim(LCls_Aktienname.AKTIE) = "" Then
                        Call AktienStamm_anlegen(AktienName, kurs, KURSTYP.FIXKURS, Protokoll, LSQLServer)
                    Else
                        GBoo_Aktie_anlegen = False
                    End If
                Else
                    GBoo_Aktie_anlegen = False
                End If
            End If

            ' The dialog is closed even in take-all mode, where it was not shown.
            Aktien_Kurse_Import_Neuanlage.Close()

        End If

    End Sub

    ''' <summary>
    ''' Same as AktienStamm_NeuAnlage, but the existing-stock check uses only name and WKN, and
    ''' creation goes through AktienStamm_anlegenWKN.
    ''' </summary>
    Public Sub AktienStamm_NeuAnlageWKN(ByVal AktienName As FIMANAktienName, ByVal kurs As FIMANAktienKurs, ByVal LStr_MarktSegment As String, ByVal LInt_AktienArt As Integer, ByVal Protokoll As FIMANProtokoll, ByVal LSQLServer As SQLDatenbank)
        Dim lStr_Aktienname As String
        Dim lStr_Info As String
        Dim LDou_Splittingfaktor As Double

        If AktienName.SPLITTINGFAKTOR = 0 Then
            AktienName.SPLITTINGFAKTOR = 1
        End If

        If Helper.Trim(AktienName.WKN) <> "" Or Helper.Trim(AktienName.ISIN) <> "" Or Helper.Trim(AktienName.TICKER) <> "" Then

            '
            '*** Neuanlage
            '
            lStr_Aktienname = ""
            lStr_Info = ""
            Dim lStr_WKN As String = ""
            Dim lStr_Suchname As String = ""
            Dim lStr_Ticker As String = ""
            Dim lStr_Ticker2 As String = ""
            Dim lStr_ISIN As String = ""
            Dim lStr_Ausgabeaufschlag As String = ""
            Dim LStr_Waehrung As String = ""
            Dim LStr_Aktieninfo As String = ""


            If GBoo_Import_NeuAnlage_alle = False Then
                If Helper.Trim(AktienName.AKTIE) = "" Then
                    Exit Sub
                End If
                If Helper.Trim(AktienName.AKTIE) <> "" Then
                    Aktien_Kurse_Import_Neuanlage.Aktienfirma = AktienName.AKTIE
                    Aktien_Kurse_Import_Neuanlage.Info = AktienName.INFO
                    Aktien_Kurse_Import_Neuanlage.Splittingfaktor = AktienName.SPLITTINGFAKTOR
                    Aktien_Kurse_Import_Neuanlage.Marktsegment = LStr_MarktSegment
                    Aktien_Kurse_Import_Neuanlage.WKN = AktienName.WKN
                    Aktien_Kurse_Import_Neuanlage.Suchname = AktienName.SUCHNAME
                    Aktien_Kurse_Import_Neuanlage.Ticker = AktienName.TICKER
                    Aktien_Kurse_Import_Neuanlage.Ticker2 = AktienName.TICKER2
                    Aktien_Kurse_Import_Neuanlage.ISIN = AktienName.ISIN
                    Aktien_Kurse_Import_Neuanlage.Aktienart = LInt_AktienArt

                    Aktien_Kurse_Import_Neuanlage.Ausgabeaufschlag = AktienName.AUSGABEAUFSCHLAG
                    Aktien_Kurse_Import_Neuanlage.Info = AktienName.INFO
                    Aktien_Kurse_Import_Neuanlage.Waehrung = AktienName.WAEHRUNG
                    'Fenster einblenden

                    Aktien_Kurse_Import_Neuanlage.ShowDialog()

                    lStr_Aktienname = Aktien_Kurse_Import_Neuanlage.Aktienfirma
                    lStr_Info = Aktien_Kurse_Import_Neuanlage.Info
                    LDou_Splittingfaktor = Aktien_Kurse_Import_Neuanlage.Splittingfaktor
                    LStr_MarktSegment = Aktien_Kurse_Import_Neuanlage.Marktsegment
                    LInt_AktienArt = Aktien_Kurse_Import_Neuanlage.Aktienart
                    lStr_WKN = Aktien_Kurse_Import_Neuanlage.WKN
                    lStr_Suchname = Aktien_Kurse_Import_Neuanlage.Suchname
                    lStr_Ticker = Aktien_Kurse_Import_Neuanlage.Ticker
                    lStr_Ticker2 = Aktien_Kurse_Import_Neuanlage.Ticker2
                    lStr_ISIN = Aktien_Kurse_Import_Neuanlage.ISIN
                    lStr_Ausgabeaufschlag = Aktien_Kurse_Import_Neuanlage.Ausgabeaufschlag
                    LStr_Aktieninfo = Aktien_Kurse_Import_Neuanlage.Info
                    LStr_Waehrung = Aktien_Kurse_Import_Neuanlage.Waehrung
                End If
            ElseIf GBoo_Import_NeuAnlage_alle Then
                '
                '*** Alles anlegen neu
                '
                If Helper.Trim(AktienName.AKTIE) <> "" Then
                    GBoo_Aktie_anlegen = True
                    lStr_Aktienname = AktienName.AKTIE
                    lStr_Info = AktienName.INFO
                    LDou_Splittingfaktor = AktienName.SPLITTINGFAKTOR
                    LStr_MarktSegment = LStr_MarktSegment

                    lStr_WKN = AktienName.WKN
                    lStr_Suchname = AktienName.SUCHNAME
                    lStr_Ticker = AktienName.TICKER
                    lStr_Ticker2 = AktienName.TICKER2
                    lStr_ISIN = AktienName.ISIN
                    lStr_Ausgabeaufschlag = AktienName.AUSGABEAUFSCHLAG
                    LStr_Aktieninfo = AktienName.INFO
                    LStr_Waehrung = AktienName.WAEHRUNG
                End If
            End If

            '
            '*** Neuanlage
            '
            AktienName.AKTIE = Left(lStr_Aktienname, 250)
            AktienName.LOGO = " "
            AktienName.INFO = Left(lStr_Info, 200)
            AktienName.SPLITTINGFAKTOR = LDou_Splittingfaktor

            AktienName.SEGMENT = Left(LStr_MarktSegment, 20)
            AktienName.SEGMENT2 = " "
            AktienName.SEGMENT3 = " "
            AktienName.AKTIENART = LInt_AktienArt
            AktienName.WKN = Left(lStr_WKN, 20)
            AktienName.SUCHNAME = Left(lStr_Suchname, 20)
            AktienName.TICKER = Left(lStr_Ticker, 20)
            AktienName.TICKER2 = Left(lStr_Ticker2, 20)
            AktienName.ISIN = Left(lStr_ISIN, 30)
            AktienName.AUSGABEAUFSCHLAG = Left(lStr_Ausgabeaufschlag, 5)
            AktienName.INFO = Left(LStr_Aktieninfo, 200)
            AktienName.WAEHRUNG = Left(LStr_Waehrung, 3)


            Dim LCls_Aktienname As New FIMANAktienName
            '
            ' ***** Prüfen, ob es den Aktienname schon gibt, dann den Kurs anlegen, ansonsten den Namen an
            '
            LCls_Aktienname = Aktienname_readAktieWKN(AktienName.AKTIE, AktienName.WKN, LSQLServer)

            ' ISIN is not passed to this lookup, unlike in AktienStamm_NeuAnlage.
            If LCls_Aktienname Is Nothing OrElse LCls_Aktienname.AKTIE Is Nothing Then
                Call AktienStamm_anlegenWKN(AktienName, kurs, KURSTYP.FIXKURS, Protokoll, LSQLServer)
            Else
                If LCls_Aktienname.AKTIE Is Nothing = False Then
                    If Helper.Trim(LCls_Aktienname.AKTIE) = "" Then
                        Call AktienStamm_anlegenWKN(AktienName, kurs, KURSTYP.FIXKURS, Protokoll, LSQLServer)
                    Else
                        GBoo_Aktie_anlegen = False
                    End If
                Else
                    GBoo_Aktie_anlegen = False
                End If
            End If

            Aktien_Kurse_Import_Neuanlage.Close()

        End If

    End Sub
End Module
