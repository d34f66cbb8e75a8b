Imports System.Windows.Forms
Imports FIMANFassade
Imports FIMANKonstante
Imports FIMAN.Fahrzeug_Modul
Imports FIMAN.Termine_Modul
Imports FIMAN.Agendameeting_Modul
Imports FIMAN.INIFile
Imports FIMAN.HelperModul
Imports FIMAN.Hauptmenue_Steuerung_Modul
Imports FIMAN.FIMANParameter
Imports FIMAN.FIMANMandant
Imports FIMAN.FIMANString
Imports FIMAN.FIMANDatenbank
Imports FIMAN.FIBU_Global
Imports FIMAN.Adressen_Translation_V10
Imports FIMAN.Adressen_Modul
Imports FIMAN.sonstiges_Modul
Imports FIMAN.Helper
Imports FIMAN.FIMANQueries
Imports FIMAN.FIMANFarben
Imports FIMAN.FIMANProtokoll
Imports FIMAN.FIMANVersionsinfo

Partial Public Class Fahrzeug_Verwaltung
    Inherits System.Windows.Forms.Form

    Public Property PrintListView As New PrintListView

    ''' <summary>
    ''' One tab page instance for the whole life of the form. Load, Activated and FormClosing all
    ''' pass this same object.
    ''' </summary>
    Dim tp As New TabPage(My.Resources.SpracheRessource.strFahrzeugVerwaltung)


