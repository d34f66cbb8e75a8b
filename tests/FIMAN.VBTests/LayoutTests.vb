Imports System.Reflection
Imports FIMAN

' Jobs that only the forms' layouts (.resx) make reachable: the command box in the main window's
' status strip, the calculator's keys, the settings page area and the client assistant's steps;
' and the document tabs of the main window.
Public Class LayoutTests
    Implements IClassFixture(Of TestMandant), IDisposable

    Public Sub New(M As TestMandant)
        Zugriffe_Modul.User_Grundanlage()
        Programmfenster.Zeigen()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Programmfenster.Schliessen()
    End Sub

    <Fact>
    Public Sub Befehlsfeld_oeffnet_Taschenrechner_der_ueber_seine_Tasten_12_plus_30_rechnet()
        Dim H = FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm
        H.StatusStrip1.PerformLayout()
        Assert.True(H.tssTextbox.Width >= 100, "Befehlsfeld " & H.tssTextbox.Width & " px breit")
        H.tssTextbox.Text = "taschenrechner"
        GetType(Hauptmenue_MDIForm).GetMethod("tssTextbox_KeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).
            Invoke(H, {H.tssTextbox, New KeyPressEventArgs(ChrW(13))})
        Dim Rechner = Application.OpenForms.OfType(Of TaschenRechner)().Single()
        For Each Taste In {"1", "2", "+", "3", "0", "="}
            Rechner.Panel1.Controls.OfType(Of Button)().Single(Function(b) b.Text = Taste).PerformClick()
        Next
        Assert.Equal("42", Rechner.txtDisplay.Text)
    End Sub

    ' The main window lies on the screen, and every button of every ribbon tab within it.
    <Fact>
    Public Sub Jede_Schaltflaeche_jedes_Bands_liegt_im_Hauptfenster()
        Dim H = FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm
        Assert.True(H.Left >= 0 AndAlso H.Right <= Screen.PrimaryScreen.WorkingArea.Right, H.Bounds.ToString())
        Dim R = H.rtExtras.Owner
        Dim Treffer = GetType(Ribbon).GetMethod("HitTest", BindingFlags.NonPublic Or BindingFlags.Instance)
        For Each Band In R.Tabs.ToList()
            Band.Visible = True
            R.ActiveTab = Band
            R.Refresh()
            Dim Erreicht As New HashSet(Of Object)
            For X = 0 To R.Width - 1 Step 4
                For Y = 0 To R.Height - 1 Step 4
                    Erreicht.Add(Treffer.Invoke(R, {New Point(X, Y)}))
                Next
            Next
            For Each Knopf In Band.Panels.Where(Function(P) P.Visible AndAlso P.Enabled).SelectMany(Function(P) P.Items).OfType(Of RibbonButton)().Where(Function(K) K.Visible AndAlso K.Enabled)
                Assert.True(Erreicht.Contains(Knopf), Band.Text & ": " & Knopf.Text)
            Next
        Next
    End Sub

    ' A window closed maximized opens maximized again on the same screen (the state as the form holds
    ' it before it is shown: Xvfb has no window manager to maximize it).
    <Fact>
    Public Sub Fenster_maximiert_geschlossen_oeffnet_wieder_maximiert()
        Using Fenster As New Form With {.WindowState = FormWindowState.Maximized}
            FIMANKoordinaten.Fenster_Koordinaten_speichern("LayoutTest", Fenster)
        End Using
        Using Fenster As New Form
            FIMANKoordinaten.Fenster_Koordinaten_laden("LayoutTest", Fenster, 400, 300)
            Assert.Equal(FormWindowState.Maximized, Fenster.WindowState)
        End Using
    End Sub

    ' Haushaltsbuch → Erfolgskonten and → Zwischenbilanz: each has its own tab that brings it back with its ribbon, whose Modul beenden closes it.
    <Fact>
    Public Sub Erfolgskonten_und_Zwischenbilanz_mit_Reiter_und_Modul_beenden()
        Dim H = FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = True
        Try
            Programmfenster.Klick(H, "rbErfolgskonten_Click")
            Programmfenster.Klick(H, "rbZwischenbilanz_Click")
        Finally
            Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = False
        End Try
        For Each Art In {GetType(Grafik_Erfolgskonten), GetType(Zwischen_Bilanz_einfach)}
            Dim Reiter = H.TabControl1.TabPages.Cast(Of TabPage).Single(Function(T) T.Tag.GetType() Is Art)
            H.TabControl1.SelectedTab = Reiter
            Programmfenster.Klick(H, "TabControl1_Click")
            Assert.Same(Reiter.Tag, H.ActiveMdiChild)
            H.editModul_Name_Ribbon_Click(Auswahl.E0EXIT)
            Assert.DoesNotContain(Reiter, H.TabControl1.TabPages.Cast(Of TabPage))
            Assert.DoesNotContain(H.MdiChildren, Function(F) F.GetType() Is Art)
        Next
    End Sub

    ' The help assistant (Assistent on Auf einen Blick): its texts stand out from its background, its title fits its label.
    <Fact>
    Public Sub Assistent_Texte_lesbar()
        FIMAN.My.MyProject.Forms.Auf_einen_Blick.Hilfe_Assistent()
        Dim A = Application.OpenForms.OfType(Of AssistentAllgemein)().Single()
        For Each Text As Label In {A.lblInfo, A.lbAufgabe, A.txtModulName}
            Assert.NotEqual(A.BackColor.ToArgb(), Text.ForeColor.ToArgb())
        Next
        Assert.True(A.txtModulName.PreferredHeight <= A.txtModulName.Height)
    End Sub

    ' Tax calculator (Extras, Steuer Zinsen): its ribbon tabs and page buttons carry captions.
    <Fact>
    Public Sub Steuerrechner_Baender_und_Seitenknoepfe_beschriftet()
        Steuern_Modul.EinkommensSteuerBerechnung_aufrufen()
        Dim E = FIMAN.My.MyProject.Forms.EinkommensSteuer_Berechnung
        For Each Element As RibbonElement In E.BtnLohnsteuer.Owner.Tabs.Cast(Of RibbonElement).Concat({E.BtnLohnsteuer, E.BtnEinkommenssteuer, E.BtnKFZNutzung,
                E.BtnZinseszins, E.BtnRatenzahlung, E.BtnEffektivzins, E.BtnAnnuitaeten, E.BtnVermietungVerpachtung, E.RbAssistent})
            Assert.NotEqual("", Element.Text)
        Next
    End Sub

    <Fact>
    Public Sub Einstellungen_Seite_Mail_passt_in_ihren_Bereich_und_speichert_den_SMTP_Port()
        FIBU_Modul.Einstellungen_Allgemein_aufrufen()
        Dim E = FIMAN.My.MyProject.Forms.Einstellungen_Allgemein_neu
        E.TvMenue.SelectedNode = E.TvMenue.Nodes.Find("Mail", True).Single()
        Dim Seite = E.conEinstellungen.Controls.OfType(Of Einstellungen_Mail)().Single()
        Dim Speichern = Seite.Controls.OfType(Of Button)().Single()
        Assert.True(Speichern.Bottom <= E.conEinstellungen.ClientSize.Height AndAlso Speichern.Right <= E.conEinstellungen.ClientSize.Width)
        Seite.Controls.OfType(Of TextBox)().Last().Text = "2525"
        Speichern.PerformClick()
        FIMANMail.GStr_eMail_SMTP_Port = ""
        FIMANMail.Parameter_eMail_laden(Nothing)
        Assert.Equal("2525", FIMANMail.GStr_eMail_SMTP_Port)
    End Sub

    <Fact>
    Public Sub Mandanten_Assistent_Weiter_erst_ab_4_Zeichen_und_Buchungsjahr_Schritt_vor_dem_Anlegen()
        Dim A As New Mandanten_anlegen_Assistent
        Assert.False(A.Button2.Enabled)
        A.TextBox1.Text = "Muster"
        Assert.True(A.Button2.Enabled)
        A.Show()
        A.Fenster_unsichtbar()
        A.PanBenutzerInformationen.Visible = True
        A.Button8.PerformClick()
        Assert.True(A.PanBuchungsjahr.Visible)
        A.Dispose()
    End Sub

End Class
