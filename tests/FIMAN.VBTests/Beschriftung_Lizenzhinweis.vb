Imports FIMAN

' The licence notice, as the program shows it at its start while GBoo_Lizenz_Anzeige is set ("lizenzhinweis").
Partial Public Class BuchhaltungsmaskenBeschriftetTests

    <Fact>
    Public Sub Lizenzhinweis_beschriftet()
        Assert.Empty(Dialogmaengel(Sub() KI.Chat_Eingabe("lizenzhinweis")))
    End Sub

End Class
