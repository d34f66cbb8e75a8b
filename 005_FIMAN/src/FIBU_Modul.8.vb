Imports System

Imports DDService
Imports FCCalendar
Imports FIMANFassade
Imports FIMANHost
Imports FIMANKonstante
Imports System.Array
Imports System.Data.SqlClient
Imports System.DirectoryServices
Imports System.Environment

Imports System.IO
Imports System.Math
Imports System.Net.Mail
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Runtime.InteropServices
Imports System.Web.UI
Imports System.Windows

Imports System.Windows.Forms
Imports System.Windows.Forms.VisualStyles
Imports FIMANHelper

Partial Module FIBU_Modul
#Region "Deklarationen"
    'die Anzahl der Buchungen im Konto
#End Region

#Region "Konten_Laden_ALT_408"
    ''' <summary>
    ''' Reads the old-format account file into T_DT_ALT2 and copies every entry into KontoDB. Fields
    ''' that the old format lacks are left unchanged.
    ''' </summary>
    Public Sub LadenKonten408()
        Dim LInt_Konto, LInt_Klasse As Integer
        Dim LBoo_Konto_Vorhanden As Boolean
        Dim Lli_offset As Long

        LBoo_Konto_Vorhanden = DB_allg_Modul.FileExist(FIMANParameter.GStr_Datenpfad_Buchungsjahr & "fkonten.rel")

        If LBoo_Konto_Vorhanden Then  'existiert das relative File bereits
            'der kontenrahmen - aufruf - loadfrom file

            HelperModul.OKON()
            speicheropen2_408()
            Try
                Lock(GInt_Dateinummer_SpeicherOpen)
                For LInt_Konto = 0 To FIMANParameter.GInt_FIMAN_Anzahl_Konten
                    For LInt_Klasse = 0 To FIMANParameter.GInt_FIMAN_Anzahl_Klasse
                        ' Record numbers are 1-based and the file is laid out class by class, each
                        ' class holding GInt_FIMAN_Anzahl_Konten + 1 accounts. For example, with
                        ' 99 as the account count, Konto 5 in Klasse 2 is record 2 * 100 + 5 + 1 =
                        ' 206.
                        Lli_offset = LInt_Klasse * (FIMANParameter.GInt_FIMAN_Anzahl_Konten + 1) + LInt_Konto + 1

                        Try
                            FileGet(GInt_Dateinummer_SpeicherOpen, T_DT_ALT2(LInt_Konto, LInt_Klasse), Lli_offset)
                        Catch LExc_Error As Exception
                            Fehler.Anzeige("ERROR", "LADENKONTEN408", LExc_Error, LExc_Error.Message, True, True)
                        End Try
                    Next
                Next
                ' The file number is unlocked and closed here so the next open can reuse it.
                Unlock(GInt_Dateinummer_SpeicherOpen)
                FileClose(GInt_Dateinummer_SpeicherOpen)
            Catch LExc_Error As Exception
                Fehler.Anzeige("ERROR", "LadenKonten408a", LExc_Error, LExc_Error.Message, True, True)
            End Try
            HelperModul.OKOFF()

            HelperModul.Info_Zeile("Ich beginne jetzt mit der Konvertierung ...",
                                   "Kann leider keine STEUER.ART-Datei finden; dadurch werden keine Steuerkennungen angezeigt ...", "",
                                   False)
            HelperModul.OKON()


            'von FORMAT-705 in FORMAT-706 konvertieren !!!!! 

            Try

                For LInt_Konto = 0 To FIMANParameter.GInt_FIMAN_Anzahl_Konten
                    For LInt_Klasse = 0 To FIMANParameter.GInt_FIMAN_Anzahl_Klasse

                        FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Nummer = T_DT_ALT2(LInt_Konto, LInt_Klasse).Nummer
                        FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Kurzzeichen = T_DT_ALT2(LInt_Konto, LInt_Klasse).KURZZEICHEN
                        FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Namen1 = T_DT_ALT2(LInt_Konto, LInt_Klasse).namen1
                        FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Namen2 = T_DT_ALT2(LInt_Konto, LInt_Klasse).namen2
                        FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Namen3 = T_DT_ALT2(LInt_Konto, LInt_Klasse).namen3
                        FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Unterkonto = T_DT_ALT2(LInt_Konto, LInt_Klasse).UNTERKONTO
                        Try
                            ' The old date field may not be convertible. In that case the creation
                            ' date becomes the current time instead of stopping the conversion.
                            FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Anlegen = CDate(T_DT_ALT2(LInt_Konto, LInt_Klasse).ANLEGEN)
                        Catch ex As Exception
                            FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Anlegen = Now()
                        End Try

                        FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Klasse = T_DT_ALT2(LInt_Konto, LInt_Klasse).KLASSE
                        FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Konto_belegt = T_DT_ALT2(LInt_Konto, LInt_Klasse).KONTO_FREI
                        FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Kontenart_Gliederung_einfach _
                        = T_DT_ALT2(LInt_Konto, LInt_Klasse).KONTENART_GLIEDERUNG_EINFACH
                        ' The old numeric tax flag becomes a Boolean: any nonzero value means set.
                        FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Steuerkennung = T_DT_ALT2(LInt_Konto, LInt_Klasse).STEUERKENNUNG <> 0
                        FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Kontenart_Gliederung_komplex = T_DT_ALT2(LInt_Konto, LInt_Klasse).KONTENART_GLIEDERUNG_KOMPLEX

                        FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Erloesberichtigung = T_DT_ALT2(LInt_Konto, LInt_Klasse).ERLOESBERICHTIGUNG

                        FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).SKONTO = T_DT_ALT2(LInt_Konto, LInt_Klasse).sKonto
                        FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).INDEX1 = T_DT_ALT2(LInt_Konto, LInt_Klasse).index1
                        FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).UST_Jahresmeldung_Spalte =
                            T_DT_ALT2(LInt_Konto, LInt_Klasse).UST_SPALTE
                        FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).UST_Jahresmeldung_Kennung =
                            T_DT_ALT2(LInt_Konto, LInt_Klasse).UST_KENNUNG
                        FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Pos_Gliederung = T_DT_ALT2(LInt_Konto, LInt_Klasse).POS_GLIEDERUNG

                        FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).INDEX2 = T_DT_ALT2(LInt_Konto, LInt_Klasse).index2

                        ' The old format keeps the advance VAT return column and code in INDEX3
                        ' and INDEX4.
                        FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).UST_Voranmeldung_Spalte = T_DT_ALT2(LInt_Konto, LInt_Klasse).INDEX3
                        FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).UST_Voranmeldung_Kennung = T_DT_ALT2(LInt_Konto, LInt_Klasse).INDEX4

                        FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).INDEX5 = T_DT_ALT2(LInt_Konto, LInt_Klasse).index5

                        ' Every converted account starts with ad_ID 0.
                        FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).ad_ID = 0

                        FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Reserve1 = T_DT_ALT2(LInt_Konto, LInt_Klasse).RESERVE1

                        FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Reserve2 = T_DT_ALT2(LInt_Konto, LInt_Klasse).RESERVE2

                    Next
                Next
            Catch LExc_Error As Exception
                Fehler.Anzeige("ERROR", "LadenKonten408b", LExc_Error, LExc_Error.Message, True, True)
            End Try
            HelperModul.OKOFF()

            ' This message appears even when a read or conversion error was reported above,
            ' because both loops catch their errors.
            MsgBox("Das Buchungsjahr wird vom " & FIMANMandant.GMandant.ProgrammName _
                                         & " " & FIMANMandant.GMandant.ProgrammNameVersionZusatz & " neu gespeichert !",
                                         MsgBoxStyle.Information,
                                         "Die Konvertierung auf die aktuelle Version ist abgeschlossen.")
            ' ---------------- ende konvertierung
        Else
            ' Nothing is loaded or converted when the account file is missing.
            MsgBox("Es gibt noch keine FKONTEN.REL Datei", MsgBoxStyle.Critical, "LADENKONTEN408: Fehler !")
        End If

    End Sub

