Imports FIMAN.HelperModul
Imports FIMANAnzeige
Imports FIMANBusinessLogic
Imports FIMAN.FIMAN_DB
Imports FIMANFassade
Imports FIMANParameter
Imports FIMAN.FIBU_Modul
Imports FIMANMain
Imports FIMAN.FIBU_Global
Imports FIMANHost

Partial Module Aktien_Modul

    Public Sub Depot_Spalten_laden(LStr_Name As String, lsw As ListView)
        For intI = 0 To lsw.Columns.Count - 1
            GFBoo_Depotverwaltung_Spalten_Anzeige(intI) = True
        Next
        ' Columns 10 to 12 start hidden. The loop below still overrides every column from the INI
        ' file, where a stored width of 0 hides the column and any other width shows it.
        GFBoo_Depotverwaltung_Spalten_Anzeige(10) = False
        GFBoo_Depotverwaltung_Spalten_Anzeige(11) = False
        GFBoo_Depotverwaltung_Spalten_Anzeige(12) = False

        Try
            For intI As Integer = 0 To lsw.Columns.Count - 1
                Dim LInt_Spaltenbreite As Integer = INIFile.Auslesen("Fenster", LStr_Name & "_TAB_SPALTE" & intI.ToString, lsw.Columns(intI).Width, 0)
                If LInt_Spaltenbreite = 0 Then
                    GFBoo_Depotverwaltung_Spalten_Anzeige(intI) = False
                Else
                    GFBoo_Depotverwaltung_Spalten_Anzeige(intI) = True
                End If
            Next
        Catch ex As Exception
            Fehler.Anzeige(Konstanten.ERROR_KZ, "Depot_Spalten_laden", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Sub

    'Depot_Korrektur_Pruefung
    Public Sub Depot_Korrektur_Pruefung()
        Dim LBoo_unterdrueckeBerechnung As Boolean = True
        Dim LStr_sortierung As String = Konstanten.DepotSortierung_Standard
        Dim LLst_Depot As List(Of FIMANAktienDepot) = FIMANAktienDepot.ReadListe(FIMANDatenbank.GSQLServer, LBoo_unterdrueckeBerechnung, FIMANHelper.Help.Waehrung_Nr, FIMANMandant.GMandant, LStr_sortierung)
        If LLst_Depot.Count > 0 Then
            For Each DepotSatz In LLst_Depot
                ' A record is refreshed when any of WKN, ISIN or Kuerzel is missing or still a
                ' placeholder. All three are then overwritten from the name lookup, which yields
                ' empty strings when the name is not found.
                If DepotSatz.WKN = "?" Or DepotSatz.WKN = "AktieWKN" Or IsNothing(DepotSatz.WKN) Or DepotSatz.ISIN = "AktieISIN" Or IsNothing(DepotSatz.ISIN) Or DepotSatz.ISIN = "?" Or DepotSatz.Kuerzel = "?" Or DepotSatz.Kuerzel = "AktieKUERZEL" Or IsNothing(DepotSatz.Kuerzel) Then
                    Dim LTyp_Kennungen As New AktienSatz
                    LTyp_Kennungen = AktienKennungen_ermitteln(DepotSatz.Aktienfirma)
                    DepotSatz.WKN = LTyp_Kennungen.WKN
                    DepotSatz.ISIN = LTyp_Kennungen.ISIN
                    DepotSatz.Kuerzel = LTyp_Kennungen.Kuerzel
                    If Not (DepotSatz.Change(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)) Then
                        Agenten_Speak("Depotwert speichern", "Der Depotwert konnte nicht gespeichert werden", True, True, AgentenSpeakIcons.Warnung)
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' The result is never Nothing. On a failed lookup all three fields are empty strings, and the
    ''' failure is shown and logged.
    ''' </summary>
    Public Function AktienKennungen_ermitteln(LStr_Aktienname As String) As AktienSatz
        Dim LAkt_Name As New FIMANAktienName
        'Daten schon auslesen
        Dim LBoo_Erg As Boolean
        Dim LTyp_Werte As New AktienSatz
        LTyp_Werte.ISIN = ""
        LTyp_Werte.WKN = ""
        LTyp_Werte.Kuerzel = ""
        LBoo_Erg = LAkt_Name.ReadSuchtext(LStr_Aktienname, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
        If LBoo_Erg Then
            LTyp_Werte.WKN = LAkt_Name.WKN
            LTyp_Werte.ISIN = LAkt_Name.ISIN
            LTyp_Werte.Kuerzel = LAkt_Name.TICKER
        Else
            Info_Zeile(Konstanten.ERROR_KZ, "Die Werte für WKN,ISIN,Kürzel für " & LStr_Aktienname & " konnten nicht ermitteln werden.", "", False)
            FIMANLogging.Add("AktienKennungen_ermitteln", "Die Werte für WKN,ISIN,Kürzel für " & LStr_Aktienname & " konnten nicht ermitteln werden.", "24.04.22.2061", FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
        End If
        Return LTyp_Werte
    End Function

    'Dauersparen laden                  21.10.2002
    Public Sub DauerSparen_Laden(ByVal LStr_Pfad As String)
        Dim LInt_Frei As Integer
        Dim LInt_Z As Integer
        Dim LStr_Daten As String
        Dim LStr_Version As String
        Dim LBoo_Datei_NichtVorhanden As Boolean

        ' Disk_Test returns True when the file exists. A missing file skips loading and leaves the
        ' globals unchanged.
        LBoo_Datei_NichtVorhanden = Disk_Test(LStr_Pfad, "DAUERSPA.ADS", GBoo_Meldung, Hauptmenue_MDIForm.NotifyIcon1) = False

        If LBoo_Datei_NichtVorhanden = False Then

            LInt_Frei = FreeFile()
            Try
                FileClose(LInt_Frei)
                FileOpen(LInt_Frei, LStr_Pfad & "\DAUERSPA.ADS", OpenMode.Input, OpenAccess.Read)
                Lock(LInt_Frei)
                LStr_Version = LineInput(LInt_Frei)
                ' The version line is compared as text, so "SPAREN02" passes this test. A file
                ' with an older tag loads no plans at all.
                If LStr_Version >= "SPAREN01" Then
                    LStr_Daten = LineInput(LInt_Frei)
                    GInt_Aktien_DauerSparen_Anzahl = ConvertToInteger(LStr_Daten)
                    ' The loop runs from 0 to the stored count inclusive, so the file holds count
                    ' + 1 records. T_Aktien_DauerSparen must already have that many slots.
                    ' Otherwise the index error is reported by the Catch and loading stops part
                    ' way.
                    For LInt_Z = 0 To GInt_Aktien_DauerSparen_Anzahl
                        T_Aktien_DauerSparen(LInt_Z).NAME = LineInput(LInt_Frei)
                        T_Aktien_DauerSparen(LInt_Z).AKTIE = LineInput(LInt_Frei)

                        LStr_Daten = LineInput(LInt_Frei)
                        T_Aktien_DauerSparen(LInt_Z).SPAR_BETRAG = Val(LStr_Daten)

                        LStr_Daten = LineInput(LInt_Frei)
                        T_Aktien_DauerSparen(LInt_Z).SPAR_STUECK = Val(LStr_Daten)

                        LStr_Daten = LineInput(LInt_Frei)
                        T_Aktien_DauerSparen(LInt_Z).DATUM_BEGINN = Val(LStr_Daten)

                        LStr_Daten = LineInput(LInt_Frei)
                        T_Aktien_DauerSparen(LInt_Z).Zeitraum = ConvertToInteger(LStr_Daten)

                        LStr_Daten = LineInput(LInt_Frei)
                        T_Aktien_DauerSparen(LInt_Z).EK_CLEARING = Val(LStr_Daten)

                        LStr_Daten = LineInput(LInt_Frei)
                        T_Aktien_DauerSparen(LInt_Z).EK_COURTAGE = Val(LStr_Daten)

                        LStr_Daten = LineInput(LInt_Frei)
                        T_Aktien_DauerSparen(LInt_Z).EK_PAUSCH = Val(LStr_Daten)

                        LStr_Daten = LineInput(LInt_Frei)
                        T_Aktien_DauerSparen(LInt_Z).EK_PROZENT = Val(LStr_Daten)
                        ' Records are read line by line in fixed order. A SPAREN02 file adds a
                        ' currency line after EK_PROZENT, and skipping it would shift every later
                        ' field.
                        If LStr_Version >= "SPAREN02" Then
                            T_Aktien_DauerSparen(LInt_Z).Waehrung = LineInput(LInt_Frei)
                        End If
                    Next
                End If
            Catch ex As Exception
                Fehler.Anzeige(Konstanten.ERROR_KZ, "DauerSparen_Laden", ex, ex.Message, True, True, False)
            Finally
                ' The lock is released and the file number closed whether reading ended normally
                ' or with a reported error.
                FileSystem.Unlock(LInt_Frei)
                FileClose(LInt_Frei)
            End Try
        End If
    End Sub

    'Aktien_Datenbank_oeffnen                   27.05.2011
    Public Function AKTIEN_Datenbank_oeffnen(LBoo_Modal As Boolean, LBoo_ansehen As Boolean, LEnu_Modul As ENU_FORMMODULE, LBoo_Neuanlage As Boolean) As SQLDatenbank
        Dim LSQLServer_Aktien As SQLDatenbank = Nothing

        ' Without the share price right, no database is opened and Nothing is returned.
        If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).AKTIENKURSE Then
            Try
                FIMANLogging.WriteInfoZeile_FIMAN(Konstanten.Programmname, Konstanten.DEBUG_KZ, "AKTIEN_Datenbank_oeffnen(in):" & Now.ToLongTimeString, "")
                Dim LBoo_DBok As Boolean = False
                Dim LStr_Datenbank_Datei_Name As String = ""
                ' The global server settings are reloaded from the parameters on every call before
                ' anything is checked.
                FIMANDatenbank.GSQLServer = FIMANParameter.Parameter_Datenbanken_laden(INI.INI_Mandanten_Namen, Hauptmenue_MDIForm.NotifyIcon1)
                LSQLServer_Aktien = FIMANDatenbank.GSQLServer
                DB_Info_anzeigen(LSQLServer_Aktien, "SQL-Status1", False)
                ' An empty database name defaults to "FIMAN" plus the client name. A client named
                ' "Privat" gives "FIMANPrivat".
                If LSQLServer_Aktien.SQLServerDatabaseName = "" Then
                    LSQLServer_Aktien.SQLServerDatabaseName = "FIMAN" & FIMANMandant.GStr_Mandant_Name
                End If

                ' LBoo_DBok stays False for KEINE and FIREBIRD, which leads to the creation wizard
                ' below. A file name is determined only for Access and SQL Server Compact.
                Select Case LSQLServer_Aktien.SQLDatenbankFormat
                    Case DatenbankFormat.KEINE
                        LBoo_DBok = False
                    Case DatenbankFormat.ACCESS2007, DatenbankFormat.SQLCompact
                        LStr_Datenbank_Datei_Name = FIMAN_DB.Datenbank_Pfad_pruefen(LSQLServer_Aktien, True, True)
                        If Not (DB_allg_Modul.FileExist(LStr_Datenbank_Datei_Name)) Then    'Datenbank nicht vorhanden
                            LBoo_DBok = False
                        Else                                                    'Datenbank vorhanden=> OK
                            LBoo_DBok = True
                        End If
                    Case DatenbankFormat.SQL_EXPRESS2012, DatenbankFormat.SQL2016 'SQL-Server
                        If LSQLServer_Aktien.SQLServerName = "" Then
                            LBoo_DBok = False
                        Else
                            SQL_Server_FIMAN_DATABASE_suchen(LSQLServer_Aktien)
                            If (LSQLServer_Aktien.SQLServerFIMANgefunden = False) Then
                                LBoo_DBok = False
                            Else
                                LBoo_DBok = True
                            End If
                        End If
                    Case DatenbankFormat.FIREBIRD
                        Noch_Nicht()
                End Select

                If LBoo_DBok = False Then
                    DB_Info_anzeigen(LSQLServer_Aktien, "SQL-Status2", True)
                    LSQLServer_Aktien = Datenbank_anlegen_Aktien(LStr_Datenbank_Datei_Name, LSQLServer_Aktien)
                Else 'Datenbankpfad uns Server wurden gefunden
                    ' The table check runs once. Its result is saved through
                    ' Parameter_AktienDB_Check_speichern so later calls take the Else branch.
                    If GBoo_AktienDatenbank_geprueft = False Then
                        Parameter_AktienDB_Check_laden()
                        Dim LBoo_TabellenOK As Boolean
                        LBoo_TabellenOK = Datenbank_Check(LSQLServer_Aktien, LBoo_Neuanlage)
                        If LBoo_TabellenOK = True Then
                            GBoo_AktienDatenbank_geprueft = True
                            GBoo_AktienDatenbank_beiStart_geprueft_Datenfelder1 = True
                            LSQLServer_Aktien.TabellenAktienVorhanden = True
                            Parameter_AktienDB_Check_speichern()
                        Else
                            LSQLServer_Aktien.TabellenAktienVorhanden = False
                        End If

                        If LBoo_TabellenOK = True AndAlso GBoo_AktienDatenbank_beiStart_geprueft_Indizierung = False Then
                            Dim LBoo_IndexOK As Boolean

                            LBoo_IndexOK = AKTIEN_Index_Create_AKTIEN(LSQLServer_Aktien)

                            If LBoo_IndexOK = True Then
                                GBoo_AktienDatenbank_geprueft = True
                                GBoo_AktienDatenbank_beiStart_geprueft_Indizierung = True
                                Parameter_AktienDB_Check_speichern()
                            End If
                        End If
                    Else
                        LSQLServer_Aktien.TabellenAktienVorhanden = True
                    End If
                    '     0     Datenbank ist genutzt worden. 
                    GBoo_Datenbank_geoeffnet = True
                    GBoo_Datenbank_geoeffnet = True
                End If
                ' Any format value above 0 counts as a usable database for opening the windows.
                If LSQLServer_Aktien.SQLDatenbankFormat > 0 Then
                    If LBoo_ansehen = True Then

                        Select Case LEnu_Modul

                            Case ENU_FORMMODULE.AktienKurse_verwalten4
                                ' ShowDialog blocks until the window closes. GBoo_Aktien_Anzeige
                                ' tells the window whether it was opened modally.
                                If LBoo_Modal = True Then
                                    GBoo_Aktien_Anzeige = True
                                    HelperModul.Vordergrund(FIMAN.Aktien_Kurseverwaltung, HelperModul.VordergrundArt.BringToFront)
                                    Aktien_Kurseverwaltung.ShowDialog()
                                    GBoo_Modale_Ansicht = False
                                Else
                                    GBoo_Aktien_Anzeige = False
                                    Fenster_darstellen(Aktien_Kurseverwaltung, GBoo_FensterMDIDarstellung_Kursverwaltung)
                                End If

                            Case ENU_FORMMODULE.AktienKurse_EinzelAbfrage
                                Fenster_darstellen(Aktien_BoerseHeute, GBoo_FensterMDIDarstellung_BoerseHeute)

                        End Select

                    End If
                Else
                    Agenten_Speak("Kursverwaltung", "Es kann keine Datenbank gefunden werden. Bitte erneut das Modul aufrufen und mit dem Assistenten anlegen lassen.", True, True, AgentenSpeakIcons.Info)
                End If
                FIMANLogging.WriteInfoZeile_FIMAN(Konstanten.Programmname, Konstanten.DEBUG_KZ, "AKTIEN_Datenbank_oeffnen(out):" & Now.ToLongTimeString, "")
            Catch ex As Exception
                Fehler.Anzeige(Konstanten.ERROR_KZ, "Aktien_Modul:AKTIEN_Datenbank_oeffnen", ex, ex.Message, True, True, False)
            End Try

        Else
            Kein_Zugriff()
        End If
        Return LSQLServer_Aktien
    End Function

    ''' <summary>
    ''' The passed settings are returned in every path. Only TabellenAktienVorhanden can change, and
    ''' only when the wizard was not cancelled and creation was chosen for Access or SQL Server.
    ''' </summary>
    Private Function Datenbank_anlegen_Aktien(LStr_Datenbank_Datei_Name As String, LSQLServer As SQLDatenbank) As SQLDatenbank
        DB_Assistent_suchen.Datenbank_DateiSuche_Name = FIMANParameter.GStr_Standard_Datei
        DB_Assistent_suchen.Datenbank_DateiSuche_Pfad = FIMANParameter.GStr_Aktien_Pfad
        DB_Assistent_suchen.Datenbank_Datei_Name = LStr_Datenbank_Datei_Name
        DB_Assistent_suchen.Datenbank_Datei_Name_Beschriftung = "AktienDatenbank"
        DB_Assistent_suchen.TopMost = True

        DB_Assistent_suchen.ShowDialog()
        If DB_Assistent_suchen.abbrechen = False Then
            If DB_Assistent_suchen.anlegen = True Then
                Select Case LSQLServer.SQLDatenbankFormat
                    Case DatenbankFormat.ACCESS2007
                        LSQLServer.TabellenAktienVorhanden = GBoo_Datenbank_SQL_erstellen
                    Case DatenbankFormat.SQL_EXPRESS2012, DatenbankFormat.SQL2016
                        'wie vor.
                        LSQLServer.TabellenAktienVorhanden = GBoo_Datenbank_SQL_erstellen
                End Select

            End If

        Else
            Return LSQLServer
        End If
        Return LSQLServer
    End Function

    'Weitere Aktienberechnungen
    Public Sub Bestände_speichern()
        Dim LStr_Mandant As String
        ' With a client name of "Privat", the section becomes "Mandant-Privat-Aktien". Without a
        ' client name it is plain "Aktien".
        If FIMANMandant.GStr_Mandant_Name <> "" Then
            LStr_Mandant = "Mandant" & "-" & FIMANMandant.GStr_Mandant_Name & "-"
        Else
            LStr_Mandant = ""
        End If
        For LInt_Depot As Integer = 0 To 4
            For LInt_Aktien As Integer = 0 To 10
                Dim LInt_Erg As Integer = INIFile.Schreiben(LStr_Mandant & "Aktien", "Kauf_Art" & Helper.Trim(LInt_Depot.ToString) & "_" & Helper.Trim(LInt_Aktien.ToString), GDou_Aktien_Bestand_Kauf(LInt_Aktien, LInt_Depot), 1)
                LInt_Erg = INIFile.Schreiben(LStr_Mandant & "Aktien", "Verkauf_Art" & Helper.Trim(LInt_Depot.ToString) & "_" & Helper.Trim(LInt_Aktien.ToString), GDou_Aktien_Bestand_VerKauf(LInt_Aktien, LInt_Depot), 1)
            Next
        Next
    End Sub

    'Aktienarten und Bestände anzeigen          06.02.2007
    'Historie:
    '07.08.2012 optimiert.
    '               Daten ermitteln.
    '               aufspalten in Darstellung und Limits
    Public Sub AktienDepotWerte_auflisten(ByVal MSChart As System.Windows.Forms.DataVisualization.Charting.Chart, ByVal LvZusammenfassung As ListView, LvLimits As ListView, tcAuflistungen As TabControl, LBoo_Bilddarstellung As Boolean, LInt_AufrufModul As Integer)
        ' OKOFF at the end runs after the Catch as well, so the OKON state is always reset.
        OKON()
        Dim LInt_DepotNummer As Integer
        Dim LInt_Aktienart As Integer
        Try
            ' Depot and type come from the depot form's combo boxes only when the image display is
            ' requested by module 1. Without image display both are 0, which means the first depot
            ' with all types.
            Select Case LBoo_Bilddarstellung
                Case True
                    Select Case LInt_AufrufModul
                        Case 1  'Depot Aufruf
                            LInt_DepotNummer = FIMAN.Aktien_Depot.cboDepotNummer.SelectedIndex
                            LInt_Aktienart = FIMAN.Aktien_Depot.cboAktienart.SelectedIndex
                        Case Else
                            'nicht möglich.
                    End Select

                Case False
                    LInt_DepotNummer = 0
                    LInt_Aktienart = 0
            End Select


            Dim LLst_Depot As New List(Of FIMANAktienDepot)
            Dim LBoo_unterdrueckeBerechnung As Boolean = False
            Dim LStr_sortierung As String = Konstanten.DepotSortierung_Standard
            LLst_Depot = FIMANAktienDepot.ReadListe(LInt_DepotNummer, LBoo_unterdrueckeBerechnung, FIMANDatenbank.GSQLServer, FIMANHelper.Help.Waehrung_Nr, FIMANMandant.GMandant, LStr_sortierung)

            If LLst_Depot.Count > 0 Then
                ' Both lists are cleared only when records were read. An empty result leaves the
                ' previous rows in place.
                LvZusammenfassung.Items.Clear()
                LvLimits.Items.Clear()

                Dim LDou_Stueck As Double = 0
                Dim LDou_GewinnHeute As Double = 0
                Dim LDou_Anlagewert_Letzter As Double = 0
                Dim LDou_SummeAktuelleWerte_Letzter As Double = 0
                Dim LDou_GewinnProzent As Double = 0
                Dim LDou_GewinnProzentSumme As Double = 0
                Dim LDou_SummeAktuelleWerte_Insgesamt As Double = 0
                Dim LDou_SummeAnlagewerte_Insgesamt As Double = 0
                Dim LDou_Anlagewert As Double = 0
                Dim LDou_SummeAktuelleWerte As Double = 0
                Dim LInt_AnzahllimitErreicht As Integer = 0
                Dim LInt_Charts_ZaehlerAktienanzahl As Integer = 0
                'Bild für Darstellung
                Dim LDou_Charts_Summen() As Double
                Dim LDou_Charts_Kurswert() As Double
                Dim LStr_Charts_AktienNamen() As String

                Dim LLst_Zusammenfassung As New List(Of FIMANAktienDepot)


                ReDim LDou_Charts_Summen(100)
                ReDim LDou_Charts_Kurswert(100)
                ReDim LStr_Charts_AktienNamen(100)

                For Each DepotSatz As FIMANAktienDepot In LLst_Depot
                    If (DepotSatz.WertIstVerkauft = False) Then
                        ' A type index of 0 selects every type. Any other value n matches
                        ' AKTIEN_ART n - 1. Only unsold, calculated records of the chosen depot
                        ' reach the summary.
                        If (DepotSatz.AKTIEN_ART = LInt_Aktienart - 1 Or LInt_Aktienart = 0) And DepotSatz.DEPOT_NUMMER = LInt_DepotNummer And DepotSatz.BERECHNEN_UNTERDRÜCKEN = False Then    'Also sind Aktien KURSE nciht dabei !!!!!
                            Dim LBoo_AktienVorhanden As Boolean = False
                            If LLst_Zusammenfassung.Count > 0 Then
                                For LInt_Aktienname = 0 To LLst_Zusammenfassung.Count - 1
                                    If (LLst_Zusammenfassung(LInt_Aktienname).Aktienfirma = DepotSatz.Aktienfirma) Then
                                        LBoo_AktienVorhanden = True
                                        ' Records are merged by Aktienfirma. Anzahl, SummeKauf and
                                        ' SummeVerkauf accumulate, while KurswertHeute, WAEHRUNG
                                        ' and NR take the value of the latest matching record.
                                        LLst_Zusammenfassung(LInt_Aktienname).Anzahl = LLst_Zusammenfassung(LInt_Aktienname).Anzahl + DepotSatz.Anzahl
                                        LLst_Zusammenfassung(LInt_Aktienname).KurswertHeute = DepotSatz.KurswertHeute
                                        ' The purchase value includes fees. With Anzahl 10,
                                        ' Ausgabekurs 50, EK_PROZENT 1 and EK_COURTAGE 0.25, the
                                        ' shares cost 10 * (50 + 50 * 1.25 / 100) = 506.25. Adding
                                        ' EK_PAUSCH 5 and EK_CLEARING 2 gives 513.25.
                                        LDou_Anlagewert = DepotSatz.Anzahl * (DepotSatz.Ausgabekurs + (DepotSatz.Ausgabekurs * (DepotSatz.EK_PROZENT + DepotSatz.EK_COURTAGE) / 100)) + DepotSatz.EK_PAUSCH + DepotSatz.EK_CLEARING
                                        LLst_Zusammenfassung(LInt_Aktienname).SummeKauf = LLst_Zusammenfassung(LInt_Aktienname).SummeKauf + LDou_Anlagewert

                                        ' The current value has sale fees deducted. With Anzahl
                                        ' 10, KurswertHeute 60 and 1.25 % total, the shares are
                                        ' worth 10 * (60 - 0.75) = 592.5. Subtracting VK_PAUSCH 5
                                        ' and VK_CLEARING 2 gives 585.5.
                                        LDou_SummeAktuelleWerte = DepotSatz.Anzahl * (DepotSatz.KurswertHeute - (DepotSatz.KurswertHeute * (DepotSatz.VK_PROZENT + DepotSatz.VK_COURTAGE) / 100)) - DepotSatz.VK_PAUSCH - DepotSatz.VK_CLEARING
                                        LLst_Zusammenfassung(LInt_Aktienname).SummeVerkauf = LLst_Zusammenfassung(LInt_Aktienname).SummeVerkauf + LDou_SummeAktuelleWerte
                                        LLst_Zusammenfassung(LInt_Aktienname).WAEHRUNG = DepotSatz.WAEHRUNG
                                        LLst_Zusammenfassung(LInt_Aktienname).NR = DepotSatz.NR
                                    End If

                                Next
                            End If


                            If Not (LBoo_AktienVorhanden) Then
                                Dim LTyp_Depotsatz As New FIMANAktienDepot
                                LTyp_Depotsatz.Aktienfirma = DepotSatz.Aktienfirma
                                LTyp_Depotsatz.Anzahl = DepotSatz.Anzahl
                                LTyp_Depotsatz.KurswertHeute = DepotSatz.KurswertHeute
                                LDou_Anlagewert = DepotSatz.Anzahl * (DepotSatz.Ausgabekurs + (DepotSatz.Ausgabekurs * (DepotSatz.EK_PROZENT + DepotSatz.EK_COURTAGE) / 100)) + DepotSatz.EK_PAUSCH + DepotSatz.EK_CLEARING
                                LTyp_Depotsatz.SummeKauf = LDou_Anlagewert

                                LDou_SummeAktuelleWerte = DepotSatz.Anzahl * (DepotSatz.KurswertHeute - (DepotSatz.KurswertHeute * (DepotSatz.VK_PROZENT + DepotSatz.VK_COURTAGE) / 100)) - DepotSatz.VK_PAUSCH - DepotSatz.VK_CLEARING
                                LTyp_Depotsatz.SummeVerkauf = LDou_SummeAktuelleWerte
                                LTyp_Depotsatz.WAEHRUNG = DepotSatz.WAEHRUNG

                                LLst_Zusammenfassung.Add(LTyp_Depotsatz)

                            End If
                        End If
                    End If

                    ' These totals run over every record in the list, including sold positions and
                    ' records outside the selected stock type or suppressed from calculation. Only
                    ' the summary list below is filtered.
                    LDou_Stueck = LDou_Stueck + DepotSatz.Anzahl

                    LDou_Anlagewert = DepotSatz.Anzahl * (DepotSatz.Ausgabekurs + (DepotSatz.Ausgabekurs * (DepotSatz.EK_PROZENT + DepotSatz.EK_COURTAGE) / 100)) + DepotSatz.EK_PAUSCH + DepotSatz.EK_CLEARING
                    LDou_Anlagewert_Letzter = LDou_Anlagewert_Letzter + LDou_Anlagewert
                    LDou_SummeAnlagewerte_Insgesamt = LDou_SummeAnlagewerte_Insgesamt + LDou_Anlagewert

                    LDou_SummeAktuelleWerte = DepotSatz.Anzahl * (DepotSatz.KurswertHeute - (DepotSatz.KurswertHeute * (DepotSatz.VK_PROZENT + DepotSatz.VK_COURTAGE) / 100)) - DepotSatz.VK_PAUSCH - DepotSatz.VK_CLEARING

                    LDou_SummeAktuelleWerte_Letzter = LDou_SummeAktuelleWerte_Letzter + LDou_SummeAktuelleWerte
                    LDou_SummeAktuelleWerte_Insgesamt = LDou_SummeAktuelleWerte_Insgesamt + LDou_SummeAktuelleWerte

                    LDou_Charts_Kurswert(LInt_Charts_ZaehlerAktienanzahl) = DepotSatz.KurswertHeute
                    LDou_GewinnHeute = LDou_SummeAktuelleWerte
                    If LDou_GewinnHeute <> 0 Then
                        If LDou_Anlagewert_Letzter <> 0 Then
                            LDou_GewinnProzent = (LDou_SummeAktuelleWerte_Letzter - LDou_Anlagewert_Letzter) / LDou_Anlagewert_Letzter * 100
                            LDou_GewinnProzentSumme = LDou_GewinnProzentSumme + LDou_GewinnProzent
                        End If
                        LDou_Charts_Summen(LInt_Charts_ZaehlerAktienanzahl) = LDou_Charts_Summen(LInt_Charts_ZaehlerAktienanzahl) + LDou_GewinnHeute
                    End If

                    For LInt_Anzahl = 0 To LLst_Zusammenfassung.Count - 1
                        ' Each holding's share is its SummeVerkauf as a percentage of all current
                        ' values summed so far. It is recomputed after every record, so only the
                        ' last pass counts. Example: 585.5 of 2342 gives 25 %.
                        LLst_Zusammenfassung(LInt_Anzahl).Anteil = (LLst_Zusammenfassung(LInt_Anzahl).SummeVerkauf * 100) / LDou_SummeAktuelleWerte_Insgesamt
                    Next

                    '       Limit-Checks:

                    If DepotSatz.VK_ZIEL > 0 Then
                        ' The sell limit counts as reached when the price rises above VK_ZIEL. The
                        ' buy limit and stop price count as reached when the price falls below
                        ' them. A limit of 0 or less is ignored, and one record can produce up to
                        ' three rows.
                        If DepotSatz.VK_ZIEL < DepotSatz.KurswertHeute Then
                            LInt_AnzahllimitErreicht = LInt_AnzahllimitErreicht + 1
                            Dim LItm_Zeile As New ListViewItem(DepotSatz.Aktienfirma) 'Aktienfirma
                            LItm_Zeile.SubItems.Add(Zahlformat(DepotSatz.Anzahl, ZAHLFORMAT_ART.Standard, False, False, 4))
                            LItm_Zeile.SubItems.Add(Zahlformat(DepotSatz.KurswertHeute, ZAHLFORMAT_ART.Standard, False, False, 2))
                            LItm_Zeile.SubItems.Add(Zahlformat(DepotSatz.VK_ZIEL, ZAHLFORMAT_ART.Standard, False, False, 2))

                            LItm_Zeile.SubItems.Add("Verkaufs-Limit erreicht")
                            LItm_Zeile.ToolTipText() = "Verkaufs-Limit erreicht:" & DepotSatz.Aktienfirma
                            LvLimits.Items.Add(LItm_Zeile)
                        End If
                    End If
                    If DepotSatz.EK_LIMIT > 0 Then
                        If DepotSatz.EK_LIMIT > DepotSatz.KurswertHeute Then
                            LInt_AnzahllimitErreicht = LInt_AnzahllimitErreicht + 1
                            Dim LItm_Zeile As New ListViewItem(DepotSatz.Aktienfirma)
                            LItm_Zeile.SubItems.Add(Zahlformat(DepotSatz.Anzahl, ZAHLFORMAT_ART.Standard, False, False, 4))
                            LItm_Zeile.SubItems.Add(Zahlformat(DepotSatz.KurswertHeute, ZAHLFORMAT_ART.Standard, False, False, 2))
                            LItm_Zeile.SubItems.Add(Zahlformat(DepotSatz.EK_LIMIT, ZAHLFORMAT_ART.Standard, False, False, 2))
                            LItm_Zeile.SubItems.Add("Kauf-Limit erreicht")
                            LItm_Zeile.ToolTipText() = "Kauf-Limit erreicht:" & DepotSatz.Aktienfirma
                            LvLimits.Items.Add(LItm_Zeile)
                        End If
                    End If
                    If DepotSatz.STOOP_LIMIT > 0 Then
                        If DepotSatz.STOOP_LIMIT > DepotSatz.KurswertHeute Then
                            LInt_AnzahllimitErreicht = LInt_AnzahllimitErreicht + 1
                            Dim LItm_Zeile As New ListViewItem(DepotSatz.Aktienfirma)
                            LItm_Zeile.SubItems.Add(Zahlformat(DepotSatz.Anzahl, ZAHLFORMAT_ART.Standard, False, False, 4))
                            LItm_Zeile.SubItems.Add(Zahlformat(DepotSatz.KurswertHeute, ZAHLFORMAT_ART.Standard, False, False, 2))
                            LItm_Zeile.SubItems.Add(Zahlformat(DepotSatz.STOOP_LIMIT, ZAHLFORMAT_ART.Standard, False, False, 2))
                            LItm_Zeile.SubItems.Add("Stop-Kurs erreicht")
                            LItm_Zeile.ToolTipText() = "Stop-Kurs erreicht:" & DepotSatz.Aktienfirma
                            LvLimits.Items.Add(LItm_Zeile)
                        End If
                    End If

                Next

                '******************** Zusammenfassung ***************************************************
                For Each Depotsatz As FIMANAktienDepot In LLst_Zusammenfassung
                    Dim LItm_Zeile As New ListViewItem(Depotsatz.Aktienfirma)
                    LItm_Zeile.SubItems.Add(Zahlformat(Depotsatz.Anzahl, ZAHLFORMAT_ART.Standard, False, False, 4))
                    LItm_Zeile.SubItems.Add(Zahlformat(Depotsatz.KurswertHeute, ZAHLFORMAT_ART.Standard, False, False, 2))

                    LItm_Zeile.SubItems.Add(Zahlformat(Depotsatz.SummeKauf, ZAHLFORMAT_ART.Standard, False, False, 2))
                    LItm_Zeile.SubItems.Add(Zahlformat(Depotsatz.SummeVerkauf, ZAHLFORMAT_ART.Standard, False, False, 2))

                    ' Example: (585.5 - 513.25) / 513.25 * 100 gives roughly 14.08 % profit for
                    ' the holding.
                    LDou_GewinnProzent = (Depotsatz.SummeVerkauf - Depotsatz.SummeKauf) / Depotsatz.SummeKauf * 100
                    LItm_Zeile.SubItems.Add(Zahlformat(LDou_GewinnProzent, ZAHLFORMAT_ART.Standard, False, False, 2))
                    LItm_Zeile.SubItems.Add(Zahlformat(Depotsatz.Anteil, ZAHLFORMAT_ART.Standard, False, False, 2) & " %")

                    LItm_Zeile.Tag = Depotsatz.Aktienfirma
                    LItm_Zeile.ToolTipText = Depotsatz.Aktienfirma
                    LvZusammenfassung.Items.Add(LItm_Zeile)
                    ' The counter is raised before storing, so the chart names and sums fill
                    ' indices 1 to n. All three chart arrays hold 101 entries.
                    LInt_Charts_ZaehlerAktienanzahl = LInt_Charts_ZaehlerAktienanzahl + 1
                    LStr_Charts_AktienNamen(LInt_Charts_ZaehlerAktienanzahl) = Depotsatz.Aktienfirma 'aktueller Wert !!
                    LDou_Charts_Summen(LInt_Charts_ZaehlerAktienanzahl) = Depotsatz.SummeVerkauf

                Next

                '*********************************************************************************************
                Dim LitmGewinnVerlust As New System.Windows.Forms.ListViewItem("Gewinn/Verlust")
                LitmGewinnVerlust.SubItems.Add("")
                LitmGewinnVerlust.SubItems.Add("")

                ' When anything was invested, the overall percentage replaces the per-record
                ' percentages summed up in the loop. Otherwise that running sum is shown.
                If LDou_SummeAnlagewerte_Insgesamt <> 0 Then
                    LDou_GewinnProzentSumme = (LDou_SummeAktuelleWerte_Insgesamt - LDou_SummeAnlagewerte_Insgesamt) / LDou_SummeAnlagewerte_Insgesamt * 100
                End If
                LitmGewinnVerlust.SubItems.Add(Zahlformat(LDou_SummeAnlagewerte_Insgesamt, ZAHLFORMAT_ART.Standard, False, False, 2))
                LitmGewinnVerlust.SubItems.Add(Zahlformat(LDou_SummeAktuelleWerte_Insgesamt, ZAHLFORMAT_ART.Standard, False, False, 2))
                LitmGewinnVerlust.SubItems.Add(Zahlformat(LDou_GewinnProzentSumme, ZAHLFORMAT_ART.Standard, False, False, 2))

                ' Textfarbe anpassen
                LitmGewinnVerlust.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Standard)   ' readable on the list's light cyan
                LvZusammenfassung.Items.Add(LitmGewinnVerlust)

                Chart_zeichnen(MSChart, LInt_Charts_ZaehlerAktienanzahl, LStr_Charts_AktienNamen, LDou_Charts_Summen)

                ' When any limit was reached, the limits window opens and the second tab is
                ' selected.
                If LInt_AnzahllimitErreicht > 0 Then
                    DepotUebersicht_anzeigen()

                    tcAuflistungen.SelectedIndex = 1
                End If
            End If
        Catch ex As Exception
            Fehler.Anzeige(Konstanten.ERROR_KZ, "AktienDepotWerte_auflisten", ex, ex.Message, True, True, False)
        End Try
        OKOFF()

    End Sub

    Public Sub DepotUebersicht_anzeigen()
        ' The limits window opens as a maximized MDI child of the main form.
        Aktien_Depot_Limits.MdiParent = Hauptmenue_MDIForm
        Aktien_Depot_Limits.WindowState = FormWindowState.Maximized
        Aktien_Depot_Limits.Show()
    End Sub

    ''' <summary>
    ''' The function is False unless the export call completes. An exception is reported and leaves
    ''' it False.
    ''' </summary>
    Public Function Stelenexport(LStr_StelenPfad As String) As Boolean
        Try
            Stelenexport = FENROLORExportHTML.Export(FIMANParameter.GKla_IntradayKurse_Favoriten_Inhalt, FIMANDatenbank.GSQLServer, LStr_StelenPfad, FIMANMandant.GMandant)

        Catch ex As Exception
            Fehler.Anzeige(Konstanten.ERROR_KZ, "Stelenexport", ex, ex.Message, True, True, False)
        End Try
    End Function

End Module
