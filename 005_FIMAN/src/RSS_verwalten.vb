Option Explicit On
Option Strict On
Public Class RSS_verwalten
    ''' <summary>
    ''' MInt_NR : Für die Bearbeitung benötigte FIMANRSS - Nummer
    ''' </summary>
    Dim MInt_NR As Integer = 0

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Farben dieser Form werden festgelegt
        FarbenFestlegen()
    End Sub

    Private Sub RbNeu_Click(sender As Object, e As EventArgs) Handles RbNeu.Click
        RSS_neu()
    End Sub
    Public Sub FarbenFestlegen()
        Me.DoubleBuffered = True
        Me.Opacity = FIMANFarben.Opacity_auslesen()
        Call FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Standard)
        Call FIMANFarben.Tablet_TextBox(TxtAnbieter, FormArt.Standard, 1000)
        Call FIMANFarben.Tablet_TextBox(TxtLink, FormArt.Standard, 1000)
        Call FIMANFarben.ListViewAnpassung(LvRSS, True, FormArt.Standard, False, False, FormName.RSSVerwalten)
        Call FIMANFarben.RibbonAnpassung(Ribbon1, False, False, 200)
        PanZuweisungen.BackColor = FIMANFarben.Tablet_Backcolor(FormArt.Standard)
        Call FIMANFarben.SchriftanpassungenLabel(Me, FormArt.Standard)
        Call FIMANFarben.SchriftanpassungenTextBoxen(Me, FormArt.Standard)
    End Sub

    ''' <summary>
    ''' Adds from the text fields without using MInt_NR; the list is reloaded only on success.
    ''' </summary>
    Private Sub RbHinzufuegen_Click(sender As Object, e As EventArgs) Handles RbHinzufuegen.Click
        Dim rss_obj As New FIMANRSS With {
            .Anbieter = TxtAnbieter.Text,
            .Link = TxtLink.Text
        }

        If rss_obj.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) Then
            RSS_auflisten()
            Return
        End If

        HelperModul.Info_Zeile("ERROR", "Der RSS-Eintrag konnte nicht hinzugefügt werden", "", False)
    End Sub

    Private Sub RbAendern_Click(sender As Object, e As EventArgs) Handles RbAendern.Click
        RSS_aendern()
    End Sub

    Private Sub RSS_aendern()
        ' Zero means no entry has been picked yet, so there is nothing to change.
        If MInt_NR <= 0 Then Return
        Dim rss_obj As New FIMANRSS With {
            .Anbieter = TxtAnbieter.Text,
            .Link = TxtLink.Text,
            .NR = MInt_NR
        }
        If rss_obj.Change(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) Then
            RSS_auflisten()
            Return
        End If

        HelperModul.Info_Zeile("ERROR", "Der RSS-Eintrag konnte nicht geändert werden", "", False)

    End Sub

    Private Sub RbLoeschen_Click(sender As Object, e As EventArgs) Handles RbLoeschen.Click
        RSS_Loeschen()
    End Sub


    Private Sub RSS_Loeschen()
        ' Zero means no entry has been picked yet, so nothing is deleted.
        If MInt_NR <= 0 Then Return
        Dim rss_obj As New FIMANRSS
        rss_obj.NR = MInt_NR
        Try
            If rss_obj.Delete(MInt_NR, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) Then
                RSS_auflisten()
            End If
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "RSS_loeschen", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub RSS_neu()
        TxtAnbieter.Text = ""
        TxtLink.Text = ""
    End Sub

    ''' <summary>
    ''' Darstellen_RSS
    ''' </summary>
    Public Sub Darstellen_RSS()
        Try
            ' Tag holds the NR stored by RSS_auflisten; with no focused item or a non-numeric tag
            ' the Catch below shows the error instead.
            Dim anbieterID As Integer = CInt(CStr(LvRSS.FocusedItem.Tag))
            ' The number is kept before Read runs, so change and delete target this entry even if
            ' reading it fails.
            MInt_NR = anbieterID
            Dim rss_obj As New FIMANRSS
            If rss_obj.Read(anbieterID, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) Then
                TxtAnbieter.Text = rss_obj.Anbieter
                TxtLink.Text = rss_obj.Link
                MenuepunkteAuflisten(True)
            End If

        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Darstellen_Fuhrpark_Anschaffungen", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub LvRSS_Click(sender As Object, e As EventArgs) Handles LvRSS.Click
        Darstellen_RSS()
    End Sub

    Private Sub RSS_auflisten()
        Dim boo_Aendermodus As Boolean = False
        ' Cleared before the Try, so a failed read leaves an empty list rather than stale rows.
        LvRSS.Items.Clear()
        Try
            Dim listRSS As List(Of FIMANRSS) = FIMANRSS.ReadListe(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)

            If listRSS.Count > 0 Then
                For Each rssS As FIMANRSS In listRSS
                    Dim lvitem As New ListViewItem(rssS.Anbieter)
                    lvitem.Tag = rssS.NR
                    lvitem.ToolTipText = rssS.Anbieter
                    LvRSS.Items.Add(lvitem)
                Next

                Call MenuepunkteAuflisten(boo_Aendermodus)
            End If
            ' Emptying the fields after each reload keeps the last edited values from reappearing.
            RSS_neu()
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Kategorien_auflisten", ex, ex.Message, True, True, False)
        End Try
        ' Runs on every path, also after an exception, so change and delete stay disabled until an
        ' entry is picked.
        Call MenuepunkteAuflisten(boo_Aendermodus)
    End Sub

    ''' <summary>
    ''' True enables change and delete, any other value disables both.
    ''' </summary>
    Public Sub MenuepunkteAuflisten(LBoo_Aendermodus As Boolean)
        Select Case LBoo_Aendermodus
            Case True
                RbAendern.Enabled = True
                RbLoeschen.Enabled = True
            Case Else
                RbAendern.Enabled = False
                RbLoeschen.Enabled = False
        End Select

    End Sub

    Private Sub RSS_verwalten_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The position is stored under the key "RSSVerwalten".
            Call FIMANKoordinaten.Fenster_Koordinaten_laden("RSSVerwalten", Me, 1084, 861)
            'Transparenz einstellen
            Me.Opacity = FIMANFarben.Opacity_auslesen()
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "RSS_Einstellungen:Load", ex, ex.Message, True, True, False)
        End Try
        HelperModul.Info_Zeile("DEBUG", "--- RSS verwalten wurde aufgerufen ---", "", False)
        Call RSS_auflisten()
    End Sub


    Private Sub RbModul_Click(sender As Object, e As EventArgs) Handles RbModul.Click
        Me.Close()
    End Sub
End Class