#End Region

#Region "Kontenplan_Laden_Format706"
    ''' <summary>
    ''' Reads format 706 from fkonten.rel into T_DT. It returns True only when the read loop
    ''' completes.
    ''' </summary>
    Public Function Kontenplan_laden_Format706() As Boolean
        Dim LInt_Konto As Integer, LInt_Klasse As Integer
        Dim LBoo_Konto_Vorhanden As Boolean
        Dim Lli_offset As Double
        Dim LBoo_OK As Boolean

        LBoo_OK = False

        HelperModul.Info_Zeile("INFO", "Buchungsjahr laden: Konten werden gelesen", "", False)

        LBoo_Konto_Vorhanden = DB_allg_Modul.FileExist(FIMANParameter.GStr_Datenpfad_Buchungsjahr & "fkonten.rel")

        If LBoo_Konto_Vorhanden Then  'existiert das relative File bereits

            HelperModul.OKON()

            Try
                SpeicherOpen_aktuell_706() 'öffnet das konten file
                Lock(GInt_Dateinummer_SpeicherOpen)
                For LInt_Konto = 0 To FIMANParameter.GInt_FIMAN_Anzahl_Konten
                    For LInt_Klasse = 0 To FIMANParameter.GInt_FIMAN_Anzahl_Klasse
                        ' This uses the same record layout as the old format, so both formats must
                        ' be written with this formula. For example, Konto 0 in Klasse 0 is record
                        ' 1.
                        Lli_offset = LInt_Klasse * (FIMANParameter.GInt_FIMAN_Anzahl_Konten + 1) + LInt_Konto + 1

                        Try
                            FileGet(GInt_Dateinummer_SpeicherOpen, T_DT(LInt_Konto, LInt_Klasse), Lli_offset)
                        Catch LExc_ERR As System.Security.SecurityException
                            MsgBox("Die Berechtigung für das Lesen der Grunddatei fehlt.")
                        Catch LExc_ERR As IndexOutOfRangeException
                            'ignore index out of range
                        Catch LExc_ERR As InvalidCastException
                        Catch LExc_Error As Exception
                            Fehler.Anzeige("ERROR", "LADENKONTEN_AKTUELL_706", LExc_Error, LExc_Error.Message, True, True)
                        End Try
                    Next
                Next
                Unlock(GInt_Dateinummer_SpeicherOpen)
                FileClose(GInt_Dateinummer_SpeicherOpen)
                ' True only when the whole loop finished and the file was unlocked and closed.
                ' Errors on single records do not reset it.
                LBoo_OK = True

            Catch LExc_Error As Exception
                LBoo_OK = False
                Fehler.Anzeige("ERROR", "LadenKonten_aktuell_706", LExc_Error, LExc_Error.Message, True, True)
                FileClose(GInt_Dateinummer_SpeicherOpen)
            End Try
            HelperModul.OKOFF()
        Else
            ' Without the account file the function returns False.
            MsgBox("Es gibt noch keine FKONTEN.REL Datei", MsgBoxStyle.Critical, "LADENKONTEN705: Fehler !")
        End If
        Return LBoo_OK
    End Function
