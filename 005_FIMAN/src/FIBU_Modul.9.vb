Imports FIMAN.FIBU_Global

Partial Module FIBU_Modul



    ''' <summary>
    ''' Closes every window of the booking part. Statement journal and journal close only while
    ''' GBoo_Offen_Kontoauszug_Auflisten is set; both checks read that same flag.
    ''' </summary>
    Public Sub formen_schliessen()

        Buchen_Eingabe.Close()
        Kontenplan_Komplex_Verwalten.Close()
        Zugangs_Berechtigung_abfragen.Close()

        KontoAuszug_schliessen()
        Journal_schliessen()

        Saldenliste_Anzeige.Close()
        Konten_Info.Close()
        Monatwahl_Anzeige.Close()
        Aendern_Buchung.Close()

        Einstellungen_Allgemein_neu.Close()
        Vermoegensspiegel.Close()
        Salden_Summen.Close()
        DravenoMANager_Form.Close()

        Bilanz_Gliederung_erstellen.Close()
        Zugriffsberechtigungen_festlegen2.Close()
        ' Reset together with the windows, so the overview of income accounts starts from 0 when
        ' it is opened again.
        GInt_GesamtÜbersichtErfolgskonten_Berechnung = 0
        ZugangsBerechtigung_fehlt.Close()

        Unload_Start_Assistent()

        Kontenplan_Kurz.Close()

        Auf_einen_Blick_Modul.Auf_einen_Blick_Unload()
        AKTIEN_Fenster_schließen()

    End Sub

    ''' <summary>
    ''' Ribbon commands for the opening balance. EBK_Drucken only shows a message, and Drucken,
    ''' Drucken_Druckansicht and any other value do nothing.
    ''' </summary>
    Public Sub EBK_Ribbon_Auswertung(LAus_Menue_Nummer As Auswahl)

        Select Case LAus_Menue_Nummer

            Case Auswahl.Close
                Eröffnungsbilanz_Buchen.Modul_beenden()
            Case Auswahl.EBK_neu
                Eröffnungsbilanz_Buchen.EBK_neu()
            Case Auswahl.EBK_nur_Einzelbuchung_durchfühnrem
                Eröffnungsbilanz_Buchen.EBK_Einzelbuchung_durchfuehren()
            Case Auswahl.EBK_neues_Konto
                Eröffnungsbilanz_Buchen.EBK_neues_Konto()
            Case Auswahl.EBK_abschliessen
                Eröffnungsbilanz_Buchen.EBK_abschließen_Ribbon()
            Case Auswahl.Anzeige_aktualisieren
                Eröffnungsbilanz_Buchen.Aktualisieren()
            Case Auswahl.Hilfe
                Eröffnungsbilanz_Buchen.EBK_Hilfe()
            Case Auswahl.EBK_Drucken
                Noch_Nicht("Bei der EBK kann nichts gedruckt werden")
            Case Auswahl.EBK_Assstent
                Eröffnungsbilanz_Buchen.Hilfe_Assistent()
            Case Auswahl.Drucken
            Case Auswahl.Drucken_Druckansicht
            Case Else
        End Select

    End Sub

    ''' <summary>
    ''' Opens the opening-balance form without any licence or rights check, and marks the program as
    ''' started before showing it.
    ''' </summary>
    Public Sub EBK_Buchen_zeigen()
        GBoo_ProgrammGeStartet = True
        Eröffnungsbilanz_Buchen.MdiParent = Hauptmenue_MDIForm
        Eröffnungsbilanz_Buchen.WindowState = FormWindowState.Maximized
        Eröffnungsbilanz_Buchen.Show()

    End Sub

    Public Sub EndgültigeBilanz_aufrufen()
        ' Values of GEnu_Demo below 2 give the full program; otherwise the licence dialog runs
        ' modally in place of the balance.
        If GEnu_Demo < 2 Then
            ' Here and below, T_Code is read only for code numbers up to 10. A higher number opens
            ' nothing and shows no message.
            If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then

                If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).SBK = True Then
                    SchlussBilanz_aufrufen()
                Else
                    Kein_Zugriff()
                End If

            End If
        Else
            ' GBoo_Modale_Ansicht is True only while the modal dialog is open and is set back
            ' afterwards.
            GBoo_Modale_Ansicht = True
            Chat_Eingabe("lizenz")
            GBoo_Modale_Ansicht = False
        End If

    End Sub
    Public Sub Unload_Start_Assistent()

        StartAssistent.Close()

    End Sub
    ''' <summary>
    ''' Closes the file number first, so the same number can be reopened on this year's journal; any
    ''' file already open under that number is closed here.
    ''' </summary>
    Public Sub RelJournal(LInt_FileNummer As Integer, LStr_Jahr As String)
        Try

            FileClose(LInt_FileNummer)

            ' Len of the record structure gives the fixed record size for Random access; reads and
            ' writes on this file number must use the same layout.
            MInt_RecordLen = Len(Journalbuchen)
            Dim LStr_JahrPfad As String
            ' Path is built as data path, then client name, then year, then FJOURNAL.KON, each
            ' joined through QualifyPath. Surrounding blanks in the settings and the year are
            ' removed by Trim.
            LStr_JahrPfad = QualifyPath(Trim(FIMANMandant.GStr_Pfad))
            LStr_JahrPfad = QualifyPath(Trim(LStr_JahrPfad & FIMANMandant.GStr_Mandant_Name))
            LStr_JahrPfad = Trim(LStr_JahrPfad & QualifyPath(Trim(LStr_Jahr)) & "FJOURNAL.KON")

            FileOpen(LInt_FileNummer, LStr_JahrPfad, OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, MInt_RecordLen)
            ' The record count is file length divided by record size, e.g. 12000 bytes with
            ' 120-byte records gives 100. The division is floating point and rounded into the
            ' Long. With a zero size the old count is kept.
            If MInt_RecordLen <> 0 Then GLon_Journal_gebucht_Anzahl = LOF(LInt_FileNummer) / MInt_RecordLen 'immer mal aktualisand anzahl_BuchsÄtze

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "RelJournal", ex, ex.Message, True, True, False)
        End Try
    End Sub
    ''' <summary>
    ''' Uses the old record layout and FJOURNAL.OLD in the current booking-year folder. It shares
    ''' MInt_RecordLen and GLon_Journal_gebucht_Anzahl with RelJournal, so whichever ran last sets
    ''' the count.
    ''' </summary>
    Public Sub RelJournal_Old(filenummer As Integer)
        Try

            FileClose(filenummer)

            MInt_RecordLen = Len(Journalbuchen_alt)
            FileOpen(filenummer, QualifyPath(GStr_Datenpfad_Buchungsjahr) & "FJOURNAL.OLD", OpenMode.Random, OpenAccess.ReadWrite, OpenShare.Shared, MInt_RecordLen)
            If MInt_RecordLen <> 0 Then GLon_Journal_gebucht_Anzahl = LOF(filenummer) / MInt_RecordLen 'immer mal aktualisand anzahl_BuchsÄtze

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "RelJournal_Old", ex, ex.Message, True, True, False)
        End Try
    End Sub


    ''' <summary>
    ''' Always returns True. GBoo_Exist is only ever set here, never cleared, unless the closing
    ''' balance is built from the opening balance.
    ''' </summary>
    Public Function RelOeffnen() As Boolean

        RelOeffnen = True
        If GInt_AbSchluss < 2 Then
            GBoo_Exist = True
        End If

        ' This runs after the first check on purpose: building the closing balance from the
        ' opening balance wins, clearing GBoo_Exist and forcing GInt_AbSchluss to 2 whatever it
        ' was before.
        If GBoo_Sbk_aus_Ebk_bilden = True Then
            GBoo_Exist = False
            GInt_AbSchluss = 2
        End If
    End Function


    Public Sub Update_Dateien()

        OKON()
        OKOFF()

    End Sub

    ''' <summary>
    ''' Without the household licence nothing happens. The account class is set before Show, so the
    ''' form gets it when it opens.
    ''' </summary>
    Public Sub Bilanz_Gliederung_aufrufen(LInt_KontenKlasse As Integer)
        If GBoo_Lizenz_Haushaltsbuch Then
            Bilanz_Gliederung_erstellen.KontenKlasse = LInt_KontenKlasse
            Bilanz_Gliederung_erstellen.Show()
            Vordergrund(Bilanz_Gliederung_erstellen, VordergrundArt.BringToFront)
            Hauptmenue_MDIForm_Refresh()
        End If
    End Sub
    ''' <summary>
    ''' Indents the text by level: KOMMENTAR 4 gives no blanks, 3 gives 2, 2 gives 4, 1 gives 6, 0
    ''' gives 8, any other value 10. For example KOMMENTAR 2 with text "Bank" gives "    Bank". The
    ''' row comes from the current GInt_Konten_Arten_Gruppe.
    ''' </summary>
    Public Function Konten_List_Nummer(LInt_NR As Integer) As String


        If T_BilanzGliederung_Art(LInt_NR, GInt_Konten_Arten_Gruppe).KOMMENTAR = 4 Then
            Konten_List_Nummer = ""
        ElseIf T_BilanzGliederung_Art(LInt_NR, GInt_Konten_Arten_Gruppe).KOMMENTAR = 3 Then
            Konten_List_Nummer = Space(2)
        ElseIf T_BilanzGliederung_Art(LInt_NR, GInt_Konten_Arten_Gruppe).KOMMENTAR = 2 Then
            Konten_List_Nummer = Space(4)
        ElseIf T_BilanzGliederung_Art(LInt_NR, GInt_Konten_Arten_Gruppe).KOMMENTAR = 1 Then
            Konten_List_Nummer = Space(6)
        ElseIf T_BilanzGliederung_Art(LInt_NR, GInt_Konten_Arten_Gruppe).KOMMENTAR = 0 Then
            Konten_List_Nummer = Space(8)
        Else
            Konten_List_Nummer = Space(10)
        End If

        Konten_List_Nummer = Konten_List_Nummer & T_BilanzGliederung_Art(LInt_NR, GInt_Konten_Arten_Gruppe).TEXT

    End Function


    ''' <summary>
    ''' Needs the household licence and the chart-of-accounts right; without the licence, or with a
    ''' code number above 10, the combo box is left unchanged.
    ''' </summary>
    Public Sub KurzKontenPlan_Modal_aufrufen(LBoo_Modal As Boolean, cboKonto As System.Windows.Forms.ComboBox)
        If GBoo_Lizenz_Haushaltsbuch = True Then
            If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then
                If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).KONTENPLAN = True Then
                    If LBoo_Modal = True Then
                        GBoo_Modale_Ansicht = True
                        Kontenplan_Kurz.ShowDialog()
                        GBoo_Modale_Ansicht = False
                    Else
                        Kontenplan_Kurz.Show()
                        Vordergrund(Kontenplan_Kurz, VordergrundArt.BringToFront)
                        Hauptmenue_MDIForm_Refresh()
                    End If
                    ' After ShowDialog this is the account chosen in the dialog. In the non-modal
                    ' case Show returns at once, so this reads whatever the form held before the
                    ' user picks.
                    cboKonto.Text = Kontenplan_Kurz.GewaehltesKonto
                Else
                    Kein_Zugriff()
                End If

            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns "" when the licence or the right is missing. It returns the module field
    ''' GStr_Kurzkontenplan_Konto_Suche, not GewaehltesKonto as the Sub above does.
    ''' </summary>
    Public Function KurzKontenPlan_Modal_aufrufen(LBoo_Modal As Boolean) As String
        Dim LStr_Konto As String = ""
        If GBoo_Lizenz_Haushaltsbuch = True Then
            If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then
                If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).KONTENPLAN = True Then
                    If LBoo_Modal = True Then
                        GBoo_Modale_Ansicht = True

                        Kontenplan_Kurz.ShowDialog()
                        GBoo_Modale_Ansicht = False
                    Else
                        Kontenplan_Kurz.Show()
                        Vordergrund(Kontenplan_Kurz, VordergrundArt.BringToFront)
                        Hauptmenue_MDIForm_Refresh()
                    End If
                    LStr_Konto = GStr_Kurzkontenplan_Konto_Suche
                Else
                    Kein_Zugriff()
                End If

            End If
        End If
        KurzKontenPlan_Modal_aufrufen = LStr_Konto
    End Function
    ''' <summary>
    ''' Checks only the access right and not the household licence.
    ''' </summary>
    Public Sub Einstellungen_Allgemein_aufrufen()
        Try

            If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then
                If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).EINSTELLUNGEN = True Then


                    Einstellungen_Allgemein_neu.MdiParent = Hauptmenue_MDIForm
                    Einstellungen_Allgemein_neu.WindowState = FormWindowState.Maximized
                    Einstellungen_Allgemein_neu.Show()

                    Vordergrund(Einstellungen_Allgemein_neu, VordergrundArt.BringToFront)
                    Hauptmenue_MDIForm_Refresh()

                Else
                    Kein_Zugriff()
                End If
            End If

        Catch ex As Exception

            Fehler.Anzeige("ERROR", "Einstellungen_Allgemein_aufrufen", ex, ex.Message, True, True, False)
        End Try

    End Sub
    ''' <summary>
    ''' GBoo_Assistent_Buchen chooses between the beginner and the expert booking form. The licence
    ''' is checked only here; both called routines check the booking right again.
    ''' </summary>
    Public Sub Buchen_aufrufen()
        If GBoo_Lizenz_Haushaltsbuch = True Then
            If GBoo_Assistent_Buchen = True Then
                Aufrufen_Buchen_Einsteiger()
            Else
                Aufrufen_Buchen_Profi()
            End If
        End If
    End Sub


    Public Sub Aufrufen_Buchen_Profi()
        If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then
            '1 Buchen
            If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).BUCHEN = True Then
                Buchen_Eingabe.MdiParent = Hauptmenue_MDIForm
                Buchen_Eingabe.WindowState = FormWindowState.Maximized
                Buchen_Eingabe.Show()

                Vordergrund(Buchen_Eingabe, VordergrundArt.BringToFront)
                Hauptmenue_MDIForm_Refresh()
            Else
                Kein_Zugriff()
            End If
        End If

    End Sub

    Public Sub Aufrufen_Buchen_Einsteiger()
        If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then
            '1 Buchen
            If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).BUCHEN = True Then
                Buchen_EingabePrivat.MdiParent = Hauptmenue_MDIForm
                Buchen_EingabePrivat.WindowState = FormWindowState.Maximized

                Buchen_EingabePrivat.Show()

                Vordergrund(Buchen_EingabePrivat, VordergrundArt.BringToFront)
                Hauptmenue_MDIForm_Refresh()
            Else
                Kein_Zugriff()
            End If
        End If

    End Sub

    Public Sub Journal_aufrufen()

        If GBoo_Lizenz_Haushaltsbuch = True Then
            '14 Journal
            If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then
                If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).AUSWERTUNGEN = True Then
                    Journal_Anzeige.MdiParent = Hauptmenue_MDIForm
                    Journal_Anzeige.WindowState = FormWindowState.Maximized
                    Journal_Anzeige.Show()
                Else
                    Kein_Zugriff()
                End If

            End If
        End If

    End Sub


    Public Sub Journal_schliessen()
        If GBoo_Offen_Kontoauszug_Auflisten = True Then
            Journal_Anzeige.Journal_close()

        End If
    End Sub

    Public Sub KontoAuszug_schliessen()

        If GBoo_Offen_Kontoauszug_Auflisten = True Then
            Kontoauszug_Auflisten.Kontoauszug_Close()
        End If

    End Sub

    Public Sub Kassenbuch_aufrufen()
        If GBoo_Lizenz_Haushaltsbuch = True Then
            If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then
                If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).KASSENBUCH = True Then
                    Kassenbuch_Anzeige.MdiParent = Hauptmenue_MDIForm
                    Kassenbuch_Anzeige.WindowState = FormWindowState.Maximized
                    Kassenbuch_Anzeige.Show()
                Else
                    Kein_Zugriff()
                End If
            End If
        End If

    End Sub

    Public Sub VermoegensSpiegel_aufrufen()

        If GBoo_Lizenz_Haushaltsbuch = True Then
            If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then
                If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).SALDEN = True Then

                    Vermoegensspiegel.MdiParent = Hauptmenue_MDIForm
                    Vermoegensspiegel.WindowState = FormWindowState.Maximized
                    Vermoegensspiegel.Show()

                Else
                    Kein_Zugriff()
                End If
            End If
        End If

    End Sub

    Public Sub ProgrammInfo()
        InfoProgramm.ShowDialog()

    End Sub





    ''' <summary>
    ''' Setting the system accounts needs the closing-balance right, not a separate one, and no
    ''' licence check.
    ''' </summary>
    Public Sub Abschluß_System_Konten_Click()

        If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then
            If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).SBK = True Then
                Systemkonten_festlegen.Show()
                Vordergrund(Systemkonten_festlegen, VordergrundArt.BringToFront)
                Hauptmenue_MDIForm_Refresh()
            Else
                Kein_Zugriff()
            End If

        End If

    End Sub
    Public Sub Speichern_aufrufen()

        Dim LInt_Antwort As Integer

        ' Saving is offered only while GBoo_Exist is True; otherwise the user just gets a hint and
        ' nothing is written.
        If GBoo_Exist = True Then


            LInt_Antwort = MsgBox("Das Buchungsjahr abspeichern ?", MsgBoxStyle.YesNo, "Datei speichern")
            If LInt_Antwort = MsgBoxResult.Yes Then
                BuchungsJahr_speichernDB(GStr_BuchungsJahr, True, GSQLServer)
            End If

        Else
            Agenten_Speak("Sichern", "Warum wollen Sie speichern, wenn noch nichts vorhanden ist ?", True, True, AgentenSpeakIcons.Info)
        End If

    End Sub

    Public Sub SaldenListe_aufrufen()
        If GBoo_Lizenz_Haushaltsbuch = True Then
            If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then
                If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).SALDEN = True Then
                    Try

                        Saldenliste_Anzeige.MdiParent = Hauptmenue_MDIForm
                        Saldenliste_Anzeige.WindowState = FormWindowState.Maximized


                        Saldenliste_Anzeige.Show()
                    Catch ex As Exception
                        Fehler.Anzeige("ERROR", "Saldenliste_aufrufen", ex, ex.Message, True, True, False)
                    End Try
                Else
                    Kein_Zugriff()
                End If
            End If
        End If
    End Sub


    Public Sub Zwischenbilanz_aufrufen()

        If GBoo_Lizenz_Haushaltsbuch = True Then
            If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then
                If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).SBK = True Then


                    ' GInt_AbSchluss 0 or 2 shows the simple interim balance; any other value
                    ' leads to the closing balance instead.
                    If GInt_AbSchluss = 0 Or GInt_AbSchluss = 2 Then


                        Zwischen_Bilanz_einfach.MdiParent = Hauptmenue_MDIForm
                        Zwischen_Bilanz_einfach.WindowState = FormWindowState.Maximized

                        Zwischen_Bilanz_einfach.Show()

                    Else
                        SchlussBilanz_aufrufen()
                    End If

                Else
                    Kein_Zugriff()
                End If
            End If
        End If

    End Sub

    Public Sub Monatsabschluss_aufrufen()

        If GBoo_Lizenz_Haushaltsbuch = True Then
            '13 Monatsabschluß
            If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then
                If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).AUSWERTUNGEN = True Then
                    Try

                        Monatsabschluß_Übersicht.MdiParent = Hauptmenue_MDIForm
                        Monatsabschluß_Übersicht.WindowState = FormWindowState.Maximized
                        Monatsabschluß_Übersicht.Show()
                    Catch ex As Exception
                        Fehler.Anzeige("ERROR", "Monatsabschluss_aufrufen", ex, ex.Message, True, True, False)
                    End Try
                Else
                    Kein_Zugriff()
                End If
            End If
        End If

    End Sub


    ''' <summary>
    ''' Needs only the evaluations right; the household licence is not checked.
    ''' </summary>
    Public Sub Aufrufen_Vorbuchungen_Verwalten()


        If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then
            If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).AUSWERTUNGEN = True Then
                Vorbuchungen_Verwalten.MdiParent = Hauptmenue_MDIForm
                Vorbuchungen_Verwalten.WindowState = FormWindowState.Maximized
                Vorbuchungen_Verwalten.Show()
            Else
                Kein_Zugriff()
            End If
        End If


    End Sub

    Public Sub Statistik_aufrufen()
        Try

            If GBoo_Lizenz_Haushaltsbuch = True Then
                If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then
                    If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).GRAFIKEN = True Then

                        Statistik_Grafik.MdiParent = Hauptmenue_MDIForm
                        Statistik_Grafik.WindowState = FormWindowState.Maximized
                        Statistik_Grafik.Show()
                    Else
                        Kein_Zugriff()
                    End If
                End If
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Statistik_aufrufen", ex, ex.Message, True, True, False)
        End Try

    End Sub

    Public Sub Dauerbuchungen_aufrufen()


        If GBoo_Lizenz_Haushaltsbuch = True Then
            '15 Dauerbuchungen
            If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then
                If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).AUSWERTUNGEN = True Then
                    ' Shown as a free window without MDI parent or maximizing.
                    Dauer_Buchungen.Show()
                Else
                    Kein_Zugriff()
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Needs the address right and opens the address list through the chat command.
    ''' </summary>
    Public Sub AdressenListe_aufrufen(LvFehler As ListView, LBoo_Neuanlage As Boolean)

        If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then
            If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).ADRESSEN = True Then
                Chat_Eingabe("adressen")

            Else
                Kein_Zugriff()
            End If
        End If


    End Sub
    Public Sub BS_KontenPlan()

        Chat_Eingabe("kontenplan")

    End Sub

    ''' <summary>
    ''' Opened outside the MDI frame and brought to the front.
    ''' </summary>
    Public Sub DarlehensEntwicklung_aufrufen()

        If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then
            If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).AUSWERTUNGEN = True Then
                DarlehensEntwicklung.Show()

                Vordergrund(DarlehensEntwicklung, VordergrundArt.BringToFront)
                Hauptmenue_MDIForm_Refresh()
            Else
                Kein_Zugriff()
            End If
        End If



    End Sub


    Public Sub Rentenaufbau_aufrufen(LvFehler As ListView)
        If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then
            If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).AUSWERTUNGEN = True Then
                Try
                    ' GSQLServer is replaced by a fresh connection before the form opens. If
                    ' opening fails, the catch shows the error and the form is not shown.
                    GSQLServer = WirtschaftsDB_Datenbank_oeffnen(False, LvFehler, False)


                    RentenUebersicht.MdiParent = Hauptmenue_MDIForm
                    RentenUebersicht.WindowState = FormWindowState.Maximized

                    RentenUebersicht.Show()
                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "MöglicherRentenaufbau_aufrufen", ex, ex.Message, True, True, False)
                End Try
            Else
                Kein_Zugriff()
            End If
        End If


    End Sub


    Public Sub Rentensimulation_aufrufen(LvFehler As ListView)

        If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then

            If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).AUSWERTUNGEN = True Then
                Try
                    ' Same order as for the pension overview: connection first, then the window.
                    GSQLServer = WirtschaftsDB_Datenbank_oeffnen(False, LvFehler, False)


                    RentenSimulation.MdiParent = Hauptmenue_MDIForm
                    RentenSimulation.WindowState = FormWindowState.Maximized


                    RentenSimulation.Show()
                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "Rentensimulation_aufrufen", ex, ex.Message, True, True, False)
                End Try
            Else
                Kein_Zugriff()
            End If
        End If

    End Sub


    ''' <summary>
    ''' The economic data (loans, pensions) live in the client's database. While the bookkeeping
    ''' database is open its connection is returned; otherwise the client's database settings are
    ''' loaded and the database is checked (and its tables created or updated), as the budget does.
    ''' </summary>
    Public Function WirtschaftsDB_Datenbank_oeffnen(ByVal LBoo_Modal As Boolean, ByVal LvFehler As ListView, ByVal LBoo_Neuanlage As Boolean) As SQLDatenbank
        If FIMAN_DB.GBoo_Datenbank_geoeffnet AndAlso Not IsNothing(GSQLServer) Then Return GSQLServer
        Dim LSQLServer As SQLDatenbank = Parameter_Datenbanken_laden(INI_Mandanten_Namen, Hauptmenue_MDIForm.NotifyIcon1)
        If LSQLServer.SQLServerDatabaseName = "" Then LSQLServer.SQLServerDatabaseName = "FIMAN" & GStr_Mandant_Name
        If LSQLServer.SQLDatenbankFormat > 0 Then
            Datenbank_Check(LSQLServer, LBoo_Neuanlage)
        Else
            Agenten_Speak("Wirtschaftsdatenbank", "Es kann keine Datenbank gefunden werden. Bitte zuerst den Mandanten laden.", True, True)
        End If
        Return LSQLServer
    End Function

End Module
