' Part of a Windows Forms form, adding List1SelectedIndexChanged, an event-handler-shaped method
' with an empty body.
Partial Class Mandanten_Auswahl
    Inherits System.Windows.Forms.Form

    Public Sub List1SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
