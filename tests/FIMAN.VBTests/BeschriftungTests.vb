Imports System.Text.RegularExpressions
Imports FIMAN

' What a new user reads on a screen: each box to fill has a caption beside it (left of it in its row, above
' it in its column, or its group's caption when the group holds only it), each button and choice a text
' that says what it does, each figure a caption, each list column a heading, and no text too faint on its background or cut.
Public Module Beschriftung
    ' Texts made from the controls' names: "Option", "Command 1", "Check 1", "Label 3 a", "Schaltfläche 2" …
    ' Words that are captions of their own ("Bezeichnung", "Titel") read so only with a number.
    Private ReadOnly Steuerelementname As New Regex("^(SS |Sev )?((Label|Option|Command|Check|Schaltfläche|Image|Column( ?Header)?|Combo|Frame|Pag)( ?\d+)?|(Bezeichnung|Spalte|Text|Gruppe|Seite|Titel) ?\d+)( ?[a-z]x?)?$")
    ' A figure shown to the user ("0,00", "35,50 %", "1.200,00 EUR"): it needs a caption as a box does, and is none.
    Private ReadOnly Zahl As New Regex("^-?[\d.]*\d(,\d+)? ?(%|€|EUR)?$")

    ''' <summary>What a user can't read on the visible part of Wurzel (each tab page is shown in turn): "" each.</summary>
    Public Function Maengel(Wurzel As Control) As List(Of String)
        Dim Liste As New List(Of String)
        Pruefen(Wurzel, Liste)
        Return Liste
    End Function

    ''' <summary>Maengel of Formular with each of its pages shown alone in turn, as a wizard's Weiter buttons show them.</summary>
    Public Function MaengelSeitenweise(Formular As Control, Seiten As Control()) As List(Of String)
        Dim Liste As New List(Of String)
        For Each Seite In Seiten
            For Each P In Seiten
                P.Visible = P Is Seite
            Next
            Pruefen(Formular, Liste)
        Next
        Return Liste
    End Function

    Private Function Lesbar(Text As String, Optional C As Control = Nothing) As Boolean
        Return Text IsNot Nothing AndAlso Text.Trim() <> "" AndAlso Not Steuerelementname.IsMatch(Text.Trim()) AndAlso Not (C IsNot Nothing AndAlso Namenstext(C.Name) = Text.Trim())
    End Function

    ' The text a designer makes from a control's name of two words or more: "MwStKennung_0" -> "Mw St Kennung 0".
    Private Function Namenstext(Name As String) As String
        Dim Woerter = Regex.Replace(Regex.Replace(Name, "([a-zäöü])([A-ZÄÖÜ\d])|(\d)([A-Za-z])", "$1$3 $2$4"), "_+", " ").Trim()
        Return If(Woerter.Contains(" "), Woerter, Nothing)
    End Function

    ' WCAG's contrast ratio of two colours: 1 (same) to 21 (black on white); under 3 a text is too faint to read.
    Private Function Kontrast(A As Color, B As Color) As Double
        Dim Helligkeit = Function(F As Color) {F.R, F.G, F.B}.Select(Function(K) If(K / 255.0 <= 0.03928, K / 255.0 / 12.92, ((K / 255.0 + 0.055) / 1.055) ^ 2.4)).Zip({0.2126, 0.7152, 0.0722}, Function(K, G) K * G).Sum()
        Dim H1 = Helligkeit(A), H2 = Helligkeit(B)
        Return (Math.Max(H1, H2) + 0.05) / (Math.Min(H1, H2) + 0.05)
    End Function

    ' A text wider or higher than the control that shows it is cut.
    Private Function Abgeschnitten(C As Control) As Boolean
        If TypeOf C Is Label AndAlso CType(C, Label).AutoSize OrElse TypeOf C Is ButtonBase AndAlso (CType(C, ButtonBase).Image IsNot Nothing OrElse C.AutoSize) Then Return False
        Dim Platz = C.ClientSize.Width - C.Padding.Horizontal - If(TypeOf C Is CheckBox OrElse TypeOf C Is RadioButton, 18, If(TypeOf C Is ButtonBase, 6, 0))
        If Platz <= 0 OrElse C.Text.Trim() = "" Then Return False
        Dim Noetig = TextRenderer.MeasureText(C.Text.Trim(), C.Font, New Size(Platz, Integer.MaxValue), TextFormatFlags.WordBreak)
        Return Noetig.Width > Platz + 4 OrElse Noetig.Height > C.ClientSize.Height + 4
    End Function

    ' A control that shows its text in ForeColor on BackColor: labels, buttons, boxes and lists.
    Private Function Beschrieben(C As Control) As Boolean
        Return (TypeOf C Is Label OrElse TypeOf C Is ButtonBase) AndAlso C.Text <> "" OrElse TypeOf C Is TextBoxBase OrElse TypeOf C Is ComboBox OrElse TypeOf C Is ListBox OrElse TypeOf C Is ListView
    End Function

    ' A figure in a label or a read-only box.
    Private Function Anzeige(C As Control) As Boolean
        Return (TypeOf C Is Label OrElse TypeOf C Is TextBoxBase AndAlso Not Eingabe(C)) AndAlso Zahl.IsMatch(C.Text.Trim())
    End Function

    ' Column headings that name the column's control, not what the code fills in.
    Private Function Spaltenkoepfe(C As Control) As IEnumerable(Of String)
        If TypeOf C Is ListView AndAlso CType(C, ListView).View = View.Details AndAlso CType(C, ListView).HeaderStyle <> ColumnHeaderStyle.None Then Return CType(C, ListView).Columns.Cast(Of ColumnHeader).Where(Function(S) S.Width > 0).Select(Function(S) S.Text)
        If TypeOf C Is DataGridView AndAlso CType(C, DataGridView).ColumnHeadersVisible Then Return CType(C, DataGridView).Columns.Cast(Of DataGridViewColumn).Where(Function(S) S.Visible).Select(Function(S) S.HeaderText)
        Return {}
    End Function

    Private Function Sichtbar(C As Control) As Boolean
        Return C.Visible AndAlso C.Width > 0 AndAlso C.Height > 0
    End Function

    Private Function Eingabe(C As Control) As Boolean
        If TypeOf C Is TextBoxBase Then Return Not CType(C, TextBoxBase).ReadOnly AndAlso C.Enabled
        Return (TypeOf C Is ComboBox OrElse TypeOf C Is DateTimePicker OrElse TypeOf C Is UpDownBase OrElse TypeOf C Is ListBox) AndAlso C.Enabled
    End Function

    Private Function Hintergrund(C As Control) As Color
        Dim P = C
        Do While P.BackColor.A = 0 AndAlso P.Parent IsNot Nothing
            P = P.Parent
        Loop
        Return P.BackColor
    End Function

    Private Function Zwischen(C As Control, Links As Integer, Rechts As Integer, Oben As Integer, Unten As Integer, Ausser As Control) As Boolean
        Return C.Parent.Controls.Cast(Of Control).Any(Function(X) X IsNot C AndAlso X IsNot Ausser AndAlso Sichtbar(X) AndAlso
            X.Left < Rechts AndAlso X.Right > Links AndAlso X.Top < Unten AndAlso X.Bottom > Oben)
    End Function

    Private Function Beschriftet(C As Control) As Boolean
        Dim Beschriftungen = C.Parent.Controls.OfType(Of Label).Where(Function(L) L IsNot C AndAlso Sichtbar(L) AndAlso Lesbar(L.Text, L) AndAlso Not Zahl.IsMatch(L.Text.Trim())).ToList()
        ' left of it in its row, nothing between
        If Beschriftungen.Any(Function(L) L.Top < C.Bottom AndAlso L.Bottom > C.Top AndAlso L.Right <= C.Left + 2 AndAlso C.Left - L.Right <= 40 AndAlso
                                  Not Zwischen(C, L.Right, C.Left, Math.Max(L.Top, C.Top), Math.Min(L.Bottom, C.Bottom), L)) Then Return True
        ' above it in its column: close above, or a column heading with only boxes between
        Dim Oben = Beschriftungen.Where(Function(L) L.Bottom <= C.Top + 2 AndAlso L.Left < C.Right AndAlso L.Right > C.Left).OrderByDescending(Function(L) L.Bottom).FirstOrDefault()
        If Oben IsNot Nothing AndAlso (C.Top - Oben.Bottom <= 30 OrElse Not C.Parent.Controls.Cast(Of Control).Any(Function(X) Sichtbar(X) AndAlso Not Eingabe(X) AndAlso X IsNot Oben AndAlso
                                           X.Left < C.Right AndAlso X.Right > C.Left AndAlso X.Top >= Oben.Bottom AndAlso X.Bottom <= C.Top)) Then Return True
        ' the only box of a group with a caption
        Return TypeOf C.Parent Is GroupBox AndAlso Lesbar(C.Parent.Text) AndAlso C.Parent.Controls.Cast(Of Control).Count(Function(X) Sichtbar(X) AndAlso (Eingabe(X) OrElse Anzeige(X))) = 1
    End Function

    Private Sub Pruefen(Behaelter As Control, Liste As List(Of String))
        If TypeOf Behaelter Is TabControl Then
            Dim Reiter = CType(Behaelter, TabControl)
            For Each Seite As TabPage In Reiter.TabPages
                Reiter.SelectedTab = Seite
                Application.DoEvents()
                Pruefen(Seite, Liste)
            Next
            Return
        End If
        Dim Rollen = TypeOf Behaelter Is ScrollableControl AndAlso CType(Behaelter, ScrollableControl).AutoScroll
        For Each C As Control In Behaelter.Controls
            If Not Sichtbar(C) Then Continue For
            Dim Name = Behaelter.Name & "." & C.Name
            If Not Rollen AndAlso Not TypeOf Behaelter Is Form AndAlso (C.Right > Behaelter.ClientSize.Width + 2 OrElse C.Bottom > Behaelter.ClientSize.Height + 2) Then Liste.Add(Name & ": outside the visible part")
            If Beschrieben(C) AndAlso Kontrast(C.ForeColor, Hintergrund(C)) < 3 Then Liste.Add(Name & ": text too faint on its background (" & Kontrast(C.ForeColor, Hintergrund(C)).ToString("0.0") & ":1)")
            If (TypeOf C Is Label OrElse TypeOf C Is ButtonBase) AndAlso Abgeschnitten(C) Then Liste.Add(Name & ": text """ & C.Text & """ cut")
            For Each Kopf In Spaltenkoepfe(C)
                If Not Lesbar(Kopf) Then Liste.Add(Name & ": column heading """ & Kopf & """")
            Next
            If Anzeige(C) AndAlso Not Beschriftet(C) Then Liste.Add(Name & ": figure """ & C.Text & """ without caption")
            If Eingabe(C) Then
                If C.Height < 10 Then Liste.Add(Name & ": " & C.Height & " px high")
                If Not Beschriftet(C) Then Liste.Add(Name & ": no caption")
                ' a control in front of it covers it
                If Behaelter.Controls.Cast(Of Control).Any(Function(X) Sichtbar(X) AndAlso Behaelter.Controls.GetChildIndex(X) < Behaelter.Controls.GetChildIndex(C) AndAlso X.Bounds.IntersectsWith(C.Bounds)) Then Liste.Add(Name & ": covered")
            ElseIf TypeOf C Is ButtonBase AndAlso Not Lesbar(C.Text, C) AndAlso C.Enabled AndAlso (C.Text <> "" OrElse (CType(C, ButtonBase).Image Is Nothing AndAlso C.BackgroundImage Is Nothing)) Then
                Liste.Add(Name & ": reads """ & C.Text & """")
            ElseIf TypeOf C Is Label AndAlso C.Text <> "" AndAlso Not Lesbar(C.Text, C) AndAlso Not Zahl.IsMatch(C.Text.Trim()) Then
                Liste.Add(Name & ": reads """ & C.Text & """")
            End If
            If C.HasChildren AndAlso Not Eingabe(C) AndAlso Not TypeOf C Is UserControl Then Pruefen(C, Liste)
        Next
    End Sub
End Module

' The bookkeeping, client and settings screens a new user fills in.
Public Class BuchhaltungsmaskenBeschriftetTests
    Implements IClassFixture(Of TestMandant)

    Private ReadOnly M As TestMandant

    Public Sub New(M As TestMandant)
        Me.M = M
        FIMANFarben.XPFarbe_laden()                            ' the colour scheme, as the program's start loads it
        FIMANParameter.GBoo_Lizenz_Anzeige = False             ' the licence notice was accepted at the first start (a test's reload sets it again)
        Programmfenster.Zeigen()
    End Sub

    <Fact>
    Public Sub Eingabefelder_haben_Beschriftungen()
        Dim Maengel As New List(Of String)
        ' Mandanten, Systemkonten, Zugriffe, Einstellungen, Neues Konto
        Dim F = FIMAN.My.MyProject.Forms
        ' Systemkonten festlegen, as Kontenplan -> Systemkonten opens it
        F.Systemkonten_festlegen.Show()
        Maengel.AddRange(Beschriftung.Maengel(F.Systemkonten_festlegen))
        F.Systemkonten_festlegen.Close()
        ' Mandanten-Profil: the choice of use, then the address page
        Dim Profil As New Mandanten_Profil
        Profil.Show()
        Maengel.AddRange(Beschriftung.Maengel(Profil))
        Profil.Option10.Checked = True
        Profil.btnWeiter.PerformClick()
        Maengel.AddRange(Beschriftung.Maengel(Profil))
        Profil.Close()
        ' Mandanten Auswahl in its Einsteiger view, as a new user meets it: the tiles, Fortsetzen's client list
        ' with the client picked, then the year
        Dim Auswahl = F.Mandanten_Auswahl
        Auswahl.Show()
        Klick(Auswahl, "CheckBox5_Click")
        Maengel.AddRange(Beschriftung.Maengel(Auswahl))
        Klick(Auswahl, "CommandLink2_Click")
        Auswahl.LvBenutzer.Items(1).Selected = True                ' the test client, in slot 1
        Klick(Auswahl, "LvBenutzer_Click")
        Maengel.AddRange(Beschriftung.Maengel(Auswahl))
        FIMANParameter.GBoo_Menues_anzeigen_FIBU = True
        Auswahl.btnWeiter.PerformClick()
        Maengel.AddRange(Beschriftung.Maengel(Auswahl))
        ' Mandanten Auswahl in its Profi view: the client, then the year
        Klick(Auswahl, "CheckBox10_Click")
        Maengel.AddRange(Beschriftung.Maengel(Auswahl))
        FIMANParameter.GBoo_Menues_anzeigen_FIBU = True
        Auswahl.btnWeiterAssistent.PerformClick()
        Maengel.AddRange(Beschriftung.Maengel(Auswahl))
        Auswahl.Close()
        ' the client assistant, each page in turn
        Dim Assistent As New Mandanten_anlegen_Assistent
        Assistent.Show()
        Maengel.AddRange(Beschriftung.MaengelSeitenweise(Assistent, {Assistent.PanAssistentStart, Assistent.PanBenutzerFestlegen, Assistent.PanPfad, Assistent.PanBenutzerInformationen, Assistent.PanBuchungsjahr, Assistent.PanAnlegenFertig}))
        Assistent.Close()
        ' Zugriffsberechtigungen: a new user
        Dim Zugriffe = F.Zugriffsberechtigungen_festlegen2
        Zugriffe.Show()
        Maengel.AddRange(Beschriftung.Maengel(Zugriffe))
        Zugriffe.TabControl1.SelectedTab = Zugriffe.TabPage1
        Zugriffe.roCommand2.PerformClick()
        Maengel.AddRange(Beschriftung.Maengel(Zugriffe))
        Zugriffe.Close()
        ' Einstellungen -> allgemeine Vorgaben
        Dim Vorgaben As New Einstellungen_allgemeine_Vorgaben
        Dim Fenster As New Form With {.ClientSize = Vorgaben.Size}
        Fenster.Controls.Add(Vorgaben)
        Fenster.Show()
        Maengel.AddRange(Beschriftung.Maengel(Vorgaben))
        Fenster.Close()
        ' Neues Konto, as the Haushaltsbuch opens it
        Dim Konto = BuchungsMandant.Neues_Konto()
        ' each page of the assistant in turn, in the order its Weiter buttons show them
        Maengel.AddRange(Beschriftung.MaengelSeitenweise(Konto, {Konto.Picture1, Konto.Picture2, Konto.Picture3, Konto.Picture9, Konto.Picture5, Konto.Picture7, Konto.Picture8, Konto.Picture6, Konto.Picture4}))
        Konto.Close()
        ' Mandanten Auswahl and its assistant leave no client loaded: the test client again
        FIMANDatenbank.GSQLServer = M.Server : FIMANMandant.GMandant = M.Mandant : FIMANMandant.GStr_Mandant_Name = M.Mandant.Name

        ' Eröffnungsbilanz, Buchen, Vorbuchungen
        ' Eröffnungsbilanz as "ebk" opens it, its panel for advanced users
        FIBU_Modul.EBK_Buchen_zeigen()
        F.Eröffnungsbilanz_Buchen.btnEBKFuerFortgeschritteneVerwenden.PerformClick()
        Maengel.AddRange(Beschriftung.Maengel(F.Eröffnungsbilanz_Buchen.VSTab1_Fortgeschrittene))
        F.Eröffnungsbilanz_Buchen.Close()
        ' Buchen: the beginner form's overview with its switch to the expert form, then the expert form
        FIBU_Modul.Aufrufen_Buchen_Einsteiger()
        Maengel.AddRange(Beschriftung.Maengel(F.Buchen_EingabePrivat.panBuchen_Uebersicht).Where(Function(x) x.Contains(".Check1:")))
        F.Buchen_EingabePrivat.Close()
        FIBU_Modul.Aufrufen_Buchen_Profi()
        Maengel.AddRange(Beschriftung.Maengel(F.Buchen_Eingabe.QTCBuchungen))
        Maengel.AddRange(Beschriftung.Maengel(F.Buchen_Eingabe.panBuchung))
        ' its transfer panel, as Buchen_prüfen shows it for a VAT account
        F.Buchen_Eingabe.panUeberweisung.Visible = True
        F.Buchen_Eingabe.panUeberweisung.BringToFront()
        Maengel.AddRange(Beschriftung.Maengel(F.Buchen_Eingabe.panUeberweisung))
        F.Buchen_Eingabe.Close()
        ' Vorbuchungen
        FIBU_Modul.Aufrufen_Vorbuchungen_Verwalten()
        F.Vorbuchungen_Verwalten.TcVorbuchungen.SelectedTab = F.Vorbuchungen_Verwalten.TpEinzelbuchungen
        Maengel.AddRange(Beschriftung.Maengel(F.Vorbuchungen_Verwalten.TpEinzelbuchungen))
        F.Vorbuchungen_Verwalten.Close()

        ' Dauerbuchungen, Offene Posten, Journal, Saldenliste, Kassenbuch, Kontenvergleich, Einkommensteuer-Berechnung
        ' One standing booking due, so that Offene buchen shows its booking.
        Dim FaelligeDauerbuchung As New FIMANDauerbuchung With {.NAME = "Miete", .DATUM = New Date(2024, 1, 1), .BELEG = "D1", .Konto_Soll_Erstellung = "4210", .Konto_Haben_Erstellung = "1200",
            .Konto_Soll_Ausgleich = "", .Konto_Haben_Ausgleich = "", .BETRAG = 500, .TEXT1 = "", .TEXT2 = "", .TEXT3 = "", .TERMIN = New Date(2024, 1, 1), .FRIST = 3,
            .Waehrung = "EUR", .SteuerrelevanzKategorie = ""}
        FaelligeDauerbuchung.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
        Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = True
        With FIMAN.My.MyProject.Forms
            FIBU_Modul.Dauerbuchungen_aufrufen()
            For Each Ansicht In {"BtnDauerbuchungen_Click", "BtnFaelligkeitenMonat_Click", "BtnFaelligkeitenJahr_Click"}
                Programmfenster.Klick(.Dauer_Buchungen, Ansicht)
                Maengel.AddRange(Beschriftung.Maengel(.Dauer_Buchungen).Select(Function(Fund) Ansicht & " " & Fund))
            Next
            Programmfenster.Klick(.Dauer_Buchungen, "BtnOffeneBuchen_Click")
            .Dauer_Buchungen.LvDauerbuchungen.Items(0).Selected = True
            .Dauer_Buchungen.Dauerbuchung_faellig()
            Maengel.AddRange(Beschriftung.Maengel(.Dauer_Buchungen).Select(Function(Fund) "BtnOffeneBuchen_Click " & Fund))
            FaelligeDauerbuchung.NR = CInt(Val(Mid(CStr(.Dauer_Buchungen.LvDauerbuchungen.Items(0).Tag), 2)))
            FaelligeDauerbuchung.Delete(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
            .Dauer_Buchungen.Close()
            FIBU_Modul.OP_Debitoren_aufrufen()
            Maengel.AddRange(Beschriftung.Maengel(.OP_Debitoren_verwalten))
            FIBU_Modul.Journal_aufrufen()
            Maengel.AddRange(Beschriftung.Maengel(.Journal_Anzeige))
            FIBU_Modul.Kassenbuch_aufrufen()
            Maengel.AddRange(Beschriftung.Maengel(.Kassenbuch_Anzeige))
            FIBU_Modul.SaldenListe_aufrufen()
            Maengel.AddRange(Beschriftung.Maengel(.Saldenliste_Anzeige))
            FIBU_Global.Kontenvergleich_aufrufen()
            Maengel.AddRange(Beschriftung.Maengel(.Kontenvergleich))
            Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = False
            Steuern_Modul.EinkommensSteuerBerechnung_aufrufen()
            For Each Ansicht In {"BtnEinkommenssteuer_Click", "BtnLohnsteuer_Click"}
                Programmfenster.Klick(.EinkommensSteuer_Berechnung, Ansicht)
                Maengel.AddRange(Beschriftung.Maengel(.EinkommensSteuer_Berechnung).Select(Function(Fund) Ansicht & " " & Fund))
            Next
        End With

        Programmfenster.Schliessen()
        Assert.True(Maengel.Count = 0, String.Join(vbLf, Maengel))
    End Sub
End Class

' The banking, address, stock and asset screens.
Public Class BankingmaskenBeschriftetTests
    Implements IClassFixture(Of BankMandant)

    Public Sub New(M As BankMandant)
        FIMANParameter.GBoo_Lizenz_Anzeige = False
        Programmfenster.Zeigen()
        ' The main window at the size a user works in (1280 x 1000 on the 1280 x 1024 screen); the MDI views fill it.
        FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm.WindowState = FormWindowState.Normal
        FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm.SetBounds(0, 0, 1280, 1000)
    End Sub

    <Fact>
    Public Sub Eingabefelder_haben_Beschriftungen()
        Dim Maengel As New List(Of String)
        ' Überweisungsauftrag, Überweisungs-Datenbank, Support, DDBAC-Check
        Dim Auftrag = FIMAN.My.MyProject.Forms.Überweisungen_Formular
        Auftrag.MdiParent = FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm
        Auftrag.WindowState = FormWindowState.Maximized
        Auftrag.Show()
        Ueberweisungs_Modul.Banking_Ribbon_Auswertung(Auswahl.Formular)
        For Each SEPA In {True, False}
            Auftrag.chkSEPA.Checked = SEPA
            Application.DoEvents()
            Maengel.AddRange(Beschriftung.Maengel(Auftrag.PanUeberweisung))
        Next
        Ueberweisungs_Modul.Überweisungen_Datenbanken_öffnen(False, True, FIMANDatenbank.GSQLServer, New ListView, False)
        Application.DoEvents()
        Maengel.AddRange(Beschriftung.Maengel(Application.OpenForms.OfType(Of FENROLOR.Überweisungs_Datenbank).Single()))
        ModulAufrufe.Support_Aufrufen()
        Application.DoEvents()
        Maengel.AddRange(Beschriftung.Maengel(Application.OpenForms.OfType(Of FENROLOR.Support_Fenster).Single()))
        Dim Check As New DDBAC_Check
        Check.Show()
        Application.DoEvents()
        Maengel.AddRange(Beschriftung.Maengel(Check))
        Check.SSCommand3.PerformClick()
        Maengel.AddRange(Beschriftung.Maengel(Check))

        ' Stammdaten, Adressen, Export, Depot-Entwicklung
        Dim Server = FIMANDatenbank.GSQLServer
        Stammdat_Modul.StammDaten_aufrufen()
        Maengel.AddRange(Beschriftung.Maengel(FIMAN.My.MyProject.Forms.Stammdaten_Verwaltung))
        Adressen_Modul.Draveno_Datenbank_oeffnen(False, True)
        Maengel.AddRange(Beschriftung.Maengel(Application.OpenForms.OfType(Of FENROLOR.DravenoMANager_Form)().Single()))
        FIMANDatenbank.GSQLServer = Server
        ' The depot behind the stock licence, opened as DepotTests open it; its export and its development.
        Lizenz_Modul.GBoo_Lizenz_Börse = True
        FIMANMandant.GStr_Mandant_Name = FIMANMandant.GMandant.Name
        FIMANParameter.Parameter_Datenbanken_speichern(Server, FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm.NotifyIcon1)
        FIMANParameter.Parameter_Währung_Laden(FENROLOR.INI.INI_Mandanten_Namen(FIMANMandant.GMandant), Server)
        Aktien_Modul.AktienDepot_Datenbank_aufrufen()
        DepotVerwaltung_Ribbon_Auswertung(Auswahl.E5LVSOFORTANZEIGE)
        Dim Export = Application.OpenForms.OfType(Of Export_Dateien_Assistent)().Single()
        Maengel.AddRange(Beschriftung.Maengel(Export))
        Export.Command1.PerformClick()
        Maengel.AddRange(Beschriftung.Maengel(Export))
        DepotVerwaltung_Ribbon_Auswertung(Auswahl.E7LVABSCHLUSSANZEIGE)
        Dim Entwicklung = FIMAN.My.MyProject.Forms.Aktien_Depot_Entwicklung
        Maengel.AddRange(Beschriftung.Maengel(Entwicklung))
        Entwicklung.btnGrafischeWertentwicklung.PerformClick()
        Maengel.AddRange(Beschriftung.Maengel(Entwicklung))
        Entwicklung.roCommand1.PerformClick()
        Maengel.AddRange(Beschriftung.Maengel(Entwicklung))
        Entwicklung.roCommand5.PerformClick()
        Entwicklung.roCommand2.PerformClick()
        Entwicklung.btnWertentwicklungDatum.PerformClick()
        Maengel.AddRange(Beschriftung.Maengel(Entwicklung))
        Entwicklung.Close() : Export.Close() : FIMAN.My.MyProject.Forms.Aktien_Depot.Close()
        Lizenz_Modul.GBoo_Lizenz_Börse = False

        ' Kursverwaltung, Depotverwaltung, Einstellungen der Börse, Kursvergleich
        Lizenz_Modul.GBoo_Lizenz_Börse = True
        ' The client's database settings as the database wizard saves them (the stock screens open the database from them).
        FIMANParameter.Parameter_Datenbanken_speichern(FIMANDatenbank.GSQLServer, FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm.NotifyIcon1)
        Aktien_Modul.Kursverwaltung_aufrufen(FIMANDatenbank.GSQLServer, New ListView, False)
        Kursverwaltung_Ribbon_Auswertung(Auswahl.Neu)
        Maengel.AddRange(Beschriftung.Maengel(FIMAN.My.MyProject.Forms.Aktien_Kurseverwaltung))
        Aktien_Modul.AktienDepot_Datenbank_aufrufen()
        DepotVerwaltung_Ribbon_Auswertung(Auswahl.E1NEU)
        Maengel.AddRange(Beschriftung.Maengel(FIMAN.My.MyProject.Forms.Aktien_Depot))
        FIBU_Modul.Einstellungen_Allgemein_aufrufen()
        Dim Einstellungen = FIMAN.My.MyProject.Forms.Einstellungen_Allgemein_neu
        Einstellungen.TvMenue.SelectedNode = Einstellungen.TvMenue.Nodes.Find("Kurse", True).Single()
        Maengel.AddRange(Beschriftung.Maengel(Einstellungen.conEinstellungen.Controls.OfType(Of FENROLOR.Einstellungen_Aktienverwaltung)().Single()))
        Aktien_Modul.ChartVergleich_aufrufen()
        Maengel.AddRange(Beschriftung.Maengel(FIMAN.My.MyProject.Forms.AktienKurse_Doppel_Charts))
        Lizenz_Modul.GBoo_Lizenz_Börse = False

        ' Immobilien, AfA
        Lizenz_Modul.GBoo_Lizenz_Anlagen = True : Lizenz_Modul.GBoo_Lizenz_Haushaltsbuch = True
        Immobilien_Modul.Immobilien_Verwaltung_aufrufen(Nothing, False)
        Dim Immobilien = FIMAN.My.MyProject.Forms.Immobilien_Verwaltung
        For Bereich = 1 To 6                                   ' Stammdaten, Zähler, Abrechnungen, Anschaffungen, Einnahmen, Ausgaben
            Immobilien.Modul_Auswahl(Bereich)
            Maengel.AddRange(Beschriftung.Maengel(Immobilien).Select(Function(m) "Immobilien " & Bereich & ": " & m))
        Next
        Immobilien.Modul_Auswahl(7)                            ' Dokumente: the new document's page
        Maengel.AddRange(Beschriftung.Maengel(Immobilien.TabDokument).Select(Function(m) "Immobilien 7: " & m))
        Immobilien.Close()
        FIBU_Modul.AFA_aufrufen(Nothing, False)
        Maengel.AddRange(Beschriftung.Maengel(FIMAN.My.MyProject.Forms.AFA_Verwaltung).Select(Function(m) "AfA: " & m))
        Lizenz_Modul.Lizenz_Laden()

        Programmfenster.Schliessen()
        Assert.True(Maengel.Count = 0, String.Join(vbLf, Maengel))
    End Sub
End Class
