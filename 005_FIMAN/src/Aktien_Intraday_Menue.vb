''' <summary>
''' The Kurs-Favoriten window: the price charts kept as favourites with their category. The
''' Start-Tab goes through KursFavoriten_Ribbon_Auswertung to the methods below.
''' </summary>
Public Class Aktien_Intraday_Menue
    Inherits System.Windows.Forms.Form

    Friend WithEvents lvFavoriten As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True}

    Public Sub New()
        Text = "Kurs-Favoriten"
        lvFavoriten.Columns.Add("Name", 300)
        lvFavoriten.Columns.Add("WKN", 120)
        lvFavoriten.Columns.Add("Kategorie", 100)
        lvFavoriten.Columns.Add("Währung", 80)
        Controls.Add(lvFavoriten)
    End Sub

    Private Sub Aktien_Intraday_Menue_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Liste_aktualisieren(Aktien_Modul.GInt_IntradayNews_Maximum_Anzeige, FIMANDatenbank.GSQLServer)
    End Sub

    Public Sub Modul_beenden()
        Me.Close()
    End Sub

    ''' <summary>Lists the favourite charts, at most LInt_Maximum of them (all when 0 or less).</summary>
    Public Sub Liste_aktualisieren(LInt_Maximum As Integer, LSQLServer As SQLDatenbank)
        Try
            lvFavoriten.Items.Clear()
            For Each LChart As FIMANKursCharts In FIMANKursCharts.ReadListe(LSQLServer, FIMANMandant.GMandant)
                If LInt_Maximum > 0 AndAlso lvFavoriten.Items.Count >= LInt_Maximum Then Exit For
                Dim LItem As New ListViewItem(LChart.Name)
                LItem.SubItems.Add(LChart.WKN)
                LItem.SubItems.Add(LChart.KATEGORIE.ToString)
                LItem.SubItems.Add(LChart.Waehrung)
                LItem.Tag = LChart.Nr
                lvFavoriten.Items.Add(LItem)
            Next
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Aktien_Intraday_Menue:Liste_aktualisieren", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>The order and contents of the charts are kept in their editor.</summary>
    Public Sub ChartsSortieren()
        Aktien_Intraday_KursCharts_verwalten.ShowDialog()
        Liste_aktualisieren(Aktien_Modul.GInt_IntradayNews_Maximum_Anzeige, FIMANDatenbank.GSQLServer)
    End Sub

    Public Sub Kategorien_verwalten()
        Einstellungen_Kategorien.ShowDialog()
        Liste_aktualisieren(Aktien_Modul.GInt_IntradayNews_Maximum_Anzeige, FIMANDatenbank.GSQLServer)
    End Sub

    Public Sub Einstellungen_bearbeiten()
        Einstellungen_Intraday.ShowDialog()
    End Sub

    Public Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_KursFavoriten")
    End Sub

    Public Sub Hilfe_Assistent()
        Dim LFor_Hilfe As New AssistentAllgemein
        Dim ModulName As String = "Kurs-Favoriten"
        With LFor_Hilfe
            .ModulName = "Assistent für '" & ModulName & "'"
            .ModulVerwendung = "'" & ModulName & "' verwenden"
            .Titel = My.Resources.SpracheRessource.strAufgabeVon & "'" & ModulName & "'"
            .Info = "Die Kurs-Charts, die Sie als Favoriten gewählt haben."
            .OfflineHilfe = "ONLINE_HILFE_KursFavoriten"
            .Show()
            Vordergrund(LFor_Hilfe, VordergrundArt.BringToFront)
        End With
    End Sub

End Class
