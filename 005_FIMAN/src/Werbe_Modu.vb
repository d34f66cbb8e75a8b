Module Werbe_Modu

    Enum ENUM_DEMO_STATUS
        STATUS0VOLLVERSION = 0          '29.05.2014
        STATUS1TESTVERSION30TAGE = 1
        STATUS2DEMO = 2
    End Enum

    Public GStr_WerbeLink As String
    Public GEnu_Demo As ENUM_DEMO_STATUS
    Public GDou_Demo_Restzeit As Double
    ''' <summary>
    ''' 31.05.2015
    ''' </summary>
    Sub Werbung_anzeigen(Optional LStr_Internet_Link As String = "")
        ' An empty link falls back to werbung.htm under GHomepage.Domain.
        If LStr_Internet_Link = "" Then LStr_Internet_Link = FIMANMandant.GHomepage.Domain & "/werbung.htm"


        GStr_WerbeLink = LStr_Internet_Link
        Try
            ' Show runs Load before the Navigate below, so GStr_WerbeLink replaces any page that
            ' Load started from StartingAddress.
            Werbefenster.Show()
            HelperModul.Vordergrund(Werbefenster, HelperModul.VordergrundArt.BringToFront)
            Werbefenster.brwWerbeBanner.Navigate(GStr_WerbeLink)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Werbung_anzeigen", ex, ex.Message, True, True, False)
        End Try
    End Sub

End Module
