Imports System.Runtime.InteropServices

Module Datei_Suche
    'Do Files/Paths Exist?
    Public Declare Function FindClose Lib "kernel32" (ByVal hFindFile As Long) As Long
    Public Declare Function FindFirstFile Lib "kernel32" Alias "FindFirstFileA" (ByVal lpFileName As String, ByRef lpFindFileData As WIN32_FIND_DATA) As Long
    Public Declare Function FindNextFile Lib "kernel32" Alias "FindNextFileA" (ByVal hFindFile As Long, ByRef lpFindFileData As WIN32_FIND_DATA) As Long
    Public Declare Function SearchTreeForFile Lib "imagehlp.dll" (ByVal sFileRoot As String, ByVal InputPathName As String, ByVal OutputPathBuffer As String) As Boolean
    Public Declare Function GetLogicalDriveStrings Lib "kernel32" Alias "GetLogicalDriveStringsA" (ByVal nBufferLength As Long, ByVal lpBuffer As String) As Long
    Public Declare Function GetDriveType Lib "kernel32" Alias "GetDriveTypeA" (ByVal nDrive As String) As Long

    Public Const MAXDWORD As Long = &HFFFFFFFFL
    Public Const INVALID_HANDLE_VALUE As Long = -1
    Public Const FILE_ATTRIBUTE_DIRECTORY As Long = &H10

    Private Const CInt_max_SuchPfade = 100
    ''' <summary>
    ''' Nothing in this module resets the count, so it keeps growing across searches until a caller
    ''' sets it back.
    ''' </summary>
    Public GInt_SuchPfade_Anzahl As Integer
    Public GStr_SuchPfade(CInt_max_SuchPfade) As String

    <StructLayout(LayoutKind.Sequential)>
    Public Structure FILETIME
        Dim dwLowDateTime As Integer
        Dim dwHighDateTime As Integer
    End Structure

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Ansi)>
    Public Structure WIN32_FIND_DATA
        Dim dwFileAttributes As Integer
        Dim ftCreationTime As FILETIME
        Dim ftLastAccessTime As FILETIME
        Dim ftLastWriteTime As FILETIME
        Dim nFileSizeHigh As UInteger
        Dim nFileSizeLow As UInteger
        Dim dwReserved0 As Integer
        Dim dwReserved1 As Integer
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)>
        Dim cFileName As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=14)>
        Dim cAlternate As String
    End Structure

    Public Structure FILE_PARAMS
        Dim bRecurse As Boolean
        Dim bList As Boolean
        Dim bFound As Boolean
        Dim sFileRoot As String
        Dim sFileNameExt As String
        Dim sResult As String
        Dim nFileCount As Long
        Dim nFileSize As Double
    End Structure

    Private MStr_Pattern As String
    Private MStr_Quell_Pfad As String
    Private MStr_Ziel_Pfad As String

    'see the return value for the number of total bytes
    Public Function SearchForFiles(ByVal LInt_Fenster_Nummer As Integer, ByVal FP As FILE_PARAMS) As Double
        '==========================================================
        'In FP.sFileRoot wird "C:\fiman" übergeben
        'In FP.sfileNameExt wird "*.irh" oder "radial.ini" übergeben
        '==========================================================
        Dim fd As WIN32_FIND_DATA
        Dim hFind As Long
        Dim nSize As Long
        Dim sFilename As String, sRoot As String

        sRoot = Helper.QualifyPath(FP.sFileRoot)
        ' The "*.*" mask lists every entry, so subfolders are found even when the file pattern
        ' such as "*.irh" would not match them.
        hFind = FindFirstFile(sRoot & "*.*", fd)

        ' If the folder cannot be opened, nSize stays 0 and the function returns 0.
        If hFind <> INVALID_HANDLE_VALUE Then
            ' Matching files in this folder are totalled once, through the pattern search, before
            ' the subfolder loop starts.
            nSize = GetFileInformation(LInt_Fenster_Nummer, FP)
            FP.nFileSize = nSize
            Do
                If fd.dwFileAttributes And FILE_ATTRIBUTE_DIRECTORY Then
                    If FP.bRecurse Then
                        'Provided we don't have a link....
                        sFilename = TrimNull(fd.cFileName)
                        ' Skipping "." and ".." keeps the recursion from re-entering the same
                        ' folder or its parent and never ending.
                        If sFilename <> "." And sFilename <> ".." Then
                            FP.sFileRoot = sRoot & sFilename
                            ' The subtree total is added to this folder's total, so the top call
                            ' returns the bytes for the whole tree.
                            nSize = nSize + SearchForFiles(LInt_Fenster_Nummer, FP)
                            FP.nFileSize = nSize
                        End If
                    End If
                End If
            Loop While FindNextFile(hFind, fd)

            hFind = FindClose(hFind)
        End If

        'Return total number of bytes
        SearchForFiles = nSize
    End Function

    'converts chr$(0) to nothing (and rips the rest of the text after the null)
    Public Function TrimNull(ByVal LStr_Text As String) As String
        Dim LInt_Pos As Integer

        ' InStr is 1-based, so for "abc" & Chr(0) & "x" the position is 4 and the 3 characters
        ' "abc" are kept.
        LInt_Pos = InStr(LStr_Text, Chr(0))
        If LInt_Pos > 0 Then
            TrimNull = LeftS(LStr_Text, LInt_Pos - 1)
            Exit Function
        End If
        'If anything else was passed in, return original string
        TrimNull = LStr_Text

    End Function

    'returns the file totals
    Public Function GetFileInformation(ByVal LInt_Fenster_Nummer As Integer, ByVal FP As FILE_PARAMS) As Long
        '==========================================================
        'In FP.sFileRoot wird "C:\fiman" übergeben
        'In FP.sfileNameExt wird "*.irh" oder "radial.ini" übergeben
        '==========================================================
        Dim fd As WIN32_FIND_DATA
        Dim hFind As Long
        Dim nSize As Long
        Dim sFilename As String, sFullpath As String, sRoot As String

        sRoot = Helper.QualifyPath(FP.sFileRoot)
        sFullpath = sRoot & FP.sFileNameExt
        hFind = FindFirstFile(sFullpath, fd)

        If hFind <> INVALID_HANDLE_VALUE Then
            Do
                sFilename = TrimNull(fd.cFileName)

                ' Directories that match the pattern are neither counted nor listed.
                If Not ((fd.dwFileAttributes And FILE_ATTRIBUTE_DIRECTORY) = FILE_ATTRIBUTE_DIRECTORY) Then
                    FP.nFileCount = FP.nFileCount + 1
                    nSize = nSize + (fd.nFileSizeHigh * (MAXDWORD + 1)) + fd.nFileSizeLow

                    If FP.bList Then
                        ' Only window numbers 0 and 15 fill a list, but the folder is still
                        ' recorded below for any number.
                        Select Case LInt_Fenster_Nummer
                            Case 0
                                Demo_Laden.lbJahre.Items.Add(sRoot & sFilename)
                            Case 15
                                Eröffnungsbilanz_Kontenplan.List1.Items.Add(sRoot & sFilename)
                        End Select

                        '31.12.18 Problem Datensicherung Debugging als Vorspalte hinzufügen.
                        GInt_SuchPfade_Anzahl = GInt_SuchPfade_Anzahl + 1
                        ' Index 0 is never used because the count is raised first. Only entries 1
                        ' to 99 are stored, while the count keeps the full number of listed files.
                        If GInt_SuchPfade_Anzahl < CInt_max_SuchPfade Then
                            GStr_SuchPfade(GInt_SuchPfade_Anzahl) = sRoot
                        End If

                        Select Case LInt_Fenster_Nummer
                            Case 0
                                ' The refresh lets the list redraw while a long search is still
                                ' running.
                                Demo_Laden.lbJahre.Refresh()
                        End Select
                    End If
                End If

            Loop While FindNextFile(hFind, fd)

            hFind = FindClose(hFind)
        End If

        'Return total number of bytes
        GetFileInformation = nSize
    End Function
End Module
