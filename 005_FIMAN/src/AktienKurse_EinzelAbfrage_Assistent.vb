Imports FIMANFassade

Public Class AktienKurse_EinzelAbfrage_Assistent
#Region "variabeln"
    ''' <summary>
    ''' The start value 0 matches RadioButton1, which the designer sets as checked. Values 0, 1 and
    ''' 2 stand for RadioButton1, 2 and 3.
    ''' </summary>
    Private MInt_UpdateVariante As Integer = 0
#End Region

#Region "Formular"
    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FarbenFestlegen()
    End Sub

    ''' <summary>
    '''  Farbenkonzept der Form Festlegen
    ''' </summary>
    Public Sub FarbenFestlegen()
        ' Double buffering is set before the colour and font adjustments are applied to the form
        ' and its controls.
        Me.DoubleBuffered = True
        Opacity = FIMANFarben.Opacity_auslesen
        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Module_normalerText)
        FIMANFarben.ButtonAnpassung(btnKonfiguration, FormArt.Module_normalerText, False)
        FIMANFarben.ButtonAnpassung(btnModulVerwenden, FormArt.Module_normalerText, False)
        FIMANFarben.ButtonAnpassung(btnRichtungLinks, FormArt.Module_normalerText, False)
        FIMANFarben.Schriftanpassung(RadioButton1, FormArt.Module_normalerText)
        FIMANFarben.Schriftanpassung(RadioButton2, FormArt.Module_normalerText)
        FIMANFarben.Schriftanpassung(RadioButton3, FormArt.Module_normalerText)
        FIMANFarben.SchriftanpassungenLabel(Me, FormArt.Module_normalerText)
        ' On the light window the check box and the links take the title colour of its scheme.
        CHKAssistentUnterdruecken.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Module_normalerText)
        lilAufgabe.LinkColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Module_normalerText)
        lilHilfe.LinkColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Module_normalerText)

    End Sub


    Private Sub ErbAssistent_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Manual start position lets the explicit Top and Left below take effect. The form sits
        ' 150 pixels below the top of the main MDI window.
        Me.StartPosition = FormStartPosition.Manual
        Me.Top = Hauptmenue_MDIForm.Top + 150
        Me.Left = Helper.ScreenkoordinatenWidth(Me.Width)

        Me.txtModulName.Text = "Assistent für 'Börse-heute'"
        Me.ControlBox = True
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Me.btnModulVerwenden.Text = "'Börse heute' verwenden"
        Me.lblTitel.Text = My.Resources.SpracheRessource.strAufgabeVon + "'Börse heute'"
        Me.lblInfo.Text = "In diesem Modul werden die aktuellen Kurse aus dem Internet geladen und in Kurslisten dargestellt. Zusätzliche Charts zeigen Kursverläufe über einen Tag hinweg."
        Me.lilFunktion1.Text = "Kurslisten erstellen"
        Me.lilFunktion2.Text = "Charts auswählen"

    End Sub
    ''' <summary>
    '''  4) Assistent kann ja oder nein wiederholt angezeigt werden
    ''' </summary>
    Private Sub ErbAssistent_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Dim retwert1 As Integer
        ' This runs on every close, whichever button or link closed the form. The checkbox state
        ' is therefore always stored under the key "AktienKurse_EinzelAbfrage_Assistent2".
        retwert1 = INIFile.Schreiben("Assistenten", "AktienKurse_EinzelAbfrage_Assistent2", CHKAssistentUnterdruecken.Checked, 4)
    End Sub

    Private Sub btnModulVerwenden_Click(sender As Object, e As EventArgs) Handles btnModulVerwenden.Click
        Me.Close()
    End Sub
    Private Sub lilAufgabe_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lilAufgabe.LinkClicked
        ' The back button is enabled only while the help panel is in front. btnRichtungLinks_Click
        ' disables it again when it returns to the menu.
        plnHilfe.Visible = True
        plnHilfe.BringToFront()
        btnRichtungLinks.Enabled = True
        btnRichtungLinks.BringToFront()
    End Sub
    Private Sub lilFunktion1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lilFunktion1.LinkClicked
        ' The assistant is closed and its checkbox saved before the list editor of
        ' Aktien_BoerseHeute is opened.
        btnModulVerwenden_Click(sender, e)
        Aktien_BoerseHeute.Liste_bearbeiten()
    End Sub
    Private Sub lilFunktion2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lilFunktion2.LinkClicked
        btnModulVerwenden_Click(sender, e)
        Aktien_BoerseHeute.ChartsSortieren()
    End Sub


    Private Sub btnRichtungLinks_Click(sender As Object, e As EventArgs) Handles btnRichtungLinks.Click
        plnMenue.Visible = True
        plnMenue.BringToFront()
        plnHilfe.Visible = False
        btnRichtungLinks.Enabled = False
    End Sub

    Private Sub lilHilfe_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lilHilfe.LinkClicked
        HelperModul.Onlinehilfe_anzeigen("ONLINE_HILFE_BoerseHeute")
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on unchecking as well. None of these handlers tests Checked.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        MInt_UpdateVariante = 0
    End Sub
    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        MInt_UpdateVariante = 1
    End Sub
    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        ' Keine Kurse
        MInt_UpdateVariante = 2
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnKonfiguration.Click

        Dim Text As String
        Dim Retwert1 As Integer

        'Texte zusammenstellen

        If FIMANMandant.GStr_Mandant_Name <> "" Then
            ' The INI section is prefixed per client. For a client name "A", the section becomes
            ' "Mandant-A-Intraday". With an empty name, the plain "Intraday" section is used.
            Text = "Mandant-" & FIMANMandant.GStr_Mandant_Name & "-"
        Else
            Text = ""
        End If

        ' The three variants differ only in the news and quote intervals (180 for variants 0 and
        ' 1, 0 for variant 2) and in the role value, which always equals the variant number. The
        ' intraday interval of 15, the weekday flags and GInt_Update_Automatik = 1 are the same in
        ' every case.
        Select Case MInt_UpdateVariante
            Case 0
                FIMANParameter.GInt_Update_Automatik = 1
                FIMANParameter.GInt_Boerse_heute_Update_Intervall_Intraday = 15 ' 15 Minuten
                FIMANParameter.GInt_Boerse_heute_Update_Intervall_AktualisierungNachrichten = 180
                FIMANParameter.GInt_Boerse_heute_Update_Intervall_AktualisierungKurse = 180
                FIMANParameter.GInt_Boerse_heute_BoersenzeitName = 0
                ' Weekday keys 1 and 7 are written as False and keys 2 to 6 as True. Every variant
                ' writes this same pattern.
                Retwert1 = INIFile.Schreiben(Text & "Intraday", "Intraday_Update_Wochentag1", False, 0)
                Retwert1 = INIFile.Schreiben(Text & "Intraday", "Intraday_Update_Wochentag2", True, 0)
                Retwert1 = INIFile.Schreiben(Text & "Intraday", "Intraday_Update_Wochentag3", True, 0)
                Retwert1 = INIFile.Schreiben(Text & "Intraday", "Intraday_Update_Wochentag4", True, 0)
                Retwert1 = INIFile.Schreiben(Text & "Intraday", "Intraday_Update_Wochentag5", True, 0)
                Retwert1 = INIFile.Schreiben(Text & "Intraday", "Intraday_Update_Wochentag6", True, 0)
                Retwert1 = INIFile.Schreiben(Text & "Intraday", "Intraday_Update_Wochentag7", False, 0)
                FIMANParameter.GInt_Boerse_heute_Update_Rolle_SERVER_WORKSTATION = 0
            Case 1
                FIMANParameter.GInt_Update_Automatik = 1
                FIMANParameter.GInt_Boerse_heute_Update_Intervall_Intraday = 15 ' 15 Minuten
                FIMANParameter.GInt_Boerse_heute_Update_Intervall_AktualisierungNachrichten = 180
                FIMANParameter.GInt_Boerse_heute_Update_Intervall_AktualisierungKurse = 180
                FIMANParameter.GInt_Boerse_heute_BoersenzeitName = 0
                Retwert1 = INIFile.Schreiben(Text & "Intraday", "Intraday_Update_Wochentag1", False, 0)
                Retwert1 = INIFile.Schreiben(Text & "Intraday", "Intraday_Update_Wochentag2", True, 0)
                Retwert1 = INIFile.Schreiben(Text & "Intraday", "Intraday_Update_Wochentag3", True, 0)
                Retwert1 = INIFile.Schreiben(Text & "Intraday", "Intraday_Update_Wochentag4", True, 0)
                Retwert1 = INIFile.Schreiben(Text & "Intraday", "Intraday_Update_Wochentag5", True, 0)
                Retwert1 = INIFile.Schreiben(Text & "Intraday", "Intraday_Update_Wochentag6", True, 0)
                Retwert1 = INIFile.Schreiben(Text & "Intraday", "Intraday_Update_Wochentag7", False, 0)
                FIMANParameter.GInt_Boerse_heute_Update_Rolle_SERVER_WORKSTATION = 1
            Case 2
                FIMANParameter.GInt_Update_Automatik = 1
                FIMANParameter.GInt_Boerse_heute_Update_Intervall_Intraday = 15 ' 15 Minuten
                FIMANParameter.GInt_Boerse_heute_Update_Intervall_AktualisierungNachrichten = 0
                FIMANParameter.GInt_Boerse_heute_Update_Intervall_AktualisierungKurse = 0
                FIMANParameter.GInt_Boerse_heute_BoersenzeitName = 0
                Retwert1 = INIFile.Schreiben(Text & "Intraday", "Intraday_Update_Wochentag1", False, 0)
                Retwert1 = INIFile.Schreiben(Text & "Intraday", "Intraday_Update_Wochentag2", True, 0)
                Retwert1 = INIFile.Schreiben(Text & "Intraday", "Intraday_Update_Wochentag3", True, 0)
                Retwert1 = INIFile.Schreiben(Text & "Intraday", "Intraday_Update_Wochentag4", True, 0)
                Retwert1 = INIFile.Schreiben(Text & "Intraday", "Intraday_Update_Wochentag5", True, 0)
                Retwert1 = INIFile.Schreiben(Text & "Intraday", "Intraday_Update_Wochentag6", True, 0)
                Retwert1 = INIFile.Schreiben(Text & "Intraday", "Intraday_Update_Wochentag7", False, 0)
                FIMANParameter.GInt_Boerse_heute_Update_Rolle_SERVER_WORKSTATION = 2
        End Select

        ' Closing here raises FormClosing, so the suppression checkbox is saved after the settings
        ' are applied.
        btnModulVerwenden_Click(sender, e)
    End Sub
#End Region

End Class
