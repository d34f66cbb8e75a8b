Imports System.IO
Imports FIMAN

' A client in 2024: 1200 Bank, 4000 Lebensmittel and 8400 Erlöse beside the system accounts,
' booked 1200 an 0800 2.500,00; 4000 an 1200 150,00; 1200 an 8400 300,00.
Public Class EbkMandant
    Inherits TestMandant

    Public Sub New()
        AuswertungMandant.Deutsch()
        Konto(0, 1, "1200", "Bank", 11)
        Konto(0, 4, "4000", "Lebensmittel", 31)
        Konto(0, 8, "8400", "Erlöse", 24)
        AuswertungMandant.Buchen("1", "15.01.2024", 0, 1, 0, 0, 2500.0)
        AuswertungMandant.Buchen("2", "20.02.2024", 0, 4, 0, 1, 150.0)
        AuswertungMandant.Buchen("3", "10.03.2024", 0, 1, 0, 8, 300.0)
    End Sub

    Private Shared Sub Konto(Zeile As Integer, Klasse As Integer, Nummer As String, Name As String, Art As Integer)
        FIMANKontenplan.KontoDB(Zeile, Klasse) = New FIMANKontenplan With {.Nummer = Nummer, .Kurzzeichen = Name, .Namen1 = Name, .Konto_belegt = 1, .Klasse = Klasse, .Kontenart_Gliederung_einfach = Art}
        FIMANKontenplan.DBpruefen(Zeile, Klasse)
        FIBU_Modul.KontenplanDatenbank_hinzufuegen("2024", Zeile, Klasse, FIMANDatenbank.GSQLServer)
    End Sub
End Class

