''' <summary>
''' Vehicle fleet (Fuhrpark): the records the screen Fahrzeug_Verwaltung works on, its opener,
''' its database and the writes of its records.
''' </summary>
Module Fahrzeug_Modul

    Public GT_FuhrparkAnschaffungen As New FIMANFuhrparkAnschaffungen
    Public GT_FuhrparkEinnahmen As New FIMANFuhrparkEinnahmen
    Public GT_FuhrparkAusgaben As New FIMANFuhrparkAusgaben
    Public GT_FuhrparkZaehler As New FENROLORFuhrparkZaehler
    ''' <summary>Folder and name of the old fleet file (.MDB).</summary>
    Public GStr_Fuhrpark_Pfad As String = ""
    Public GStr_Fuhrpark_Datei As String = ""

    ''' <summary>
    ''' Opens the fleet screen as a maximized MDI child. Needs the assets licence and the right
    ''' FUHRPARK.
    ''' </summary>
    Public Sub Fuhrpark_Verwaltung_aufrufen(LvFehler As ListView, LBoo_Neuanlage As Boolean)
        If GBoo_Lizenz_Anlagen Then
            If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then
                If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).FUHRPARK Then
                    Try
                        Fahrzeug_Verwaltung.MdiParent = Hauptmenue_MDIForm
                        Fahrzeug_Verwaltung.WindowState = FormWindowState.Maximized
                        Fahrzeug_Verwaltung.Show()
                    Catch ex As Exception
                        Fehler.Anzeige("ERROR", "Fuhrpark_Verwaltung_aufrufen", ex, ex.Message, True, True, False)
                    End Try
                Else
                    Kein_Zugriff()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The fleet lives in the client's database: returns the open connection, or opens it.
    ''' </summary>
    Public Function Fuhrpark_Datenbank_oeffnen(LBoo_Modal As Boolean, LvFehler As ListView, LBoo_Neuanlage As Boolean) As SQLDatenbank
        If FIMAN_DB.GBoo_Datenbank_geoeffnet = False Then
            FIMANDatenbank.GSQLServer = FIMAN_DB.FiBu_Datenbank_oeffnen(LBoo_Modal, False, ENU_FORMMODULE.FiBu_Konten, LvFehler, LBoo_Neuanlage)
        End If
        Return FIMANDatenbank.GSQLServer
    End Function

    Public Function FuhrparkAnschaffungen_schreiben(LSQLServer As SQLDatenbank) As Boolean
        Return GT_FuhrparkAnschaffungen.Add(LSQLServer, GMandant)
    End Function

    Public Function FuhrparkEinnahmen_schreiben(LSQLServer As SQLDatenbank) As Boolean
        Return GT_FuhrparkEinnahmen.Add(LSQLServer, GMandant)
    End Function

    Public Function FuhrparkEinnahmen_aendern(LSQLServer As SQLDatenbank) As Boolean
        Return GT_FuhrparkEinnahmen.Change(LSQLServer, GMandant)
    End Function

    Public Function FuhrparkAusgaben_schreiben(LSQLServer As SQLDatenbank) As Boolean
        Return GT_FuhrparkAusgaben.Add(LSQLServer, GMandant)
    End Function

    Public Function FuhrparkAusgaben_aendern(LSQLServer As SQLDatenbank) As Boolean
        Return GT_FuhrparkAusgaben.Change(LSQLServer, GMandant)
    End Function

End Module
