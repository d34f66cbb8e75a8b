Public Class Aktien_Boersenzeiten
    ''' <summary>
    ''' Nr of the entry last clicked in lbBoerse; Aendern and Loeschen act on it. It starts at 0 and
    ''' reloading the list does not reset it.
    ''' </summary>
    Dim MInt_aendern As Integer
    Private Sub RbBeenden_Click(sender As Object, e As EventArgs) Handles RbBeenden.Click
        Me.Close()
    End Sub

    Private Sub RbNeu_Click(sender As Object, e As EventArgs) Handles RbNeu.Click
        Neu()
    End Sub

    Private Sub RbHinzufuegen_Click(sender As Object, e As EventArgs) Handles RbHinzufuegen.Click
        Hinzufuegen()
    End Sub

    Private Sub RbAendern_Click(sender As Object, e As EventArgs) Handles RbAendern.Click
        Aendern()
    End Sub

    Private Sub RbLoeschen_Click(sender As Object, e As EventArgs) Handles RbLoeschen.Click
        Loeschen()
    End Sub

    Sub FarbenFestlegen()
        DoubleBuffered = True
        Me.Opacity = FIMANFarben.Opacity_auslesen()
        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Standard)
        FIMANFarben.SchriftanpassungenAlle(Me, FormArt.Standard)
        FIMANFarben.SchriftanpassungenTextBoxen(Me, FormArt.Standard)
        FIMANFarben.SchriftanpassungenComboBoxen(Me, FormArt.Standard)
        FIMANFarben.SchriftanpassungenLabel(Me, FormArt.Standard)
        FIMANFarben.ListBoxAnpassung(lbBoerse, True, FormArt.Standard, BorderStyle.None, FormName.Standard)
        FIMANFarben.RibbonAnpassung(Ribbon1, False, False, 200)
    End Sub
    Sub Neu()
        'alles löschen
        TxtName.Text = ""
        TxtOeffnungszeit.Text = ""
        TxtSchlusszeit.Text = ""
        TxtVerzoegerung.Text = ""
        TxtDownloadzeit.Text = ""
        TxtLink.Text = ""
    End Sub
    Sub Hinzufuegen()
        Dim Oeffnungszeit As New FIMANBoersenoeffnungszeit
        Oeffnungszeit = Oeffnungszeit_uebernehmen()
        'hinzufügen
        If Oeffnungszeit.Add(GSQLServer, GMandant) = False Then
            Call Fehler.Anzeige("ERROR", "Oeffnungszeit_hinzufuegen", "Öffnungszeit nicht gespeichert werden", True, True, False)
            Exit Sub
        End If
        Call Oeffnungszeiten_auflisten()
    End Sub
    Sub Loeschen()
        Dim intButtonCode As Integer
        intButtonCode = MsgBox("Wollen Sie diesen Wert wirklich löschen ?", vbYesNo, "löschen")
        ' Only Yes deletes. On failure the list is not reloaded.
        If intButtonCode = vbYes Then
            Dim Oeffnungszeit As New FIMANBoersenoeffnungszeit
            Oeffnungszeit.Nr = MInt_aendern
            If Oeffnungszeit.Delete(GSQLServer, GMandant) = False Then
                Fehler.Anzeige("ERROR", "AktienBoersenoeffnungszeit", "Wert konnte nicht gelöscht werden", True, True, False)
                Exit Sub
            End If
            Oeffnungszeiten_auflisten()
        End If
    End Sub
    Private Sub Aendern()
        Dim Oeffnungszeit As New FIMANBoersenoeffnungszeit
        Oeffnungszeit = Oeffnungszeit_uebernehmen()
        ' Nr is set after Oeffnungszeit_uebernehmen, because that builds a new object without Nr.
        Oeffnungszeit.Nr = MInt_aendern
        If Oeffnungszeit.Change(GSQLServer, GMandant) = False Then
            Call Fehler.Anzeige("ERROR", "btnAendern_Click", "Favorit konnte nicht geändert werden", True, True, False)
            Exit Sub
        Else
            Call Oeffnungszeiten_auflisten()
        End If
    End Sub

    Function Oeffnungszeit_uebernehmen() As FIMANBoersenoeffnungszeit
        Oeffnungszeit_uebernehmen = New FIMANBoersenoeffnungszeit
        ' If a step throws, the error is shown and the object comes back with only the fields set
        ' so far. Callers go on using it.
        Try
            Oeffnungszeit_uebernehmen.Name = TxtName.Text
            Oeffnungszeit_uebernehmen.Oeffnungszeit = TxtOeffnungszeit.Text
            Oeffnungszeit_uebernehmen.Schlusszeit = TxtSchlusszeit.Text
            Oeffnungszeit_uebernehmen.Verzoegerung = ConvertToInteger(TxtVerzoegerung.Text)
            Oeffnungszeit_uebernehmen.Link = TxtLink.Text
            Oeffnungszeit_uebernehmen.Downloadzeit = TxtDownloadzeit.Text

        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "KursChart_uebernehmen", ex, ex.Message, True, True, False)
        End Try
    End Function
    Private Sub lbBoerse_Click(sender As Object, e As EventArgs) Handles lbBoerse.Click

        ' Reads back the Nr stored with each item in Oeffnungszeiten_auflisten. It is kept even if
        ' ReadNr fails, and the fields then keep their old text.
        MInt_aendern = Get_Tag(lbBoerse)
        'jetzt den ausgelesen Favoriten anzeigen
        Dim oeffnungszeit As New FIMANBoersenoeffnungszeit
        If oeffnungszeit.ReadNr(MInt_aendern, GSQLServer, GMandant) Then
            TxtName.Text = oeffnungszeit.Name
            TxtOeffnungszeit.Text = oeffnungszeit.Oeffnungszeit
            TxtDownloadzeit.Text = oeffnungszeit.Downloadzeit
            TxtSchlusszeit.Text = oeffnungszeit.Schlusszeit
            TxtVerzoegerung.Text = oeffnungszeit.Verzoegerung.ToString
            TxtLink.Text = oeffnungszeit.Link
            ' Only a loaded entry enables change and delete.
            MenuepunkteAuflisten(True, True)
            Ribbon1.ActiveTab = RtModul
        End If
    End Sub

    Sub Oeffnungszeiten_auflisten()
        lbBoerse.Items.Clear()

        'es wird die aktive Liste aufgelistet
        Dim Liste As List(Of FIMANBoersenoeffnungszeit)
        Liste = FIMANBoersenoeffnungszeit.ReadListe(GSQLServer, GMandant)
        If Liste.Count > 0 Then
            For Each listBoerse As FIMANBoersenoeffnungszeit In Liste
                lbBoerse.Items.Add(New ObteNix.ListBoxItem(listBoerse.Name, listBoerse.Nr))
            Next
        End If

        ' The reload drops the selection, so the fields are cleared and change/delete stay off
        ' until an entry is clicked again.
        Neu()
        MenuepunkteAuflisten(False, True)
        Ribbon1.ActiveTab = RtModul
    End Sub
    Sub MenuepunkteAuflisten(booAenderung As Boolean, booHinzufuegen As Boolean)
        ' With both flags false the whole panel is off. Otherwise RbNeu is always on, and change
        ' and delete share one flag.
        If Not booAenderung And Not booHinzufuegen Then
            RpEditieren.Enabled = False
        Else
            RpEditieren.Enabled = True
            RbNeu.Enabled = True
            RbHinzufuegen.Enabled = booHinzufuegen
            RbAendern.Enabled = booAenderung
            RbLoeschen.Enabled = booAenderung
        End If
    End Sub
    Private Sub AktienBoersenzeiten_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Call HelperModul.Info_Zeile("INFO", "Börsenzeiten werden aufgerufen", "", False)

            ' Colours are applied before the list is filled.
            Call FarbenFestlegen()
            ' This separate Try lets a failed listing still reach SetHelpKeyword.
            Try
                Call Oeffnungszeiten_auflisten()
            Catch ex As Exception
                Call Fehler.Anzeige("ERROR", "AktienBoersenzeiten_Load", ex, ex.Message, True, True, False)
            End Try
            HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Einstellungen")
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "AktienBoersenzeiten_Load", ex, ex.Message, True, True, False)
        End Try
    End Sub
End Class