#End Region

#Region "Konten_Laden_Format_706_konvertieren"

    ''' <summary>
    ''' Copies T_DT into KontoDB, including the banking fields. Kontenplan_laden_Format706 must have
    ''' filled T_DT first.
    ''' </summary>
    Public Sub KontenplanDatenbank_konvertieren_aus_Format706()
        HelperModul.Info_Zeile("INFO", "Konvertiere den Kontenplan", "", False)

        Try
            Dim LInt_Konto As Integer, LInt_Klasse As Integer
            For LInt_Konto = 0 To FIMANParameter.GInt_FIMAN_Anzahl_Konten
                For LInt_Klasse = 0 To FIMANParameter.GInt_FIMAN_Anzahl_Klasse

                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Nummer = T_DT(LInt_Konto, LInt_Klasse).NUMMER
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Kurzzeichen = T_DT(LInt_Konto, LInt_Klasse).KURZZEICHEN
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Namen1 = T_DT(LInt_Konto, LInt_Klasse).NAMEN1
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Namen2 = T_DT(LInt_Konto, LInt_Klasse).NAMEN2
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Namen3 = T_DT(LInt_Konto, LInt_Klasse).NAMEN3
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Namen4 = T_DT(LInt_Konto, LInt_Klasse).NAMEN4
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Namen5 = T_DT(LInt_Konto, LInt_Klasse).NAMEN5
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Namen6 = T_DT(LInt_Konto, LInt_Klasse).NAMEN6
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Unterkonto = T_DT(LInt_Konto, LInt_Klasse).UNTERKONTO
                    Try
                        ' A stored date that cannot be converted is replaced by the current time.
                        FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Anlegen = CDate(T_DT(LInt_Konto, LInt_Klasse).ANLEGEN)
                    Catch ex As Exception
                        FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Anlegen = Now()
                    End Try

                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Klasse = T_DT(LInt_Konto, LInt_Klasse).KLASSE
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Konto_belegt = T_DT(LInt_Konto, LInt_Klasse).KONTO_BELEGT
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Kontenart_Gliederung_einfach _
                    = T_DT(LInt_Konto, LInt_Klasse).KONTENART_GLIEDERUNG_EINFACH
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Steuerkennung =
                        T_DT(LInt_Konto, LInt_Klasse).STEUERKENNUNG
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Kontenart_Gliederung_komplex = T_DT(LInt_Konto, LInt_Klasse).KONTENART_GLIEDERUNG_KOMPLEX

                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Erloesberichtigung = T_DT(LInt_Konto, LInt_Klasse).ERLOESBERICHTIGUNG

                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).SKONTO = T_DT(LInt_Konto, LInt_Klasse).SKONTO
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).INDEX1 = T_DT(LInt_Konto, LInt_Klasse).INDEX1
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).INDEX2 = T_DT(LInt_Konto, LInt_Klasse).INDEX2
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).INDEX5 = T_DT(LInt_Konto, LInt_Klasse).INDEX5
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).UST_Voranmeldung_Spalte =
                            T_DT(LInt_Konto, LInt_Klasse).UST_VORANMELDUNG_SPALTE
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).UST_Voranmeldung_Kennung =
                            T_DT(LInt_Konto, LInt_Klasse).UST_VORANMELDUNG_KENNUNG

                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).UST_Jahresmeldung_Spalte =
                            T_DT(LInt_Konto, LInt_Klasse).UST_JAHRESMELDUNG_SPALTE
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).UST_Jahresmeldung_Kennung =
                            T_DT(LInt_Konto, LInt_Klasse).UST_JAHRESMELDUNG_KENNUNG

                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Pos_Gliederung = T_DT(LInt_Konto, LInt_Klasse).POS_GLIEDERUNG

                    ' As in the old conversion, ad_ID is reset to 0 for every account.
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).ad_ID = 0

                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Reserve1 = T_DT(LInt_Konto, LInt_Klasse).RESERVE1

                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Reserve2 = T_DT(LInt_Konto, LInt_Klasse).RESERVE2

                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Online = T_DT(LInt_Konto, LInt_Klasse).ONLINE
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Bank = T_DT(LInt_Konto, LInt_Klasse).BANK
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).BLZ = T_DT(LInt_Konto, LInt_Klasse).BLZ
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).IBAN = T_DT(LInt_Konto, LInt_Klasse).IBAN
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).BIC = T_DT(LInt_Konto, LInt_Klasse).BIC
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Kontonummer = T_DT(LInt_Konto, LInt_Klasse).KONTONUMMER
                    'Neu Bankingtexte usw
                    '
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).BankingPinTan = T_DT(LInt_Konto, LInt_Klasse).KENNUNG1
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).BankingPinTan_Text = T_DT(LInt_Konto, LInt_Klasse).KENNUNG1_TEXT
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).BankingPinTan_User = T_DT(LInt_Konto, LInt_Klasse).KENNUNG1_USER
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Kennwort = T_DT(LInt_Konto, LInt_Klasse).KENNUNG1_KENNWORT
                    '
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).BankingHBCI = T_DT(LInt_Konto, LInt_Klasse).BankingHBCI
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).BankingHBCI_Text = T_DT(LInt_Konto, LInt_Klasse).KENNUNG2_TEXT
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).BankingHBCI_User = T_DT(LInt_Konto, LInt_Klasse).KENNUNG2_USER
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).BankingHBCI_Kennwort = T_DT(LInt_Konto, LInt_Klasse).KENNUNG2_KENNWORT
                    '
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).BankingDTA = T_DT(LInt_Konto, LInt_Klasse).BankingDTA
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).BankingDTA_Text = T_DT(LInt_Konto, LInt_Klasse).KENNUNG3_TEXT
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).BankingDTA_User = T_DT(LInt_Konto, LInt_Klasse).KENNUNG3_USER
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).BankingDTA_Kennwort = T_DT(LInt_Konto, LInt_Klasse).KENNUNG3_KENNWORT
                    '
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Kennung4 = T_DT(LInt_Konto, LInt_Klasse).KENNUNG4 <> 0
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Kennung4_Text = T_DT(LInt_Konto, LInt_Klasse).KENNUNG4_TEXT
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Kennung4_User = T_DT(LInt_Konto, LInt_Klasse).KENNUNG4_USER
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Kennung4_Kennwort = T_DT(LInt_Konto, LInt_Klasse).KENNUNG4_KENNWORT

                    ' Format 706 stores no totals, savings flag or lock flag. Every account starts
                    ' with zero totals and is neither a savings account nor locked.
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Summe_Soll = 0.0
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Summe_Haben = 0.0
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).Sparkonto = False
                    FIMANKontenplan.KontoDB(LInt_Konto, LInt_Klasse).KontoSperre = False
                Next
            Next

        Catch LExc_Error As Exception
            Fehler.Anzeige("ERROR", "KontenplanDatenbank_konvertieren_aus_Format706", LExc_Error, LExc_Error.Message, True, True)
        End Try
    End Sub

