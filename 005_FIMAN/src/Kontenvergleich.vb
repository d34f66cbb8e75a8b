''' <summary>
''' A screen for named account comparison sets. The left list shows the sets, and the right side
''' shows the accounts of the selected set together with the month and year comparisons.
''' </summary>
Public Class Kontenvergleich

#Region "Variable"
    ''' <summary>
    ''' This tab page represents the form in the main window's tab strip. FormClosing removes it
    ''' again.
    ''' </summary>
    Private tp As New TabPage(My.Resources.SpracheRessource.strKontenvergleich) ' Tabülator für Plan
    Private pForm As Hauptmenue_MDIForm

    ''' <summary>
    ''' This is set while a comparison is being displayed and blocks Modul_beenden.
    ''' </summary>
    Private MBoo_Berechnung_laeuft As Boolean = False
    ''' <summary>
    ''' True while a saved comparison is selected. SetMode enables the change and delete menu
    ''' entries only in this state.
    ''' </summary>
    Private MBoo_AenderungsModus As Boolean = False
    Private MStr_Suchbegriff As String = ""
    ''' <summary>
    ''' This holds the number of the selected comparison and stays 0 until one has been displayed.
    ''' </summary>
    Private MInt_aendern_Kontenvergleichsliste As Integer = 0

    Private MInt_v As Integer
    Private MInt_n1 As Integer

    Private MDou_Summe_alt As Double
#End Region

#Region "Dokumenten Befehle"
    Public Sub New()

        ' Dieser Aufruf ist erforderlich.
        InitializeComponent()

        ' Initialisierungen nach dem Aufruf InitializeComponent() hinzufügen.
        Call FarbenFestlegen()

    End Sub

    Private Sub Kontenvergleich_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'Festlegung der Tabelle und des Formulars
        pForm = Hauptmenue_Steuerung_Modul.TabSteuerung(pForm, Me, tp)

        HelperModul.Info_Zeile("DEBUG", "--- Kontenvergleich wurde aufgerufen ---", "", False)

        ' laden der Spaltenbreiten und der Splittercontainer-Position
        Call Helper.SpaltenBreite_laden_Tabelle("KontenvergleichAuflistung", LvKontenvergleichsliste)
        ' The keys used here must match those in FormClosing, or saved column widths will not be
        ' found.
        Call Helper.SpaltenBreite_laden_Tabelle("KontenvergleichMonatsvergleich", LvMonatsvergleich)
        Call Helper.SpaltenBreite_laden_Tabelle("KontenvergleichJahresvergleich", LvJahresvergleich)

        SplitContainer1.SplitterDistance = Helper.SplittingCheck(150, "Kontenvergleich", "SplitterDistanz1")

        ' festlegen Suchtext in Text-Feld
        MStr_Suchbegriff = SuchenTextBox.Text

        ' anzeigen der Jahre und der Kontenvergleichs-Liste
        Jahre_auflisten(cboJahr)
        ' The list is loaded after the years so that the year combo is already filled.
        Auflisten(MStr_Suchbegriff)

        ' festlegen der Modul-Bezeichnung
        SetMode()

    End Sub

