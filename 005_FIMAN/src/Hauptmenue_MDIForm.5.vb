Imports System.Data.SqlTypes
Imports System.Timers
Imports Microsoft.VisualBasic.CompilerServices
Imports System.Web.Script.Serialization
Imports System.Threading
Imports System.Runtime.CompilerServices
Imports System.Reflection
Imports System.Data.SqlClient
Imports UserControls

Partial Public Class Hauptmenue_MDIForm
    Inherits System.Windows.Forms.RibbonForm


    ''' <summary>
    ''' Bearbeitungsfunktionen der einzelnen Module - je nach gedrücktem Kontextmenu
    ''' </summary>
    ''' <param name="Index"></param>
    ''' <remarks></remarks>
    Public Sub editModul_Name_Ribbon_Click(Index As Auswahl)

        ' The log object is built outside the Try, and of all the modules only News_Liste uses it.
        Dim Lobj_Protokoll As FIMANProtokoll = New FIMANProtokoll

        Lobj_Protokoll.LvProtokoll = LvProtokoll
        Lobj_Protokoll.Protokoll_Art = FIMANProtokoll.Art.protokoll_lesen
        Lobj_Protokoll.LBoo_Fenster_nach_vorne_bringen = True
        Lobj_Protokoll.PanVerlaufsanzeige = Verlaufsanzeige_Dummy()


        Try

            ' Index is read by the evaluation of the module that is active now, not by the ribbon
            ' that sent it. The same Index can mean different commands in different modules.
            Select Case MEnu_aktuelles_Modul
                Case Modul.OPD_Modul 'OPD-Modul   (1)
                    OPD_Ribbon_Auswertung(Index)
                Case Modul.Monatsabschluß_Modul 'Monatsabschluß-Modul   (2)
                    Monatsabschluss_Ribbon_Auswertung(Index)
                Case Modul.KONTENPLAN_Modul 'Kontenplan-Modul   (3)
                    Kontenplan_Ribbon_Auswertung(Index)
                Case Modul.KONTOAUSZUG_Modul 'Kontoauszug-Modul   (4)
                    Kontoauszug_Ribbon_Auswertung(Index)
                Case Modul.Journal_Modul 'Journal-Modul   (5)
                    Journal_Ribbon_Auswertung(Index)
                Case Modul.SALDENLISTEN_Modul 'Saldenlisten   (6)
                    Saldenliste_Ribbon_Auswertung(Index)
                Case Modul.TERMINE_Modul 'Termine-Modul   (7)
                    Termine_Ribbon_Auswertung(Index)
                Case Modul.VORBUCHUNG_Modul 'Vorbuchungen / Vorgänge planen  (8)
                    Vorbuchungen_Ribbon_Auswertung(Index)
                Case Modul.AFA_LISTE_Modul 'AfA-Liste anzeigen-Modul (9)
                    AFA_Ribbon_Auswertung(Index)
                Case Modul.STATISTIKEN_Modul 'Statistken  (10)
                    Statistiken_Ribbon_Auswertung(Index)
                Case Modul.KONTENVERGLEICH_Modul
                    Kontenvergleich_Ribbon_Auswertung(Index)
                Case Modul.VERMÖGENSSPIEGEL_MODUL
                    Vermögensspiegel_Ribbon_Auswertung(Index)
                Case Modul.FIBU_ZwischenbilanzErstellen ' einfache Zwischenbilanz (13)
                    If Index = Auswahl.beenden Then Zwischen_Bilanz_einfach.Close()

                Case Modul.OPK_Modul 'OPK-Modul  (14)
                    OPK_Ribbon_Auswertung(Index)
                Case Modul.STAMMDATEN_Modul 'Stammdatenverwaltung (15)
                    Stammdaten_Ribbon_Auswertung(Index)
                Case Modul.BUDGET_Modul 'Budget  (16)
                    Budget_Ribbon_Auswertung(Index)
                Case Modul.ERFOLGSKONTEN_MODUL
                    Erfolgskonten_Ribbon_Auswertung(Index)
                Case Modul.KONTENPLAN_ERSTELLEN 'Kontenplan exportieren (18)
                    ExportKontenplan_Ribbon_Auswertung(Index)
                Case Modul.BILANZ_VERHÄLTNISSE 'Bilanzverhältnisse (19)
                    BilanzVerhaeltnisse_Ribbon_Auswertung(Index)
                Case Modul.ONLINE_BANKING 'Überweisung (20)
                    Banking_Ribbon_Auswertung(Index)
                Case Modul.BUCHEN '(21)
                    Buchen_Ribbon_Auswertung(Index)
                Case Modul.Kassenbuch '(22)
                    Kassenbuch_Ribbon_Auswertung(Index)

                Case Modul.Analyse_Konto_Zuordnung '(23)
                Case Modul.BANKING_DB '(24)
                    Banking_DB_Ribbon_Auswertung(Index)
                Case Modul.GESAMTÜBERSICHT_ERFOLGSKONTEN
                    GesamtUebersicht_Erfolgskonten_Ribbon_Auswertung(Index)
                Case Modul.ROHBILANZ_GRAFIK ' Rohbilanz-Grafik (26)
                Case Modul.EBK
                    EBK_Ribbon_Auswertung(Index)
                Case Modul.KontenDetailsAnzeigen
                    KontenDetail_Ribbon_Auswertung(Index)
                Case Modul.WIRTSCHAFTSDATENBANK
                    Wirtschaftsdatenbank_Ribbon_Auswertung(Index)
                Case Modul.BUDGETPLANUNG
                    BudgetPlanung_Ribbon_Auswertung(Index)
                Case Modul.SBK
                    Zwischenbilanz_Ribbon_Auswertung(Index)
                Case Modul.INTERNETAPP
                    Internet_Ribbon_Auswertung(Index)
                Case Modul.Browser_WebApp
                    InternetWebView_Ribbon_Auswertung(Index)
                Case Modul.CHART
                Case Modul.BOERSE
                    KursFavoriten_Ribbon_Auswertung(Index)
                Case Modul.Auf_einen_Blick
                    AufEinenBlick_Ribbon_Auswertung(Index)
                Case Modul.TIPPS
                    Tipps_Ribbon_Auswertung(Index)
                Case Modul.Offset_Monat
                    MonatsAbschluss_Uebersicht_Ribbon_Auswertung(Index)
                Case Modul.Wiki
                    Wiki_Ribbon_Auswertung(Index)
                Case Modul.UMSATZ_S
                    Umsatzsteuer_Ribbon_Auswertung(Index)
                Case Modul.UST_Voranmeldung
                    UST_Voranmeldung_Ribbon_Auswertung(Index)
                Case Modul.Aktien_Depot
                    DepotVerwaltung_Ribbon_Auswertung(Index)
                Case Modul.Kurse_einlesen
                    Kursverwaltung_Ribbon_Auswertung(Index)
                Case Modul.Immobilien_Modul
                    Immobilien_Ribbon_Auswertung(Index)
                Case Modul.Fahrzeuge_Modul
                    Fuhrpark_Ribbon_Auswertung(Index)
                Case Modul.STAND_ERFOLGSKONTEN ' wird nicht mehr genutzt (46)

                Case Modul.Monatsabschluß_Grafik
                    MonatsabschlußGrafik_Ribbon_Auswertung(Index)
                Case Modul.News_intraday
                    Intraday_Ribbon_Auswertung(Index)

                Case Modul.News_Liste
                    Dim Protokoll_Cocoon As Verlaufsanzeige
                    Protokoll_Cocoon.PanelName = panVerlaufsanzeige
                    Protokoll_Cocoon.sichtbar = False

                    News_Ribbon_Auswertung(Me.LvImportListe, Lobj_Protokoll, False, Index, Me.WebBrowser1, BtnAbbrechen)

                Case Modul.Aktiendepot_Limits
                    Aktiendepot_Limits_Ribbon_Auswertung(Index)
                Case Modul.Vergleich_Chart
                    ChartVergleich_Ribbon_Auswertung(Index)
                Case Modul.Bilanzkennzahlen
                    Bilanzkennzahlen_Ribbon_auflisten(Index)
                Case Modul.Schlussbilanz
                    SchlussBilanz_Ribbon_Auflisten(Index)
                Case Modul.Wachstumswerte
                    Wachstumswerte_Ribbon_Auswertung(Index)
                Case Modul.OrderEingabe
                Case Modul.Weltkarte
                    Weltkarte_Ribbon_Auswertung(Index)
                Case Modul.BuchenAssi
                    BuchenAssistent_Ribbon_Auswertung(Index)
                Case Modul.Bankkonten
                    Bankkonten_Ribbon_Auswertung(Index)
                Case Modul.ScriptEditor
                    ScriptEditor_Ribbon_Auswertung(Index)
                Case Modul.Aktien_Kursliste
                    Aktien_Kursliste_Ribbon_Auswertung(Index)
                Case Modul.InternetUpdates_Ribbon
                    InternetUpdates_Ribbon_Auswertung(Index)
                Case Modul.KI
                    KI_Ribbon_Auswertung(Index)
                Case Modul.Einstellungen_Ribbon
                    Einstellungen_Auswertung(Index)
                Case Modul.Logging_Ribbon
                    ' The search text, date and list are read from the Logging form's default
                    ' instance at the moment of the click.
                    Logging_Auswertung(Index, My.Forms.Logging.txtSuchen.Text, My.Forms.Logging.dtpDatum.Value, My.Forms.Logging.LvLogging)

                Case Modul.Rentenübersicht
                    Rente.RentenUebersicht_Auswertung(Index)
                Case Modul.Rentenantrag
                    Rente.RentenSimulation_Auswertung(Index)
                Case Modul.Lager_Modul
                    Lager_Ribbon_Auswertung(Index)
                ' Modules not listed here, and the listed cases with no call, ignore the click.
                Case Else

            End Select

        Catch ex As Exception

            ' Any exception from a module's evaluation stops here and is shown to the user, so a
            ' ribbon click never passes an exception on.
            Fehler.Anzeige("ERROR", "editModul_Name_Ribbon_Click", ex.Message, True)

        End Try

    End Sub


    ''' <summary>
    ''' Mono raises Activated only for the first MDI child, so the child activated now gets its own
    ''' Activated handler run: its ribbon view and MEnu_aktuelles_Modul follow the shown child.
    ''' </summary>
    Private Sub Hauptmenue_MDIForm_MdiChildActivate(sender As Object, e As EventArgs) Handles Me.MdiChildActivate
        If ActiveMdiChild IsNot Nothing Then GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ActiveMdiChild, {EventArgs.Empty})
    End Sub

    Private Sub TabControl1_Click(sender As Object, e As EventArgs) Handles TabControl1.Click
        ' A click on the tab that is already selected does not raise SelectedIndexChanged, so it
        ' is forwarded here to bring that tab's window back in front.
        TabControl1_SelectedIndexChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Beim Wenchsel ist es wichtig, daß das ENtsprechende Window davor erscheint
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged

        If TabControl1.TabPages.Count > 0 Then
            Dim lint_anzahl As Integer

            ' The selected tab holds its window in Tag (TabSteuerung): every other child is minimized,
            ' then that child is brought in front and maximized (Mono resizes a maximized child only
            ' once it is the active one; else it kept its minimized size behind the state Maximized).
            For lint_anzahl = 0 To Me.MdiChildren.Length - 1
                If Me.MdiChildren(lint_anzahl) IsNot TabControl1.SelectedTab.Tag Then
                    Me.MdiChildren(lint_anzahl).WindowState = FormWindowState.Minimized
                End If
            Next
            For lint_anzahl = 0 To Me.MdiChildren.Length - 1
                If Me.MdiChildren(lint_anzahl) Is TabControl1.SelectedTab.Tag Then
                    Me.MdiChildren(lint_anzahl).Activate()
                    Me.MdiChildren(lint_anzahl).WindowState = FormWindowState.Maximized
                End If
            Next
            ' The ribbon follows the child now in front, also where Mono raises no MdiChildActivate.
            Hauptmenue_MDIForm_MdiChildActivate(sender, e)
        End If

    End Sub

    Friend Sub AddTabPage(ByVal tp As TabPage)

        Try

            ' The colors are set before the page is added, so the page is already styled when it
            ' is first shown.
            tp.BackColor = Color.FromArgb(37, 9, 49)
            tp.ForeColor = Color.White

            TabControl1.TabPages.Add(tp)
            ' Changing SelectedTab raises SelectedIndexChanged, which maximizes the child of this
            ' tab. That child form must already be in MdiChildren.
            TabControl1.SelectedTab = tp
            ' Mono lays a window out only in part when the program shows it again (its WindowState set
            ' while another one is in front) and leaves its tab as it was: once idle, the tab of the
            ' active window brings that window in front at full size.
            AddHandler CType(tp.Tag, Form).Activated, Sub() If Not FensterNachziehen Then FensterNachziehen = True : BeginInvoke(New MethodInvoker(AddressOf AktivesFensterZeigen))

        Catch ex As Exception

            Fehler.Anzeige("ERROR", "AddTabPage", ex, ex.Message, True)

        End Try

    End Sub

    Private FensterNachziehen As Boolean

    Private Sub AktivesFensterZeigen()
        For Each Seite As TabPage In TabControl1.TabPages
            If Seite.Tag Is ActiveMdiChild AndAlso Seite IsNot TabControl1.SelectedTab Then
                TabControl1.SelectedTab = Seite
            ElseIf Seite.Tag Is ActiveMdiChild AndAlso ActiveMdiChild.Width < Controls.OfType(Of MdiClient).Single().ClientSize.Width Then
                ActiveMdiChild.WindowState = FormWindowState.Normal
                TabControl1_SelectedIndexChanged(TabControl1, EventArgs.Empty)
            End If
        Next
        FensterNachziehen = False
    End Sub

    Friend Sub RefreshTabPage(ByVal tp As TabPage)

        Try

        Catch ex As Exception

            Fehler.Anzeige("ERROR", "RefreshTabPage", ex, ex.Message, True)

        End Try


    End Sub

    Friend Sub RemoveTabPage(ByVal tp As TabPage)

        ' Closing the main window raises each window's FormClosing before the Beenden/Abbrechen
        ' question: the tab goes only once its window (kept in Tag by TabSteuerung) has really closed.
        Dim Fenster As Form = TryCast(tp.Tag, Form)
        If Fenster Is Nothing Then
            TabControl1.TabPages.Remove(tp)
        Else
            AddHandler Fenster.FormClosed, Sub() TabControl1.TabPages.Remove(tp)
        End If

    End Sub

#Region "Menü-Funktionen"

    ''' <summary>
    ''' Menu and ribbon items hand a command word to Chat_Eingabe. Items that use the same word open
    ''' the same function, and changing a word changes which function an item opens.
    ''' </summary>
    Private Sub ProgrammeinstellungenToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("einstellungen")
    End Sub

    Private Sub HelpToolStripButton1_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("offlinehilfe")
    End Sub



    Private Sub AdressenverwaltungToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("adressenliste")
    End Sub

    Private Sub AktualisierenToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Menue_Update()
    End Sub

    Private Sub KursverwaltungToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("kursverwaltung")
    End Sub


    ''' <summary>
    ''' Zugriffscode ändern?
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ZugriffscodeÄndernToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("top secret")
    End Sub

    Private Sub SystemkontenToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("systemkonten")
    End Sub

    Private Sub DepotverwaltungToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("depotverwaltung")
    End Sub

    Private Sub VorbuchungenToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("vorbuchen")
    End Sub

    Private Sub NachrichtenMeldenToolStripMenuItem_Click(sender As Object, e As EventArgs)

        Try

            Chat_Eingabe("newsmelden")

        Catch ex As Exception

            Fehler.Anzeige("ERROR", "NachrichtenMeldenToolStripMenuItem_Click", ex, ex.Message, True)

        End Try

    End Sub

    Private Sub FIMANAktivierenToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("lizenz")
        ' The menu is refreshed after the license command has run, so any change it made is shown.
        Menue_Update()
    End Sub

    Private Sub RegistrierkarteToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("registrierung")
    End Sub

    Private Sub TippDesTagesToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("tip des tages")
    End Sub

    Private Sub Hilfe_Tip_des_Tages_Click()
        Chat_Eingabe("tip des tages")
    End Sub

    Private Sub SupportAnfordernToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("support")
    End Sub

    Private Sub IndexToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("onlinehilfe")
    End Sub

    Private Sub SearchToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("onlinehilfe")
    End Sub

    Public Sub Order1_Click()
        Chat_Eingabe("registrierung")
    End Sub

    Public Sub hilfe1_Click()
        Onlinehilfe_anzeigen("ONLINE_HILFE_Index")
    End Sub

    Private Sub MonatsabschlußToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("monatsabschluss")
    End Sub

    Private Sub DateipfadeToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("einstellungen")
    End Sub

    Private Sub WandelnVonProbeversionZurVollversionToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("shareWare")
    End Sub

    Private Sub KurseManuellImportierenToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("import")
    End Sub

    Private Sub AFAListeToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("afa")
    End Sub

    Private Sub FirmenStammdatenToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("stammdaten")
    End Sub

    Private Sub ZwischenbilanzToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("zwischenBilanz")
    End Sub

    Private Sub InternetToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("internet")
    End Sub

    Private Sub DauerbuchungenToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("dauerbuchen")
    End Sub

    Private Sub KursUpdatesAusDemInternetHerunterladenToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub BilanzKennzahlenToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("bilanzkennzahlen")
    End Sub

    Private Sub LizenzHinweisToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("lizenzhinweis")
    End Sub

    Private Sub SkontoVergleichsRechnungToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("skontoberechnung")
    End Sub

    Private Sub NachrichtenVerwaltenToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("newsverwalten")
    End Sub

    Private Sub DarlehensentwicklungToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("darlehensentwicklung")
    End Sub

    Private Sub BörseHeuteToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("heute")
    End Sub

    Private Sub KurseVergleichenIndexvergleichToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("chartvergleich")
    End Sub

    Private Sub WirtschaftsdatenbankToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("wirtschaftsdatenbank")
    End Sub

    Private Sub KursFavoritenToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("favoriten")
    End Sub

    Private Sub GrafischeEinzelDarstellungToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("statistik")
    End Sub

    ''' <summary>
    ''' Kurzkontenplan
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ToolStrip_MouseDown(sender As Object, e As MouseEventArgs)

        ' This only reacts when the bookkeeping menus are on, and only to the right mouse button.
        ' Other buttons do nothing here.
        If GBoo_Menues_anzeigen_FIBU = True Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Chat_Eingabe("kurzkontenplan")
            End If
        End If

    End Sub

    Private Sub BudgetplanungToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("budget")
    End Sub

    Private Sub TerminplanungToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("terminverwaltung")
    End Sub

    ''' <summary>
    ''' Alarmierungstermine pruefen
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles TimerTermine.Tick

        ' The counter is reset to 0 after each check, so it is always 1 here. The reminder check
        ' therefore runs on every tick of TimerTermine.
        Me.MInt_Termin_Time = Me.MInt_Termin_Time + 1

        If MInt_Termin_Time > 0 Then
            ' The date format is checked before the appointments are compared.
            Call DatumsFormat_Check()
            Call Termine_pruefen()

            Me.MInt_Termin_Time = 0
        End If

    End Sub

    Private Sub MenuProjekt_Drucken_Briefkopf_Click(sender As Object, e As EventArgs)


    End Sub

    Private Sub KontokorrentToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("kontokorrent")
    End Sub

    Private Sub MöglicherRentenaufbauToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("rentenaufbau")
    End Sub

    Private Sub SteuerZinsberechnungenToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("einkommenssteuerberechnung")
    End Sub

    Private Sub MiniEinkommenssteuererklärungToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("einkommenssteuer")
    End Sub

    Private Sub ImmobilienVerwaltungToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("immobilienerwaltung")
    End Sub

    Private Sub ReportToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("report")
    End Sub

    ''' <summary>
    ''' Dialog zum Drucken anzeigen
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub DruckerEinrichtenToolStripMenuItem_Click(sender As Object, e As EventArgs)

        Try

            ' The dialog is given the shared page settings, so changes the user accepts are held
            ' in DRUCKEN_Modul.GSet_PrintPageSettings.
            PageSetupDialog1.PageSettings = DRUCKEN_Modul.GSet_PrintPageSettings
            PageSetupDialog1.ShowDialog()

        Catch ex As Exception

            ' Errors here are shown as a plain message box rather than through Fehler.Anzeige.
            MessageBox.Show(ex.Message)

        End Try

    End Sub

    Private Sub KontenplanErstellenToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("kontenplanexport")
    End Sub

    Private Sub BilanzgliederungErstellenToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("bilanzgliederungexport")
    End Sub

#End Region

#Region "Ribbon Menü-Funktionen"

    Private Sub RibbonButton1_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("buchen")
    End Sub

    Private Sub RibbonButton2_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("vorbuchen")
    End Sub

    Private Sub RibbonButton3_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("dauerbuchen")
    End Sub

    Private Sub RibbonButton27_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("immobilienerwaltung")
    End Sub

    Private Sub OnlineBankingToolStripMenuItem1_Click_1(sender As Object, e As EventArgs)
        Chat_Eingabe("banking")
    End Sub

    Private Sub RibbonButton22_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("banking")
    End Sub

    Private Sub DatenbankToolStripMenuItem_Click_1(sender As Object, e As EventArgs)
        Chat_Eingabe("datenbank")
    End Sub

    Private Sub RibbonButton5_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("kursverwaltung")
    End Sub

    Private Sub RibbonButton6_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("depotverwaltung")
    End Sub

    Private Sub RibbonButton7_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("favoriten")
    End Sub

    Private Sub RibbonButton9_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("chartvergleich")
    End Sub

    Private Sub RibbonButton13_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("vermögensspiegel")
    End Sub

    Private Sub RibbonButton11_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("saldenliste")
    End Sub

    Private Sub RibbonButton12_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("journal")
    End Sub

    Private Sub RibbonButton19_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("kassenbuch")
    End Sub

    Private Sub RibbonButton21_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("kurzkontenplan")
    End Sub

    Private Sub RibbonButton10_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("opk")
    End Sub

    Private Sub RibbonButton14_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("opd")
    End Sub

    Private Sub RibbonButton16_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("steuersätze")
    End Sub

    Private Sub RibbonButton17_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("bilanzgliederung")
    End Sub

    Private Sub RibbonButton15_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("zwischenBilanz")
    End Sub

    Private Sub RibbonButton18_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("sbk")
    End Sub

    Private Sub RibbonButton36_Click(sender As Object, e As EventArgs)
        ' These ribbon buttons call the menu handlers, so the menu and the ribbon always send the
        ' same command.
        MöglicherRentenaufbauToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub RibbonButton38_Click(sender As Object, e As EventArgs)
        SteuerZinsberechnungenToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub RibbonButton37_Click(sender As Object, e As EventArgs)
        MiniEinkommenssteuererklärungToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub ErlöseUndAufwandsvergleichToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("vergleicherfolgskonten")
    End Sub

    Private Sub RibbonButton41_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("monatsabschluss")
    End Sub

    Private Sub RibbonButton43_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("einstellungen")
    End Sub

    Private Sub RibbonButton44_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("einstellungen")
    End Sub

    Private Sub RibbonButton34_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("adressenliste")
    End Sub

    Private Sub RibbonButton33_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("terminverwaltung")
    End Sub

    Private Sub RibbonButton46_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("import")
    End Sub

    Private Sub RibbonButton45_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("newsverwalten")
    End Sub

    Private Sub RibbonButton47_Click(sender As Object, e As EventArgs)
        Try
            ' Errors from the news report command are caught and logged here, the same way as in
            ' the matching menu item.
            Chat_Eingabe("newsmelden")
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "RibbonButton47_Click", ex, ex.Message, True)
        End Try

    End Sub

    Private Sub RibbonButton49_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("afa")
    End Sub

    Private Sub RibbonButton48_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("budget")
    End Sub

    Private Sub RibbonButton50_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("bilanzkennzahlen")
    End Sub

    Private Sub RibbonButton26_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("wirtschaftsdatenbank")
    End Sub

    Private Sub RibbonButton52_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("kontokorrent")
    End Sub

    Private Sub RibbonButton53_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("systemkonten")
    End Sub

    Private Sub RibbonButton56_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("stammdaten")
    End Sub

    Private Sub RibbonButton55_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("top secret")
    End Sub

    Private Sub RibbonButton54_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("report")
    End Sub

    Private Sub RibbonButton57_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("statistik")
    End Sub

    Private Sub RibbonButton58_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("vergleicherfolgskonten")
    End Sub

    Private Sub RibbonControl1_MouseDown(sender As Object, e As MouseEventArgs)

        If GBoo_Menues_anzeigen_FIBU = True Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Chat_Eingabe("kurzkontenplan")
            End If
        End If

    End Sub

    Private Sub RibbonButton31_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("update")

    End Sub

    Private Sub TaschenreToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("taschenrechner")

    End Sub

    Private Sub RibbonButton61_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("lizenz")
    End Sub


    Private Sub RibbonButton64_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("programminfo")
    End Sub

    Private Sub RibbonButton67_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("onlinehilfe")
    End Sub

    Private Sub RibbonButton62_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("tip des tages")
    End Sub

    Private Sub RibbonButton65_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("support")
    End Sub

    Private Sub RibbonButton8_Click(sender As Object, e As EventArgs)
        Chat_Eingabe("heute")
    End Sub

    Private Sub RibbonButton20_MouseDown(sender As Object, e As MouseEventArgs)
        ' When the bookkeeping menus are on, a right click opens the short chart of accounts and
        ' any other button opens the full one. When they are off, nothing happens.
        If GBoo_Menues_anzeigen_FIBU = True Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Chat_Eingabe("kurzkontenplan")
            Else
                Chat_Eingabe("kontenplan")
            End If
        End If

    End Sub

#End Region

#Region "TIMER-Ereignisse"

    ''' <summary>
    ''' Timer für Internetaktionen und zum Verwalten eines Demoendes
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub TimerDemoUndKurse_Tick(sender As Object, e As EventArgs) Handles TimerDemoUndKurse.Tick

        Try

            If GEnu_Demo = ENUM_DEMO_STATUS.STATUS2DEMO Then
                ' The counter only grows while the program is in demo status, so full versions
                ' never reach the prompt.
                MInt_Demo_Time = MInt_Demo_Time + 1

                ' The prompt appears when the counter passes 25, which is on the 26th demo tick,
                ' and then every 26 ticks. For example, with a one-minute interval the prompt
                ' comes about every 26 minutes.
                If MInt_Demo_Time > 25 Then
                    ' The modal flag is set only while the registration command runs. If that call
                    ' throws, the outer Catch is reached with the flag still True and the counter
                    ' above 25, and the stock update is skipped for this tick.
                    GBoo_Modale_Ansicht = True
                    Call Chat_Eingabe("registrierung")
                    GBoo_Modale_Ansicht = False
                    MInt_Demo_Time = 0
                End If
            End If


            ' The stock update runs on every tick once the client's database is open (without it the
            ' update would open the database wizard), in demo and full versions alike. Its own Try
            ' reports failures under a separate name, so an update error does not look like a
            ' demo-timer error.
            If FIMAN_DB.GBoo_Datenbank_geoeffnet = False Then Exit Sub
            Try

                Dim ldbo_Fehler As Boolean = INIFile.Auslesen("Aktien", "M2UEB", False, 2)

                ' Verlaufsanzeige is declared without New and its fields are then set. That only
                ' works if Verlaufsanzeige is a value type.
                Dim Verlaufsanzeige_Kurse As Verlaufsanzeige

                Verlaufsanzeige_Kurse.PanelName = Me.panVerlaufsanzeige
                ' The progress panel stays hidden because this update runs in the background with
                ' AufrufArt.NoFenster.
                Verlaufsanzeige_Kurse.sichtbar = False

                ' A new log object is built on each tick and reads into the shared LvProtokoll
                ' list.
                Dim Lobj_Protokoll As FIMANProtokoll = New FIMANProtokoll

                Lobj_Protokoll.LvProtokoll = LvProtokoll
                Lobj_Protokoll.Protokoll_Art = FIMANProtokoll.Art.protokoll_lesen
                Lobj_Protokoll.LBoo_Fenster_nach_vorne_bringen = True
                Lobj_Protokoll.PanVerlaufsanzeige = Verlaufsanzeige_Kurse

                Dim Lobj_SQLServer As SQLDatenbank = FIMANDatenbank.GSQLServer

                InternetUpdate_aufrufen(AufrufArt.NoFenster, Me.WebBrowser1, Lobj_Protokoll, Me.LvImportListe, ldbo_Fehler, False, Me.BtnAbbrechen, Lobj_SQLServer)


            Catch ex As Exception

                Fehler.Anzeige("ERROR", "SchnellUpdate_aufrufen", ex, ex.Message, True)

            End Try


        Catch ex As Exception
            Fehler.Anzeige("ERROR", "MdiForm_Timer3b_Tick", ex, ex.Message, True)

        End Try

    End Sub

#End Region

#Region "KONTENPLAN"

    Private Sub QRibbonInputBoxItemKontenAuflistung_InputBox_SelectedItemChanged(sender As Object, e As EventArgs)


        ' The account number starts empty. Kontoauszug_aufrufen receives whatever value it holds
        ' after Kontopruefen has run.
        Dim lstr_Konto_Nr As String = ""

        If FIBU_Modul.Kontopruefen(GStr_BuchungsJahr, lstr_Konto_Nr) = True Then

            ' KontoDB is only indexed for rows up to 330 and classes up to 9. Larger values end
            ' the selection without any message.
            If GInt_Konto_Suche_Zeile <= 330 Then

                If GInt_Konto_Suche_Klasse <= 9 Then


                    ' The search position is copied into the form's fields before use, so it stays
                    ' available after the global search values change.
                    MInt_KontenZeile = GInt_Konto_Suche_Zeile
                    MInt_KontenKlasse = GInt_Konto_Suche_Klasse


                    ' An empty KontoDB entry produces a warning that names the row and class. An
                    ' entry that exists but is not marked as occupied (Konto_belegt other than 1)
                    ' does nothing.
                    If Not IsNothing(KontoDB(MInt_KontenZeile, MInt_KontenKlasse)) Then

                        If KontoDB(MInt_KontenZeile, MInt_KontenKlasse).Konto_belegt = 1 Then
                            Call FIBU_Modul.Kontoauszug_aufrufen(lstr_Konto_Nr, GStr_BuchungsJahr)
                        End If

                    Else
                        Info_Zeile("Warning", "Das Konto (Zeile:" & MInt_KontenZeile.ToString & " / Klasse:" & MInt_KontenKlasse.ToString & " ) kann nicht gelesen werden.", "", False)

                    End If


                End If


            End If


        End If

    End Sub


#End Region


End Class
