Imports System.Runtime.InteropServices
Imports System.Text
Imports FIMANFassade.Klasse

''' <summary>
''' Declarations of the kernel32 INI functions. The flush variant takes Integers so callers can pass
''' 0 for section, key and value, which Windows treats as a request to write cached changes to the
''' file. GetPrivateProfileString returns the number of characters copied, and nSize must not exceed
''' the StringBuilder's capacity. GetPrivateProfileInt returns nDefault when the key is absent.
''' </summary>
Module Parameter_Modul


#Region "API Befehle"
    'INI-Dateien können mit Hilfe dieses Befehls gelesen werden.

    '(GetPrivateProfileString = GetPrivateProfileString)
    Private Function GetPrivateProfileString _
        (ByVal lpAppName As String,
        ByVal lpKeyName As String,
        ByVal lpDefault As String,
        ByVal lpReturnedString As StringBuilder,
        ByVal nSize As Integer,
        ByVal lpFileName As String) As Integer
        Return Kernel32Profile.Kernel32.GetPrivateProfileString(lpAppName, lpKeyName, lpDefault, lpReturnedString, nSize, lpFileName)
    End Function

    'INI-Dateien können mit Hilfe dieses Befehls beschrieben werden.
    '(Prozedur kann ständig überarbeitet werden)

    '(WritePrivateProfileString = WritePrivateProfileString)
    Private Function WritePrivateProfileString _
            (ByVal lpApplicationName As String,
            ByVal lpKeyName As String, ByVal lpString As _
            String, ByVal lpFileName As String) As Integer
        Return Kernel32Profile.Kernel32.WritePrivateProfileString(lpApplicationName, lpKeyName, lpString, lpFileName)
    End Function

    'INI-Dateien können mit Hilfe dieses Befehls neu geschrieben werden.
    'Befindet sich ein Prozess im Cache und wird nicht an die Datei weitergegeben,
    'kann dieser mit Hilfe dieses Befehls erzwungen werden.

    '(FlushPrivateProfileString = WritePrivateProfileString)
    Private Function FlushPrivateProfileString _
            (ByVal lpApplicationName As Integer, _
            ByVal lpKeyName As Integer, _
            ByVal lpString As Integer, _
            ByVal lpFileName As String) As Integer
        Return Kernel32Profile.Kernel32.WritePrivateProfileString(lpApplicationName, lpKeyName, lpString, lpFileName)
    End Function

    'INI-Dateien können mit Hilfe dieses Befehls gelesen werden
    ' Dies dient zu dem Auslesen von Integer

    '(GetPrivateProfileInt = GetPrivateProfileIntA)
    Private Function GetPrivateProfileInt _
        (ByVal lpApplicationName As String, _
         ByVal lpKeyName As String, _
         ByVal nDefault As Integer, _
         ByVal lpFileName As String) As Integer
        Return Kernel32Profile.Kernel32.GetPrivateProfileInt(lpApplicationName, lpKeyName, nDefault, lpFileName)
    End Function

#End Region

End Module
