Imports System.IO
Imports System.Threading
Imports FIMAN.Konstante
Imports FIMAN.Protokoll_Modul
Imports FIMAN.Zugriffe_Modul
Imports FIMAN.Kontenplan
Imports FIMAN.FIMAN_TAB
Imports FIMAN.MODUL_Dokumentation
Imports FIMAN.MODUL_Projektverwaltung
Imports System.DirectoryServices
Imports FIMAN.FIMAN_DB
Imports System.IO.Path
Imports System.Web
Imports FIMAN.MODUL_Aktienverwaltung
Imports FIMAN.Zinsen_Modul
Imports FIMAN.MODUL_Bilanz
Imports FIMAN.Bilanz_Modul
Imports FIMAN.Steuern_Modul
Imports FIMAN.ZugangsModul
Imports FIMAN.Datatypes
Imports FIMAN.FIMAN_Datei
Module HelperModul
    Public Enum ZAHLFORMAT_ART
        KOMMA = 0
        PUNKT = 1
    End Enum

    ''' <summary>
    ''' Programm_Ende refuses to exit while GBoo_Berechnung_läuft is True, so set it around long
    ''' calculations and clear it on every exit path.
    ''' </summary>
    Public GBoo_Berechnung_läuft As Boolean = False
    Public GBoo_Programm_Ende As Boolean = False
    Public GBoo_Programm_Ende_Option As Boolean = False
    Public GBoo_Berechnungs_Abbruch As Boolean = False

    Public Const CDou_Euro As Double = 1.95583

    Public GEnu_Zahlformat_Art As ZAHLFORMAT_ART

    ''' <summary>Milliseconds since the system started (the Windows DLL is not to be had here).</summary>
    Public Function GetTickCount() As Long
        Return Environment.TickCount
    End Function

    ''' <summary>
    ''' Bounds 0 to 25 give 26 slots. File_Endungen_festlegen fills 0 to 20.
    ''' </summary>
    Public FStr_pattern_name(25) As String
    Public FStr_pattern(25) As String


    Public Sub SplashScreen_anzeigen()
        SplashScreenFIMAN.Show()
        SplashScreenFIMAN.Refresh()
    End Sub
    Public Sub SplashScreen_schliessen()
        SplashScreenFIMAN.Close()
    End Sub
    ''' <summary>
    ''' Returns the chosen full path, or "" when the dialog is cancelled.
    ''' </summary>
    Public Function Save_File(LStr_Titel As String, LStr_Filter As String, LStr_Pfad As String) As String
        Dim DateiDialogBox As New SaveFileDialog
        Dim DateiAuswahl As DialogResult
        ' A non-empty filter must end with "|" before the catch-all pair is appended. "Text|*.txt"
        ' becomes "Text|*.txt|Alle Dateien|*.*". Without the separator, the pairs no longer line
        ' up and the dialog rejects the filter. An empty filter yields only the catch-all entry.
        If LStr_Filter <> "" Then
            If Helper.RightS(LStr_Filter, 1) <> "|" Then
                LStr_Filter = LStr_Filter & "|"
            End If
        End If
        With DateiDialogBox
            .Title = LStr_Titel
            .InitialDirectory = LStr_Pfad
            .Filter = LStr_Filter & "Alle Dateien|*.*"
            .SupportMultiDottedExtensions = True
        End With
        DateiAuswahl = DateiDialogBox.ShowDialog()
        If DateiAuswahl = System.Windows.Forms.DialogResult.OK Then
            Return DateiDialogBox.FileName
        Else
            Return ""
        End If
    End Function
    Public Function ExistFolder(Path As String) As Boolean
        Return My.Computer.FileSystem.DirectoryExists(Path)
    End Function
    ''' <summary>
    ''' Returns 0 for empty, Nothing or non-numeric text, so a result of 0 cannot tell bad input
    ''' from a real zero. Parsing follows the current culture.
    ''' </summary>
    Public Function ConvertToDouble(LStr_Text As String) As Double
        Dim LDou_Wert As Double = 0
        If Not IsNumeric(LStr_Text) Then Return 0
        LDou_Wert = Convert.ToDouble(LStr_Text)
        Return LDou_Wert
    End Function
    ''' <summary>
    ''' Non-numeric, empty or Nothing text returns 0. Parsing follows the current culture.
    ''' </summary>
    Public Function ConvertToLong(LStr_Text As String) As Long
        Dim LLon_Wert As Long = 0
        If Not IsNumeric(LStr_Text) Then Return 0
        LLon_Wert = Convert.ToInt64(LStr_Text)
        Return LLon_Wert
    End Function
    ''' <summary>
    ''' Whole numbers in Int32 range go through TryParse. Everything else that IsNumeric accepts
    ''' goes through Val, which ignores culture and stops at the first character it cannot read.
    ''' With a comma decimal culture, "1,5" passes IsNumeric, fails TryParse and Val returns 1.
    ''' Out-of-range text such as "3000000000" reaches Val, and assigning its result to Integer
    ''' throws OverflowException, which is not caught here.
    ''' </summary>
    Public Function ConvertToInteger(LStr_Text As String) As Integer
        Dim LInt_Wert As Integer = 0
        Dim LIntWert As Integer = 0
        If Not IsNumeric(LStr_Text) Then Return 0
        If Integer.TryParse(LStr_Text, LIntWert) Then
            LInt_Wert = Convert.ToInt32(LStr_Text)
        Else
            LInt_Wert = Val(LStr_Text)
        End If
        Return LInt_Wert
    End Function
    ''' <summary>
    ''' Same rules as the String overload. Nothing and DBNull fail IsNumeric and return 0.
    ''' </summary>
    Public Function ConvertToInteger(LStr_Text As Object) As Integer
        Dim LInt_Wert As Integer = 0
        Dim LIntWert As Integer = 0
        If Not IsNumeric(LStr_Text) Then Return 0
        If Integer.TryParse(LStr_Text, LIntWert) Then
            LInt_Wert = Convert.ToInt32(LStr_Text)
        Else
            LInt_Wert = Val(LStr_Text)
        End If
        Return LInt_Wert
    End Function
    ''' <summary>
    ''' Convert.ToInt32 rounds to the nearest integer, ties to even, so 2.5 gives 2 and 3.5 gives 4.
    ''' NaN or values outside Int32 range throw, are caught, and return 0.
    ''' </summary>
    Public Function ConvertToInteger(LDou_Wert As Double) As Integer
        Dim LInt_Wert As Integer = 0
        Try
            LInt_Wert = Convert.ToInt32(LDou_Wert)
        Catch ex As Exception

        End Try
        Return LInt_Wert
    End Function
    Public Function ConvertToSingle(LStr_Text As String) As Single
        Dim LSng_Wert As Single = 0
        If Not IsNumeric(LStr_Text) Then Return 0
        LSng_Wert = Convert.ToSingle(LStr_Text)
        Return LSng_Wert
    End Function
    ''' <summary>
    ''' "-1" and "1" map to True, because -1 is the Visual Basic value of True, and "0" maps to
    ''' False. Any other text must be "True" or "False" in any case, otherwise the result is False.
    ''' Empty and Nothing also give False.
    ''' </summary>
    Public Function ConvertToBoolean(LStr_Text As String) As Boolean
        Dim LBoo_Wert As Boolean = False
        Select Case Helper.Trim(LStr_Text)

            Case "-1", "1"
                LStr_Text = "True"
            Case "0"
                LStr_Text = "False"

        End Select
        Try
            LBoo_Wert = Convert.ToBoolean(LStr_Text)
        Catch ex As Exception
            LBoo_Wert = False
        End Try
        Return LBoo_Wert
    End Function
    ''' <summary>
    ''' "0", empty and unparseable text all return Nothing, which is Date.MinValue (01.01.0001), so
    ''' callers should test against Nothing. Parsing follows the current culture.
    ''' </summary>
    Public Function ConvertToDate(LStr_Text As String) As Date
        Dim LDat_Datum As Date = Nothing
        Select Case Helper.Trim(LStr_Text)

            Case "0"
                LStr_Text = Nothing

        End Select
        Try
            LDat_Datum = Convert.ToDateTime(LStr_Text)
        Catch ex As Exception
            LDat_Datum = Nothing
        End Try
        Return LDat_Datum
    End Function

    ''' <summary>
    ''' Left returns "" for Nothing and the whole string when LInt_Laenge exceeds its length. A
    ''' negative length throws.
    ''' </summary>
    Public Function LeftS(LStr_Text As String, LInt_Laenge As Integer) As String
        Return Microsoft.VisualBasic.Left(LStr_Text, LInt_Laenge)
    End Function
    Public Sub File_Endungen_festlegen()
        Try

            FStr_pattern(0) = "*.SBK"
            FStr_pattern_name(0) = "Schlußbilanz (*.SBK)"

            FStr_pattern(1) = "*.AFA"
            FStr_pattern_name(1) = "Abschreibung (*.AFA)"

            FStr_pattern(2) = "*.TER"
            FStr_pattern_name(2) = "Termin (*.TER)"

            FStr_pattern(3) = "*.OP*"
            FStr_pattern_name(3) = "Offene Posten (*.OP*)"

            FStr_pattern(4) = "*.DBK"
            FStr_pattern_name(4) = "Adressen (*.DBK)"

            FStr_pattern(5) = "*.IDX"
            FStr_pattern_name(5) = "Adressen (*.IDX)"

            FStr_pattern(6) = "*.REC"
            FStr_pattern_name(6) = "Rechnungen (*.REC)"

            FStr_pattern(7) = "*.MDB"
            FStr_pattern_name(7) = "Access (*.MDB)"

            FStr_pattern(8) = "*.KPL"
            FStr_pattern_name(8) = "Kontenplan (*.KPL)"

            FStr_pattern(9) = "*.PRO"
            FStr_pattern_name(9) = "Projektverwaltung (*.MDB)"

            FStr_pattern(10) = "*.ART"
            FStr_pattern_name(10) = "Kontenarten (*.ART)"

            FStr_pattern(11) = "*.TAB"
            FStr_pattern_name(11) = "Tabellen (*.TAB)"

            FStr_pattern(12) = "*.TXT"
            FStr_pattern_name(12) = "Text-Dateien (*.TXT)"

            FStr_pattern(13) = "*.BAB"
            FStr_pattern_name(13) = "BAB (*.BAB)"

            FStr_pattern(14) = "*.RIF"
            FStr_pattern_name(14) = "BMAN (*.RIF)"

            FStr_pattern(15) = "*.BMP"
            FStr_pattern_name(15) = "Bilder (*.BMP)"

            FStr_pattern(16) = "*.UME"
            FStr_pattern_name(16) = "Umsatzsteuererklärung (*.UME)"

            FStr_pattern(17) = "*.UMV"
            FStr_pattern_name(17) = "Umsatzsteuervoranmeldung (*.UMV)"

            FStr_pattern(18) = "*.LIQ"
            FStr_pattern_name(18) = "Wochenliquiditätspl. (*.LIQ)"

            FStr_pattern(19) = "*.FIM"
            FStr_pattern_name(19) = "Lizenz-Dateien (*.FIM)"

            FStr_pattern(20) = "*.*"
            FStr_pattern_name(20) = "alles (*.*)"
            ' GInt_Pattern_Anz holds the last used index (20), not the number of entries (21).
            GInt_Pattern_Anz = 20

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "File_Endungen_festlegen", ex, ex.Message, True, True, False)
        End Try
    End Sub
    ''' <summary>
    ''' Monate_festlegen must have filled indexes 1 to 12 first; index 0 is never read.
    ''' </summary>
    Public Sub Monate_auflisten(cboMonat As ComboBox)
        Dim LInt_Zähler As Integer
        cboMonat.Items.Clear()
        For LInt_Zähler = 1 To 12
            cboMonat.Items.Add(FIMANParameter.GStrF_Monate(LInt_Zähler))
        Next
    End Sub
    Public Sub Monate_festlegen()
        Try
            'Initialisierung Monate
            FIMANParameter.GStrF_Monate(1) = "Januar"
            FIMANParameter.GStrF_Monate(2) = "Februar"
            FIMANParameter.GStrF_Monate(3) = "März"
            FIMANParameter.GStrF_Monate(4) = "April"
            FIMANParameter.GStrF_Monate(5) = "Mai"
            FIMANParameter.GStrF_Monate(6) = "Juni"
            FIMANParameter.GStrF_Monate(7) = "Juli"
            FIMANParameter.GStrF_Monate(8) = "August"
            FIMANParameter.GStrF_Monate(9) = "September"
            FIMANParameter.GStrF_Monate(10) = "Oktober"
            FIMANParameter.GStrF_Monate(11) = "November"
            FIMANParameter.GStrF_Monate(12) = "Dezember"

            FIMANParameter.GStrF_Quartal(1) = "QuartI"
            FIMANParameter.GStrF_Quartal(2) = "QuartII"
            FIMANParameter.GStrF_Quartal(3) = "QuartIII"
            FIMANParameter.GStrF_Quartal(4) = "QuartIV"

            FIMANParameter.GIntF_MonatsLaenge(1) = 31
            ' February is fixed at 28 here; leap years are handled only by MaxMonatsTag.
            FIMANParameter.GIntF_MonatsLaenge(2) = 28
            FIMANParameter.GIntF_MonatsLaenge(3) = 31
            FIMANParameter.GIntF_MonatsLaenge(4) = 30
            FIMANParameter.GIntF_MonatsLaenge(5) = 31
            FIMANParameter.GIntF_MonatsLaenge(6) = 30
            FIMANParameter.GIntF_MonatsLaenge(7) = 31
            FIMANParameter.GIntF_MonatsLaenge(8) = 31
            FIMANParameter.GIntF_MonatsLaenge(9) = 30
            FIMANParameter.GIntF_MonatsLaenge(10) = 31
            FIMANParameter.GIntF_MonatsLaenge(11) = 30
            FIMANParameter.GIntF_MonatsLaenge(12) = 31
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Monate_festlegen", ex, ex.Message, True, True, False)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the last day of the month as text. A month outside 1 to 12 returns "1". The year
    ''' string is converted implicitly, so a non-numeric year throws. Examples: (2, "2024") gives
    ''' "29" and (2, "1900") gives "28".
    ''' </summary>
    Public Function MaxMonatsTag(LInt_BuchungsMonat As Integer, LStr_BuchungsJahr As String) As String
        Dim LStr_Ergebnis As String = "1"
        Select Case LInt_BuchungsMonat

            Case 1, 3, 5, 7, 8, 10, 12
                LStr_Ergebnis = "31"
            Case 2
                Select Case Date.IsLeapYear(LStr_BuchungsJahr)

                    Case True
                        LStr_Ergebnis = "29"
                    Case False
                        LStr_Ergebnis = "28"

                End Select
            Case 4, 6, 9, 11
                LStr_Ergebnis = "30"

        End Select
        Return LStr_Ergebnis
    End Function
    Public Function IEVersion() As String
        Dim lsVersion As String = ""
        Using regkey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Internet Explorer", False)
            If Not IsNothing(regkey) Then
                lsVersion = regkey.GetValue("Version")
            End If
        End Using
        Return lsVersion
    End Function
    Public Function IEVersionInfo() As Version
        Dim stIEVersion As String = IEVersion()
        ' Version needs two to four numeric parts, so malformed text throws. Empty text returns
        ' Nothing.
        If stIEVersion.Length > 0 Then
            Return New Version(stIEVersion)
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' The HTML text conversion under its short name: Help and FENROLORSettings, both imported,
    ''' name it alike; the program's one conversion is FENROLORSettings.HTML_Wandler.
    ''' </summary>
    Public Function HTML_Wandler(LStr_Text As String) As String
        Return FENROLORSettings.HTML_Wandler(LStr_Text)
    End Function
    ''' <summary>The .NET runtime the program runs on, for the info box.</summary>
    Public Function NetFramework() As String
        Return System.Runtime.InteropServices.RuntimeInformation.FrameworkDescription & " (CLR " & Environment.Version.ToString() & ")"
    End Function
    Public Sub Boot_Suche()
        Dim LStr_Pfad As String = ""
        Dim IEVersion As Version
        Try
            LStr_Pfad = Helper.QualifyPath(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments))
        Catch ex As Exception
            LStr_Pfad = Helper.QualifyPath(Konstante.BootPfad)
            Fehler.Anzeige("ERROR", "EIGENE_DATEIEN_PFAD_ermitteln", ex, ex.Message, True, True, False)
        End Try
        ' The folder name is appended directly, so the qualified path must already end with a
        ' separator.
        LStr_Pfad = LStr_Pfad & "FIMAN"
        If Microsoft.VisualBasic.FileIO.FileSystem.DirectoryExists(LStr_Pfad) Then
            FIMANMandant.GMandant.Boot_EigeneDateien = LStr_Pfad
        Else
            Try
                My.Computer.FileSystem.CreateDirectory(LStr_Pfad)
                FIMANMandant.GMandant.Boot_EigeneDateien = LStr_Pfad
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "EIGENE_DATEIEN_PFAD_anlegen", ex, ex.Message, True, True, False)
                FIMANMandant.GMandant.Boot_EigeneDateien = Konstante.BootPfad
            End Try
        End If
        ' Re-qualified once here, so all three branches store the path in the same form.
        FIMANMandant.GMandant.Boot_EigeneDateien = Helper.QualifyPath(FIMANMandant.GMandant.Boot_EigeneDateien)
        IEVersion = IEVersionInfo()
        ' A missing Internet Explorer registry key also counts as too old and shows the blocking
        ' message.
        If IsNothing(IEVersion) OrElse IEVersion.Major < 6 Then
            MsgBox("Die Anwendung erfordert den IE in der Version 6 oder höher, ansonsten könnte es sein, daß nicht alle Funktionen korrekt laufen !")
        ElseIf IsNothing(IEVersion) OrElse IEVersion.Major > 9 Then
            Agenten_Speak("neue Browser-Version", "Es steht ein höherer IE-Browser als Version 9 auf diesem System zur Verfügung. Diese Anwendung wurde damit noch nicht getestet. Es könnte sein, daß nicht alle Funktionen korrekt laufen !", True, True, AgentenSpeakIcons.WARNING)
        End If
    End Sub
    Public Sub StatusLeiste_beschriften()
        If FIMANMandant.GStr_Mandant_Name <> "" Then
            Hauptmenue_MDIForm.tssMandant.Text = FIMANMandant.GStr_Mandant_Name
            Hauptmenue_MDIForm.tssTextbox.Visible = True
        Else
            Hauptmenue_MDIForm.tssMandant.Text = "kein Benutzer geladen"
            Hauptmenue_MDIForm.tssTextbox.Visible = False
        End If
        Hauptmenue_MDIForm.tssWaehrung.Text = FIMANWaehrung.GStr_Währung_Name(Help.Waehrung_Nr)
        Hauptmenue_MDIForm.MicrofonIcon_anzeigen()
    End Sub
    Public Sub Info_Zeile(LStr_ErrorStatus As String, LStr_Text1 As String, Optional LStr_Text2 As String = "", Optional LBoo_ZusatzZeile_anzeigen As Boolean = False)
        Hauptmenue_MDIForm.Info_Zeile(LStr_ErrorStatus, LStr_Text1, LStr_Text2, LBoo_ZusatzZeile_anzeigen)
    End Sub
    ''' <summary>
    ''' Short form: shows LStr_Text1 as an INFO line; without a text it clears the line.
    ''' </summary>
    Public Sub Info_Zeile(Optional LStr_Text1 As String = "")
        Hauptmenue_MDIForm.Info_Zeile("INFO", LStr_Text1)
    End Sub
    ''' <summary>
    ''' OKON() and OKOFF() form a pair that drives the status strip. OKOFF(True) resets only the
    ''' overlay, progress bar and cursor, so mixing the two pairs leaves "Bitte warten ..." in the
    ''' status strip. Every variant does nothing while GBoo_Bitte_warten_anzeigen is False.
    ''' </summary>
    Public Sub OKOFF()
        If FIMANParameter.GBoo_Bitte_warten_anzeigen Then
            Hauptmenue_MDIForm.tssStatus.BackColor = SystemColors.ActiveCaption
            Hauptmenue_MDIForm.tssStatus.Text = "Bereit"
            Hauptmenue_MDIForm.tssStatusWarten.Visible = False
            Call FortschrittsAnzeigeOff()
            Hauptmenue_MDIForm.Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' The Boolean argument only selects this overload; its value is never read.
    ''' </summary>
    Public Sub OKOFF(LBoo_Dummy As Boolean)
        If FIMANParameter.GBoo_Bitte_warten_anzeigen Then
            Try
                StartBildschirm.BitteWarten_Anzeige(False)
                Call FortschrittsAnzeigeOff()
                Hauptmenue_MDIForm.Cursor = Cursors.Default
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "OKOFF", ex, ex.Message, True, True, False)
            End Try
        End If
    End Sub
    Public Sub OKON()
        If FIMANParameter.GBoo_Bitte_warten_anzeigen Then
            Try
                Hauptmenue_MDIForm.tssStatus.BackColor = SystemColors.Info
                Hauptmenue_MDIForm.tssStatus.Text = "Bitte warten ..."
                Hauptmenue_MDIForm.tssStatusWarten.Visible = True
                Hauptmenue_MDIForm.Cursor = Cursors.WaitCursor
                ' Repaints at once, so the busy state is visible before the calling work blocks
                ' the UI thread.
                Hauptmenue_MDIForm.Refresh()
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "OKON", ex, ex.Message, True, True, False)
            End Try
        End If
    End Sub
    Public Sub OKON(LBoo_Dummy As Boolean)
        If FIMANParameter.GBoo_Bitte_warten_anzeigen Then
            Hauptmenue_MDIForm.Cursor = Cursors.WaitCursor
            StartBildschirm.BitteWarten_Anzeige(True)
        End If
    End Sub
    Public Sub FortschrittsAnzeige(LInt_Prozent As Integer)
        Try
            Hauptmenue_MDIForm.tssProgressBar.Visible = True
            ' A value outside the bar's Minimum to Maximum range throws. The exception is caught
            ' and reported as an error rather than clamped.
            Hauptmenue_MDIForm.tssProgressBar.Value = LInt_Prozent
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "FortschrittsAnzeige", ex, ex.Message, True, True, False)
        End Try
    End Sub
    Public Sub FortschrittsAnzeigeOff()
        Hauptmenue_MDIForm.tssProgressBar.Visible = False
    End Sub
    ''' <summary>
    ''' The balloon appears only when the assistant is enabled or
    ''' LBoo_Assistenten_unbedingt_anzeigen is True. The status line receives the text in every
    ''' case.
    ''' </summary>
    Public Sub Agenten_Speak(LStr_Titel As String, LStr_Text As String, Optional LBoo_Weiter_Ansicht As Boolean = False, Optional LBoo_Assistenten_unbedingt_anzeigen As Boolean = False, Optional LEnu_Icon_Nummer As AgentenSpeakIcons = AgentenSpeakIcons.NONE)
        Try
            Dim LStr_Fehlerart As String = "INFO"
            Dim LInt_Anzeigedauer As Integer = 1000
            Dim LBoo_Anzeige As Boolean

            If Help.GBoo_Anzeige_Assistent_Merlin Then
                LBoo_Anzeige = True
            Else
                LBoo_Anzeige = False
            End If
            If LBoo_Assistenten_unbedingt_anzeigen = True Then LBoo_Anzeige = True
            If LBoo_Anzeige Then
                Select Case LEnu_Icon_Nummer

                    Case AgentenSpeakIcons.NONE
                        Hauptmenue_MDIForm.NotifyIcon1.BalloonTipIcon = ToolTipIcon.None
                        LStr_Fehlerart = "Info"

                    Case AgentenSpeakIcons.ERROR
                        Hauptmenue_MDIForm.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
                        LStr_Fehlerart = "ERROR"

                    Case AgentenSpeakIcons.INFO
                        Hauptmenue_MDIForm.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
                        LStr_Fehlerart = "INFO"

                    Case AgentenSpeakIcons.WARNING
                        Hauptmenue_MDIForm.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Warning
                        LStr_Fehlerart = "WARNING"

                End Select
                Hauptmenue_MDIForm.NotifyIcon1.BalloonTipTitle = LStr_Titel
                Hauptmenue_MDIForm.NotifyIcon1.BalloonTipText = LStr_Text
                ' The tray icon must be visible, otherwise no balloon appears.
                Hauptmenue_MDIForm.NotifyIcon1.Visible = True
                Hauptmenue_MDIForm.NotifyIcon1.ShowBalloonTip(LInt_Anzeigedauer)
            End If
            Call Info_Zeile(LStr_Fehlerart, LStr_Text)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Agenten_Speak", ex, ex.Message, True, True, True)
        End Try
    End Sub
    Public Function CopyFile(LStr_SourcePath As String, LStr_DestinationPath As String, LStr_SrcFileName As String, LStr_DestFileName As String, LLon_Datei_Länge As Long, LLon_GesamtLänge As Long, LBoo_Bitte_Warten_anzeigen As Boolean) As Boolean
        Dim LBoo_Ergebnis As Boolean = False
        Dim LInt_Anteil As Integer
        ' When no source file name is given, LStr_SourcePath is used unchanged as the full file
        ' path. The destination is always qualified before LStr_DestFileName is appended.
        If LStr_SrcFileName <> "" Then
            LStr_SourcePath = Helper.QualifyPath(LStr_SourcePath)
        End If
        LStr_DestinationPath = Helper.QualifyPath(LStr_DestinationPath)
        Dim LInt_Prozent As Integer
        ' A missing source is reported with a forced balloon and returns False before any busy
        ' display starts.
        If My.Computer.FileSystem.FileExists(LStr_SourcePath & LStr_SrcFileName) = False Then
            Agenten_Speak("Kopieren", "Diese Datei existiert nicht: " & LStr_SourcePath & LStr_SrcFileName, True, True)
            Return False
        End If
        Const CInt_Prozent_Max As Integer = 255
        If LInt_Prozent <> 0 Then
            LInt_Anteil = (LLon_Datei_Länge * 100) / LLon_GesamtLänge
        End If
        LInt_Prozent += LInt_Anteil
        Call OKON()
        Try
            ' CopyFile does not overwrite, so an existing destination file throws. That exception
            ' is caught and the function returns False.
            My.Computer.FileSystem.CopyFile(LStr_SourcePath & LStr_SrcFileName, LStr_DestinationPath & LStr_DestFileName)
            LBoo_Ergebnis = True
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "CopyFile", ex, ex.Message, True, True, False)
        End Try
        Call OKOFF()
        Return LBoo_Ergebnis
    End Function
    Public Function FileExists(LStr_PathName As String, LStr_FileName As String) As Boolean
        Dim LStr_Dateiname As String
        LStr_Dateiname = Helper.QualifyPath(LStr_PathName) & LStr_FileName
        If My.Computer.FileSystem.FileExists(LStr_Dateiname) Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function Disk_Test2(LStr_Pfad As String, LBoo_Pfadfehler_Meldung As Boolean) As Boolean
        Dim LStr_Datei As String
        Dim LStr_Voll_Pfad As String
        Dim LBoo_Ergebnis As Boolean = False

        LStr_Voll_Pfad = LStr_Pfad

        ' Splits the path at its last separator as the file dialog gives it: "C:\Daten\x.SBK" gives
        ' the path "C:\Daten" and the file "x.SBK", "/daten/kurse.csv" the path "/daten" and "kurse.csv".
        LStr_Pfad = System.IO.Path.GetDirectoryName(LStr_Voll_Pfad)
        LStr_Datei = System.IO.Path.GetFileName(LStr_Voll_Pfad)
        Dim ErgPfad As Boolean = Pfad_Test(LStr_Pfad, LBoo_Pfadfehler_Meldung)
        Dim ErgDatei As Boolean = Helper.Datei_Test(LStr_Pfad, LStr_Datei, LBoo_Pfadfehler_Meldung, Hauptmenue_MDIForm.NotifyIcon1)
        If ErgPfad And ErgDatei Then
            LBoo_Ergebnis = True
        Else
            LBoo_Ergebnis = False
        End If
        Return LBoo_Ergebnis
    End Function
    ''' <summary>
    ''' Only Art values 0, 1 and 2 produce output; any other value returns "". A parse failure is
    ''' reported and also returns "". Empty input becomes today only when LBoo_Korrigieren is True,
    ''' and DateValue parses with the current culture.
    ''' </summary>
    Public Function Datum_Check(LStr_Datum As String, LInt_Art As Integer, Optional LBoo_Korrigieren As Boolean = False) As String
        Dim LStr_Ergebnis As String = ""
        Try


            If LBoo_Korrigieren = True Then
                If Trim(LStr_Datum) = "" Then       'Datum auf Heute setzen
                    LStr_Datum = Format(Now, "dd.MM.yyyy")
                End If
            End If
            LStr_Ergebnis = ""
            If LInt_Art = 0 Then        'Datum (tt.mm.jjjj)
                ' Returns the OLE Automation date serial as text. Str always uses "." as the
                ' decimal point and puts a leading space before non-negative values, so
                ' "01.01.2024" gives " 45292".
                LStr_Ergebnis = Str(DateValue(LStr_Datum).ToOADate)

            ElseIf LInt_Art = 1 Then    ' Datum (tt.mm)
                ' The year is appended and then cut away again. The result is always the first
                ' five characters, so "05.03" stays "05.03".
                LStr_Datum = LeftS(LStr_Datum & "." & FIMANParameter.GStr_BuchungsJahr, 5)
                LStr_Ergebnis = LeftS(LStr_Datum, 5)

            ElseIf LInt_Art = 2 Then
                ' Normalises to two-digit day and month, so "5.3.2024" gives "05.03.2024".
                LStr_Ergebnis = Format(DateValue(LStr_Datum), "dd.MM.yyyy")
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Datum_Check", ex, ex.Message, True, True, False)
        End Try
        Return LStr_Ergebnis
    End Function
    ''' <summary>
    ''' Art values 0 to 2 return the date unchanged, and any other value returns Nothing
    ''' (Date.MinValue). With LBoo_Korrigieren set, a Nothing date becomes Now, including the time
    ''' of day.
    ''' </summary>
    Public Function Datum_Check(LDat_Datum As Date, LInt_Art As Integer, Optional LBoo_Korrigieren As Boolean = False) As Date
        Dim LDat_Ergebnis As Date = Nothing
        Try
            If LBoo_Korrigieren = True Then
                If LDat_Datum = Nothing Then       'Datum auf Heute setzen
                    LDat_Datum = Now
                End If
            End If
            LDat_Ergebnis = Nothing
            If LInt_Art = 0 Then        'Datum (tt.mm.jjjj)
                LDat_Ergebnis = LDat_Datum

            ElseIf LInt_Art = 1 Then    ' Datum (tt.mm)
                LDat_Ergebnis = LDat_Datum

            ElseIf LInt_Art = 2 Then
                LDat_Ergebnis = LDat_Datum
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Datum_Check", ex, ex.Message, True, True, False)
        End Try
        Return LDat_Ergebnis
    End Function
    Public Function Pfad_Test(LStr_Pfad As String, LBoo_Pfadfehler_Meldung As Boolean) As Boolean
        Dim LBoo_Ergebnis As Boolean = False
        Try
            LBoo_Ergebnis = My.Computer.FileSystem.DirectoryExists(LStr_Pfad)
        Catch ex As Exception
            If LBoo_Pfadfehler_Meldung = True Then
                Fehler.Anzeige("ERROR", "Pfad_Test", ex, ex.Message, True, True, False)
            End If
            Return False
        End Try
        Return LBoo_Ergebnis
    End Function
    Public Sub Kein_Zugriff()
        ' The flag is True only while the dialog is open.
        FIMANParameter.GBoo_Modale_Ansicht = True
        ZugangsBerechtigung_fehlt.ShowDialog()
        FIMANParameter.GBoo_Modale_Ansicht = False
    End Sub
    Public Function File_Check(LStr_Filename As String) As Boolean
        LStr_Filename = RTrim(LStr_Filename)
        ' Trailing blanks are trimmed first. A name that is empty after trimming, or longer than
        ' 15 characters, returns False without any message. A leading blank stays and is then
        ' rejected by the blank rule.
        If Len(LStr_Filename) <= 15 And LStr_Filename <> "" Then
            If InStr(1, LStr_Filename, " ") > 0 Then
                MsgBox("Es dürfen keine BLANCK's ' ' vorhanden sein !", MsgBoxStyle.Critical, "Filenamen")
                Return False
            End If
            If InStr(1, LStr_Filename, ".") > 0 Then
                MsgBox("Es darf kein Punkt '.' gesetzt werden !", MsgBoxStyle.Critical, "Filenamen")
                Return False
            End If
            If InStr(1, LStr_Filename, ",") > 0 Then
                MsgBox("Es darf kein Komma ',' vorhanden sein !", MsgBoxStyle.Critical, "Filenamen")
                Return False
            End If
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Pumps messages for the whole interval, so other event handlers, including a repeated click
    ''' on the same control, can run before this returns.
    ''' </summary>
    Public Sub Wait(LLon_Milli_Sekunden As Long)
        Dim LLon_Zeit As Long = GetTickCount()
        Do
            Application.DoEvents()
        Loop Until LLon_Zeit + LLon_Milli_Sekunden < GetTickCount
    End Sub
    Public Sub Application_DoEvents()
        Try
            Application.DoEvents()

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Helper_Modul:Application_DoEvents", ex, ex.Message, True, True, False)
        End Try
    End Sub
    Public Sub Hauptmenue_MDIForm_Refresh()
        Try
            Hauptmenue_MDIForm.Refresh()

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Helper_Modul:Hauptmenue_MDIForm_Refresh", ex, ex.Message, True, True, False)
        End Try
    End Sub
    Public Enum VordergrundArt
        Show
        BringToFront
    End Enum
    Public Sub Vordergrund(frm As Form, Art As VordergrundArt)
        Try
            If Art = VordergrundArt.BringToFront Then
                frm.Show()
                Call Hauptmenue_MDIForm_Refresh()
            ElseIf Art = VordergrundArt.Show Then
                frm.BringToFront()
            End If
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Helper_Modul:Vordergrund", ex, ex.Message, True, True, False)
        End Try
    End Sub
    ''' <summary>
    ''' Only raises the z-order, so a hidden form stays hidden.
    ''' </summary>
    Public Sub Vordergrund(frm As Form)
        frm.BringToFront()
    End Sub
    Public Sub Programm_Ende(LInt_Art As Integer)
        ' While a calculation is flagged as running, nothing closes and only a warning is shown.
        If GBoo_Berechnung_läuft Then
            Call Agenten_Speak("Programmende", "Es laufen noch Berechnungen. Programm wird ansonsten nochmals gestartet.", True, True)
        Else
            FIMAN_DB.GBoo_Datenbank_geoeffnet = False
            ' Close runs the main form's closing logic first; only when the window really closed
            ' (not Abbrechen) does End stop the process immediately.
            Dim LFrm_Hauptmenue As Form = Hauptmenue_MDIForm
            LFrm_Hauptmenue.Close()
            If Not LFrm_Hauptmenue.Visible Then End
        End If
    End Sub
    Public Sub Tip_des_Tages_aufrufen(LInt_Aufruf As Integer, LStr_Message As String)
        Dim LBoo_Anzeige_Tip_des_Tages As Boolean = INIFile.Auslesen("Allgemein", "Tip_des_Tages", True, 0)
        ' 0 always shows the tip dialog modally, and 1 shows it only when the INI switch is on
        ' (default True). 2 shows LStr_Message modelessly without the next-tip button. Any other
        ' value does nothing.
        If LInt_Aufruf = 0 Then
            Tip_des_Tages.Zufall = True
            Tip_des_Tages.ShowDialog()

        ElseIf LInt_Aufruf = 1 Then
            Tip_des_Tages.Zufall = True
            If LBoo_Anzeige_Tip_des_Tages Then Tip_des_Tages.ShowDialog()

        ElseIf LInt_Aufruf = 2 Then
            Tip_des_Tages.lblTipText.Visible = False
            Tip_des_Tages.TxtTipText.Visible = True
            Tip_des_Tages.TxtTipText.Text = LStr_Message
            Tip_des_Tages.btnNaechsterTipp.Visible = False
            Tip_des_Tages.Zufall = False
            Tip_des_Tages.Show()
            Tip_des_Tages.BringToFront()
        End If
    End Sub
    Public Function Zahl_Wandel(LStr_Betrag As String) As String
        Dim LInt_Helfer As Integer
        LInt_Helfer = InStr(LStr_Betrag, ",")
        If LInt_Helfer > 0 Then
            ' Replaces only the first comma with a dot, so "12,50" becomes "12.50".
            LStr_Betrag = LeftS(LStr_Betrag, LInt_Helfer - 1) & "." & Helper.RightS(LStr_Betrag, Len(LStr_Betrag) - LInt_Helfer)
        End If
        Zahl_Wandel = Trim(LStr_Betrag)
    End Function
    ''' <summary>
    ''' Same filter rule as Save_File. Returns "" on cancel.
    ''' </summary>
    Public Function Open_File(LStr_Titel As String, LStr_Filter As String, LStr_Pfad As String) As String
        Dim DateiDialogBox As New OpenFileDialog
        Dim DateiAuswahl As DialogResult
        If LStr_Filter <> "" Then
            If Helper.RightS(LStr_Filter, 1) <> "|" Then
                LStr_Filter = LStr_Filter & "|"
            End If
        End If
        With DateiDialogBox
            .Title = LStr_Titel
            .InitialDirectory = LStr_Pfad
            .Filter = LStr_Filter & "Alle Dateien|*.*"
            .Multiselect = False
            .SupportMultiDottedExtensions = True
        End With
        DateiAuswahl = DateiDialogBox.ShowDialog()
        If DateiAuswahl = System.Windows.Forms.DialogResult.OK Then
            Return DateiDialogBox.FileName
        Else
            Return ""
        End If
    End Function
    Public Sub Pfadauswahl(txtTextbox As TextBox)
        Try
            Einstellungen_Pfadauswahl.Pfadname = txtTextbox.Text
            Einstellungen_Pfadauswahl.ShowDialog()
            If Einstellungen_Pfadauswahl.Pfadname <> "" Then
                ' The text box keeps its value when no path was chosen.
                txtTextbox.Text = Einstellungen_Pfadauswahl.Pfadname
            End If
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "DB_Assistent_suchen: Pfadauswahl", ex, ex.Message, True, True, False)
        End Try
    End Sub
    Public Function Jahresanzeige(LStr_Modul As String) As String
        ' No space before the parenthesis: "Bilanz" with year "2024" and client "A" gives "Bilanz
        ' 2024(A)".
        Return LStr_Modul & " " & FIMANParameter.GStr_BuchungsJahr & "(" & FIMANMandant.GStr_Mandant_Name & ")"
    End Function
    Public Sub BingBlogger(e As System.Windows.Forms.KeyPressEventArgs)
        '! Disable Suche: Enter darf keine Buchstabenfolge erzeugen
        Select Case Asc(e.KeyChar)
            ' Keys.Enter is 13, the same code as the carriage-return character, so only Enter is
            ' swallowed and every other key passes through.
            Case Keys.Enter
                e.Handled = True

        End Select
    End Sub
    Public Function Get_Dateinamen() As String
        Dim LStr_Filename As String = ""
        Try
            Dim DateiDialogBox As New OpenFileDialog
            Dim DateiAuswahl As DialogResult
            With DateiDialogBox
                .Title = "Import-Datei laden ..."
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
                .Filter = "Alle Dateien|*.*"
                .Multiselect = False
                .SupportMultiDottedExtensions = True
            End With
            DateiAuswahl = DateiDialogBox.ShowDialog()
            If DateiAuswahl = System.Windows.Forms.DialogResult.OK Then
                LStr_Filename = DateiDialogBox.FileName
            Else
                LStr_Filename = ""
            End If
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Get_Dateinamen", ex, ex.Message, True, True, False)
        End Try
        Return LStr_Filename
    End Function
    Public Function Get_Datenpfad_Dokumente() As String
        Dim LStr_Pfad As String = Helper.QualifyPath(FIMANMandant.GMandant.Datenpfad) & "Documents"
        If Microsoft.VisualBasic.FileIO.FileSystem.DirectoryExists(LStr_Pfad) Then
            FIMANMandant.GMandant.Datenpfad_Dokumente = LStr_Pfad
        Else
            Try
                My.Computer.FileSystem.CreateDirectory(LStr_Pfad)
                FIMANMandant.GMandant.Datenpfad_Dokumente = LStr_Pfad
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "EIGENE_DATEIEN-Dokumente_PFAD_anlegen", ex, ex.Message, True, True, False)
                FIMANMandant.GMandant.Datenpfad_Dokumente = FIMANMandant.GMandant.Datenpfad
            End Try
        End If
        ' Always returns the Documents path, even after a failed creation. In that case only
        ' Datenpfad_Dokumente falls back to Datenpfad.
        Return LStr_Pfad
    End Function
    Public Function Dokument_darstellen(LInt_JournalID As Integer, LInt_Quelle As Integer, LSQLServer As SQLDatenbank, LMandant As FIMANMandant) As String
        Dim LStr_Dateiname As String = ""
        Try
            Dim FimanDok As FIMANDokumente = FIMANDokumente.Dokumente_vorhanden(LInt_JournalID, LInt_Quelle, LSQLServer, LMandant)
            If FimanDok.Dateiname <> "" Then
                LStr_Dateiname = FimanDok.Titel
            End If
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Dokument_darstellen", ex, ex.Message, True, True, False)
        End Try
        Return LStr_Dateiname
    End Function
    Public Sub Dokumentanzeige_Aufrufen(LInt_ID As Integer, LInt_Quelle As Integer)
        ' Closes any open viewer first, so the properties below are set before it is shown again.
        Call DokumentAnzeige.Close()
        ' Codes above 10 leave without any message; codes 0 to 10 index T_Code.
        If GInt_ZugangsBerechtigungs_Code_Nr > 10 Then Exit Sub
        If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).AUSWERTUNGEN = False Then
            Kein_Zugriff()
            Exit Sub
        End If
        Try
            With DokumentAnzeige
                .DBNR = LInt_ID
                .SQLServer = FIMANDatenbank.GSQLServer
                .Mandant = FIMANMandant.GMandant
                .Quelle = LInt_Quelle
                Fenster_darstellen(DokumentAnzeige, FIMANParameter.GBoo_FensterMDIDarstellung_DokumentAnzeige)
            End With
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "News_verwalten_aufrufen", ex, ex.Message, True, True, False)
        End Try
    End Sub
    Friend Sub Dokument_ButtonAnzeige(BtnDokument As Button, LInt_DokumentenID As Integer, LInt_Quelle As Integer, LSQLServer As SQLDatenbank, LMandant As FIMANMandant)
        Try
            Dim FimanDok As FIMANDokumente = FIMANDokumente.Dokumente_vorhanden(LInt_DokumentenID, LInt_Quelle, LSQLServer, LMandant)
            If FimanDok.Dateiname <> "" Then
                BtnDokument.Visible = True
                ' Tag holds the document ID when a file exists and 0 otherwise.
                BtnDokument.Tag = LInt_DokumentenID
            Else
                BtnDokument.Visible = False
                BtnDokument.Tag = 0
            End If
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Dokument_ButtonAnzeige", ex, ex.Message, True, True, False)
        End Try
    End Sub
    Public Function Verlaufsanzeige_Dummy() As Help.Verlaufsanzeige
        ' Hidden placeholders for callers that require a target control but should display
        ' nothing.
        Return New Help.Verlaufsanzeige With {.PanelName = New Panel, .sichtbar = False}
    End Function
    Public Function Protokoll_DummyLB() As ListBox
        Dim LstProtokoll As New ListBox
        LstProtokoll.Visible = False
        Return LstProtokoll
    End Function
    Public Function Protokoll_DummyLV() As ListView
        Dim LstProtokoll As New ListView
        LstProtokoll.Visible = False
        Return LstProtokoll
    End Function
    Public Sub Fenster_darstellen(Fenster As Form, LBoo_MdiForm As Boolean)
        Try
            If LBoo_MdiForm Then
                Fenster.MdiParent = Hauptmenue_MDIForm
                Fenster.WindowState = FormWindowState.Maximized
            Else
                Fenster.FormBorderStyle = FormBorderStyle.Sizable
                Fenster.MaximizeBox = True
                Fenster.MinimizeBox = True
                Fenster.ControlBox = True
                Fenster.WindowState = FormWindowState.Normal
            End If
            Call Vordergrund(Fenster, VordergrundArt.BringToFront)
            Fenster.Show()
            Call Hauptmenue_MDIForm_Refresh()
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Helper_Modul:Fenster_darstellen", ex, ex.Message, True, True, False)
        End Try
    End Sub
    Public Sub GoLink(LStr_Link As String, WvLinkInhalt As Microsoft.Web.WebView2.WinForms.WebView2)
        Try
            If Helper.Trim(LStr_Link).Length = 0 Then Exit Sub
            ' Only links starting with "www" get a scheme. Other scheme-less text fails in New Uri
            ' and is reported. Blank links return silently.
            If LeftS(LStr_Link, 3) = "www" Then
                LStr_Link = "http://" & LStr_Link
            End If
            WvLinkInhalt.Source = New Uri(LStr_Link)
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Internet_WebView_GoLink", ex, ex.Message, True, True, False)
        End Try
    End Sub
    Public Sub KontenAuflisten(CboKonto As ComboBox)
        Dim LInt_Klasse As Integer, LInt_Zeile As Integer
        CboKonto.Items.Clear()
        FIMANKontenplan.KontoDB = FIBU_Modul.KontenplanDatenbank_laden(FIMANKontenplan.KontoDB, FIMANParameter.GStr_BuchungsJahr, "", FIMANDatenbank.GSQLServer)
        If Not IsNothing(FIMANKontenplan.KontoDB) Then
            ' The class is the outer loop, so entries are grouped by class and then by row.
            ' KontoDB is indexed (row, class) with rows 0 to 330 and classes 0 to 9. Each
            ' unreadable slot writes its own warning to the status line.
            For LInt_Klasse = 0 To 9
                For LInt_Zeile = 0 To 330
                    If Not IsNothing(FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Klasse)) Then
                        If FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Klasse).Konto_belegt = 1 Then
                            CboKonto.Items.Add(FIBU_Modul.Kontoanzeige(LInt_Zeile, LInt_Klasse))
                        End If
                    Else
                        Call Info_Zeile("Warning", "Das Konto (Zeile:" & LInt_Zeile.ToString & " / Klasse:" & LInt_Klasse.ToString & " ) kann nicht gelesen werden.")
                    End If
                Next LInt_Zeile
            Next LInt_Klasse
        End If
    End Sub
    ''' <summary>
    ''' Compares the exact German message text of the exception. A different UI language or wording
    ''' falls through to the final branch, which shows an error dialog. Returns "" for every listed
    ''' message and otherwise returns LStr_Text_Internet unchanged.
    ''' </summary>
    Public Function iNetReadFile_Fehler(LStr_Link As String, LStr_Text_Internet As String, ex As Exception) As String
        ' A 404 is cleared silently with no log entry.
        If ex.Message = "Der Remoteserver hat einen Fehler zurückgegeben: (404) Nicht gefunden." Then
            LStr_Text_Internet = "" 'error bei WKN
        ElseIf ex.Message = "Die Anfrage wurde abgebrochen: Die Verbindung wurde unerwartet getrennt." Then
            LStr_Text_Internet = ""
            ' Logging is skipped while a debugger is attached.
            If Debugger.IsAttached = False Then Call FIMANLogging.WriteErrorLog("WARNING", "Webseite kann nicht aufgerufen werden:" & LStr_Link, ex)
        ElseIf ex.Message = "Die Anfrage wurde abgebrochen: Die Verbindung wurde unerwartet getrennt.." Then
            LStr_Text_Internet = ""
            If Debugger.IsAttached = False Then Call FIMANLogging.WriteErrorLog("WARNING", "Webseite kann nicht aufgerufen werden:" & LStr_Link, ex)
        ElseIf ex.Message = "Der Remoteserver hat einen Fehler zurückgegeben: (308) Permanent Redirect." Then
            LStr_Text_Internet = ""
            If Debugger.IsAttached = False Then Call FIMANLogging.WriteErrorLog("WARNING", "Webseite kann nicht aufgerufen werden:" & LStr_Link, ex)
        ElseIf ex.Message = "Die zugrunde liegende Verbindung wurde geschlossen: Die Verbindung wurde unerwartet getrennt.." Then
            LStr_Text_Internet = ""
            If Debugger.IsAttached = False Then Call FIMANLogging.WriteErrorLog("WARNING", "Webseite kann nicht aufgerufen werden:" & LStr_Link, ex)
        ElseIf ex.Message = "Der Remoteserver hat einen Fehler zurückgegeben: (403) Unzulässig." Then
            LStr_Text_Internet = ""
            If Debugger.IsAttached = False Then Call FIMANLogging.WriteErrorLog("WARNING", "Webseite kann nicht aufgerufen werden (403):" & LStr_Link, ex)
        ElseIf ex.Message = "Die Verbindung mit dem Remoteserver kann nicht hergestellt werden." Then
            LStr_Text_Internet = ""
            If Debugger.IsAttached = False Then Call FIMANLogging.WriteErrorLog("WARNING", "Die Verbindung mit dem Remoteserver kann nicht hergestellt werden:" & LStr_Link, ex)
        Else
            If Debugger.IsAttached = False Then Call Fehler.Anzeige("ERROR", "iNetReadFile_async", ex, ex.Message & " Link:" & LStr_Link, True, True, False)
        End If
        Return LStr_Text_Internet
    End Function
    ''' <summary>
    ''' Matches by substring and the first matching branch wins, so the order matters. The longer
    ''' "System.InvalidOperationException: The ConnectionString ..." text must be tested before the
    ''' shorter "The ConnectionString ..." text, or both would take the second branch.
    ''' </summary>
    Public Sub iNetReadFile_Fehler(LStr_FehlerOrt As String, LStr_Fehler As String, Protokoll As FIMANProtokoll, LStr_URL As String)
        Try
            If InStr(LStr_Fehler, "(404)") > 0 Then
                If Help.GBoo_Anzeige_Fehler404 Then
                    Call Aktien_Modul.Hauptprotokoll_anzeigen("InternetFehler", Protokoll, "Seite nicht vorhanden:" & LStr_URL, AgentenSpeakIcons.ERROR)
                End If
            ElseIf InStr(LStr_Fehler, "Proxy Authentication Required") > 0 Then
                Call Aktien_Modul.Hauptprotokoll_anzeigen("InternetFehler", Protokoll, "Die Proxy-Authentifikation ist fehlgeschlagen. Bitte Kennwort prüfen.", AgentenSpeakIcons.ERROR)
                Call Agenten_Speak("Proxy-Fehler", "Die Proxy-Authentifikation ist fehlgeschlagen. Bitte Kennwort prüfen", True, True, AgentenSpeakIcons.ERROR)
            ElseIf InStr(LStr_Fehler, "System.InvalidOperationException: The ConnectionString property has not been initialized") > 0 Then
                Call Aktien_Modul.Hauptprotokoll_anzeigen("InternetFehler", Protokoll, "Die Verbindung zur Datenbank konnte nicht aufgebaut werden: System.InvalidOperationException: The ConnectionString property has not been initialized", AgentenSpeakIcons.ERROR)
                Call Agenten_Speak("Proxy-Fehler", "Die Verbindung zur Datenbank konnte nicht aufgebaut werden.", True, True, AgentenSpeakIcons.ERROR)
            ElseIf InStr(LStr_Fehler, "The ConnectionString property has not been initialized") > 0 Then
                Call Aktien_Modul.Hauptprotokoll_anzeigen("InternetFehler", Protokoll, "Die Verbindung zur Datenbank konnte nicht aufgebaut werden: The ConnectionString property has not been initialized", AgentenSpeakIcons.ERROR)
                Call Agenten_Speak("Proxy-Fehler", "Die Verbindung zur Datenbank konnte nicht aufgebaut werden.", True, True, AgentenSpeakIcons.ERROR)
            ElseIf InStr(LStr_Fehler, "System.Net.WebException: Timeout") > 0 Then
                Call Aktien_Modul.Hauptprotokoll_anzeigen("InternetFehler", Protokoll, "Verbindungsversuch ist fehlgeschlagen, da die Gegenstelle nach einer bestimmten Zeitspanne nicht richtig reagiert hat, oder die hergestellte Verbindung war fehlerhaft, da der verbundene Host nicht reagiert hat:" & LStr_URL, AgentenSpeakIcons.ERROR)
            ElseIf InStr(LStr_Fehler, "Der Remotename konnte nicht aufgelöst werden") > 0 OrElse InStr(LStr_Fehler, "NameResolutionFailure") > 0 Then
                Call Aktien_Modul.Hauptprotokoll_anzeigen("InternetFehler", Protokoll, "Seite kann nicht gefunden werden:" & LStr_URL, AgentenSpeakIcons.ERROR)
            ElseIf InStr(LStr_Fehler, "System.Net.WebException: Die Anfrage wurde abgebrochen: Timeout für Vorgang überschritten.") > 0 Then
                Call Aktien_Modul.Hauptprotokoll_anzeigen("InternetFehler", Protokoll, "Seite kann nicht geladen werden (Timeout;keine Onlineverbindung ?):" & LStr_URL, AgentenSpeakIcons.ERROR)
            ElseIf InStr(LStr_Fehler, "Der Remoteserver hat einen Fehler zurückgegeben: (308) Permanent Redirect.") > 0 Then
                Call Aktien_Modul.Hauptprotokoll_anzeigen("InternetFehler", Protokoll, "Die angefragt Zielressource steht dauerhaft unter der in der Location-Antwortkopfzeile angegebenen URL bereit. Die ursprüngliche URL ist hinfällig und soll nicht mehr genutzt werden. Der Client soll automatisch zu der angegebenen URL weiterleiten und muss dafür die gleiche Methode nutzen:" & LStr_URL, AgentenSpeakIcons.ERROR)
            Else
                Call Fehler.Anzeige("ERROR", LStr_FehlerOrt, LStr_Fehler, True, True, False)
                Call Aktien_Modul.Hauptprotokoll_anzeigen("InternetFehler", Protokoll, "Problem mit:" & LStr_URL & ", " & LStr_Fehler, AgentenSpeakIcons.ERROR)
            End If
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "iNetReadFile_Fehler", ex, ex.Message, True, True, False)
        End Try
    End Sub
    Public Sub Märkte_auflisten(cboSegment As ComboBox)
        Try
            Dim LLst_Märkte As List(Of FIMANAktienMarkt) = AktienMärkte_laden()
            cboSegment.Items.Clear()
            cboSegment.Items.Add(Konstante.Segment_Standard)
            For Each Markt As FIMANAktienMarkt In LLst_Märkte
                ' Empty market names are still added as "", so item index minus one always equals
                ' the index in LLst_Märkte. Index 0 is always Segment_Standard.
                If Markt.Name <> "" Then
                    cboSegment.Items.Add(Markt.Name)
                Else
                    cboSegment.Items.Add("")
                End If
            Next
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Aktien_Modul:Märkte_auflisten", ex, ex.Message, True, True, False)
        End Try
    End Sub
    Public Sub Laender_auflisten(cboLand As ComboBox)
        cboLand.Items.Clear()
        cboLand.Items.Add(Konstante.Segment_Standard)
        cboLand.Items.Add("Germany")
        cboLand.Items.Add("USA")
        cboLand.Items.Add("UK")
        cboLand.Items.Add("France")
        cboLand.Items.Add("Spain")
        cboLand.Items.Add("Italy")
        cboLand.Items.Add("Switzerland")
    End Sub
    Public Sub Exchange_auflisten(cboExchange As ComboBox)
        cboExchange.Items.Clear()
        cboExchange.Items.Add(Konstante.Segment_Standard)
        cboExchange.Items.Add("XETRA")
        cboExchange.Items.Add("BE")
        cboExchange.Items.Add("DU")
        cboExchange.Items.Add("F")
        cboExchange.Items.Add("HA")
        cboExchange.Items.Add("HM")
        cboExchange.Items.Add("IL")
        cboExchange.Items.Add("INDX")
        cboExchange.Items.Add("LSE")
        cboExchange.Items.Add("MC")
        cboExchange.Items.Add("MI")
        cboExchange.Items.Add("MU")
        cboExchange.Items.Add("PA")
        cboExchange.Items.Add("STU")
        cboExchange.Items.Add("SW")
        cboExchange.Items.Add("US")
    End Sub
    Public Sub HTML_Tag_tauschen(txtInhalt As TextBox, LStr_AnfangsTag As String, LStr_EndTag As String)
        Try
            Dim selection As String = txtInhalt.SelectedText
            If selection IsNot Nothing Then
                If selection <> "" Then
                    Dim str As String = txtInhalt.Text
                    ' String.Replace wraps every occurrence of the selected text, not only the
                    ' selected one. With "ab" selected in "ab ab" and tags "<b>", "</b>", the
                    ' result is "<b>ab</b> <b>ab</b>".
                    str = str.Replace(selection, LStr_AnfangsTag & selection & LStr_EndTag)
                    txtInhalt.Text = str
                End If
            End If
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "HelperModul:HTML_Tag_tauschen", ex, ex.Message, True, True, False)
        End Try
    End Sub
    ''' <summary>
    ''' The end tag is inserted before the start tag so that the selection offsets still point into
    ''' the unchanged text. Inserting the start tag first would shift the end position by its
    ''' length. Example: "Hallo" selected from 0 with length 5 and tags "&lt;b&gt;", "&lt;/b&gt;"
    ''' gives "&lt;b&gt;Hallo&lt;/b&gt;". Assigning Text turns the content into plain text, so any
    ''' existing rich formatting is lost.
    ''' </summary>
    Public Sub HTML_Tag_tauschen(txtInhalt As RichTextBox, LStr_AnfangsTag As String, LStr_EndTag As String)
        Try
            Dim start As Integer = txtInhalt.SelectionStart
            Dim length As Integer = txtInhalt.SelectionLength
            Dim text As String = txtInhalt.Text
            text = text.Insert(start + length, LStr_EndTag)
            text = text.Insert(start, LStr_AnfangsTag)
            txtInhalt.Text = text
            txtInhalt.SelectionStart = start
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "HelperModul:HTML_Tag_tauschen", ex, ex.Message, True, True, False)
        End Try
    End Sub
    Public Sub HTML_Tag_einfuegen(txtInhalt As RichTextBox, LStr_AnfangsTag As String)
        Try
            Dim start As Integer = txtInhalt.SelectionStart
            Dim text As String = txtInhalt.Text
            text = text.Insert(start, LStr_AnfangsTag)
            txtInhalt.Text = text
            txtInhalt.SelectionStart = start
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "HelperModul:HTML_Tag_einfuegen", ex, ex.Message, True, True, False)
        End Try
    End Sub
    Public Sub Beleg_Angabe_fehlt()
        Call Agenten_Speak("fehlende Belegangabe", "Die Belegangabe fehlt. Bitte ergänzen.", True, True, AgentenSpeakIcons.WARNING)
    End Sub
    Public Sub Steuerrelevanz_auflisten(ChkSteuerrelevanz As CheckBox, CboSteuerrelevanzKategorie As ComboBox)
        Try
            ' DropDownList allows only list entries, and index 0 "--keine Zuordnung--" is always
            ' present, so the SelectedIndex of 0 below is valid.
            CboSteuerrelevanzKategorie.DropDownStyle = ComboBoxStyle.DropDownList
            CboSteuerrelevanzKategorie.Items.Clear()
            CboSteuerrelevanzKategorie.Items.Add("--keine Zuordnung--")
            Dim LLst_Steuerkategorie As List(Of FIMANSteuerarten) = Steuern_Modul.Einkommenssteuertexte()
            If LLst_Steuerkategorie.Count > 0 Then
                For Each steuer As FIMANSteuerarten In LLst_Steuerkategorie
                    CboSteuerrelevanzKategorie.Items.Add(steuer.Steuertext)
                Next
            End If
            CboSteuerrelevanzKategorie.SelectedIndex = 0
            CboSteuerrelevanzKategorie.Visible = ChkSteuerrelevanz.Checked
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "HelperModul:Steuerrelevanz_auflisten", ex, ex.Message, True, True, False)
        End Try
    End Sub
    Public Sub SteuerrelevanzAktivieren(ChkSteuerrelevanz As CheckBox, CboSteuerrelevanzKategorie As ComboBox)
        Try
            CboSteuerrelevanzKategorie.Visible = ChkSteuerrelevanz.Checked
            ' The list is filled on first use. Unchecking the box resets the selection to "--keine
            ' Zuordnung--".
            If CboSteuerrelevanzKategorie.Items.Count = 0 Then
                Call Steuerrelevanz_auflisten(ChkSteuerrelevanz, CboSteuerrelevanzKategorie)
            End If
            If ChkSteuerrelevanz.Checked = False Then
                CboSteuerrelevanzKategorie.SelectedIndex = 0
            End If
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "HelperModul:SteuerrelevanzAktivieren", ex, ex.Message, True, True, False)
        End Try
    End Sub
    Public Sub Anzeige_Steuerrelevanz(CboSteuerrelevanzKategorie As ComboBox, LStr_SteuerrelevanzKategorie As String)
        Try
            If LStr_SteuerrelevanzKategorie = "" Then
                ' The list must already be filled, because SelectedIndex 0 throws on an empty
                ' list. A non-empty category shows the combo box whatever the check box state.
                CboSteuerrelevanzKategorie.SelectedIndex = 0
            Else
                CboSteuerrelevanzKategorie.Text = LStr_SteuerrelevanzKategorie
                CboSteuerrelevanzKategorie.Visible = True
            End If
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "HelperModul:Anzeige_Steuerrelevanz", ex, ex.Message, True, True, False)
        End Try
    End Sub
    Public Sub Onlinehilfe_anzeigen(LStr_URL As String)
        Dim Link As String = Konstante.Onlinehilfe_Link()
        ' Takes a page name without extension and appends ".htm", so "ONLINE_HILFE_Index" opens
        ' ONLINE_HILFE_Index.htm under the help base.
        LStr_URL = Helper.QualifyWebPath(Link, True) & LStr_URL & ".htm"
        InternetBrowser_WebView.MdiParent = Hauptmenue_MDIForm
        InternetBrowser_WebView.WindowState = FormWindowState.Maximized
        InternetBrowser_WebView.Show()
        Call GoLink(LStr_URL, InternetBrowser_WebView.WvBrowser)
    End Sub
    Public Sub Onlinehilfe_aufrufen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_Index")
    End Sub
    Public Sub Jahre_auflisten(CboJahre As ComboBox)
        Try
            Dim LInt_Anzahl_der_Jahre As Integer
            ' GStr_Jahre is read from index 1 up to the returned count. When no years are found,
            ' the current booking year becomes the only entry.
            LInt_Anzahl_der_Jahre = FIBU_Modul.Buchungsjahre_suchen(FIMANDatenbank.GSQLServer)
            If LInt_Anzahl_der_Jahre > 0 Then
                Dim LInt_Jahr_gefunden As Integer, LInt_Nummer As Integer
                LInt_Nummer = 0
                CboJahre.Items.Clear()
                Dim LInt_Zähler As Integer
                For LInt_Zähler = 1 To LInt_Anzahl_der_Jahre
                    CboJahre.Items.Add(Trim(FIBU_Modul.GStr_Jahre(LInt_Zähler)))
                    LInt_Nummer = LInt_Nummer + 1
                    If Trim(FIBU_Modul.GStr_Jahre(LInt_Zähler)) = FIMANParameter.GStr_BuchungsJahr Then LInt_Jahr_gefunden = LInt_Nummer
                Next
                ' LInt_Jahr_gefunden stays 0 when the booking year is not in the list, which sets
                ' SelectedIndex to -1 and leaves nothing selected. With the years 2022, 2023, 2024
                ' and booking year 2023, the index is 1.
                CboJahre.SelectedIndex = LInt_Jahr_gefunden - 1
            Else
                CboJahre.Items.Clear()
                CboJahre.Items.Add(FIMANParameter.GStr_BuchungsJahr)
                CboJahre.SelectedIndex = 0
            End If
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Journal_Jahre_auflisten", ex, ex.Message, True, True, False)
        End Try
    End Sub
End Module
