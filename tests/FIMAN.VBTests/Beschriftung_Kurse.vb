Imports System.Reflection
Imports FIMAN

' The stock price screens a new user reads a security's history and compares securities on.
Partial Public Class BankingmaskenBeschriftetTests

    <Fact>
    Public Sub Kursmasken_beschriftet()
        Dim Maengel As New List(Of String)
        Dim F = FIMAN.My.MyProject.Forms
        Lizenz_Modul.GBoo_Lizenz_Börse = True
        FIMANParameter.Parameter_Datenbanken_speichern(FIMANDatenbank.GSQLServer, F.Hauptmenue_MDIForm.NotifyIcon1)
        ' The currency names and factors, as loading a client reads them.
        FIMANMandant.GStr_Mandant_Name = FIMANMandant.GMandant.Name
        FIMANParameter.Parameter_Währung_Laden(FENROLOR.INI.INI_Mandanten_Namen(FIMANMandant.GMandant), FIMANDatenbank.GSQLServer)
        ' Kursverwaltung with a security that has a price, picked from the list as a user picks it: every page.
        Aktien_Modul.Kursverwaltung_aufrufen(FIMANDatenbank.GSQLServer, New ListView, False)
        Dim K = F.Aktien_Kurseverwaltung
        Kursverwaltung_Ribbon_Auswertung(Auswahl.Neu)
        K.TxtAktie.Text = "Beschriftet AG" : K.txtISIN.Text = "DE000BESCH01" : K.txtWKN.Text = "BESCH0"
        Kursverwaltung_Ribbon_Auswertung(Auswahl.Hinzufügen)
        K.btnSuchen.PerformClick()
        K.BtnServiceMenueAlleWerteSuchen.PerformClick()
        K.LbAktienliste.SelectedIndex = K.LbAktienliste.FindStringExact("Beschriftet AG")
        Dim Waehlen = Sub() GetType(Aktien_Kurseverwaltung).GetMethod("LbAktienliste_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(K, {K.LbAktienliste, EventArgs.Empty})
        Waehlen()
        K.TcKursverwaltung.SelectedTab = K.TpHistorischeKurse
        K.txtClose.Text = "12,34"
        Meldung.MitDialog(Sub(Fo) Fo.DialogResult = DialogResult.Yes, Sub() Kursverwaltung_Ribbon_Auswertung(Auswahl.Hinzufügen))
        Waehlen()
        Maengel.AddRange(Beschriftung.Maengel(K).Select(Function(m) "Kursverwaltung: " & m))
        ' Wertpapier wählen's search dialog
        Dim Suchen As New Suche
        Suchen.Show()
        Maengel.AddRange(Beschriftung.Maengel(Suchen).Select(Function(m) "Suche: " & m))
        Suchen.Close()
        ' Profi-Chart and Tagesentwicklung of the security
        K.TcKursverwaltung.SelectedTab = K.TpStammdaten
        Kursverwaltung_Ribbon_Auswertung(Auswahl.ProfiCHarts)
        Application.DoEvents()
        Maengel.AddRange(Beschriftung.Maengel(F.Aktien_Kurse_Charts_Einzel).Select(Function(m) "Profi-Chart: " & m))
        F.Aktien_Kurse_Charts_Einzel.Close()
        K.TcKursverwaltung.SelectedTab = K.TpHistorischeKurse
        K.btnTagesEntwicklung.PerformClick()
        Application.DoEvents()
        For Each Tages In Application.OpenForms.OfType(Of Aktien_TagesEntwicklung)().ToList()
            Maengel.AddRange(Beschriftung.Maengel(Tages).Select(Function(m) "Tagesentwicklung: " & m))
            Tages.Close()
        Next
        ' Manuell Import
        Aktien_Modul.Kursverwaltung_Import_aufrufen(New ListView, False)
        Dim Import = Application.OpenForms.OfType(Of Aktien_Import)().Single()
        Maengel.AddRange(Beschriftung.Maengel(Import).Select(Function(m) "Import: " & m))
        Import.Close()
        ' a new security met in an import
        Dim Neuanlage As New Aktien_Kurse_Import_Neuanlage
        Neuanlage.Show()
        Maengel.AddRange(Beschriftung.Maengel(Neuanlage).Select(Function(m) "Neuanlage: " & m))
        Neuanlage.Close()
        ' Kurs-Export, Kursliste, Kursvergleich
        F.AktienKurse_Export.Show()
        Maengel.AddRange(Beschriftung.Maengel(F.AktienKurse_Export).Select(Function(m) "Kurs-Export: " & m))
        F.AktienKurse_Export.Close()
        Aktien_Modul.Aktien_Kursliste_aufrufen()
        Maengel.AddRange(Beschriftung.Maengel(F.Aktien_Kursliste).Select(Function(m) "Kursliste: " & m))
        F.Aktien_Kursliste.Close()
        Aktien_Modul.ChartVergleich_aufrufen()
        Maengel.AddRange(Beschriftung.Maengel(F.AktienKurse_Doppel_Charts).Select(Function(m) "Kursvergleich: " & m))
        F.AktienKurse_Doppel_Charts.Close()
        K.Close()
        Lizenz_Modul.GBoo_Lizenz_Börse = False

        Programmfenster.Schliessen()
        Assert.True(Maengel.Count = 0, String.Join(vbLf, Maengel))
    End Sub
End Class
