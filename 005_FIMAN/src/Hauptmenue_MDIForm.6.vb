Imports FIMANHost
Imports FIMANHelper
Imports FIMAN.FIMAN_Helper
Imports FIMAN.FIMAN_Konstante
Imports System.Globalization
Imports System.Threading
Imports System.Speech.Recognition

Partial Public Class Hauptmenue_MDIForm
    Inherits System.Windows.Forms.RibbonForm

    'Member für Sprachsteuerung

    Private Sub TimerStatusLeiste_Tick(sender As System.Object, e As System.EventArgs)
    End Sub


    ''' <summary>
    ''' Generic edit buttons pass an Auswahl code to editModul_Name_Ribbon_Click. The module buttons
    ''' further down instead send command words to KI.Chat_Eingabe, the same entry point used by the
    ''' status text box and by speech commands.
    ''' </summary>
    Private Sub rbExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        editModul_Name_Ribbon_Click(Auswahl.E0EXIT)
    End Sub

    Private Sub rbNeu_Click(sender As Object, e As EventArgs) Handles rbNeu.Click
        editModul_Name_Ribbon_Click(Auswahl.E1NEU)
    End Sub

    Private Sub rbHinzufuegen_Click(sender As Object, e As EventArgs) Handles rbHinzufuegen.Click
        editModul_Name_Ribbon_Click(Auswahl.E2HINZUFUEGEN)
    End Sub

    Private Sub rbAendern_Click(sender As Object, e As EventArgs) Handles rbAendern.Click
        editModul_Name_Ribbon_Click(Auswahl.E3AENDERN)
    End Sub

    Private Sub rbLoeschen_Click(sender As Object, e As EventArgs) Handles rbLoeschen.Click
        editModul_Name_Ribbon_Click(Auswahl.E4LOESCHEN)
    End Sub

    Private Sub rbAktualisieren_Click(sender As Object, e As EventArgs) Handles rbAktualisieren.Click
        editModul_Name_Ribbon_Click(Auswahl.E20AKTUALISIEREN)
    End Sub

    Private Sub rbDrucken_Click(sender As Object, e As EventArgs) Handles rbDrucken.Click
        editModul_Name_Ribbon_Click(Auswahl.E19DRUCKEN)
    End Sub
    Private Sub rbAktion1_Click(sender As Object, e As EventArgs) Handles rbAktion1.Click
        editModul_Name_Ribbon_Click(Auswahl.E5LVSOFORTANZEIGE)
    End Sub

    Private Sub rbAktion2_Click(sender As Object, e As EventArgs) Handles rbAktion2.Click
        editModul_Name_Ribbon_Click(Auswahl.E6LVDETAILANZEIGE)
    End Sub

    Private Sub rbAktion3_Click(sender As Object, e As EventArgs) Handles rbAktion3.Click
        editModul_Name_Ribbon_Click(Auswahl.E7LVABSCHLUSSANZEIGE)
    End Sub

    Private Sub rbAktion4_Click(sender As Object, e As EventArgs) Handles rbAktion4.Click
        editModul_Name_Ribbon_Click(Auswahl.E8LVOHNEABSCHLUSSANZEIGE)
    End Sub

    Private Sub rbAktion5_Click(sender As Object, e As EventArgs) Handles rbAktion5.Click
        editModul_Name_Ribbon_Click(Auswahl.E9LVMITSALDENANZEIGE)
    End Sub

    Private Sub rbAktion6_Click(sender As Object, e As EventArgs) Handles rbAktion6.Click
        editModul_Name_Ribbon_Click(Auswahl.E10LVOHNESALDENANZEIGE)
    End Sub

    Private Sub rbAktion7_Click(sender As Object, e As EventArgs) Handles rbAktion7.Click
        editModul_Name_Ribbon_Click(Auswahl.E11LVKONTOAUSZUGANZEIGE)
    End Sub

    Private Sub rbAktion8_Click(sender As Object, e As EventArgs) Handles rbAktion8.Click
        editModul_Name_Ribbon_Click(Auswahl.E12LVSACHKONTENBUECHER)
    End Sub

    Private Sub rbAktion9_Click(sender As Object, e As EventArgs) Handles rbAktion9.Click
        editModul_Name_Ribbon_Click(Auswahl.E13LVJAHRSUEBERSICHT)
    End Sub

    Private Sub rbAktion10_Click(sender As Object, e As EventArgs) Handles rbAktion10.Click
        editModul_Name_Ribbon_Click(Auswahl.E14LVMONATSUEBERSICHT)
    End Sub

    Private Sub rbAktion11_Click(sender As Object, e As EventArgs) Handles rbAktion11.Click
        editModul_Name_Ribbon_Click(Auswahl.E15LVQUARTALSANZEIGE)
    End Sub

    Private Sub rbAktion12_Click(sender As Object, e As EventArgs) Handles rbAktion12.Click
        editModul_Name_Ribbon_Click(Auswahl.E16LVSAHLWERT)
    End Sub

    Private Sub rbEinstellungen_Click(sender As Object, e As EventArgs) Handles rbEinstellungen.Click
        editModul_Name_Ribbon_Click(Auswahl.E17EINSTELLUNGEN)
    End Sub

    Private Sub rbHilfe_Click(sender As Object, e As EventArgs) Handles rbHilfe.Click
        editModul_Name_Ribbon_Click(Auswahl.E18HELP)
    End Sub


    ''' <summary>
    ''' The word sent is one a user could also type into tssTextbox or speak. Changing it here
    ''' changes only what this button sends, not typed or spoken input.
    ''' </summary>
    Private Sub rbBuchen_Click(sender As Object, e As EventArgs) Handles rbBuchen.Click
        KI.Chat_Eingabe("buchen")
    End Sub

    '20.09.2017
    Private Sub rbVorbuchungen_Click(sender As Object, e As EventArgs) Handles rbVorbuchungen.Click
        KI.Chat_Eingabe("vorbuchen")
    End Sub

    Private Sub rbDauerbuchungen_Click(sender As Object, e As EventArgs) Handles rbDauerbuchungen.Click
        KI.Chat_Eingabe("dauerbuchen")
    End Sub

    '20.09.2017
    Private Sub rbVermoegensspiegel_Click(sender As Object, e As EventArgs) Handles rbVermoegensspiegel.Click
        KI.Chat_Eingabe("vermögensspiegel")
    End Sub


    Private Sub rbSaldenliste_Click(sender As Object, e As EventArgs) Handles rbSaldenliste.Click
        KI.Chat_Eingabe("saldenliste")
    End Sub

    Private Sub rbJournal_Click(sender As Object, e As EventArgs) Handles rbJournal.Click
        KI.Chat_Eingabe("journal")
    End Sub

    Private Sub rbKassenbuch_Click(sender As Object, e As EventArgs) Handles rbKassenbuch.Click
        KI.Chat_Eingabe("kassenbuch")
    End Sub

    Private Sub rbKontenplan_Click(sender As Object, e As EventArgs) Handles rbKontenplan.Click
        KI.Chat_Eingabe("kontenplan")
    End Sub

    Private Sub rbOPK_Click(sender As Object, e As EventArgs) Handles rbOPK.Click
        KI.Chat_Eingabe("opk")
    End Sub

    Private Sub rbOPD_Click(sender As Object, e As EventArgs) Handles rbOPD.Click
        KI.Chat_Eingabe("opd")
    End Sub


    Private Sub rbAfa_Click(sender As Object, e As EventArgs) Handles rbAfa.Click
        KI.Chat_Eingabe("afa")
    End Sub
    '17.09.2017
    Private Sub rbBudget_Click(sender As Object, e As EventArgs) Handles rbBudget.Click
        KI.Chat_Eingabe("budget")
    End Sub


    Private Sub rbGrafischeDarstellung_Click(sender As Object, e As EventArgs) Handles rbGrafischeDarstellung.Click
        KI.Chat_Eingabe("statistik")
    End Sub

    '20.11.2016 New !
    Private Sub rbErfolgskonten_Click(sender As Object, e As EventArgs) Handles rbErfolgskonten.Click
        KI.Chat_Eingabe("vergleicherfolgskonten")
    End Sub

    Private Sub rbSteuersaetze_Click(sender As Object, e As EventArgs) Handles rbSteuersaetze.Click
        KI.Chat_Eingabe("steuersätze")
    End Sub

    Private Sub rbMonatsabschluss_Click(sender As Object, e As EventArgs) Handles rbMonatsabschluss.Click
        KI.Chat_Eingabe("monatsabschluss")
    End Sub

    Private Sub rbSystemkonten_Click(sender As Object, e As EventArgs) Handles rbSystemkonten.Click
        KI.Chat_Eingabe("systemkonten")
    End Sub

    '22.11.2016
    '17.05.2017
    Private Sub rbBilanzkennzahlen_Click(sender As Object, e As EventArgs) Handles rbBilanzkennzahlen.Click
        KI.Chat_Eingabe("bilanzkennzahlen")
    End Sub

    Private Sub rbBilanzgliederung_Click(sender As Object, e As EventArgs) Handles rbBilanzgliederung.Click
        KI.Chat_Eingabe("bilanzgliederung")
    End Sub

    '21.09.2017
    Private Sub rbZwischenbilanz_Click(sender As Object, e As EventArgs) Handles rbZwischenbilanz.Click
        KI.Chat_Eingabe("zwischenBilanz")
    End Sub

    Private Sub rbJahresabschluss_Click(sender As Object, e As EventArgs) Handles rbJahresabschluss.Click
        KI.Chat_Eingabe("sbk")
    End Sub

    Private Sub rbBoerseHeute_Click(sender As Object, e As EventArgs) Handles rbBoerseHeute.Click
        KI.Chat_Eingabe("heute")
    End Sub

    Private Sub rbOnlineKurse_Click(sender As Object, e As EventArgs) Handles rbOnlineKurse.Click
        ' The progress panel is handed over with sichtbar set to False, and the protocol writes
        ' into LvProtokoll as an OnlineKurse protocol.
        Dim LPAV_Verlaufsanzeige As New Verlaufsanzeige
        LPAV_Verlaufsanzeige.PanelName = panVerlaufsanzeige
        LPAV_Verlaufsanzeige.sichtbar = False
        Dim LProt_Protokoll As New FIMANProtokoll
        LProt_Protokoll.LvProtokoll = LvProtokoll
        LProt_Protokoll.Protokoll_Art = FIMANProtokoll.Art.OnlineKurse
        LProt_Protokoll.LBoo_Fenster_nach_vorne_bringen = True
        LProt_Protokoll.PanVerlaufsanzeige = LPAV_Verlaufsanzeige

        ' Logged with status DEBUG before the update starts; the text names form, button and event
        ' for tracing.
        Hauptprotokoll_anzeigen("DEBUG", LProt_Protokoll, "DEBUG:" & NameOf(Hauptmenue_MDIForm) & "/" & NameOf(rbOnlineKurse) & "/" & NameOf(Click) & ".", AgentenSpeakIcons.HERE_IS_YOUR_OPINION)
        ' The progress bar and both labels are new controls that are not placed on this form here.
        Dim PV_Progressbar As New Progressbar_OnVista
        PV_Progressbar.Pb_ProgressBar = New ProgressBar
        PV_Progressbar.Lbl_InfoText = New Label
        PV_Progressbar.Lbl_Pfad_Anzeige = New Label
        Internet_Updates_aufrufen(AufrufArt.NoFenster, WebBrowser1, False, LProt_Protokoll, LvImportListe, False, FIMANDatenbank.GSQLServer, False, BtnAbbrechen, PV_Progressbar)

    End Sub


    Private Sub rbBoersenGlobus_Click(sender As Object, e As EventArgs) Handles rbBoersenGlobus.Click
        WeltKarte_aufrufen("")
    End Sub


    Private Sub rbInternetTV_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub rbKursliste_Click(sender As Object, e As EventArgs) Handles rbKursliste.Click
        Aktien_Kursliste_aufrufen()
    End Sub

    Private Sub rbKursverwaltung_Click(sender As Object, e As EventArgs) Handles rbKursverwaltung.Click
        KI.Chat_Eingabe("kursverwaltung")
    End Sub

    Private Sub rbDepotverwaltung_Click(sender As Object, e As EventArgs) Handles rbDepotverwaltung.Click
        KI.Chat_Eingabe("depotverwaltung")
    End Sub

    Private Sub rbKursFavoriten_Click(sender As Object, e As EventArgs) Handles rbKursFavoriten.Click
        KI.Chat_Eingabe("favoriten")
    End Sub

    Private Sub rbManuellImport_Click(sender As Object, e As EventArgs) Handles rbManuellImport.Click
        KI.Chat_Eingabe("import")
    End Sub


    '01.10.2016 New
    Private Sub rbNewsVerwalten_Click(sender As Object, e As EventArgs) Handles rbNewsVerwalten.Click
        KI.Chat_Eingabe("newsverwalten")
    End Sub

    '01,10,2016 New:
    Private Sub rbNewsMelden_Click(sender As Object, e As EventArgs) Handles rbNewsMelden.Click
        Try
            KI.Chat_Eingabe("newsmelden")

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "rbNewsMelden_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub

    '14.07.2016 New
    Private Sub rbKursvergleich_Click(sender As Object, e As EventArgs) Handles rbKursvergleich.Click
        KI.Chat_Eingabe("chartvergleich")
    End Sub

    Private Sub rbWachstumswerte_Click(sender As Object, e As EventArgs) Handles rbWachstumswerte.Click
        Wachstumswerte_aufrufen()
    End Sub

    Private Sub rbKI_Click(sender As Object, e As EventArgs) Handles rbKI.Click
        KI.Chat_Eingabe("ki")
    End Sub

    Private Sub rbOnlineBanking_Click(sender As Object, e As EventArgs) Handles rbOnlineBanking.Click
        KI.Chat_Eingabe("banking")
    End Sub

    Private Sub rbBankDatenbank_Click(sender As Object, e As EventArgs) Handles rbBankDatenbank.Click
        KI.Chat_Eingabe("datenbank")
    End Sub

    '26.10.2018
    Private Sub rbBankkontenVerwalten_Click(sender As Object, e As EventArgs) Handles rbBankkontenVerwalten.Click
        KI.Chat_Eingabe("bankkonten")
    End Sub


    '06.10.2018 NEW()
    Private Sub rbImmobilienVerwalten_Click(sender As Object, e As EventArgs) Handles rbImmobilienVerwalten.Click
        KI.Chat_Eingabe("immobilienverwaltung")
    End Sub


    Private Sub rbFuhrparkVerwalten_Click(sender As Object, e As EventArgs) Handles rbFuhrparkVerwalten.Click
        KI.Chat_Eingabe("auto")
    End Sub

    '24.08.2017
    Private Sub rbSpeichern_Click(sender As Object, e As EventArgs) Handles rbSpeichern.Click
        KI.Chat_Eingabe("speichern")
    End Sub

    '29.01.2017
    Private Sub rbKurzKontenplan_Click(sender As Object, e As EventArgs) Handles rbKurzKontenplan.Click
        KI.Chat_Eingabe("kurzkontenplan")
    End Sub


    Private Sub rbHilfeRibbon_Click(sender As Object, e As EventArgs) Handles rbHilfeRibbon.Click
        KI.Chat_Eingabe("onlinehilfe")
    End Sub

    Private Sub roEnde_Click(sender As Object, e As EventArgs) Handles roEnde.Click
        '09.10.2016
        KI.Chat_Eingabe("programmende")
    End Sub

    Private Sub roSystemsteuerung_Click(sender As Object, e As EventArgs) Handles roSystemsteuerung.Click
        KI.Chat_Eingabe("einstellungen")
    End Sub


    '19.12.2016
    Private Sub rbWirtschaftsdatenbank_Click(sender As Object, e As EventArgs) Handles rbWirtschaftsdatenbank.Click
        KI.Chat_Eingabe("wirtschaftsdatenbank")
    End Sub


    '19.12.2016
    Private Sub rbInternet_Click(sender As Object, e As EventArgs) Handles rbInternet.Click
        KI.Chat_Eingabe("internet")
    End Sub

    '25.10.2017
    Private Sub rbProgrammUpdates_Click(sender As Object, e As EventArgs) Handles rbProgrammUpdates.Click
        '22.12.2017
        KI.Chat_Eingabe("update")
    End Sub

    '28.06.2019 NEW()
    Private Sub rbStammdaten_Click(sender As Object, e As EventArgs) Handles rbStammdaten.Click
        KI.Chat_Eingabe("stammdaten")
    End Sub

    '28.06.2019 NEW()
    Private Sub rbAdressen_Click(sender As Object, e As EventArgs) Handles rbAdressen.Click
        KI.Chat_Eingabe("adressenliste")
    End Sub



    Private Sub rbTermine_Click(sender As Object, e As EventArgs) Handles rbTermine.Click
        '02.07.2019 
        KI.Chat_Eingabe("terminverwaltung")
    End Sub

    Private Sub rbRente_Click(sender As Object, e As EventArgs) Handles rbRente.Click

        ' Reuses the menu item handler, passing the ribbon sender and arguments through unchanged.
        MöglicherRentenaufbauToolStripMenuItem_Click(sender, e)

    End Sub

    Private Sub rbSteuerZinsen_Click(sender As Object, e As EventArgs) Handles rbSteuerZinsen.Click
        SteuerZinsberechnungenToolStripMenuItem_Click(sender, e)

    End Sub

    Private Sub rbEinkommenssteuer_Click(sender As Object, e As EventArgs) Handles rbEinkommenssteuer.Click
        MiniEinkommenssteuererklärungToolStripMenuItem_Click(sender, e)

    End Sub

    Private Sub rbSkontoVergleich_Click(sender As Object, e As EventArgs) Handles rbSkontoVergleich.Click
        SkontoVergleichsRechnungToolStripMenuItem_Click(sender, e)

    End Sub

    Private Sub rbKontokorrent_Click(sender As Object, e As EventArgs) Handles rbKontokorrent.Click
        '09.01.2020 Update
        KI.Chat_Eingabe("kontokorrent")

    End Sub

    Private Sub rbDarlehensentwicklung_Click(sender As Object, e As EventArgs) Handles rbDarlehensentwicklung.Click
        '09.01.2020 Update
        KI.Chat_Eingabe("darlehensentwicklung")
    End Sub

    Private Sub rbScriptEditor_Click(sender As Object, e As EventArgs) Handles rbScriptEditor.Click
        '09.07.2020 Update
        ScriptEditor_aufrufen()

    End Sub

    Private Sub rbZugriffscode_Click(sender As Object, e As EventArgs) Handles rbZugriffscode.Click
        KI.Chat_Eingabe("top secret")

    End Sub

    Private Sub rbTaschenrechner_Click(sender As Object, e As EventArgs) Handles rbTaschenrechner.Click
        '05.02.2023 New
        KI.Chat_Eingabe("taschenrechner")

    End Sub

    ''' <summary>
    ''' Sends the same word as roSystemsteuerung_Click, so both buttons behave the same.
    ''' </summary>
    Private Sub rbProgrammeinstellungen_Click(sender As Object, e As EventArgs) Handles rbProgrammeinstellungen.Click
        '18.02.2024
        KI.Chat_Eingabe("einstellungen")

    End Sub

    Private Sub rbLizenz_Click(sender As Object, e As EventArgs) Handles rbLizenz.Click
        FIMANAktivierenToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub rbFIMANbestellen_Click(sender As Object, e As EventArgs) Handles rbFIMANbestellen.Click
        '2020-02-07
        Chat_Eingabe("registrierung")

    End Sub

    Private Sub rbInfo_Click(sender As Object, e As EventArgs) Handles rbInfo.Click
        InfoProgramm.ShowDialog()
        '14.02.2020

    End Sub

    Private Sub rbReport_Click(sender As Object, e As EventArgs) Handles rbReport.Click
        KI.Chat_Eingabe("report")
    End Sub

    '30.10.2019
    Private Sub rbRefreshAllgemein_Click(sender As Object, e As EventArgs) Handles rbRefreshAllgemein.Click
        '03.02.2023
        FIBU_Global.Menue_Update()
    End Sub

    '30.10.2019
    Private Sub rbInhaltsverzeichnis_Click(sender As Object, e As EventArgs) Handles rbInhaltsverzeichnis.Click
        Chat_Eingabe("onlinehilfe")
    End Sub

    '30.10.2019
    Private Sub rbWieBeginneIch_Click(sender As Object, e As EventArgs) Handles rbWieBeginneIch.Click
        '20.11.2019 New
        SearchToolStripMenuItem_Click(sender, e)
    End Sub

    '30.10.2019
    Private Sub rbTippDesTages_Click(sender As Object, e As EventArgs) Handles rbTippDesTages.Click
        Hilfe_Tip_des_Tages_Click()
    End Sub

    '30.10.2019
    Private Sub rbSupport_Click(sender As Object, e As EventArgs) Handles rbSupport.Click
        Chat_Eingabe("support")
    End Sub

    '24.06.2019
    Private Sub rbLogging_Click(sender As Object, e As EventArgs) Handles rbLogging.Click
        Logging_Aufrufen()
    End Sub

    ''' <summary>
    ''' Steuert die Anzeige der Infozeile: Red=Error,Yellow=Warnung,Blue=Info
    ''' </summary>
    ''' <param name="LStr_ErrorStatus">String=ERROR</param>
    ''' <param name="LStr_Text1">String</param>
    ''' <param name="LStr_Text2">String</param>
    '''<remarks>Festlegen des Farbformates
    '''    System.Drawing.Color.Yellow'kommt als erstes
    '''       System.Drawing.Color.Red''bei Error
    '''       System.Drawing.Color.Blue'bei info </remarks>
    Public Sub Info_Zeile(LStr_ErrorStatus As String, LStr_Text1 As String, Optional LStr_Text2 As String = "", Optional LBoo_ZusatzZeile_anzeigen As Boolean = False)
        ' Steps run in a fixed order: add the demo prefix, set the label, store the text for help
        ' texts and the host timer, then write the log. Because the prefix comes first, the stored
        ' and logged text carry it too. A Nothing status throws at ToUpper and ends in the outer
        ' Catch, so nothing after the prefix step is updated.
        Try
            'SHAREWARE-VERSION Hinweis einblenden
            'Test-VERSION noch x Tage

            If GEnu_Demo = ENUM_DEMO_STATUS.STATUS2DEMO Then LStr_Text1 = "SHAREWARE-VERSION ! (seit " & GStr_Installations_Datum & ") " & LStr_Text1
            ' Str puts a leading blank before positive numbers, so the text starts with " 30-Tage
            ' Test-VERSION ! ".
            If GEnu_Demo = ENUM_DEMO_STATUS.STATUS1TESTVERSION30TAGE Then LStr_Text1 = Str(30) & "-Tage Test-VERSION ! " & LStr_Text1
            If GEnu_Demo = ENUM_DEMO_STATUS.STATUS0VOLLVERSION Then LStr_Text1 = LStr_Text1

            'unabhängig von LStr_ErrorStatus immer Infozeiile füllen
            If LStr_ErrorStatus.ToUpper <> "DEBUG" Then tssInfo.Text = LStr_Text1.Replace(vbLf, "").Replace(vbCrLf, "").Replace(vbCr, "")

            '22.05.2020 New für Hilfetexte
            GStr_HinweisTextAlt = LStr_Text1

            '12.02.2021 New
            MStr_Infozeile = LStr_Text1

            If GBoo_Info_Zeile_Log Then
                ' Empty text, after any demo prefix, is never written to the log, even with
                ' GBoo_Info_Zeile_Log set; it still clears the label above.
                If LStr_Text1 <> "" Then
                    Try
                        ' A failure here shows the same status and text in the tray balloon (not
                        ' through Agenten_Speak, which writes the status line again), and the outer
                        ' Catch is not reached.
                        WriteInfoZeile_FIMAN(Konstanten.Programmname, LStr_ErrorStatus, LStr_Text1, LStr_Text2)
                        '24.06.2019 geändert

                    Catch ex As Exception
                        'Fehler bei Zugriff auf Protokolldatei
                        NotifyIcon1.BalloonTipTitle = LStr_ErrorStatus : NotifyIcon1.BalloonTipText = LStr_Text1 & " " & LStr_Text2 : NotifyIcon1.ShowBalloonTip(1000)
                    End Try 'nicht als Fehler anzeigen, keine Dauerschleife bei Fehlern !!!
                End If
            End If


            Application_DoEvents()

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Info_Zeile", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Aufruf der Icleiste sichbar: Ja oder nein
    ''' </summary>
    ''' <param name="sichtbar">Boolean</param>
    Public Sub PanLeiste_sichtbar(sichtbar As Boolean)
        Try

            panLeiste.Visible = sichtbar

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "PanLeiste_sichtbar", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Einen Parameter in der rootTab. Dieser soll sichtbar bzw. unsichtbar geschaltet werden
    ''' </summary>
    ''' <param name="ctlTab">As RibbonTab: Welches ist der Parameter</param>
    ''' <param name="sichtbar">As Boolean: Sichtbar oder unsichtbar</param>
    Public Sub RibbonTab_sichtbar(ctlTab As RibbonTab, sichtbar As Boolean)
        Try


            ctlTab.Visible = sichtbar


        Catch ex As Exception
            Fehler.Anzeige("ERROR", "RibbonTab_sichtbar", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Sichtbar einer Ribbonpanel setzen
    ''' </summary>
    ''' <param name="ctlPanel">As RibbonPanel</param>
    ''' <param name="sichtbar">As Boolean</param>
    Public Sub RibbonPanel_sichtbar(ctlPanel As RibbonPanel, sichtbar As Boolean)
        Try


            ctlPanel.Visible = sichtbar

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "RibbonPanel_sichtbar", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Ribbontab-Beschriftung Finanz-oder Haushaltsbuch
    ''' </summary>
    ''' <param name="LInt_Menues_anzeigen_FIBU_Nutzung">As Integer</param>
    Public Sub Beschriftung(LInt_Menues_anzeigen_FIBU_Nutzung As Integer)
        Try


            ' 0 selects the household-book caption and 1 the bookkeeping caption; other values
            ' leave the tab text unchanged.
            Select Case LInt_Menues_anzeigen_FIBU_Nutzung
                Case 0
                    Try

                        rtHaushaltsbuch.Text = My.Resources.SpracheRessource.strHaushaltsbuch

                    Catch ex As Exception
                        'hier nicht anzeigen, sonst Dauerschleife
                    End Try
                Case 1
                    Try

                        rtHaushaltsbuch.Text = My.Resources.SpracheRessource.strFinanzbuchhaltung

                    Catch ex As Exception

                        'hier nicht anzeigen, sonst Dauerschleife
                    End Try

            End Select


        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Beschriftung", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Anzeige der Sprache
    ''' </summary>
    ''' <param name="LInt_Sprache">As Integer : DEUTSCH=0, ENGLISCH=1</param>
    Sub Sprachanzeige(LInt_Sprache As Integer)
        Try

            ' Only 0 and 1 are handled; any other value leaves the current flag image in place.
            Select Case LInt_Sprache
                Case 0

                    Dim bm As New Bitmap(My.Resources.i_Deutschland)

                    tssSprache.Image = bm
                Case 1
                    Dim bm As New Bitmap(My.Resources.i_England)


                    tssSprache.Image = bm
            End Select

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Sprachanzeige", ex, ex.Message, True, True, False)
        End Try
    End Sub



    '22.11.2019
    Private Sub rbLagerVerwalten_Click(sender As Object, e As EventArgs) Handles rbLagerVerwalten.Click
        Lager_Verwaltung_aufrufen(LvProtokoll, False)
    End Sub


    '17.01.2020 New !
    Private Sub NotifyIcon1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick


    End Sub

    '20.04.2020
    Private Sub rbAssistent_Click(sender As Object, e As EventArgs) Handles rbAssistent.Click
        editModul_Name_Ribbon_Click(Auswahl.E21ASSISTENT)
    End Sub

    '24.05.2023
    Private Sub rbDatenbank_Click(sender As Object, e As EventArgs) Handles rbDatenbank.Click
        Datenbank_Tools_aufrufen()
    End Sub

    '10.12.2020 New
    ''' <summary>
    ''' Entwicklungsumgebung -Panel-sichtbar ?
    ''' </summary>
    Public Sub IsRunningFromIDE()

        ' Only ever sets Visible to True. Without a debugger attached, the panel keeps whatever
        ' visibility it already has.
        If System.Diagnostics.Debugger.IsAttached Then panEntwicklungsumgebung.Visible = True
    End Sub


    Private Sub Hauptmenue_MDIForm_ImeModeChanged(sender As Object, e As EventArgs) Handles Me.ImeModeChanged

    End Sub

    Private Sub TimerHost_Tick(sender As Object, e As EventArgs) Handles TimerHost.Tick
        'HInweis an den Host, welcher Nutzer im aktuellen Zeitpunkt im Menü “Aktien” eingestiegen ist:
        Transfer.User = GStr_Mandant_Name
        ' Publishes the values as of the last Info_Zeile call on every tick. MStr_Infozeile
        ' includes any demo prefix, and also DEBUG texts that never reached the label.
        Transfer.MenueName = MStr_MenueName
        Transfer.Infozeile = MStr_Infozeile

    End Sub


    Private Sub rbSchnellUpdate_Click(sender As Object, e As EventArgs) Handles rbSchnellUpdate.Click
        KI.Chat_Eingabe("schnellupdate")
    End Sub


    Private Sub RbNummernkreise_Click(sender As Object, e As EventArgs) Handles rbNummernkreise.Click
        KI.Chat_Eingabe("nummernkreise")
    End Sub


    '30.06.2023
    Private Sub rbHomebankingKontakte_Click(sender As Object, e As EventArgs) Handles rbHomebankingKontakte.Click
        Try
            KI.Chat_Eingabe("ddbackontakte")


        Catch ex As Exception
            Fehler.Anzeige("ERROR", "mnuKontakte_Verwaltung_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub


    Private Sub rbWiki_Click(sender As Object, e As EventArgs) Handles rbWiki.Click
        '06.07.2023
        KI.Chat_Eingabe("wiki")
    End Sub

    '26.11.2024
    Private Sub RbRSSFeedsVerwalten_Click(sender As Object, e As EventArgs) Handles RbRSSFeedsVerwalten.Click
        KI.Chat_Eingabe("rssfeeds")
    End Sub

    '28.11.2024
    Private Sub RibbonButton3_Click_1(sender As Object, e As EventArgs)
        Immobilien_Modul.Testform_aufrufen()
    End Sub

    '06.01.2025
    Private Sub rbTest_Click(sender As Object, e As EventArgs)
        Dim SQL As SQLDatenbank = GSQLServer
        Dim Mandant As FIMANMandant = GMandant
        FIMANWaehrungskurse.Aufruf_WährungsKurse(SQL, Mandant)

    End Sub

    '26.04.2025
    Private Sub RbRentensimulator_Click(sender As Object, e As EventArgs) Handles RbRentensimulator.Click

        KI.Chat_Eingabe("rentensimulation")

    End Sub

    '30.04.2025
    Private Sub rbKontenvergleich_Click(sender As Object, e As EventArgs) Handles rbKontenvergleich.Click
        KI.Chat_Eingabe("kontenvergleich")
    End Sub

    '12.05.2024
    Private Sub tssTextbox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tssTextbox.KeyPress
        ' BingBlogger sees every key, including Return, before the command is sent.
        BingBlogger(e)

        ' Widths are 450 on Enter, 350 as soon as a key is typed, and 150 after Return or Leave.
        ' The first key press therefore shrinks the box from 450 to 350.
        tssTextbox.Width = 350
        Dim LKeys As Integer
        LKeys = Asc(e.KeyChar)

        Select Case LKeys
            ' The KeyChar of the Enter key is carriage return, code 13, the same value as
            ' Keys.Return, so Asc can be compared with it. Empty text is sent as well.
            Case Keys.Return
                KI.Chat_Eingabe(tssTextbox.Text)

                tssTextbox.Text = ""
                tssTextbox.Width = 150
        End Select

    End Sub

    Private Sub tssTextbox_Enter(sender As Object, e As EventArgs) Handles tssTextbox.Enter
        tssTextbox.Width = 450
        StatusStrip1.Refresh()

    End Sub

    Private Sub tssTextbox_Leave(sender As Object, e As EventArgs) Handles tssTextbox.Leave
        tssTextbox.Width = 150
    End Sub

    '20.05.2024
    Private Sub tssMicro_DoubleClick(sender As Object, e As EventArgs) Handles tssMicro.DoubleClick
        MicrofonIcon_aktivieren()
    End Sub

    Public Sub MicrofonIcon_aktivieren()

        ' Only flips the flag, saves it and updates the icon; it does not start or stop the
        ' recognition engine.
        If GBoo_Microfon = False Then
            GBoo_Microfon = True
        Else
            GBoo_Microfon = False

        End If
        ' Must come before MicrofonIcon_anzeigen, which calls Parameter_laden_Microfon before
        ' reading GBoo_Microfon. The toggled value has to be stored by then, or the icon could
        ' show the old state.
        Parameter_Microfon_Speichern(NotifyIcon1)
        MicrofonIcon_anzeigen()

    End Sub

    '20.05.2024
    Public Sub MicrofonIcon_anzeigen()
        Dim LBoo_Microphone As Boolean = True

        Parameter_laden_Microfon(NotifyIcon1)

        Select Case GBoo_Microfon
            Case True
                tssMicro.Text = "ON"
                tssMicro.Image = My.Resources.micro_on2

            Case Else
                '=OFF
                tssMicro.Text = "OFF"
                tssMicro.Image = My.Resources.micro_off


        End Select

    End Sub

    '05.05.2024
    Public Sub Microfon_aktivieren()
        Dim LBoo_Microphone As Boolean = True

        ' Called before GBoo_Microfon is read, so the Select below acts on whatever this loads.
        Parameter_laden_Microfon(NotifyIcon1)

        Select Case GBoo_Microfon
            Case True

                ''Recognition von Sprache zu Text --------------------------------------------------------
                '03.05.2024
                Try
                    ' Guards the one-time setup. Without it a second call would load the grammar
                    ' again and attach recEngine_SpeechRecognized a second time, so each spoken
                    ' command would run twice.
                    If MBoo_Microfon_aktiviert = False Then


                        Info_Zeile("INFO", "Microfon wird aktiviert")

                        ' Ich benutze diese beiden Statements, um ausdrücklich eine bestimmte Sprache vorzugeben,
                        ' die den Ländereinstellungen des Betriebssystems entspricht.  Dieser Vorgang sollte im Idealfall 
                        ' automatisch erfolgen, aber dies scheint den Befürwortern von Spracherkennung nicht voll funktionsfähig. 
                        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")  ' auskommentieren, wenn Englisch gesprochen wird
                        ' These assignments change the culture of the calling thread from here on,
                        ' not only for speech. Later date and number formatting and resource
                        ' lookups on this thread also use de-DE.
                        Thread.CurrentThread.CurrentUICulture = New CultureInfo("de-DE")  ' auskommentieren, wenn Englisch gesprochen wird

                        '11.08.2024
                        ' Add commands to the recognition engine with its grammar

                        '24.04.2024 New() neu
                        Dim LChoices As New Choices()

                        ' Befehlsliste auflisten

                        Dim LList_Befehle As Dictionary(Of String, String) = Befehlsliste_ermitteln()
                        For Each kvp As KeyValuePair(Of String, String) In LList_Befehle
                            ' Only the keys become spoken phrases; the values are not used here.
                            ' Dictionary keys are unique, so no phrase is added twice.
                            LChoices.Add(New String() {kvp.Key})
                        Next

                        Dim LGrammarBuilder = New GrammarBuilder()
                        ' A grammar made of one Choices element matches exactly one whole listed
                        ' phrase, so e.Result.Text in recEngine_SpeechRecognized is always one of
                        ' these keys.
                        LGrammarBuilder.Append(LChoices)

                        'Create and load a grammar
                        Dim LGrammar = New Grammar(LGrammarBuilder)
                        ' recognizer has to hold an engine before this call. If it is Nothing, the
                        ' exception goes to the Catch below and MBoo_Microfon_aktiviert stays
                        ' False.
                        recognizer.LoadGrammar(LGrammar)

                        'Configure the input to the recognizer
                        'zusammengefasst
                        recognizer.SetInputToDefaultAudioDevice()

                        'Attach event handlers
                        ' Attach an event handler.
                        AddHandler recognizer.SpeechRecognized, AddressOf recEngine_SpeechRecognized


                        ' Begin recognition.
                        recognizer.RecognizeAsync(RecognizeMode.Multiple)
                        ' Set only after RecognizeAsync has returned. If any step above throws,
                        ' the flag stays False and the next call repeats the whole block,
                        ' including LoadGrammar and AddHandler for steps that had already
                        ' succeeded.
                        MBoo_Microfon_aktiviert = True

                        Info_Zeile("INFO", "Microfon wurde aktiviert")

                    End If
                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "Hauptmenue_MDIForm:Microfon_aktivieren", ex, ex.Message, True, True, False)
                End Try

            ' Nothing happens when the microphone is off. An engine that was already started keeps
            ' running, and its results are dropped by the GBoo_Microfon check in
            ' Sprachbefehle_ausfuehren.
            Case Else

        End Select

    End Sub

    '06.05.2024
    Sub recEngine_SpeechRecognized(sender As Object, e As SpeechRecognizedEventArgs)
        ' Forwards the recognized phrase unchanged; all filtering happens in
        ' Sprachbefehle_ausfuehren.
        Dim LStr_Befehl As String = e.Result.Text
        Sprachbefehle_ausfuehren(LStr_Befehl)
    End Sub

    '06.05.2024
    Sub Sprachbefehle_ausfuehren(LStr_Befehl As String)

        '29.06.2024
        If GBoo_Mandanten_geladen = True Then

            ' Both gates must hold. Speech results that arrive before a Mandant is loaded, or
            ' while the microphone is switched off, are discarded without a message.
            If GBoo_Microfon = True Then
                KI.Chat_Eingabe(LStr_Befehl)

            End If


        End If
    End Sub

    '09.05.2025
    Private Sub RbGrafik_Click(sender As Object, e As EventArgs) Handles RbGrafik.Click
        editModul_Name_Ribbon_Click(Auswahl.E22GRAFIK)
    End Sub
End Class