' EBK aus SBK übernehmen (Start-Assistent): the closing balance of the closed year opens the next year.
Public Class EbkAusSbkTests
    Implements IClassFixture(Of EbkMandant)

    Private ReadOnly Mandant As EbkMandant

    Public Sub New(M As EbkMandant)
        Mandant = M
        AuswertungMandant.Deutsch()
    End Sub

    ' 2024 closed as the Jahresabschluss closes it; the wizard, opened after a start as the Start-Assistent
    ' opens it, makes 2025 with its chart from the closing balance, leaves 2024 closed and closes; run again
    ' it stops; Benutzer fortsetzen then opens 2025. The wizard makes the
    ' next year once per client.
    <Fact>
    Public Sub EBK_aus_SBK_eroeffnet_das_Folgejahr_nur_einmal()
        ' As the program on loading a client: settings saved, then loaded.
        Dim Symbol = FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm.NotifyIcon1
        FIMANParameter.Parameter_Datenbanken_speichern(Mandant.Server, Symbol)
        FIMANParameter.Parameter_Laden(False, Mandant.Verzeichnis, Symbol)
        FIMANMandant.Mandantenliste_laden()
        SBK_Modul.SBK_Abschluss("9100", "9800")
        FIBU_Global.GInt_AbSchluss = 1
        FIBU_Modul.BuchungsJahr_speichernDB("2024", True, FIMANDatenbank.GSQLServer)
        Dim Buchungen2024 = Buchungen("2024", "1200").Count + Buchungen("2024", "0800").Count
        FIBU_Modul.GBoo_Exist = False

        Dim Uhr As New Timer With {.Interval = 200}
        AddHandler Uhr.Tick, Sub()
                                 For Each Fo As Form In Application.OpenForms.Cast(Of Form).ToList()
                                     If Fo.Modal Then Fo.Close()
                                 Next
                             End Sub
        Uhr.Start()
        Dim Assistent = AuswertungenTests.F.EBK_aus_SBK_Übernahme
        AuswertungenTests.Zeigen(Assistent)
        Assistent.BtnStart.PerformClick()
        ' Client and year picked in the lists. The box holds the client's year as Load
        ' writes the current year into it; picking the client empties the box, and picking the year the
        ' box's value already holds changes no value.
        Assistent.Text5.Text = ""
        Assistent.Text5.Text = "2024"
        Assistent.List1.SelectedIndex = 0
        Klick(Assistent, "List1_Click")
        Assistent.List2.SelectedIndex = Assistent.List2.Items.IndexOf("2024")
        Klick(Assistent, "List2_Click")
        Assistent.BtnWeiterMandant.PerformClick()
        Assert.True(Assistent.Picture1.Visible)
        Dim Zeile = Assistent.Gitter0.Items.Cast(Of ListViewItem).Single(Function(I) I.Text.Trim() = "1200")
        Assert.Equal("2650,00 EUR", Zeile.SubItems(1).Text.Trim())
        Assistent.BtnWeiter.PerformClick()
        Assistent.btnFertig.PerformClick()

        Assert.True(Assistent.IsDisposed)
        Assert.True(Directory.Exists(Mandant.Verzeichnis & "Test/2025"))
        Assert.Equal(2650.0, Buchungen("2025", "1200").Sum(Function(B) B.BetragSEinzelbuchung - B.BetragHEinzelbuchung))
        Assert.Equal(-2650.0, Buchungen("2025", "0800").Sum(Function(B) B.BetragSEinzelbuchung - B.BetragHEinzelbuchung))
        ' The liability's opening entry carries its amount as the asset's does, not negated.
        Dim Eroeffnung = Buchungen("2025", "0800").Single()
        Assert.Equal({2650.0, 2650.0}, {Eroeffnung.BetragSoll1Doppelbuchung, Eroeffnung.BetragHaben1Doppelbuchung})
        Assert.Equal("0", FIMANBuchungsjahr.ReadListe("2025", FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)("AbSchluss"))
        Assert.Equal("1", FIMANBuchungsjahr.ReadListe("2024", FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)("AbSchluss"))
        Assert.Equal(Buchungen2024, Buchungen("2024", "1200").Count + Buchungen("2024", "0800").Count)
        ' 2025 has a chart of its own, stored in the format a year is loaded in, and its Saldenliste
        ' shows the opening balances.
        FIMANParameter.Parameter_Laden_Kontenplan_Format("2025", FIMANDatenbank.GSQLServer)
        Assert.Equal(2, FIMANKontenplan.GInt_Kontenplan_Format)
        Dim Bank = FIMANKontenplan.Read("1200", "2025", FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
        Dim Kapital = FIMANKontenplan.Read("0800", "2025", FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
        Assert.Equal({2650.0, 0.0, 0.0, 2650.0}, {Bank.Summe_Soll, Bank.Summe_Haben, Kapital.Summe_Soll, Kapital.Summe_Haben})

        Dim Buchungen2025 = Buchungen("2025", "1200").Count + Buchungen("2025", "0800").Count
        ' 2025 is there now: the wizard on 2024 goes no further and books nothing.
        Assistent = AuswertungenTests.F.EBK_aus_SBK_Übernahme
        AuswertungenTests.Zeigen(Assistent)
        Assistent.BtnStart.PerformClick()
        Assistent.Text5.Value = 2024
        Assistent.BtnWeiterMandant.PerformClick()
        Assert.False(Assistent.Picture1.Visible)
        Assert.Equal(Buchungen2025, Buchungen("2025", "1200").Count + Buchungen("2025", "0800").Count)
        Assert.Equal("1", FIMANBuchungsjahr.ReadListe("2024", FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)("AbSchluss"))
        Assert.Equal(Buchungen2024, Buchungen("2024", "1200").Count + Buchungen("2024", "0800").Count)
        Assistent.Close()

        ' Benutzer fortsetzen in the same session, with the database the wizard opened:
        ' Fortsetzen, the client, Weiter, 2025, Öffnen opens 2025 as after a restart.
        Dim Auswahl = AuswertungenTests.F.Mandanten_Auswahl
        Auswahl.Show()
        Klick(Auswahl, "CommandLink2_Click")
        Auswahl.LvBenutzer.Items.Cast(Of ListViewItem).Single(Function(I) I.Text = "Test").Selected = True
        Klick(Auswahl, "LvBenutzer_Click")
        Klick(Auswahl, "Button9_Click")
        Auswahl.nudJahr.Value = 2025
        Auswahl.btnOeffnen.PerformClick()
        Uhr.Stop()
        Assert.False(Auswahl.Visible)
        Assert.True(FIBU_Modul.GBoo_Exist)
        Assert.Equal("2025", FIMANParameter.GStr_BuchungsJahr)
        Assert.Equal({"1200", "2650"}, {FIMANKontenplan.KontoDB(0, 1).Nummer.Trim(), CStr(FIMANKontenplan.KontoDB(0, 1).Summe_Soll)})
    End Sub

    Private Shared Function Buchungen(Jahr As String, Konto As String) As List(Of FIMANKontoauszug)
        Return FIMANKontoauszug.ReadlisteJahrKonto(Jahr, Konto, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
    End Function

End Class
