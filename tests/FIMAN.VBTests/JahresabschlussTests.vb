Imports System.IO
Imports System.Linq
Imports FIMAN

' A test client whose year 2024 is closed as a user closes it: accounts 1200 Bank, 4000 Lebensmittel
' and 8400 Erlöse made with Neues Konto (each in its place of the balance outline), the bookings
' 1200 an 0800 2.500,00, 4000 an 1200 150,00 and 1200 an 8400 300,00 booked, then the
' full version's Haushaltsbuch → Jahresabschluss followed to its end (Weiter, Weiter, Abschluss
' durchführen with three Yes, Fertig).
Public Class JahresabschlussMandant
    Inherits TestMandant

    Public ReadOnly Schluss As Schlußbilanz_erstellen

    Public Sub New()
        Programmfenster.Zeigen()
        FIMANParameter.Parameter_Währung_Laden("", Server)
        ' Girokonten, Aufw. für tägliches Überleben and sonstige Erträge in the year's outline
        BuchungsMandant.Konto(1, "1200", "Bank", 11)
        BuchungsMandant.Konto(4, "4000", "Lebensmittel", 31)
        BuchungsMandant.Konto(8, "8400", "Erlöse", 24)
        ' Neues Konto puts each at the first free row of its class; 0800 is the system accounts' Eigenkapital
        AuswertungMandant.Buchen("1", "15.01.2024", 0, 1, 0, 0, 2500.0)
        AuswertungMandant.Buchen("2", "20.02.2024", 0, 4, 0, 1, 150.0)
        AuswertungMandant.Buchen("3", "10.03.2024", 0, 1, 0, 8, 300.0)

        Dim Demo = Werbe_Modu.GEnu_Demo
        Werbe_Modu.GEnu_Demo = ENUM_DEMO_STATUS.STATUS0VOLLVERSION
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = True
        FIBU_Modul.EndgültigeBilanz_aufrufen()
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = False
        Werbe_Modu.GEnu_Demo = Demo
        Schluss = FIMAN.My.MyProject.Forms.Schlußbilanz_erstellen
        Schluss.btnVorgabenWeiter.PerformClick()
        Schluss.btnVorgabenWeiter2.PerformClick()
        Using Meldung.Antworten(DialogResult.Yes)
            Schluss.btnAbschlussDurchfuehren.PerformClick()
        End Using
        Schluss.btnFertig.PerformClick()
    End Sub

End Class

' Jahresabschluss: the closing balance as the wizard shows it right after the closing, printed from
' the ribbon, and booking in the closed year.
Public Class JahresabschlussTests
    Implements IClassFixture(Of JahresabschlussMandant)

    Private ReadOnly S As Schlußbilanz_erstellen
    Private Shared ReadOnly Property F As FIMAN.My.MyProject.MyForms = FIMAN.My.MyProject.Forms

    Public Sub New(Mandant As JahresabschlussMandant)
        S = Mandant.Schluss
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
    End Sub

    Private Shared Function Zeilen(Liste As ListView) As String()
        Return Liste.Items.Cast(Of ListViewItem).Select(Function(I) I.Text.Trim & " " & I.SubItems(1).Text & " " & I.SubItems(2).Text).ToArray()
    End Function

    Private Sub Seite(Index As Integer)
        S.SSTab1.SelectedIndex = Index
        Programmfenster.Klick(S, "SSTab1_Click")
    End Sub

    ' Right after the closing: Aktiva 1200 and Passiva 0800 (capital with the profit) 2.650,00 each, the
    ' SBK's totals 2.650,00 / 2.650,00, the GuV 4000 150,00 against 8400 300,00.
    <Fact>
    Public Sub Schlussbilanz_nach_dem_Abschluss_zeigt_die_Abschlussbuchungen()
        Dim Betrag = Function(W As Double) Format(W, "0.00") & " EUR"
        Dim Summe = Function(W As Double) Format(W, "#,##0.00") & " EUR"
        Assert.Equal({"1200 " & Betrag(2650) & " " & Betrag(0)}, Zeilen(S.LvAktiv))
        Assert.Equal({Summe(2650), Summe(2650)}, {S.Bezeichnung2.Text, S.Bezeichnung3.Text})
        Seite(1)
        Assert.Equal({"0800 " & Betrag(0) & " " & Betrag(2650)}, Zeilen(S.LvPassiv))
        Seite(2)
        Assert.Equal({"4000 " & Betrag(150) & " " & Betrag(0), "8400 " & Betrag(0) & " " & Betrag(300)}, Zeilen(S.LvGuV))
        Assert.Equal({Summe(150), Summe(300)}, {S.Bezeichnung2.Text, S.Bezeichnung3.Text})
    End Sub

    ' The ribbon shows Drucken; with Aktiva in front it prints the asset side to the PDF printer.
    <Fact>
    Public Sub Schlussbilanz_drucken_legt_die_Aktiva_im_PDF_ab()
        Seite(0)
        S.Activate()
        Assert.True(F.Hauptmenue_MDIForm.rpAusgabe.Visible)
        Dim Ordner = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Dim Vorher = If(Directory.Exists(Ordner), Directory.GetFiles(Ordner, "*.pdf"), New String() {})
        Meldung.MitDialog(Sub(Fo)
                              If TypeOf Fo Is Einstellungen_Drucker Then DirectCast(Fo, Einstellungen_Drucker).BtnWeiter.PerformClick()
                              If TypeOf Fo Is PrintPreviewDialog Then
                                  ' the Print button (the first) of the preview's toolbar
                                  Dim Leiste = Fo.Controls.OfType(Of ToolBar)().First()
                                  GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Leiste, {New ToolBarButtonClickEventArgs(Leiste.Buttons(0))})
                                  Fo.Close()
                              End If
                          End Sub, Sub() F.Hauptmenue_MDIForm.rbDrucken.PerformClick())
        ' the PDF printer may take a moment; other PDFs in the folder are not ours
        Dim Text = ""
        For i = 1 To 60
            For Each Neu In If(Directory.Exists(Ordner), Directory.GetFiles(Ordner, "*.pdf").Except(Vorher), {})
                Dim P = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & Neu & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                Dim T = P.StandardOutput.ReadToEnd()
                If T.Contains("Schlussbilanz Aktiv") Then Text = T
            Next
            If Text <> "" Then Exit For
            Threading.Thread.Sleep(500)
        Next
        Assert.Contains("1200", Text)
        Assert.Contains(Format(2650.0, "0.00") & " EUR", Text)
    End Sub

    ' Buchen in the closed year hides "nur Buchung durchführen"; its key F2 books nothing either.
    <Fact>
    Public Sub F2_bucht_nicht_im_abgeschlossenen_Jahr()
        FIBU_Modul.Aufrufen_Buchen_Profi()
        Dim B = F.Buchen_Eingabe
        Assert.False(F.Hauptmenue_MDIForm.rbHinzufuegen.Visible)
        B.txtBeleg.Text = "4" : B.txtBetrag.Text = "10" : B.CboKontoSollErstellung.Text = "4000" : B.CboKontoHabenErstellung.Text = "1200"
        B.GetType().GetMethod("Buchen_Eingabe_Modul_KeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(B, {B, New KeyEventArgs(Keys.F2)})
        Dim Journal = FENROLOR.FENROLORJournal.ReadListeSuchbegriff("joDatum,joBeleg", "2024", FIMANDatenbank.GSQLServer, FIMANMandant.GMandant, "ASC", 0)
        Assert.DoesNotContain(Journal, Function(J) J.Beleg.Trim = "4")
        Assert.Contains(Journal, Function(J) J.Beleg.Trim = "3")
    End Sub

End Class
