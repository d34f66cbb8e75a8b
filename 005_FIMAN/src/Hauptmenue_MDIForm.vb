<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Hauptmenue_MDIForm
    Inherits System.Windows.Forms.RibbonForm

    ''' <summary>
    ''' Designer-created components that must be released with the form are registered in this
    ''' container. It stays Nothing until such a component is created.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents on these fields lets the other part of this partial class attach handlers with
    ''' Handles clauses. Dropping WithEvents, or renaming a field without its handlers, breaks those
    ''' handlers at compile time. The designer regenerates these declarations, so hand edits here
    ''' can be overwritten.
    ''' </summary>
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so their handlers can touch controls
    ''' directly. A long handler blocks the whole window, including the ribbon and status bar.
    ''' </summary>
    Friend WithEvents TimerStatusLeiste As System.Windows.Forms.Timer
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents panLeiste As System.Windows.Forms.Panel
    ''' <summary>
    ''' Same UI-thread timer as TimerStatusLeiste. Its interval and handler are set elsewhere in the
    ''' form.
    ''' </summary>
    Friend WithEvents TimerTermine As System.Windows.Forms.Timer
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    ''' <summary>
    ''' Same UI-thread timer as TimerStatusLeiste.
    ''' </summary>
    Friend WithEvents TimerDemoUndKurse As System.Windows.Forms.Timer
    ''' <summary>
    ''' The WebBrowser control hosts the Internet Explorer engine, not WebView2. Pages rendered here
    ''' follow that engine's rules.
    ''' </summary>
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents panVerlaufsanzeige As System.Windows.Forms.Panel
    Friend WithEvents lbProtokoll As System.Windows.Forms.ListBox
    Friend WithEvents rtStart As System.Windows.Forms.RibbonTab
    Friend WithEvents rpModul As System.Windows.Forms.RibbonPanel
    Friend WithEvents BtnExit As System.Windows.Forms.RibbonButton
    Friend WithEvents rpEditieren As System.Windows.Forms.RibbonPanel
    Friend WithEvents rbNeu As System.Windows.Forms.RibbonButton
    Friend WithEvents rbHinzufuegen As System.Windows.Forms.RibbonButton
    Friend WithEvents rbAendern As System.Windows.Forms.RibbonButton
    Friend WithEvents rbLoeschen As System.Windows.Forms.RibbonButton
    Friend WithEvents rpAktualisieren As System.Windows.Forms.RibbonPanel
    Friend WithEvents rbAktualisieren As System.Windows.Forms.RibbonButton
    Friend WithEvents rpAusgabe As System.Windows.Forms.RibbonPanel
    Friend WithEvents rbDrucken As System.Windows.Forms.RibbonButton
    Friend WithEvents rpAktionen As System.Windows.Forms.RibbonPanel
    ''' <summary>
    ''' The twelve numbered action buttons are declared generically. Their text and handlers are
    ''' assigned elsewhere, not in these declarations.
    ''' </summary>
    Friend WithEvents rbAktion1 As System.Windows.Forms.RibbonButton
    Friend WithEvents rbAktion2 As System.Windows.Forms.RibbonButton
    Friend WithEvents rbAktion3 As System.Windows.Forms.RibbonButton
    Friend WithEvents rbAktion4 As System.Windows.Forms.RibbonButton
    Friend WithEvents rbAktion5 As System.Windows.Forms.RibbonButton
    Friend WithEvents rbAktion6 As System.Windows.Forms.RibbonButton
    Friend WithEvents rbAktion7 As System.Windows.Forms.RibbonButton
    Friend WithEvents rbAktion8 As System.Windows.Forms.RibbonButton
    Friend WithEvents rbAktion9 As System.Windows.Forms.RibbonButton
    Friend WithEvents rbAktion10 As System.Windows.Forms.RibbonButton
    Friend WithEvents rbAktion11 As System.Windows.Forms.RibbonButton
    Friend WithEvents rbAktion12 As System.Windows.Forms.RibbonButton
    Friend WithEvents rpEinstellungen As System.Windows.Forms.RibbonPanel
    Friend WithEvents rbEinstellungen As System.Windows.Forms.RibbonButton
    Friend WithEvents rpHilfe As System.Windows.Forms.RibbonPanel
    Friend WithEvents rbHilfe As System.Windows.Forms.RibbonButton
    Friend WithEvents rtBoerse As System.Windows.Forms.RibbonTab
    Friend WithEvents RibbonOrbMenuItem1 As System.Windows.Forms.RibbonOrbMenuItem
    Friend WithEvents rtHaushaltsbuch As System.Windows.Forms.RibbonTab
    Friend WithEvents rtOnlineBanking As System.Windows.Forms.RibbonTab
    Friend WithEvents rtAnlagenverwaltung As System.Windows.Forms.RibbonTab
    Friend WithEvents rtExtras As System.Windows.Forms.RibbonTab
    Friend WithEvents rtHilfe As System.Windows.Forms.RibbonTab
    Friend WithEvents rpEingabe As System.Windows.Forms.RibbonPanel
    Friend WithEvents rpBuchhaltung As System.Windows.Forms.RibbonPanel
    Friend WithEvents rpOffenePosten As System.Windows.Forms.RibbonPanel
    Friend WithEvents rpAuswertungen As System.Windows.Forms.RibbonPanel
    Friend WithEvents rpSteuer As System.Windows.Forms.RibbonPanel
    Friend WithEvents rpAbschluss As System.Windows.Forms.RibbonPanel
    Friend WithEvents rbDauerbuchungen As System.Windows.Forms.RibbonButton
    Friend WithEvents rbVorbuchungen As System.Windows.Forms.RibbonButton
    Friend WithEvents rbBuchen As System.Windows.Forms.RibbonButton
    Friend WithEvents rbVermoegensspiegel As System.Windows.Forms.RibbonButton
    Friend WithEvents rbSaldenliste As System.Windows.Forms.RibbonButton
    Friend WithEvents rbJournal As System.Windows.Forms.RibbonButton
    Friend WithEvents rbKassenbuch As System.Windows.Forms.RibbonButton
    Friend WithEvents rbKontenplan As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonSeparator1 As System.Windows.Forms.RibbonSeparator
    Friend WithEvents rbOPK As System.Windows.Forms.RibbonButton
    Friend WithEvents rbOPD As System.Windows.Forms.RibbonButton
    Friend WithEvents rbAfa As System.Windows.Forms.RibbonButton
    Friend WithEvents rbBudget As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonSeparator2 As System.Windows.Forms.RibbonSeparator
    Friend WithEvents rbGrafischeDarstellung As System.Windows.Forms.RibbonButton
    Friend WithEvents rbErfolgskonten As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonSeparator3 As System.Windows.Forms.RibbonSeparator
    Friend WithEvents rbSteuersaetze As System.Windows.Forms.RibbonButton
    Friend WithEvents rbMonatsabschluss As System.Windows.Forms.RibbonButton
    Friend WithEvents rbSystemkonten As System.Windows.Forms.RibbonButton
    Friend WithEvents rbBilanzkennzahlen As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonSeparator4 As System.Windows.Forms.RibbonSeparator
    Friend WithEvents rbBilanzgliederung As System.Windows.Forms.RibbonButton
    Friend WithEvents rbZwischenbilanz As System.Windows.Forms.RibbonButton
    Friend WithEvents rbJahresabschluss As System.Windows.Forms.RibbonButton
    Friend WithEvents rpHeute As System.Windows.Forms.RibbonPanel
    Friend WithEvents rbBoerseHeute As System.Windows.Forms.RibbonButton
    Friend WithEvents rpOnline As System.Windows.Forms.RibbonPanel
    Friend WithEvents rpDatenbank As System.Windows.Forms.RibbonPanel
    Friend WithEvents rpNachrichten As System.Windows.Forms.RibbonPanel
    Friend WithEvents rpAnalyse As System.Windows.Forms.RibbonPanel
    Friend WithEvents rbOnlineKurse As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonSeparator5 As System.Windows.Forms.RibbonSeparator
    Friend WithEvents rbBoersenGlobus As System.Windows.Forms.RibbonButton
    Friend WithEvents rbSchnellUpdate As System.Windows.Forms.RibbonButton
    Friend WithEvents rbKursliste As System.Windows.Forms.RibbonButton
    Friend WithEvents rbKursverwaltung As System.Windows.Forms.RibbonButton
    Friend WithEvents rbDepotverwaltung As System.Windows.Forms.RibbonButton
    Friend WithEvents rbKursFavoriten As System.Windows.Forms.RibbonButton
    Friend WithEvents rbManuellImport As System.Windows.Forms.RibbonButton
    Friend WithEvents rbNewsVerwalten As System.Windows.Forms.RibbonButton
    Friend WithEvents rbNewsMelden As System.Windows.Forms.RibbonButton
    Friend WithEvents rbKursvergleich As System.Windows.Forms.RibbonButton
    Friend WithEvents RbRentensimulator As RibbonButton
    Friend WithEvents RibbonSeparator11 As RibbonSeparator
    Friend WithEvents rbKontenvergleich As RibbonButton
    Friend WithEvents RibbonSeparator12 As RibbonSeparator
    Friend WithEvents tssMicro As ToolStripStatusLabel
    Friend WithEvents RpGrafik As RibbonPanel
    Friend WithEvents RbGrafik As RibbonButton

    ''' <summary>
    ''' This tooltip is separate from the designer field ToolTip. Text assigned through one is not
    ''' visible through the other.
    ''' </summary>
    Private tt As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Never initialized here, so it starts at 0 until code in this class sets it.
    ''' </summary>
    Private MInt_Termin_Time As Integer
    ''' <summary>
    ''' Never initialized here, so it starts at 0 until code in this class sets it.
    ''' </summary>
    Private MInt_Demo_Time As Integer
    ''' <summary>
    ''' Public, so other forms can read and change the active module directly, not only through this
    ''' form's own code.
    ''' </summary>
    Public MEnu_aktuelles_Modul As Modul
    ''' <summary>
    ''' Starts at 0 until assigned.
    ''' </summary>
    Private MInt_KontenZeile As Integer
    ''' <summary>
    ''' Starts at 0 until assigned.
    ''' </summary>
    Private MInt_KontenKlasse As Integer
    ''' <summary>
    ''' String fields start as Nothing, not as an empty string. Concatenation with &amp; treats
    ''' Nothing as empty, but calling a member such as Length on it throws.
    ''' </summary>
    Private MStr_MenueName As String
    ''' <summary>
    ''' Starts as Nothing until assigned, like MStr_MenueName.
    ''' </summary>
    Private MStr_Infozeile As String
    ''' <summary>
    ''' A ServiceHost can be opened only once. After Close or Abort, or once it has faulted, it
    ''' cannot be reopened, so restarting the service needs a new instance in this field.
    ''' </summary>
    Private host As System.ServiceModel.ServiceHost
    ''' <summary>
    ''' Declared without WithEvents, so no Handles clause can bind to its events.
    ''' </summary>
    Private client As FIMANHost.WcfHost
    ''' <summary>
    ''' SpeechRecognitionEngine is IDisposable and holds the audio input while recognition runs.
    ''' Replacing this field without disposing the old engine leaves that input in use.
    ''' </summary>
    Private recognizer As System.Speech.Recognition.SpeechRecognitionEngine
    ''' <summary>
    ''' Starts as False, so the microphone counts as off until code sets it.
    ''' </summary>
    Private MBoo_Microfon_aktiviert As Boolean
    ''' <summary>
    ''' Starts as Nothing until assigned, with the same Nothing rule as MStr_MenueName.
    ''' </summary>
    Private mErrorStatus As String
    ''' <summary>
    ''' Starts as Nothing until assigned.
    ''' </summary>
    Private mInfoText1 As String
    ''' <summary>
    ''' Starts as Nothing until assigned.
    ''' </summary>
    Private mInfoText2 As String
    ''' <summary>
    ''' Starts as False, so the extra line is hidden by default.
    ''' </summary>
    Private mZusatzzeileAnzeigen As Boolean
End Class
