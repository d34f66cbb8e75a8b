''' <summary>
''' This is a lookup window that lists the accounts of one class for the booking year, filters them
''' by search text, and returns the chosen account number.
''' </summary>
Public Class Kontenplan_Kurz

    Private mGewaehltesKonto As String



    ''' <summary>
    ''' This holds the Nummer of the picked account and is set together with
    ''' GStr_Kurzzeichen_Konto_Suche in KontoAuswaehlen.
    ''' </summary>
    Public Property GewaehltesKonto() As String
        Get
            Return mGewaehltesKonto
        End Get
        Set(ByVal value As String)
            mGewaehltesKonto = value
        End Set
    End Property


    Private MInt_KontenKlasse As Integer
    Private MInt_aendern As Integer

    ''' <summary>
    ''' Anzeige der Konten theoretisch bis 20 Untergruppen
    ''' </summary>
    ''' <param name="LInt_Klasse">der zu listenden Konten, 1-6 erzeugen eine Bilanz mit Aktiv und Passivkonten, 
    ''' 7  die Ergebnisrechnung, 8 die Kostenstellen, 9 die Kostenträger</param>
    ''' <param name="LStr_Suchbegriff"> Suchbegriff, der sich auf Konto oder Kontobeschreibung beziehen kann</param>
    ''' <remarks></remarks>
    Private Sub kp_planlisten(ByVal LInt_Klasse As Integer, ByVal LStr_Suchbegriff As String)
        Try
            HelperModul.OKON()
            ' The class is reloaded from the database for the current booking year on every call,
            ' which includes every keystroke in the search box.
            FIMANKontenplan.KontoDB = KontenplanDatenbank_laden(FIMANKontenplan.KontoDB, FIMANParameter.GStr_BuchungsJahr, LInt_Klasse, FIMANDatenbank.GSQLServer)

            ' If loading returns Nothing, the old list stays on screen unchanged.
            If IsNothing(FIMANKontenplan.KontoDB) = False Then
                LvKontenplan.Items.Clear()

                If LStr_Suchbegriff = "" Then
                    ' Every slot from 0 to 330 is added, with no check on its content.
                    ' KontoAuswaehlen relies on this one-to-one order when there is no search
                    ' text.
                    For i = 0 To 330
                        'Einträge in den Kontenplan schreiben
                        Dim lvi As New ListViewItem(FIMANKontenplan.KontoDB(i, LInt_Klasse).Nummer) 'die Kontonummer (Namen) und in Text(0) ablegen
                        lvi.SubItems.Add(FIMANKontenplan.KontoDB(i, LInt_Klasse).Kurzzeichen)
                        lvi.SubItems.Add(FIMANKontenplan.KontoDB(i, LInt_Klasse).Namen1)
                        lvi.SubItems.Add(FIMANKontenplan.KontoDB(i, LInt_Klasse).Namen2)
                        lvi.ToolTipText = FIMANKontenplan.KontoDB(i, LInt_Klasse).Nummer
                        ' The Tag holds the account number so the selection survives filtering;
                        ' KontoAuswaehlen reads it back when search text is set.
                        lvi.Tag = FIMANKontenplan.KontoDB(i, LInt_Klasse).Nummer
                        LvKontenplan.Items.Add(lvi)
                    Next i
                Else
                    For i = 0 To 330
                        'Einträge in den Kontenplan schreiben
                        Dim LStr_Eintrag As String = FIMANKontenplan.KontoDB(i, LInt_Klasse).Nummer + FIMANKontenplan.KontoDB(i, LInt_Klasse).Kurzzeichen + FIMANKontenplan.KontoDB(i, LInt_Klasse).Namen1 + FIMANKontenplan.KontoDB(i, LInt_Klasse).Namen2 + FIMANKontenplan.KontoDB(i, LInt_Klasse).Namen3
                        ' The search is case-sensitive and runs over the joined fields Nummer,
                        ' Kurzzeichen, Namen1, Namen2 and Namen3, so a hit may span a field
                        ' boundary. For example, Nummer "1200" with Kurzzeichen "BK" gives
                        ' "1200BK", which matches "00B". Namen3 is searched but not shown.
                        If LStr_Eintrag.IndexOf(LStr_Suchbegriff) >= 0 Then
                            Dim lvi As New ListViewItem(FIMANKontenplan.KontoDB(i, LInt_Klasse).Nummer) 'die Kontonummer (Namen) und in Text(0) ablegen
                            lvi.SubItems.Add(FIMANKontenplan.KontoDB(i, LInt_Klasse).Kurzzeichen)
                            lvi.SubItems.Add(FIMANKontenplan.KontoDB(i, LInt_Klasse).Namen1)
                            lvi.SubItems.Add(FIMANKontenplan.KontoDB(i, LInt_Klasse).Namen2)
                            lvi.ToolTipText = FIMANKontenplan.KontoDB(i, LInt_Klasse).Nummer
                            lvi.Tag = FIMANKontenplan.KontoDB(i, LInt_Klasse).Nummer
                            LvKontenplan.Items.Add(lvi)
                        End If
                    Next i
                End If
                LvKontenplan.Refresh()
            Else
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "kp_planlisten", ex, ex.Message, True, True, False)
        End Try
        ' This is paired with OKON at the start of the Try. It sits after the Catch so it also
        ' runs when loading fails.
        HelperModul.OKOFF()
    End Sub

    Public Sub FarbenFestlegen()
        Me.DoubleBuffered = True

        HintergrundAnpassungForm(Me, FormArt.Standard)
        ListViewAnpassung(LvKontenplan, True, FormArt.Standard, False, False, FormName.Keine)
        ButtonAnpassung(btnKlasse0Metro, FormArt.Metro, True)
        ButtonAnpassung(btnKlasse1Metro, FormArt.Metro, True)
        ButtonAnpassung(btnKlasse2Metro, FormArt.Metro, True)
        ButtonAnpassung(btnKlasse3Metro, FormArt.Metro, True)
        ButtonAnpassung(btnKlasse4Metro, FormArt.Metro, True)
        ButtonAnpassung(btnKlasse5Metro, FormArt.Metro, True)
        ButtonAnpassung(btnKlasse6Metro, FormArt.Metro, True)

        ButtonAnpassung(btnKlasse7Metro, FormArt.Metro, True)
        ButtonAnpassung(btnKlasse8Metro, FormArt.Metro, True)
        ButtonAnpassung(btnKlasse9Metro, FormArt.Metro, True)
        RibbonAnpassung(Ribbon1, False, False, 200)
    End Sub

    ''' <summary>
    ''' Column widths are saved under the same key "KontenplanKurz" that Load reads them from.
    ''' </summary>
    Private Sub Kontenplan_Kurz_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Spaltenbreiten der Kontenlisten speichern
        SpaltenBreite_speichern_Tabelle("KontenplanKurz", LvKontenplan)
    End Sub

    Private Sub Kontenplan_Kurz_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Info_Zeile("DEBUG", "--- Der Kurzkontenplan wurde aufgerufen ---", "", False)

        ' A failure to restore the window position is reported, and loading of the list still goes
        ' on.
        Try
            ' Koordinaten des Fensters laden
            Fenster_Koordinaten_laden("KontenplanKurz", Me, 934, 611)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "KOORD_DauerBuchungen", ex, ex.Message, True, True, False)
        End Try
        Me.Text = Jahresanzeige(My.Resources.SpracheRessource.strKontenplanKurz)
        ' Spaltenbreiten der Kontenlisten einlesen
        SpaltenBreite_laden_Tabelle("KontenplanKurz", LvKontenplan)
        ' MInt_KontenKlasse starts at 0, so class 0 is listed unless KontenKlasse_aufrufen set a
        ' class before the form loads.
        kp_planlisten(MInt_KontenKlasse, SuchenTextBox.Text)
        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Kontenplan")
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Uebernehmen()
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Abbrechen()
    End Sub

    Public Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_Kontenplan")
    End Sub

    Private Sub Button0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        KontenKlasse_aufrufen(0, SuchenTextBox.Text)
    End Sub
    Private Sub btnKlasse1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        KontenKlasse_aufrufen(1, SuchenTextBox.Text)
    End Sub
    Public Sub KontenKlasse_aufrufen(ByVal LInt_Klasse As Integer, ByVal LStr_Suchbegriff As String)
        Try
            ' The class is stored before listing so that later searches and KontoAuswaehlen use
            ' the class that is on screen.
            MInt_KontenKlasse = LInt_Klasse
            kp_planlisten(LInt_Klasse, LStr_Suchbegriff)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "KontenKlasse_aufrufen", ex, ex.Message, True, True, False)
        End Try
    End Sub
    Private Sub btnKlasse2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        KontenKlasse_aufrufen(2, SuchenTextBox.Text)
    End Sub
    Private Sub btnKlasse3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKlasse3Metro.Click
        KontenKlasse_aufrufen(3, SuchenTextBox.Text)
    End Sub
    Private Sub btnKlasse4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        KontenKlasse_aufrufen(4, SuchenTextBox.Text)
    End Sub
    Private Sub btnKlasse5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        KontenKlasse_aufrufen(5, SuchenTextBox.Text)
    End Sub
    Private Sub btnKlasse6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        KontenKlasse_aufrufen(6, SuchenTextBox.Text)
    End Sub
    Private Sub btnKlasse7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        KontenKlasse_aufrufen(7, SuchenTextBox.Text)
    End Sub
    Private Sub btnKlasse8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKlasse8Metro.Click
        KontenKlasse_aufrufen(8, SuchenTextBox.Text)
    End Sub
    Private Sub btnKlasse9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        KontenKlasse_aufrufen(9, SuchenTextBox.Text)
    End Sub
    Private Sub CommandLink2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Uebernehmen()

    End Sub
    Private Sub CommandLink1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Abbrechen()

    End Sub
    Private Sub btnAnlegenMetro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Uebernehmen()
    End Sub
    ''' <summary>
    ''' KontoAuswaehlen writes the results only when a row is selected; the window closes either
    ''' way.
    ''' </summary>
    Public Sub Uebernehmen()
        KontoAuswaehlen()

        Me.Close()
    End Sub
    Private Sub TextImageTile1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Abbrechen()
    End Sub

    Public Sub Abbrechen()
        ' The shared result and the picked account are cleared so that a cancelled lookup does
        ' not hand back an earlier pick.
        GStr_Kurzkontenplan_Konto_Suche = ""
        mGewaehltesKonto = ""
        Me.Close()
    End Sub

    Public Sub Kontoauszug_aufrufen()
        Uebernehmen()
    End Sub

    Private Sub btnKlasse0Metro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKlasse0Metro.Click
        KontenKlasse_aufrufen(0, SuchenTextBox.Text)
    End Sub

    Private Sub btnKlasse1Metro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKlasse1Metro.Click
        KontenKlasse_aufrufen(1, SuchenTextBox.Text)
    End Sub

    Private Sub btnKlasse3Metro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        KontenKlasse_aufrufen(3, SuchenTextBox.Text)
    End Sub

    Private Sub btnKlasse4Metro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKlasse4Metro.Click
        KontenKlasse_aufrufen(4, SuchenTextBox.Text)
    End Sub

    Private Sub btnKlasse5Metro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKlasse5Metro.Click
        KontenKlasse_aufrufen(5, SuchenTextBox.Text)
    End Sub

    Private Sub btnKlasse6Metro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKlasse6Metro.Click
        KontenKlasse_aufrufen(6, SuchenTextBox.Text)
    End Sub

    Private Sub btnKlasse7Metro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKlasse7Metro.Click
        KontenKlasse_aufrufen(7, SuchenTextBox.Text)
    End Sub

    Private Sub btnKlasse8Metro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        KontenKlasse_aufrufen(8, SuchenTextBox.Text)
    End Sub

    Private Sub btnKlasse9Metro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKlasse9Metro.Click
        KontenKlasse_aufrufen(9, SuchenTextBox.Text)
    End Sub

    Private Sub btnKlasse2Metro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKlasse2Metro.Click
        KontenKlasse_aufrufen(2, SuchenTextBox.Text)
    End Sub

    Public Sub KontoAuswaehlen()

        Try

            If Me.LvKontenplan.SelectedItems.Count > 0 Then
                MInt_aendern = Get_Zeile(LvKontenplan)
                ' Without search text the list holds slots 0 to 330 in KontoDB order, so the row
                ' number can be used directly as the KontoDB index. A value outside that range
                ' stores nothing and resets MInt_aendern to 0.
                If SuchenTextBox.Text = "" Then
                    If MInt_aendern >= 0 And MInt_aendern <= 330 Then
                        GStr_Kurzkontenplan_Konto_Suche = FIMANKontenplan.KontoDB(MInt_aendern, MInt_KontenKlasse).Nummer
                        mGewaehltesKonto = FIMANKontenplan.KontoDB(MInt_aendern, MInt_KontenKlasse).Nummer

                        BtnUebernehmenRibbon.Enabled = True
                    Else
                        MInt_aendern = 0
                    End If
                Else
                    ' With search text the list is filtered, so row positions no longer match
                    ' KontoDB slots; the account number is read from the item Tag instead.
                    Dim LInt_aendern As Integer = Get_Zeile(LvKontenplan)
                    GStr_Kurzkontenplan_Konto_Suche = Get_TagString(LvKontenplan)
                    mGewaehltesKonto = Get_TagString(LvKontenplan)
                    ' Der Eintrag, der unter dem tag steht ist die Hauptkontonummer
                    BtnUebernehmenRibbon.Enabled = True
                End If
            Else
                Info_Zeile("INFO", "Es wurde kein Konto ausgewählt.", "", False)
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "KontoAuswaehlen", ex, ex.Message, True, True, False)
        End Try

    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FarbenFestlegen()

    End Sub

    Private Sub btnSuchenLoeschen_Click(sender As Object, e As EventArgs) Handles btnSuchenLoeschen.Click
        SuchenTextBox.Text = ""

    End Sub

    ''' <summary>
    ''' Clearing the box with btnSuchenLoeschen also lands here and lists the whole class again.
    ''' </summary>
    Private Sub SuchenTextBox_TextChanged(sender As Object, e As EventArgs) Handles SuchenTextBox.TextChanged
        KontenKlasse_aufrufen(Me.MInt_KontenKlasse, SuchenTextBox.Text)
    End Sub

    Private Sub SuchenTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles SuchenTextBox.KeyPress
        BingBlogger(e)
    End Sub

    ''' <summary>
    ''' A single click already stores the account; a double click stores it again and closes the
    ''' window.
    ''' </summary>
    Private Sub LvKontenplan_Click(sender As Object, e As EventArgs) Handles LvKontenplan.Click
        Me.KontoAuswaehlen()
    End Sub

    Private Sub LvKontenplan_DoubleClick(sender As Object, e As EventArgs) Handles LvKontenplan.DoubleClick
        Uebernehmen()
    End Sub


    Private Sub LvKontenplan_DrawColumnHeader(sender As Object, e As DrawListViewColumnHeaderEventArgs) Handles LvKontenplan.DrawColumnHeader
    End Sub

    Private Sub LvKontenplan_DrawItem(sender As Object, e As DrawListViewItemEventArgs) Handles LvKontenplan.DrawItem
    End Sub

    Private Sub LvKontenplan_DrawSubItem(sender As Object, e As DrawListViewSubItemEventArgs) Handles LvKontenplan.DrawSubItem
    End Sub

    Private Sub BtnUebernehmenRibbon_Click(sender As Object, e As EventArgs) Handles BtnUebernehmenRibbon.Click
        Me.Uebernehmen()
    End Sub

    Private Sub BtnAbbrechnenRibbon_Click(sender As Object, e As EventArgs) Handles BtnAbbrechnenRibbon.Click
        Me.Abbrechen()
    End Sub

    ''' <summary>
    ''' Window coordinates are saved under the key that Fenster_Koordinaten_laden uses in Load.
    ''' </summary>
    Private Sub Kontenplan_Kurz_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        FIMANKoordinaten.Fenster_Koordinaten_speichern("KontenplanKurz", Me)

    End Sub
End Class