#End Region

#Region "AutoStart"

    Public Sub AutoStart_Aufruf(Browser As WebBrowser,
                                panVerlaufsanzeige As Help.Verlaufsanzeige,
                                LvProtokoll As ListView, BtnAbbrechen As Button)
        ' Loaded before the autostart flag and script file name below are read.
        ScriptEditorModul.ScriptParameter_laden()
        HelperModul.Info_Zeile("INFO", "Autostart-Module aufrufen", "", False)

        If ScriptEditorModul.GBoo_ScriptAutostart Then
            'Script vorhanden, darf doch aufgerufen werden
            ScriptEditorModul.ScriptLoad(ScriptEditorModul.GStr_ScriptDatei_Autostart)
            ScriptEditorModul.ScriptRUN(Browser, panVerlaufsanzeige, LvProtokoll, BtnAbbrechen)
        End If
    End Sub

#End Region

#Region "Jahr_Anlegen2"
    ''' <summary>
    ''' Creates the client folder and its Documents subfolder. If the year is created, the profile,
    ''' account types and opening-balance accounts are set up and the year is saved. With
    ''' LBoo_ebk_anlegen set, the opening balance booking form is opened as well.
    ''' </summary>
    Public Sub Jahr_Anlegen2(ByVal LStr_Buchungsjahr As String, LBoo_ebk_anlegen As Boolean,
                             ByVal LvFehler As ListView, LBoo_Neuanlage As Boolean)
        Dim LStr_Laufwerk As String
        If Not Aktien_Modul.GBoo_Aktien_Anzeige Then
            HelperModul.Info_Zeile("DEBUG", "--- FIBU_Modul:AKTIEN_Datenbank_oeffnen/Jahr_Anlegen2 ---", "", False)

            ' The server returned here is stored in GSQLServer, which BuchungsJahr_speichernDB
            ' uses further down.
            FIMANDatenbank.GSQLServer = AKTIEN_Datenbank_oeffnen(False, False,
                                                                 ENU_FORMMODULE.AktienKurse_EinzelAbfrage, LBoo_Neuanlage)
        End If

        Try

            ' The first two characters of the client path are taken as the drive for ChDrive.
            LStr_Laufwerk = Left(FIMANMandant.MandantListe(FIMANMandant.GInt_Mandanten_NR).MANDANTEN_PFAD, 2)
            MStr_Pfad = QualifyPath((Trim(FIMANMandant.MandantListe(FIMANMandant.GInt_Mandanten_NR).MANDANTEN_PFAD)))
            FIMANMandant.GStr_Pfad = MStr_Pfad
            MStr_Pfad = (MStr_Pfad & FIMANMandant.MandantListe(FIMANMandant.GInt_Mandanten_NR).MANDANTEN_NAME)

            ' Dir returns the folder name only if the folder exists. A case-insensitive mismatch
            ' means the client folder is missing and gets created.
            If UCase(Dir(MStr_Pfad, FileAttribute.Directory)) <> UCase(
                FIMANMandant.MandantListe(FIMANMandant.GInt_Mandanten_NR).MANDANTEN_NAME) Then
                If IO.Path.VolumeSeparatorChar = ":"c Then ChDrive(QualifyPath(LStr_Laufwerk))
                MkDir(MStr_Pfad)
            Else
                HelperModul.Agenten_Speak("Anlegen", "Diesen Mandanten gibt es bereits !")
            End If

            MStr_Pfad = QualifyPath(MStr_Pfad)
            FIMANMandant.GMandant.Datenpfad = MStr_Pfad

            Dim LStr_User_Documents_Pfad As String = FIMANMandant.GMandant.Datenpfad & QualifyPath("Documents")

            If FileIO.FileSystem.DirectoryExists(LStr_User_Documents_Pfad) Then
                FIMANMandant.GMandant.Datenpfad_Dokumente = LStr_User_Documents_Pfad
            Else
                Try
                    My.Computer.FileSystem.CreateDirectory(LStr_User_Documents_Pfad)
                    FIMANMandant.GMandant.Datenpfad_Dokumente = LStr_User_Documents_Pfad
                Catch LExc_Err As Exception
                    Fehler.Anzeige("ERROR", "EIGENE_DATEIEN-Dokumente_PFAD_anlegen", LExc_Err, LExc_Err.Message, True, True)
                    ' If the Documents folder cannot be created, documents go to the client data
                    ' path.
                    FIMANMandant.GMandant.Datenpfad_Dokumente = FIMANMandant.GMandant.Datenpfad
                End Try
            End If

            MBoo_Anlegen = Jahr_Anlegen(LStr_Laufwerk, MStr_Pfad, FIMANMandant.GStr_Mandanten_Anlegen_Jahr)
            If MBoo_Anlegen Then
                '-- Neuanlage / Wechsel des Mandanten
                HelperModul.Info_Zeile("INFO", "Mandanten anlegen", "", False)


                ' The flag stays set while the profile and opening-balance dialogs are shown and
                ' is cleared after both.
                FIMANParameter.GBoo_Modale_Ansicht = True
                HelperModul.Hauptmenue_MDIForm_Refresh()
                Mandanten_Profil.ShowDialog()
                Main_Grundwerte_Festlegung_FIBU()
                ' 0 selects private account types and 1 commercial ones. Any other value sets up
                ' no account types.
                If FIMANParameter.GInt_Menues_anzeigen_FIBU_Nutzung = 0 Then
                    KontenArten_Privat()
                ElseIf FIMANParameter.GInt_Menues_anzeigen_FIBU_Nutzung = 1 Then
                    KontenArten_Gewerblich()
                End If
                Kontenarten_speichern(FIMANParameter.GStr_BuchungsJahr)
                For LInt_Klasse As Integer = 0 To GCInt_Max_Klasse
                    FIMANKontenplan.KontoDB = KontenplanDatenbank_laden(FIMANKontenplan.KontoDB, FIMANParameter.GStr_BuchungsJahr, LInt_Klasse, FIMANDatenbank.GSQLServer)
                Next
                KontenplanDatenbank_speichern_komplett_neu(FIMANParameter.GStr_BuchungsJahr, FIMANDatenbank.GSQLServer)
                ' ------------------------------------------------------

                HelperModul.Info_Zeile("INFO", "Eröffnungsbilanz-Konten anlegen", "", False)

                Systemkonten_festlegen.ShowDialog()
                FIMANParameter.GBoo_Modale_Ansicht = False

                GInt_AbSchluss = 2 ' egal, nur zur Abklärung
                ' Saves the year with the server opened above, before the access codes are saved.
                BuchungsJahr_speichernDB(FIMANParameter.GStr_BuchungsJahr, True, FIMANDatenbank.GSQLServer)

                Zugriffe_Modul.Code_Save()

                If LBoo_ebk_anlegen Then
                    ' These flags are set before Menue_Update so the menu shows a loaded client
                    ' before the opening balance booking form opens.
                    FIMANMandant.GBoo_Mandanten_geladen = True
                    FIMANParameter.GBoo_ProgrammGeStartet = True
                    Menue_Update()
                    GBoo_Exist = True
                    Auf_einen_Blick_Modul.Auf_einen_Blick_Menue_Währungs_Anzeige_auflisten()
                    EBK_Buchen_zeigen()
                End If
            End If
            ' Clears the info line.
            HelperModul.Info_Zeile("", "", "", False)
        Catch LExc_Error As Exception
            Fehler.Anzeige("ERROR", "Jahr_Anlegen2", LExc_Error, LExc_Error.Message, True, True)
        End Try

    End Sub
#End Region

#Region "Last_loeschen"
    Public Sub lastbuchen_loeschen()
        Dim LInt_Last As Integer
        ' Moves entries 1 to 16 down by one, so entry 0 is dropped. The array needs an upper bound
        ' of at least 16. Entry 16 is not cleared, so afterwards positions 15 and 16 hold the same
        ' booking.
        For LInt_Last = 0 To 15
            VT_letzte_Buchungen(LInt_Last) = VT_letzte_Buchungen(LInt_Last + 1)
        Next
    End Sub
#End Region

#Region "Konto_laden"
    ''' <summary>
    ''' Öffnet die Buchungsdatei eines Kontos im Buchungsjahr
    ''' </summary>
    Public Sub RelKonto(ByVal LStr_Jahr As String, ByVal LStr_Konto As String, ByVal LInt_FileNummer As Integer)

        Dim LStr_File As String
        ' The file number is closed first so the same number can be reopened for another account.
        FileClose(LInt_FileNummer)
        FIMANMandant.GStr_Pfad = QualifyPath(FIMANMandant.GStr_Pfad)

        ' Only LeftS(LStr_Konto, 7) of the account goes into the file name, prefixed with "F" and
        ' ending in ".KON". The file sits in the folder for the client and the year.
        LStr_File = (Trim(FIMANMandant.GStr_Pfad & QualifyPath(FIMANMandant.GStr_Mandant_Name) & QualifyPath(Helper.Trim(LStr_Jahr)) & "F" &
                          (LeftS(LStr_Konto, 7))) & ".KON")
        ' The record length must match T_Gebucht, or Random access reads records at the wrong
        ' positions.
        MInt_RecordLen = Len(T_Gebucht)
        Try
            FileOpen(LInt_FileNummer, LStr_File, OpenMode.Random, , , MInt_RecordLen)
            ' "/" gives a Double, which is rounded when stored in the Integer. For example, a file
            ' of 1000 bytes with a record length of 100 holds 10 bookings. The check skips the
            ' division when the record length is 0.
            If MInt_RecordLen <> 0 Then GInt_Buchungen_im_Konto = LOF(LInt_FileNummer) / MInt_RecordLen
        Catch LExc_Error As Exception
            Fehler.Anzeige("ERROR", "RELKONTO", LExc_Error, LExc_Error.Message, True, True)
            ' If the file cannot be opened, the account counts as having no bookings.
            GInt_Buchungen_im_Konto = 0
        End Try
    End Sub
#End Region

#Region "Eröffnungsbilanz_speichern2"
    ''' <summary>
    ''' Saves the year with the opening balance, closes the forms and leaves no client or year
    ''' loaded.
    ''' </summary>
    Public Sub EBK_speichern2(ByVal LStr_Buchungsjahr As String)

        HelperModul.OKON()
        ' Must be 2 before saving, per the existing note that booking is then possible.
        GInt_AbSchluss = 2 ' -> jetzt kann gebucht werden
        BuchungsJahr_speichernDB(FIMANParameter.GStr_BuchungsJahr, True, FIMANDatenbank.GSQLServer)
        formen_schliessen()

        ' After saving, the year and client are unloaded: the flags are cleared and the year name
        ' is emptied.
        GBoo_Exist = False
        GInt_AbSchluss = 0
        FIMANParameter.GStr_BuchungsJahr = ""
        FIMANMandant.GBoo_Mandanten_geladen = False

        ' Runs after the flags are cleared, so the menu matches the unloaded state.
        Menue_Update()
        HelperModul.OKOFF()

        Auf_einen_Blick.Close()
        Eröffnungsbilanz_Buchen.Close()
    End Sub
#End Region

End Module
