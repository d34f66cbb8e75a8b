''' <summary>
''' Button with a header line and a description line below it, as the assistants and the
''' Bilanzkennzahlen month buttons use it.
''' </summary>
Public Class CommandLink
    Inherits System.Windows.Forms.Button

    Private MStr_HeaderText As String = ""
    Private MStr_DescriptionText As String = ""

    Public Property HeaderText As String
        Get
            Return MStr_HeaderText
        End Get
        Set(value As String)
            MStr_HeaderText = value
            Text_setzen()
        End Set
    End Property

    Public Property DescriptionText As String
        Get
            Return MStr_DescriptionText
        End Get
        Set(value As String)
            MStr_DescriptionText = value
            Text_setzen()
        End Set
    End Property

    Private Sub Text_setzen()
        If Trim(MStr_DescriptionText) = "" Then
            Text = MStr_HeaderText
        Else
            Text = MStr_HeaderText & vbCrLf & MStr_DescriptionText
        End If
    End Sub

End Class
