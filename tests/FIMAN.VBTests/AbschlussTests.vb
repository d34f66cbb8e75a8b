Imports FIMAN

' Abschluss: interim and closing balance over the test bookings; the year-end closing stays behind the demo check.
Public Class AbschlussTests
    Implements IClassFixture(Of AuswertungMandant)

    Public Sub New(Mandant As AuswertungMandant)
        AuswertungMandant.Deutsch()
    End Sub

    <Fact>
    Public Sub Zwischenbilanz_zeigt_die_Salden()
        Dim Bilanz = AuswertungenTests.F.Zwischen_Bilanz_einfach
        AuswertungenTests.Zeigen(Bilanz)
        Dim Zeilen = {Bilanz.LvAktiv, Bilanz.LvPassiv}.SelectMany(Function(L) L.Items.Cast(Of ListViewItem)).ToList()
        Assert.Equal(Format(800.0, "0.00") & " EUR", Zeilen.First(Function(I) I.Text = "1000").SubItems(2).Text)
        Assert.Equal(Format(-100.0, "0.00") & " EUR", Zeilen.First(Function(I) I.Text = "1200").SubItems(2).Text)
        Assert.DoesNotContain(Zeilen, Function(I) I.Text = "8400")
    End Sub

    ' With the client list and years the program loads at start, the takeover lists the client slots.
    <Fact>
    Public Sub EBK_aus_SBK_listet_die_Mandanten()
        Dim Demo = Werbe_Modu.GEnu_Demo
        FIMANMandant.Mandantenliste_laden()
        FIBU_Global.Main_Grundwerte_Festlegung_Programm()
        Werbe_Modu.GEnu_Demo = Demo
        AuswertungenTests.Zeigen(AuswertungenTests.F.EBK_aus_SBK_Übernahme)
        Assert.Equal(7, AuswertungenTests.F.EBK_aus_SBK_Übernahme.List1.Items.Count)
    End Sub

    <Fact>
    Public Sub Schlussbilanz_oeffnet()
        AuswertungenTests.Zeigen(AuswertungenTests.F.Schlußbilanz_erstellen)
    End Sub

    <Fact>
    Public Sub Assistent_Eroeffnungsbilanz_oeffnet()
        AuswertungenTests.Zeigen(AuswertungenTests.F.EBK_Assistent_aufrufen)
    End Sub

    ' In demo the year-end closing opens the licence dialog instead of the closing balance.
    <Fact>
    Public Sub Jahresabschluss_in_der_Demo_nur_Lizenz()
        Dim Gesehen As String = ""
        Dim Uhr As New Timer With {.Interval = 200}
        AddHandler Uhr.Tick, Sub()
                                 For Each Fo As Form In Application.OpenForms.Cast(Of Form).ToList()
                                     If Fo.Modal Then Gesehen = Fo.GetType().Name : Fo.Close()
                                 Next
                             End Sub
        Werbe_Modu.GEnu_Demo = ENUM_DEMO_STATUS.STATUS2DEMO
        AuswertungenTests.F.Schlußbilanz_erstellen.Close()
        Uhr.Start()
        FIBU_Modul.EndgültigeBilanz_aufrufen()
        Uhr.Stop()
        Assert.Equal("Lizenz_Import", Gesehen)
        Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(Fo) TypeOf Fo Is Schlußbilanz_erstellen)
    End Sub

    ' In an open year the year-end closing begins on its start page; its Weiter leads on to the next
    ' pages, and the balance panel stays hidden until a closing has made the balance.
    <Fact>
    Public Sub Jahresabschluss_beginnt_mit_der_Startseite()
        Dim S = AuswertungenTests.F.Schlußbilanz_erstellen
        AuswertungenTests.Zeigen(S)
        Assert.True(S.panStart.Visible And Not S.PanBilanz.Visible)
        S.btnVorgabenWeiter.PerformClick()
        S.btnVorgabenWeiter2.PerformClick()
        Assert.True(S.panInfo.Visible And S.btnAbschlussDurchfuehren.Visible And Not S.PanBilanz.Visible)
    End Sub

End Class
