Imports FIMAN
Imports FENROLOR_PrintListViewVB

Namespace Global.FENROLOR
Public Class Bilanz_Gliederung_erstellen
    ''' <summary>
    ''' This is the temporary record for swapping two rows in Befehl5_Click and Befehl6_Click.
    ''' </summary>
    Dim copy_art As TYPE_DEF_KONTENART
    Dim MInt_Art3 As Integer
    Dim MInt_Art2 As Integer
    Dim MInt_Kommentar As Integer
    Dim MInt_Berechnung As Integer
    Dim MBoo_SAVE As Boolean
    Dim MInt_Art As Integer
    Dim MInt_Nummer As Integer
    Dim MInt_gewählte_Gliederung As Integer
    Dim MStr_a4 As String
    Dim MInt_aendern As Integer
    Dim PrintListView As New PrintListView

    Private mKontenKlasse As Integer
    ''' <summary>
    ''' This account class is passed to KontenPlanListen when the module is closed through BtnModul.
    ''' </summary>
    Property KontenKlasse() As Integer
        Get
            Return mKontenKlasse
        End Get
        Set(ByVal value As Integer)
            mKontenKlasse = value
        End Set
    End Property

    Private Sub Pos_Konten_zuordnen()
        Dim MInt_dummy As Integer = MsgBox("Sollen die neue Gliederung dem Kontenplan angepaßt werden ?", _
                                           vbYesNo, "Bilanzgliederung")
        ' 6 is the MsgBox result for Yes; any other answer leaves account assignments unchanged.
        If MInt_dummy = 6 Then
            OKON()
            Dim MInt_klasse As Integer
            ' This local shadows the MInt_Nummer field, which therefore stays untouched here.
            Dim MInt_Nummer As Integer
            For MInt_klasse = 0 To 9
                ' Progress per class is 100 * class / 9. For example, class 4 gives CInt(44.4) =
                ' 44, and class 9 gives 100.
                FortschrittsAnzeige(0 + CInt(100 * MInt_klasse / 9))
                For MInt_Nummer = 0 To 330
                    If Not IsNothing(KontoDB(MInt_Nummer, MInt_klasse)) Then
                        If KontoDB(MInt_Nummer, MInt_klasse).Konto_belegt = 1 Then
                            For MInt_gewählte_Gliederung = 0 To GInt_T_KoAnz(GInt_Konten_Arten_Gruppe)
                                ' Each account's Pos_Gliederung, recorded at load, is matched
                                ' against the POS_KONTENPLAN that each entry carries. Moves and
                                ' deletes shift whole records, so an account follows its entry to
                                ' the entry's new index. An account that matches no entry keeps
                                ' its previous index. If several entries match, the last one wins.
                                If T_BilanzGliederung_Art(MInt_gewählte_Gliederung, GInt_Konten_Arten_Gruppe).POS_KONTENPLAN = KontoDB(MInt_Nummer, MInt_klasse).Pos_Gliederung Then
                                    If GInt_Konten_Arten_Gruppe = 0 Then
                                        ' Group 0 writes the simple-structure index and any other
                                        ' group the complex one; the other index is left as it
                                        ' was.
                                        KontoDB(MInt_Nummer, MInt_klasse).Kontenart_Gliederung_einfach = MInt_gewählte_Gliederung
                                    Else
                                        KontoDB(MInt_Nummer, MInt_klasse).Kontenart_Gliederung_komplex = MInt_gewählte_Gliederung
                                    End If
                                End If
                            Next MInt_gewählte_Gliederung
                        End If
                    Else
                        Info_Zeile("Warning", "Das Konto (Zeile:" & MInt_Nummer.ToString & " / Klasse:" & MInt_klasse.ToString & " ) kann nicht gelesen werden.", "", False)
                    End If
                Next MInt_Nummer
            Next MInt_klasse
            FortschrittsAnzeigeOff()
            OKOFF()
            ' Only the accounts held in memory are changed; the account plan still has to be saved
            ' by the user, as the message says.
            MsgBox("Die Übertragung ist nun beendet." & Chr(13) & "Sie müssen den Kontenplan nur noch sichern !", _
                   MsgBoxStyle.Information, "Bilanzgliederung")
        End If
    End Sub
    Sub CreateSuchenTextBox()
        Dim MInt_Such_1 As Integer = 5376
        Dim MInt_Such_2 As Integer = MInt_Such_1 + 1
    End Sub

    Private Sub Bilanz_Gliederung_erstellen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only the window position is stored here; edits are saved only through Modul_beenden.
        Fenster_Koordinaten_speichern("BilanzGliederung", Me)
    End Sub

    Sub FarbenFestlegen()
        Me.DoubleBuffered = True
        Me.Opacity = Opacity_auslesen()
        HintergrundAnpassungForm(Me, FormArt.Desktop)
        ListBoxAnpassung(LbGliederung, True, FormArt.Desktop, BorderStyle.None, FormName.Bilanzgliederung)
        ListBoxAnpassung(lbOPB, True, FormArt.Desktop, BorderStyle.None, FormName.Bilanzgliederung)
        Schriftanpassung(rbBilanzartEinfach, FormArt.Desktop)
        Schriftanpassung(rbBilanzartKomplex, FormArt.Desktop)
        Schriftanpassung(rbGliederungAktiv, FormArt.Desktop)
        Schriftanpassung(rbGliederungPassiv, FormArt.Desktop)
        Schriftanpassung(rbGliederungGuV, FormArt.Desktop)
        Schriftanpassung(rbGliederungOhneGliederung, FormArt.Desktop)
        Schriftanpassung(rbAbschlussSBK, FormArt.Desktop)
        Schriftanpassung(rbAbschlussGuV, FormArt.Desktop)
        Schriftanpassung(rbAbschlussUnterkonto, FormArt.Desktop)
        Schriftanpassung(rbAbschlussSystem, FormArt.Desktop)
        Schriftanpassung(rbGruppeUnter, FormArt.Desktop)
        Schriftanpassung(rbGruppeHaupt, FormArt.Desktop)
        Schriftanpassung(rbGruppeOber, FormArt.Desktop)
        Schriftanpassung(rbGruppeBilanz, FormArt.Desktop)
        Schriftanpassung(rbBerechnungNormal, FormArt.Desktop)
        Tablet_TextBox(txtKontenartInfo, FormArt.Desktop, 1000)
        SchriftanpassungenLabel(Me, FormArt.Desktop)

        RibbonAnpassung(Ribbon1, False, False, 160)
    End Sub

    Private Sub Bilanz_Gliederung_erstellen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Info_Zeile("DEBUG", "--- Bilanzgliederung wurde aufgerufen ---", "", False)
        Me.Text = Jahresanzeige(My.Resources.SpracheRessource.strBilanzgliederung)

        Try
            ' A failure to restore the window position is reported, and loading continues.
            Fenster_Koordinaten_laden("BilanzGliederung", Me, 943, 967)

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "KOORD_Bilanzgliederung", ex, ex.Message, True, True, False)

        End Try
        Dim MInt_Zähler As Integer

        ' There are 15 open-item types, indices 0 to 14, and ListBox1_Click uses the same range.
        ' MInt_Art2 is still 0 on first load, so the first type is preselected.
        For MInt_Zähler = 0 To 14
            lbOPB.Items.Add(Offene_Posten(MInt_Zähler).NAME)
        Next
        lbOPB.SelectedIndex = MInt_Art2

        ' Only 0 (simple) and 1 (complex) are handled. Setting Checked raises the CheckedChanged
        ' handler, which sets the group and fills the list; konten_list1 below fills it again.
        Select Case GInt_Konten_Arten_Gruppe
            Case 0
                rbBilanzartEinfach.Checked = True

            Case 1
                rbBilanzartKomplex.Checked = True
        End Select

        konten_list1()
        ' Add and Change stay disabled until a row is clicked in LbGliederung.
        BtnHinzufuegen.Enabled = False
        BtnAendern.Enabled = False
        Konten_pos_zuordnen(GSQLServer)
        CreateSuchenTextBox()
        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Bilanzgliederung")
    End Sub
    Sub konten_list1()

        Dim MInt_Nummer As Integer
        LbGliederung.Items.Clear()

        ' The upper bound is inclusive: GInt_T_KoAnz is the highest row index, giving GInt_T_KoAnz
        ' + 1 items. The list index equals the array row, which the click, move and delete
        ' handlers rely on.
        For MInt_Nummer = 0 To GInt_T_KoAnz(GInt_Konten_Arten_Gruppe)
            LbGliederung.Items.Add(Konten_List_Nummer(MInt_Nummer))
        Next
    End Sub
    Private Sub Konten_pos_zuordnen(ByVal LSQLServer As SQLDatenbank)
        OKON()
        KontoDB = KontenplanDatenbank_laden(KontoDB, GStr_BuchungsJahr, "", LSQLServer)
        ' If loading returns Nothing, no mapping is done, but OKOFF below still runs, so it pairs
        ' with OKON on both paths.
        If Not IsNothing(KontoDB) Then
            For MInt_klasse As Integer = 0 To 9
                FortschrittsAnzeige(0 + CInt(100 * MInt_klasse / 9))
                For MInt_Zeile As Integer = 0 To 330
                    If Not IsNothing(KontoDB(MInt_Zeile, MInt_klasse)) Then
                        If KontoDB(MInt_Zeile, MInt_klasse).Konto_belegt = 1 Then
                            For MInt_gewählte_Gliederung = 0 To GInt_T_KoAnz(GInt_Konten_Arten_Gruppe)
                                If GInt_Konten_Arten_Gruppe = 0 Then
                                    MInt_Nummer = KontoDB(MInt_Zeile, MInt_klasse).Kontenart_Gliederung_einfach
                                Else
                                    MInt_Nummer = KontoDB(MInt_Zeile, MInt_klasse).Kontenart_Gliederung_komplex
                                End If
                                If MInt_Nummer = MInt_gewählte_Gliederung Then
                                    ' This is a snapshot taken at load. Each used account stores
                                    ' its current entry index, and the entry is stamped with that
                                    ' same index in POS_KONTENPLAN. Pos_Konten_zuordnen compares
                                    ' the two later to carry accounts along when entries are
                                    ' reordered. An entry with no account keeps whatever
                                    ' POS_KONTENPLAN it already had.
                                    KontoDB(MInt_Zeile, MInt_klasse).Pos_Gliederung = MInt_gewählte_Gliederung
                                    T_BilanzGliederung_Art(MInt_gewählte_Gliederung, GInt_Konten_Arten_Gruppe).POS_KONTENPLAN = MInt_gewählte_Gliederung
                                End If
                            Next MInt_gewählte_Gliederung
                        End If
                    Else
                        Info_Zeile("Warning", "Das Konto (Zeile:" & MInt_Zeile.ToString & " / Klasse:" & MInt_klasse.ToString & " ) kann nicht gelesen werden.", "", False)
                    End If
                Next MInt_Zeile
            Next MInt_klasse
            FortschrittsAnzeigeOff()
        End If
        OKOFF()
    End Sub

    Sub Hilfe_Assistent()
        Dim HilfeForm As New AssistentAllgemein
        HilfeForm.ModulName = "Assistent für 'Bilanzgliederung'"
        HilfeForm.ModulVerwendung = "'Bilanzgliederung' verwenden"
        HilfeForm.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'Bilanzgliederung'"
        HilfeForm.Info = "Mit der Bilanzgliederung legen Sie fest, wo eine Kontengruppe in der Bilanz dargestellt werden. Verschiedene Einstellungen werden für die Bilanzkennzahlen und erweiterten Jahresabschluß benötigt (Kasse, Bank, Erlöse, etc.)."
        HilfeForm.OfflineHilfe = "OFFLINE_HILFE_Bilanzgliederung"
        HilfeForm.Show()
        Vordergrund(HilfeForm, VordergrundArt.BringToFront)
        Hauptmenue_MDIForm_Refresh()
    End Sub


    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbBilanzartEinfach.CheckedChanged
        Befehl5.Visible = False
        Befehl6.Visible = False
        GInt_Konten_Arten_Gruppe = 0
        konten_list1()
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbBilanzartKomplex.CheckedChanged
        Befehl5.Visible = False
        Befehl6.Visible = False
        GInt_Konten_Arten_Gruppe = 1
        konten_list1()
    End Sub
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbGliederungAktiv.CheckedChanged
        Befehl5.Visible = False
        Befehl6.Visible = False
        ' ART3 codes are 0 Aktiv, 1 Passiv, 2 GuV and 3 no structure, matching the Select in
        ' ListBox1_Click.
        MInt_Art3 = 0
        If MInt_Art3 = 3 Then
            PanAbschlussAuf.Visible = False
        Else
            PanAbschlussAuf.Visible = True
        End If
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbGliederungPassiv.CheckedChanged
        Befehl5.Visible = False
        Befehl6.Visible = False
        MInt_Art3 = 1
        If MInt_Art3 = 3 Then
            PanAbschlussAuf.Visible = False
        Else
            PanAbschlussAuf.Visible = True
        End If
    End Sub

    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbGliederungGuV.CheckedChanged
        Befehl5.Visible = False
        Befehl6.Visible = False
        MInt_Art3 = 2
        If MInt_Art3 = 3 Then
            PanAbschlussAuf.Visible = False
        Else
            PanAbschlussAuf.Visible = True
        End If
    End Sub

    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbGliederungOhneGliederung.CheckedChanged
        Befehl5.Visible = False
        Befehl6.Visible = False
        MInt_Art3 = 3
        ' Only value 3, no structure, hides the closing-account panel; the other three structure
        ' choices show it.
        If MInt_Art3 = 3 Then
            PanAbschlussAuf.Visible = False
        Else
            PanAbschlussAuf.Visible = True
        End If
    End Sub

    Private Sub RadioButton7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAbschlussSBK.CheckedChanged
        Befehl5.Visible = False
        Befehl6.Visible = False
        ' ABSCHLUSS_AUF codes are 0 SBK, 1 GuV, 2 Unterkonto and 3 System, matching the Select in
        ' ListBox1_Click.
        MInt_Art = 0
    End Sub
    Private Sub RadioButton8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAbschlussGuV.CheckedChanged
        Befehl5.Visible = False
        Befehl6.Visible = False
        MInt_Art = 1
    End Sub
    Private Sub RadioButton9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAbschlussUnterkonto.CheckedChanged
        Befehl5.Visible = False
        Befehl6.Visible = False
        MInt_Art = 2
    End Sub

    Private Sub RadioButton10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAbschlussSystem.CheckedChanged
        Befehl5.Visible = False
        Befehl6.Visible = False
        MInt_Art = 3
    End Sub

    Private Sub ListBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbOPB.Click
        MInt_Art2 = lbOPB.SelectedIndex
        Befehl5.Visible = False
        Befehl6.Visible = False
    End Sub
    Private Sub RadioButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbGruppeUnter.Click
        Befehl5.Visible = False
        Befehl6.Visible = False
        ' This is bound to Click, not CheckedChanged, so checking the button from code does not
        ' change the field. ListBox1_Click loads MInt_Kommentar from the picked row, and
        ' kontenarten_aendern writes whatever value the field holds.
        MInt_Kommentar = 1
    End Sub
    Private Sub RadioButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbGruppeOber.Click
        Befehl5.Visible = False
        Befehl6.Visible = False
        MInt_Kommentar = 3
    End Sub

    Private Sub RadioButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbGruppeHaupt.Click
        Befehl5.Visible = False
        Befehl6.Visible = False
        MInt_Kommentar = 2
    End Sub

    Private Sub RadioButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbGruppeBilanz.Click
        Befehl5.Visible = False
        Befehl6.Visible = False
        MInt_Kommentar = 4
    End Sub


    Private Sub RadioButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbBerechnungNormal.Click
        Befehl5.Visible = False
        Befehl6.Visible = False
        ' The same Click rule as the group buttons applies: MInt_Berechnung is set by a user
        ' click, or from the row's BERECHNUNG in ListBox1_Click.
        MInt_Berechnung = 0
    End Sub

    Private Sub RadioButton16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbBerechnungSubtrahieren.Click
        Befehl5.Visible = False
        Befehl6.Visible = False
        MInt_Berechnung = 1
    End Sub

    Private Sub RadioButton17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbBerechnungZwischensumme.Click
        Befehl5.Visible = False
        Befehl6.Visible = False
        MInt_Berechnung = 2
    End Sub
    Private Sub RadioButton18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbBerechnungErgebnis.Click
        Befehl5.Visible = False
        Befehl6.Visible = False
        MInt_Berechnung = 3
    End Sub
    Private Sub Befehl5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Befehl5.Click
        MInt_aendern = LbGliederung.SelectedIndex
        ' Moving up skips row 0 and no selection (-1). The whole record is swapped, POS_KONTENPLAN
        ' included, so the account remapping on close follows the move.
        If MInt_aendern > 0 Then
            copy_art = T_BilanzGliederung_Art(MInt_aendern, GInt_Konten_Arten_Gruppe)
            T_BilanzGliederung_Art(MInt_aendern, GInt_Konten_Arten_Gruppe) = T_BilanzGliederung_Art(MInt_aendern - 1, GInt_Konten_Arten_Gruppe)
            MInt_aendern = MInt_aendern - 1
            T_BilanzGliederung_Art(MInt_aendern, GInt_Konten_Arten_Gruppe) = copy_art
            konten_list1()
            ' konten_list1 clears the list, so the selection is set again on the moved row.
            LbGliederung.SelectedIndex = MInt_aendern
        End If
    End Sub

    Private Sub Befehl6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Befehl6.Click
        MInt_aendern = LbGliederung.SelectedIndex
        ' Moving down excludes the last row and no selection. Count - 1 equals GInt_T_KoAnz, the
        ' highest row index.
        If MInt_aendern >= 0 And MInt_aendern < LbGliederung.Items.Count - 1 Then
            copy_art = T_BilanzGliederung_Art(MInt_aendern, GInt_Konten_Arten_Gruppe)
            T_BilanzGliederung_Art(MInt_aendern, GInt_Konten_Arten_Gruppe) = T_BilanzGliederung_Art(MInt_aendern + 1, GInt_Konten_Arten_Gruppe)
            MInt_aendern = MInt_aendern + 1
            T_BilanzGliederung_Art(MInt_aendern, GInt_Konten_Arten_Gruppe) = copy_art
            konten_list1()
            LbGliederung.SelectedIndex = MInt_aendern
        End If
    End Sub

    Private Sub ListBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LbGliederung.Click
        If LbGliederung.SelectedIndex < 0 Then
            Exit Sub
        End If
        MInt_aendern = LbGliederung.SelectedIndex
        txtKontenart.Text = Trim(T_BilanzGliederung_Art(MInt_aendern, GInt_Konten_Arten_Gruppe).TEXT)
        txtKontenartInfo.Text = Trim(T_BilanzGliederung_Art(MInt_aendern, GInt_Konten_Arten_Gruppe).INFO)
        Select Case T_BilanzGliederung_Art(MInt_aendern, GInt_Konten_Arten_Gruppe).ABSCHLUSS_AUF
            Case 0
                rbAbschlussSBK.Checked = True

            Case 1
                rbAbschlussGuV.Checked = True

            Case 2
                rbAbschlussUnterkonto.Checked = True

            Case 3
                rbAbschlussSystem.Checked = True
        End Select

        Select Case T_BilanzGliederung_Art(MInt_aendern, GInt_Konten_Arten_Gruppe).ART3
            Case 0
                rbGliederungAktiv.Checked = True

            Case 1
                rbGliederungPassiv.Checked = True

            Case 2
                rbGliederungGuV.Checked = True

            Case 3
                rbGliederungOhneGliederung.Checked = True
        End Select

        If T_BilanzGliederung_Art(MInt_aendern, GInt_Konten_Arten_Gruppe).KOMMENTAR >= 1 Then
            ' KOMMENTAR is stored as 1 to 4 (Unter, Haupt, Ober, Bilanz) and shown via KOMMENTAR -
            ' 1. A value of 0 leaves the group buttons as they were.
            Select Case T_BilanzGliederung_Art(MInt_aendern, GInt_Konten_Arten_Gruppe).KOMMENTAR - 1
                Case 0
                    rbGruppeUnter.Checked = True

                Case 1
                    rbGruppeHaupt.Checked = True

                Case 2
                    rbGruppeOber.Checked = True

                Case 3
                    rbGruppeBilanz.Checked = True
            End Select

        End If

        Select Case T_BilanzGliederung_Art(MInt_aendern, GInt_Konten_Arten_Gruppe).BERECHNUNG
            Case 0
                rbBerechnungNormal.Checked = True

            Case 1
                rbBerechnungSubtrahieren.Checked = True

            Case 2
                rbBerechnungZwischensumme.Checked = True

            Case 3
                rbBerechnungErgebnis.Checked = True
        End Select

        MInt_Kommentar = T_BilanzGliederung_Art(MInt_aendern, GInt_Konten_Arten_Gruppe).KOMMENTAR
        MInt_Berechnung = T_BilanzGliederung_Art(MInt_aendern, GInt_Konten_Arten_Gruppe).BERECHNUNG
        Kontroll1.Checked = T_BilanzGliederung_Art(MInt_aendern, GInt_Konten_Arten_Gruppe).BERECH1
        MStr_a4 = T_BilanzGliederung_Art(MInt_aendern, GInt_Konten_Arten_Gruppe).ART2
        Dim MInt_zähler As Integer
        ' The stored ART2 code is looked up among the 15 open-item types. With no match, MInt_Art2
        ' keeps its previous value; with several, the last wins.
        For MInt_zähler = 0 To 14
            If MStr_a4 = Offene_Posten(MInt_zähler).TYP Then
                MInt_Art2 = MInt_zähler
            End If
        Next MInt_zähler
        lbOPB.SelectedIndex = MInt_Art2


        ' These must stay after the Checked assignments above. Each of those raises
        ' CheckedChanged, and those handlers hide Befehl5 and Befehl6. So the move buttons show
        ' only right after a row is picked, and any later option change hides them again.
        Befehl5.Visible = True
        Befehl6.Visible = True
        BtnHinzufuegen.Enabled = True
        BtnAendern.Enabled = True
    End Sub

    Private Sub konten_hinzufuegen()
        ' GInt_T_KoAnz is the highest index, not a count, so the cap allows rows 0 to 250, at most
        ' 251 entries. The new row is appended at the end.
        If GInt_T_KoAnz(GInt_Konten_Arten_Gruppe) < 250 Then
            GInt_T_KoAnz(GInt_Konten_Arten_Gruppe) = GInt_T_KoAnz(GInt_Konten_Arten_Gruppe) + 1
            T_BilanzGliederung_Art(GInt_T_KoAnz(GInt_Konten_Arten_Gruppe), GInt_Konten_Arten_Gruppe).TEXT = txtKontenart.Text
            T_BilanzGliederung_Art(GInt_T_KoAnz(GInt_Konten_Arten_Gruppe), GInt_Konten_Arten_Gruppe).INFO = txtKontenartInfo.Text
            T_BilanzGliederung_Art(GInt_T_KoAnz(GInt_Konten_Arten_Gruppe), GInt_Konten_Arten_Gruppe).ABSCHLUSS_AUF = MInt_Art
            T_BilanzGliederung_Art(GInt_T_KoAnz(GInt_Konten_Arten_Gruppe), GInt_Konten_Arten_Gruppe).ART3 = MInt_Art3
            T_BilanzGliederung_Art(GInt_T_KoAnz(GInt_Konten_Arten_Gruppe), GInt_Konten_Arten_Gruppe).KOMMENTAR = MInt_Kommentar
            T_BilanzGliederung_Art(GInt_T_KoAnz(GInt_Konten_Arten_Gruppe), GInt_Konten_Arten_Gruppe).BERECHNUNG = MInt_Berechnung
            Dim MStr_art2 As String
            MStr_art2 = Offene_Posten(MInt_Art2).TYP
            T_BilanzGliederung_Art(GInt_T_KoAnz(GInt_Konten_Arten_Gruppe), GInt_Konten_Arten_Gruppe).ART2 = MStr_art2
            T_BilanzGliederung_Art(GInt_T_KoAnz(GInt_Konten_Arten_Gruppe), GInt_Konten_Arten_Gruppe).BERECH1 = Kontroll1.Checked
            T_BilanzGliederung_Art(GInt_T_KoAnz(GInt_Konten_Arten_Gruppe), GInt_Konten_Arten_Gruppe).POS_KONTENPLAN = -1
        Else
            MsgBox("Das Maximum ist erreicht !", MsgBoxStyle.Information, "Konten-Eingabe")
        End If
        ' This runs even when the maximum was reached and nothing was added, so the typed text is
        ' discarded.
        txtKontenart.Text = ""
        txtKontenartInfo.Text = ""
        txtKontenart.Focus()
        konten_list1()
        Refresh()
    End Sub
    ''' <summary>
    ''' This writes to row MInt_aendern, the row last clicked or moved. Only txtKontenart is cleared
    ''' afterwards; the info text stays.
    ''' </summary>
    Private Sub kontenarten_aendern()
        T_BilanzGliederung_Art(MInt_aendern, GInt_Konten_Arten_Gruppe).TEXT = txtKontenart.Text
        T_BilanzGliederung_Art(MInt_aendern, GInt_Konten_Arten_Gruppe).ABSCHLUSS_AUF = MInt_Art
        T_BilanzGliederung_Art(MInt_aendern, GInt_Konten_Arten_Gruppe).INFO = txtKontenartInfo.Text
        T_BilanzGliederung_Art(MInt_aendern, GInt_Konten_Arten_Gruppe).ART3 = MInt_Art3
        T_BilanzGliederung_Art(MInt_aendern, GInt_Konten_Arten_Gruppe).KOMMENTAR = MInt_Kommentar
        T_BilanzGliederung_Art(MInt_aendern, GInt_Konten_Arten_Gruppe).BERECHNUNG = MInt_Berechnung
        Dim MStr_art2 As String
        MStr_art2 = Offene_Posten(MInt_Art2).TYP
        T_BilanzGliederung_Art(MInt_aendern, GInt_Konten_Arten_Gruppe).ART2 = MStr_art2
        T_BilanzGliederung_Art(MInt_aendern, GInt_Konten_Arten_Gruppe).BERECH1 = Kontroll1.Checked
        txtKontenart.Text = ""
        konten_list1()
        Refresh()
    End Sub
    Private Sub kontenarten_loeschen()
        ' This returns without change when the row lies beyond the last one (index greater than
        ' GInt_T_KoAnz). Any row up to the last can be removed here.
        If MInt_aendern > GInt_T_KoAnz(GInt_Konten_Arten_Gruppe) Then
            Exit Sub
        End If
        Dim MInt_Zähler As Integer
        ' Later rows shift up by one. For example, with GInt_T_KoAnz 5 and row 2 deleted, rows 3
        ' to 5 move to 2 to 4, row 5 is reset below, and the count drops to 4.
        For MInt_Zähler = MInt_aendern To GInt_T_KoAnz(GInt_Konten_Arten_Gruppe) - 1
            T_BilanzGliederung_Art(MInt_Zähler, GInt_Konten_Arten_Gruppe) = T_BilanzGliederung_Art(MInt_Zähler + 1, GInt_Konten_Arten_Gruppe)
        Next
        T_BilanzGliederung_Art(GInt_T_KoAnz(GInt_Konten_Arten_Gruppe), GInt_Konten_Arten_Gruppe).TEXT = ""
        T_BilanzGliederung_Art(GInt_T_KoAnz(GInt_Konten_Arten_Gruppe), GInt_Konten_Arten_Gruppe).ABSCHLUSS_AUF = 0
        T_BilanzGliederung_Art(GInt_T_KoAnz(GInt_Konten_Arten_Gruppe), GInt_Konten_Arten_Gruppe).KOMMENTAR = 0
        T_BilanzGliederung_Art(GInt_T_KoAnz(GInt_Konten_Arten_Gruppe), GInt_Konten_Arten_Gruppe).BERECHNUNG = 0
        T_BilanzGliederung_Art(GInt_T_KoAnz(GInt_Konten_Arten_Gruppe), GInt_Konten_Arten_Gruppe).ART2 = "00001"
        T_BilanzGliederung_Art(GInt_T_KoAnz(GInt_Konten_Arten_Gruppe), GInt_Konten_Arten_Gruppe).BERECH1 = False
        GInt_T_KoAnz(GInt_Konten_Arten_Gruppe) = GInt_T_KoAnz(GInt_Konten_Arten_Gruppe) - 1
        konten_list1()
    End Sub

    Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_Bilanzgliederung")
    End Sub

    Sub Gliederung_drucken()


        Dim MInt_zeile As Integer
        LvDrucken.Items.Clear()
        ' These are the same rows as LbGliederung, with an empty second column added to each item.
        For MInt_zeile = 0 To GInt_T_KoAnz(GInt_Konten_Arten_Gruppe)
            Dim LvD_item As New ListViewItem(Konten_List_Nummer(MInt_zeile))
            LvD_item.SubItems.Add("")
            LvDrucken.Items.Add(LvD_item)

        Next

        Einstellungen_Drucker.Ueberschrift = "Bilanzgliederung"
        Einstellungen_Drucker.Landscape = False
        Einstellungen_Drucker.Farbe = Color.LightBlue
        Einstellungen_Drucker.SizeColumn = PrintListView.SizeColumn.ColumnToLargestDatum
        Einstellungen_Drucker.ShowDialog()
        ' A new PrintListView is built over LvDrucken on each print, after the settings dialog, so
        ' it uses the settings just chosen.
        PrintListView = New PrintListView(LvDrucken)
        PrintListView.AutoSizeColumn = Einstellungen_Drucker.SizeColumn
        PrintListView.Ueberschrift = Einstellungen_Drucker.Ueberschrift
        PrintListView.Landscape = Einstellungen_Drucker.Landscape
        PrintListView.HeaderColor = Einstellungen_Drucker.Farbe
        PrintListView.GitterlinienZeichnen = Einstellungen_Drucker.GitterlinienZeichnen
        PrintListView.Preview(Einstellungen_Drucker.Drucker)

    End Sub

    Sub ko_arten_übernehmen()
        Dim MInt_dummy As Integer = MsgBox("Sind Sie sicher, daß Sie eine externe Gliederung übernehmen wollen ? Bedenken Sie, die alte Gliederung wird gelöscht !", _
                                           vbYesNo, "neue Gliederung")
        ' 6 is Yes; any other answer leaves the current structure in place.
        If MInt_dummy = 6 Then
            OKON()
            Kontenarten_load2()
            Dim MInt_Zähler As Integer
            ' Both groups, simple (0) and complex (1), are replaced: first their highest indices,
            ' then rows 0 to that index. Rows above the new highest index keep old data but fall
            ' outside every loop.
            For MInt_Zähler = 0 To 1
                GInt_T_KoAnz(MInt_Zähler) = GInt_T_KoAnz_list(MInt_Zähler)
            Next
            Dim MInt_zähler_2 As Integer
            For MInt_Zähler = 0 To 1
                For MInt_zähler_2 = 0 To GInt_T_KoAnz(MInt_Zähler)
                    T_BilanzGliederung_Art(MInt_zähler_2, MInt_Zähler) = T_BilanzGliederung_Art_Export(MInt_zähler_2, MInt_Zähler)
                Next MInt_zähler_2
            Next MInt_Zähler
            konten_list1()
            Refresh()
            MBoo_SAVE = False
            OKOFF()
        End If
    End Sub


    ''' <summary>
    ''' Closing through this button is the only path that remaps accounts, saves the structure and
    ''' recomputes balances. The structure is saved whether or not the remapping question is
    ''' answered Yes.
    ''' </summary>
    Private Sub Modul_beenden()
        Pos_Konten_zuordnen()
        Kontenarten_speichern(GStr_BuchungsJahr)
        SaldenListe_berechnen(GStr_BuchungsJahr, GSQLServer)

        Kontenplan_Komplex_Verwalten.KontenPlanListen(mKontenKlasse, "")
        Close()
    End Sub

    Public Sub New()
        InitializeComponent()
        ' This runs after InitializeComponent because it restyles controls that must already
        ' exist.
        FarbenFestlegen()
    End Sub

    Private Sub BtnHilfe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnHilfe.Click
        Offline_Hilfe_anzeigen()
    End Sub
    Private Sub BtnExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExport.Click
        KI.Chat_Eingabe("bilanzgliederungexport")
    End Sub
    Private Sub BtnSpeichern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSpeichern.Click
        Noch_Nicht_Planung("speichern ist noch nicht möglich")

    End Sub

    Private Sub BtnImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnImport.Click
        ko_arten_übernehmen()
        MBoo_SAVE = False
    End Sub

    Private Sub BtnDrucken_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDrucken.Click
        Gliederung_drucken()
    End Sub

    Private Sub BtnLoeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnLoeschen.Click
        kontenarten_loeschen()
        MBoo_SAVE = False
    End Sub
    Private Sub BtnAendern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAendern.Click
        kontenarten_aendern()
        MBoo_SAVE = False
    End Sub

    Private Sub BtnHinzufuegen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnHinzufuegen.Click
        konten_hinzufuegen()
        MBoo_SAVE = False
    End Sub

    Private Sub BtnModul_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnModul.Click
        Modul_beenden()
    End Sub
    Private Sub RbAssistent_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RbAssistent.Click
        Hilfe_Assistent()
    End Sub
End Class
End Namespace
