Imports FIMANFassade

Public Class Einstellungen_Allgemein_neu
    
    ''' <summary>
    ''' Created once per form; Load registers this same page with TabSteuerung and FormClosing
    ''' removes it again, so both calls must get this instance.
    ''' </summary>
    Dim tp As New TabPage(My.Resources.SpracheRessource.strEinstellungen)
    ''' <summary>
    ''' Stays Nothing until Load stores what TabSteuerung returns; Activated and FormClosing pass it
    ''' on from then on.
    ''' </summary>
    Dim pForm As Hauptmenue_MDIForm

    ''' <summary>
    ''' Only one page at a time sits in conEinstellungen; Fill sizes it to the panel.
    ''' </summary>
    Private Sub Einstellungen_Farben_aufrufen()
        Dim cForm As New Einstellungen_Farben
        cForm.Dock = DockStyle.Fill
        conEinstellungen.Controls.Clear()
        conEinstellungen.Controls.Add(cForm)
    End Sub

    ''' <summary>
    ''' Each page call creates a new page, so the one taken out of the panel is disposed.
    ''' </summary>
    Private Sub conEinstellungen_ControlRemoved(sender As Object, e As ControlEventArgs) Handles conEinstellungen.ControlRemoved
        e.Control.Dispose()
    End Sub

    ''' <summary>
    ''' Runs on every activation, so the main window's mode and tab title follow whichever window is
    ''' in front.
    ''' </summary>
    Private Sub Einstellungen_Allgemein_neu_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Einstellungen_Formular_SetMode()
        Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(My.Resources.SpracheRessource.strEinstellungen, Modul.Einstellungen, True, pForm, tp)
    End Sub

    Sub Einstellungen_Formular_SetMode()
        Dim pAnzeigeArt As New FIMANFassade.FIMANAnsicht
        pAnzeigeArt.Titel = "Einstellungen"
        pAnzeigeArt.TabStart = True
        pAnzeigeArt.GroupModul = True
        pAnzeigeArt.GroupHilfe = True
        pAnzeigeArt.GroupAktion1 = True
        pAnzeigeArt.GroupAktionen = True
        pAnzeigeArt.Assistent = True
        pAnzeigeArt.TextAktion1 = "Programm-Update"

        Hauptmenue_MDIForm.SetMode(pAnzeigeArt)
    End Sub

    Private Sub Einstellungen_Allgemein_neu_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Removes the tab that Load registered, using the same pForm and tp.
        TabSteuerungRemove(pForm, tp)
    End Sub

    Sub FarbenFestlegen()
        Me.DoubleBuffered = True
        TitelAnpassung(lblTitel, False, FormArt.Formular)
        ButtonAnpassung(btnHilfe)
        ButtonAnpassung(btnModulBeenden)
        ButtonAnpassung(btnProgrammAktualisierung)
        TreeViewAnpassung(TvMenue, True, FormArt.Formular, FormName.Allgemein)
    End Sub

    ''' <summary>
    ''' The FIMAN defaults page is shown first so the panel is not empty before a node is chosen.
    ''' </summary>
    Private Sub Einstellungen_Allgemein_neu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            Info_Zeile("INFO", "Einstellungen wurden aufgerufen", "", False)

            pForm = TabSteuerung(pForm, Me, tp)

            Einstellungen_FIMAN_aufrufen()
            MenuepunkteAuflisten()

        Catch ex As Exception
            ' Errors are shown rather than rethrown, so the form still opens with whatever was
            ' built.
            Fehler.Anzeige("ERROR", "KOORD_EinstellungenAllgemein", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' The help keyword is set before the assistant opens; the assistant is not modal and is
    ''' brought to the front.
    ''' </summary>
    Sub Hilfe_Assistent()
        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Einstellungen")

        Dim form As New AssistentAllgemein
        Dim pName As String = "Einstellungen"
        form.ModulName = "Assistent für '" & pName & "'"
        form.ModulVerwendung = "'" & pName & "' verwenden"
        form.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'" & pName & "'"
        form.Info = "Passen Sie das Programm an Ihre Bedürfte hier an. Für die verschiedenen Module gibt es separate Einstellmöglichkeiten."
        form.OfflineHilfe = "OFFLINE_HILFE_Einstellungen"
        form.Show()
        Vordergrund(form, HelperModul.VordergrundArt.BringToFront)
    End Sub

    Sub MenuepunkteAuflisten()
        Try

            ' Clearing drops the nodes loaded from resources in InitializeComponent, so the menu
            ' is defined only by the calls below.
            TvMenue.Nodes.Clear()

            Dim MenueItem As TreeNode
            Dim Newnode As TreeNode

            'Add items
            MenueItem = TvMenue.Nodes.Add("Allgemein", "Allgemein", 7, 9)
            Newnode = MenueItem.Nodes.Add("Oberflaeche", "Oberfläche", 7, 9)
            Newnode = MenueItem.Nodes.Add("VorgabenAllgemein", "Vorgaben", 7, 9)
            Newnode = MenueItem.Nodes.Add("Waehrung", "Währungen", 2, 9)
            Newnode = MenueItem.Nodes.Add("Pfade", "Datei-Pfade", 6, 9)
            Newnode = MenueItem.Nodes.Add("Farbe", "Farb- und Schriftverwaltung", 13, 9)
            Newnode = MenueItem.Nodes.Add("Sprache", "Sprache einstellen", 11, 9)
            Newnode = MenueItem.Nodes.Add("DB", "Datenbanken", 5, 9)
            Newnode = MenueItem.Nodes.Add("Script", "Script-Einstellungen", 27, 9)

            ' Root nodes other than "Updates" have no Case in AfterSelect, so selecting them
            ' leaves the current page in place.
            MenueItem = TvMenue.Nodes.Add("Haushaltsbuch", "Haushaltsbuch", 18, 9)
            Newnode = MenueItem.Nodes.Add("VorgabenFIMAN", "FIMAN-Vorgaben", 18, 9)

            MenueItem = TvMenue.Nodes.Add("Sicherheit", "Sicherheit", 3, 9)
            Newnode = MenueItem.Nodes.Add("Proxy", "Proxy-Einstellungen", 4, 9)
            Newnode = MenueItem.Nodes.Add("Security", "Security", 1, 9)
            Newnode = MenueItem.Nodes.Add("Mail", "Mail", 20, 9)

            MenueItem = TvMenue.Nodes.Add("Börse", "Börse", 14, 9)

            Newnode = MenueItem.Nodes.Add("Kurse", "Börse Kurse", 15, 9)
            Newnode = MenueItem.Nodes.Add("Favoriten", "Kurs-Favoriten", 16, 9)
            Newnode = MenueItem.Nodes.Add("Heute", "Börse heute", 17, 9)
            Newnode = MenueItem.Nodes.Add("Abos", "Kurs-Abos", 12, 9)
            Newnode = MenueItem.Nodes.Add("Depot", "Depotverwaltung", 25, 9)
            Newnode = MenueItem.Nodes.Add("Kategorien", "Kategorien", 24, 9)
            Newnode = MenueItem.Nodes.Add("Nachrichten", "Nachrichten", 23, 9)
            Newnode = MenueItem.Nodes.Add("Topwerte", "Topwerte", 22, 9)

            ' AfterSelect matches this key as spelled here, not the display text.
            Newnode = MenueItem.Nodes.Add("Unwechslungskurse", "Umwechslungskurse", 2, 9)

            ' The root and its child share the key "Updates", so selecting either one runs the
            ' update command.
            MenueItem = TvMenue.Nodes.Add("Updates", "Updates", 19, 9)
            Newnode = MenueItem.Nodes.Add("Updates", "Updates", 19, 9)

            TvMenue.ExpandAll()

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "MenuepunkteAuflisten", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub Verzeichnisse_einstellen_aufrufen()
        Dim cForm As New Verzeichnisse_einstellen
        cForm.Dock = DockStyle.Fill
        conEinstellungen.Controls.Clear()
        conEinstellungen.Controls.Add(cForm)
    End Sub

    Private Sub LinkLabel16_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel16.LinkClicked


        Dim result As DialogResult

        ' Button2 is the default, so Enter cancels and nothing restarts.
        result = MessageBox.Show("Wenn Sie dieses Modul auswählen, müssen Sie einen Neustart ausführen. Nicht gesicherte Daten könnten dabei verloren gehen.",
             "Modulauswahl",
             MessageBoxButtons.OKCancel, MessageBoxIcon.Question,
             MessageBoxDefaultButton.Button2)
        If result = DialogResult.OK Then
            ' The introduction runs modally before the main form's exit handler is called with
            ' this link's sender and e.
            Einleitung.ShowDialog()

            Hauptmenue_MDIForm.ExitToolsStripMenuItem_Click(sender, e)

            'Beenden
        End If

    End Sub

    Private Sub Kurs_Abos_aufrufen(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel9.LinkClicked
        ' The page opens only if ZugangFreigeben returns True; otherwise nothing happens.
        If ZugangFreigeben(PasswortKategorieID.WertpapiereFinden) = True Then
            Einstellungen_Internet_Show()
        End If
    End Sub

    Private Sub LinkLabel11_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel11.LinkClicked
        ' The same command is reached from this link, PictureBox1 and the "Security" node.
        Chat_Eingabe("top secret")
    End Sub

    Private Sub PictureBox8_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub PictureBox4_Click(sender As Object, e As EventArgs)
        Einleitung.ShowDialog()
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Chat_Eingabe("top secret")
    End Sub

    Private Sub Einstellungen_Oberfläche_aufrufen()
        Dim cForm As New Einstellungen_Oberfläche
        cForm.Dock = DockStyle.Fill
        conEinstellungen.Controls.Clear()
        conEinstellungen.Controls.Add(cForm)
    End Sub

    Private Sub LinkLabel4_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        Datenbank_einstellen()
    End Sub

    Private Sub Einstellungen_Intraday_aufrufen(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel15.LinkClicked
        Einstellungen_Intraday.Show()
        Vordergrund(Einstellungen_Intraday, HelperModul.VordergrundArt.BringToFront)
    End Sub

    Sub Einstellungen_Euro()
        Dim cForm As New Einstellungen_Euro
        cForm.Dock = DockStyle.Fill
        conEinstellungen.Controls.Clear()
        conEinstellungen.Controls.Add(cForm)
    End Sub

    Sub Einstellungen_Mail()
        Dim cForm As New Einstellungen_Mail
        cForm.Dock = DockStyle.Fill
        conEinstellungen.Controls.Clear()
        conEinstellungen.Controls.Add(cForm)
    End Sub

    Private Sub Einstellungen_AktienIntraday_aufrufen()
        Dim cForm As New Einstellungen_AktienIntraday
        cForm.Dock = DockStyle.Fill
        conEinstellungen.Controls.Clear()
        conEinstellungen.Controls.Add(cForm)
    End Sub


    Private Sub Einstellungen_Aktienverwaltung_aufrufen()
        Dim cForm As New Einstellungen_Aktienverwaltung
        conEinstellungen.Controls.Clear()
        cForm.Dock = DockStyle.Fill
        conEinstellungen.Controls.Add(cForm)
    End Sub

    Private Sub Einstellungen_allgemeine_Vorgaben_aufrufen()
        Dim cForm As New Einstellungen_allgemeine_Vorgaben
        conEinstellungen.Controls.Clear()
        cForm.Dock = DockStyle.Fill
        conEinstellungen.Controls.Add(cForm)
    End Sub

    Private Sub Einstellungen_Währungen_aufrufen()
        Dim cForm As New Einstellungen_Währungen
        cForm.Dock = DockStyle.Fill
        conEinstellungen.Controls.Clear()
        conEinstellungen.Controls.Add(cForm)
    End Sub

    Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_Einstellungen")
    End Sub

    Private Sub Einstellungen_FIMAN_aufrufen()
        Try

            Dim cForm As New Einstellungen_FIMAN
            cForm.Dock = DockStyle.Fill
            conEinstellungen.Controls.Clear()
            conEinstellungen.Controls.Add(cForm)

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_FIMAN_aufrufen", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub Einstellungen_Proxy_aufrufen(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel17.LinkClicked
        ' Checks the same password category as the quote subscriptions.
        If ZugangFreigeben(PasswortKategorieID.WertpapiereFinden) = True Then
            Einstellungen_Proxy_Show()
        End If
    End Sub

    Private Sub Einstellungen_Sprache_aufrufen()
        Dim cForm As New Einstellungen_Sprache
        cForm.Dock = DockStyle.Fill
        conEinstellungen.Controls.Clear()
        conEinstellungen.Controls.Add(cForm)
    End Sub

    Private Sub btnHilfe_Click(sender As Object, e As EventArgs) Handles btnHilfe.Click
        Offline_Hilfe_anzeigen()
    End Sub

    Private Sub btnProgrammAktualisierung_Click(sender As Object, e As EventArgs) Handles btnProgrammAktualisierung.Click
        ' The same command runs from the "Updates" nodes.
        Chat_Eingabe("update")
    End Sub

    Private Sub btnModulBeenden_Click(sender As Object, e As EventArgs) Handles btnModulBeenden.Click
        Modul_beenden()
    End Sub

    Sub Modul_beenden()
        Me.Close()
    End Sub

    Private Sub treeListView1_Click(sender As Object, e As EventArgs)

    End Sub

    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FarbenFestlegen()

    End Sub

    ''' <summary>
    ''' Only the node key decides the action; keys without a Case do nothing.
    ''' </summary>
    Private Sub TvMenue_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TvMenue.AfterSelect
        Dim pNode As String = TvMenue.SelectedNode.Name

        Select Case pNode

            Case "VorgabenFIMAN"

                Einstellungen_FIMAN_aufrufen()

            Case "Oberflaeche"

                Einstellungen_Oberfläche_aufrufen()
            Case "VorgabenAllgemein"

                Einstellungen_allgemeine_Vorgaben_aufrufen()

            Case "Waehrung"

                Einstellungen_Währungen_aufrufen()

            Case "Pfade"

                Verzeichnisse_einstellen_aufrufen()

            Case "Farbe"

                Einstellungen_Farben_aufrufen()

            Case "Sprache"

                Einstellungen_Sprache_aufrufen()

            Case "DB"

                Datenbank_einstellen()

            Case "Proxy"

                ' The handlers reached with Nothing for sender and e do not read them.
                Einstellungen_Proxy_aufrufen(Nothing, Nothing)

            Case "Security"

                Chat_Eingabe("top secret")

            Case "Kurse"

                Einstellungen_Aktienverwaltung_aufrufen()

            Case "Favoriten"

                Einstellungen_AktienIntraday_aufrufen()

            Case "Heute"

                Einstellungen_Intraday_aufrufen(Nothing, Nothing)

            Case "Abos"

                Kurs_Abos_aufrufen(Nothing, Nothing)

            Case "Unwechslungskurse"

                Einstellungen_Euro()

            Case "Mail"

                Einstellungen_Mail()

            Case "Updates"

                Chat_Eingabe("update")

            Case "Script"

                ' ShowDialog blocks this window until that dialog closes; "Nachrichten" uses Show
                ' and does not block.
                Einstellungen_Script.ShowDialog()

            Case "Depot"

                Einstellungen_Depotverwaltung_aufrufen()

            Case "Kategorien"
                Einstellungen_Kategorien.ShowDialog()

            Case "Nachrichten"

                Einstellungen_Nachrichten.Show()

            Case "Topwerte"

                Einstellungen_TopWerte.ShowDialog()

        End Select

    End Sub

End Class
