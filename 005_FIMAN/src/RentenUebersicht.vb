Public Class RentenUebersicht

    Private tp As New TabPage(SpracheRessource.strRentenUebersicht)
    Private pForm As Hauptmenue_MDIForm
#Region "Deklarationen"
    Private MBoo_Berechnung_laeuft As Boolean = False
    Private MBoo_AenderungsModus As Boolean = False
#End Region
    Private PrintListView As New PrintListView
#Region "Aktionen"

    ''' <summary>
    ''' FarbenFestlegen must run after InitializeComponent, because it styles controls that are
    ''' created there.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        FarbenFestlegen()
    End Sub
    Public Sub aktualisieren()
        RenteKategorie_auflisten()
    End Sub
    ''' <summary>
    ''' Alle Renten-Kategorien Auflisten
    ''' </summary>
    Sub RenteKategorie_auflisten()
        Try
            ' The list is cleared first so that aktualisieren can rebuild it without duplicate
            ' rows.
            LvRentenUebersicht.Items.Clear() 'alle vorhanden Einträge löschen
            Dim mListe As List(Of FIMANRenteKategorien) = FIMANRenteKategorien.readListe(GSQLServer, GMandant)
            Dim mListeVersicherung As List(Of FIMANVersicherung) = FIMANVersicherung.readListe(GSQLServer, GMandant)
            ' With no categories, no contracts are listed at all; the simulation block below is
            ' still built.
            If mListe.Count > 0 Then
                For Each mKategorie As FIMANRenteKategorien In mListe
                    'erste Zeile Kategorie
                    Dim itmx As New ListViewItem
                    itmx = ListViewItemFont(itmx, mKategorie.Name, 0, GStr_SchriftListenUeberschriften.FONT, SchriftGroessenpruefung(GStr_SchriftListenUeberschriften.SIZE), Tablet_Backcolor(FormArt.Anderes), FontStyle.Bold)
                    ' Five empty cells give the header row one cell per column, six in all.
                    For z = 1 To 5
                        itmx.SubItems.Add("")
                    Next
                    ' Category header rows carry the negated category number as Tag, so they can
                    ' be told apart from contract rows, which carry the positive contract number.
                    itmx.Tag = -mKategorie.NR
                    itmx.ToolTipText = mKategorie.Name
                    LvRentenUebersicht.Items.Add(itmx)
                    'danach die Kategorie Einträge
                    Dim mGesamtContinued As Double = 0.0
                    Dim mMonatContinued As Double = 0.0
                    ' Every contract is checked against every category. A contract whose Kategorie
                    ' matches no listed category gets no row.
                    For Each mVerträge As FIMANVersicherung In mListeVersicherung
                        If mVerträge.Kategorie = mKategorie.NR Then
                            mGesamtContinued += mVerträge.GesamtVertragssummeEnde
                            mMonatContinued += mVerträge.MonatlicheVertragssummeEnde
                            Dim itm As New ListViewItem(mVerträge.VERSICHERUNG)
                            itm.SubItems.Add(mVerträge.GESELLSCHAFT)
                            itm.SubItems.Add(Format(mVerträge.VON, "dd.MM.yyyy"))
                            itm.SubItems.Add(Format(mVerträge.BIS, "dd.MM.yyyy"))
                            itm.SubItems.Add(Zahlformat(mVerträge.GesamtVertragssummeEnde, ZAHLFORMAT_ART.Standard, False, True, 2))
                            itm.SubItems.Add(Zahlformat(mVerträge.MonatlicheVertragssummeEnde, ZAHLFORMAT_ART.Standard, False, True, 2))
                            itm.Tag = mVerträge.NR
                            itm.ToolTipText = mVerträge.VERSICHERUNG
                            LvRentenUebersicht.Items.Add(itm)
                        End If
                    Next
                    'Zusammenfassung
                    Dim itm2 As New ListViewItem("Summe")
                    ' Three empty cells push the two sums into the Vertragssumme and mtl. Beitrag
                    ' columns, so they line up under the contract amounts.
                    For z = 1 To 3
                        itm2.SubItems.Add("")
                    Next
                    itm2.SubItems.Add(Zahlformat(mGesamtContinued, ZAHLFORMAT_ART.Standard, False, True, 2))
                    itm2.SubItems.Add(Zahlformat(mMonatContinued, ZAHLFORMAT_ART.Standard, False, True, 2))
                    itm2.ForeColor = ListViewAnpassung_Summenzeile()
                    LvRentenUebersicht.Items.Add(itm2)
                    'Leerzeile
                    Dim itm3 As New ListViewItem("")
                    For z = 1 To 5
                        itm3.SubItems.Add("")
                    Next
                    ' The blank spacer row gets Tag 0. Summe rows and simulation rows keep no Tag.
                    itm3.Tag = 0
                    itm3.ToolTipText = ""
                    LvRentenUebersicht.Items.Add(itm3)
                Next
            End If
            Dim mListeRentensimulationen As List(Of FIMANRentensimulation) = FIMANRentensimulation.ReadListe(GSQLServer, GMandant)
            If mListeRentensimulationen.Count > 0 Then
                'erste Zeile Kategorie
                Dim itmx As New ListViewItem
                itmx = ListViewItemFont(itmx, "Rentensimulation", 0, GStr_SchriftListenUeberschriften.FONT, SchriftGroessenpruefung(GStr_SchriftListenUeberschriften.SIZE), Tablet_Backcolor(FormArt.Anderes), FontStyle.Bold)
                For z = 1 To 5
                    itmx.SubItems.Add("")
                Next
                ' The simulation header uses the fixed Tag -1. Only simulations flagged for the
                ' overview get a row, but the header is added whenever any simulation exists.
                itmx.Tag = -1
                itmx.ToolTipText = "Rentensimulation"
                LvRentenUebersicht.Items.Add(itmx)
                For Each mRentensimulation As FIMANRentensimulation In mListeRentensimulationen
                    If mRentensimulation.Rentenuebersicht Then
                        Dim itm As New ListViewItem(mRentensimulation.Bezeichnung)
                        For z = 1 To 3
                            itm.SubItems.Add("")
                        Next
                        Dim mRentenSimulationMonat As Double = Rentensimulation_Berechnen_Monat(mRentensimulation)
                        ' The yearly figure is derived as monthly times 12, e.g. 150.00 per month
                        ' gives 1,800.00, and is shown in the Vertragssumme column.
                        Dim mRentenSimulationJahr As Double = mRentenSimulationMonat * 12
                        itm.SubItems.Add(Zahlformat(mRentenSimulationJahr, ZAHLFORMAT_ART.Standard, False, True, 2))
                        itm.SubItems.Add(Zahlformat(mRentenSimulationMonat, ZAHLFORMAT_ART.Standard, False, True, 2))
                        LvRentenUebersicht.Items.Add(itm)
                    End If
                Next
            End If
        Catch ex As Exception
            ' An exception ends the listing early, and rows added before it stay in the list.
            Fehler.Anzeige("ERROR", "RenteKategorie_auflisten", ex, ex.Message, True, True, False)
        End Try
    End Sub
    ''' <summary>
    ''' Modul beenden
    ''' </summary>
    Sub ModulBeenden()
        ' Closing is refused while a calculation runs, and the user gets a message instead.
        If MBoo_Berechnung_laeuft = False Then
            Me.Close()
        Else
            Agenten_Speak("Rentenübersicht", "Es läuft noch eine Berechnung. Bitte auf das Berechnungsende warten.", True, True, AgentenSpeakIcons.Keine) 'quasi modale MessageBox
        End If
    End Sub
    Public Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_RentenUebersicht")
    End Sub

    ''' <summary>
    ''' The ribbon state and the title are reapplied each time this window becomes active.
    ''' </summary>
    Private Sub RentenUebersicht_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        RentenUebersicht_SetMode()
        Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(SpracheRessource.strRentenUebersicht, Modul.MODUL_RentenUebersicht, True, pForm, tp)
    End Sub
    ''' <summary>
    ''' Menubandsteuerung
    ''' </summary>
    Public Sub RentenUebersicht_SetMode()
        'Wirtschaftsdatenbank-Menü
        Dim insAnsicht As New FIMANAnsicht
        insAnsicht.Titel = SpracheRessource.strWirtschaftsdatenbank
        insAnsicht.TabStart = True
        insAnsicht.GroupModul = True
        insAnsicht.TextExit = SpracheRessource.strModulBeenden
        insAnsicht.GroupEditieren = False
        insAnsicht.GroupEditierenNeu = True
        insAnsicht.GroupEditierenHinzufuegen = True
        insAnsicht.GroupAktionen = False
        insAnsicht.GroupAktion1 = True
        insAnsicht.GroupAktion2 = True
        insAnsicht.GroupAktion3 = True
        insAnsicht.GroupAktion4 = True
        insAnsicht.GroupAktion5 = True
        insAnsicht.GroupAktion6 = True
        insAnsicht.GroupAktion7 = True
        insAnsicht.GroupAktion8 = True
        insAnsicht.GroupAktion9 = True
        insAnsicht.GroupAktion10 = True
        insAnsicht.GroupAnsichtDrucken = True
        insAnsicht.Assistent = True
        insAnsicht.TextAktion1 = ""
        insAnsicht.TextAktion2 = ""
        insAnsicht.TextAktion3 = ""
        insAnsicht.TextAktion4 = ""
        insAnsicht.TextAktion5 = ""
        insAnsicht.TextAktion6 = ""
        insAnsicht.TextAktion7 = ""
        insAnsicht.TextAktion8 = ""
        insAnsicht.TextAktion9 = ""
        insAnsicht.TextAktion10 = ""
        insAnsicht.GroupAktualisieren = True
        Try
            ' Aendern and Loeschen are enabled only when MBoo_AenderungsModus is set.
            If MBoo_AenderungsModus = False Then
                insAnsicht.GroupEditierenAendern = False
                insAnsicht.GroupEditierenLoeschen = False

            Else
                insAnsicht.GroupEditierenAendern = True
                insAnsicht.GroupEditierenLoeschen = True
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Wirtschaftsdatenbank_MenuItemActivated", ex, ex.Message, True, True, False)
        End Try
        Hauptmenue_MDIForm.SetMode(insAnsicht)
    End Sub

#End Region
#Region "Ereignisse"
    ''' <summary>
    ''' Speicher die aktuell neusten Einstellungen ab. 
    ''' Die Daten werden in einer INI-Datei abgespeichert.
    ''' Getrennt wird über Fenster|Name
    ''' </summary>
    Private Sub RentenUebersicht_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The position is written before the tab is removed from the main menu.
        INIFile.Schreiben("Fenster", "RentenUebersicht_Top", Me.Top, 0)
        INIFile.Schreiben("Fenster", "RentenUebersicht_Left", Me.Left, 0)
        SpaltenBreite_speichern()
        Call Hauptmenue_Steuerung_Modul.TabSteuerungRemove(pForm, tp)
    End Sub

    Private Sub RentenUebersicht_Load(sender As Object, e As EventArgs) Handles Me.Load
        pForm = Hauptmenue_Steuerung_Modul.TabSteuerung(pForm, Me, tp)
        OKON()
        ' While this flag is set, ModulBeenden refuses to close the window. It is set only around
        ' loading and listing.
        MBoo_Berechnung_laeuft = True
        Info_Zeile("DEBUG", "--- Die Rentenübersicht wurde aufgerufen ---", "", False)
        ' Saved column widths are applied before the rows are filled in.
        SpaltenBreite_laden()
        RenteKategorie_auflisten()
        MBoo_Berechnung_laeuft = False
        OKOFF()
    End Sub

    ''' <summary>
    ''' wo Spaltenbreite lesen und Einstellen
    ''' </summary>
    Private Sub SpaltenBreite_laden()
        ' This key must match the one used in SpaltenBreite_speichern, or saved widths will not be
        ' found.
        SpaltenBreite_laden_Tabelle("Rentenuebersicht", LvRentenUebersicht)
    End Sub
    ''' <summary>
    ''' Speichere die Spaltenbreite
    ''' </summary>
    Public Sub SpaltenBreite_speichern()
        SpaltenBreite_speichern_Tabelle("Rentenuebersicht", LvRentenUebersicht)
    End Sub
    ''' <summary>
    ''' Assi-Anzeige
    ''' </summary>
    Public Sub Hilfe_Assistent()
        Dim frmAss As New AssistentAllgemein
        Dim mStr = "Rentenübersicht"
        frmAss.ModulName = "Assistent für '" & mStr & "'"
        frmAss.ModulVerwendung = "'" & mStr & "' verwenden"
        frmAss.Titel = SpracheRessource.strAufgabeVon & "'" & mStr & "'"
        frmAss.Info = "In der Rentenübersicht werden alle Werte zur späteren Rente zusammengetragen und aufgelistet. Es gibt monatl. und Gesamtbeträge. Die Werte werden in der Wirtschaftsdatenbank und aus dem Kontenplan zusammengetragen."
        frmAss.OfflineHilfe = "OFFLINE_HILFE_Rente"
        frmAss.Show()
        Vordergrund(frmAss, VordergrundArt.BringToFront)
    End Sub

    Public Sub FarbenFestlegen()
        ' Double buffering reduces flicker when the list is redrawn.
        Me.DoubleBuffered = True
        Me.Opacity = Opacity_auslesen()

        HintergrundAnpassungForm(Me, FormArt.Anderes)
        SchriftanpassungenAlle(Me, FormArt.Anderes)
        ListViewAnpassung(LvRentenUebersicht, True, FormArt.Anderes, False, False, FormName.Keine)
        LvRentenUebersicht.SmallImageList = ImageList1
    End Sub

#End Region

    Sub drucken()
        ' These values are the defaults shown in the printer dialog. They are read back after it
        ' closes.
        Einstellungen_Drucker.Ueberschrift = SpracheRessource.strRentenUebersicht
        Einstellungen_Drucker.Landscape = True
        Einstellungen_Drucker.Farbe = Color.LightBlue
        Einstellungen_Drucker.SizeColumn = PrintListView.SizeColumn.Automatic
        If Einstellungen_Drucker.ShowDialog() = DialogResult.Cancel Then
            Exit Sub
        End If
        ' A new PrintListView is created on every print, so it reflects the list as it is now.
        PrintListView = New PrintListView(LvRentenUebersicht)
        OKON()
        PrintListView.AutoSizeColumn = Einstellungen_Drucker.SizeColumn
        PrintListView.Ueberschrift = Einstellungen_Drucker.Ueberschrift
        PrintListView.Landscape = Einstellungen_Drucker.Landscape
        PrintListView.HeaderColor = Einstellungen_Drucker.Farbe
        PrintListView.GitterlinienZeichnen = Einstellungen_Drucker.GitterlinienZeichnen
        PrintListView.Preview(Einstellungen_Drucker.Drucker)
        OKOFF()
    End Sub

End Class
