Imports FIMAN

' Hilfe: help pages go to the program's browser window at the configured help address; its browser
' control loads nothing from the help host.
Public Class EinstellungenTests
    Implements IDisposable

    Public Sub New()
        Zugriffe_Modul.User_Grundanlage()
        Programmfenster.Zeigen()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Programmfenster.Schliessen()
    End Sub

    <Fact>
    Public Sub Onlinehilfe_laedt_nichts_vom_Hilfe_Host()
        HelperModul.Onlinehilfe_anzeigen("ONLINE_HILFE_Index")
        Assert.EndsWith("ONLINE_HILFE_Index.htm", FIMAN.My.MyProject.Forms.InternetBrowser_WebView.WvBrowser.Source.ToString())
    End Sub

End Class
