''' <summary>
''' Property management (Immobilien): the records the screen Immobilien_Verwaltung works on, its
''' opener and the writes of its records.
''' </summary>
Module Immobilien_Modul

    Public GT_ImmobilienStamm_Daten As New FIMANImmobilien
    Public GT_ImmobilienZaehler As New FIMANImmobilienZaehler
    Public GT_ImmobilienEinnahmen As New FIMANImmobilienEinnahmen
    Public GT_ImmobilienAusgaben As New FIMANImmobilienAusgaben
    Public GT_ImmobilienAnschaffungen As New FIMANImmobilienAnschaffungen

    ''' <summary>
    ''' Opens the property screen as a maximized MDI child and lists the properties. Needs the
    ''' assets licence and the right IMMOBILIEN.
    ''' </summary>
    Public Sub Immobilien_Verwaltung_aufrufen(LvFehler As ListView, LBoo_Neuanlage As Boolean)
        If GBoo_Lizenz_Anlagen Then
            If GInt_ZugangsBerechtigungs_Code_Nr <= GCInt_User_Max Then
                If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).IMMOBILIEN Then
                    Try
                        If FIMAN_DB.GBoo_Datenbank_geoeffnet = False Then
                            FIMANDatenbank.GSQLServer = FIMAN_DB.FiBu_Datenbank_oeffnen(False, False, ENU_FORMMODULE.FiBu_Konten, LvFehler, LBoo_Neuanlage)
                        End If
                        Immobilien_Verwaltung.MdiParent = Hauptmenue_MDIForm
                        Immobilien_Verwaltung.WindowState = FormWindowState.Maximized
                        Immobilien_Verwaltung.Show()
                        Immobilien_Verwaltung.CreateDataTable_IMMOBILIEN(FIMANDatenbank.GSQLServer)
                        Immobilien_Verwaltung.Immobilien_Verwaltung_SetMode()
                    Catch ex As Exception
                        Fehler.Anzeige("ERROR", "Immobilien_Verwaltung_aufrufen", ex, ex.Message, True, True, False)
                    End Try
                Else
                    Kein_Zugriff()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The internal test entry ("test") opens the property screen.
    ''' </summary>
    Public Sub Testform_aufrufen()
        Immobilien_Verwaltung_aufrufen(Nothing, False)
    End Sub

    ''' <summary>
    ''' Reads the property of that name into GT_ImmobilienStamm_Daten and returns its number, 0 if none.
    ''' </summary>
    Public Function IMMOBILIENStamm_Auswahl(LSQLServer As SQLDatenbank, LStr_Name As String) As Integer
        Return GT_ImmobilienStamm_Daten.ReadNr(LStr_Name, LSQLServer, GMandant)
    End Function

    Public Function ImmobilienStamm_schreiben(LSQLServer As SQLDatenbank) As Boolean
        Return GT_ImmobilienStamm_Daten.Add(LSQLServer, GMandant)
    End Function

    Public Function ImmobilienStamm_aendern(LSQLServer As SQLDatenbank) As Boolean
        Return GT_ImmobilienStamm_Daten.Change(LSQLServer, GMandant)
    End Function

    Public Function ImmobilienZaehler_schreiben(LSQLServer As SQLDatenbank) As Boolean
        Return GT_ImmobilienZaehler.Add(LSQLServer, GMandant)
    End Function

    Public Function ImmobilienZaehler_aendern(LSQLServer As SQLDatenbank) As Boolean
        Return GT_ImmobilienZaehler.Change(LSQLServer, GMandant)
    End Function

    Public Function ImmobilienEinnahmen_schreiben(LSQLServer As SQLDatenbank) As Boolean
        Return GT_ImmobilienEinnahmen.Add(LSQLServer, GMandant)
    End Function

    Public Function ImmobilienEinnahmen_aendern(LSQLServer As SQLDatenbank) As Boolean
        Return GT_ImmobilienEinnahmen.Change(LSQLServer, GMandant)
    End Function

    Public Function ImmobilienAusgaben_schreiben(LSQLServer As SQLDatenbank) As Boolean
        Return GT_ImmobilienAusgaben.Add(LSQLServer, GMandant)
    End Function

    Public Function ImmobilienAusgaben_aendern(LSQLServer As SQLDatenbank) As Boolean
        Return GT_ImmobilienAusgaben.Change(LSQLServer, GMandant)
    End Function

    Public Function ImmobilienAnschaffungen_schreiben(LSQLServer As SQLDatenbank) As Boolean
        Return GT_ImmobilienAnschaffungen.Add(LSQLServer, GMandant)
    End Function

    Public Function ImmobilienAnschaffungen_aendern(LSQLServer As SQLDatenbank) As Boolean
        Return GT_ImmobilienAnschaffungen.Change(LSQLServer, GMandant)
    End Function

    Public Sub Abrechnung_Loeschen(LInt_Nr As Integer, LSQLServer As SQLDatenbank, LMandant As FIMANMandant)
        Dim LAbr As New FIMANImmobilienAbrechnungen
        LAbr.Delete(LInt_Nr, LSQLServer, LMandant)
    End Sub

End Module
