''' <summary>
''' Settings dialog for the quote providers: one checkbox per provider, each gated by the privacy
''' check, plus the primary provider choice (Option30–32), saved to the parameters and the INI file.
''' </summary>
Public Class Einstellungen_Anbieter

    Private Sub Option20_Click(sender As Object, e As EventArgs)
        GInt_Update_Automatik = 0
    End Sub

    Private Sub Option21_Click(sender As Object, e As EventArgs)
        GInt_Update_Automatik = 1
    End Sub

    Private Sub Option50_Click(sender As Object, e As EventArgs)
        GInt_Update_Quelle = 0
    End Sub

    Private Sub Option51_Click(sender As Object, e As EventArgs)
        GInt_Update_Quelle = 1
    End Sub

    Private Sub Option52_Click(sender As Object, e As EventArgs)
        GInt_Update_Quelle = 2
    End Sub

    Private Sub Option60_Click(sender As Object, e As EventArgs)
        GInt_Boerse_heute_Update_Rolle_SERVER_WORKSTATION = 0
    End Sub

    Private Sub Option61_Click(sender As Object, e As EventArgs)
        GInt_Boerse_heute_Update_Rolle_SERVER_WORKSTATION = 1
    End Sub

    Private Sub Option62_Click(sender As Object, e As EventArgs)
        GInt_Boerse_heute_Update_Rolle_SERVER_WORKSTATION = 2
    End Sub

    ''' <summary>
    ''' Apply: the checkbox states must be copied into the parameters before they are saved, or the
    ''' old values would be written.
    ''' </summary>
    Private Sub Befehl1_Click(sender As Object, e As EventArgs) Handles btnUebernehmen.Click
        Dim Mandant_String As String = ""
        If GStr_Mandant_Name <> "" Then
            Mandant_String = "Mandant-" & GStr_Mandant_Name & "-"
        Else
            Mandant_String = ""
        End If
        Dim Sql_Server As SQLDatenbank = GSQLServer
        FIMAN.FIMANParameter.GBoo_Anbieter_BoerseFrankfurtDe = chkBoerseFrankfurtDe8.Checked
        FIMAN.FIMANParameter.GBoo_Anbieter_AktienBoerseDe = chkAktienBoerseDe9.Checked
        FIMAN.FIMANParameter.GBoo_Anbieter_CortalConsorsDe_Liste = chkCortalConsorsDe_Liste10.Checked
        FIMAN.FIMANParameter.GBoo_Anbieter_ArivaDe_Indexes = chkArivaDe_Indexes12.Checked
        FIMAN.FIMANParameter.GBoo_Anbieter_OnVistaDe = chkOnvistaDe13.Checked
        FIMAN.FIMANParameter.GBoo_Anbieter_FinanzenNet = chkFinanzenNet14.Checked
        FIMANParameter.Parameter_speichern_Intraday_Anbieter(Sql_Server)
        Dim Anzahl_ret As Integer = 0
        ' Writes the primary provider (0–2) and the link parts held in globals to the "Intraday"
        ' section.
        Anzahl_ret = INIFile.Schreiben("Intraday", "Anbieter_Kennung", GInt_Anbieter_Kennung, 1)
        Anzahl_ret = INIFile.Schreiben("Intraday", "Update_Quelle", GInt_Update_Quelle, 1)
        Anzahl_ret = INIFile.Schreiben("Intraday", "Anbieter_Kurse_Link1", GStr_Anbieter_Kurse_Link1, 1)
        Anzahl_ret = INIFile.Schreiben("Intraday", "Anbieter_Kurse_Link2a", GStr_Anbieter_Kurse_Link2, 1)
        Anzahl_ret = INIFile.Schreiben("Intraday", "Anbieter_Kurse_Link3", GStr_Anbieter_Kurse_Link3, 1)
        Anzahl_ret = INIFile.Schreiben("Intraday", "Anbieter_Kurse_Link4", GStr_Anbieter_Kurse_Link4, 1)
        Anzahl_ret = INIFile.Schreiben("Intraday", "Anbieter_Kurse_Link5", GStr_Anbieter_Kurse_Link5, 1)
        Anzahl_ret = INIFile.Schreiben("Intraday", "Anbieter_Kurse_LinkEnde1", GStr_Anbieter_Kurse_LinkEnde1, 1)
        Anzahl_ret = INIFile.Schreiben("Intraday", "Anbieter_Kurse_LinkEnde2", GStr_Anbieter_Kurse_LinkEnde2, 1)
        Anzahl_ret = INIFile.Schreiben("Intraday", "Anbieter_Kurse_LinkEnde3", GStr_Anbieter_Kurse_LinkEnde3, 1)
        Anzahl_ret = INIFile.Schreiben("Intraday", "Anbieter_Kurse_LinkEnde4", GStr_Anbieter_Kurse_LinkEnde4, 1)
        Anzahl_ret = INIFile.Schreiben("Intraday", "Anbieter_Kurse_LinkEnde5", GStr_Anbieter_Kurse_LinkEnde5, 1)
    End Sub

    Private Sub Command2_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' OK saves exactly what Apply saves, then closes; keep both paths in step by calling the Apply
    ''' handler rather than copying it.
    ''' </summary>
    Private Sub Command3_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Befehl1_Click(sender, e)
        Me.Close()
    End Sub


    ''' <summary>
    ''' Runs on every close, including Cancel and OK, so the CheckBox1 state is written to the INI
    ''' file regardless of which button closed the form.
    ''' </summary>
    Private Sub Einstellungen_Anbieter_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Dim Wert_st As Boolean = CheckBox1.Checked
        Dim Anzahl_ret As Integer = INIFile.Schreiben("Assistenten", "AktienKurse_EinzelAbfrage_Anbieter", Wert_st, 4)
    End Sub

    Sub FarbenFestlegen()
        Me.DoubleBuffered = True
        Me.Opacity() = FIMANFarben.Opacity_auslesen()
        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Tablet_Einstellungen)
        FIMANFarben.SchriftanpassungenAlle(Me, FormArt.Tablet_Einstellungen)
        ' Overrides the fixed dark colour set in the designer with the colour for this form type.
        Panel1.BackColor = FIMANFarben.Tablet_Backcolor(FormArt.Tablet_Einstellungen)
        TabPage5.BackColor = FIMANFarben.Tablet_Backcolor(FormArt.Tablet_Einstellungen)
        ' Set after the general font adjustment so this label stays black on its yellow
        ' background.
        Label42.ForeColor = Color.Black
        FIMANFarben.ButtonAnpassung(btnAbbrechen, FormArt.Tablet_Einstellungen, True)
        FIMANFarben.ButtonAnpassung(btnOK, FormArt.Tablet_Einstellungen, True)
        FIMANFarben.ButtonAnpassung(btnUebernehmen, FormArt.Tablet_Einstellungen, True)
    End Sub

    Private Sub Einstellungen_Intraday_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Info_Zeile("INFO", "Einstellungen wurden aufgerufen", "", False)
            Dim Mandant_String As String = ""
            If GStr_Mandant_Name <> "" Then
                Mandant_String = "Mandant-" & GStr_Mandant_Name & "-"
            Else
                Mandant_String = ""
            End If
            Dim Sql_Server As SQLDatenbank = GSQLServer

            ' Parameters are reloaded first so the checkboxes below reflect the stored state, not
            ' values left in memory by an earlier visit.
            FIMAN.FIMANParameter.Parameter_laden_Intraday(Hauptmenue_MDIForm.NotifyIcon1, Sql_Server)
            chkBoerseFrankfurtDe8.Checked = FIMAN.FIMANParameter.GBoo_Anbieter_BoerseFrankfurtDe
            chkAktienBoerseDe9.Checked = FIMAN.FIMANParameter.GBoo_Anbieter_AktienBoerseDe
            chkCortalConsorsDe_Liste10.Checked = FIMAN.FIMANParameter.GBoo_Anbieter_CortalConsorsDe_Liste
            chkArivaDe_Indexes12.Checked = FIMAN.FIMANParameter.GBoo_Anbieter_ArivaDe_Indexes
            chkOnvistaDe13.Checked = FIMAN.FIMANParameter.GBoo_Anbieter_OnVistaDe
            chkFinanzenNet14.Checked = FIMAN.FIMANParameter.GBoo_Anbieter_FinanzenNet
            ' Only 0, 1 and 2 map to an option; any other stored value leaves all three unchecked.
            Select Case GInt_Anbieter_Kennung
                Case 0
                    Option30.Checked = True
                Case 1
                    Option31.Checked = True
                Case 2
                    Option32.Checked = True
            End Select
            ' Same section, key and last argument as the write in FormClosed, so the value
            ' round-trips between sessions.
            Dim Wert_st As Boolean = INIFile.Auslesen("Assistenten", "AktienKurse_EinzelAbfrage_Anbieter", False, 4)
            CheckBox1.Checked = Wert_st
            HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Einstellungen_Boerse_heute")
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_Intraday_Load", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' The primary provider global changes as soon as the option is clicked, before Apply or OK is
    ''' pressed.
    ''' </summary>
    Private Sub Option30_Click(sender As Object, e As EventArgs) Handles Option30.Click
        GInt_Anbieter_Kennung = 0
    End Sub

    Private Sub Option31_Click(sender As Object, e As EventArgs) Handles Option31.Click
        GInt_Anbieter_Kennung = 1
    End Sub

    Private Sub Option32_Click(sender As Object, e As EventArgs) Handles Option32.Click
        GInt_Anbieter_Kennung = 2
    End Sub

    Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_Einstellungen_Boerse_heute")
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        TabControl1.SelectedIndex = 4
    End Sub

    Private Sub Option12_CheckedChanged(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Colours are applied after InitializeComponent because they change controls created there.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        FarbenFestlegen()
    End Sub

    Private Sub Option15_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub chkBoerseFrankfurtDe8_Click(sender As Object, e As EventArgs) Handles chkBoerseFrankfurtDe8.Click
        ' Click fires after the user toggles the box, so the check also runs when unchecking;
        ' whenever it fails, the box always ends up cleared.
        If Datenschutz_Pruefung() = False Then
            Info_Zeile("Warnung", "Boerse-Frankfurt.de ist aktuell nicht stabil und wird nicht empfohlen", "", False)
            chkBoerseFrankfurtDe8.Checked = False
        End If
    End Sub

    Private Sub chkAktienBoerseDe9_Click(sender As Object, e As EventArgs) Handles chkAktienBoerseDe9.Click
        If Datenschutz_Pruefung() = False Then chkAktienBoerseDe9.Checked = False
    End Sub

    Private Sub chkCortalConsorsDe_Liste10_Click(sender As Object, e As EventArgs) Handles chkCortalConsorsDe_Liste10.Click
        If Datenschutz_Pruefung() = False Then chkCortalConsorsDe_Liste10.Checked = False
    End Sub

    Private Sub chkArivaDe_Indexes11_Click(sender As Object, e As EventArgs) Handles chkArivaDe_Indexes12.Click
        If Datenschutz_Pruefung() = False Then chkArivaDe_Indexes12.Checked = False
    End Sub

    Private Sub chkOnvistaDe13_Click(sender As Object, e As EventArgs) Handles chkOnvistaDe13.Click
        If Datenschutz_Pruefung() = False Then chkOnvistaDe13.Checked = False
    End Sub

    Private Sub chkFinanzenNet14_Click(sender As Object, e As EventArgs) Handles chkFinanzenNet14.Click
        If Datenschutz_Pruefung() = False Then chkFinanzenNet14.Checked = False
    End Sub

    Private Sub BtnOeffnungszeiten_Click(sender As Object, e As EventArgs) Handles BtnOeffnungszeiten.Click
        Einstellungen_Modul.BoersenOeffnungszeiten_aufrufen()
    End Sub
End Class