#End Region

    Private Sub Auflisten(LStr_Suchbegriff As String)

        Try

            Dim LLis_Werte As New List(Of FIMANKontenvergleich)

            'Kontenvergleiche laden
            LLis_Werte = FIMANKontenvergleich.Liste(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)

            LvKontenvergleichsliste.Items.Clear()

            ' With no saved comparisons the list simply stays empty.
            If LLis_Werte.Count > 0 Then
                For Each LKontenvergleich In LLis_Werte
                    Dim LStr_Name = LKontenvergleich.Name
                    If InStr(1, LStr_Name, LStr_Suchbegriff, CompareMethod.Text) = 0 Then Continue For
                    Dim aItem2 As New ListViewItem(LStr_Name)
                    ' The Tag holds the comparison number that Helper.Get_Tag returns to Aendern,
                    ' Loeschen and Kontenvergleich_anzeigen.
                    aItem2.Tag = LKontenvergleich.NR
                    aItem2.ToolTipText = LStr_Name
                    LvKontenvergleichsliste.Items.Add(aItem2)
                Next
            End If


            Me.Refresh()

            ' Reloading the list drops any selection, so the change and delete menu entries are
            ' turned off.
            MBoo_AenderungsModus = False
            SetMode()

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Kontovergleich:Auflisten", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Public Sub AuflistenKontenvergleich(LInt_KontenvergleichsNr As Integer)

        Dim LLis_Werte As New List(Of FIMANKontenvergleichZuweisung)

        'Kontenvergleichszuweisungen laden
        LLis_Werte = FIMANKontenvergleichZuweisung.Liste(MInt_aendern_Kontenvergleichsliste, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)

        LvKontenvergleich.Items.Clear()
        LvJahresvergleich.Items.Clear()
        LvMonatsvergleich.Items.Clear()

        If LLis_Werte.Count > 0 Then
            For Each LKontenvergleichZuweisung As FIMANKontenvergleichZuweisung In LLis_Werte

                Dim aItem3 As New ListViewItem(LKontenvergleichZuweisung.Kontonummer)

                Dim LStr_kurz As String = ""
                Dim LStr_Name As String = ""
                ' The short code and name are read at GInt_Konto_Suche_Zeile and
                ' GInt_Konto_Suche_Klasse right after Kontopruefen succeeds. They stay empty when
                ' the account is not found in the current booking year.
                If Kontopruefen(FIMANParameter.GStr_BuchungsJahr, LKontenvergleichZuweisung.Kontonummer) Then
                    LStr_kurz = FIMANKontenplan.KontoDB(FIMANParameter.GInt_Konto_Suche_Zeile, FIMANParameter.GInt_Konto_Suche_Klasse).Kurzzeichen
                    LStr_Name = FIMANKontenplan.KontoDB(FIMANParameter.GInt_Konto_Suche_Zeile, FIMANParameter.GInt_Konto_Suche_Klasse).Namen1
                End If
                aItem3.SubItems.Add(LStr_kurz)
                aItem3.SubItems.Add(LStr_Name)
                ' The Tag holds the assignment number, which Kontozuweisung_loeschen passes to
                ' Delete. The account number only goes into the text and the tooltip.
                aItem3.Tag = LKontenvergleichZuweisung.NR
                aItem3.ToolTipText = LKontenvergleichZuweisung.Kontonummer
                LvKontenvergleich.Items.Add(aItem3)


            Next

            ' Both comparison views are built only when the comparison has at least one account,
            ' and both take the same assignment list.
            Call Auflisten_Monatsvergleich(LLis_Werte)
            Call Auflisten_Jahresvergleich(LLis_Werte)
        End If

        Me.Refresh()

    End Sub

    Public Sub Auflisten_Monatsvergleich(KontenvergleichszuweisungsListe As List(Of FIMANKontenvergleichZuweisung))

        Try

            Dim LStr_Buchungsjahr As String
            Dim LInt_i As Integer

            LStr_Buchungsjahr = cboJahr.Text

            GDou_Summe_Soll = 0
            GDou_Summe_Haben = 0
            MInt_v = 0
            MInt_n1 = 0
            If GInt_Buchungen_im_Konto > 1950 Then
                MInt_v = GInt_Buchungen_im_Konto - 1950
            End If

            MDou_Summe_alt = 0
            Dim LStr_ValutaKurz As String
            LStr_ValutaKurz = ""

            Dim LInt_monatsanfang As Integer = 1
            Dim LInt_monatsende As Integer = 12
            ' DateTime.Parse uses the current culture, so "31.12.<year>" only parses where day
            ' comes before month. An empty or non-numeric year throws, and the Catch below handles
            ' it.
            Dim LDT_datum_von As DateTime = DateTime.Parse("01.01." & LStr_Buchungsjahr)
            Dim LDT_datum_bis As DateTime = DateTime.Parse("31.12." & LStr_Buchungsjahr)

            ' Months are the outer loop and accounts the inner one, so the accounts are grouped
            ' under each month. With 3 accounts this gives 12 × (3 + 1) = 48 rows, including one
            ' blank row per month.
            For LInt_i = 1 To 12
                For Each LKontenvergleichZuweisung As FIMANKontenvergleichZuweisung In KontenvergleichszuweisungsListe
                    Dim LT_Uebergabe As TYPE_DEF_TAGESWERTE = FIBU_Modul.Kontolesen(
                                        LStr_Buchungsjahr, ' Buchungsjahr
                                        False, ' gibt an ob ein Buchungssatz übergeben wird
                                        LKontenvergleichZuweisung.Kontonummer, ' gibt das zu prüfende Konto an
                                        FIMANParameter.GInt_Konto_Suche_Zeile, ' gibt die Zeile aus dem Kontenplan an
                                        FIMANParameter.GInt_Konto_Suche_Klasse, ' Gibt die Klasse aus dem Kontenplan an
                                        LDT_datum_von, ' gibt den von-Monat an
                                        LDT_datum_bis, ' gibt den bis-Monat an
                                        True, ' True = Monatssummenberechnung, False = ohne Monatssummenberechnung
                                        False, ' zeigt an, ob eine Kontoanzeige der anderen Konten erfolgen soll
                                        FIMANDatenbank.GSQLServer, ' Gibt das SQL-Server vor
                                        "", ' gibt die Bank-Nr an
                                        "" ' gibt die Konto-Nr an 
                                        )

                    Dim aItem As New ListViewItem(LKontenvergleichZuweisung.Kontonummer)
                    aItem.SubItems.Add(LStr_Buchungsjahr)
                    aItem.SubItems.Add(FIMANParameter.GStrF_Monate(LInt_i))
                    ' Rows are taken from the shared GT_MonatssummenListe, not from the Kontolesen
                    ' result, so they are only correct right after Kontolesen has run for this
                    ' account and year with month totals switched on. Index LInt_i runs from 1 to
                    ' 12, one slot per month.
                    aItem.SubItems.Add(Zahlformat(GT_MonatssummenListe(LInt_i).SaldoSoll, ZAHLFORMAT_ART.Standard_2Stellen, False, False, 2))
                    aItem.SubItems.Add(Zahlformat(GT_MonatssummenListe(LInt_i).SaldoHaben, ZAHLFORMAT_ART.Standard_2Stellen, False, False, 2))
                    ' The balance goes into exactly one of the two balance columns. Example: debit
                    ' 1500,00 and credit 400,00 gives 1100,00 in the debit balance column and an
                    ' empty credit balance column. Equal sides go to the else branch and show 0,00
                    ' as a credit balance.
                    If GT_MonatssummenListe(LInt_i).SaldoSoll > GT_MonatssummenListe(LInt_i).SaldoHaben Then
                        aItem.SubItems.Add(Zahlformat(GT_MonatssummenListe(LInt_i).SaldoSoll - GT_MonatssummenListe(LInt_i).SaldoHaben, ZAHLFORMAT_ART.Standard_2Stellen, False, False, 2))
                        aItem.SubItems.Add("")
                    Else
                        aItem.SubItems.Add("")
                        aItem.SubItems.Add(Zahlformat(GT_MonatssummenListe(LInt_i).SaldoHaben - GT_MonatssummenListe(LInt_i).SaldoSoll, ZAHLFORMAT_ART.Standard_2Stellen, False, False, 2))
                    End If
                    aItem.Tag = LKontenvergleichZuweisung.Kontonummer
                    aItem.ToolTipText = FIMANParameter.GStrF_Monate(LInt_i)
                    LvMonatsvergleich.Items.Add(aItem)
                Next
                ' A blank row of 7 cells, matching the 7 columns, separates the months. Its empty
                ' Tag makes the double-click handler ignore it.
                Dim bItem As New ListViewItem("")
                bItem.SubItems.Add("")
                bItem.SubItems.Add("")
                bItem.SubItems.Add("")
                bItem.SubItems.Add("")
                bItem.SubItems.Add("")
                bItem.SubItems.Add("")
                bItem.Tag = ""
                LvMonatsvergleich.Items.Add(bItem)
            Next

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Kontoauszug_TabControl1_Click", ex, ex.Message, True, True, False)
        End Try


    End Sub

    Public Sub Auflisten_Jahresvergleich(KontenvergleichszuweisungsListe As List(Of FIMANKontenvergleichZuweisung))
        Try

            Dim LStr_Jahr As String
            Dim LInt_i As Integer
            Dim LInt_Lfd_Nr As Integer = 0
            Dim LInt_Buchungsjahre As Integer = 0
            Dim LInt_n As Integer

            LInt_Buchungsjahre = Buchungsjahre_suchen(FIMANDatenbank.GSQLServer)
            If LInt_Buchungsjahre > 0 Then
                LInt_Lfd_Nr = 0
                Dim LDou_Saldo_Soll As Double = 0
                Dim LDou_Saldo_Haben As Double = 0
                ' Years are the outer loop here as well. The rows have 6 columns: account, year,
                ' debit, credit, debit balance and credit balance. GStr_Jahre is read from index 1
                ' up to the count returned by Buchungsjahre_suchen, so it must hold that many
                ' entries.
                For LInt_n = 1 To LInt_Buchungsjahre
                    For Each LKontenvergleichZuweisung As FIMANKontenvergleichZuweisung In KontenvergleichszuweisungsListe

                        ' Entries in GStr_Jahre are trimmed both for the date string and for the
                        ' comparison with the current booking year.
                        LStr_Jahr = Trim(GStr_Jahre(LInt_n))
                        LInt_Lfd_Nr = LInt_Lfd_Nr + 1
                        If Trim(GStr_Jahre(LInt_n)) = FIMANParameter.GStr_BuchungsJahr Then
                            LInt_i = LInt_Lfd_Nr
                        End If

                        Dim LDT_datum_von As DateTime = DateTime.Parse("01.01." & LStr_Jahr)
                        Dim LDT_datum_bis As DateTime = DateTime.Parse("31.12." & LStr_Jahr)

                        Dim LT_Uebergabe As TYPE_DEF_TAGESWERTE = FIBU_Modul.Kontolesen(
                                    LStr_Jahr, ' Buchungsjahr
                                    False, ' gibt an ob ein Buchungssatz übergeben wird
                                    LKontenvergleichZuweisung.Kontonummer, ' gibt das zu prüfende Konto an
                                    FIMANParameter.GInt_Konto_Suche_Zeile, ' gibt die Zeile aus dem Kontenplan an
                                    FIMANParameter.GInt_Konto_Suche_Klasse, ' Gibt die Klasse aus dem Kontenplan an
                                    LDT_datum_von, ' gibt den von-Monat an
                                    LDT_datum_bis, ' gibt den bis-Monat an
                                    True, ' True = Monatssummenberechnung, False = ohne Monatssummenberechnung
                                    False, ' zeigt an, ob eine Kontoanzeige der anderen Konten erfolgen soll
                                    FIMANDatenbank.GSQLServer, ' Gibt das SQL-Server vor
                                    "", ' gibt die Bank-Nr an
                                    "" ' gibt die Konto-Nr an 
                                    )

                        ' In the year view the totals come from the SOLL and HABEN of the returned
                        ' TYPE_DEF_TAGESWERTE, not from the month list.
                        Dim LDou_Betrag1 As Double = LT_Uebergabe.SOLL
                        Dim LDou_Betrag2 As Double = LT_Uebergabe.HABEN
                        LDou_Saldo_Soll = LDou_Saldo_Soll + LT_Uebergabe.SOLL
                        LDou_Saldo_Haben = LDou_Saldo_Haben + LT_Uebergabe.HABEN

                        Dim aItem As New ListViewItem(LKontenvergleichZuweisung.Kontonummer)
                        aItem.SubItems.Add(LStr_Jahr)
                        aItem.SubItems.Add(Zahlformat(LDou_Betrag1, ZAHLFORMAT_ART.Standard_2Stellen, False, False, 2))
                        aItem.SubItems.Add(Zahlformat(LDou_Betrag2, ZAHLFORMAT_ART.Standard_2Stellen, False, False, 2))
                        If LDou_Betrag1 > LDou_Betrag2 Then
                            aItem.SubItems.Add(Zahlformat(LDou_Betrag1 - LDou_Betrag2, ZAHLFORMAT_ART.Standard_2Stellen, False, False, 2))
                            aItem.SubItems.Add("")
                        Else
                            aItem.SubItems.Add("")
                            aItem.SubItems.Add(Zahlformat(LDou_Betrag2 - LDou_Betrag1, ZAHLFORMAT_ART.Standard_2Stellen, False, False, 2))
                        End If
                        aItem.Tag = LKontenvergleichZuweisung.Kontonummer
                        aItem.ToolTipText = LStr_Jahr
                        LvJahresvergleich.Items.Add(aItem)

                    Next

                    ' A blank row of 6 cells separates the years. Its empty Tag keeps double-click
                    ' from opening a statement.
                    Dim bItem As New ListViewItem("")
                    bItem.SubItems.Add("")
                    bItem.SubItems.Add("")
                    bItem.SubItems.Add("")
                    bItem.SubItems.Add("")
                    bItem.SubItems.Add("")
                    bItem.Tag = ""
                    LvJahresvergleich.Items.Add(bItem)

                    LvJahresvergleich.Refresh()

                Next
                LvJahresvergleich.Refresh()
            End If


        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Kontoauszug_Jahresuebersicht", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' The menu belongs to the shared MDI main window, so it is rebuilt on every activation and
    ''' every mode change.
    ''' </summary>
    Public Sub SetMode()
        ' Festlegung des SubMenüs
        Dim LFor_Ansicht As New FIMANAnsicht

        LFor_Ansicht.Titel = "Kontenvergleich"
        LFor_Ansicht.TabStart = True ' Anzeige des Tabulatoptionen für die Starteinstellung

        ' Menüpunkt "Hauptmodul"
        LFor_Ansicht.GroupModul = True
        LFor_Ansicht.TextExit = My.Resources.SpracheRessource.strModulBeenden

        ' Menüpunkt "Editieren"
        LFor_Ansicht.GroupEditieren = True
        LFor_Ansicht.GroupEditierenNeu = True
        LFor_Ansicht.GroupEditierenHinzufuegen = True
        LFor_Ansicht.GroupAktionen = False
        LFor_Ansicht.Assistent = True

        ' DefineTextBeschriftung Neu
        LFor_Ansicht.TextNeu = "neuen Vergleich beginnen"
        LFor_Ansicht.TextHinzufuegen = "Vergleich hinzufügen"
        LFor_Ansicht.TextAendern = "bestehende Vergleich ändern"
        LFor_Ansicht.TextLoeschen = "bestehende Vergleich löschen"

        ' Aktion  bei einer Änderung
        If MBoo_AenderungsModus Then
            ' Menüpunkt "Editieren"
            LFor_Ansicht.GroupEditierenAendern = True
            LFor_Ansicht.GroupEditierenLoeschen = True
        Else
            ' Menüpunkt "Editieren"
            LFor_Ansicht.GroupEditierenAendern = False
            LFor_Ansicht.GroupEditierenLoeschen = False
        End If


        ' Menüpunkt "Ansicht"
        LFor_Ansicht.GroupAnsichtDrucken = True

        ' Menüpunkt "Hilfe"
        LFor_Ansicht.GroupHilfe = True
        LFor_Ansicht.Hilfe = True
        LFor_Ansicht.Assistent = True


        ' aufrufen der SubMenüs
        Hauptmenue_MDIForm.SetMode(LFor_Ansicht)

    End Sub