#Region "Fahrzeuge"

    Dim MStr_gewaehltes_Jahr As String = ""
    Dim MBoo_Berechnung_laeuft As Boolean = False
    Dim MBoo_AenderungsModus As Boolean = False

    ''' <summary>
    ''' FarbenFestlegen styles controls created by InitializeComponent, so it must run after it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        FarbenFestlegen()
    End Sub

    Public Property ModulNummer As Integer
        Get
            Return MInt_ModulNummer
        End Get
        Set(value As Integer)
            MInt_ModulNummer = value
        End Set
    End Property

    ''' <summary>
    ''' Runs on every activation, so the main window shows this screen's actions again after
    ''' switching to another form.
    ''' </summary>
    Private Sub Fahrzeug_Verwaltung_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Fuhrpark_Verwaltung_SetMode()
        Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(My.Resources.SpracheRessource.strFahrzeugVerwaltung, _
                                               Modul.PRGINI_Fahrzeug_Verwaltung, True, pForm, tp)
    End Sub

    ''' <summary>
    ''' Tells the main window which actions and edit buttons this screen offers for the current
    ''' MInt_ModulNummer.
    ''' </summary>
    Public Sub Fuhrpark_Verwaltung_SetMode()

        'Stammdaten verwalten     ~1
        'Anschaffungskosten ändern     ~2
        'Einnahmen verwalten     ~3
        'Ausgaben verwalten      ~4

        'ZB: GuV verwalten      ~5
        'Zählerablesungen ändern      ~6

        'alle Berichte anzeigen            ~7
        'Abrechnung an Pächter verschicken   ~8


        Dim FANS As New FIMANAnsicht
        FANS.TabStart = True
        FANS.GroupModul = True
        FANS.TextExit = My.Resources.SpracheRessource.strModulBeenden


        FANS.GroupAktionen = True            '  'gesamte Rubrik ein-/ausschalten
        FANS.GroupAktion1 = True             'Aktion1, ... Aktion 8 einzeln ein- /ausschalten
        FANS.GroupAktion2 = True             'wenn entsprechendes FANS.Text gefüllt ist mit Text für das Kontextmenü/Rubrik Aktionen
        FANS.GroupAktion3 = True             'wenn entsprechendes Untermenu gefüllt ist, Untermenü für Kontextmenü/Rubrik Aktionen
        FANS.GroupAktion4 = True
        ' Actions 5 to 8 are switched off even though their texts are set below.
        FANS.GroupAktion5 = False
        FANS.GroupAktion6 = False
        FANS.GroupAktion7 = False
        FANS.GroupAktion8 = False
        FANS.Assistent = True
        FANS.TextAktion1 = My.Resources.SpracheRessource.strStammdaten          'Stammdaten verwalten
        FANS.TextAktion2 = My.Resources.SpracheRessource.strAnschaffungskosten  'Anschaffungskosten verwalten
        FANS.TextAktion3 = My.Resources.SpracheRessource.strEinnahmen           'Einnahmen verwalten
        FANS.TextAktion4 = My.Resources.SpracheRessource.strAusgaben            'Ausgaben verwalten
        FANS.TextAktion5 = My.Resources.SpracheRessource.strGuV                 'GuV erstellen
        FANS.TextAktion6 = My.Resources.SpracheRessource.strZaehlerablesung     'Zählerablesungen verwalten
        FANS.TextAktion7 = My.Resources.SpracheRessource.strBerichte            'verschiedene Berichte anzeigen
        FANS.TextAktion8 = My.Resources.SpracheRessource.strAbrechnungen        'Abrechnung verschicken

        FANS.GroupAnsichtDrucken = False
        FANS.Titel = My.Resources.SpracheRessource.strFahrzeugVerwaltung

        ' Editing starts off. Module numbers without a case, and cases 0 and 5, leave the edit
        ' group switched off.
        FANS.GroupEditieren = False

        Select Case MInt_ModulNummer
            Case 0
                FANS.GroupEditieren = False
            Case 1 'Stammdaten verwalten     
                FANS.GroupEditieren = True

                FANS.GroupEditierenNeu = True
                FANS.GroupEditierenHinzufuegen = True
                FANS.TextNeu = "neues Fahrzeug beginnen"
                FANS.TextHinzufuegen = "Fahrzeug hinzufügen"

                FANS.TextAendern = "Fahrzeug ändern"
                FANS.TextLoeschen = "Fahrzeug löschen"
                ' Change and delete are offered only while MBoo_AenderungsModus is True, that is,
                ' while a record is being changed.
                FANS.GroupEditierenAendern = MBoo_AenderungsModus
                FANS.GroupEditierenLoeschen = MBoo_AenderungsModus

            Case 2
                FANS.GroupEditierenNeu = True
                FANS.GroupEditierenHinzufuegen = True

                FANS.GroupEditieren = True
                FANS.TextNeu = "neue Anschaffungskosten beginnen"
                FANS.TextHinzufuegen = "Anschaffungskosten hinzufügen"
                FANS.TextAendern = "Anschaffungskosten ändern"
                FANS.TextLoeschen = "Anschaffungskosten löschen"
                FANS.GroupEditierenAendern = MBoo_AenderungsModus
                FANS.GroupEditierenLoeschen = MBoo_AenderungsModus

            Case 3
                FANS.GroupEditierenNeu = True
                FANS.GroupEditierenHinzufuegen = True
                FANS.GroupEditieren = True
                FANS.TextNeu = "neue Einnahmen beginnen"
                FANS.TextHinzufuegen = "Einnahmen hinzufügen"
                FANS.TextAendern = "Einnahmen ändern"
                FANS.TextLoeschen = "Einnahmen löschen"
                FANS.GroupEditierenAendern = MBoo_AenderungsModus
                FANS.GroupEditierenLoeschen = MBoo_AenderungsModus

            Case 4
                FANS.GroupEditierenNeu = True
                FANS.GroupEditierenHinzufuegen = True
                FANS.GroupEditieren = True
                'Ausgaben verwalten      ~4

                FANS.TextNeu = "neue Ausgaben beginnen"
                FANS.TextHinzufuegen = "Ausgaben hinzufügen"
                FANS.TextAendern = "Ausgaben ändern"
                FANS.TextLoeschen = "Ausgaben löschen"
                FANS.GroupEditierenAendern = MBoo_AenderungsModus
                FANS.GroupEditierenLoeschen = MBoo_AenderungsModus

            Case 5 'GuV verwalten      ~5
                FANS.GroupEditieren = False

            Case 6 'Zählerablesungen verwalten     ~6
                FANS.GroupEditierenNeu = True
                FANS.GroupEditierenHinzufuegen = True
                FANS.GroupEditieren = True
                FANS.TextNeu = "neue Zählerablesung beginnen"
                FANS.TextHinzufuegen = "Zählerablesung hinzufügen"
                FANS.TextAendern = "Zählerablesung ändern"
                FANS.TextLoeschen = "Zählerablesung löschen"
                FANS.GroupEditierenAendern = MBoo_AenderungsModus
                FANS.GroupEditierenLoeschen = MBoo_AenderungsModus

            Case 7 'alle Berichte anzeigen            ~7
                FANS.GroupEditierenNeu = True
                FANS.GroupEditierenHinzufuegen = True
                FANS.GroupEditieren = True
                FANS.TextNeu = "neue Dokumente beginnen"
                FANS.TextHinzufuegen = "Dokumente hinzufügen"
                ' Change is always off for module 7. Edit_Aendern has no branch for 7 either.
                FANS.GroupEditierenAendern = False
                FANS.TextLoeschen = "Dokumente löschen"
                FANS.GroupEditierenLoeschen = MBoo_AenderungsModus

            Case 8 'Abrechnung an Pächter verschicken   ~8
                FANS.GroupEditierenNeu = True
                FANS.GroupEditierenHinzufuegen = True
                FANS.GroupEditieren = True
                FANS.TextNeu = "neue Abrechnung beginnen"
                FANS.TextHinzufuegen = "Abrechnung hinzufügen"

                FANS.TextAendern = "Abrechnung ändern"
                FANS.TextLoeschen = "Abrechnung löschen"
                FANS.GroupEditierenAendern = MBoo_AenderungsModus
                FANS.GroupEditierenLoeschen = MBoo_AenderungsModus
        End Select


        Hauptmenue_MDIForm.SetMode(FANS)

    End Sub

    ''' <summary>
    ''' Removes the same tab page that Load registered. The splitter is saved under the section and
    ''' key that Load reads back.
    ''' </summary>
    Private Sub Fahrzeug_Verwaltung_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        TabSteuerungRemove(pForm, tp)
        SplittingSave("FuhrparkVerwaltung", "SplitterDistanz1", SplitContainer1.SplitterDistance)
    End Sub

    Private Sub Fahrzeug_Verwaltung_Load(sender As Object, e As EventArgs) Handles Me.Load

        pForm = TabSteuerung(pForm, Me, tp)
        OKON()

        ' The table names must match those in SpaltenBreite_speichern, or saved widths are not
        ' found.
        SpaltenBreite_laden()
        Info_Zeile("DEBUG", "--- Fuhrpark-Verwaltung wurde aufgerufen ---", "", False)

        ' Section and key must stay equal to the ones saved in FormClosing.
        SplitContainer1.SplitterDistance = SplittingCheck(150, "FuhrparkVerwaltung", "SplitterDistanz1")

        WindowState = FormWindowState.Maximized
        Fenster_ausschalten()

        Waehrungen_auflisten()

        ' MBoo_Update stays False until the vehicles are listed. It is set True only afterwards.
        MBoo_Update = False

        dtpKaufdaum.Value = Now()

        ' MBoo_Fuhrpark_suchen is True only while the database is opened and the vehicles are
        ' listed.
        MBoo_Fuhrpark_suchen = True
        ' GSQLServer is shared. This call sets the connection that the edit actions below pass on,
        ' and the address buttons restore it after using the address database.
        GSQLServer = Fuhrpark_Datenbank_oeffnen(False, LvProtokoll, False)
        Dim BooErg As Boolean = Stammdaten_auflisten()
        MBoo_Save = True
        MBoo_Update = True


        'Alle Jahre auflisten, für die Verzeichnisse angelegt wurden 
        cboJahr.Items.Clear()
        Dim theIndex As Integer = 0
        Dim SetIndex As Integer
        Dim i As Integer = 1990
        ' Checks every year from 1990 through 2058 inclusive. A year is listed only if its folder
        ' exists under the path of the current client.
        Do
            If Pfad_Test(GStr_Pfad & FIMANMandant.GStr_Mandant_Name & "\" & Trim(CStr(i)), False) = True Then
                cboJahr.Items.Add(Trim(Str(i)))
                theIndex = theIndex + 1
                If Trim(Str(i)) = FIMANParameter.GStr_BuchungsJahr Then SetIndex = theIndex
            End If
            i = i + 1
        Loop Until i > 2058

        ' The year box starts empty, so MStr_gewaehltes_Jahr is "" and the purchase list first
        ' shows all years.
        cboJahr.Text = ""
        MStr_gewaehltes_Jahr = cboJahr.Text

        MBoo_Fuhrpark_suchen = False

        'hotfix für info rechts?
        MInt_ModulNummer = 1


        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Fuhrpark")
        ' Module 1 (master data) is set before SetMode, so the screen opens with vehicle editing
        ' active.
        MInt_ModulNummer = 1
        Fuhrpark_Verwaltung_SetMode()
        ' Stores the time of this call under "FuhrparkAufruf".
        Aufgaben_in_Reg_schreiben("FuhrparkAufruf", Now())
        OKOFF()
    End Sub

    Private Sub Waehrungen_auflisten()
        Waehrung_Standard_DM_EUR(cboWaehrungStammdaten)
        Waehrung_Standard_DM_EUR(cboWaehrungAnschaffungen)
        Waehrung_Standard_DM_EUR(CboWaehrungAusgaben)
        Waehrung_Standard_DM_EUR(CboWaehrungEinnahmen)
    End Sub

    Private Sub SpaltenBreite_laden()

        SpaltenBreite_laden_Tabelle("FahrzeugeZaehler", LvZaehler)
        SpaltenBreite_laden_Tabelle("FahrzeugeAusgaben", LvAusgaben)
        SpaltenBreite_laden_Tabelle("FahrzeugeEinnahmen", LvEinnahmen)
        SpaltenBreite_laden_Tabelle("FahrzeugeAnschaffungen", LvAnschaffungen)

    End Sub

    Public Sub SpaltenBreite_speichern()
        SpaltenBreite_speichern_Tabelle("FahrzeugeZaehler", LvZaehler)
        SpaltenBreite_speichern_Tabelle("FahrzeugeAusgaben", LvAusgaben)
        SpaltenBreite_speichern_Tabelle("FahrzeugeEinnahmen", LvEinnahmen)
        SpaltenBreite_speichern_Tabelle("FahrzeugeAnschaffungen", LvAnschaffungen)
    End Sub

    Public Sub Fenster_ausschalten()

    End Sub

    Public Sub FarbenFestlegen()
        DoubleBuffered = True

        HintergrundAnpassungForm(Me, FormArt.Eingabe)
        SchriftanpassungenAlle(Me, FormArt.Eingabe)

        ListBoxAnpassung(LvFahrzeuge, True, FormArt.Eingabe, BorderStyle.None, FormName.Eingabe)
        ListViewAnpassung(LvZaehler, False, FormArt.Eingabe, False, False, FormName.Uebersicht)
        ListViewAnpassung(LvAusgaben, False, FormArt.Eingabe, False, False, FormName.Uebersicht)
        ListViewAnpassung(LvEinnahmen, False, FormArt.Eingabe, False, False, FormName.Uebersicht)
        ListViewAnpassung(LvAnschaffungen, False, FormArt.Eingabe, False, False, FormName.Uebersicht)

        Schriftanpassung(LvFahrzeuge, FormName.Eingabe)
        Schriftanpassung(LvZaehler, FormName.Eingabe)
        Schriftanpassung(LvAusgaben, FormName.Eingabe)
        Schriftanpassung(LvEinnahmen, FormName.Eingabe)
        Schriftanpassung(LvAnschaffungen, FormName.Eingabe)

        PanelAnpassung(PanStammdaten, FormArt.Eingabe, BorderStyle.None)
        PanelAnpassung(PanAnschaffung, FormArt.Eingabe, BorderStyle.None)
        PanelAnpassung(PanAusgabe, FormArt.Eingabe, BorderStyle.None)
        PanelAnpassung(PanBerichte, FormArt.Eingabe, BorderStyle.None)
        PanelAnpassung(PanEinnahmen, FormArt.Eingabe, BorderStyle.None)
        HintergrundAnpassungControl(TabPage1, FormArt.Eingabe)

    End Sub

    ''' <summary>
    ''' Closing is refused while a calculation runs. The user is told to wait instead.
    ''' </summary>
    Public Sub Modul_beenden()
        If MBoo_Berechnung_laeuft = False Then
            Close()
        Else
            Agenten_Speak("Fuhrparkverwaltung", "Es läuft noch eine Berechnung. Bitte auf das Berechnungsende warten.", True, True, AgentenSpeakIcons.Information)
        End If
    End Sub


#End Region


    Private Sub btnAdresse_Click(sender As Object, e As EventArgs) Handles btnAdresse.Click
        txtHaendler.Text = Adressschluessel_auswaehlen()
    End Sub

    ''' <summary>
    ''' Dispatches by MInt_ModulNummer. Modules 0 and 7 do nothing, and 5 and 8 call Noch_Nicht.
    ''' </summary>
    Public Sub Edit_Neu()
        Select Case MInt_ModulNummer
            Case 0
            Case 1
                Stammdaten_neu()
            Case 2
                Anschaffungen_neu()
            Case 3
                Einnahmen_neu()
            Case 4
                Ausgaben_neu()
            Case 5
                Noch_Nicht()
            Case 6
                Zaehler_neu()
            Case 7
            Case 8
                Noch_Nicht()
        End Select

    End Sub

    Public Sub Edit_Hinzufuegen()
        Select Case MInt_ModulNummer
            Case 0
            Case 1
                Stammdaten_add()
            Case 2
                Anschaffungen_hinzufuegen()
            Case 3
                Einnahmen_hinzufuegen(GSQLServer)
            Case 4
                Ausgaben_hinzufuegen(GSQLServer)
            Case 5
                Noch_Nicht()
            Case 6
                Zaehler_hinzufuegen()
            Case 7
            Case 8
                Noch_Nicht()
        End Select
    End Sub

    ''' <summary>
    ''' No branch for module 7, so change does nothing there.
    ''' </summary>
    Public Sub Edit_Aendern()
        Select Case MInt_ModulNummer
            Case 0
            Case 1
                Stammdaten_aendern()
            Case 2
                Anschaffungen_aendern()
            Case 3
                Einnahmen_aendern(GSQLServer)
            Case 4
                Ausgaben_aendern(GSQLServer)
            Case 5
                Noch_Nicht()
            Case 6
                Zaehler_aendern()
            Case 8
                Noch_Nicht()
        End Select
    End Sub

    ''' <summary>
    ''' Dispatches by MInt_ModulNummer. Modules 0 and 7 run nothing.
    ''' </summary>
    Public Sub Edit_Loeschen()
        Select Case MInt_ModulNummer
            Case 0
            Case 1
                Stammdaten_loeschen(GSQLServer)
            Case 2
                Anschaffungen_loeschen(GSQLServer)
            Case 3
                Einnahmen_loeschen(GSQLServer)
            Case 4
                Ausgaben_loeschen(GSQLServer)
            Case 5
                Noch_Nicht()
            Case 6
                Zaehler_loeschen(GSQLServer)
            Case 8
                Noch_Nicht()
        End Select
    End Sub

    ''' <summary>
    ''' The save runs first, then the input fields are reset. The list is refilled last, for the
    ''' selected year, so the new purchase appears.
    ''' </summary>
    Private Sub Anschaffungen_hinzufuegen()
        TxtAnschaffungAdresse.Refresh()
        MBoo_Suchbegriff_aendern = True
        Sichern_Fuhrpark_Anschaffungen(True, GSQLServer)
        MBoo_Änderung_Stamm = False
        MBoo_Neusatz_Stamm = True
        Anschaffungen_neu()
        If TxtAnschaffungAdresse.Visible Then TxtAnschaffungAdresse.Focus()
        ' Set to False again after Anschaffungen_neu. Whatever that call leaves in it, the form
        ' ends outside change mode.
        MBoo_Änderung_Stamm = False

        Liste_fuellen_Fuhrpark_Anschaffungen(GSQLServer, True, MStr_gewaehltes_Jahr)
    End Sub

    ''' <summary>
    ''' Lists the purchases of the current vehicle, for one year or for all years when LStr_Jahr is
    ''' "". Only one total is set in the result: GesamtAnschaffungen for all years,
    ''' JahresAnschaffungen for one year. Every other total stays 0.
    ''' </summary>
    Public Function Liste_fuellen_Fuhrpark_Anschaffungen(ByVal LSQLServer As SQLDatenbank, _
                                                         ByVal LBoo_Auflisten As Boolean, _
                                                         ByVal LStr_Jahr As String) As FIMANFuhrparkSummen
        Dim LIn_anzahl As Integer
        Dim LDou_Summe As Double
        Dim LDou_zeile As Double

        Dim Result As New FIMANFuhrparkSummen With {
            .Jahr = "",
            .GesamtEinnahmen = 0,
            .GesamtAusgaben = 0,
            .GesamtUeberschuss = 0,
            .JahresEinnahmen = 0,
            .JahresAusgaben = 0,
            .JahresUeberschuss = 0
        }


        ' With no vehicle selected (number 0 or less), nothing is listed, the labels keep their
        ' text and all totals come back as 0.
        If MInt_Fuhrpark_Nummer > 0 Then
            OKON()
            If LBoo_Auflisten Then LvAnschaffungen.Items.Clear()
            Info_Zeile("INFO", "Die Anschaffungen werden geladen", "", False)

            Dim Fuhrparkanschaffungen As List(Of FIMANFuhrparkAnschaffungen) _
                = FIMANFuhrparkAnschaffungen.readListeNrFuhrpark(
                    MInt_Fuhrpark_Nummer,
                    LSQLServer,
                    GMandant)

            ' With no purchases, the list stays empty and the labels show a sum of 0.
            If Fuhrparkanschaffungen.Count > 0 Then
                For Each fa In Fuhrparkanschaffungen
                    ' The year filter compares the four-digit year of DATUM_FORDERUNG with
                    ' LStr_Jahr as text, so a claim dated 15.03.2021 is kept only for "2021". An
                    ' empty LStr_Jahr keeps every purchase.
                    If LStr_Jahr = "" Or Format(fa.DATUM_FORDERUNG, "yyyy") = LStr_Jahr Then
                        Dim lvw As New ListViewItem(fa.Adresse)
                        lvw.SubItems.Add(Format(fa.DATUM_FORDERUNG, "dd.MM.yyyy"))
                        lvw.SubItems.Add(Zahlformat(fa.VERBINDLICHKEIT, ZAHLFORMAT_ART.Standard, False, False, 2))
                        ' Remarks are cut to 40 characters for the list. The full text is not
                        ' shown here.
                        lvw.SubItems.Add(LeftS(fa.ANMERKUNGEN, 40))
                        ' The record number is kept in the Tag to find the purchase again when a
                        ' row is chosen.
                        lvw.Tag = fa.Nr
                        lvw.ToolTipText = fa.Adresse
                        LvAnschaffungen.Items.Add(lvw)

                        LIn_anzahl = LIn_anzahl + 1
                    End If

                    ' The total uses the same filter as the rows above, so the sum always matches
                    ' the listed rows. For example, 1.200,00 plus 800,50 shows 2.000,50.
                    If LStr_Jahr = "" Or Format(fa.DATUM_FORDERUNG, "yyyy") = LStr_Jahr Then
                        LDou_zeile = fa.VERBINDLICHKEIT
                        LDou_Summe = LDou_Summe + LDou_zeile
                    End If
                Next
            End If

            ' The total is shown with two decimals.
            lblSummeAnschaffungen.Text = Zahlformat(LDou_Summe, ZAHLFORMAT_ART.Standard, False, False, 2)

            Select Case LStr_Jahr
                Case ""
                    lblJahr_Anschaffungen.Text = "(Gesamt)"
                    Result.GesamtAnschaffungen = LDou_Summe
                Case Else
                    lblJahr_Anschaffungen.Text = "(" & LStr_Jahr & ")"

                    Result.JahresAnschaffungen = LDou_Summe
            End Select

        End If

        Info_Zeile("", "", "", False)
        OKOFF()

        Return Result
    End Function


End Class
