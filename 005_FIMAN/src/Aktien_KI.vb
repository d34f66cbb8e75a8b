Option Explicit On
Option Strict On
Option Infer On
Public Class Aktien_KI
    ''' <summary>
    ''' Each form instance owns its own tab page. It is registered in Load and removed in
    ''' FormClosing.
    ''' </summary>
    Private tp As New TabPage(My.Resources.SpracheRessource.strKI)
    Private pForm As Hauptmenue_MDIForm

    Private MBoo_AenderungsModus As Boolean 'Aktien-KI wird geändert
    Private MBoo_HinzufuegenModus As Boolean 'Aktien-KI wird hinzugefügt

    Private MStr_Suchbegriff As String = ""
    Private LInt_KI_Arten As Integer = 0
    Private MInt_Zeile_Aktivitaeten As Integer = 0

    Public Sub New()
        InitializeComponent()
        ' Colours are applied after InitializeComponent because they restyle controls that are
        ' only created there.
        FarbenFestlegen()
    End Sub

    Private Sub Aktien_KI_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' The activity list is rebuilt on every activation so that entries written by timer checks
        ' while the form was in the background become visible.
        SetMode()
        Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(My.Resources.SpracheRessource.strKI, Modul.KI, True, pForm, tp)
        ' MInt_Zeile_Aktivitaeten is the row remembered from the last click and is handed to every
        ' relisting.
        KI.Aktivitaeten_auflisten(LvAktivitaeten, MInt_Zeile_Aktivitaeten)
    End Sub

    Public Sub SetMode()
        Dim LFIMANAnsicht As New FIMANAnsicht
        With LFIMANAnsicht
            .TabStart = True 'Tab anzeigen, in welchem das Fenster offen ist
            .Titel = "KI"
            .GroupModul = True
            .Assistent = True
            .TextExit = My.Resources.SpracheRessource.strModulBeenden
            .GroupEditieren = True
            .GroupEditierenNeu = True
            .GroupAktualisieren = True
            .TextNeu = "neuen Wert beginnen"
            .TextHinzufuegen = "Wert hinzufügen"
            .TextAendern = "Wert ändern"
            .TextLoeschen = "Wert löschen"
            ' Change and delete depend on change mode, while adding is always offered.
            .GroupEditierenAendern = MBoo_AenderungsModus
            .GroupEditierenHinzufuegen = True
            .GroupEditierenLoeschen = MBoo_AenderungsModus
        End With
        Hauptmenue_MDIForm.SetMode(LFIMANAnsicht)
    End Sub

    Private Sub Aktien_KI_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' All steps share one Try. If removing the tab fails, the active flag, the interval and
        ' the column widths are not written.
        Try
            Hauptmenue_Steuerung_Modul.TabSteuerungRemove(pForm, tp)
            KI.GBoo_KI_aktiv = chkKIAktivieren.Checked
            KI.GInt_KI_Intervall = Me.cboKIStundenIntervall.SelectedIndex

            Dim lResult As Integer
            ' Settings are written per Mandant, in the section named by INI_Mandanten_Namen
            ' followed by "KI".
            lResult = INI.Write(INI.INI_Mandanten_Namen & "KI", "aktiv", KI.GBoo_KI_aktiv, INI.INIPROFIL.Mandant, FIMANMandant.GMandant)
            lResult = INI.Write(INI.INI_Mandanten_Namen & "KI", "StundenIntervall", KI.GInt_KI_Intervall, INI.INIPROFIL.Mandant, FIMANMandant.GMandant)

            ' The key "KIAktivitaeten" must match the one used in Load, otherwise the widths are
            ' saved under one name and read under another.
            Helper.SpaltenBreite_speichern_Tabelle("KIAktivitaeten", LvAktivitaeten)

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Aktien_KI:FormClosing", ex.Message, True, True, False)
        End Try

    End Sub

    Public Sub Modul_beenden()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Festlegungen der Farben
    ''' </summary>
    Public Sub FarbenFestlegen()
        Me.DoubleBuffered = True
        FIMANFarben.TitelAnpassung(lblTitel, FormArt.Standard)
        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Standard)
        FIMANFarben.SchriftanpassungenLabel(Me, FormArt.Standard)
        FIMANFarben.ListViewAnpassung(LvAktivitaeten, True, FormArt.Standard, False, False, FormName.Keine)
        FIMANFarben.ListBoxAnpassung(LBGesellschaften, True, FormArt.Standard, System.Windows.Forms.BorderStyle.None, FormName.Keine)
        FIMANFarben.ListBoxAnpassung(LbVorbuchungen, True, FormArt.Standard, System.Windows.Forms.BorderStyle.None, FormName.Keine)
        FIMANFarben.ButtonAnpassung(BtnAktienAuswahl, FormArt.Standard, False)
        FIMANFarben.ButtonAnpassung(BtnAbhaken, FormArt.Standard, True)
        FIMANFarben.ButtonAnpassung(BtnLoeschen, FormArt.Standard, True)
        FIMANFarben.ButtonAnpassung(BtnLoeschenZeitraum, FormArt.Standard, True)
        chkKIAktivieren.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Standard)   ' readable on the white window
        FIMANFarben.ComboBoxAnpassung(CbAktienBefehl1, FormArt.Standard)
        FIMANFarben.ComboBoxAnpassung(CbAktienBefehl2, FormArt.Standard)
        FIMANFarben.ComboBoxAnpassung(CbAktienBefehl3, FormArt.Standard)
        FIMANFarben.ComboBoxAnpassung(CbVorbuchenBefehl, FormArt.Standard)
        FIMANFarben.ComboBoxAnpassung(CbZeitraum1, FormArt.Standard)
        FIMANFarben.ComboBoxAnpassung(CbZeitraum2, FormArt.Standard)
        FIMANFarben.ComboBoxAnpassung(CbZeitraum3, FormArt.Standard)
        FIMANFarben.ComboBoxAnpassung(cboKIStundenIntervall, FormArt.Standard)
        FIMANFarben.TabAnpassungen(TCKI_Arten, FormArt.Standard)
        FIMANFarben.TabPageAnpassung(TpAktien, False, FormArt.Standard)
        FIMANFarben.TabPageAnpassung(TpVorbuchungen, False, FormArt.Standard)
        FIMANFarben.ComboBoxAnpassung(CbVorbuchungen, FormArt.Standard)
    End Sub

    Private Sub Aktien_KI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        pForm = Hauptmenue_Steuerung_Modul.TabSteuerung(pForm, Me, tp)
        Helper.SpaltenBreite_laden_Tabelle("KIAktivitaeten", LvAktivitaeten)
        ' The interval list has to be filled before the stored settings are applied to
        ' cboKIStundenIntervall.
        Intervalle_auflisten()
        Zeitraeume_auflisten()
        Befehle_auflisten()
        KI.Aktivitaeten_auflisten(LvAktivitaeten, MInt_Zeile_Aktivitaeten)
        ' This runs before the settings are read. If reading them changes chkKIAktivieren,
        ' CheckedChanged calls KI_aktiv again.
        KI_aktiv()
        Vorbuchungen_auflisten()
        ' Timer1 is passed in together with the two controls that hold the stored state.
        KI.AktieKI_Einstellungen_einlesen(chkKIAktivieren, cboKIStundenIntervall, Timer1, True)
        Gesellschaft_auflisten("")
        VorbuchungenKI_auflisten()
        Neue_Aktivitaet()
    End Sub

    Public Sub Hilfe_Assistent()
        Dim InfoForm As New AssistentAllgemein
        Dim name As String = "KI"
        With InfoForm
            .ModulName = "Assistent für '" & name & "'"
            .ModulVerwendung = "'" & name & "' verwenden"
            .Titel = My.Resources.SpracheRessource.strAufgabeVon & "'" & name & "'"
            .Info = "In der KI wird versucht, div. Tätigkeiten autom. durchführen zu lassen. Die Parameter können hierfür gesetzt werden."
            .OfflineHilfe = "ONLINE_HILFE_KI"
            .Show()
            HelperModul.Vordergrund(InfoForm, HelperModul.VordergrundArt.BringToFront)

        End With
    End Sub

    Public Sub Intervalle_auflisten()
        cboKIStundenIntervall.Items.Clear() 'löscht alle vorhandenen Einträge innerhalb des Listenfeldes
        cboKIStundenIntervall.Items.Add(New ObteNix.ListBoxItem("10 min", 10))
        cboKIStundenIntervall.Items.Add(New ObteNix.ListBoxItem("15 min", 15))
        cboKIStundenIntervall.Items.Add(New ObteNix.ListBoxItem("30 min", 30))
        cboKIStundenIntervall.Items.Add(New ObteNix.ListBoxItem("1 Stunde", 60))
        cboKIStundenIntervall.Items.Add(New ObteNix.ListBoxItem("2 Stunden", 120))
        cboKIStundenIntervall.Items.Add(New ObteNix.ListBoxItem("3 Stunden", 180))
        cboKIStundenIntervall.Items.Add(New ObteNix.ListBoxItem("4 Stunden", 240))
        cboKIStundenIntervall.Items.Add(New ObteNix.ListBoxItem("5 Stunden", 300))
        cboKIStundenIntervall.Items.Add(New ObteNix.ListBoxItem("6 Stunden", 360))
        cboKIStundenIntervall.Items.Add(New ObteNix.ListBoxItem("7 Stunden", 420))
        cboKIStundenIntervall.Items.Add(New ObteNix.ListBoxItem("8 Stunden", 480))
        cboKIStundenIntervall.Items.Add(New ObteNix.ListBoxItem("9 Stunden", 540))
        cboKIStundenIntervall.Items.Add(New ObteNix.ListBoxItem("12 Stunden", 720))

        ' Index 11 is the twelfth entry, "9 Stunden" with 540 minutes, so adding or removing an
        ' entry above it shifts the default. Setting the index here raises SelectedIndexChanged,
        ' which puts 540 into KI.GInt_KI_Intervall and writes it with INIFile.Schreiben before
        ' Load reads the stored settings.
        cboKIStundenIntervall.SelectedIndex = 11 ' Voreinstellung 9 h
    End Sub

    Public Sub Befehle_auflisten()
        Dim LDic_Befehlsliste As Dictionary(Of String, String)
        LDic_Befehlsliste = KI.Befehlsliste_ermitteln

        Befehl_auflisten(CbAktienBefehl1, LDic_Befehlsliste)
        Befehl_auflisten(CbAktienBefehl2, LDic_Befehlsliste)
        Befehl_auflisten(CbAktienBefehl3, LDic_Befehlsliste)
        Befehl_auflisten(CbVorbuchenBefehl, LDic_Befehlsliste)
    End Sub
    Public Sub Befehl_auflisten(ByVal CbBefehl As ComboBox, ByVal Befehlsliste As Dictionary(Of String, String))
        CbBefehl.Items.Clear() 'löscht alle vorhandenen Einträge innerhalb des Listenfeldes
        ' Position 0 is the placeholder and the dictionary keys follow it. The dictionary values
        ' are not used for the list.
        CbBefehl.Items.Add("-- nichts machen --")

        For Each Befehl As KeyValuePair(Of String, String) In Befehlsliste
            CbBefehl.Items.Add(Befehl.Key)
        Next

        CbBefehl.SelectedIndex = 0

    End Sub
    Public Sub Zeitraeume_auflisten()
        Zeitraum_auflisten(CbZeitraum1)
        Zeitraum_auflisten(CbZeitraum2)
        Zeitraum_auflisten(CbZeitraum3)
    End Sub
    Public Sub Zeitraum_auflisten(ByVal CbZeitraum As ComboBox)
        CbZeitraum.Items.Clear() 'löscht alle vorhandenen Einträge innerhalb des Listenfeldes
        CbZeitraum.Items.Add("1 Tag")
        CbZeitraum.Items.Add("3 Tage")
        CbZeitraum.Items.Add("5 Tage")
        CbZeitraum.Items.Add("7 Tage")
        CbZeitraum.Items.Add("14 Tage")
        CbZeitraum.Items.Add("30 Tage")
        CbZeitraum.Items.Add("60 Tage")
    End Sub
    Public Sub Intervall_hinzufügen(ByVal cboKI As ComboBox, ByVal strText As String, ByVal intMinuten As Integer)
        Dim LListview_Item As New ListViewItem

        LListview_Item.Text = strText
        LListview_Item.Tag = intMinuten
        cboKI.Items.Add(LListview_Item)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Aktualisieren()
    End Sub
    Public Sub Aktualisieren()
        Try
            ' Share prices are checked before pre-bookings. An exception in either check skips the
            ' rest of this tick, including the relisting; the next tick starts again from the
            ' share check.
            KI.AktienkurseKI_pruefen(LvAktivitaeten)
            KI.VorbuchungenKI_pruefen(LvAktivitaeten)
            KI.Aktivitaeten_auflisten(LvAktivitaeten, MInt_Zeile_Aktivitaeten)

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Aktien_KI:Ticker", ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub chkKIAktivieren_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkKIAktivieren.CheckedChanged
        KI_aktiv()
    End Sub

    Public Sub KI_aktiv()
        ' chkKIAktivieren sits directly on the form, outside panKI. It therefore stays usable
        ' while the panel is disabled, which is the only way to switch the panel back on.
        Timer1.Enabled = chkKIAktivieren.Checked
        panKI.Enabled = chkKIAktivieren.Checked
    End Sub

    Public Sub KI_Info_schreiben(ByVal strInfo As String)
        Dim FIMANKIInfo As New FIMANKILog

        FIMANKIInfo.LogBeschreibung = strInfo
        ' A failed log write only shows an info line and does not throw.
        If FIMANKIInfo.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = False Then
            HelperModul.Info_Zeile("ERROR", "KI-Log konnte nicht geschrieben werden", "", False)
        End If
    End Sub
    Private Sub cboKIStundenIntervall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboKIStundenIntervall.Click

    End Sub

    Private Sub cboKIStundenIntervall_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboKIStundenIntervall.SelectedIndexChanged
        Try
            Dim lResult As Integer
            Dim itemseleced As ObteNix.ListBoxItem

            ' With no entry selected the index is -1 and Items(-1) throws. The Catch below reports
            ' that case.
            itemseleced = DirectCast(Me.cboKIStundenIntervall.Items(Me.cboKIStundenIntervall.SelectedIndex), ObteNix.ListBoxItem)
            ' ItemID holds minutes, so "2 Stunden" stores 120.
            KI.GInt_KI_Intervall = CInt(itemseleced.ItemID)
            lResult = INIFile.Schreiben("KI", "StundenIntervall", KI.GInt_KI_Intervall, 2)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Aktien_KI:StundenIntervall_SelectedIndexChanged", ex.Message, True, True, False)

        End Try
    End Sub

    Private Sub BtnAktienAuswahl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAktienAuswahl.Click
        Dim pAktie As FIMANAktienName
        pAktie = Aktien_Modul.Aktien_Auswahl_Show()
        ' Tag holds the share number as a string here, while Darstellen_AktienKI puts the stored
        ' number into it. ConvertToInteger reads it in both cases.
        TxtGesellschaft.Text = pAktie.AKTIE
        TxtGesellschaft.Tag = pAktie.NR.ToString
    End Sub

    Public Sub Neu()
        Dim ltabName As String
        ' Dispatch goes by the selected tab's Name. A tab other than the two listed does nothing,
        ' because there is no Case Else.
        ltabName = TCKI_Arten.SelectedTab.Name
        Select Case ltabName
            Case TpAktien.Name
                Neu_AktienKI()
            Case TpVorbuchungen.Name
                Neu_VorbuchenKI()
        End Select
    End Sub

    Public Sub Neu_VorbuchenKI()
        CbVorbuchungen.Text = ""
        TxtTagMonat.Text = ""
        CbVorbuchenBefehl.Text = ""

        MBoo_AenderungsModus = False
        SetMode()
        CbVorbuchungen.Focus()
    End Sub

    Public Sub Neu_AktienKI()
        ' The text and TxtGesellschaft.Tag are cleared. The period boxes and the command boxes
        ' keep their previous values.
        TxtGesellschaft.Text = ""
        TxtGesellschaft.Tag = Nothing
        TxtKurschwankungMinus.Text = "0"
        TxtKurschwankungPlus.Text = "0"
        MBoo_AenderungsModus = False
        SetMode()
        TxtGesellschaft.Focus()
    End Sub

    Public Sub Hinzufuegen()
        Dim Index As Integer
        Index = TCKI_Arten.TabIndex
        Dim ltabName As String
        ltabName = TCKI_Arten.SelectedTab.Name
        Select Case ltabName
            Case TpAktien.Name
                Hinzufuegen_AktienKI()
            Case TpVorbuchungen.Name
                Hinzufuegen_VorbuchenKI()
        End Select
    End Sub

    Public Sub Hinzufuegen_VorbuchenKI()
        Try
            ' An empty entry only triggers the message. The next If then skips saving, so nothing
            ' is written.
            If CbVorbuchungen.Text = "" Then
                HelperModul.Agenten_Speak("Eingabe-Fehler", "Die Vorbuchung fehlt", True, True, AgentenSpeakIcons.Keine)
            End If
            If CbVorbuchungen.Text <> "" Then
                'Daten absichern
                Dim LVorbuchenKI As New FIMANVorbuchenKI

                LVorbuchenKI.Vorbuchen = CbVorbuchungen.Text
                LVorbuchenKI.VorbuchenNR = HelperModul.ConvertToInteger(CbVorbuchungen.Tag)
                LVorbuchenKI.TagMonat = HelperModul.ConvertToInteger(TxtTagMonat.Text)
                LVorbuchenKI.Pruefungsdatum = Now.AddYears(-10)
                LVorbuchenKI.DatumLetzteBuchung = Now.AddYears(-10)
                LVorbuchenKI.Befehl = CbVorbuchenBefehl.Text

                If LVorbuchenKI.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = False Then
                    Fehler.Anzeige("KI hinzufügen", "VorbuchenKI:hinzufuegen", "Beim sichern der Vorbuchung gab es einen Fehler", True, False, False)
                    Exit Sub
                Else
                    ' Neu clears the input fields of the tab that is still selected, which is the
                    ' one just saved.
                    Neu()
                    VorbuchungenKI_auflisten()
                    Refresh()
                End If
            Else

            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "VorbuchenKI:hinzufuegen", ex, ex.Message, True, True, False)
        End Try
    End Sub
    Public Sub Hinzufuegen_AktienKI()
        Try
            ' Only the empty string is refused; text made of spaces passes and is saved.
            If TxtGesellschaft.Text = "" Then
                HelperModul.Agenten_Speak("Eingabe-Fehler", "Die Gesellschaft fehlt", True, True, AgentenSpeakIcons.Keine)
            End If
            If TxtGesellschaft.Text <> "" Then
                'Daten absichern
                Dim LAktienKI As New FIMANAktienKI

                LAktienKI.Gesellschaft = TxtGesellschaft.Text
                LAktienKI.AktieNR = HelperModul.ConvertToInteger(TxtGesellschaft.Tag)
                ' Every add sends a check date ten years before now, so a new rule never carries
                ' the current time as its check date.
                LAktienKI.Pruefungsdatum = Now.AddYears(-10)
                LAktienKI.KursschwankungMinus = HelperModul.ConvertToDouble(TxtKurschwankungMinus.Text)
                LAktienKI.KursschwankungPlus = HelperModul.ConvertToDouble(TxtKurschwankungPlus.Text)
                ' Periods are stored as list positions 0 to 6, not as days. Position 3 means "7
                ' Tage", so reordering the entries in Zeitraum_auflisten changes the meaning of
                ' every stored rule. No default is selected, so a period the user never picked is
                ' stored as -1.
                LAktienKI.Zeitraum1 = CbZeitraum1.SelectedIndex
                LAktienKI.Zeitraum2 = CbZeitraum2.SelectedIndex
                LAktienKI.Zeitraum3 = CbZeitraum3.SelectedIndex
                ' Commands are stored as the displayed text, so an untouched box stores "-- nichts
                ' machen --" literally. A rule keeps its old text if the key is later renamed in
                ' KI.Befehlsliste_ermitteln.
                LAktienKI.Befehl1 = CbAktienBefehl1.Text
                LAktienKI.Befehl2 = CbAktienBefehl2.Text
                LAktienKI.Befehl3 = CbAktienBefehl3.Text
                If LAktienKI.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = False Then
                    Fehler.Anzeige("KI hinzufügen", "AktienKI:hinzufuegen", "Beim sichern der Gesellschaft gab es einen Fehler", True, False, False)
                    Exit Sub
                Else
                    Neu()
                    Gesellschaft_auflisten(MStr_Suchbegriff)
                    Refresh()
                End If
            Else

            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Aktien_KI:hinzufuegen", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Public Sub Aendern()
        Dim Index As Integer
        Index = TCKI_Arten.TabIndex
        Dim ltabName As String
        ltabName = TCKI_Arten.SelectedTab.Name
        Select Case ltabName
            Case TpAktien.Name
                Aendern_AktienKI()
            Case TpVorbuchungen.Name
                Aendern_VorbuchenKI()
        End Select
    End Sub

    Public Sub Aendern_VorbuchenKI()
        Dim LInt_aendern As Integer = Helper.Get_Tag(LbVorbuchungen)
        ' Only a positive number from the selected entry counts as a record. Otherwise nothing is
        ' changed and no message is shown.
        If LInt_aendern > 0 Then ' Da in der Listbox ein Eintrag vorhanden ist, kann geändert werden
            Try

                Dim LVorbuchenKI As New FIMANVorbuchenKI

                LVorbuchenKI.NR = LInt_aendern

                LVorbuchenKI.Vorbuchen = CbVorbuchungen.Text
                LVorbuchenKI.VorbuchenNR = HelperModul.ConvertToInteger(CbVorbuchungen.Tag)
                ' A change also resets both dates to ten years back instead of keeping the dates
                ' shown by Darstellen_VorbuchenKI.
                LVorbuchenKI.Pruefungsdatum = Now.AddYears(-10)
                LVorbuchenKI.DatumLetzteBuchung = Now.AddYears(-10)
                LVorbuchenKI.TagMonat = HelperModul.ConvertToInteger(TxtTagMonat.Text)
                LVorbuchenKI.Befehl = CbVorbuchenBefehl.Text

                If LVorbuchenKI.Change(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = False Then
                    Fehler.Anzeige("AktienKI ändern", "AktienKI:aendern", "Beim ändern der Gesellschaft gab es einen Fehler", True, False, False)
                    Exit Sub
                Else
                    VorbuchungenKI_auflisten()
                    Neu()
                End If
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Aktien_KI:aendern", ex, ex.Message, True, True, False)
            End Try
        End If
    End Sub
    Public Sub Aendern_AktienKI()
        Dim LInt_aendern As Integer = Helper.Get_Tag(LBGesellschaften)
        ' Same rule as for pre-bookings: without a selected entry, the change is skipped silently.
        If LInt_aendern > 0 Then ' Da in der Listbox ein Eintrag vorhanden ist, kann geändert werden
            Try

                Dim LAktienKI As New FIMANAktienKI

                LAktienKI.NR = LInt_aendern

                LAktienKI.Gesellschaft = TxtGesellschaft.Text
                LAktienKI.AktieNR = HelperModul.ConvertToInteger(TxtGesellschaft.Tag)
                LAktienKI.KursschwankungMinus = HelperModul.ConvertToDouble(TxtKurschwankungMinus.Text)
                LAktienKI.KursschwankungPlus = HelperModul.ConvertToDouble(TxtKurschwankungPlus.Text)
                ' The check date read in Darstellen_AktienKI is not sent back; it is replaced by a
                ' date ten years before now.
                LAktienKI.Pruefungsdatum = Now.AddYears(-10)
                LAktienKI.Zeitraum1 = CbZeitraum1.SelectedIndex
                LAktienKI.Zeitraum2 = CbZeitraum2.SelectedIndex
                LAktienKI.Zeitraum3 = CbZeitraum3.SelectedIndex
                LAktienKI.Befehl1 = CbAktienBefehl1.Text
                LAktienKI.Befehl2 = CbAktienBefehl2.Text
                LAktienKI.Befehl3 = CbAktienBefehl3.Text


                If LAktienKI.Change(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = False Then
                    Fehler.Anzeige("AktienKI ändern", "AktienKI:aendern", "Beim ändern der Gesellschaft gab es einen Fehler", True, False, False)
                    Exit Sub
                Else
                    Gesellschaft_auflisten(MStr_Suchbegriff)
                    Neu()
                End If
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Aktien_KI:aendern", ex, ex.Message, True, True, False)
            End Try
        End If
    End Sub
    Public Sub Loeschen()
        Dim Index As Integer
        Index = TCKI_Arten.TabIndex
        Dim ltabName As String
        ltabName = TCKI_Arten.SelectedTab.Name
        Select Case ltabName
            Case TpAktien.Name
                Loeschen_AktienKI()
            Case TpVorbuchungen.Name
                Loeschen_VorbuchenKI()
        End Select
    End Sub
    Public Sub Loeschen_VorbuchenKI()
        Dim LInt_Loeschen As Integer = Helper.Get_Tag(LbVorbuchungen)
        ' The parameterless overload reads the selected entry and passes its number to the private
        ' overload below.
        Loeschen_VorbuchenKI(MStr_Suchbegriff, LInt_Loeschen)
    End Sub
    Public Sub Loeschen_AktienKI()
        Dim LInt_Loeschen As Integer = Helper.Get_Tag(LBGesellschaften)
        Loeschen_AktienKI(MStr_Suchbegriff, LInt_Loeschen)
    End Sub

    Private Sub Loeschen_AktienKI(ByVal LStr_Suchbegriff As String, ByVal LInt_aendern As Integer)
        Dim LResult = MsgBox("Wollen Sie diesen Datensatz wirklich löschen ? ", MsgBoxStyle.YesNo, "Aktien-KI löschen")
        If LResult = vbYes Then
            Try
                Dim LAktienKI As New FIMANAktienKI

                LAktienKI.NR = LInt_aendern

                If LAktienKI.Delete(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = False Then
                    Fehler.Anzeige("AktienKI löschen", "AktienKI:Loeschen", "Beim Löschen der Gesellschaft gab es einen Fehler", True, False, False)
                    Exit Sub
                Else
                    Gesellschaft_auflisten(LStr_Suchbegriff)
                    Neu()
                End If
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Aktien_KI:loeschen", ex, ex.Message, True, True, False)
            End Try
        End If

    End Sub
    Private Sub Loeschen_VorbuchenKI(ByVal LStr_Suchbegriff As String, ByVal LInt_aendern As Integer)
        Dim LResult = MsgBox("Wollen Sie diesen Datensatz wirklich löschen ? ", MsgBoxStyle.YesNo, "Vorbuchen-KI löschen")
        If LResult = vbYes Then
            Try
                Dim LVorbuchenKI As New FIMANVorbuchenKI

                LVorbuchenKI.NR = LInt_aendern

                If LVorbuchenKI.Delete(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = False Then
                    Fehler.Anzeige("VorbuchenKI löschen", "VorbuchenKI:Loeschen", "Beim Löschen der Vorbuchung gab es einen Fehler", True, False, False)
                    Exit Sub
                Else
                    VorbuchungenKI_auflisten()
                    Neu()
                End If
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "VorbuchenKI:loeschen", ex, ex.Message, True, True, False)
            End Try
        End If
    End Sub

    Public Sub Vorbuchungen_auflisten()
        Try
            Dim LListeVorbuchen As New List(Of FIMANVorbuchen)

            LListeVorbuchen = FIMANVorbuchen.Liste(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)

            Dim LListeDoppelVorbuchen As New List(Of FIMANDoppelVorbuchen)

            LListeDoppelVorbuchen = FIMANDoppelVorbuchen.Liste(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)

            CbVorbuchungen.Items.Clear() 'löscht alle vorhandenen Einträge innerhalb des Listenfeldes

            ' A failure while filling leaves the combo partly filled, and the outer block still
            ' calls Refresh.
            Try
                Dim Index As Integer
                For Index = 0 To LListeVorbuchen.Count - 1
                    CbVorbuchungen.Items.Add(New ObteNix.ListBoxItem(LListeVorbuchen.Item(Index).Bezeichnung, LListeVorbuchen.Item(Index).NR))
                Next

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Buchen_Eingabe:Vorbuchen_auflisten", ex, ex.Message, True, True, False)
            End Try
            Refresh()
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Buchen_Eingabe_Modul:Vorbuchen_auflisten", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub Gesellschaft_auflisten(ByVal LStr_Suchbegriff As String)
        Dim LListeAktienKI As List(Of FIMANAktienKI)

        Try

            LListeAktienKI = FIMANAktienKI.Liste(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)

            LBGesellschaften.Items.Clear() 'löscht alle vorhandenen Einträge innerhalb des Listenfeldes

            If LListeAktienKI.Count > 0 Then
                For Each LAktieKI As FIMANAktienKI In LListeAktienKI
                    LBGesellschaften.Items.Add(New ObteNix.ListBoxItem(LAktieKI.Gesellschaft, LAktieKI.NR))
                Next
            End If
            Refresh()

            ' Relisting ends change mode, so change and delete stay off until an entry is clicked
            ' again.
            MBoo_AenderungsModus = False
            SetMode()
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Aktien_KI:Auflisten", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Public Sub VorbuchungenKI_auflisten()
        Dim LListeVorbuchenKI As List(Of FIMANVorbuchenKI)

        Try

            LListeVorbuchenKI = FIMANVorbuchenKI.Liste(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
            LbVorbuchungen.Items.Clear() 'löscht alle vorhandenen Einträge innerhalb des Listenfeldes

            If LListeVorbuchenKI.Count > 0 Then
                For Each LVorbuchenKI As FIMANVorbuchenKI In LListeVorbuchenKI
                    LbVorbuchungen.Items.Add(New ObteNix.ListBoxItem(LVorbuchenKI.Vorbuchen, LVorbuchenKI.NR))
                Next
            End If
            Refresh()

            MBoo_AenderungsModus = False
            SetMode()
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Aktien_KI:Auflisten", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub LBGesellschaften_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LBGesellschaften.Click
        Darstellen_AktienKI()
    End Sub
    Public Sub Darstellen_AktienKI()
        Try
            Dim itemseleced As ObteNix.ListBoxItem
            Dim LInt_AktieKI As Integer

            ' A click on an empty list area gives index -1. The exception this causes is caught
            ' and reported below.
            itemseleced = DirectCast(Me.LBGesellschaften.Items(Me.LBGesellschaften.SelectedIndex), ObteNix.ListBoxItem)
            LInt_AktieKI = CInt(itemseleced.ItemID)
            Dim LAktieKI As New FIMANAktienKI

            If LAktieKI.Read(LInt_AktieKI, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = True Then
                TxtGesellschaft.Text = LAktieKI.Gesellschaft
                TxtGesellschaft.Tag = LAktieKI.AktieNR
                TxtKurschwankungMinus.Text = Helper.Zahlformat(LAktieKI.KursschwankungMinus, ZAHLFORMAT_ART.Dezimal, True, False, 2)
                TxtKurschwankungPlus.Text = Helper.Zahlformat(LAktieKI.KursschwankungPlus, ZAHLFORMAT_ART.Dezimal, True, False, 2)
                ' The stored position is applied directly. A value of -1 leaves the box empty, and
                ' a value above 6 throws, which the Catch below reports.
                CbZeitraum1.SelectedIndex = LAktieKI.Zeitraum1
                CbZeitraum2.SelectedIndex = LAktieKI.Zeitraum2
                CbZeitraum3.SelectedIndex = LAktieKI.Zeitraum3
                CbAktienBefehl1.Text = LAktieKI.Befehl1
                CbAktienBefehl2.Text = LAktieKI.Befehl2
                CbAktienBefehl3.Text = LAktieKI.Befehl3
                ' The date pattern is fixed with dots and does not depend on the current culture.
                LblAktienPruefungsdatum.Text = Format(LAktieKI.Pruefungsdatum, "dd.MM.yyyy")

                ' Change mode is switched on only after a successful read, so a failed read leaves
                ' change and delete disabled.
                MBoo_AenderungsModus = True
                SetMode()
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Aktien_KI:Darstellen", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Public Sub Darstellen_VorbuchenKI()
        Try
            Dim itemseleced As ObteNix.ListBoxItem
            Dim LInt_VorbuchenKI As Integer

            itemseleced = DirectCast(Me.LbVorbuchungen.Items(Me.LbVorbuchungen.SelectedIndex), ObteNix.ListBoxItem)
            LInt_VorbuchenKI = CInt(itemseleced.ItemID)
            Dim LVorbuchenKI As New FIMANVorbuchenKI

            If LVorbuchenKI.Read(LInt_VorbuchenKI, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = True Then
                CbVorbuchungen.Text = LVorbuchenKI.Vorbuchen
                CbVorbuchungen.Tag = LVorbuchenKI.VorbuchenNR
                TxtTagMonat.Text = LVorbuchenKI.TagMonat.ToString
                CbVorbuchenBefehl.Text = LVorbuchenKI.Befehl
                LblVorbuchenLetztePruefung.Text = Format(LVorbuchenKI.Pruefungsdatum, "dd.MM.yyyy")
                LblVorbuchenDatumLetzteBuchung.Text = Format(LVorbuchenKI.DatumLetzteBuchung, "dd.MM.yyyy")

                MBoo_AenderungsModus = True
                SetMode()
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Aktien_KI:Darstellen", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub BtnAbhaken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAbhaken.Click
        Aktivitaet_abhaken()
    End Sub

    Private Sub LvAktivitaeten_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LvAktivitaeten.Click
        ' The row index returned here is kept for the next calls to Aktivitaeten_auflisten.
        MInt_Zeile_Aktivitaeten = KI.Aktivität_gelesen(LvAktivitaeten)
        Darstellen_Aktivitaet()
    End Sub
    Public Sub Aktivitaet_abhaken()
        Dim LInt_Status As Integer = Helper.Get_Tag(LvAktivitaeten)

        Dim LAktKI As New FIMANKIAktivitaeten
        LAktKI.NR = LInt_Status
        ' The list is not rebuilt here. The new status shows up at the next activation, timer tick
        ' or deletion.
        LAktKI.Status = 2 'abgehakt

        If LAktKI.ChangeStatus(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = False Then
            HelperModul.Info_Zeile("ERROR", "Der Status für diese Aktivität kann nicht geändert werden.", "", False)
        End If
    End Sub

    Public Sub Darstellen_Aktivitaet()

        Dim LInt_Status As Integer = Helper.Get_Tag(LvAktivitaeten)

        Dim LAktKI As New FIMANKIAktivitaeten

        If LAktKI.Read(LInt_Status, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = True Then

            TxtAktivitaetGesellschaft.Text = LAktKI.Objekt
            TxtAktivitaetPruefungsdatum.Text = Format(LAktKI.Pruefungsdatum, "dd.MM.yyyy")
            LbLAktivitaetStatus.Text = KI.Status_ausgeben(LAktKI.Status)
            TxtAktivitaetInfo.Text = LAktKI.Infotext
        End If
    End Sub

    Private Sub BtnLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLoeschen.Click
        Dim LInt_aendern As Integer = Helper.Get_Tag(LvAktivitaeten)

        ' Deletion of a single activity requires confirmation. Afterwards the list is rebuilt and
        ' the detail fields are cleared.
        Dim LResult = MsgBox("Wollen Sie diesen Datensatz wirklich löschen ? ", MsgBoxStyle.YesNo, "Aktien-KI löschen")
        If LResult = vbYes Then
            Try
                Dim LAktKI As New FIMANKIAktivitaeten

                LAktKI.NR = LInt_aendern

                If LAktKI.Delete(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = False Then
                    Fehler.Anzeige("AktienKIAktivitaet löschen", "AktienKIAktivitaet:Loeschen", "Beim Löschen der Info gab es einen Fehler", True, False, False)
                    Exit Sub
                Else
                    KI.Aktivitaeten_auflisten(LvAktivitaeten, MInt_Zeile_Aktivitaeten)
                    Neue_Aktivitaet()
                End If
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Aktien_KI:loeschen", ex, ex.Message, True, True, False)
            End Try
        End If
    End Sub

    Public Sub Neue_Aktivitaet()
        TxtAktivitaetGesellschaft.Text = ""
        TxtAktivitaetInfo.Text = ""
        LbLAktivitaetStatus.Text = ""
        TxtAktivitaetPruefungsdatum.Text = ""
    End Sub

    Private Sub Aktien_KI_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed

    End Sub

    Private Sub TCKI_Arten_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TCKI_Arten.Click
        ' Switching tabs drops change mode, so a record selected on one tab cannot be changed or
        ' deleted from the other.
        MBoo_AenderungsModus = False

        Dim ltabName As String
        ltabName = Me.TCKI_Arten.SelectedTab.Name
        Select Case ltabName
            Case Me.TpAktien.Name
                Gesellschaft_auflisten(MStr_Suchbegriff)
            Case Me.TpVorbuchungen.Name
                VorbuchungenKI_auflisten()
        End Select
    End Sub

    Private Sub LbVorbuchungen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LbVorbuchungen.Click
        Darstellen_VorbuchenKI()
    End Sub

    Private Sub BtnLoeschenZeitraum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLoeschenZeitraum.Click
        PanZeitraumLoeschen.Visible = True
        PanZeitraumLoeschen.BringToFront()
    End Sub

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        PanZeitraumLoeschen.Visible = False
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Aktivitaet_Zeitraum_loeschen()
    End Sub

    Public Sub Aktivitaet_Zeitraum_loeschen()
        Dim LInt_aendern As Integer = Helper.Get_Tag(LvAktivitaeten)

        Dim LResult = MsgBox("Wollen Sie diesen Zeitraum wirklich löschen ? ", MsgBoxStyle.YesNo, "Aktien-KI löschen")
        If LResult = vbYes Then
            Try
                Dim LAktKI As New FIMANKIAktivitaeten

                LAktKI.NR = LInt_aendern

                ' The picker value carries a time of day as well as the date.
                Dim LDatum = Me.DtpZeitraumLoeschen.Value

                ' The deletion goes by date; the NR set above is taken from the selected row.
                If LAktKI.DeleteZeitraum(LDatum, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = False Then
                    Fehler.Anzeige("AktienKIAktivitaet löschen", "AktienKIAktivitaet:Loeschen", "Beim Löschen der Info gab es einen Fehler", True, False, False)
                    Exit Sub
                Else
                    KI.Aktivitaeten_auflisten(LvAktivitaeten, MInt_Zeile_Aktivitaeten)
                    Neue_Aktivitaet()
                End If
                ' The panel closes only after a successful deletion. After "No" or a failed delete
                ' it stays open.
                PanZeitraumLoeschen.Visible = False
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Aktien_KI:loeschen", ex, ex.Message, True, True, False)
            End Try
        End If
    End Sub
End Class
