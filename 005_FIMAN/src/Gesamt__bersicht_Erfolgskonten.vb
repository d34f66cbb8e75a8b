Imports System.Drawing.Printing

Public Class Gesamt_Übersicht_Erfolgskonten
#Disable Warning IDE1006 ' Benennungsstile
    '  Modul:     Gesamt_Uebersicht_Erfolgskonten
    '             * den ganzen Kontenplan auflisten, in dem alle Erfolgskonten verwendet werden *
#Enable Warning IDE1006 ' Benennungsstile
    ' + + + VARIABLEN + + + START + + +
    Private tp As New TabPage(My.Resources.SpracheRessource.strUebersichtsliste)
    Private pForm As Hauptmenue_MDIForm   ' MDI-Formhandle
    Dim PrintListView As New PrintListView
    Private MInt_Position As Integer
    ' + + + VARIABLEN + + + ENDE + + +

    Private Sub Gesamt_Übersicht_Erfolgskonten_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' ... das Hauptmenue mit den Modulfunkionen des Uebersicht-Erfolgskonten-Modus anzeigen
        Dim ANS As New FIMANAnsicht
        ANS.Assistent = True

        ' Kontenuebersicht
        If GInt_GesamtÜbersichtErfolgskonten_Berechnung = 1 Then
            '' ... den Ansichtsmodus fuer Modul Gesamt_Uebersicht_Erfolgskonten festlegen
            ANS.Titel = My.Resources.SpracheRessource.strErfolgskonten
            ANS.TabStart = True
            ANS.GroupModul = True
            ANS.TextExit = My.Resources.SpracheRessource.strModulBeenden
            Hauptmenue_MDIForm.SetMode(ANS)
            Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(My.Resources.SpracheRessource.strErfolgskonten, Modul.Gesamtübersicht_Erfolgskonten, True, pForm, tp)
            ' Finanzierung
        ElseIf GInt_GesamtÜbersichtErfolgskonten_Berechnung = 2 Then
            '' ... den Ansichtsmodus fuer Modul Gesamt_Uebersicht_Erfolgskonten festlegen
            ANS.Titel = My.Resources.SpracheRessource.strFinanzierung
            ANS.TabStart = True
            ANS.GroupModul = True
            ANS.TextExit = My.Resources.SpracheRessource.strModulBeenden
            Hauptmenue_MDIForm.SetMode(ANS)
            Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(My.Resources.SpracheRessource.strFinanzierung, Modul.Gesamtübersicht_Erfolgskonten, True, pForm, tp)
        End If
    End Sub
    Private Sub CreateListview()
        Dim L As ListView
        Dim i As Integer

        L = Gitter0

        L.Clear()
        L.View = View.Details
        ' Column order is account, short code, then months 1 to 12. Each row must add its subitems
        ' in that order.
        L.Columns.Add("Konto", 60, HorizontalAlignment.Left)
        L.Columns.Add("Kurzzeichen\Monat", 140, HorizontalAlignment.Left)
        For i = 1 To 12
            L.Columns.Add(GStrF_Monate(i), 100, HorizontalAlignment.Right)
        Next
        L = Nothing
    End Sub


    Private Sub Gesamt_Übersicht_Erfolgskonten_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' ... Spaltenbreiten in der Datenbank speichern
        Call SpaltenBreite_speichern_Tabelle("GesamtuebersichtErfolgskonten", Gitter0)

        ' ... Formwechsel
        TabSteuerungRemove(pForm, tp)  ' MDI-Formwechsel
    End Sub

    Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FarbenFestlegen()
    End Sub
    Sub FarbenFestlegen()
        ' Double buffering reduces flicker when the list is redrawn.
        Me.DoubleBuffered = True
        HintergrundAnpassungForm(Me)
        ListViewAnpassung(Gitter0, True)
    End Sub

    Private Sub Gesamt_Übersicht_Erfolgskonten_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' ... Childformhandle nach neuer TAB-Steuerung an MDI-Formhandle uebergeben
        pForm = TabSteuerung(pForm, Me, tp)

        Info_Zeile("INFO", "Übersichtsliste auflisten")


        ' Mode 2 only sets up the tab and the title in Activated. No rows are filled here.
        If GInt_GesamtÜbersichtErfolgskonten_Berechnung = 1 Then
            ' ... die Listview ansprechen
            CreateListview()

            ' ... Spaltenbreiten aus Datenbank laden
            Call SpaltenBreite_laden_Tabelle("GesamtuebersichtErfolgskonten", Gitter0)

            ' The balance cells are accumulated rather than assigned, so every slot must start at
            ' zero or reopening the list would add to old values. Slots 0 to 3310 cover the most
            ' positions the fill can reach: 10 groups × 331 accounts.
            For i = 0 To 3310
                For m = 0 To 12
                    T_Monat_Salden(i, m) = 0
                Next
            Next
            Währungs_Anzeige_Gesamt_Übersicht_Erfolgskonten()
        ElseIf GInt_GesamtÜbersichtErfolgskonten_Berechnung = 2 Then
        End If
    End Sub

    Sub Hilfe_Assistent()
        ' ... das Hauptmenu mit den Modulfunkionen des Allgemeinen-Modus anzeigen
        Dim MSW As New AssistentAllgemein

        ' ... Meldungstext fuer Allgemeine-Assistent zusammenstellen
        Dim Modulname As String = "GesamtUebersicht-Erfolgskonten"
        MSW.ModulName = "Assistent für '" & Modulname & "'"
        MSW.ModulVerwendung = "'" & Modulname & "' verwenden"
        MSW.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'" & Modulname & "'"
        MSW.Info = "Sie sehen hier eine Übersicht der Erfolgskonten."
        MSW.OfflineHilfe = "OFFLINE_HILFE_Erfolgskonten"
        MSW.Show()

        ' ... Meldungsform in den Vordergrund
        Vordergrund(MSW)
    End Sub

    Sub Währungs_Anzeige_Gesamt_Übersicht_Erfolgskonten()
        Dim i, j, jj As Integer
        Dim II As Integer
        '" · · · der ganze Kontenplan über alle Erfolgskonten  . . .
        OKON()
        MInt_Position = 0

        ' ... zuerst den Kontenplan dimensionieren und mit Daten aus einer Kontenplan-DB laden
        KontoDB = KontenplanDatenbank_laden(KontoDB, GStr_BuchungsJahr, "", GSQLServer)

        Dim Druckzeile As String
        Dim T_Summe As TYPE_DEF_TAGESWERTE

        If Not IsNothing(KontoDB) Then
            For j = 0 To 9
                ' Progress runs from 0 to 100 across the 10 groups. For example, group 4 gives
                ' CInt(44.4) = 44.
                Call FortschrittsAnzeige(0 + CInt(100 * j / 9))
                For i = 0 To 330
                    ' Only occupied slots are listed. The chart is walked as 10 groups of 331
                    ' accounts each.
                    If KontoDB(i, j).Konto_belegt = CSho_KONTOBELEGT Then

                        '... Das Kontoblatt mit den wirklichen (belegten) Konten lesen
                        If GInt_Konten_Arten_Gruppe = 0 Then
                            ' The setting of GInt_Konten_Arten_Gruppe decides whether the simple
                            ' or the complex classification column keys the pattern table.
                            II = T_BilanzGliederung_Art(KontoDB(i, j).Kontenart_Gliederung_einfach, GInt_Konten_Arten_Gruppe).ABSCHLUSS_AUF
                        Else
                            II = T_BilanzGliederung_Art(KontoDB(i, j).Kontenart_Gliederung_komplex, GInt_Konten_Arten_Gruppe).ABSCHLUSS_AUF
                        End If


                        ' ... nur die Konten der im Muster (T_BilanzGliederung_Art) enhaltenen Konten verarbeiten, 
                        '     auf die die Buchung am Konto oder am Unterkonto erfolgen
                        If II = 1 Then
                            ' The position advances before the account check, so an account that
                            ' fails the check keeps an all-zero slot. The totals row still counts
                            ' that slot and adds nothing.
                            MInt_Position = MInt_Position + 1
                            If Not Kontopruefen(GStr_BuchungsJahr, KontoDB(i, j).Nummer) Then
                                Info_Zeile("ERROR", "Dieses Konto gibt es nicht: " & KontoDB(i, j).Nummer)
                            Else
                                Dim MonatVon As Integer = 1
                                Dim MonatBis As Integer = 12
                                Dim ADat1 As DateTime    ' Datum Anfang Buchjahr
                                Dim ADat2 As DateTime    ' Datum Ende Buchjahr
                                Dim T_Tageswerte As TYPE_DEF_TAGESWERTE
                                Dim li As ListViewItem

                                ' ... gesamtes Buchjahr
                                ADat1 = Date.Parse("01." & Trim(MonatVon.ToString) & "." & GStr_BuchungsJahr)
                                ' The day comes from the length of month 12. The string is built
                                ' as day.month.year, so Date.Parse depends on the current culture
                                ' accepting that order.
                                ADat2 = Date.Parse(Trim(GIntF_MonatsLaenge(MonatBis).ToString) & "." & Trim(MonatBis.ToString) & "." & GStr_BuchungsJahr)

                                ' ... die Tageswerte eines Monatsbereiches eines Kontos ausgeben
                                T_Tageswerte = Kontolesen(GStr_BuchungsJahr, False, KontoDB(i, j).Nummer, i, j, ADat1, ADat2, True, False, GSQLServer, "")

                                li = New ListViewItem(Trim(KontoDB(i, j).Nummer))

                                li.SubItems.Add(KontoDB(i, j).Kurzzeichen)

                                For jj = 1 To 12
                                    ' ... aufaddieren der Saldenwerte einer Gruppe (z.B. alle Bank- u. Kassenkonten)
                                    T_Monat_Salden(MInt_Position, jj) = T_Monat_Salden(MInt_Position, jj) - GT_MonatssummenListe(jj).SaldoSoll + GT_MonatssummenListe(jj).SaldoHaben
                                    Druckzeile = Zahlformat(T_Monat_Salden(MInt_Position, jj), ZAHLFORMAT_ART.TausenderPunkt, False, False, 2)
                                    li.SubItems.Add(Druckzeile)
                                Next
                                li.ToolTipText = Trim(KontoDB(i, j).Nummer)
                                Gitter0.Items.Add(li)
                            End If
                        End If
                    End If

                Next
            Next
        Else
            ' ... kein Kontenplan vorhanden

        End If

        Dim LL As New ListViewItem("Summe")
        ' The empty subitem keeps the monthly totals under the month columns rather than under the
        ' short code.
        LL.SubItems.Add("")
        For jj = 1 To 12
            ' ... aufaddieren der Saldenwerte einer Gruppe
            T_Summe.SOLL = 0
            ' Runs from 0, but slot 0 is never filled and stays zero from the clearing in Load.
            ' With no chart of accounts, the totals row shows zeros only.
            For j = 0 To MInt_Position
                T_Summe.SOLL = T_Summe.SOLL + T_Monat_Salden(j, jj)
            Next

            ' ... Summe ausgeben
            LL.SubItems.Add(Zahlformat((T_Summe.SOLL), ZAHLFORMAT_ART.TausenderPunkt, False, False, 2))
        Next
        LL.ToolTipText = "Summe"
        LL.ForeColor = Tablet_ForeColor_Titel(FormArt.Standard)
        Gitter0.Items.Add(LL)


        Call FortschrittsAnzeigeOff()
        OKOFF()

    End Sub

    Sub Modul_beenden()
        Me.Close()
    End Sub

    Sub ToolStripButton3_Click(sender As Object, e As EventArgs)
        '    ' ... alle markierten Listviewbereiche in die Zwischenablage kopieren und Spalten durch Tabstoppsymbol trennen
        Dim Zwinfo As String
        Dim Zwischenablageinhalt As String = ""
        Dim Zeile, Spalte As Integer


        ' Vorsichtshalber die Windows-Zwischenablage löschen
        Clipboard.Clear()

        Dim n1, n2 As Integer
        n1 = Gitter0.Items.Count
        ' The loop counts from 1 and uses Zeile - 1, so it covers items 0 to Count - 1.
        For Zeile = 1 To n1
            If Gitter0.Items(Zeile - 1).Selected = True Then
                Zwinfo = Gitter0.Items(Zeile - 1).Text
                n2 = Gitter0.Columns.Count - 1
                ' Starts at 1 because column 0 is the item's own text. This relies on every row
                ' having one subitem per column.
                For Spalte = 1 To n2
                    Zwinfo = Zwinfo & vbTab & Gitter0.Items(Zeile - 1).SubItems(Spalte).Text
                Next
                Zwischenablageinhalt = Zwischenablageinhalt & Zwinfo & vbNewLine
            End If
        Next

        ' ... den Inhalt in die Zwischenablage kopieren
        If Zwischenablageinhalt <> "" Then Clipboard.SetText(Zwischenablageinhalt)
        ' .... Agentenmeldung senden
        Agenten_Speak("Zwischenablage", "Die markierten Werte wurden in die Zwischenablage kopiert.")
    End Sub
    Sub Drucken()
        Select Case GInt_GesamtÜbersichtErfolgskonten_Berechnung
            Case 1
                Einstellungen_Drucker.Ueberschrift = "Erfolgskonten"
            Case 2
                Einstellungen_Drucker.Ueberschrift = "Finanzierung"
        End Select

        Einstellungen_Drucker.Landscape = True
        Einstellungen_Drucker.Farbe = System.Drawing.Color.LightBlue
        Einstellungen_Drucker.SizeColumn = 0
        ' ShowDialog blocks until the dialog closes, so the settings below are read only after the
        ' user confirms them.
        Einstellungen_Drucker.ShowDialog()

        OKON()
        ' A fresh PrintListView is bound to the grid each time, so the preview reflects the
        ' current rows and settings.
        PrintListView = New PrintListView(Gitter0)
        PrintListView.AutoSizeColumn = Einstellungen_Drucker.SizeColumn
        PrintListView.Landscape = Einstellungen_Drucker.Landscape
        PrintListView.Ueberschrift = Einstellungen_Drucker.Ueberschrift
        PrintListView.HeaderColor = Einstellungen_Drucker.Farbe
        PrintListView.GitterlinienZeichnen = Einstellungen_Drucker.GitterlinienZeichnen
        PrintListView.Preview(Einstellungen_Drucker.Drucker)
        OKOFF()
    End Sub
    Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_Monatsabschluss")
    End Sub
End Class
