''' <summary>
''' Licence state of the program. The module flags start off and the program runs as demo
''' (GEnu_Demo = STATUS2DEMO); nothing in this module turns them on. How a licence is stored and
''' decoded is not part of the program's files: CodeWandeln decodes and encodes nothing.
''' </summary>
Public Module Lizenz_Modul

    Public GBoo_Lizenz_Haushaltsbuch As Boolean = False
    Public GBoo_Lizenz_Börse As Boolean = False
    Public GBoo_Lizenz_Banking As Boolean = False
    Public GBoo_Lizenz_Anlagen As Boolean = False

    Public GStr_Lizenz_Datum As String = ""
    Public GStr_Lizenz_Name As String = ""
    Public GStr_Lizenz_Nummer As String = ""
    Public GStr_Lizenz_Dauer As String = ""
    Public GStr_Installations_Datum As String = ""

    ''' <summary>Compares GEnu_Demo: below FENROLOR_Pro_Version the Pro downloads are open.</summary>
    Public Enum Demo_Pro_Anwender_Versionen
        FENROLOR_Pro_Version = 2
    End Enum

    ''' <summary>Compares GEnu_Demo: below GeschlosseneVersion the downloads are open.</summary>
    Public Enum Enum_StatusDemo
        GeschlosseneVersion = 2
    End Enum

    ''' <summary>
    ''' At startup: all module flags off, demo status; the licence holder's data and the
    ''' installation date are read back for display only.
    ''' </summary>
    Public Sub Lizenz_Laden()
        GBoo_Lizenz_Haushaltsbuch = False
        GBoo_Lizenz_Börse = False
        GBoo_Lizenz_Banking = False
        GBoo_Lizenz_Anlagen = False
        GEnu_Demo = ENUM_DEMO_STATUS.STATUS2DEMO

        GStr_Lizenz_Datum = INIFile.Auslesen("Lizenz", "Datum", "", 4)
        GStr_Lizenz_Name = INIFile.Auslesen("Lizenz", "Name", "", 4)
        GStr_Lizenz_Nummer = INIFile.Auslesen("Lizenz", "Nummer", "", 4)
        GStr_Installations_Datum = INIFile.Auslesen("Lizenz", "Installations_Datum", "", 4)
        If GStr_Installations_Datum = "" Then
            GStr_Installations_Datum = Format(Now, "dd.MM.yyyy")
            INIFile.Schreiben("Lizenz", "Installations_Datum", GStr_Installations_Datum, 4)
        End If
    End Sub

    ''' <summary>Keeps the licence holder's data shown by Lizenz_Import; no module flag is stored.</summary>
    Public Sub Lizenz_Code_schreiben()
        INIFile.Schreiben("Lizenz", "Datum", GStr_Lizenz_Datum, 4)
        INIFile.Schreiben("Lizenz", "Name", GStr_Lizenz_Name, 4)
        INIFile.Schreiben("Lizenz", "Nummer", GStr_Lizenz_Nummer, 4)
    End Sub

    ''' <summary>The program's code conversion of licence data is not in its files: every text gives "".</summary>
    Public Function CodeWandeln(ByVal LStr_Text As String, ByVal LBoo_Verschluesseln As Boolean) As String
        Return ""
    End Function

    ''' <summary>Licence wizard (typed "lizenz").</summary>
    Public Sub Lizenz_Assistent_aufrufen(ByVal LBoo_Abbrechen_anzeigen As Boolean)
        Dim LFrm_Lizenz As New Lizenz_Import(LBoo_Abbrechen_anzeigen)
        LFrm_Lizenz.ShowDialog()
    End Sub

    ''' <summary>Licence terms (typed "lizenzhinweis", at startup if GBoo_Lizenz_Anzeige).</summary>
    Public Sub Lizenzhinweis_anzeigen()
        Dim LFrm_Hinweis As New FENROLOR.LizenzHinweis
        LFrm_Hinweis.ShowDialog()
    End Sub

    ''' <summary>Shareware into full version: only with a licence code, so the status stays as it is.</summary>
    Public Sub Wandeln_ShareWare()
        Fehler.Anzeige("INFO", "Wandeln_ShareWare", "Die Vollversion wird mit einem Lizenzcode freigeschaltet (Lizenz-Assistent).", True, True, False)
    End Sub

    ''' <summary>Ordering the program: the registration, as the ribbon button "FIMAN bestellen" does.</summary>
    Public Sub FIMAN_bestellen()
        KI.Chat_Eingabe("registrierung")
    End Sub

End Module
