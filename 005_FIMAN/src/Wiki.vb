Public Class Wiki
#Disable Warning BC42104 'Variable x wird verwendet, bevor ihr ein Wert zugewiesen wurde. Ein NullReferenceException-Fehler kann zur Laufzeit auftreten.
#Disable Warning BC42105 'Wert des Funktionsnamens wird nicht zurückgegeben.
  Dim tp As New TabPage(My.Resources.SpracheRessource.strWiki)
  Dim pForm As Hauptmenue_MDIForm
  Dim MBoo_AenderungsModus As Boolean = False
#Enable Warning BC42105 'Wert des Funktionsnamens wird nicht zurückgegeben.
#Enable Warning BC42104 'Variable x wird verwendet, bevor ihr ein Wert zugewiesen wurde. Ein NullReferenceException-Fehler kann zur Laufzeit auftreten.

  Sub New()
    ' Dieser Aufruf ist für den Designer erforderlich.
    InitializeComponent()
    FarbenFestlegen()
  End Sub
  Sub ModulBeenden()
    Me.Close()
  End Sub
  Private Sub Wiki_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    ' TabSteuerung hands back the main form and hosts this window in the tab tp. FormClosing
    ' removes the tab using the same pForm and tp, so this must run before any other use of pForm.
    pForm = Hauptmenue_Steuerung_Modul.TabSteuerung(pForm, Me, tp)

    ' OKON and OKOFF sit outside the Try, and the Try catches every exception, so OKOFF always
    ' runs.
    OKON()
    Try
      Info_Zeile("DEBUG", "--- Wiki wurde aufgerufen ---", "", False)
      SpaltenBreite_laden()
      ' Categories load before the list because Auflisten filters by cboKategorien.Text.
      Kategorien_auflisten()
      HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Wiki")
      Call Neu()
      Call Auflisten()
    Catch ex As Exception
      Call Fehler.Anzeige("ERROR", "Wiki_Load", ex, ex.Message, True, True, False)
    End Try

    OKOFF()
  End Sub
  Private Sub Wiki_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
    ' Every window shares the main menu, so on each activation this restores its own button set
    ' from the mode remembered in MBoo_AenderungsModus.
    Wiki_SetMode(MBoo_AenderungsModus)
    Call Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(My.Resources.SpracheRessource.strWiki, Modul.Wiki, True, pForm, tp)
  End Sub
  '*******************************************************************************************************
  Sub Wiki_SetMode(ByVal LBoo_AenderungsModus As Boolean)
    ' Remembered so that Wiki_Activated can restore the same mode later.
    MBoo_AenderungsModus = LBoo_AenderungsModus
    '----------------neues Objekt anlegen ----------------------
    Dim pModus As New FIMANAnsicht
    pModus.Titel = My.Resources.SpracheRessource.strWirtschaftsdatenbank
    pModus.TabStart = True
    pModus.GroupModul = True
    pModus.TextExit = My.Resources.SpracheRessource.strModulBeenden
    pModus.GroupEditieren = True 'Textboxen freigeben
    pModus.GroupEditierenNeu = True
    pModus.GroupEditierenHinzufuegen = True
    pModus.GroupAktualisieren = True

    pModus.GroupAktionen = False
    pModus.GroupAktion1 = False
    pModus.GroupAktion2 = False
    pModus.GroupAktion3 = False
    pModus.GroupAktion4 = False
    pModus.GroupAktion5 = False
    pModus.GroupAktion6 = False
    pModus.GroupAktion7 = False
    pModus.GroupAktion8 = False
    pModus.GroupAktion9 = False
    pModus.GroupAktion10 = False
    pModus.GroupAktion11 = False
    pModus.GroupAktion12 = False
    pModus.Assistent = True
    pModus.TextAktion1 = ""
    pModus.TextAktion2 = ""
    pModus.TextAktion3 = ""
    pModus.TextAktion4 = ""
    pModus.TextAktion5 = ""
    pModus.TextAktion6 = ""
    pModus.TextAktion7 = ""
    pModus.TextAktion8 = ""
    pModus.TextAktion9 = ""
    pModus.TextAktion10 = ""
    pModus.TextAktion11 = ""
    pModus.TextAktion12 = ""
    Try
      ' These menu texts are fixed German strings, not resources.
      pModus.TextNeu = "neuer Eintrag"
      pModus.TextHinzufuegen = "hinzufügen"
      pModus.TextAendern = "ändern"
      pModus.TextLoeschen = "löschen"
      ' Change and delete are enabled only after anzeigen loads an entry and passes True.
      If LBoo_AenderungsModus = False Then
        pModus.GroupEditierenAendern = False
        pModus.GroupEditierenLoeschen = False
      Else
        pModus.GroupEditierenAendern = True
        pModus.GroupEditierenLoeschen = True
      End If
    Catch ex As Exception
      Call Fehler.Anzeige("ERROR", "Wiki_MenuItemActivated", ex, ex.Message, True, True, False)
    End Try
    Hauptmenue_MDIForm.SetMode(pModus)
  End Sub
  Sub Hilfe()
    Call Hilfe_Assistent()
  End Sub
  '**************************************************************************************************************
  Sub Hinzufuegen()
    Try
      Dim pWiki As New FIMANWiki
      pWiki.Bezeichnung = TxtBezeichnung.Text
      pWiki.Datum = dtpDatum.Value
      pWiki.Info = RtbInfo.Text
      pWiki.Quelle = TxtQuelle.Text
      pWiki.Kategorie = TxtKategorie.Text
      ' The UID is made only when an entry is added. The letter "w" plus a new GUID identifies the
      ' entry in the online copy. The online call runs only after the database insert succeeds.
      pWiki.UID = "w" + Guid.NewGuid.ToString
      If pWiki.Add(GSQLServer, GMandant) = True Then
        Call WikiOnline_add(WebBrowser1, pWiki)
        Call Neu()
        ' Categories are reloaded because a new entry can bring a new category into the combo box.
        Call Kategorien_auflisten()
        Call Auflisten()
      End If
    Catch ex As Exception
      Call Fehler.Anzeige("ERROR", "Wiki:Wiki_Hinzufuegen", ex, ex.Message, True, True, False)
    End Try
  End Sub
  Private Sub Wiki_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    ' Window position and column widths are saved before the tab is removed.
    Call FIMANKoordinaten.Fenster_Koordinaten_speichern("Wiki", Me)
    Call Me.SpaltenBreite_speichern()
    Call TabSteuerungRemove(pForm, tp)
  End Sub
  Sub Loeschen()
    Dim LInt_Nr As Integer
    ' Get_Tag reads back the NR that Auflisten stores in the item Tag. Only a positive number
    ' counts as a selected entry.
    LInt_Nr = Helper.Get_Tag(LvWiki)
    If LInt_Nr > 0 Then
      If FIMANWiki.Delete(LInt_Nr, GSQLServer, GMandant) = False Then
        Call Info_Zeile("ERROR", "Der Wiki-Eintrag " + LInt_Nr.ToString + " konnte nicht gelöscht werden.", "", False)
      Else
        Call Neu()
        Call Auflisten()
      End If
    End If
  End Sub
  Sub Aendern()
    Try
      Dim LInt_Nr As Integer
      LInt_Nr = Helper.Get_Tag(LvWiki)
      If LInt_Nr > 0 Then
        Dim pWiki As New FIMANWiki
        pWiki.NR = LInt_Nr
        pWiki.Bezeichnung = TxtBezeichnung.Text
        pWiki.Datum = dtpDatum.Value
        pWiki.Info = RtbInfo.Text
        pWiki.Quelle = TxtQuelle.Text
        pWiki.Kategorie = TxtKategorie.Text
        Dim pWiki1 As New FIMANWiki
        ' The stored UID is kept so the online copy updates the same entry. A new UID is made only
        ' when the row cannot be read.
        If pWiki1.ReadNr(LInt_Nr, GSQLServer, GMandant) = True Then
          pWiki.UID = pWiki1.UID
        Else
          pWiki.UID = "w" + Guid.NewGuid.ToString
        End If
        If pWiki.Change(GSQLServer, GMandant) = True Then
          Call WikiOnline_change(WebBrowser1, pWiki)
          Call Neu()
          Call Auflisten()
        End If
      End If
    Catch ex As Exception
      Call Fehler.Anzeige("ERROR", "Wiki:Wiki_Hinzufuegen", ex, ex.Message, True, True, False)
    End Try
  End Sub
  '**************************************************************************************************************
  Sub FarbenFestlegen()
    ' Double buffering reduces flicker when the form is repainted.
    Me.DoubleBuffered = True
    Call FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Beleg)
    Call FIMANFarben.SchriftanpassungenAlle(Me, FormArt.Beleg)

    Call FIMANFarben.ListViewAnpassung(LvWiki, True, FormArt.Beleg, False, False, FormName.Keine)

    Call FIMANFarben.ButtonAnpassung(btnLink, FormArt.Beleg, True)
    Call FIMANFarben.ButtonAnpassung(btnSuchenLoeschen, FormArt.Beleg, True)
    Call FIMANFarben.ButtonAnpassung(BtnEdit, FormArt.Beleg, True)

    Call FIMANFarben.ButtonAnpassung(BtnH1, FormArt.Beleg, True)
    Call FIMANFarben.ButtonAnpassung(BtnH2, FormArt.Beleg, True)
    Call FIMANFarben.ButtonAnpassung(BtnB, FormArt.Beleg, True)
    Call FIMANFarben.ButtonAnpassung(BtnK, FormArt.Beleg, True)
    Call FIMANFarben.ButtonAnpassung(BtnL, FormArt.Beleg, True)
    Call FIMANFarben.ButtonAnpassung(BtnU, FormArt.Beleg, True)

  End Sub
  Private Sub SpaltenBreite_laden()
    Call Helper.SpaltenBreite_laden_Tabelle("Wiki", LvWiki)
  End Sub
  Public Sub SpaltenBreite_speichern()
    Call Helper.SpaltenBreite_speichern_Tabelle("Wiki", LvWiki)
  End Sub
  Public Sub Hilfe_Assistent()
    '----------------------  OFFLINE HILFE laden ------------------------------------
    Dim pHilfe As New AssistentAllgemein
    Dim ModulName As String = "Wiki"
    pHilfe.ModulName = "Assistent für '" + ModulName + "'"
    pHilfe.ModulVerwendung = "'" + ModulName + "' verwenden"
    pHilfe.Titel = My.Resources.SpracheRessource.strAufgabeVon + "'" + ModulName + "'"
    pHilfe.Info = "In der Wiki stehen interessante Finanzbegriffe."
    pHilfe.OfflineHilfe = "OFFLINE_HILFE_Wiki"
    pHilfe.Show()
    HelperModul.Vordergrund(pHilfe, VordergrundArt.BringToFront)
  End Sub
  Public Sub Neu()
    TxtBezeichnung.Text = ""
    RtbInfo.Text = ""
    TxtKategorie.Text = ""
    TxtQuelle.Text = ""
    dtpDatum.Value = DateTime.Now
    Call InfoDarstellung(0)
  End Sub

  Private Sub anzeigen()
    Dim LInt_Nr As Integer
    LInt_Nr = Helper.Get_Tag(LvWiki)
    If LInt_Nr > 0 Then
      Dim pWiki As New FIMANWiki
      If pWiki.ReadNr(LInt_Nr, GSQLServer, GMandant) = True Then
        ' Bezeichnung, Info and Kategorie pass through HTML_darstellen before they are shown.
        ' Quelle is shown unchanged, so the link button opens the stored address.
        TxtBezeichnung.Text = HTML_darstellen(pWiki.Bezeichnung)
        RtbInfo.Text = HTML_darstellen(pWiki.Info)
        WbAnsicht.DocumentText = HTML_darstellen(pWiki.Info)
        TxtKategorie.Text = HTML_darstellen(pWiki.Kategorie)
        TxtQuelle.Text = pWiki.Quelle
        dtpDatum.Value = pWiki.Datum
        ' A loaded entry opens in the preview. Neu switches back to the edit box.
        Call InfoDarstellung(1)
        Call Wiki_SetMode(True)
      Else
        Call Neu()
      End If
    End If
  End Sub
  ''' <summary>
  ''' Art 0 shows the edit box and Art 1 shows the preview. Any other value changes nothing.
  ''' </summary>
  Sub InfoDarstellung(ByVal Art As Integer)
    Select Case Art
      Case 0
        WbAnsicht.Visible = False
        RtbInfo.Visible = True
        LblInfo.Visible = True
      Case 1
        WbAnsicht.Visible = True
        RtbInfo.Visible = False
        LblInfo.Visible = False
    End Select

  End Sub
  Sub Auflisten()
    Dim LStr_Suchbegriff As String
    Dim LStr_Kategorie As String
    LStr_Suchbegriff = txtSuchen.Text
    LStr_Kategorie = cboKategorien.Text
    Try
      ' The list is cleared before the query, so a failed read leaves it empty rather than stale.
      LvWiki.Items.Clear()
      Dim pWikiListe As List(Of FIMANWiki) = FIMANWiki.ReadListeSuchbegriff(LStr_Suchbegriff, LStr_Kategorie, GSQLServer, GMandant)
      If pWikiListe.Count > 0 Then
        For Each pWiki As FIMANWiki In pWikiListe
          Dim pListviewItem As New ListViewItem(pWiki.Bezeichnung)
          pListviewItem.Tag = pWiki.NR
          pListviewItem.ToolTipText = pWiki.Bezeichnung
          LvWiki.Items.Add(pListviewItem)
        Next
      End If

    Catch ex As Exception
      Call Fehler.Anzeige("ERROR", "Wiki:Wiki_auflisten", ex, ex.Message, True, True, False)
    End Try

  End Sub
  Sub Kategorien_auflisten()
    Try
      cboKategorien.Items.Clear()
      Dim pKatListe As List(Of String) = FIMANWiki.ReadListeKategorien(GSQLServer, GMandant)
      If pKatListe.Count > 0 Then
        For Each pWiki As String In pKatListe
          cboKategorien.Items.Add(pWiki)
        Next
      End If
    Catch ex As Exception
      Call Fehler.Anzeige("ERROR", "Wiki:Kategorien_auflisten", ex, ex.Message, True, True, False)
    End Try
  End Sub

  Private Sub LvWiki_Click(sender As Object, e As EventArgs) Handles LvWiki.Click
    Call anzeigen()
  End Sub

  Private Sub btnLink_Click(sender As Object, e As EventArgs) Handles btnLink.Click
    Call Internet_aufrufen(TxtQuelle.Text)
  End Sub

  Private Sub btnSuchenLoeschen_Click(sender As Object, e As EventArgs) Handles btnSuchenLoeschen.Click
    ' With the search text empty, the list shows all entries of the chosen category.
    txtSuchen.Text = ""
    Call Auflisten()
  End Sub

  Private Sub txtSuchen_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSuchen.KeyDown
  End Sub


  Private Sub txtSuchen_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSuchen.KeyPress
    Dim LInt_ASC As Integer
    LInt_ASC = Asc(e.KeyChar)
    ' Key code 13 is Enter. Searching starts only when Enter is pressed, not on every keystroke.
    If LInt_ASC = 13 Then
      Call Auflisten()
      Call BingBlogger(e)
    End If
  End Sub

  Private Sub cboKategorien_Click(sender As Object, e As EventArgs) Handles cboKategorien.Click
  End Sub

  ''' <summary>
  ''' Leaving the combo box also reloads the list, so typed category text takes effect. Each reload
  ''' runs a database query.
  ''' </summary>
  Private Sub cboKategorien_MouseLeave(sender As Object, e As EventArgs) Handles cboKategorien.MouseLeave
    Call Auflisten()
  End Sub

  Private Sub cboKategorien_MouseUp(sender As Object, e As MouseEventArgs) Handles cboKategorien.MouseUp
  End Sub

  Private Sub cboKategorien_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboKategorien.SelectedValueChanged
    Call Auflisten()
  End Sub

  Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click
    If RtbInfo.Visible = True Then
      ' The preview keeps the document set in anzeigen. Tags inserted in the edit box do not
      ' appear in it through this toggle.
      Call InfoDarstellung(1)
    Else
      Call InfoDarstellung(0)
    End If
  End Sub

  Private Sub BtnH1_Click(sender As Object, e As EventArgs) Handles BtnH1.Click
    ' The tag buttons all work on RtbInfo, so they only matter while the edit box is shown.
    Call HTML_Tag_tauschen(RtbInfo, "<h1>", "</h1>")
  End Sub
  Private Sub BtnH2_Click(sender As Object, e As EventArgs) Handles BtnH2.Click
    Call HTML_Tag_tauschen(RtbInfo, "<h2>", "</h2>")
  End Sub
  Private Sub BtnB_Click(sender As Object, e As EventArgs) Handles BtnB.Click
    Call HTML_Tag_tauschen(RtbInfo, "<b>", "</b>")
  End Sub
  Private Sub BtnK_Click(sender As Object, e As EventArgs) Handles BtnK.Click
    Call HTML_Tag_tauschen(RtbInfo, "<i>", "</i>")
  End Sub
  Private Sub BtnL_Click(sender As Object, e As EventArgs) Handles BtnL.Click
    Call HTML_Tag_tauschen(RtbInfo, "<li>", "</li>")
  End Sub
  Private Sub BtnU_Click(sender As Object, e As EventArgs) Handles BtnU.Click
    Call HTML_Tag_tauschen(RtbInfo, "<u>", "</u>")
  End Sub

End Class
