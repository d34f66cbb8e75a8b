''' <summary>
''' Sets a new password for a user: the password is typed twice; only when both agree are
''' GStr_Neues_Kennwort and GBoo_Neues_Kennwort_gesetzt set.
''' </summary>
Public Class ZugriffsKennwort_setzen_Form
    Inherits Form

    Private ReadOnly txtKennwort As New TextBox With {.Location = New Point(150, 15), .Width = 200, .UseSystemPasswordChar = True}
    Private ReadOnly txtBestaetigen As New TextBox With {.Location = New Point(150, 45), .Width = 200, .UseSystemPasswordChar = True}
    Private WithEvents btnOK As New Button With {.Text = "OK", .Location = New Point(194, 80)}
    Private WithEvents btnAbbrechen As New Button With {.Text = "Abbrechen", .Location = New Point(275, 80), .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Text = "Kennwort setzen"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        MaximizeBox = False
        MinimizeBox = False
        ClientSize = New Size(364, 115)
        Controls.AddRange(New Control() {New Label With {.Text = "Neues Kennwort", .Location = New Point(12, 18), .AutoSize = True}, txtKennwort,
                                         New Label With {.Text = "Bestätigen", .Location = New Point(12, 48), .AutoSize = True}, txtBestaetigen, btnOK, btnAbbrechen})
        AcceptButton = btnOK
        CancelButton = btnAbbrechen
    End Sub

    Private Sub ZugriffsKennwort_setzen_Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GBoo_Neues_Kennwort_gesetzt = False
        txtKennwort.Text = ""
        txtBestaetigen.Text = ""
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If txtKennwort.Text <> txtBestaetigen.Text Then
            HelperModul.Agenten_Speak("Kennwort", "Das Kennwort wurde nicht korrekt bestätigt.", True, True, AgentenSpeakIcons.Information)
            Exit Sub
        End If
        GStr_Neues_Kennwort = txtKennwort.Text
        GBoo_Neues_Kennwort_gesetzt = True
        Close()
    End Sub

End Class
