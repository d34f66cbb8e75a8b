' Steuer- und Zinsrechner (EinkommensSteuer_Berechnung): the calculators' buttons and the annuity
' fields reach their routines, which write the result into the panel's output fields; the tax return
' (EinkommensSteuer_Erklärung) opens within a client as it does in the program.
Public Class EinkommensSteuerTests
    Implements IClassFixture(Of TestMandant)

    Public Sub New(M As TestMandant)
    End Sub

    <Fact>
    Public Sub RechnerSchreibenIhreErgebnisse()
        Using Formular As New FIMAN.EinkommensSteuer_Berechnung
            Formular.Show()
            Dim Feld = Function(Name As String) Formular.Controls.Find(Name, True)(0)
            ' KFZ-Nutzung: 1 % of 40,000 plus 0.03 % per km for 10 km
            Klick(Formular, "BtnKFZNutzung_Click")
            Feld("Text35").Text = "40000" : Feld("Text34").Text = "10"
            CType(Feld("Command1"), Button).PerformClick()
            Assert.Equal(Format(520.0, "#,##0.00"), Feld("Label73").Text)
            ' Zinseszins: 1,000 at 5 % for 2 years
            Klick(Formular, "BtnZinseszins_Click")
            Feld("Text2").Text = "1000" : Feld("Text3").Text = "5" : Feld("Text4").Text = "2"
            CType(Feld("SSCommand1"), Button).PerformClick()
            Assert.Equal(Format(1102.5, "#,##0.00"), Feld("Text5").Text)
            ' Effektivzins: 6 % nominal credited monthly is 6.17 % a year without costs
            Klick(Formular, "BtnEffektivzins_Click")
            Feld("Text29").Text = "10000" : Feld("Text30").Text = "6" : Feld("Text31").Text = "12"
            CType(Feld("SSCommand5"), Button).PerformClick()
            Assert.Equal(Format(6.17, "#,##0.00"), Feld("Label65").Text)
            ' Annuitäten: typing the interest recomputes the annuity of 100,000 at 3 % + 2 %
            Klick(Formular, "BtnAnnuitaeten_Click")
            Feld("Text26").Text = "100000" : Feld("Text25").Text = "2" : Feld("Text23").Text = "3"
            Assert.Equal(Format(5000.0, "#,##0.00"), Feld("Text27").Text)
            Assert.Equal(Format(98000.0, "#,##0.00"), CType(Feld("List2"), ListView).Items(0).SubItems(4).Text)
            ' Lohnsteuer: class 1, 36,000 a year (no pay period chosen) pays wage tax
            Klick(Formular, "BtnLohnsteuer_Click")
            Feld("Text13").Text = "36000"
            CType(Feld("BtnBerechnen"), Button).PerformClick()
            Assert.True(CDbl(Feld("Label37").Text) > 0)
        End Using
    End Sub

    ' The income tax page's year box offers the tariff years from the start: 40,000 in 2024's table.
    <Fact>
    Public Sub EinkommensteuerJahrVorbelegt()
        Using Formular As New FIMAN.EinkommensSteuer_Berechnung
            Formular.Show()
            Assert.Equal("2024", Formular.CboJahreEinkommensSteuer.Text)
            Assert.Equal(7495.0, Math.Floor(Steuern_Modul.EinkommensSteuer_Betrag(1, 40000, 40000, Formular.CboJahreEinkommensSteuer.Text)))
        End Using
    End Sub

    ' Lohnsteuer (Extras, Steuer Zinsen, Lohnsteuer): class 1 and "Monat" chosen from the lists, 3,000 gross
    ' give the monthly wage tax of the tariff (pay period code 2), a twelfth of the tax on 36,000 a year.
    <Fact>
    Public Sub Lohnsteuer_eines_Monats_aus_den_Listen()
        Steuern_Modul.EinkommensSteuerBerechnung_aufrufen()
        Dim F = FIMAN.My.MyProject.Forms.EinkommensSteuer_Berechnung
        Try
            Klick(F, "BtnLohnsteuer_Click")
            F.Combo1.SelectedIndex = F.Combo1.FindStringExact("1")
            F.Combo3.SelectedIndex = F.Combo3.FindStringExact("Monat")
            F.Text13.Text = "3000"
            F.BtnBerechnen.PerformClick()
            Dim Monat = Steuern_Modul.LohnSteuer_Betrag(1, 3000, F.Combo6.Text, False, 0, 0, 0, False, False, 0, 0, 0, 0, 0, False, False, False, 2)
            Dim Jahr = Steuern_Modul.LohnSteuer_Betrag(1, 36000, F.Combo6.Text, False, 0, 0, 0, False, False, 0, 0, 0, 0, 0, False, False, False, 1)
            Assert.Equal(Format(Monat, "#,##0.00"), F.Label37.Text)
            Assert.InRange(Monat, Jahr / 12 - 1, Jahr / 12 + 1)
            Assert.True(Monat > 0)
        Finally
            F.Dispose()
        End Try
    End Sub

    ' Einkommensteuer-Erklärung (Extras, Einkommenssteuer): its ribbon carries captions, the wage field is found
    ' by the caption beside it, and 40,000 typed there gives 2024's tax on Refresh, again on a second Refresh.
    <Fact>
    Public Sub Erklaerung_Band_und_Lohnfeld_beschriftet_berechnet_Steuer()
        Zugriffe_Modul.User_Grundanlage()
        ModulAufrufe.Aufrufen_MiniEinkommenssteuererklärung(Nothing, False)
        Dim E = FIMAN.My.MyProject.Forms.EinkommensSteuer_Erklärung
        Try
            For Each Element As RibbonElement In E.RbNeu.Owner.Tabs.Cast(Of RibbonElement).Concat({E.BtnModul, E.RbNeu, E.RbEinleitung, E.RbPersoenlicheDaten, E.RbEinkuenfte, E.RbRefresh})
                Assert.NotEqual("", Element.Text)
            Next
            Programmfenster.Klick(E, "RbEinkuenfte_Click")
            Dim Lohn = E.TxtEinkuenfteNichtSelbstaendigeArbeit_Stpf
            Dim Beschriftung = Lohn.Parent.Controls.OfType(Of Label).Single(Function(L) L.Top = Lohn.Top AndAlso L.Right < Lohn.Left)
            Assert.Equal("Einkünfte nicht selbständige Arbeit (Stpf. | Gatte)", Beschriftung.Text)
            Assert.True(Beschriftung.PreferredWidth <= Beschriftung.Width)
            Lohn.Text = "40000"
            Programmfenster.Klick(E, "RbRefresh_Click")
            Assert.StartsWith(Format(7495.36, "0.00"), E.TxtZuversteuern.Text)
            ' The amounts are shown without currency, so a second calculation reads them back.
            Programmfenster.Klick(E, "RbRefresh_Click")
            Assert.Equal(Format(7495.36, "0.00"), E.TxtZuversteuern.Text)
        Finally
            E.Dispose()
        End Try
    End Sub

    ' Einkommensteuer-Erklärung: medical costs below the reasonable burden, and a saver allowance above the
    ' capital income, leave the income and so the tax on 40,000 wages as they are.
    <Fact>
    Public Sub Erklaerung_Krankheitskosten_und_Sparerfreibetrag_senken_nur_bis_null()
        Zugriffe_Modul.User_Grundanlage()
        ModulAufrufe.Aufrufen_MiniEinkommenssteuererklärung(Nothing, False)
        Dim E = FIMAN.My.MyProject.Forms.EinkommensSteuer_Erklärung
        Try
            E.TxtEinkuenfteNichtSelbstaendigeArbeit_Stpf.Text = "40000"
            E.TxtKrankheitskosten.Text = "100" : E.TxtKrankheitskostenZumutbareBelastung.Text = "1000"
            Programmfenster.Klick(E, "RbRefresh_Click")
            Assert.Equal(Format(7495.36, "0.00"), E.TxtZuversteuern.Text)
            E.TxtKrankheitskosten.Text = "" : E.TxtKrankheitskostenZumutbareBelastung.Text = ""
            E.TxtEinnahmenKapitalvermoegen_Stpf.Text = "100" : E.TxtEinnahmenKapitalvermoegenSparerfreibetrag_Stpf.Text = "1000"
            Programmfenster.Klick(E, "RbRefresh_Click")
            Assert.Equal(Format(7495.36, "0.00"), E.TxtZuversteuern.Text)
        Finally
            E.Dispose()
        End Try
    End Sub

End Class
