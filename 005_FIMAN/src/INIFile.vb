Imports System.Text

Public Class INIFile
    Private Shared Function GetPrivateProfileString _
    (ByVal lpAppName As String, _
    ByVal lpKeyName As String, _
    ByVal lpDefault As String, _
    ByVal lpReturnedString As System.Text.StringBuilder, _
    ByVal nSize As Int32, _
    ByVal lpFileName As String) As Int32
        Return Kernel32Profile.Kernel32.GetPrivateProfileString(lpAppName, lpKeyName, lpDefault, lpReturnedString, nSize, lpFileName)
    End Function
    Private Shared Function WritePrivateProfileString _
    (ByVal lpApplicationName As String, _
    ByVal lpKeyName As String, _
    ByVal lpString As String, _
    ByVal lpFileName As String) As Int32
        Return Kernel32Profile.Kernel32.WritePrivateProfileString(lpApplicationName, lpKeyName, lpString, lpFileName)
    End Function
    Private Shared Function GetPrivateProfileInt _
    (ByVal lpApplicationName As String, _
    ByVal lpKeyName As String, _
    ByVal nDefault As Int32, _
    ByVal lpFileName As String) As Int32
        Return Kernel32Profile.Kernel32.GetPrivateProfileInt(lpApplicationName, lpKeyName, nDefault, lpFileName)
    End Function
    Private Declare Function GetPrivateProfileDouble Lib "kernel32.dll" Alias "GetPrivateProfileDoubleA" _
    (ByVal lpApplicationName As String, _
    ByVal lpKeyName As String, _
    ByVal nDefault As Double, _
    ByVal lpFileName As String) As Double
    ''' <summary>
    ''' Same entry point as WritePrivateProfileString. Passing 0 for the three Int32 arguments hands
    ''' NULL pointers to the API, which makes Windows flush its cached copy of the INI file to disk.
    ''' </summary>
    Private Shared Function FlushPrivateProfileString _
    (ByVal lpApplicationName As Int32, _
    ByVal lpKeyName As Int32, _
    ByVal lpString As Int32, _
    ByVal lpFileName As String) As Int32
        Return Kernel32Profile.Kernel32.WritePrivateProfileString(lpApplicationName, lpKeyName, lpString, lpFileName)
    End Function

    Private Shared _MStr_INI_Datei As String

    Private Shared Property MStr_INI_Datei() As String
        Get
            Return _MStr_INI_Datei
        End Get
        Set(ByVal value As String)
            _MStr_INI_Datei = value
        End Set
    End Property

    ''' <summary>
    ''' INI_Lesen switches on these numbers, so renumbering a member changes which file or registry
    ''' branch it maps to.
    ''' </summary>
    Public Enum ENUM_INIPROFIL
        LOKAL_0 = 0
        SERVER_MANDANT_1 = 1
        LOKAL_IM_MANDANT_2 = 2
        LOKAL_IN_INI_PARAMETER_3 = 3
        BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS_4 = 4
        LOKALE_GLOBALE_EINSTELLUNGEN_5 = 5
        INTERNET_EINSTELLUNGEN_6 = 6
        INTERNET_EINSTELLUNGEN_BOOT_7 = 7
        INTERNET_EINSTELLUNGEN_BOOT_KURSE_8 = 8
        INI_ABLAGE_9 = 9
        DATENPFADMANDANT_MANDANTENEINSTELLUNGEN_10 = 10
        HOMEPAGE_EINSTELLUNGEN_11 = 11
    End Enum

    ''' <summary>
    ''' Points the shared path at the file for this profile and returns True only for profiles 1, 5,
    ''' 10 and 11; only then do callers use that INI file. For every other profile, unknown numbers
    ''' included, callers read and write the registry under
    ''' HKEY_CURRENT_USER\Software\&lt;ProgrammName&gt;&lt;ProgrammNameZusatz&gt;\&lt;section&gt;
    ''' and ignore the path. An unknown number leaves the previous path in place.
    ''' </summary>
    Private Shared Function INI_Lesen(LInt_Profil As Integer) As Boolean
        INI_Lesen = False

        Select Case LInt_Profil
            Case 0
                _MStr_INI_Datei = Konstanten.INI_Koordinaten
                Return False

            Case 1
                _MStr_INI_Datei = GMandant.Datenpfad & Konstanten.INI_Mandanten_Einstellungen
                Return True

            Case 2
                _MStr_INI_Datei = Konstante.Boot_EigeneDateien & GMandant.INI_Mandant
                Return False

            Case 3
                _MStr_INI_Datei = Konstante.Boot_EigeneDateien & Konstanten.INI_Parameter
                Return False

            Case 4
                _MStr_INI_Datei = Konstanten.INI_Standard
                Return False

            Case 5
                ' Unlike the neighbouring profiles, this path is built from GMandant values
                ' instead of Konstante.
                _MStr_INI_Datei = GMandant.Boot_EigeneDateien & GMandant.Internet_Global_FIMAN_Kennung & ".ini"
                Return True

            Case 6
                _MStr_INI_Datei = GMandant.Boot_EigeneDateien & Konstanten.INI_Standard_Internet_Einstellungen
                Return False

            Case 7
                _MStr_INI_Datei = Konstante.Boot_EigeneDateien & Konstanten.INI_Standard_Internet_Einstellungen
                Return False

            Case 8
                _MStr_INI_Datei = Konstante.Boot_EigeneDateien & Konstanten.INI_Standard_Internet_Einstellungen_Kurse
                Return False

            Case 9

                _MStr_INI_Datei = Konstanten.INI_Ablage
                Return False

            ' Profiles 1 and 10 resolve to the same file.
            Case 10
                _MStr_INI_Datei = GMandant.Datenpfad & Konstanten.INI_Mandanten_Einstellungen
                Return True

            Case 11
                _MStr_INI_Datei = Konstante.Boot_EigeneDateien & Konstanten.INI_Standard_Homepage_Einstellungen
                Return True


        End Select
        Return False
    End Function

    Public Shared Function Auslesen(LStr_Ort As String, LStr_Stelle As String, Optional LInt_Vorgabe As Integer = 0, Optional LInt_Profil As Integer = 0) As Integer
        Try
            Dim LBoo_INI_Datei = INI_Lesen(LInt_Profil)
            Dim LStr_INI_Datei As String
            Dim LStr_INI_Lesen As String
            Dim LObj_Dummy As Object

            ' Copy the path right away, because the next INI_Lesen call from anywhere overwrites
            ' the shared field.
            LStr_INI_Datei = _MStr_INI_Datei

            Dim buf As New System.Text.StringBuilder(255)

            If LBoo_INI_Datei = True Then
                Try
                    ' GetPrivateProfileInt returns the default when the section or key is missing.
                    Auslesen = GetPrivateProfileInt(LStr_Ort, LStr_Stelle, LInt_Vorgabe, LStr_INI_Datei)

                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "INI_AUSLESEN_INT:" & LStr_Ort & "/" & LStr_Stelle, ex.Message, True, True, False)

                    Auslesen = LInt_Vorgabe
                End Try
            Else
                Try
                    ' Registry.GetValue returns the default when the value name is missing, but
                    ' Nothing when the key itself does not exist. The check below covers that
                    ' second case and also an empty stored string, because Nothing equals "" in VB
                    ' string comparison.
                    LObj_Dummy = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & GMandant.ProgrammName & GMandant.ProgrammNameZusatz & "\" & LStr_Ort, LStr_Stelle, LInt_Vorgabe)
                    LStr_INI_Lesen = LObj_Dummy

                    If LStr_INI_Lesen = Nothing Then
                        ' Str puts a leading space before non-negative numbers, so Str(5) is " 5".
                        LStr_INI_Lesen = Str(LInt_Vorgabe)
                    End If

                    Auslesen = ConvertToInteger(LStr_INI_Lesen)

                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "INI_AUSLESEN_INT:" & LStr_Ort & "/" & LStr_Stelle, ex.Message, True, True, False)
                    Auslesen = LInt_Vorgabe

                End Try
            End If

        Catch ex As Exception
            ' If this outer handler runs, no result has been assigned and the function returns 0.
            Fehler.Anzeige("ERROR", "INI_Auslesen/Integer", ex, ex.Message, True, True, False)
        End Try
    End Function

    Public Shared Function Auslesen(LStr_Ort As String, LStr_Stelle As String, LSin_Vorgabe As Single, Optional LInt_Profil As Integer = 0) As Single
        Try
            Dim LBoo_INI_Datei = INI_Lesen(LInt_Profil)
            Dim LStr_INI_Datei As String
            Dim LStr_INI_Lesen As String
            Dim LObj_Dummy As Object

            LStr_INI_Datei = _MStr_INI_Datei

            Dim buf As New System.Text.StringBuilder(255)

            If LBoo_INI_Datei = True Then
                Try
                    ' A missing key returns Str(default). Val reads the text with "." as the
                    ' decimal separator, so any fraction is kept.
                    Dim dummy As Integer = GetPrivateProfileString(LStr_Ort, LStr_Stelle, Str(LSin_Vorgabe), buf, buf.Capacity, LStr_INI_Datei)
                    Auslesen = Val(buf.ToString)

                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "INI_AUSLESEN_INT:" & LStr_Ort & "/" & LStr_Stelle, ex.Message, True, True, False)
                    Auslesen = LSin_Vorgabe
                End Try
            Else
                Try

                    LObj_Dummy = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & GMandant.ProgrammName & GMandant.ProgrammNameZusatz & "\" & LStr_Ort, LStr_Stelle, LSin_Vorgabe)
                    LStr_INI_Lesen = LObj_Dummy

                    If LStr_INI_Lesen = Nothing Then
                        LStr_INI_Lesen = Str(LSin_Vorgabe)
                    End If

                    Auslesen = ConvertToSingle(LStr_INI_Lesen)

                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "INI_AUSLESEN_INT:" & LStr_Ort & "/" & LStr_Stelle, ex.Message, True, True, False)
                    Auslesen = LSin_Vorgabe
                End Try
            End If

        Catch ex As Exception
            ' If this outer handler runs, no result has been assigned and the function returns 0.
            Fehler.Anzeige("ERROR", "INI_Auslesen/Integer", ex, ex.Message, True, True, False)
        End Try
    End Function

    Public Shared Function Auslesen(LStr_Ort As String, LStr_Stelle As String, LStr_Vorgabe As String, Optional LInt_Profil As Integer = 0) As String
        ' Preset with the default so that a failure caught by the outer handler still returns it.
        Auslesen = LStr_Vorgabe

        Try

            Dim LBoo_INI_Datei = INI_Lesen(LInt_Profil)
            Dim LStr_INI_Datei As String
            Dim LObj_Dummy As Object

            LStr_INI_Datei = _MStr_INI_Datei

            Dim buf As New System.Text.StringBuilder(255)

            If LBoo_INI_Datei = True Then
                Try

                    Dim dummy As Integer

                    ' The buffer holds 255 characters, so longer values come back cut to 254. The
                    ' returned character count is not used.
                    dummy = GetPrivateProfileString(LStr_Ort, LStr_Stelle, LStr_Vorgabe, buf, buf.Capacity, LStr_INI_Datei)

                    Auslesen = buf.ToString

                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "INI_AUSLESEN_STRING:" & LStr_Ort & "/" & LStr_Stelle, ex.Message, True, True, False)

                    Auslesen = LStr_Vorgabe
                End Try
            Else
                Try
                    ' The registry on Windows matches value names without regard to case, Mono's
                    ' matches case: a name stored in another case is taken when this one is missing.
                    Dim LKey_Ort = My.Computer.Registry.CurrentUser.OpenSubKey("Software\" & GMandant.ProgrammName & GMandant.ProgrammNameZusatz & "\" & LStr_Ort)
                    If LKey_Ort IsNot Nothing AndAlso LKey_Ort.GetValue(LStr_Stelle) Is Nothing Then LStr_Stelle = If(Array.Find(LKey_Ort.GetValueNames(), Function(LStr_Name) String.Compare(LStr_Name, LStr_Stelle, True) = 0), LStr_Stelle)
                    LObj_Dummy = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & GMandant.ProgrammName & GMandant.ProgrammNameZusatz & "\" & LStr_Ort, LStr_Stelle, LStr_Vorgabe)
                    Auslesen = LObj_Dummy
                    ' An empty stored string also compares equal to Nothing here and yields the
                    ' default.
                    If Auslesen = Nothing Then Auslesen = LStr_Vorgabe

                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "INI_AUSLESEN_STRING:" & LStr_Ort & "/" & LStr_Stelle, ex.Message, True, True, False)
                    Auslesen = LStr_Vorgabe
                End Try
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "INI_Auslesen/String", ex, ex.Message, True, True, False)
        End Try

    End Function

    Public Shared Function Auslesen(LStr_Ort As String, LStr_Stelle As String, LDou_Vorgabe As Double, Optional LInt_Profil As Integer = 0) As Double
        Try

            Dim LBoo_INI_Datei = INI_Lesen(LInt_Profil)
            Dim LStr_INI_Datei As String
            Dim LStr_INI_Lesen As String
            Dim LObj_Dummy As Object

            LStr_INI_Datei = _MStr_INI_Datei

            Dim buf As New System.Text.StringBuilder(255)

            If LBoo_INI_Datei = True Then
                Try
                    Dim dummy As Integer


                    dummy = GetPrivateProfileString(LStr_Ort, LStr_Stelle, Str(LDou_Vorgabe), buf, buf.Capacity, LStr_INI_Datei)

                    ' A missing key returns Str(default), so the buffer is empty only when the key
                    ' holds an empty value, and that case gives 0.0 rather than the default. Val
                    ' always expects "." as the decimal separator, whatever the culture, and stops
                    ' at the first character it cannot use. For example, " 12.5abc" gives 12.5.
                    If (buf.ToString <> "") Then

                        Auslesen = Val(buf.ToString)
                    Else
                        Auslesen = 0.0
                    End If

                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "INI_AUSLESEN_DOUBLE:" & LStr_Ort & "/" & LStr_Stelle, ex.Message, True, True, False)
                    Auslesen = LDou_Vorgabe
                End Try
            Else
                Try

                    LObj_Dummy = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & GMandant.ProgrammName & GMandant.ProgrammNameZusatz & "\" & LStr_Ort, LStr_Stelle, Str(LDou_Vorgabe))
                    LStr_INI_Lesen = LObj_Dummy
                    If LStr_INI_Lesen = Nothing Then
                        LStr_INI_Lesen = Str(LDou_Vorgabe)
                    End If

                    ' This String to Double conversion uses the invariant culture, matching the
                    ' "." that Str writes. Text that cannot be converted ends in the catch and
                    ' yields the default.
                    Auslesen = Double.Parse(LStr_INI_Lesen, System.Globalization.CultureInfo.InvariantCulture)

                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "INI_AUSLESEN_DOUBLE:" & LStr_Ort & "/" & LStr_Stelle, ex.Message, True, True, False)
                    Auslesen = LDou_Vorgabe
                End Try
            End If

        Catch ex As Exception
            ' If this outer handler runs, no result has been assigned and the function returns 0.
            Fehler.Anzeige("ERROR", "INI_Auslesen/Double", ex, ex.Message, True, True, False)
        End Try
    End Function

    Public Shared Function Auslesen(LStr_Ort As String, LStr_Stelle As String, LLon_Vorgabe As Long, Optional LInt_Profil As Integer = 0) As Long
        Try
            Dim LBoo_INI_Datei = INI_Lesen(LInt_Profil)
            Dim LStr_INI_Datei As String
            Dim LStr_INI_Lesen As String
            Dim LObj_Dummy As Object

            LStr_INI_Datei = _MStr_INI_Datei

            Dim buf As New System.Text.StringBuilder(255)

            If LBoo_INI_Datei = True Then
                Try
                    Dim dummy As Integer

                    dummy = GetPrivateProfileString(LStr_Ort, LStr_Stelle, Str(LLon_Vorgabe), buf, buf.Capacity, LStr_INI_Datei)

                    If (buf.ToString <> "") Then

                        ' Val returns a Double, which is rounded to Long on assignment, so " 3.7"
                        ' reads as 4.
                        Auslesen = Val(buf.ToString)
                    Else
                        Auslesen = 0
                    End If

                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "INI_AUSLESEN_DOUBLE:" & LStr_Ort & "/" & LStr_Stelle, ex.Message, True, True, False)
                    Auslesen = LLon_Vorgabe
                End Try
            Else
                Try
                    LObj_Dummy = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & GMandant.ProgrammName & GMandant.ProgrammNameZusatz & "\" & LStr_Ort, LStr_Stelle, LLon_Vorgabe)
                    LStr_INI_Lesen = LObj_Dummy
                    If LStr_INI_Lesen = Nothing Then
                        LStr_INI_Lesen = Str(LLon_Vorgabe)
                    End If

                    Auslesen = LStr_INI_Lesen

                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "INI_AUSLESEN_LONG:" & LStr_Ort & "/" & LStr_Stelle, ex.Message, True, True, False)
                    Auslesen = LLon_Vorgabe
                End Try
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "INI_Auslesen/LONG", ex, ex.Message, True, True, False)
        End Try

    End Function


    Public Shared Function Auslesen(LStr_Ort As String, LStr_Stelle As String, LBoo_Vorgabe As Boolean, Optional LInt_Profil As Integer = 0) As Boolean
        Try


            Dim LBoo_INI_Datei = INI_Lesen(LInt_Profil)
            Dim LStr_INI_Datei As String
            Dim LStr_INI_Lesen As String
            Dim LObj_Dummy As Object
            Dim dummy As Integer

            LStr_INI_Datei = _MStr_INI_Datei

            Dim buf As New System.Text.StringBuilder(255)

            If LBoo_INI_Datei = True Then
                Try
                    ' The default is passed as text, and on a missing key the API copies that text
                    ' into the buffer, which the cases below then match.
                    dummy = GetPrivateProfileString(LStr_Ort, LStr_Stelle, Str(LBoo_Vorgabe), buf, buf.Capacity, LStr_INI_Datei)

                    LStr_INI_Lesen = buf.ToString

                    Select Case LStr_INI_Lesen
                        ' Text that matches none of these cases leaves the result False, not the
                        ' given default.
                        Case "True", "true", "-1", " 1", "1"
                            Auslesen = True
                        Case "False", "false", "0", " 0", ""
                            Auslesen = False
                    End Select
                Catch ex As Exception

                    Fehler.Anzeige("ERROR", "INI_Auslesen/Boolean:" & LStr_Ort & "/" & LStr_Stelle, ex.Message, True, True, False)
                    Auslesen = LBoo_Vorgabe

                End Try
            Else
                Try
                    LObj_Dummy = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & GMandant.ProgrammName & GMandant.ProgrammNameZusatz & "\" & LStr_Ort, LStr_Stelle, LBoo_Vorgabe)
                    LStr_INI_Lesen = LObj_Dummy
                    If LStr_INI_Lesen = Nothing Then
                        LStr_INI_Lesen = Str(LBoo_Vorgabe)
                    End If

                    ' Unlike the file branch, "1" is not accepted here and falls through to False.
                    ' An empty value has already been replaced by the default above.
                    Select Case LStr_INI_Lesen
                        Case "True", "true", "-1", " 1"
                            Auslesen = True
                        Case "False", "false", "0", " 0"
                            Auslesen = False
                    End Select
                Catch ex As Exception

                    Fehler.Anzeige("ERROR", "INI_Auslesen/Boolean:" & LStr_Ort & "/" & LStr_Stelle, ex.Message, True, True, False)
                    Auslesen = LBoo_Vorgabe
                End Try
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "INI_Auslesen/Boolean", ex, ex.Message, True, True, False)
        End Try
    End Function

    '** aufruf der schreib routine     ******************
    Public Shared Function Schreiben(LStr_INI_Ort As String, LStr_INI_Stelle As String, LStr_INI_Inhalt As String, LInt_Profil As Integer) As Integer

        Dim INI_Datei As String = ""

        ' Empty or Nothing is stored as a single space, so an entry is always written. Nothing
        ' passed as lpString to WritePrivateProfileString would delete the key instead.
        If LStr_INI_Inhalt = "" Or LStr_INI_Inhalt = Nothing Then
            LStr_INI_Inhalt = " "
        End If

        Dim LBoo_INI = INI_Lesen(LInt_Profil)
        INI_Datei = _MStr_INI_Datei

        If LBoo_INI = True Then
            Try
                ' Nonzero means success. The registry branch never assigns a result, so callers
                ' get 0 from it even when the write succeeds.
                Schreiben = WritePrivateProfileString(LStr_INI_Ort, LStr_INI_Stelle, LStr_INI_Inhalt, INI_Datei)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "INI_SCHREIBEN_STRING:" & LStr_INI_Ort & "/" & LStr_INI_Stelle, ex.Message, True, True, False)

            End Try
        Else
            Try
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & GMandant.ProgrammName & GMandant.ProgrammNameZusatz & "\" & LStr_INI_Ort, LStr_INI_Stelle, LStr_INI_Inhalt)

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "INI_SCHREIBEN_STRING:" & LStr_INI_Ort & "/" & LStr_INI_Stelle, ex.Message, True, True, False)

            End Try
        End If

    End Function

    Public Shared Function Schreiben(LStr_INI_Ort As String, LStr_INI_Stelle As String, LDou_INI_Inhalt As Double, LInt_Profil As Integer) As Integer

        Dim INI_Datei As String = ""

        If LDou_INI_Inhalt = 0 Or LDou_INI_Inhalt = Nothing Then
            LDou_INI_Inhalt = 0.0
        End If

        Dim LBoo_INI = INI_Lesen(LInt_Profil)
        INI_Datei = _MStr_INI_Datei

        If LBoo_INI = True Then
            Try
                ' Str always uses "." and puts a leading space before non-negative numbers. For
                ' example, 1234.5 is written as " 1234.5" and -3 as "-3".
                Schreiben = WritePrivateProfileString(LStr_INI_Ort, LStr_INI_Stelle, Str(LDou_INI_Inhalt), INI_Datei)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "INI_SCHREIBEN_DOUBLE:" & LStr_INI_Ort & "/" & LStr_INI_Stelle, ex.Message, True, True, False)

            End Try
        Else
            Try
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & GMandant.ProgrammName & GMandant.ProgrammNameZusatz & "\" & LStr_INI_Ort, LStr_INI_Stelle, Str(LDou_INI_Inhalt))

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "INI_SCHREIBEN_DOUBLE:" & LStr_INI_Ort & "/" & LStr_INI_Stelle, ex.Message, True, True, False)

            End Try
        End If

    End Function

    Public Shared Function Schreiben(LStr_INI_Ort As String, LStr_INI_Stelle As String, LLon_INI_Inhalt As Long, LInt_Profil As Integer) As Integer

        Dim INI_Datei As String = ""

        If LLon_INI_Inhalt = 0 Or LLon_INI_Inhalt = Nothing Then
            LLon_INI_Inhalt = 0
        End If

        Dim LBoo_INI = INI_Lesen(LInt_Profil)
        INI_Datei = _MStr_INI_Datei

        If LBoo_INI = True Then
            Try
                Schreiben = WritePrivateProfileString(LStr_INI_Ort, LStr_INI_Stelle, Str(LLon_INI_Inhalt), INI_Datei)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "INI_SCHREIBEN_INTEGER:" & LStr_INI_Ort & "/" & LStr_INI_Stelle, ex.Message, True, True, False)

            End Try
        Else
            Try
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & GMandant.ProgrammName & GMandant.ProgrammNameZusatz & "\" & LStr_INI_Ort, LStr_INI_Stelle, Str(LLon_INI_Inhalt))

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "INI_SCHREIBEN_INTEGER:" & LStr_INI_Ort & "/" & LStr_INI_Stelle, ex.Message, True, True, False)

            End Try
        End If

    End Function

    Public Shared Function Schreiben(LStr_INI_Ort As String, LStr_INI_Stelle As String, LInt_INI_Inhalt As Integer, LInt_Profil As Integer) As Integer

        Dim INI_Datei As String = ""

        If LInt_INI_Inhalt = 0 Or LInt_INI_Inhalt = Nothing Then
            LInt_INI_Inhalt = 0
        End If

        Dim LBoo_INI = INI_Lesen(LInt_Profil)
        INI_Datei = _MStr_INI_Datei

        If LBoo_INI = True Then
            Try
                Schreiben = WritePrivateProfileString(LStr_INI_Ort, LStr_INI_Stelle, Str(LInt_INI_Inhalt), INI_Datei)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "INI_SCHREIBEN_INTEGER:" & LStr_INI_Ort & "/" & LStr_INI_Stelle, ex.Message, True, True, False)

            End Try
        Else
            Try
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & GMandant.ProgrammName & GMandant.ProgrammNameZusatz & "\" & LStr_INI_Ort, LStr_INI_Stelle, Str(LInt_INI_Inhalt))

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "INI_SCHREIBEN_INTEGER:" & LStr_INI_Ort & "/" & LStr_INI_Stelle, ex.Message, True, True, False)

            End Try
        End If

    End Function

    Public Shared Function Schreiben(LStr_INI_Ort As String, LStr_INI_Stelle As String, LSin_INI_Inhalt As Single, LInt_Profil As Integer) As Integer

        Dim INI_Datei As String = ""

        If LSin_INI_Inhalt = 0 Or LSin_INI_Inhalt = Nothing Then
            LSin_INI_Inhalt = 0.0
        End If

        Dim LBoo_INI = INI_Lesen(LInt_Profil)
        INI_Datei = _MStr_INI_Datei

        If LBoo_INI = True Then
            Try
                Schreiben = WritePrivateProfileString(LStr_INI_Ort, LStr_INI_Stelle, Str(LSin_INI_Inhalt), INI_Datei)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "INI_SCHREIBEN_INTEGER:" & LStr_INI_Ort & "/" & LStr_INI_Stelle, ex.Message, True, True, False)

            End Try
        Else
            Try
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & GMandant.ProgrammName & GMandant.ProgrammNameZusatz & "\" & LStr_INI_Ort, LStr_INI_Stelle, Str(LSin_INI_Inhalt))

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "INI_SCHREIBEN_INTEGER:" & LStr_INI_Ort & "/" & LStr_INI_Stelle, ex.Message, True, True, False)

            End Try
        End If

    End Function

    Public Shared Function Schreiben(LStr_INI_Ort As String, LStr_INI_Stelle As String, LBoo_INI_Inhalt As Boolean, LInt_Profil As Integer) As Integer

        Dim INI_Datei As String = ""

        If LBoo_INI_Inhalt = False Then
            LBoo_INI_Inhalt = False
        End If

        Dim LBoo_INI = INI_Lesen(LInt_Profil)
        INI_Datei = _MStr_INI_Datei

        If LBoo_INI = True Then
            Try
                Schreiben = WritePrivateProfileString(LStr_INI_Ort, LStr_INI_Stelle, Str(LBoo_INI_Inhalt), INI_Datei)
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "INI_SCHREIBEN_BOOLEAN:" & LStr_INI_Ort & "/" & LStr_INI_Stelle, ex.Message, True, True, False)

            End Try
        Else
            Try
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & GMandant.ProgrammName & GMandant.ProgrammNameZusatz & "\" & LStr_INI_Ort, LStr_INI_Stelle, Str(LBoo_INI_Inhalt))

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "INI_SCHREIBEN_BOOLEAN:" & LStr_INI_Ort & "/" & LStr_INI_Stelle, ex.Message, True, True, False)

            End Try
        End If

    End Function

End Class
