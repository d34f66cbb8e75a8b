Partial Class Einstellungen_Internet
    Inherits System.Windows.Forms.Form
#Region "Vom Windows Form Designer generierter Code"
    Private Sub roCommand1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFIMANTermineZurueck.Click
        Tab_Unsichtbar_machen()
        TcEinstellungen.Visible = True
        TcEinstellungen.BringToFront()
    End Sub
    Private Sub Command6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFIMANNachrichtenZurueck.Click
        Tab_Unsichtbar_machen()
        TcEinstellungen.Visible = True
        TcEinstellungen.BringToFront()
    End Sub
    Private Sub Command9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Tab_Unsichtbar_machen()
        TcEinstellungen.Visible = True
        TcEinstellungen.BringToFront()
    End Sub
    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFIMANKurseStandard.Click
        txtNewsNaechsteDatei.Text = "20000001"
        txtTermineNaechsteDatei.Text = "50000001"
        Text19.Text = "anbieter"
    End Sub
    Private Sub Command7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Tab_Unsichtbar_machen()
        TcEinstellungen.Visible = True
        TcEinstellungen.BringToFront()
    End Sub
    Private Sub Command8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFIMANKurseZurueck.Click
        Tab_Unsichtbar_machen()
        TcEinstellungen.Visible = True
        TcEinstellungen.BringToFront()
    End Sub

    Private Sub Gitter_ImportListe_Click(sender As Object, e As EventArgs)


        If LvImportListe.SelectedItems.Count > 0 Then
            Dim I_Pos = Get_Tag(LvImportListe)
            Dim s_Wert As String
            s_Wert = Get_TagString(LvImportListe)

            Label10.Visible = True
            If Len(s_Wert) = 10 Then
                dtpImportDatum.Value = CDate(s_Wert)
                txtNaechsterWert.Text = ""
                txtNaechsterWert.Visible = False
                dtpImportDatum.Visible = True
                btnUebernahmeImportDatum.Visible = True
            Else
                txtNaechsterWert.Text = Trim(s_Wert)
                txtNaechsterWert.Visible = True
                dtpImportDatum.Visible = False
                btnUebernahmeImportDatum.Visible = True
            End If
            btnUebernahmeImportDatum.Visible = True
        End If

    End Sub

    Private Sub Command4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUebernahmeImportDatum.Click
        If LvImportListe.SelectedItems.Count > 0 Then
            Dim s_Importart As String
            s_Importart = Get_TagString(LvImportListe)
            Dim s_Datei_vb As String
            s_Datei_vb = ""
            If txtNaechsterWert.Visible Then
                s_Datei_vb = "x" & Helper.Trim(txtNaechsterWert.Text)
                txtNewsNaechsteDatei.Text = s_Datei_vb
            ElseIf dtpImportDatum.Visible Then
                s_Datei_vb = dtpImportDatum.Value.ToOADate()
            End If
            Protokoll_sichern_letzter_Import(LvImportListe, s_Importart, s_Datei_vb, True, GSQLServer, 2)
            Letztes_Import_Datum_Anzeige(GSQLServer, LvImportListe, True)
        End If
        Label10.Visible = False
        txtNaechsterWert.Visible = False
        dtpImportDatum.Visible = False
        btnUebernahmeImportDatum.Visible = False
    End Sub

    Public Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_Einstellungen_Internet")
    End Sub



    Private Sub Kurslisten_change()
        If Not MLon_aendern < 0 Then
            Try
                Dim aktienDownloadliste = New FIMANAktienDownloadliste() With {
                    .Nr = MLon_aendern,
                    .BEZEICHNUNG = txtQuelle.Text,
                    .DATUMSETZEN = chkDatumsetzen.Checked,
                    .DirektLink = txtDirektLink.Text,
                    .CurlLink = txtCurlLink.Text,
                    .CurlFileLink = txtCurlFileLink.Text,
                    .HTTPPost = chkHTTPPost.Checked,
                    .PFAD = txtVerzeichnis.Text,
                    .QuelleArt = MInt_DownloadListen_QuelleArt,
                    .LETZTES_UPDATE = DateTimePicker1.Value,
                    .ZEIT_VON = TextBox5.Text,
                    .ZEIT_BIS = TextBox6.Text,
                    .DATUMS_FORMAT = cboDatumsFormat.SelectedIndex,
                    .DATEI_FORMAT = cboDateiFormat.Text,
                    .TAG_MO = CbKurslisteMo.Checked,
                    .TAG_DI = CbKurslisteDi.Checked,
                    .TAG_MI = CbKurslisteMi.Checked,
                    .TAG_DO = CbKurslisteDo.Checked,
                    .TAG_FR = CbKurslisteFr.Checked,
                    .TAG_SA = CbKurslisteSa.Checked,
                    .TAG_SO = CbKurslisteSo.Checked,
                    .DatumsSpalte = ConvertToInteger(TxtDatumsSpalte.Text),
                    .MailFehler = ChkMailFehlerKurslisten.Checked
                }
                If aktienDownloadliste.Change(GSQLServer, GMandant) Then
                    KurslistenDownload_neu()
                    KurslistenDownload_auflisten()
                Else
                    Info_Zeile("ERROR", "Diese Downloadliste konnte nicht geändert werden", "", False)
                End If

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "QItemAendern_MenuItemActivated", ex, ex.Message, True, True, False)
                Return
            End Try
        End If
    End Sub

    Public Sub KurslistenDownload_anzeigen(ByVal LLon_aendern As Long)
        Try
            Dim aktienDownloadliste = New FIMANAktienDownloadliste()
            If aktienDownloadliste.Read(LLon_aendern, GSQLServer, GMandant) Then
                txtQuelle.Text = aktienDownloadliste.BEZEICHNUNG
                chkDatumsetzen.Checked = aktienDownloadliste.DATUMSETZEN
                txtDirektLink.Text = aktienDownloadliste.DirektLink
                txtCurlLink.Text = aktienDownloadliste.CurlLink
                txtCurlFileLink.Text = aktienDownloadliste.CurlFileLink
                chkHTTPPost.Checked = aktienDownloadliste.HTTPPost
                txtVerzeichnis.Text = aktienDownloadliste.PFAD
                MInt_DownloadListen_QuelleArt = aktienDownloadliste.QuelleArt
                Select Case MInt_DownloadListen_QuelleArt
                    Case 1
                        RbQuellenArtDirektLink.Checked = True
                    Case 2
                        RbQuellenArtCURL.Checked = True
                    Case 3
                        RbQuellenArtNurKonvertierung.Checked = True
                    Case 4
                        RbQuellenArtCURLLink.Checked = True
                End Select

                Try
                    DateTimePicker1.Value = aktienDownloadliste.LETZTES_UPDATE
                    DateTimePicker1.Enabled = True
                Catch ex As Exception
                    DateTimePicker1.Enabled = False
                End Try

                TextBox5.Text = aktienDownloadliste.ZEIT_VON
                TextBox6.Text = aktienDownloadliste.ZEIT_BIS
                If aktienDownloadliste.DATUMS_FORMAT >= 0 Then
                    cboDatumsFormat.SelectedIndex = aktienDownloadliste.DATUMS_FORMAT
                End If
                cboDateiFormat.Text = aktienDownloadliste.DATEI_FORMAT

                CbKurslisteMo.Checked = aktienDownloadliste.TAG_MO
                CbKurslisteDi.Checked = aktienDownloadliste.TAG_DI
                CbKurslisteMi.Checked = aktienDownloadliste.TAG_MI
                CbKurslisteDo.Checked = aktienDownloadliste.TAG_DO
                CbKurslisteFr.Checked = aktienDownloadliste.TAG_FR
                CbKurslisteSa.Checked = aktienDownloadliste.TAG_SA
                CbKurslisteSo.Checked = aktienDownloadliste.TAG_SO
                TxtDatumsSpalte.Text = aktienDownloadliste.DatumsSpalte.ToString()
                ChkMailFehlerKurslisten.Checked = aktienDownloadliste.MailFehler
            Else
                Info_Zeile("ERROR", "Diese Downloadliste konnte nicht geladen werden", "", False)
            End If


        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_Internet:Kurslisten_Download_anzeigen", ex, ex.Message, True, True, False)
            Exit Sub
        End Try
    End Sub

    Private Sub Kurslisten_add()
        If txtQuelle.Text <> "" Then
            Dim aktienDownloadliste = New FIMANAktienDownloadliste() With {
                .BEZEICHNUNG = txtQuelle.Text,
                .DATUMSETZEN = chkDatumsetzen.Checked,
                .DirektLink = txtDirektLink.Text,
                .CurlLink = txtCurlLink.Text,
                .CurlFileLink = txtCurlFileLink.Text,
                .HTTPPost = chkHTTPPost.Checked,
                .PFAD = txtVerzeichnis.Text,
                .QuelleArt = MInt_DownloadListen_QuelleArt,
                .LETZTES_UPDATE = DateTimePicker1.Value,
                .ZEIT_VON = TextBox5.Text,
                .ZEIT_BIS = TextBox6.Text,
                .DATUMS_FORMAT = cboDatumsFormat.SelectedIndex,
                .DATEI_FORMAT = cboDateiFormat.Text,
                .TAG_MO = CbKurslisteMo.Checked,
                .TAG_DI = CbKurslisteDi.Checked,
                .TAG_MI = CbKurslisteMi.Checked,
                .TAG_DO = CbKurslisteDo.Checked,
                .TAG_FR = CbKurslisteFr.Checked,
                .TAG_SA = CbKurslisteSa.Checked,
                .TAG_SO = CbKurslisteSo.Checked,
                .DatumsSpalte = ConvertToInteger(TxtDatumsSpalte.Text),
                .MailFehler = ChkMailFehlerKurslisten.Checked
            }
            If aktienDownloadliste.Add(GSQLServer, GMandant) Then
                KurslistenDownload_neu()
                KurslistenDownload_auflisten()
            Else
                Info_Zeile("ERROR", "Diese Downloadliste konnte nicht hinzugefügt werden", "", False)
            End If
        Else
            MsgBox("Es wurden nicht alle Felder ausgefüllt.", MsgBoxStyle.Critical, "Kurslisten-Eingabe")
        End If
    End Sub

    Private Sub Kurslisten_delete()
        Dim Ergebnis As Integer
        Ergebnis = MsgBox("Wollen Sie diesen Datensatz wirklich löschen ? ", MsgBoxStyle.YesNo, "Kursliste löschen")
        If Ergebnis = 6 Then
            Dim aktienDownloadliste = New FIMANAktienDownloadliste()
            If FIMANAktienDownloadliste.Delete(MLon_aendern, GSQLServer, GMandant) Then
                KurslistenDownload_neu()
                KurslistenDownload_auflisten()
            Else
                Info_Zeile("ERROR", "Diese Downloadliste konnte nicht gelöscht werden", "", False)
            End If
        End If
    End Sub

    Public Sub KurslistenDownload_neu()
        txtQuelle.Text = ""
        txtCurlLink.Text = ""
        txtCurlFileLink.Text = ""
        MInt_DownloadListen_QuelleArt = 1
        RbQuellenArtDirektLink.Checked = True
        txtDirektLink.Text = ""
        chkHTTPPost.Checked = False
        txtVerzeichnis.Text = ""
        DateTimePicker1.Value = Now
        TextBox5.Text = "20:00"
        TextBox6.Text = "23:59"
        CbKurslisteMo.Checked = True
        CbKurslisteDi.Checked = True
        CbKurslisteMi.Checked = True
        CbKurslisteDo.Checked = True
        CbKurslisteFr.Checked = True
        CbKurslisteSa.Checked = False
        CbKurslisteSo.Checked = False
    End Sub

    Public Sub KurslistenDownload_auflisten()
        cboDateiFormat.Items.Clear()
        cboDateiFormat.Items.Add("CSV")
        cboDateiFormat.Items.Add("TXT")
        cboDateiFormat.Items.Add("XLS")
        cboDateiFormat.Items.Add("XLSX")
        cboDateiFormat.Items.Add("XML")
        cboDateiFormat.Items.Add("HTML")

        cboDatumsFormat.Items.Clear()
        cboDatumsFormat.Items.Add("nicht notwendig")
        cboDatumsFormat.Items.Add("TT.MM.YYYY")
        cboDatumsFormat.Items.Add("MM.TT.YYYY")
        cboDatumsFormat.Items.Add("TT.MM.YY")
        cboDatumsFormat.Items.Add("MM.TT.YY")
        cboDatumsFormat.Items.Add("YYYY.TT.MM")
        cboDatumsFormat.Items.Add("YYYY.MM.TT")
        cboDatumsFormat.Items.Add("YY.TT.MM")
        cboDatumsFormat.Items.Add("YY.MM.TT")

        Dim Liste As New List(Of FIMANAktienDownloadliste)

        Liste = FIMANAktienDownloadliste.Liste(GSQLServer, GMandant)
        LvKurslisten.Items.Clear()
        If Liste.Count > 0 Then
            For Each satz As FIMANAktienDownloadliste In Liste
                Dim ltm As New ListViewItem(satz.BEZEICHNUNG)
                ltm.Tag = satz.Nr
                ltm.ToolTipText = satz.BEZEICHNUNG
                LvKurslisten.Items.Add(ltm)
            Next
            RbAendern.Enabled = False
            RbLoeschen.Enabled = False
        Else
            Info_Zeile("WARNING", "Es gibt keine Downloadliste", "", False)
        End If
    End Sub

    Private Sub Command11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command11.Click
        Try
            Einstellungen_Pfadauswahl.ShowDialog()
            If Einstellungen_Pfadauswahl.Pfadname <> "" Then
                txtVerzeichnis.Text = Einstellungen_Pfadauswahl.Pfadname
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_Internet:Command11_Click", ex, ex.Message, True, True, False)
            Exit Sub
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAktienBoerseZurueck.Click
        Tab_Unsichtbar_machen()
        TcEinstellungen.Visible = True
        TcEinstellungen.BringToFront()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPfadauswaehlen.Click
        Try
            Einstellungen_Pfadauswahl.ShowDialog()
            If Einstellungen_Pfadauswahl.Pfadname <> "" Then
                txtPfadAktienBoerseDe.Text = Einstellungen_Pfadauswahl.Pfadname
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_Internet:Button2_Click", ex, ex.Message, True, True, False)
            Exit Sub
        End Try
    End Sub

    Private Sub btnAktienBoerseDeAuswahl_Click(sender As Object, e As EventArgs) Handles btnAktienBoerseDeAuswahl.Click
        Tab_Unsichtbar_machen()
        PanAktienBoerseDe.Visible = True
        PanAktienBoerseDe.BringToFront()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Try
            Einstellungen_Pfadauswahl.ShowDialog()
            If Einstellungen_Pfadauswahl.Pfadname <> "" Then
                txtPfadCortalConsorsDe.Text = Einstellungen_Pfadauswahl.Pfadname
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_Internet:Button3_Click", ex, ex.Message, True, True, False)
            Exit Sub
        End Try
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles btnCortalConsorsZurueck.Click
        Tab_Unsichtbar_machen()
        TcEinstellungen.Visible = True
        TcEinstellungen.BringToFront()
    End Sub

    Private Sub btnCortalConsorsDeAuswahl_Click(sender As Object, e As EventArgs) Handles btnCortalConsorsDeAuswahl.Click
        Tab_Unsichtbar_machen()
        PanCortalConsorsDe.Visible = True
        PanCortalConsorsDe.BringToFront()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles btnKurseDeZurueck.Click
        Tab_Unsichtbar_machen()
        TcEinstellungen.Visible = True
        TcEinstellungen.BringToFront()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Try
            Einstellungen_Pfadauswahl.ShowDialog()
            If Einstellungen_Pfadauswahl.Pfadname <> "" Then
                txtPfadKurseDe.Text = Einstellungen_Pfadauswahl.Pfadname
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_Internet:Button5_Click", ex, ex.Message, True, True, False)
            Exit Sub
        End Try
    End Sub

    Private Sub btnKurseDeAuswahl_Click(sender As Object, e As EventArgs) Handles btnKurseDeAuswahl.Click
        Tab_Unsichtbar_machen()
        PanKurseDe.Visible = True
        PanKurseDe.BringToFront()
    End Sub

    Public Sub New()
        InitializeComponent()
        FarbenFestlegen()
    End Sub

    Private Sub Importliste_auswaehlen()
        Try
            If LvImportListe.SelectedItems.Count > 0 Then
                Dim I_Pos = Get_Zeile(LvImportListe)
                Dim s_Wert As String
                s_Wert = LvImportListe.Items(I_Pos).SubItems(1).Text

                Label10.Visible = True
                If Len(s_Wert) = 10 Then
                    dtpImportDatum.Value = CDate(s_Wert)
                    txtNaechsterWert.Text = ""
                    txtNaechsterWert.Visible = False
                    dtpImportDatum.Visible = True
                    btnUebernahmeImportDatum.Visible = True
                Else
                    txtNaechsterWert.Text = Trim(s_Wert)
                    txtNaechsterWert.Visible = True
                    dtpImportDatum.Visible = False
                    btnUebernahmeImportDatum.Visible = True
                End If
                btnUebernahmeImportDatum.Visible = True
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_Internet:Importliste_auswaehlen", ex, ex.Message, True, True, False)
            Exit Sub
        End Try
    End Sub

    Private Sub btnPfadauswaehlenDownloadYahooDe_Click(sender As Object, e As EventArgs) Handles btnPfadauswaehlenDownloadYahooDe.Click
        Try
            Einstellungen_Pfadauswahl.ShowDialog()
            If Einstellungen_Pfadauswahl.Pfadname <> "" Then
                txtPfadDownloadYahooDe.Text = Einstellungen_Pfadauswahl.Pfadname
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_Internet:btnPfadauswaehlenDownloadYahooDe_Click", ex, ex.Message, True, True, False)
            Exit Sub
        End Try
    End Sub

    Private Sub btnDownloadYahooDeAuswahl_Click(sender As Object, e As EventArgs) Handles btnDownloadYahooDeAuswahl.Click
        Tab_Unsichtbar_machen()
        PanDownloadYahooDe.Visible = True
        PanDownloadYahooDe.BringToFront()
    End Sub

    Private Sub btnDownloadYahooZurueck_Click(sender As Object, e As EventArgs) Handles btnDownloadYahooDeZurueck.Click
        Tab_Unsichtbar_machen()
        TcEinstellungen.Visible = True
        TcEinstellungen.BringToFront()
    End Sub

    Private Sub btnFinanzpartnerDeZurueck_Click(sender As Object, e As EventArgs) Handles btnFinanzpartnerDeZurueck.Click
        Tab_Unsichtbar_machen()
        TcEinstellungen.Visible = True
        TcEinstellungen.BringToFront()
    End Sub

    Private Sub btnPfadauswaehlenFinanzpartnerDe_Click(sender As Object, e As EventArgs) Handles btnPfadauswaehlenFinanzpartnerDe.Click
        Try
            Einstellungen_Pfadauswahl.ShowDialog()
            If Einstellungen_Pfadauswahl.Pfadname <> "" Then
                txtPfadFinanzpartnerDe.Text = Einstellungen_Pfadauswahl.Pfadname
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_Internet:btnPfadauswaehlenFinanzpartnerDe_Click", ex, ex.Message, True, True, False)
            Exit Sub
        End Try
    End Sub

    Private Sub btnFinanzpartnerDeAuswahl_Click(sender As Object, e As EventArgs) Handles btnFinanzpartnerDeAuswahl.Click
        Tab_Unsichtbar_machen()
        PanFinanzpartnerDe.Visible = True
        PanFinanzpartnerDe.BringToFront()
    End Sub

    Private Sub btnPfadauswaehlenFinanznachrichtenDe_Click(sender As Object, e As EventArgs) Handles btnPfadauswaehlenFinanznachrichtenDe.Click
        Try
            Einstellungen_Pfadauswahl.ShowDialog()
            If Einstellungen_Pfadauswahl.Pfadname <> "" Then
                txtPfadFinanznachrichtenDe.Text = Einstellungen_Pfadauswahl.Pfadname
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_Internet:btnPfadauswaehlenFinanznachrichtenDe_Click", ex, ex.Message, True, True, False)
            Exit Sub
        End Try
    End Sub

    Private Sub btnFinanznachrichtenDeZurueck_Click(sender As Object, e As EventArgs) Handles btnFinanznachrichtenDeZurueck.Click
        Tab_Unsichtbar_machen()
        TcEinstellungen.Visible = True
        TcEinstellungen.BringToFront()
    End Sub

    Private Sub btnFinanznachrichtenDeAuswahl_Click(sender As Object, e As EventArgs) Handles btnFinanznachrichtenDeAuswahl.Click
        Tab_Unsichtbar_machen()
        PanFinanznachrichtenDe.Visible = True
        PanFinanznachrichtenDe.BringToFront()
    End Sub

    Private Sub btnPfadauswaehlenBoerseFrankfurtDe_Click(sender As Object, e As EventArgs) Handles btnPfadauswaehlenBoerseFrankfurtDe.Click
        Try
            Einstellungen_Pfadauswahl.ShowDialog()
            If Einstellungen_Pfadauswahl.Pfadname <> "" Then
                txtPfadBoerseFrankfurtDe.Text = Einstellungen_Pfadauswahl.Pfadname
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_Internet:btnPfadauswaehlenBoerseFrankfurtDe_Click", ex, ex.Message, True, True, False)
            Exit Sub
        End Try
    End Sub

    Private Sub btnBoerseFrankfurtDeZurueck_Click(sender As Object, e As EventArgs) Handles btnBoerseFrankfurtDeZurueck.Click
        Tab_Unsichtbar_machen()
        TcEinstellungen.Visible = True
        TcEinstellungen.BringToFront()
    End Sub

    Private Sub btnBoerseFrankfurtDeAuswahl_Click(sender As Object, e As EventArgs) Handles btnBoerseFrankfurtDeAuswahl.Click
        Tab_Unsichtbar_machen()
        PanBoerseFrankfurtDe.Visible = True
        PanBoerseFrankfurtDe.BringToFront()
    End Sub

    Private Sub btnMsciComZurueck_Click(sender As Object, e As EventArgs) Handles btnMsciComZurueck.Click
        Tab_Unsichtbar_machen()
        TcEinstellungen.Visible = True
        TcEinstellungen.BringToFront()
    End Sub

    Private Sub btnPfadauswaehlenMsciCom_Click(sender As Object, e As EventArgs) Handles btnPfadauswaehlenMsciCom.Click
        Try
            Einstellungen_Pfadauswahl.ShowDialog()
            If Einstellungen_Pfadauswahl.Pfadname <> "" Then
                txtPfadMsciCom.Text = Einstellungen_Pfadauswahl.Pfadname
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_Internet:btnPfadauswaehlenMsciCom_Click", ex, ex.Message, True, True, False)
            Exit Sub
        End Try
    End Sub

    Private Sub btnMsciComAuswahl_Click_1(sender As Object, e As EventArgs) Handles btnMsciComAuswahl.Click
        Tab_Unsichtbar_machen()
        PanMsciCom.Visible = True
        PanMsciCom.BringToFront()
    End Sub

    Private Sub btnArivaDeIndexesAuswahl_Click(sender As Object, e As EventArgs) Handles btnArivaDeIndexesAuswahl.Click
        Tab_Unsichtbar_machen()
        PanArivaDeIndexes.Visible = True
        PanArivaDeIndexes.BringToFront()
    End Sub

    Private Sub btnPfadauswaehlenArivaDeIndexes_Click(sender As Object, e As EventArgs) Handles btnPfadauswaehlenArivaDeIndexes.Click
        Try
            Einstellungen_Pfadauswahl.ShowDialog()
            If Einstellungen_Pfadauswahl.Pfadname <> "" Then
                txtPfadArivaDeIndexes.Text = Einstellungen_Pfadauswahl.Pfadname
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_Internet:btnPfadauswaehlenArivaDeIndexes_Click", ex, ex.Message, True, True, False)
            Exit Sub
        End Try
    End Sub

    Private Sub btnArivaDeIndexesZurueck_Click(sender As Object, e As EventArgs) Handles btnArivaDeIndexesZurueck.Click
        Tab_Unsichtbar_machen()
        TcEinstellungen.Visible = True
        TcEinstellungen.BringToFront()
    End Sub

    Private Sub btnOnvistaDeAuswahl_Click(sender As Object, e As EventArgs) Handles btnOnvistaDeAuswahl.Click
        Tab_Unsichtbar_machen()
        PanOnvistaDe.Visible = True
        PanOnvistaDe.BringToFront()
    End Sub

    Private Sub btnPfadAuswaehlenOnvistaDe_Click(sender As Object, e As EventArgs) Handles btnPfadAuswaehlenOnvistaDe.Click
        Try
            Einstellungen_Pfadauswahl.ShowDialog()
            If Einstellungen_Pfadauswahl.Pfadname <> "" Then
                txtPfadOnvistaDe.Text = Einstellungen_Pfadauswahl.Pfadname
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_Internet:btnPfadAuswaehlenOnvistaDe_Click", ex, ex.Message, True, True, False)
            Exit Sub
        End Try
    End Sub

    Private Sub btnOnvistaDeZurueck_Click(sender As Object, e As EventArgs) Handles btnOnvistaDeZurueck.Click
        Tab_Unsichtbar_machen()
        TcEinstellungen.Visible = True
        TcEinstellungen.BringToFront()
    End Sub


    Private Sub LvImportListe_Click(sender As Object, e As EventArgs) Handles LvImportListe.Click
        Importliste_auswaehlen()
    End Sub

    Private Sub RbHinzufuegen_Click(sender As Object, e As EventArgs) Handles RbHinzufuegen.Click
        Kurslisten_add()
    End Sub

    Private Sub RbAendern_Click(sender As Object, e As EventArgs) Handles RbAendern.Click
        Kurslisten_change()
    End Sub

    Private Sub RbLoeschen_Click(sender As Object, e As EventArgs) Handles RbLoeschen.Click
        Kurslisten_delete()
    End Sub

    Private Sub RbNeu_Click(sender As Object, e As EventArgs) Handles RbNeu.Click
        KurslistenDownload_neu()
    End Sub

    Private Sub btnFinanzenNetAuswahl_Click(sender As Object, e As EventArgs) Handles btnFinanzenNetAuswahl.Click
        Tab_Unsichtbar_machen()
        PanFinanzenNet.Visible = True
        PanFinanzenNet.BringToFront()
    End Sub

#End Region


End Class
