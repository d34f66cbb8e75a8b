''' <summary>
''' Tip of the day. With Zufall a random tip from Allgemein\Tipps.txt (one tip a line) is shown;
''' without it the caller fills TxtTipText (used for the command list).
''' </summary>
Public Class Tip_des_Tages
    Inherits Form

    Public Property Zufall As Boolean = True
    Public ReadOnly lblTipText As New Label With {.Location = New Point(12, 12), .Size = New Size(400, 150)}
    Public ReadOnly TxtTipText As New TextBox With {.Location = New Point(12, 12), .Size = New Size(400, 150), .Multiline = True,
                                                     .ReadOnly = True, .ScrollBars = ScrollBars.Vertical, .Visible = False}
    Public WithEvents btnNaechsterTipp As New Button With {.Text = "Nächster Tipp", .Location = New Point(212, 175), .Width = 110}
    Private WithEvents btnSchliessen As New Button With {.Text = "Schließen", .Location = New Point(332, 175), .DialogResult = DialogResult.Cancel}
    Private ReadOnly MStr_Tipps As New List(Of String)

    Public Sub New()
        Text = "Tipp des Tages"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        MaximizeBox = False
        MinimizeBox = False
        ClientSize = New Size(424, 210)
        Controls.AddRange(New Control() {lblTipText, TxtTipText, btnNaechsterTipp, btnSchliessen})
        CancelButton = btnSchliessen
    End Sub

    Private Sub Tip_des_Tages_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Not Zufall Then Exit Sub
        Try
            Dim LStr_Datei As String = Helper.QualifyPath(Konstante.BootPfad()) & "Allgemein\Tipps.txt"
            If IO.File.Exists(LStr_Datei) Then MStr_Tipps.AddRange(IO.File.ReadAllLines(LStr_Datei).Where(Function(s) s.Trim() <> ""))
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Tip_des_Tages_Load", ex, ex.Message, True, True, False)
        End Try
        Naechster_Tipp()
    End Sub

    Private Sub Naechster_Tipp()
        lblTipText.Text = If(MStr_Tipps.Count = 0, "Geben Sie ""hilfe"" in die Befehlszeile ein, um alle Befehle zu sehen.",
                             MStr_Tipps(New Random().Next(MStr_Tipps.Count)))
    End Sub

    Private Sub btnNaechsterTipp_Click(sender As Object, e As EventArgs) Handles btnNaechsterTipp.Click
        Naechster_Tipp()
    End Sub

    Private Sub btnSchliessen_Click(sender As Object, e As EventArgs) Handles btnSchliessen.Click
        Close()
    End Sub

End Class
