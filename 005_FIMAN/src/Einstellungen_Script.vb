Public Class Einstellungen_Script

    Public Sub FarbenFestlegen()

        Me.DoubleBuffered = True 'Flackern verhindern

        Me.Opacity() = FIMANFarben.Opacity_auslesen

        FIMANFarben.HintergrundAnpassungForm(Me, 1)
        FIMANFarben.SchriftanpassungenAlle(Me, 1)
        FIMANFarben.ButtonAnpassung(Me.btnAbbrechen, 1, True)
        FIMANFarben.ButtonAnpassung(Me.btnOK, 1, True)
        FIMANFarben.ButtonAnpassung(Me.btnPfadSuche, 1, True)
        FIMANFarben.ButtonAnpassung(Me.btnUebernehmen, 1, True)

        FIMANFarben.TextBoxAnpassung(Me.txtScriptFile, FormArt.Einstellungen)

    End Sub

    Private Sub Einstellungen_Script_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' Reloads the stored settings so the fields show the saved values.
            ScriptEditorModul.ScriptParameter_laden()

            chkScriptAutostart.Checked = ScriptEditorModul.GBoo_ScriptAutostart
            txtScriptFile.Text = ScriptEditorModul.GStr_ScriptDatei_Autostart

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_Script_Load", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the field values into the module first; saving without that step would store the
    ''' values from before this dialog.
    ''' </summary>
    Private Sub Command3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Call Befehl1_Click(sender, e)

        Call ScriptEditorModul.ScriptParameter_speichern()

        Me.Close()

    End Sub

    ''' <summary>
    ''' Only updates the module values; nothing is written until OK saves them.
    ''' </summary>
    Private Sub Befehl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUebernehmen.Click
        ScriptEditorModul.GBoo_ScriptAutostart = chkScriptAutostart.Checked
        ScriptEditorModul.GStr_ScriptDatei_Autostart = txtScriptFile.Text
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPfadSuche.Click

        Me.txtScriptFile.Text = ScriptEditorModul.FileAbfrage("Script laden", ScriptEditorModul.GStr_ScriptDatei, "FIS", 0)


    End Sub

    ''' <summary>
    ''' Closes without saving, but values already taken over with Apply stay in the module.
    ''' </summary>
    Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        Me.Close()
    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        Call FarbenFestlegen()

    End Sub
End Class
