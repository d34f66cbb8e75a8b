Imports System.Data.Common

''' <summary>
''' Manages the stored news: list by date range or search text, show, change and delete one item.
''' Opened by News_verwalten_aufrufen (Aktien_Modul.vb) and driven by News_Ribbon_Auswertung
''' (Aktien_Modul.8.vb); the list and the display use the module's own News_auflisten and
''' NewsInhalt_anzeigen.
''' </summary>
Public Class AktienNews_verwalten
    Inherits System.Windows.Forms.Form

    Private ReadOnly DtpVon As New DateTimePicker With {.Left = 8, .Top = 26, .Width = 110, .Format = DateTimePickerFormat.Short}
    Private ReadOnly DtpBis As New DateTimePicker With {.Left = 126, .Top = 26, .Width = 110, .Format = DateTimePickerFormat.Short}
    Private ReadOnly TxtSuchen As New TextBox With {.Left = 244, .Top = 26, .Width = 200}
    Private WithEvents LvNews As New ListView With {.Left = 8, .Top = 54, .Width = 436, .Height = 584, .View = View.Details, .FullRowSelect = True,
                                                    .HideSelection = False, .MultiSelect = False, .ShowItemToolTips = True,
                                                    .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left}
    Private ReadOnly LvFehler As New ListView With {.Visible = False}
    Private ReadOnly TxtTitel As New TextBox With {.Left = 452, .Top = 26, .Width = 520, .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right}
    Private ReadOnly TxtAnbieter As New TextBox With {.Left = 452, .Top = 70, .Width = 170}
    Private ReadOnly TxtWKN As New TextBox With {.Left = 630, .Top = 70, .Width = 170}
    Private ReadOnly TxtISIN As New TextBox With {.Left = 808, .Top = 70, .Width = 164}
    Private ReadOnly DtpDatum As New DateTimePicker With {.Left = 452, .Top = 114, .Width = 170, .Format = DateTimePickerFormat.Short}
    Private ReadOnly TxtPubDate As New TextBox With {.Left = 630, .Top = 114, .Width = 342, .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right}
    Private ReadOnly TxtLink As New TextBox With {.Left = 452, .Top = 158, .Width = 520, .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right}
    Private ReadOnly TxtNachricht As New RichTextBox With {.Left = 452, .Top = 202, .Width = 520, .Height = 436,
                                                           .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right}
    Private ReadOnly News_HTMLText As New WebBrowser With {.Left = 452, .Top = 202, .Width = 520, .Height = 436,
                                                           .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right}

    ' Each box's caption above it: what the search takes, and the news fields NewsInhalt_anzeigen fills in.
    Private ReadOnly Beschriftungen As Label() = {
        New Label With {.Left = 8, .Top = 8, .Width = 110, .Height = 16, .Text = "Von:"},
        New Label With {.Left = 126, .Top = 8, .Width = 110, .Height = 16, .Text = "Bis:"},
        New Label With {.Left = 244, .Top = 8, .Width = 200, .Height = 16, .Text = "Suchbegriff:"},
        New Label With {.Left = 452, .Top = 8, .Width = 170, .Height = 16, .Text = "Titel:"},
        New Label With {.Left = 452, .Top = 52, .Width = 170, .Height = 16, .Text = "Anbieter:"},
        New Label With {.Left = 630, .Top = 52, .Width = 170, .Height = 16, .Text = "WKN:"},
        New Label With {.Left = 808, .Top = 52, .Width = 164, .Height = 16, .Text = "ISIN:"},
        New Label With {.Left = 452, .Top = 96, .Width = 170, .Height = 16, .Text = "Datum:"},
        New Label With {.Left = 630, .Top = 96, .Width = 200, .Height = 16, .Text = "Veröffentlicht:"},
        New Label With {.Left = 452, .Top = 140, .Width = 170, .Height = 16, .Text = "Link:"},
        New Label With {.Left = 452, .Top = 184, .Width = 170, .Height = 16, .Text = "Nachricht:"}}

    Public Sub New()
        Me.Text = "Nachrichten verwalten"
        Me.ClientSize = New Size(980, 646)
        LvNews.Columns.Add("Überschrift", 300)
        LvNews.Columns.Add("Anbieter", 120)
        DtpVon.Value = Now.AddDays(-GInt_IntradayNews_Maximum_Anzeige)
        DtpBis.Value = Now
        Me.Controls.AddRange(New Control() {DtpVon, DtpBis, TxtSuchen, LvNews, TxtTitel, TxtAnbieter, TxtWKN, TxtISIN, DtpDatum, TxtPubDate, TxtLink, TxtNachricht, News_HTMLText})
        Me.Controls.AddRange(Beschriftungen)
    End Sub

    Private Sub AktienNews_verwalten_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        News_auflisten_Abfrage(FIMANDatenbank.GSQLServer)
    End Sub

    Public Sub News_auflisten_Abfrage(ByVal LSQLServer As SQLDatenbank)
        News_auflisten(LSQLServer, LvNews, "", False, False, 0, LvFehler, TxtSuchen.Text, DtpVon.Value.Date.ToOADate, DtpBis.Value.Date.ToOADate)
    End Sub

    Private Sub LvNews_Click(sender As Object, e As EventArgs) Handles LvNews.Click
        If LvNews.SelectedItems.Count > 0 Then
            If AktienNews_Auswahl(1, "", Get_Tag(LvNews), FIMANDatenbank.GSQLServer) Then
                NewsInhalt_anzeigen(GT_AktienNews_Daten, TxtNachricht, TxtAnbieter, TxtTitel, TxtLink, TxtWKN, TxtISIN, DtpDatum, News_HTMLText, TxtPubDate)
                News_gelesen_markieren(LvNews)
            End If
        End If
    End Sub

    Public Sub News_neu()
        GT_AktienNews_Daten = AktienNews_leer(GT_AktienNews_Daten)
        For Each Feld As TextBox In New TextBox() {TxtTitel, TxtAnbieter, TxtWKN, TxtISIN, TxtPubDate, TxtLink}
            Feld.Text = ""
        Next
        TxtNachricht.Text = ""
        News_HTMLText.DocumentText = ""
        DtpDatum.Value = Now
        LvNews.SelectedItems.Clear()
    End Sub

    ''' <summary>
    ''' Writes the fields back into the news chosen in the list.
    ''' </summary>
    Public Sub News_aendern()
        If GT_AktienNews_Daten.Nr > 0 Then
            GT_AktienNews_Daten.Titel = TxtTitel.Text
            GT_AktienNews_Daten.Anbieter = TxtAnbieter.Text
            GT_AktienNews_Daten.WKN = TxtWKN.Text
            GT_AktienNews_Daten.ISIN = TxtISIN.Text
            GT_AktienNews_Daten.Link = TxtLink.Text
            GT_AktienNews_Daten.Nachricht = TxtNachricht.Text
            GT_AktienNews_Daten.Datum = DtpDatum.Value.ToOADate
            If AktienNews_aendern(FIMANDatenbank.GSQLServer) Then
                News_auflisten_Abfrage(FIMANDatenbank.GSQLServer)
            Else
                Info_Zeile("ERROR", "Die Nachricht konnte nicht geändert werden", "", False)
            End If
        Else
            Agenten_Speak("Nachricht ändern", "Bitte zuerst eine Nachricht auswählen.")
        End If
    End Sub

    Public Sub News_loeschen()
        If LvNews.SelectedItems.Count > 0 Then
            If MsgBox("Wollen Sie diese Nachricht wirklich löschen ?", MsgBoxStyle.YesNo, "Datensatz löschen") = MsgBoxResult.Yes Then
                Dim ParameterListe As New List(Of DbParameter)
                ParameterListe.Add(FIMANDatenbank.Parameter("@Nr", DbType.Int32, FIMANDatenbank.GSQLServer, Get_Tag(LvNews)))
                FIMANDatenbank.Datenbank_Befehl("Delete From NEWS WHERE NR = @Nr", ParameterListe, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                News_neu()
                News_auflisten_Abfrage(FIMANDatenbank.GSQLServer)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Asks for a search term and lists the news whose text holds it.
    ''' </summary>
    Public Sub News_suchen()
        TxtSuchen.Text = InputBox("Suchbegriff", "Nachrichten suchen", TxtSuchen.Text)
        News_auflisten_Abfrage(FIMANDatenbank.GSQLServer)
    End Sub

    Public Sub Modul_beenden()
        Me.Close()
    End Sub

    Public Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_Aktien")
    End Sub

    Public Sub Hilfe_Assistent()
        Dim AssistentAllgemein As New AssistentAllgemein
        AssistentAllgemein.ModulName = "Assistent für 'Nachrichten'"
        AssistentAllgemein.ModulVerwendung = "'Nachrichten' verwenden"
        AssistentAllgemein.Titel = My.Resources.SpracheRessource.strAufgabeVon + "'Nachrichten'"
        AssistentAllgemein.Info = "Hier werden die Nachrichten verwaltet. Nachrichten können gesucht, geändert und gelöscht werden."
        AssistentAllgemein.OfflineHilfe = "ONLINE_HILFE_Aktien"
        AssistentAllgemein.Show()
        Vordergrund(AssistentAllgemein)
    End Sub

End Class