#Region "Menüleiste"
    Public Sub Modul_beenden()
        ' The form cannot close while a calculation is running. The user only gets a message.
        If Not MBoo_Berechnung_laeuft Then
            Me.Close()
        Else
            Agenten_Speak("Kontenvergleich", "Es läuft noch eine Berechnung. Bitte auf das Berechnungsende warten.", True, True, AgentenSpeakIcons.Info)
        End If
    End Sub

    Public Sub Aendern()
        Dim LInt_aendern = Helper.Get_Tag(LvKontenvergleichsliste)

        ' Nothing is changed unless a comparison with a positive number is selected.
        If LInt_aendern > 0 Then
            Try
                Dim FIMANKontenvergleich As New FIMANKontenvergleich

                FIMANKontenvergleich.NR = LInt_aendern
                FIMANKontenvergleich.Name = txtName.Text

                Dim LBoo_Aenderung As Boolean = FIMANKontenvergleich.Change(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                If Not LBoo_Aenderung Then
                    Fehler.Anzeige("Kontenvergleich ändern", "Kontenvergleich:aendern", "Beim ändern des Kontenvergleichs gab es einen Fehler", True, False, False)
                Else
                    Auflisten(MStr_Suchbegriff)

                    Call Neu()
                End If

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Kontenvergleich:aendern", ex, ex.Message, True, True, False)
            End Try
        End If

    End Sub

    Public Sub Hinzufuegen()

        Try
            ' With an empty name only the message appears. The second check stops the save.
            If txtName.Text = "" Then
                Agenten_Speak("Eingabe-Fehler", "Der Name fehlt", True, True, AgentenSpeakIcons.Info)
            End If

            If txtName.Text <> "" Then
                Dim FIMANKontenvergleich As New FIMANKontenvergleich

                FIMANKontenvergleich.Name = txtName.Text

                Dim LBoo_Hinzu = FIMANKontenvergleich.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                If LBoo_Hinzu = False Then
                    Fehler.Anzeige("Kontenvergleich hinzufügen", "Kontenvergleich:hinzufuegen", "Beim sichern des Kontenvergleiches gab es einen Fehler", True, False, False)
                Else
                    Neu()
                    Auflisten(MStr_Suchbegriff)
                    Me.Refresh()
                End If
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Kontenvergleich:hinzufuegen", ex, ex.Message, True, True, False)
        End Try

    End Sub


    ''' <summary>
    ''' The comparison selected in the left list is deleted.
    ''' </summary>
    Public Sub Loeschen()
        Dim LInt_aendern = Helper.Get_Tag(LvKontenvergleichsliste)

        Loeschen(MStr_Suchbegriff, LInt_aendern)

    End Sub

    Private Sub Loeschen(LStr_Suchbegriff As String, LInt_aendern As Integer)

        Dim question6 = MsgBox("Wollen Sie diesen Datensatz wirklich löschen ? ", MsgBoxStyle.YesNo, "Kontenvergleich löschen")

        ' Nothing is deleted unless the user answers Yes.
        If question6 = vbYes Then

            Try
                Dim FIMANKontenvergleich As New FIMANKontenvergleich

                FIMANKontenvergleich.NR = LInt_aendern

                Dim LBoo_loeschen = FIMANKontenvergleich.Delete(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                If Not LBoo_loeschen Then
                    Fehler.Anzeige("Kontenvergleich löschen", "Kontenvergleich:Loeschen", "Beim Löschen des Kontenverleichs gab es einen Fehler", True, False, False)
                Else
                    Auflisten(LStr_Suchbegriff)

                    Call Neu()
                End If

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Kontenvergleich:loeschen", ex, ex.Message, True, True, False)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' This clears the name field and leaves change mode, so the menu offers only new and add.
    ''' </summary>
    Public Sub Neu()
        txtName.Text = ""
        MBoo_AenderungsModus = False
        SetMode()
        txtName.Focus()

    End Sub

    Public Sub Hilfe_Assistent()
        Dim dlg As New AssistentAllgemein
        Dim Lstr_Name As String = "Kontenvergleich"
        dlg.ModulName = "Assistent für '" & Lstr_Name & "'"
        dlg.ModulVerwendung = "'" & Lstr_Name & "' verwenden"
        dlg.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'" & Lstr_Name & "'"

        dlg.Info = "Für die verschiedenen Konten, können hier monatliche und jährliche Vergleiche erstellt werden. " &
                   "Sie geben mind. 2 Konten an, diesen werden untereinander zum Vergleich aufgelistet."

        dlg.OfflineHilfe = "OFFLINE_HILFE_Kontenvergleich"
        dlg.Show()
        HelperModul.Vordergrund(dlg, VordergrundArt.BringToFront)
    End Sub

#End Region
    Private Sub LvKontenvergleichsliste_Click(sender As Object, e As EventArgs) Handles LvKontenvergleichsliste.Click
        Call Kontenvergleich_anzeigen()
    End Sub

    Private Sub Kontenvergleich_anzeigen()
        MBoo_Berechnung_laeuft = True
        LvKontenvergleich.Items.Clear()
        txtName.Text = ""

        If LvKontenvergleichsliste.SelectedItems.Count > 0 Then
            ' The selected comparison number is kept in MInt_aendern_Kontenvergleichsliste. Adding
            ' an assignment and listing assignments both use this field, so it must be set before
            ' either runs.
            MInt_aendern_Kontenvergleichsliste = Helper.Get_Tag(LvKontenvergleichsliste)
            Dim FIMANKontenvergleich As New FIMANKontenvergleich

            If FIMANKontenvergleich.Read(MInt_aendern_Kontenvergleichsliste, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) Then
                txtName.Text = FIMANKontenvergleich.Name.TrimEnd
                MBoo_AenderungsModus = True

                SetMode()

                Call AuflistenKontenvergleich(MInt_aendern_Kontenvergleichsliste)

                ' Aussehen des Modes festlegen
                MBoo_AenderungsModus = True
                btnHinzufuegen.Enabled = True
                ' The delete button stays off until a row in LvKontenvergleich is clicked. This
                ' makes sure an assignment is selected before Kontozuweisung_loeschen reads its
                ' Tag.
                btnLoeschen.Enabled = False

                ' festlegen des Menü-Modes
                SetMode()

                MBoo_Berechnung_laeuft = False
            Else
                Call Fehler.Anzeige("Fehler bei Anzeige", "Kontenvergleich:Kontenvergleich_anzeigen", "Der Datensatz konnte nicht gelesen werden", True, False, False)
            End If
        End If
        MBoo_Berechnung_laeuft = False
    End Sub

    Private Sub btnHinzufuegen_Click(sender As Object, e As EventArgs) Handles btnHinzufuegen.Click
        Call Kontozuweisung_hinzufuegen()
    End Sub

    Public Sub Kontozuweisung_hinzufuegen()

        Try
            ' The account chosen in the modal chart of accounts is added to the currently selected
            ' comparison.
            Dim LStr_konto As String = KurzKontenPlan_Modal_aufrufen(True)
            Dim LInt_aendernKontenvergleich As Integer = MInt_aendern_Kontenvergleichsliste

            Dim FIMANKontenvergleichZuweisung As New FIMANKontenvergleichZuweisung

            FIMANKontenvergleichZuweisung.Kontonummer = LStr_konto
            FIMANKontenvergleichZuweisung.KontenvergleichNr = LInt_aendernKontenvergleich

            Dim LBoo_Hinzu = FIMANKontenvergleichZuweisung.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
            If LBoo_Hinzu = False Then
                Fehler.Anzeige("Kontenvergleichszuweisung hinzufügen", "Kontenvergleich:hinzufuegen Kontenvergleichszuweisung", "Beim sichern der Kontenvergleichszuweisung gab es einen Fehler", True, False, False)
            Else
                Neu()
                AuflistenKontenvergleich(LInt_aendernKontenvergleich)
                Me.Refresh()
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Kontenvergleich:Kontozuweisung_hinzufuegen", ex, ex.Message, True, True, False)
        End Try

    End Sub

    Private Sub btnLoeschen_Click(sender As Object, e As EventArgs) Handles btnLoeschen.Click
        Call Kontozuweisung_loeschen()
    End Sub

    Public Sub Kontozuweisung_loeschen()
        ' The Tag of an LvKontenvergleich row is the assignment number, not the account number.
        Dim LInt_aendern = Helper.Get_Tag(LvKontenvergleich)

        Dim question6 = MsgBox("Wollen Sie diesen Datensatz wirklich löschen ? ", MsgBoxStyle.YesNo, "Kontenvergleichszuweisung löschen")

        If question6 = MsgBoxResult.Yes Then

            Try
                Dim LKontenvergleichszuweisung As New FIMANKontenvergleichZuweisung

                LKontenvergleichszuweisung.NR = LInt_aendern

                Dim LBoo_loeschen = LKontenvergleichszuweisung.Delete(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                If Not LBoo_loeschen Then
                    Fehler.Anzeige("Kontenvergleichszuweisung löschen", "Kontenvergleich:LoeschenKontenvergleichszuweisung", "Beim Löschen der Kontenvergleichszuweisung gab es einen Fehler", True, False, False)
                Else
                    AuflistenKontenvergleich(LInt_aendern)

                    Call Neu()
                End If

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Kontenvergleich:loeschen", ex, ex.Message, True, True, False)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Each activation reclaims the shared menu and the title, since other modules may have changed
    ''' them.
    ''' </summary>
    Private Sub Kontenvergleich_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        ' animieren des MDI-Titelhauptmenüs
        SetMode()
        Call Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(My.Resources.SpracheRessource.strKontenvergleich, Modul.Kontenvergleich, True, pForm, tp)
    End Sub

    ''' <summary>
    ''' This saves the same three column-width keys that Load reads.
    ''' </summary>
    Private Sub Kontenvergleich_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' sichern der Spaltenbreiten
        Call Helper.SpaltenBreite_speichern_Tabelle("KontenvergleichAuflistung", LvKontenvergleichsliste)
        Call Helper.SpaltenBreite_speichern_Tabelle("KontenvergleichMonatsvergleich", LvMonatsvergleich)
        Call Helper.SpaltenBreite_speichern_Tabelle("KontenvergleichJahresvergleich", LvJahresvergleich)

        ' entfernen des Tabulators
        TabSteuerungRemove(pForm, tp)
    End Sub

    Public Sub FarbenFestlegen()
        ' Double buffering reduces flicker while the large lists are refilled.
        DoubleBuffered = True

        HintergrundAnpassungForm(Me, FormArt.ListenForm)
        SchriftanpassungenAlle(Me, FormArt.ListenForm)

        ListViewAnpassung(LvJahresvergleich, True, FormArt.ListenForm, False, False, FormName.Keine)
        ListViewAnpassung(LvKontenvergleich, True, FormArt.ListenForm, False, False, FormName.Keine)
        ListViewAnpassung(LvKontenvergleichsliste, True, FormArt.ListenForm, False, False, FormName.Keine)
        ListViewAnpassung(LvMonatsvergleich, True, FormArt.ListenForm, False, False, FormName.Keine)

        TabPageAnpassung(TabPage1, False, FormArt.ListenForm)
        TabPageAnpassung(TabPage2, False, FormArt.ListenForm)

        ButtonAnpassung(btnHinzufuegen, FormArt.ListenForm, True)
        ButtonAnpassung(btnLoeschen, FormArt.ListenForm, True)

        Tablet_Textbox_Suchfeld(SuchenTextBox)
        Tablet_Textbox_Suchfeld(txtName)

    End Sub

    Private Sub btnSuchenLoeschen_Click(sender As Object, e As EventArgs) Handles btnSuchenLoeschen.Click
        SuchenTextBox.Text = ""
        MStr_Suchbegriff = SuchenTextBox.Text
        Auflisten(MStr_Suchbegriff)
    End Sub

#Region "Suchfeld"
    Private Sub SuchenTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles SuchenTextBox.KeyPress

        ' auf Eingabetaste abfragen
        Call BingBlogger(e)
    End Sub

    ''' <summary>
    ''' The comparison list is reloaded on every change to the search text.
    ''' </summary>
    Private Sub SuchenTextBox_TextChanged(sender As Object, e As EventArgs) Handles SuchenTextBox.TextChanged
        MStr_Suchbegriff = SuchenTextBox.Text
        Auflisten(MStr_Suchbegriff)
    End Sub
#End Region

    Private Sub LvKontenvergleich_Click(sender As Object, e As EventArgs) Handles LvKontenvergleich.Click
        btnLoeschen.Enabled = True
    End Sub

    Private Sub cboJahr_TextChanged(sender As Object, e As EventArgs) Handles cboJahr.TextChanged
        ' The views are only rebuilt once the text converts to a number above 1900. Partial input
        ' such as "20" while typing does not trigger a rebuild.
        If ConvertToInteger(cboJahr.Text) > 1900 Then
            ' Kontenvergleich_anzeigen does nothing without a selected comparison. The year can
            ' therefore change during Load without building any views.
            Call Kontenvergleich_anzeigen()
        End If
    End Sub

    ''' <summary>
    ''' The statement opens with FIMANParameter.GStr_BuchungsJahr, not with the year shown in the
    ''' row. Rows with an empty Tag are skipped.
    ''' </summary>
    Private Sub LvJahresvergleich_DoubleClick(sender As Object, e As EventArgs) Handles LvJahresvergleich.DoubleClick
        Dim LStr_Konto As String = Helper.Get_TagString(LvJahresvergleich)
        If LStr_Konto.Trim <> "" Then
            ' Kontoauszug öffnen
            Kontoauszug_aufrufen(LStr_Konto, FIMANParameter.GStr_BuchungsJahr)
        End If
    End Sub

    ''' <summary>
    ''' The statement also opens with the global booking year here, whatever is chosen in cboJahr.
    ''' Blank separator rows are skipped.
    ''' </summary>
    Private Sub LvMonatsvergleich_DoubleClick(sender As Object, e As EventArgs) Handles LvMonatsvergleich.DoubleClick
        Dim LStr_Konto As String = Helper.Get_TagString(LvMonatsvergleich)
        If LStr_Konto.Trim <> "" Then
            ' Kontoauszug öffnen
            Kontoauszug_aufrufen(LStr_Konto, FIMANParameter.GStr_BuchungsJahr)
        End If
    End Sub
End Class
