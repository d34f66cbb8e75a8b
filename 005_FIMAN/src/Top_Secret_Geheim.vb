' Provides a hidden administration window for producing license files and encrypted license keys,
' and for switching demo, administrator and error-search settings. Ribbon buttons hide all three
' panels through Module_ausblenden and then show one, so only one task panel is visible at a time.
' The folder chosen in the directory panel enables the license-file button, which writes a text
' file whose name and header lines depend on the global GEnu_PROGRAMM_VERSION. The key panel joins
' CodeWandeln-converted fields into one string and encrypts it into TextBox2. Window coordinates
' are loaded on Load and saved on FormClosing under the same "TS" key.
Imports FIMANFassade
Imports FIMAN_Professional
Imports HBCINet.Helper


Public Class Top_Secret_Geheim


    ''' <summary>
    ''' Saves under "TS", the same key Load reads, so the window reopens where it was closed.
    ''' </summary>
    Private Sub Top_Secret_Geheim_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '-----------------------------------------------------
        ' Koordinaten des Fensters merken 
        '-----------------------------------------------------

        Fenster_Koordinaten_speichern("TS", Me)
    End Sub


#Region "FARBEN"

    ''' <summary>
    ''' Applies the shared appearance settings to this form; it is called from the constructor,
    ''' after InitializeComponent, because the buttons, ribbon and Text1 must already exist.
    ''' </summary>
    Sub FarbenFestlegen()

        ' Double buffering reduces flicker when the styled controls repaint.
        Me.DoubleBuffered = True
        Opacity = Opacity_auslesen()

        HintergrundAnpassungForm(Me, FormArt.Fenster_Groesse_Allgemein)
        SchriftanpassungenAlle(Me, FormArt.Fenster_Groesse_Allgemein)

        ButtonAnpassung(btnLizenzSichern, FormArt.Fenster_Groesse_Allgemein, False)
        ButtonAnpassung(btnLizenzKeyErstellen, FormArt.Fenster_Groesse_Allgemein, False)

        ButtonAnpassung(btnLizenzSichern, FormArt.Fenster_Groesse_Allgemein, False)
        ButtonAnpassung(btnLizenzKeyErstellen, FormArt.Fenster_Groesse_Allgemein, False)

        RibbonAnpassung(Ribbon1, False, False, 200)
        Tablet_TextBox(Text1, FormArt.Fenster_Groesse_Allgemein, 1000)

        ButtonAnpassung(BtnDirectoryPath, FormArt.Fenster_Groesse_Allgemein, False)
    End Sub
#End Region

    ''' <summary>
    ''' Restores the saved position and mirrors the current demo and administrator globals into the
    ''' two check boxes, so RbModul_Click writes back unchanged values unless the user edits them.
    ''' </summary>
    Private Sub Top_Secret_Geheim_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Info_Zeile("DEBUG", "--- TopSecret wurde aufgerufen ---", "", False)

        ' A failure to restore coordinates is reported but does not stop the form from loading;
        ' the window then keeps its designer position and size.
        Try
            Fenster_Koordinaten_laden("TS", Me, Me.Width, Me.Height)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "KOORD_TopSecretGeheim", ex, ex.Message, True, True, False)
        End Try

        SSCheck2.Checked = GBoo_ts_demo
        SSCheck3.Checked = GBoo_Administrator_Zugriff

    End Sub

    ''' <summary>
    ''' Hides every task panel; each ribbon handler calls this before making its own panel visible.
    ''' </summary>
    Sub Module_ausblenden()
        'Module nicht sichtbar machen
        PanAllgemein.Visible = False
        PanVerzeichniswahl.Visible = False
        PanLizenzeingabe.Visible = False
    End Sub

    ''' <summary>
    ''' The save button is enabled only while Pfad_Test accepts the typed or selected folder, so
    ''' Button1_Click normally runs with a directory that passed this check.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtVerzeichnis.TextChanged

        If Pfad_Test(TxtVerzeichnis.Text, False) Then
            btnLizenzSichern.Enabled = True
        Else
            btnLizenzSichern.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Writes the license file: a fixed "LIZENZ" line, a fixed second line, a version description
    ''' line, the CodeWandeln form of a version string, and finally the CodeWandeln form of the date
    ''' shown in DateTimePicker1.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLizenzSichern.Click
        'Lizenz-File erstellen
        Dim s_ablaufdatum As String
        Dim s_verzeichnis As String
        Dim s_dateiname As String
        Dim s_datensatz As String
        Dim s_lizenzdatum As String
        Dim s_Text As String
        Dim i_FileNummer As Integer


        ' Takes the picker's display text, so the date format follows the control's format
        ' setting, unlike the key button, which formats explicitly as dd.MM.yyyy.
        s_lizenzdatum = DateTimePicker1.Text


        s_Text = ""

        Agenten_Speak("Lizenz", "Lizenz-File wird erstellt !", True, True, AgentenSpeakIcons.None)

        ' Lizenz-File in Verzeichnis erstellen 

        Dim s_datei_name As String = ""

        ' Selects the base file name from the program version; if no branch matches, the name
        ' stays empty and the file becomes just ".FIM" in the chosen folder.
        If GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.FIMAN_STANDARD Or GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.FIMAN_LIGHT Or GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.FIMAN_PROFESSIONAL_7 Then
            s_datei_name = "LIZENZ5"
        ElseIf GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.KALKMAN Then
            s_datei_name = "LIZ_KM5"
        ElseIf GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.PROJEKTMANAGER Then
            s_datei_name = "LIZ_PM5"
        ElseIf GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.KUNDENDIENSTMANAGER Then
            s_datei_name = "LIZ_KD5"
        ElseIf GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.HAUSMANAGER Then
            s_datei_name = "LIZ_HM5"
        ElseIf GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.FIMAN_PROFESSIONAL_2004 Then
            s_datei_name = "LICENCE7"
        ElseIf GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.FIMAN_BOERSE_2004 Then
            s_datei_name = "LICENCE7B"
        ElseIf GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.FIMAN_MONEY_2004 Then
            s_datei_name = "LICENCE7M"

        ElseIf GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.FIMAN_BOERSE_LIGHT_2005 Then
            s_datei_name = "LICENCE8L"

        ElseIf GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.FIMAN_PROFESSIONAL_2007 Then
            s_datei_name = "LICENCE9P"

        End If

        s_verzeichnis = TxtVerzeichnis.Text
        ' Adds a trailing backslash when missing, so "C:\Lizenz" plus "LIZENZ5" gives
        ' "C:\Lizenz\LIZENZ5.FIM".
        If Helper.RightS(s_verzeichnis, 1) <> "\" Then
            s_verzeichnis = s_verzeichnis & "\"
        End If
        s_dateiname = s_verzeichnis & s_datei_name & ".FIM"

        Dim s_FileName As String

        i_FileNummer = FreeFile()
        s_FileName = s_dateiname
        FileClose(i_FileNummer)

        ' Output mode creates the file or replaces an existing one with the same name.
        FileOpen(i_FileNummer, s_FileName, OpenMode.Output, OpenAccess.Write)

        ' The file is locked for the duration of the writes and unlocked just before closing.
        Lock(i_FileNummer)
        PrintLine(i_FileNummer, "LIZENZ")
        PrintLine(i_FileNummer, "24.04.22.2061")

        ' Each version branch here mirrors the file-name branch above; adding a version means
        ' extending both chains.
        If GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.FIMAN_STANDARD Or
            GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.FIMAN_LIGHT Or
            GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.FIMAN_PROFESSIONAL_7 Then

            PrintLine(i_FileNummer, "Lizenz-File für FInanzMANager, Version: 5.01")
            s_ablaufdatum = CodeWandeln("FInanzMANager V 5.01-1996", True)   ' bei jeder Lizenz anpassen
        ElseIf GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.KALKMAN Then
            PrintLine(i_FileNummer, "Lizenz-File für FInanzMANager, Version: 5.01")
            s_ablaufdatum = CodeWandeln("KALKulationsMANager V 5.01-1996", True)   ' bei jeder Lizenz anpassen
        ElseIf GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.PROJEKTMANAGER Then
            PrintLine(i_FileNummer, "Lizenz-File für FInanzMANager, Version: 5.01")
            s_ablaufdatum = CodeWandeln("ProjektMANager V 5.01-1996", True)   ' bei jeder Lizenz anpassen
        ElseIf GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.KUNDENDIENSTMANAGER Then
            PrintLine(i_FileNummer, "Lizenz-File für FInanzMANager, Version: 5.01")
            s_ablaufdatum = CodeWandeln("KUNDendienstMANager V 5.01-1996", True)   ' bei jeder Lizenz anpassen
        ElseIf GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.HAUSMANAGER Then
            PrintLine(i_FileNummer, "Lizenz-File für FInanzMANager, Version: 5.01")
            s_ablaufdatum = CodeWandeln("HausMANager V 5.01-1996", True)   ' bei jeder Lizenz anpassen
        ElseIf GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.FIMAN_PROFESSIONAL_2004 Then
            PrintLine(i_FileNummer, "Lizenz-File für FIMAN, Version: 7.01")
            s_ablaufdatum = CodeWandeln("FIMAN V 7.01-2000", True)   ' bei jeder Lizenz anpassen
        ElseIf GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.FIMAN_BOERSE_2004 Then
            PrintLine(i_FileNummer, "Lizenz-File für FIMAN, Version: 7.01")
            s_ablaufdatum = CodeWandeln("FIMAN V 7.01-BÖRSE", True)   ' bei jeder Lizenz anpassen
        ElseIf GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.FIMAN_MONEY_2004 Then
            PrintLine(i_FileNummer, "Lizenz-File für FIMAN, Version: 7.07")
            s_ablaufdatum = CodeWandeln("FIMAN V 7.07-MONEY", True)   ' bei jeder Lizenz anpassen
        ElseIf GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.FIMAN_BOERSE_LIGHT_2005 Then
            PrintLine(i_FileNummer, "Lizenz-File für FIMAN, Version: 8.09")
            s_ablaufdatum = CodeWandeln("FIMAN V 8.09-BÖRSE-LIGHT", True)   ' bei jeder Lizenz anpassen
        ElseIf GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.FIMAN_PROFESSIONAL_2007 Then
            PrintLine(i_FileNummer, "Lizenz-File für FIMAN, Version: 9.00")
            s_ablaufdatum = CodeWandeln("FIMAN V 9.00-PRO", True)   ' bei jeder Lizenz anpassen 
        End If

        PrintLine(i_FileNummer, s_ablaufdatum)
        s_datensatz = CodeWandeln(s_lizenzdatum, True)
        ' Print rather than PrintLine, so the coded date is the last content and no line break
        ' follows it.
        Print(i_FileNummer, s_datensatz)

        Unlock(i_FileNummer)
        FileClose(i_FileNummer)

        Agenten_Speak("Lizenz", "Lizenz-File ist erstellt !", True, True, AgentenSpeakIcons.None)

    End Sub

    ''' <summary>
    ''' Builds the plain key text as four parts: the coded date from DateTimePicker2, the coded
    ''' TextBox3 and TextBox4 values, each followed by a line break, and a coded flag string without
    ''' a trailing break.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLizenzKeyErstellen.Click
        Dim s_quertable As String = ""
        Dim s_KEYSTRING As System.String
        Dim s_einzeldaten As System.String

        s_einzeldaten = "0"
        Dim s_filialen As String, s_mitarbeiter As String, s_pcs As String, s_konten As String

        s_filialen = "0"
        s_mitarbeiter = "0"
        s_pcs = "0"
        s_konten = "0"


        Try

            s_quertable = CodeWandeln(Format(DateTimePicker2.Value, "dd.MM.yyyy"), True) + Help.NewLine()
            s_quertable = s_quertable + CodeWandeln(TextBox3.Text.ToString, True) + Help.NewLine()
            s_quertable = s_quertable + CodeWandeln(TextBox4.Text.ToString, True) + Help.NewLine()

            ' The flags form four characters in the order CheckBox3, CheckBox2, CheckBox1,
            ' CheckBox4; for example only CheckBox3 and CheckBox4 checked gives "1001".
            If CheckBox3.Checked Then s_einzeldaten = "1"
            If CheckBox2.Checked Then s_filialen = "1"
            If CheckBox1.Checked Then s_mitarbeiter = "1"
            If CheckBox4.Checked Then s_pcs = "1"

            s_quertable = s_quertable & CodeWandeln(s_einzeldaten & s_filialen & s_mitarbeiter & s_pcs, True)
            ' pcid  u. kontonummer, filialen, mitarbeiter, pcanmeldungen

            ' Verschlüsselung

            s_KEYSTRING = "FIMAN"
            ' The Simple3Des instance is built from a fixed key string, so the same input always
            ' yields a key that the matching decryption with that string can read back.
            Dim key3Des As New Simple3Des(s_KEYSTRING)

            'Verschlüsselung

            TextBox2.Text = key3Des.EncryptData(s_quertable)
        Catch ex As Exception
            ' On an error the message is shown and TextBox2 keeps its previous text, yet it is
            ' still made visible below.
            Fehler.Anzeige("ERROR", "Top_Secret_Geheim:KeyErstellen", ex, ex.Message, True, True, False)
        End Try
        TextBox2.Visible = True


    End Sub

    ''' <summary>
    ''' Initializes the designer controls first, then applies colors and fonts, which need those
    ''' controls.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FarbenFestlegen()

    End Sub


    ''' <summary>
    ''' Copies the administrator check box to its global every time, but changes the demo globals
    ''' only when SSCheck2 is checked; unchecking it leaves GEnu_Demo and GBoo_ts_demo as they were.
    ''' The window then closes.
    ''' </summary>
    Private Sub RbModul_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RbModul.Click

        GBoo_Administrator_Zugriff = SSCheck3.Checked
        If SSCheck2.Checked Then
            GEnu_Demo = ENUM_DEMO_STATUS.STATUS0VOLLVERSION
            GBoo_ts_demo = SSCheck2.Checked
        End If

        Close()

    End Sub

    Private Sub RbAllgemein_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbAllgemein.Click
        Module_ausblenden()
        PanAllgemein.Visible = True

    End Sub

    ''' <summary>
    ''' Sets the global error-search number from Text1 before loading the error-correction display;
    ''' text that is not an integer, such as "abc", gives 1, while "5" gives 5 and "0" stays 0.
    ''' </summary>
    Private Sub RbFehlerkorrektur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbFehlerkorrektur.Click
        Dim i_wert As Integer
        If Not Integer.TryParse(Text1.Text, i_wert) Then
            GInt_Fehler_Suche = 1
        Else
            GInt_Fehler_Suche = i_wert
        End If
        Call FehlerKorrektur_Anzeige_Laden()

    End Sub

    Private Sub RbLizenzFileErstellen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbLizenzFileErstellen.Click
        Module_ausblenden()
        PanVerzeichniswahl.Visible = True
    End Sub

    Private Sub RbLizenzkeyErstellen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbLizenzkeyErstellen.Click
        Module_ausblenden()
        PanLizenzeingabe.Visible = True
    End Sub

    ''' <summary>
    ''' Lets the user pick a folder, which is written into TxtVerzeichnis and thereby runs the path
    ''' check that enables the save button.
    ''' </summary>
    Private Sub BtnDirectoryPath_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnDirectoryPath.Click
        Helper.Pfad_anzeigen_nach_Auswahl(FolderBrowserDialog1, TxtVerzeichnis)

    End Sub
End Class
