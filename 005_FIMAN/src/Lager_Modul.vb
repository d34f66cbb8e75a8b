''' <summary>
''' Stock (Lager): the opener of the screen Lager_Verwaltung and its Start-tab evaluation. Items
''' and movements are the rows LagerBestand and LagerBewegungen of the client's database.
''' </summary>
Module Lager_Modul

    ''' <summary>
    ''' Opens the stock screen as a maximized MDI child. Needs the assets licence and the right
    ''' LAGER; the client's database is opened first if it is not open.
    ''' </summary>
    Public Sub Lager_Verwaltung_aufrufen(LvFehler As ListView, LBoo_Neuanlage As Boolean)
        If GBoo_Lizenz_Anlagen Then
            If GInt_ZugangsBerechtigungs_Code_Nr <= GCInt_User_Max Then
                If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).LAGER Then
                    Try
                        If FIMAN_DB.GBoo_Datenbank_geoeffnet = False Then
                            FIMANDatenbank.GSQLServer = FIMAN_DB.FiBu_Datenbank_oeffnen(False, False, ENU_FORMMODULE.FiBu_Konten, LvFehler, LBoo_Neuanlage)
                        End If
                        Lager_Verwaltung.MdiParent = Hauptmenue_MDIForm
                        Lager_Verwaltung.WindowState = FormWindowState.Maximized
                        Lager_Verwaltung.Show()
                        Vordergrund(Lager_Verwaltung, VordergrundArt.BringToFront)
                    Catch ex As Exception
                        Fehler.Anzeige("ERROR", "Lager_Verwaltung_aufrufen", ex, ex.Message, True, True, False)
                    End Try
                Else
                    Kein_Zugriff()
                End If
            End If
        End If
    End Sub

    Public Sub Lager_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)
        Select Case LAus_Menue_Nummer
            Case Auswahl.beenden : Lager_Verwaltung.Modul_beenden()
            Case Auswahl.neu : Lager_Verwaltung.Lager_neu()
            Case Auswahl.hinzufügen : Lager_Verwaltung.Lager_hinzufuegen()
            Case Auswahl.ändern : Lager_Verwaltung.Lager_aendern()
            Case Auswahl.löschen : Lager_Verwaltung.Lager_loeschen()
            Case Auswahl.Aktion1 : Lager_Verwaltung.Bewegung_buchen()
            Case Auswahl.Aktualisieren : Lager_Verwaltung.Liste_fuellen()
            Case Auswahl.Hilfe : Lager_Verwaltung.Offline_Hilfe_anzeigen()
            Case Auswahl.Assistent : Lager_Verwaltung.Hilfe_Assistent()
        End Select
    End Sub

End Module
