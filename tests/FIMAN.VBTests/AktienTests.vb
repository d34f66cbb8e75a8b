Imports System.Linq
Imports FIMAN

' Aktien / Börse: the licence and demo checks in front of the openers and the internet update
' (Online-Kurse, Schnell-Update, the timer's background update). No test reaches an outside host.
Public Class AktienTests

    ' In demo the update (NoFenster, as Schnell-Update and the timer call it) stops before any download.
    <Fact>
    Public Sub InternetUpdate_stoppt_im_Demo()
        Zugriffe_Modul.User_Grundanlage()
        Werbe_Modu.GEnu_Demo = ENUM_DEMO_STATUS.STATUS2DEMO
        Lizenz_Modul.GBoo_Lizenz_Börse = True
        Try
            FIMAN_Professional.InternetUpdate_aufrufen(FIMAN_Professional.AufrufArt.NoFenster, Nothing,
                New FIMANProtokoll With {.LvProtokoll = New ListView}, New ListView, False, False, New Button)
        Finally
            Lizenz_Modul.GBoo_Lizenz_Börse = False
        End Try
        Assert.EndsWith("Im Demo-Modus geht das nicht.", FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm.tssInfo.Text)
    End Sub

    ' Without the stock licence the import window does not open.
    <Fact>
    Public Sub KursImport_ohne_Boersenlizenz_oeffnet_nichts()
        Zugriffe_Modul.User_Grundanlage()
        Lizenz_Modul.GBoo_Lizenz_Börse = False
        Aktien_Modul.Kursverwaltung_Import_aufrufen(New ListView, False)
        Assert.Empty(Application.OpenForms.OfType(Of Aktien_Import)())
    End Sub

End Class
