Imports System.Reflection

''' <summary>
''' Access rights of the users of a client: slot 0 is the administrator, slots 1 to 10 the users
''' (slot 1 is the one stored with the booking year). GInt_ZugangsBerechtigungs_Code_Nr is the slot
''' of the user logged in. The users and their rights are kept in the client's INI (section Zugriffe).
''' </summary>
Public Module Zugriffe_Modul

    Public Const GCInt_User_Max As Integer = 10

    Public Structure T_Code_Rechte
        Dim BENUTZERNAME As String
        Dim VOLLSTAENDIGER_NAME As String
        Dim BESCHREIBUNG As String
        Dim KENNWORT As String
        Dim CODEWORT As Boolean
        Dim BUCHEN As Boolean
        Dim SALDEN As Boolean
        Dim KONTENPLAN As Boolean
        Dim KONTOAUSZUG As Boolean
        Dim EINSTELLUNGEN As Boolean
        Dim DRUCKEN As Boolean
        Dim GRAFIKEN As Boolean
        Dim AUSWERTUNGEN As Boolean
        Dim SBK As Boolean
        Dim RECHNUNGEN As Boolean
        Dim ARTIKEL As Boolean
        Dim TERMINE As Boolean
        Dim ESTERKLAERUNG As Boolean
        Dim DATENSICHERUNG As Boolean
        Dim STAMMDATEN As Boolean
        Dim STEUERSÄTZE As Boolean
        Dim BILANZGLIEDERUNG As Boolean
        Dim EXPORT As Boolean
        Dim KASSENBUCH As Boolean
        Dim TABELLE As Boolean
        Dim ADRESSEN As Boolean
        Dim ÜBERWEISUNGEN As Boolean
        Dim IMMOBILIEN As Boolean
        Dim FUHRPARK As Boolean
        Dim LAGER As Boolean
        Dim PROJEKTE As Boolean
        Dim AKTIENKURSE As Boolean
        Dim AKTIENDEPOT As Boolean
        Dim AKTIENÜBERSICHT As Boolean
        Dim DRUCKFORMULARE As Boolean
    End Structure

    ''' <summary>Areas that ask for the password before a page opens.</summary>
    Public Enum PasswortKategorieID
        WertpapiereFinden = 1
    End Enum

    Public T_Code(GCInt_User_Max) As T_Code_Rechte
    Public GInt_User_Anzahl As Integer
    Public GInt_ZugangsBerechtigungs_Code_Nr As Integer
    Public GBoo_KennwortAbfrage As Boolean
    Public GStr_Neues_Kennwort As String = ""
    Public GBoo_Neues_Kennwort_gesetzt As Boolean

    Private Function Rechte() As FieldInfo()
        Return GetType(T_Code_Rechte).GetFields().Where(Function(f) f.FieldType Is GetType(Boolean)).ToArray()
    End Function

    ''' <summary>A slot with every right and no user data.</summary>
    Private Function Alle_Rechte() As T_Code_Rechte
        Dim LObj As ValueType = New T_Code_Rechte With {.BENUTZERNAME = "", .VOLLSTAENDIGER_NAME = "", .BESCHREIBUNG = "", .KENNWORT = ""}
        For Each LFld In Rechte()
            LFld.SetValue(LObj, True)
        Next
        Return CType(LObj, T_Code_Rechte)
    End Function

    ''' <summary>At startup: every slot with every right, one user, the administrator logged in.</summary>
    Public Sub User_Grundanlage()
        For LInt_Nr = 0 To GCInt_User_Max
            T_Code(LInt_Nr) = Alle_Rechte()
        Next
        T_Code(0).BENUTZERNAME = "Administrator"
        GInt_User_Anzahl = 1
        GInt_ZugangsBerechtigungs_Code_Nr = 0
    End Sub

    ''' <summary>Clears a slot after its user was removed.</summary>
    Public Sub User_Loeschen(ByVal LInt_Nr As Integer)
        T_Code(LInt_Nr) = Alle_Rechte()
    End Sub

    ''' <summary>Stores the users 1 to GInt_User_Anzahl with their rights (one 0/1 per right).</summary>
    Public Sub Code_Save()
        INIFile.Schreiben("Zugriffe", "Anzahl", GInt_User_Anzahl, INIFile.ENUM_INIPROFIL.SERVER_MANDANT_1)
        For LInt_Nr = 1 To GInt_User_Anzahl
            INIFile.Schreiben("Zugriffe", "Benutzer_" & LInt_Nr, T_Code(LInt_Nr).BENUTZERNAME & "", INIFile.ENUM_INIPROFIL.SERVER_MANDANT_1)
            INIFile.Schreiben("Zugriffe", "Name_" & LInt_Nr, T_Code(LInt_Nr).VOLLSTAENDIGER_NAME & "", INIFile.ENUM_INIPROFIL.SERVER_MANDANT_1)
            INIFile.Schreiben("Zugriffe", "Beschreibung_" & LInt_Nr, T_Code(LInt_Nr).BESCHREIBUNG & "", INIFile.ENUM_INIPROFIL.SERVER_MANDANT_1)
            INIFile.Schreiben("Zugriffe", "Kennwort_" & LInt_Nr, T_Code(LInt_Nr).KENNWORT & "", INIFile.ENUM_INIPROFIL.SERVER_MANDANT_1)
            Dim LStr_Rechte As String = ""
            For Each LFld In Rechte()
                LStr_Rechte &= If(CBool(LFld.GetValue(T_Code(LInt_Nr))), "1", "0")
            Next
            INIFile.Schreiben("Zugriffe", "Rechte_" & LInt_Nr, LStr_Rechte, INIFile.ENUM_INIPROFIL.SERVER_MANDANT_1)
        Next
    End Sub

    ''' <summary>Reads the users stored by Code_Save; slot 1 keeps the name and password of the booking year where none is stored.</summary>
    Public Sub Code_Laden()
        Dim LInt_Anzahl As Integer = INIFile.Auslesen("Zugriffe", "Anzahl", 0, INIFile.ENUM_INIPROFIL.SERVER_MANDANT_1)
        If LInt_Anzahl < 1 Then Exit Sub
        GInt_User_Anzahl = Math.Min(LInt_Anzahl, GCInt_User_Max)
        For LInt_Nr = 1 To GInt_User_Anzahl
            Dim LObj As ValueType = T_Code(LInt_Nr)
            Dim LStr_Rechte As String = INIFile.Auslesen("Zugriffe", "Rechte_" & LInt_Nr, "", INIFile.ENUM_INIPROFIL.SERVER_MANDANT_1)
            Dim LArr_Rechte = Rechte()
            For LInt_Recht = 0 To LArr_Rechte.Length - 1
                If LInt_Recht < LStr_Rechte.Length Then LArr_Rechte(LInt_Recht).SetValue(LObj, LStr_Rechte(LInt_Recht) = "1"c)
            Next
            T_Code(LInt_Nr) = CType(LObj, T_Code_Rechte)
            T_Code(LInt_Nr).BENUTZERNAME = INIFile.Auslesen("Zugriffe", "Benutzer_" & LInt_Nr, T_Code(LInt_Nr).BENUTZERNAME & "", INIFile.ENUM_INIPROFIL.SERVER_MANDANT_1)
            T_Code(LInt_Nr).VOLLSTAENDIGER_NAME = INIFile.Auslesen("Zugriffe", "Name_" & LInt_Nr, "", INIFile.ENUM_INIPROFIL.SERVER_MANDANT_1)
            T_Code(LInt_Nr).BESCHREIBUNG = INIFile.Auslesen("Zugriffe", "Beschreibung_" & LInt_Nr, "", INIFile.ENUM_INIPROFIL.SERVER_MANDANT_1)
            T_Code(LInt_Nr).KENNWORT = INIFile.Auslesen("Zugriffe", "Kennwort_" & LInt_Nr, T_Code(LInt_Nr).KENNWORT & "", INIFile.ENUM_INIPROFIL.SERVER_MANDANT_1)
        Next
    End Sub

    ''' <summary>True when a user has this name and password; that user's slot becomes the one logged in.</summary>
    Public Function KennwortCheck(ByVal LStr_User As String, ByVal LStr_Kennwort As String) As Boolean
        For LInt_Nr = 1 To GInt_User_Anzahl
            If String.Equals(Trim(T_Code(LInt_Nr).BENUTZERNAME & ""), Trim(LStr_User & ""), StringComparison.OrdinalIgnoreCase) _
               AndAlso (T_Code(LInt_Nr).KENNWORT & "") = (LStr_Kennwort & "") Then
                GInt_ZugangsBerechtigungs_Code_Nr = LInt_Nr
                T_Code(LInt_Nr).CODEWORT = True
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>Without the password query the area is open; with it, the login dialog must pass.</summary>
    Public Function ZugangFreigeben(ByVal LEnu_Kategorie As PasswortKategorieID) As Boolean
        If GBoo_KennwortAbfrage = False Then Return True
        Zugangs_Berechtigung_abfragen.ÜbergabeTitel = "Kennwort"
        Zugangs_Berechtigung_abfragen.ÜbergabeText = "Dieser Bereich ist geschützt. Bitte Benutzername und Kennwort eingeben."
        Zugangs_Berechtigung_abfragen.UserName = ""
        Zugangs_Berechtigung_abfragen.UserKennwort = ""
        Zugangs_Berechtigung_abfragen.ShowDialog()
        Return KennwortCheck(Zugangs_Berechtigung_abfragen.UserName, Zugangs_Berechtigung_abfragen.UserKennwort)
    End Function

End Module
