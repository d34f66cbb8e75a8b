Imports FIMAN.Hauptmenue_MDIForm
Imports System.Windows.Forms
Imports System.Windows.Forms.TabControl
Public Class ScriptEditor
    ''' <summary>
    ''' This tab page belongs to this window; it is registered on Load and removed on FormClosing.
    ''' </summary>
    Private tp As New TabPage(My.Resources.SpracheRessource.strScriptEditor)
    Private pForm As Hauptmenue_MDIForm

    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs)
        Call ScriptLoad("")

        Script_Anzeige()

    End Sub
    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs)
        'speichern
        GStr_ScriptText = rtfScriptText.Text
        Call ScriptSave("")
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs)
        'löschen
        Call ScriptDelete()
        Script_Anzeige()
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs)
        'wird ausgeführt
        Dim Laufstatus As New Help.Verlaufsanzeige

        ' ScriptRUN gets no script text, so the editor content is copied into GStr_ScriptText
        ' before the run.
        GStr_ScriptText = rtfScriptText.Text

        With Laufstatus
            .PanelName = panVerlaufsanzeige
            .sichtbar = False
        End With
        Call ScriptRUN(WebBrowser1, Laufstatus, LvProtokoll, BtnAbbrechen)

    End Sub


    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs)

    End Sub

    Sub Script_Anzeige()
        rtfScriptText.Text = GStr_ScriptText
    End Sub

    ''' <summary>
    ''' Activated fires on every return to this child window, so the menu mode and tab name are
    ''' reapplied each time.
    ''' </summary>
    Private Sub ScriptEditor_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Call ScriptEditor_SetMode()
        Call Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(My.Resources.SpracheRessource.strScriptEditor, Modul.ScriptEditor, True, pForm, tp)
    End Sub


    Sub ScriptEditor_SetMode()
        Dim _FIMANMode As New FIMANAnsicht

        With _FIMANMode
            .Titel = My.Resources.SpracheRessource.strScriptEditor

            .TabStart = True                                                                                                    'TAB:  My.Resources.SpracheRessource.strStartseite

            .GroupModul = True                                                                                                  'GROUP: My.Resources.SpracheRessource.strModul

            .TextExit = My.Resources.SpracheRessource.strModulBeenden                                                           'Beenden

            .GroupHilfe = True

            .GroupEditieren = True                                                                                              'GROUP: My.Resources.SpracheRessource.strEditieren

            .GroupEditierenNeu = True
            .TextNeu = "neu"

            .TextLoeschen = "löschen"


            .GroupEditierenHinzufuegen = False
            .GroupEditierenAendern = False
            .GroupEditierenLoeschen = True


            .GroupAktionen = True
            .GroupAktion1 = True
            .GroupAktion2 = True
            .GroupAktion3 = True

            .TextAktion1 = "laden"
            .TextAktion2 = "speichern"
            .TextAktion3 = "ausführen"

            .GroupEinstellungen = True                                                                                          'GROUP: My.Resources.SpracheRessource.strEinstellungen


        End With

        Call Hauptmenue_MDIForm.SetMode(_FIMANMode)
    End Sub

    Private Sub ScriptEditor_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Call TabSteuerungRemove(pForm, tp)
    End Sub

    Sub FarbenFestlegen()
        Me.DoubleBuffered = True

        Call FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Auswertung)
        Call FIMANFarben.Tablet_TextBox(rtfScriptText, FormArt.Auswertung)

        Call FIMANFarben.ButtonAnpassung(BtnAbbrechen, FormArt.Auswertung, True)
    End Sub

    Private Sub ScriptEditor_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' pForm stays Nothing until Load, and Activated and FormClosing pass it on.
        pForm = TabSteuerung(pForm, Me, tp)
        Info_Zeile("DEBUG", "--- Script-Editor wurde aufgerufen ---", "", False)
        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_ScriptEditor")
    End Sub

    Sub Modul_beenden()
        Me.Close()
    End Sub

    Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_ScriptEditor")
    End Sub

    Sub Script_neu()
        ' Only the editor is cleared; GStr_ScriptText keeps the old script until the next save.
        rtfScriptText.Text = ""
    End Sub

    Sub Script_laden()
        ' Script_Anzeige shows whatever GStr_ScriptText holds after ScriptLoad, so the load must
        ' come first.
        Call ScriptLoad("")

        Script_Anzeige()

    End Sub

    Sub Script_speichern()
        GStr_ScriptText = rtfScriptText.Text
        Call ScriptSave("")

    End Sub

    Sub Script_loeschen()
        Call ScriptDelete()
        ' The editor is refilled from GStr_ScriptText, replacing any unsaved text.
        Script_Anzeige()

    End Sub

    Sub Script_ausfuehren()
        Dim Laufstatus As New Help.Verlaufsanzeige

        ' The editor text must reach GStr_ScriptText first, because ScriptSave and ScriptRUN are
        ' given no text of their own.
        GStr_ScriptText = rtfScriptText.Text
        ' Unlike ToolStripButton1_Click, this path stores the script before running it.
        Call ScriptSave("")

        With Laufstatus
            .PanelName = panVerlaufsanzeige
            ' The progress panel starts hidden.
            .sichtbar = False
        End With
        Call ScriptRUN(WebBrowser1, Laufstatus, LvProtokoll, BtnAbbrechen)
    End Sub

    Private Sub QToolBar1_Click(sender As Object, e As EventArgs)

    End Sub

    Sub Hilfe_Assistent()
        Dim AufgabenAssistent As New AssistentAllgemein

        With AufgabenAssistent
            .ModulName = "Assistent für 'ScriptEditor'"

            .ModulVerwendung = "'ScriptEditor' verwenden"
            .Titel = My.Resources.SpracheRessource.strAufgabeVon & "'ScriptEditor'"
            .Info = "Im ScriptEditor können Sie festlegen, welche Module beim Starten autom. aufgerufen werden."
            .OfflineHilfe = "OFFLINE_HILFE_ScriptEditor"
            .Show()
            Call Vordergrund(AufgabenAssistent, VordergrundArt.BringToFront)
            Call Hauptmenue_MDIForm_Refresh()
        End With
    End Sub

    Public Sub New()
        InitializeComponent()
        ' Colours are set after InitializeComponent, because the controls must exist by then.
        FarbenFestlegen()
    End Sub

End Class
