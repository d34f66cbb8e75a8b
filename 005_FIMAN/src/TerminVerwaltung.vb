Partial Public Class TerminVerwaltung
    ''' <summary>
    ''' Each form instance owns one tab page, which is added in Load and removed in FormClosing.
    ''' </summary>
    Dim tp As New TabPage(My.Resources.SpracheRessource.strTerminverwaltung)
    Private pForm As Hauptmenue_MDIForm

    Private Sub TerminVerwaltung_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' This sets the main menu mode before the title and tab are updated.
        TerminVerwaltung_SetMode()
        Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(My.Resources.SpracheRessource.strTermine, Modul.Termine, True, Me.pForm, tp)
    End Sub
    ''' <summary>
    ''' This is rebuilt on every activation, so returning from another child form restores this
    ''' module's menu state.
    ''' </summary>
    Public Sub TerminVerwaltung_SetMode()
        Dim AnsichtInfo As New FIMANAnsicht

        AnsichtInfo.Titel = My.Resources.SpracheRessource.strTermine
        AnsichtInfo.TabStart = True

        AnsichtInfo.GroupModul = True
        AnsichtInfo.TextExit = My.Resources.SpracheRessource.strModulBeenden

        AnsichtInfo.GroupEditieren = True
        AnsichtInfo.TextNeu = "neuen Termin beginnen"
        AnsichtInfo.TextHinzufuegen = "Termin hinzufügen"
        AnsichtInfo.TextAendern = "Termin ändern"
        AnsichtInfo.TextLoeschen = "Termin löschen"
        AnsichtInfo.GroupEditierenNeu = True
        AnsichtInfo.GroupEditierenHinzufuegen = True
        AnsichtInfo.GroupEditierenAendern = True
        AnsichtInfo.GroupEditierenLoeschen = True

        AnsichtInfo.GroupAnsichtDrucken = True
        AnsichtInfo.GroupAktualisieren = True
        AnsichtInfo.Assistent = True

        Hauptmenue_MDIForm.SetMode(AnsichtInfo)
    End Sub

    Private Sub TerminVerwaltung_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Splitter positions are saved after closing and restored in Load.
        Helper.SplittingSave("Terminverwaltung", "SplitterDistanz1", SplitContainer1.SplitterDistance)
        Helper.SplittingSave("Terminverwaltung", "SplitterDistanz2", SplitContainer2.SplitterDistance)
    End Sub

    Private Sub TerminVerwaltung_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The module tab is removed while closing, before FormClosed saves the layout.
        Hauptmenue_Steuerung_Modul.TabSteuerungRemove(pForm, tp)
    End Sub
    ''' <summary>
    ''' This is called from New after InitializeComponent, so it overrides the colours set by the
    ''' designer.
    ''' </summary>
    Sub FarbenFestlegen()
        Me.DoubleBuffered = True

        Me.Opacity = (FIMANFarben.Opacity_auslesen())

        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.LeereForm)
        FIMANFarben.SchriftanpassungenAlle(Me, FormArt.LeereForm)

        ' This is set after the general adjustments above so that the panel and both lists get the
        ' tablet background instead.
        SplitContainer2.Panel2.BackColor = FIMANFarben.Tablet_Backcolor(FormArt.LeereForm)
        CheckedListBox1.BackColor = FIMANFarben.Tablet_Backcolor(FormArt.LeereForm)
        CheckedListBox2.BackColor = FIMANFarben.Tablet_Backcolor(FormArt.LeereForm)

    End Sub

    Private Sub TerminVerwaltung_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load


        ' Load runs before the first Activated, so pForm and tp are set before Activated passes
        ' them on.
        Me.pForm = Hauptmenue_Steuerung_Modul.TabSteuerung(Me.pForm, Me, Me.tp)

        OKON()
        Info_Zeile("DEBUG", "--- Terminverwaltung wurde aufgerufen ---", "", False)

        ' These read the same section and keys that FormClosed writes. 150 and 100 are passed as
        ' fallback values.
        SplitContainer1.SplitterDistance = Helper.SplittingCheck(150, "Terminverwaltung", "SplitterDistanz1")
        SplitContainer2.SplitterDistance = Helper.SplittingCheck(100, "Terminverwaltung", "SplitterDistanz2")

        MonthCalendar1.SelectionStart = Now()
        ' Load sets this flag True, and each edit path below resets it to False.
        GBoo_Termine_Save = True
        Termine_List(Format(Now(), "dd.MM.yyyy"))

        Calendar4.InitializeDisplay()
        Calendar4.StartTime = Now()
        Zeiten_anzeigen(Me, Format(Now(), "dd.MM.yyyy"))
        ' Mode 2 is the three-day view, the same one RadioButton3 selects.
        Darstellung(2)

        Aufgaben_auflisten()

        OKOFF()

    End Sub

    Sub Hilfe_Assistent()
        Me.HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Terminplanung")

        Dim AssistentFrm As New AssistentAllgemein()

        AssistentFrm.ModulName = "Assistent für 'Terminverwaltung'"
        AssistentFrm.ModulVerwendung = "'Terminverwaltung' verwenden"
        AssistentFrm.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'Terminverwaltung'"
        AssistentFrm.Info = "In diesem Modul werden Termine verwaltet. Termine können selber eingegeben " _
                            & "oder aus dem Internet aktualisiert werden. Es soll keine Konkurrenz für Outlook sein. " _
                            & "Beim Internet-Update werden nur börsenrelevante Termine importiert."
        AssistentFrm.OfflineHilfe = "OFFLINE_HILFE_Terminplanung"

        AssistentFrm.Show()
        Vordergrund(AssistentFrm, VordergrundArt.BringToFront)
    End Sub

    ''' <summary>
    ''' LStr_Tag is not used to filter anything. Every appointment of the current client is loaded,
    ''' whichever day is passed in.
    ''' </summary>
    Sub Termine_List(ByVal LStr_Tag As String)

        '*** Variablendeklaration
        Dim LInt_i As Integer
        Dim LInt_y As Integer = 0

        Dim LListe As New List(Of FIMANTermin)

        LListe = FIMANTermin.Liste(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)

        ' Items are cleared first so that repeated calls, such as Load followed by
        ' Zeiten_anzeigen, do not add each appointment twice, and an empty list shows no items.
        Me.Calendar4.CalendarItems.Clear()
        If LListe.Count > 0 Then
            Try

                Dim zeitTimerTermin As Date
                Dim zeitMomentan As Date

                zeitTimerTermin = New Date(Now.Year, Now.Month, Now.Day, 10, 0, 0)
                zeitMomentan = New Date(Now.Year, Now.Month, Now.Day, 11, 30, 0)


                For LInt_i = 0 To LListe.Count - 1

                    ' Only the year, month and day are taken from Termin_Datum. The hour and
                    ' minute come from the constants below.
                    Dim LInt_Year As Integer = ConvertToInteger(Format(LListe(LInt_i).Termin_Datum, "yyyy"))
                    Dim LInt_Month As Integer = ConvertToInteger(Format(LListe(LInt_i).Termin_Datum, "MM"))
                    Dim LInt_Day As Integer = ConvertToInteger(Format(LListe(LInt_i).Termin_Datum, "dd"))

                    Dim LInt_Stunde As Integer = 10
                    Dim LInt_Minute As Integer = 0

                    Dim ZeitStart1 As New Date(LInt_Year, LInt_Month, LInt_Day, LInt_Stunde, LInt_Minute, 0)
                    Dim ZeitEnde1 As New DateTime(LInt_Year, LInt_Month, LInt_Day, LInt_Stunde, LInt_Minute, 0)

                    ' Every appointment gets a fixed 30-minute slot at 10:00 on its date, whatever
                    ' time Termin_Datum holds. For example, a date of 14.03.2024 becomes an item
                    ' from 10:00 to 10:30 on that day.
                    ZeitEnde1 = ZeitEnde1.AddHours(0.5)

                    Calendar4.CalendarItems.Add(New CalendarLibrary.CalendarItem(ZeitStart1, ZeitEnde1, Help.HTML_Wandler(LListe(LInt_i).Termin_Text1), False))

                Next

            Catch myException As Exception
                ' An exception stops the loop. Items added before the failing entry stay in the
                ' calendar, and the rest are skipped.
                Fehler.Anzeige("ERROR", "Termine_List", myException, myException.Message, True, True, False)
            End Try
        End If
        ' This runs on every path, including an empty list or a caught exception.
        Calendar4.InitializeDisplay()

    End Sub

    Sub Zeiten_anzeigen(ByVal Ort As Form, ByVal LStr_Tag As String)

        ' GStr_Tag keeps the shown day so that delete actions can reload it later.
        GStr_Tag = LStr_Tag

        Termine_List(LStr_Tag)

    End Sub

    Sub Modul_beenden()
        Me.Close()
    End Sub

    Private Sub MonthCalendar1_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateChanged
        ' The calendar view starts at the first selected day. Appointments are not reloaded here.
        Calendar4.StartTime = MonthCalendar1.SelectionRange.Start
    End Sub

    Sub Aufgaben_auflisten()

        ' Entry 13 of the at-a-glance settings decides whether the whole task list is built. When
        ' it is off, the list is only hidden and its old items stay.
        If FIMANAufEinenBlick.GBoo_AufEinenBlick_SchnellAnsicht_FensterAnzeige(13) = True Then
            CheckedListBox1.Items.Clear()

            Dim Value As String
            If FIMANParameter.GBoo_Menues_anzeigen_FIBU = True Then
                Value = INIFile.Auslesen("Aufgaben", "Buchen", "", INIFile.GISFile)
                If Value <> "" Then
                    ' ToOADate counts days, so subtracting 5 means five days back. DateValue drops
                    ' the time of day. For example, a stored 01.03 with the current time 06.03
                    ' 09:00 compares 01.03 00:00 against 01.03 09:00, so the entry is already
                    ' listed. A value DateValue cannot parse raises an exception here, with no
                    ' handler.
                    If DateValue(Value).ToOADate < (Now.ToOADate - 5) Then
                        CheckedListBox1.Items.Add("Die letzte Buchung wurde vor mehr als 5 Tagen durchgeführt")
                    End If
                Else
                    CheckedListBox1.Items.Add("Es wurden noch keine Buchungen durchgeführt")
                End If
                Value = INIFile.Auslesen("Aufgaben", "Budget", "", INIFile.GISFile)
                If Value <> "" Then
                    If DateValue(Value).ToOADate < (Now.ToOADate - 30) Then
                        CheckedListBox1.Items.Add("Die Budget-Planung wurde vor mehr als 30 Tagen aufgerufen")
                    End If
                Else
                    CheckedListBox1.Items.Add("Die Budget-Planung wurde noch nicht aufgerufen")
                End If
            End If

            If FIMANParameter.GBoo_Menues_anzeigen_AKTIEN = True Then

                Value = INIFile.Auslesen("Aufgaben", "TradingUpdate", "", INIFile.GISFile)
                If Value <> "" Then
                    If DateValue(Value).ToOADate < (Now.ToOADate - 3) Then
                        CheckedListBox1.Items.Add("Die letzte Kursaktualisierung wurde vor mehr als 1 Tag durchgeführt")
                    End If
                Else
                    CheckedListBox1.Items.Add("Es wurde noch keine Kursaktualisierung durchgeführt")
                End If

                Value = INIFile.Auslesen("Aufgaben", "TradingDepot", "", INIFile.GISFile)
                If Value <> "" Then
                    If DateValue(Value).ToOADate < (Now.ToOADate - 30) Then
                        CheckedListBox1.Items.Add("Die Depotverwaltung wurde vor mehr als 30 Tagen zuletzt aufgerufen")
                    End If
                Else
                    CheckedListBox1.Items.Add("Die Depotverwaltung wurde noch nicht aufgerufen")
                End If
                Value = INIFile.Auslesen("Aufgaben", "TradingFavoriten", "", INIFile.GISFile)
                If Value <> "" Then
                    If DateValue(Value).ToOADate < (Now.ToOADate - 8) Then
                        CheckedListBox1.Items.Add("Die Kursfavoriten wurden vor mehr als 8 Tagen zuletzt aufgerufen")
                    End If
                Else
                    CheckedListBox1.Items.Add("Die Kursfavoriten wurden noch nicht aufgerufen")
                End If
            End If

            If FIMANParameter.GBoo_Menues_anzeigen_HBCI = True Then
                Value = INIFile.Auslesen("Aufgaben", "HBCI_Aktualisierung", "", INIFile.GISFile)
                If Value <> "" Then
                    If DateValue(Value).ToOADate < (Now.ToOADate - 3) Then
                        CheckedListBox1.Items.Add("Der letzte Online-Kontoauszug wurde vor mehr als 3 Tagen abgeglichen")
                    End If
                Else
                    CheckedListBox1.Items.Add("Der Online-Kontoauszug wurde noch nicht abgeglichen")
                End If
            End If

            If FIMANParameter.GBoo_Menues_anzeigen_Anlagen = True Then
                Value = INIFile.Auslesen("Aufgaben", "ImmobilienAufruf", "", INIFile.GISFile)
                If Value <> "" Then
                    If DateValue(Value).ToOADate < (Now.ToOADate - 7) Then
                        CheckedListBox1.Items.Add("Die Immobilienverwaltung wurde vor mehr als 7 Tagen zuletzt aufgerufen")
                    End If
                Else
                    CheckedListBox1.Items.Add("Die Immobilienverwaltung wurde noch nicht aufgerufen")
                End If
            End If

            CheckedListBox1.Visible = True
        Else
            CheckedListBox1.Visible = False
        End If


    End Sub


    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        Darstellung(0)

    End Sub

    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        Darstellung(1)

    End Sub

    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click

        Darstellung(2)

    End Sub

    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        Darstellung(3)

    End Sub

    ''' <summary>
    ''' 0 to 3 map to five, four, three and two days. Any other value leaves DateMode unchanged.
    ''' </summary>
    Public Sub Darstellung(ByVal LInt_Mode As Integer)

        Select Case LInt_Mode
            Case 0
                Calendar4.DateMode = CalendarLibrary.DateMode.FiveDays
            Case 1
                Calendar4.DateMode = CalendarLibrary.DateMode.FourDays
            Case 2
                Calendar4.DateMode = CalendarLibrary.DateMode.ThreeDays
            Case 3
                Calendar4.DateMode = CalendarLibrary.DateMode.TwoDays

        End Select

    End Sub

    Public Sub Image2_Click()
        Termine_hinzufuegen()
        GBoo_Termine_Save = False


    End Sub

    Public Sub Image3_Click()

        ' A change is made as a delete followed by an add, and only when the delete reported
        ' success.
        If Termine_loeschen2(Int(GInt_Termin_AEndern)) = True Then
            Termine_hinzufuegen()
            GBoo_Termine_Save = False
        End If

    End Sub

    Public Sub Image4_Click()

        If Termine_loeschen2(Int(GInt_Termin_AEndern)) = True Then
            Termine_List(GStr_Tag)
            GBoo_Termine_Save = False
        End If

    End Sub

    Public Sub Image5_Click()
    End Sub

    Public Sub Image6_Click()

        Noch_Nicht("Die Druckerausgabe geht nocht nicht")

    End Sub

    Private Sub Termine_hinzufuegen()

    End Sub

    Private Sub termine_loeschen()

        If Termine_loeschen2(Int(GInt_Termin_AEndern)) = True Then
            Termine_List(GStr_Tag)
            GBoo_Termine_Save = False
        End If

    End Sub

    Private Sub Calendar4_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Calendar4.CellContentClick

        Label7.Text = ""
        Label8.Text = ""
        Label9.Text = ""
        Label10.Text = ""

    End Sub

    Private Sub Calendar4_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Calendar4.CellMouseClick


    End Sub

    Public Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_Terminplanung")
    End Sub

    Public Sub Termin_hinzufuegen()
        Noch_Nicht("Termin hinzufügen geht noch nicht")
    End Sub
    Public Sub Termin_aendern()
        Noch_Nicht("Termin ändern geht noch nicht")
    End Sub
    Public Sub Termin_loeschen()
        Noch_Nicht("Termin löschen geht noch nicht")
    End Sub
    Public Sub Termin_neu()
        Noch_Nicht("Termin neu geht noch nicht")
    End Sub
    Public Sub Termin_drucken()
        Noch_Nicht("Termin drucken geht noch nicht")
    End Sub
    Public Sub New()
        InitializeComponent()
        FarbenFestlegen()
    End Sub

    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged

    End Sub
End Class
