Imports System.Text.RegularExpressions
Imports FIMAN

' What a new user reads on a screen: each box to fill has a caption beside it (left of it in its row, above
' it in its column, or its group's caption when the group holds only it), each button and choice a text
' that says what it does, and no text in the colour of its background.
Public Module Beschriftung
    ' Texts made from the controls' names: "Option", "Command 1", "Check 1", "Label 3 a", "Schaltfläche 2" …
    Private ReadOnly Steuerelementname As New Regex("^(SS |Sev )?(Label|Bezeichnung|Option|Command|Check|Schaltfläche|Image|Spalte|Text|Combo|Frame|Gruppe|Pag)( ?\d+)?( ?[a-z]x?)?$")

    ''' <summary>What a user can't read on the visible part of Wurzel (each tab page is shown in turn): "" each.</summary>
    Public Function Maengel(Wurzel As Control) As List(Of String)
        Dim Liste As New List(Of String)
        Pruefen(Wurzel, Liste)
        Return Liste
    End Function

    Private Function Lesbar(Text As String) As Boolean
        Return Text IsNot Nothing AndAlso Text.Trim() <> "" AndAlso Not Steuerelementname.IsMatch(Text.Trim())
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
        Dim Beschriftungen = C.Parent.Controls.OfType(Of Label).Where(Function(L) Sichtbar(L) AndAlso Lesbar(L.Text)).ToList()
        ' left of it in its row, nothing between
        If Beschriftungen.Any(Function(L) L.Top < C.Bottom AndAlso L.Bottom > C.Top AndAlso L.Right <= C.Left + 2 AndAlso C.Left - L.Right <= 40 AndAlso
                                  Not Zwischen(C, L.Right, C.Left, Math.Max(L.Top, C.Top), Math.Min(L.Bottom, C.Bottom), L)) Then Return True
        ' above it in its column: close above, or a column heading with only boxes between
        Dim Oben = Beschriftungen.Where(Function(L) L.Bottom <= C.Top + 2 AndAlso L.Left < C.Right AndAlso L.Right > C.Left).OrderByDescending(Function(L) L.Bottom).FirstOrDefault()
        If Oben IsNot Nothing AndAlso (C.Top - Oben.Bottom <= 30 OrElse Not C.Parent.Controls.Cast(Of Control).Any(Function(X) Sichtbar(X) AndAlso Not Eingabe(X) AndAlso X IsNot Oben AndAlso
                                           X.Left < C.Right AndAlso X.Right > C.Left AndAlso X.Top >= Oben.Bottom AndAlso X.Bottom <= C.Top)) Then Return True
        ' the only box of a group with a caption
        Return TypeOf C.Parent Is GroupBox AndAlso Lesbar(C.Parent.Text) AndAlso C.Parent.Controls.Cast(Of Control).Count(Function(X) Sichtbar(X) AndAlso Eingabe(X)) = 1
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
            If (TypeOf C Is Label OrElse TypeOf C Is ButtonBase) AndAlso C.Text <> "" AndAlso C.ForeColor.ToArgb() = Hintergrund(C).ToArgb() Then Liste.Add(Name & ": text in its background's colour")
            If Eingabe(C) Then
                If C.Height < 10 Then Liste.Add(Name & ": " & C.Height & " px high")
                If Not Beschriftet(C) Then Liste.Add(Name & ": no caption")
                ' a control in front of it covers it
                If Behaelter.Controls.Cast(Of Control).Any(Function(X) Sichtbar(X) AndAlso Behaelter.Controls.GetChildIndex(X) < Behaelter.Controls.GetChildIndex(C) AndAlso X.Bounds.IntersectsWith(C.Bounds)) Then Liste.Add(Name & ": covered")
            ElseIf TypeOf C Is ButtonBase AndAlso Not Lesbar(C.Text) AndAlso C.Enabled AndAlso (C.Text <> "" OrElse (CType(C, ButtonBase).Image Is Nothing AndAlso C.BackgroundImage Is Nothing)) Then
                Liste.Add(Name & ": reads """ & C.Text & """")
            ElseIf TypeOf C Is Label AndAlso C.Text <> "" AndAlso Not Lesbar(C.Text) Then
                Liste.Add(Name & ": reads """ & C.Text & """")
            End If
            If C.HasChildren AndAlso Not Eingabe(C) AndAlso Not TypeOf C Is UserControl Then Pruefen(C, Liste)
        Next
    End Sub
End Module

' Issue 46: the bookkeeping, client and settings screens a new user fills in.
Public Class BuchhaltungsmaskenBeschriftetTests
    Implements IClassFixture(Of TestMandant)

    Public Sub New(M As TestMandant)
        Programmfenster.Zeigen()
    End Sub

    <Fact>
    Public Sub Eingabefelder_haben_Beschriftungen()
        Dim Maengel As New List(Of String)
        ' Mandanten, Systemkonten, Zugriffe, Einstellungen, Neues Konto

        ' Eröffnungsbilanz, Buchen, Vorbuchungen

        ' Dauerbuchungen, Offene Posten, Journal, Saldenliste, Kassenbuch, Kontenvergleich, Einkommensteuer-Berechnung

        Programmfenster.Schliessen()
        Assert.Equal("", String.Join(vbLf, Maengel))
    End Sub
End Class

' Issue 47: the banking, address, stock and asset screens.
Public Class BankingmaskenBeschriftetTests
    Implements IClassFixture(Of BankMandant)

    Public Sub New(M As BankMandant)
        Programmfenster.Zeigen()
    End Sub

    <Fact>
    Public Sub Eingabefelder_haben_Beschriftungen()
        Dim Maengel As New List(Of String)
        ' Überweisungsauftrag, Überweisungs-Datenbank, Support, DDBAC-Check

        ' Stammdaten, Adressen, Export, Depot-Entwicklung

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

        Programmfenster.Schliessen()
        Assert.Equal("", String.Join(vbLf, Maengel))
    End Sub
End Class
