Imports System.Xml

#If _Firmenversion = False Then
Imports HBCI_Net
#End If

Partial Public Class Einstellungen_Internet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Number of the price list entry last selected in LvKurslisten, taken from its Tag. It is kept
    ''' after the selection is cleared, so change and delete still refer to it.
    ''' </summary>
    Dim MLon_aendern As Long
    ''' <summary>
    ''' Download method code, set only by the radio button Click handlers: 1 direct link, 2 CURL, 3
    ''' conversion only, 4 CURL link. It stays 0 until one is clicked, and setting Checked in code
    ''' does not change it.
    ''' </summary>
    Dim MInt_DownloadListen_QuelleArt As Integer


    '*******************************************************************************
    '***Form   : Einstellungen_Internet
    '***Descr. : BackOffice - Menüpunkt Einstellungen Internet
    '*******************************************************************************
    Private Sub BtnFinanzenNetZurueck_Click(sender As Object, e As System.EventArgs) Handles BtnFinanzenNetZurueck.Click
        ' Tab_Unsichtbar_machen runs first. The target's Visible and BringToFront come last, so
        ' the target is shown even if that call hides it. Every panel switch follows this order.
        Tab_Unsichtbar_machen()
        TcEinstellungen.Visible = True
        TcEinstellungen.BringToFront()
    End Sub

    Private Sub btnPfadauswaehlenFinanzenNet_Click(sender As Object, e As System.EventArgs) Handles btnPfadauswaehlenFinanzenNet.Click
        Try

            ' ShowDialog blocks until the path dialog closes, so Pfadname is only read after the
            ' user is done.
            Einstellungen_Pfadauswahl.ShowDialog()
            ' An empty Pfadname means no path was chosen. The text box keeps its current value.
            If Einstellungen_Pfadauswahl.Pfadname = "" Then Exit Sub
            Me.TxtPfadFinanzenNet.Text = Einstellungen_Pfadauswahl.Pfadname

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_Internet:btnPfadauswaehlenFinanzenNet_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub BtnOeffnungszeiten_Click(sender As Object, e As EventArgs) Handles BtnOeffnungszeiten.Click
        BoersenOeffnungszeiten_aufrufen()
    End Sub

    Private Sub btnMarketstackAuswahl_Click(sender As Object, e As EventArgs) Handles btnMarketstackAuswahl.Click
        Tab_Unsichtbar_machen()
        PanMarketstack.Visible = True
        PanMarketstack.BringToFront()
    End Sub

    Private Sub btnMarketstackZurueck_Click(sender As Object, e As EventArgs) Handles btnMarketstackZurueck.Click
        Tab_Unsichtbar_machen()
        TcEinstellungen.Visible = True
        TcEinstellungen.BringToFront()
    End Sub

    Private Sub BtnPfadAuswahlMarketstack_Click(sender As Object, e As EventArgs) Handles _
            BtnPfadAuswahlMarketstack.Click
        Try
            Einstellungen_Pfadauswahl.ShowDialog()
            If Einstellungen_Pfadauswahl.Pfadname = "" Then Exit Sub
            Me.TxtPfadMarketstack.Text = Einstellungen_Pfadauswahl.Pfadname

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_Internet:BtnPfadAuswahlMarketstack", ex, ex.Message, True, True, False)
        End Try

    End Sub

    Private Sub BtnPfadAuswahlMarketstackTickerdatei_Click(sender As Object, e As EventArgs) Handles _
        BtnPfadAuswahlMarketstackTickerdatei.Click
        Try
            Einstellungen_Pfadauswahl.ShowDialog()
            If Einstellungen_Pfadauswahl.Pfadname = "" Then Exit Sub
            Me.TxtPfadMarketstackTickerdatei.Text = Einstellungen_Pfadauswahl.Pfadname

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_Internet:BtnPfadAuswahlMarketstackTickerdatei", ex, ex.Message, True, True, False)
        End Try

    End Sub


    Private Sub RbQuellenArtDirektLink_Click(sender As Object, e As EventArgs) Handles RbQuellenArtDirektLink.Click
        MInt_DownloadListen_QuelleArt = 1
    End Sub

    Private Sub RbQuellenArtCURL_Click(sender As Object, e As EventArgs) Handles RbQuellenArtCURL.Click
        MInt_DownloadListen_QuelleArt = 2
    End Sub

    Private Sub RbQuellenArtNurKonvertierung_Click(sender As Object, e As EventArgs) Handles _
        RbQuellenArtNurKonvertierung.Click
        MInt_DownloadListen_QuelleArt = 3
    End Sub

    Private Sub LvKurslisten_Click(sender As Object, e As EventArgs) Handles LvKurslisten.Click
        Try
            ' Click can fire without a selected item, so nothing is read or enabled then. Change
            ' and delete are only ever enabled here, never disabled in this form.
            If LvKurslisten.SelectedItems.Count > 0 Then
                ' Stored before the entry is displayed, so the change and delete buttons act on
                ' the entry now shown.
                MLon_aendern = Helper.Get_Tag(LvKurslisten)  'Nummer aus Tag holen
                KurslistenDownload_anzeigen(MLon_aendern)
                RbAendern.Enabled = True
                RbLoeschen.Enabled = True
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_Internet:Listbox1_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub RbQuellenArtCURLLink_Click(sender As Object, e As EventArgs) Handles RbQuellenArtCURLLink.Click
        ' Code 4 belongs to the CURL link button, not to the button order. Saved values depend on
        ' these numbers, so they must not be renumbered.
        MInt_DownloadListen_QuelleArt = 4
    End Sub

    Private Sub BtnPfadAuswahlLeeway_Click(sender As Object, e As EventArgs) Handles _
        BtnPfadAuswahlLeeway.Click
        Try
            Einstellungen_Pfadauswahl.ShowDialog()
            If Einstellungen_Pfadauswahl.Pfadname = "" Then Exit Sub
            Me.TxtPfadLeeway.Text = Einstellungen_Pfadauswahl.Pfadname

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_Internet:BtnPfadAuswahlLeeway", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub BtnPfadAuswahlLeewayTickerdatei_Click(sender As Object, e As EventArgs) Handles _
        BtnPfadAuswahlLeewayTickerdatei.Click
        Try
            Einstellungen_Pfadauswahl.ShowDialog()
            If Einstellungen_Pfadauswahl.Pfadname = "" Then Exit Sub
            Me.TxtPfadLeewayTickerdatei.Text = Einstellungen_Pfadauswahl.Pfadname

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_Internet:BtnPfadAuswahlLeewayTickerdatei", ex, ex.Message, True, True, False)
        End Try

    End Sub

    Private Sub btnLeewayZurueck_Click(sender As Object, e As EventArgs) Handles btnLeewayZurueck.Click
        Tab_Unsichtbar_machen()
        TcEinstellungen.Visible = True
        TcEinstellungen.BringToFront()
    End Sub

    Private Sub btnLeewayAuswahl_Click(sender As Object, e As EventArgs) Handles btnLeewayAuswahl.Click
        Tab_Unsichtbar_machen()
        PanLeeway.Visible = True
        PanLeeway.BringToFront()
    End Sub


    Private Sub BtnPfadauswaehlenNtvDe_Click(sender As Object, e As EventArgs) Handles _
        BtnPfadauswaehlenNtvDe.Click
        Try
            Einstellungen_Pfadauswahl.ShowDialog()
            If Einstellungen_Pfadauswahl.Pfadname = "" Then Exit Sub
            Me.TxtPfadNtvDe.Text = Einstellungen_Pfadauswahl.Pfadname

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_Internet:BtnPfadAuswahl_n-tv.de", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub btnNtvDeZurueck_Click(sender As Object, e As EventArgs) Handles btnNtvDeZurueck.Click
        Tab_Unsichtbar_machen()
        TcEinstellungen.Visible = True
        TcEinstellungen.BringToFront()
    End Sub


    Private Sub BtnNtvDeAuswahl_Click(sender As Object, e As EventArgs) Handles BtnNtvDeAuswahl.Click
        Tab_Unsichtbar_machen()
        PanNtvDe.Visible = True
        PanNtvDe.BringToFront()
    End Sub

    Private Sub BtnWaehrungsanbieterECBAuswahl_Click(sender As Object, e As EventArgs) Handles _
        BtnWaehrungsanbieterECBAuswahl.Click
        Tab_Unsichtbar_machen()
        PanWaehrungsanbieterECB.Visible = True
        PanWaehrungsanbieterECB.BringToFront()
    End Sub

    Private Sub BtnWaehrungsanbieterECBStandardPfad_Click(sender As Object, e As EventArgs) Handles _
        BtnWaehrungsanbieterECBStandardPfad.Click
        ' Feed with the current day's euro reference rates.
        TxtWaehrungsanbieterECBLink.Text = "http://www.ecb.europa.eu/stats/eurofxref/eurofxref-daily.xml"
    End Sub

    Private Sub BtnWaehrungsanbieterECBStandardWaehrungVorne_Click(sender As Object, e As EventArgs) _
        Handles BtnWaehrungsanbieterECBStandardWaehrungVorne.Click
        ' ECB rates are all quoted against the euro, so the default front part is "EUR/".
        TxtWaehrungsanbieterECBWaehrungVorne.Text = "EUR/"
    End Sub

    Private Sub BtnWaehrungsanbieterECBStandardWaehrungHinten_Click(sender As Object, e As EventArgs) _
        Handles BtnWaehrungsanbieterECBStandardWaehrungHinten.Click
        ' By default nothing is appended after the currency.
        TxtWaehrungsanbieterECBWaehrungHinten.Text = ""
    End Sub

    Private Sub BtnPfadauswahlWaehrungsanbieterECB_Click(sender As Object, e As EventArgs) Handles _
        BtnPfadauswahlWaehrungsanbieterECB.Click
        Try
            Einstellungen_Pfadauswahl.ShowDialog()
            If Einstellungen_Pfadauswahl.Pfadname = "" Then Exit Sub
            Me.TxtPfadWaehrungsanbieterECB.Text = Einstellungen_Pfadauswahl.Pfadname

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_Internet:BtnPfadauswahlWaehrungsanbieterECB_Click-tv.de", ex,
                           ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub BtnWaehrungsanbieterECBStandardPfad90_Click(sender As Object, e As EventArgs) _
        Handles BtnWaehrungsanbieterECBStandardPfad90.Click
        ' Feed with the euro reference rates of the last 90 days.
        TxtWaehrungsanbieterECBLink.Text = "http://www.ecb.europa.eu/stats/eurofxref/eurofxref-hist-90d.xml"
    End Sub

    Private Sub BtnWaehrungsanbieterECBStandardPfad1999_Click(sender As Object, e As EventArgs) _
        Handles BtnWaehrungsanbieterECBStandardPfad1999.Click
        ' Feed with the complete history of euro reference rates since 1999.
        TxtWaehrungsanbieterECBLink.Text = "http://www.ecb.europa.eu/stats/eurofxref/eurofxref-hist.xml"
    End Sub


End Class
