''' <summary>
''' Shows one news item in its own window; its caller NewsFenster_anzeigen (Aktien_Modul.13.vb)
''' fills the fields and chooses plain text or HTML.
''' </summary>
Public Class Info_Text
    Inherits System.Windows.Forms.Form

    Public ReadOnly txtTitel As New TextBox With {.Left = 8, .Top = 8, .Width = 584, .ReadOnly = True, .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right}
    Public ReadOnly TxtAnbieter As New TextBox With {.Left = 8, .Top = 36, .Width = 280, .ReadOnly = True}
    Public ReadOnly TxtDatum As New TextBox With {.Left = 296, .Top = 36, .Width = 296, .ReadOnly = True, .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right}
    Public ReadOnly txtLink As New TextBox With {.Left = 8, .Top = 64, .Width = 584, .ReadOnly = True, .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right}
    Public ReadOnly TxtNachricht As New RichTextBox With {.Left = 8, .Top = 92, .Width = 584, .Height = 300, .ReadOnly = True, .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right}
    Public ReadOnly News_HTMLText As New WebBrowser With {.Left = 8, .Top = 92, .Width = 584, .Height = 300, .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right}

    Public Sub New()
        Me.Text = "Info"
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(600, 400)
        Me.Controls.AddRange(New Control() {txtTitel, TxtAnbieter, TxtDatum, txtLink, TxtNachricht, News_HTMLText})
    End Sub
End Class
