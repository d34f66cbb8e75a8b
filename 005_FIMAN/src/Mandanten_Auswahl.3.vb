' Lets the user pick a client from up to eight slots in MandantListe, shows that client's details
' and database settings, lists its existing booking-year folders, and then loads it or starts
' creating a year. At load, slot 0 becomes current: Mandant_List sets GMandant and loads its
' database parameters, and Mandanten_auflisten rebuilds both client lists and redisplays the first
' slot through BenutzerAnzeige_Profi and Jahr_Exist. Changing the year in Text5 decides whether
' Button4 (load) or Button3 (create) is enabled, depending on whether that year's folder exists.
' Mandant_laden hides the form, resolves the data path and opens the database, then closes the
' form on success or shows it again. The methods share MInt_aendern, GInt_Mandanten_NR,
' MandantListe and MStr_Jahre, and every list refresh makes slot 0 the current one again.
Imports System.Data.Odbc

Imports System.IO
Imports ObteNix
Imports System.Security.AccessControl
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.IO.File


Partial Public Class Mandanten_Auswahl
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Year folder names in the same order as LbJahreProfi, filled by Jahr_Exist from index 1
    ''' upward, so list position i is stored at index i + 1 and index 0 is not written there.
    ''' </summary>
    Public MStr_Jahre(50) As String
    ''' <summary>
    ''' Read from the INI at load. In Mandant_laden, False takes name and path from the labels and
    ''' the year from nudJahr, and True takes them from the text boxes and Text5.
    ''' </summary>
    Public MBoo_Mandanten_Profil As Boolean = False
    Public MInt_AnfaengerMenueNummer As Integer = 0
    Dim MListBoxItem As ListBoxItem
    Dim dt As DateTime

    Private Sub Mandanten_Auswahl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Try
                ' Has its own Try so that a failure to restore the window position is reported but
                ' the rest of the load still runs.
                FIMANKoordinaten.Fenster_Koordinaten_laden("NetProMandantenAuswahl", Me, Me.Width, Me.Height)
            Catch ex As Exception
                Call Fehler.Anzeige("ERROR", "Mandanten_Auswahl:Load_KOORD_MandantenAuswahl", ex, ex.Message, True, True, False)
            End Try

            HelperModul.Info_Zeile("INFO", "Mandanten auswählen", "", False)
            Me.TopMost = True

            'Vorbereitung der SQL-Verbindung
            MSQLServer_aendern = New SQLDatenbank()
            Dim LStr_MandantName As String

            ' Slot 0 is displayed first. It must be set before Mandant_List and Jahr_Exist, which
            ' index MandantListe with it.
            GInt_Mandanten_NR = 0

            Mandant_List(GInt_Mandanten_NR)
            Call Mandanten_auflisten()
            ' Format(Now, "yyyy") gives the four-digit current year and Val turns it into a
            ' number. A change of value raises ValueChanged, so Text5_TextChanged sets Button3 and
            ' Button4 for it.
            Text5.Value = Val(Format(Now, "yyyy"))
            nudJahr.Value = Val(Format(Now, "yyyy"))
            LStr_MandantName = Trim$(MandantListe(GInt_Mandanten_NR).MANDANTEN_PFAD)
            Call Jahr_Exist(LStr_MandantName, MandantListe(GInt_Mandanten_NR).MANDANTEN_NAME)
            ' Defaults to False when the key is missing, so the label-based path in Mandant_laden
            ' is used.
            MBoo_Mandanten_Profil = INIFile.Auslesen("Allgemein", "Mandanten_Profil", False, 0)


            MInt_AnfaengerMenueNummer = 1
            Call BenutzerModul_Anzeige(MInt_AnfaengerMenueNummer)
            Mandanten_Profil_auswaehlen()

            Me.HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Benutzer_anlegen")

        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Mandanten_Auswahl:Load", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' The slot's path and name are combined into GMandant.Datenpfad first, because the INI file
    ''' name is derived from GMandant in the next step. The database parameters then loaded into
    ''' MSQLServer are what Mandant_anzeigen shows.
    ''' </summary>
    Private Sub Mandant_List(ByVal LInt_Aendern As Integer)
        'Diese Routine dient als Fassade zwischen den alten  und neuen DB-Routinen

        GMandant.Datenpfad = QualifyPath(QualifyPath(Trim$(MandantListe(LInt_Aendern).MANDANTEN_PFAD)) & Trim$(MandantListe(LInt_Aendern).MANDANTEN_NAME))
        GMandant.Name = MandantListe(LInt_Aendern).MANDANTEN_NAME

        Dim LStr_DatenBank_INI As String = INI.INI_Mandanten_Namen(GMandant) ' Pfad + Dateiname für INI
        'Parameter laden inkl. MSQLServer mit den IniWerten belegen!
        MSQLServer = FIMANParameter.Parameter_Datenbanken_laden(LStr_DatenBank_INI, NotifyIcon1)

        Mandant_anzeigen(LInt_Aendern, MSQLServer)
    End Sub

    '------------------------------------------------------ Mandant_anzeigen ----------------------------
    Public Sub Mandant_anzeigen(LInt_aendern As Integer, LSQLServer As SQLDatenbank)
        Try
            ' The shown values come from FIMANMandant.Mandant_laden for the index, not from
            ' MandantListe directly. Both the editable text boxes and the read-only labels receive
            ' the same name, path and note.
            Dim LMandant As Mandant_Stamm = FIMANMandant.Mandant_laden(LInt_aendern)

            TxtBenutzer.Text = Trim$(LMandant.MANDANTEN_NAME)
            TxtPfad.Text = Trim$(LMandant.MANDANTEN_PFAD)
            TxtAnmerkungen.Text = LMandant.MANDANTEN_ZUSATZINFO
            lblBenutzername.Text = Trim$(LMandant.MANDANTEN_NAME)
            lblPfad.Text = Trim$(LMandant.MANDANTEN_PFAD)
            lblAnmerkungen.Text = LMandant.MANDANTEN_ZUSATZINFO

            ' Only a name of Nothing skips this block. An empty name still gets a data path and
            ' the database labels.
            If IsNothing(LMandant.MANDANTEN_NAME) = False Then
                GMandant.Datenpfad = QualifyPath(QualifyPath(Trim$(LMandant.MANDANTEN_PFAD)) & Trim$(LMandant.MANDANTEN_NAME))

                Dim LStr_Verzeichnis As String = "Mandant-" & Trim$(LMandant.MANDANTEN_NAME) & "-"

                lblDatenbankArt.Text = DatenbankArt(LSQLServer.SQLDatenbankFormat)
                ' Server and database labels are cleared first, so a format outside 1, 2 and 5
                ' leaves them empty. The security checkbox and the user and password labels keep
                ' whatever the previous client set.
                lblDatenbankServer.Text = ""
                lblDatenbankName.Text = ""

                Select Case LSQLServer.SQLDatenbankFormat
                    ' Formats 1 and 2 show a server connection: server name, database name,
                    ' integrated security, user and password.
                    Case 1, 2
                        lblDatenbankServer.Text = LSQLServer.SQLServerName

                        lblDatenbankName.Text = LSQLServer.SQLServerDatabaseName
                        chkSQLServerintegrierteSicherheit.Checked = LSQLServer.SQLServerintegrierteSicherheit
                        lblSQLServerUsername.Text = LSQLServer.SQLServerUsername
                        lblSQLServerUserPW.Text = LSQLServer.SQLServerUserPW
                    ' Format 5 shows a file instead. The folder goes into the server label and
                    ' ".SDF" is appended to the file name, so "Alpha" is shown as "Alpha.SDF".
                    Case 5
                        lblDatenbankServer.Text = LSQLServer.DateiPfad
                        lblDatenbankName.Text = LSQLServer.Dateiname & ".SDF"
                        chkSQLServerintegrierteSicherheit.Checked = False
                        lblSQLServerUsername.Text = LSQLServer.SQLServerUsername
                        lblSQLServerUserPW.Text = LSQLServer.SQLServerUserPW
                    Case Else
                End Select
            End If

        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Mandant_anzeigen", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub List1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LbMandantenProfi.Click
        BenutzerAnzeige_Profi()
    End Sub

    Sub BenutzerAnzeige_Profi()
        Try
            ' The two flags make sure the change and delete buttons are enabled only once per list
            ' refresh. Mandanten_auflisten clears the flags and disables the buttons again.
            If MBoo_Menue_aendern_hinzugefuegt = False Then
                BtnProfiAendern.Enabled = True
                MBoo_Menue_aendern_hinzugefuegt = True
            End If
            If MBoo_Menue_loeschen_hinzugefuegt = False Then
                BtnProfiLoeschen.Enabled = True
                MBoo_Menue_loeschen_hinzugefuegt = True
            End If

            ' The list shows slots 0 to 7, so the list position is the slot in MandantListe.
            MInt_aendern = LbMandantenProfi.SelectedIndex
            ' Both the edit slot and the current client number follow the selection, and
            ' Mandanten_loeschen checks one and removes by the other.
            GInt_Mandanten_NR = LbMandantenProfi.SelectedIndex
            Mandant_List(MInt_aendern)

            Dim LStr_MandantName As String = Trim$(MandantListe(MInt_aendern).MANDANTEN_PFAD)
            Call Jahr_Exist(LStr_MandantName, MandantListe(MInt_aendern).MANDANTEN_NAME)

            Label9.Text = MandantListe(MInt_aendern).MANDANTEN_NAME
            ' Setting 1900 first forces a real value change, so ValueChanged fires even when the
            ' year was already current. This re-checks Button3 and Button4 for the newly shown
            ' client, whose name and path Mandant_anzeigen has just placed in the text boxes.
            Text5.Value = 1900
            Text5.Value = Val(Format(Now, "yyyy"))

            btnWeiterAssistent.Enabled = True
            PanProfiMandantAnzeigen.Visible = True
            PanProfiMandantInfo.Visible = False

            ' The path and name are joined with a single backslash. For example, "D:\Fiman" and
            ' "Alpha" give "D:\Fiman\Alpha". If the client folder is not found, a hint appears and
            ' the wizard cannot continue.
            Dim PfadZurDatei As String = LStr_MandantName & "\" & MandantListe(MInt_aendern).MANDANTEN_NAME

            If Pfad_Test(PfadZurDatei, False) = False Then
                PfadInfo.Visible = True
                btnWeiterAssistent.Enabled = False
            Else
                PfadInfo.Visible = False
                btnWeiterAssistent.Enabled = True
            End If

        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "BenutzerAnzeige_Profi", ex, ex.Message, True, True, False)
        End Try

    End Sub
    Private Sub Mandanten_auflisten()
        Try
            Dim LStr_Path As String
            ' The list is read back from storage each time, so edits and deletions appear only
            ' after they have been saved.
            Call Mandantenliste_laden()

            LbMandantenProfi.Items.Clear()

            LvBenutzer.Items.Clear()
            Dim intZaehler As Integer
            Dim LInt_MandantList As Integer = -1

            ' Exactly eight slots, 0 to 7, are shown, empty ones included, so a list position
            ' equals a slot number in MandantListe.
            For intZaehler = 0 To 7
                Dim LStr_Mandanten_Name = Helper.Trim(MandantListe(intZaehler).MANDANTEN_NAME)

                If LStr_Mandanten_Name = "" Then
                    LStr_Mandanten_Name = "<-nicht festgelegt->"
                    ' Reset for each empty slot so that its list item gets -1 as its tag rather
                    ' than the previous slot's number.
                    LInt_MandantList = -1
                Else
                    LInt_MandantList = intZaehler
                End If
                LbMandantenProfi.Items.Add(LStr_Mandanten_Name)

                Dim lvitem As ListViewItem = New System.Windows.Forms.ListViewItem(LStr_Mandanten_Name)

                lvitem.ToolTipText = Helper.Trim(MandantListe(intZaehler).MANDANTEN_ZUSATZINFO)
                If LStr_Mandanten_Name = "<-nicht festgelegt->" Then
                    lvitem.ForeColor = Color.Red
                End If

                ' The tag holds the slot number for a used slot and -1 for an empty one.
                lvitem.Tag = LInt_MandantList

                LvBenutzer.Items.Add(lvitem)

            Next intZaehler
            ' The continue panel needs at least one created client, as counted by
            ' GInt_neue_Mandanten.
            If GInt_neue_Mandanten < 1 Then
                PanFortsetzenMetro.Enabled = False
            Else
                PanFortsetzenMetro.Enabled = True
            End If
            ' With an empty path, Jahr_Exist builds "\" & name & "\", which is relative to the
            ' current drive's root. BenutzerAnzeige_Profi then refills the year lists with the
            ' slot's real path.
            LStr_Path = ""
            Call Jahr_Exist(LStr_Path, MandantListe(GInt_Mandanten_NR).MANDANTEN_NAME)

            btnLoeschen.Enabled = False
            PanEinsteigerBenutzeranzeige.Visible = False
            btnWeiter.Enabled = False
            MBoo_Menue_aendern2_hinzugefuegt = False
            MBoo_Menue_loeschen2_hinzugefuegt = False

            BtnProfiAendern.Enabled = False
            BtnProfiLoeschen.Enabled = False

            btnWeiterAssistent.Enabled = False
            PanProfiMandantInfo.Visible = False

            ' Cleared here so that the following BenutzerAnzeige_Profi call enables the change and
            ' delete buttons again.
            MBoo_Menue_aendern_hinzugefuegt = False
            MBoo_Menue_loeschen_hinzugefuegt = False
            ' The loop always adds eight items, so slot 0 is selected and displayed. This sets
            ' GInt_Mandanten_NR and MInt_aendern back to 0 after every refresh.
            If LbMandantenProfi.Items.Count > 0 Then
                LbMandantenProfi.SelectedIndex = 0
                BenutzerAnzeige_Profi()
            End If
            If LvBenutzer.Items.Count > 0 Then
                LvBenutzer.Select()
                ' The beginner view also starts from slot 0.
                MInt_aendern = 0
                BenutzerAnzeige_Einsteiger()
            End If

        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Mandanten_auflisten", ex, ex.Message, True, True, False)
        End Try

    End Sub

    Public Sub Jahr_Exist(LStr_PfadName As String, LStr_MandantName As String)
        Try
            Dim LInt_x As Integer
            Dim Str1 As String
            Dim Str2 As String
            Dim LStr_Path As String

            ' A trailing backslash is added to each part only when it is missing. For example,
            ' "D:\Fiman" and "Alpha" give "D:\Fiman\Alpha\", and the year folder name is appended
            ' to that.
            If RightS(LStr_PfadName, 1) <> "\" Then
                Str1 = LStr_PfadName & "\"
            Else
                Str1 = LStr_PfadName
            End If

            If RightS(LStr_MandantName, 1) <> "\" Then
                Str2 = LStr_MandantName & "\"
            Else
                Str2 = LStr_MandantName
            End If

            LStr_Path = Str1 & Str2
            'Hier muss getestet werden ob das Jahr als Ordner existiert.

            LbJahreProfi.Items.Clear()
            LbBuchungsjahre.Items.Clear()

            ' The count doubles as the write index into MStr_Jahre. It is incremented before
            ' storing, so the first year found lands at index 1.
            MInt_Jahr_Anzahl = 0
            ' Indexes run from GInt_MAX_Buchungs_Jahre down to 0. Only existing folders are
            ' listed, and at most CInt_Jahr_Max of them, in that order.
            For LInt_x = GInt_MAX_Buchungs_Jahre To 0 Step -1
                If System.IO.Directory.Exists(LStr_Path & FStr_Jahr(LInt_x)) = True Then
                    If MInt_Jahr_Anzahl < CInt_Jahr_Max Then
                        ' An error while adding one year is ignored, and the scan goes on with the
                        ' next index.
                        Try
                            LbJahreProfi.Items.Add(FStr_Jahr(LInt_x))
                            LbBuchungsjahre.Items.Add(FStr_Jahr(LInt_x))
                            MInt_Jahr_Anzahl += 1
                            MStr_Jahre(MInt_Jahr_Anzahl) = FStr_Jahr(LInt_x)
                        Catch ex As Exception
                        End Try
                    End If

                End If
            Next LInt_x

        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Jahr_Exist", ex, ex.Message, True, True, False)
        End Try

    End Sub

    Private Sub Mandanten_anlegen()

        ' A new client can be created only while the counter is below 7. Otherwise a message names
        ' the limit of 7.
        If GInt_neue_Mandanten < 7 Then
            Try
                'Hier wird der Benutzer anlegen-Assistent aufgerufen'
                HelperModul.Info_Zeile("INFO", "Mandanten anlegen", "", False)
                ' The wizard runs modally, so the reload of MInt_Mandant_Nr and the list refresh
                ' happen only after it closes.
                Mandanten_anlegen_Assistent.ShowDialog()

                Mandant_List(MInt_Mandant_Nr)
                Call Mandanten_auflisten()

            Catch ex As Exception
                Call Fehler.Anzeige("ERROR", "Mandanten_Auswahl_Command1", ex, ex.Message, True, True, False)
            End Try
        Else
            HelperModul.Agenten_Speak("Benutzer", "Die max. Anzahl von Benutzern (" & Str(7) & ") ist erreicht.", True, True, AgentenSpeakIcons.Information)
        End If

    End Sub

    Private Sub befehl8_Click()
        Try
            ' The edits are written into the selected slot and saved before the display is
            ' refreshed, since the refresh reads the list back from the settings.
            MandantListe(MInt_aendern).MANDANTEN_NAME = Trim$(TxtBenutzer.Text)
            MandantListe(MInt_aendern).MANDANTEN_PFAD = Trim$(TxtPfad.Text)
            MandantListe(MInt_aendern).MANDANTEN_ZUSATZINFO = Trim$(TxtAnmerkungen.Text)
            MBoo_Save = False
            Mandantenliste_speichern()
            'Änderung durchführen
            Mandant_List(MInt_aendern)
            Call Mandanten_auflisten()
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Mandaten_Auswahl_befehl8_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub Mandanten_loeschen()
        Try

            ' The first confirmation is asked before the slot is checked.
            Dim LInt_MsgBox As Integer = MsgBox("Wollen Sie wirklich diesen Mandanten löschen?", MsgBoxStyle.YesNo, "Benuterverwaltung")
            ' Without a valid client number or a client in the slot nothing is deleted, even after the user has confirmed.
            If GInt_Mandanten_NR < 0 OrElse Helper.Trim(MandantListe(MInt_aendern).MANDANTEN_NAME) = "" Then

            ElseIf LInt_MsgBox = vbYes Then
                ' Yes deletes the client folder before removing the entry. No removes only the
                ' list entry and leaves the files in place.
                LInt_MsgBox = MsgBox("Sollen die Dateien für diesen Mandanten auch gelöscht werden?", MsgBoxStyle.YesNo, "Benuterverwaltung")
                If LInt_MsgBox = vbYes Then
                    Dim LStr_Pfad As String = QualifyPath(QualifyPath(Trim$(MandantListe(MInt_aendern).MANDANTEN_PFAD)) & _
                                                          Helper.Trim(MandantListe(MInt_aendern).MANDANTEN_NAME))

                    Try
                        ' Deletes recursively, including all year folders. If this throws, the
                        ' list entry is kept unless the user agrees in the follow-up question.
                        System.IO.Directory.Delete(LStr_Pfad, True)
                        Mandanten_aus_Liste_loeschen()
                    Catch ex As Exception
                        Call Mandantenauswahl_Fehler_auflisten("Das Verzeichnis " & LStr_Pfad & " konnte nicht gelöscht werden.")
                        Call Fehler.Anzeige("ERROR", "Mandaten_Auswahl:Mandanten_loeschen:Verzeichnis_loeschen", ex, ex.Message, True, True, False)
                        LInt_MsgBox = MsgBox("Soll der Mandant trotzdem aus der Liste entfernt werden ?", MsgBoxStyle.YesNo, "Benuterverwaltung")
                        If LInt_MsgBox = vbYes Then
                            Mandanten_aus_Liste_loeschen()
                        End If
                    End Try

                Else
                    Mandanten_aus_Liste_loeschen()
                End If
            End If

        Catch ex As Exception
            Call Mandantenauswahl_Fehler_auflisten(ex)
            Call Fehler.Anzeige("ERROR", "Mandanten_loeschen", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the entry at GInt_Mandanten_NR, not at MInt_aendern, by shifting every later entry
    ''' down one place. For example, deleting slot 2 copies 3 to 2 and so on up to 8 to 7, which
    ''' reads index 8.
    ''' </summary>
    Public Sub Mandanten_aus_Liste_loeschen()
        Dim Mandanten_Stamm_Tmp As Mandant_Stamm
        Dim I As Integer

        With Mandanten_Stamm_Tmp
            .MANDANTEN_PFAD = ""
            .MANDANTEN_NAME = ""
            .MANDANTEN_ZUSATZINFO = ""
        End With
        '-------------------------------------------------- Mandanten_loeschen ----------------------------
        For I = GInt_Mandanten_NR To 7
            MandantListe(I) = MandantListe((I + 1))
        Next I

        MandantListe(I) = Mandanten_Stamm_Tmp
        ' The current number moves back one, with 0 as the lowest value. Deleting slot 0 gives -1,
        ' which is raised to 0. The following refresh sets it to the selection again.
        GInt_Mandanten_NR = GInt_Mandanten_NR - 1
        If GInt_Mandanten_NR < 0 Then
            GInt_Mandanten_NR = 0
        End If

        ' Keeps the creation limit in Mandanten_anlegen in step with the removed client.
        GInt_neue_Mandanten = GInt_neue_Mandanten - 1
        Call Mandantenliste_speichern()
        Call Mandanten_auflisten()
    End Sub
    '------------------------------------------------------- Mandanten Auswahl abbrechen ----------------------------
    Private Sub Modul_beenden()
        ' Resets the creation flag and mAbbruch before the form closes.
        GBoo_Mandanten_Anlegen = False
        mAbbruch = False
        Me.Close()
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWeiterAssistent.Click
        ' In the accounting mode the year panel opens first, after its buttons are re-checked for
        ' the current Text5 value. Otherwise the client is loaded right away with the current
        ' year.
        If GBoo_Menues_anzeigen_FIBU Then
            Text5_TextChanged(sender, e)
            PanProfiMandantJahr.Visible = True
            PanProfiMandantWaehlen.Visible = False
        Else
            Mandant_laden(False)
        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        PanProfiMandantJahr.Visible = False
        PanProfiMandantWaehlen.Visible = True
    End Sub

    Public Sub New()
        InitializeComponent()
        ' Runs after InitializeComponent, because it works on the controls created there.
        FarbenFestlegen()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Goes back to the current year, and the value change re-checks Button3 and Button4.
        Text5.Value = Val(Format(Now, "yyyy"))
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Call Mandant_anlegen()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Call Mandant_laden(False)
    End Sub

    ''' <summary>
    ''' LBoo_Neuanlage is only passed on to Datei_laden.
    ''' </summary>
    Private Sub Mandant_laden(LBoo_Neuanlage As Boolean)
        Dim LEnum_DatenbankFormat As DatenbankFormat
        Try

            Call OKON()


            Dim LStr_Mandanten_Info As String
            Dim LStr_Benutzername = ""
            Dim LStr_Benutzerpfad = ""
            'Kein Passwort bei Einstieg 21.09.2014
            Dim LStr_Passwort As String = ""
            ' The profile setting decides whether the read-only labels or the editable text boxes
            ' supply name and path.
            Select Case MBoo_Mandanten_Profil
                Case False
                    LStr_Benutzername = lblBenutzername.Text
                    LStr_Benutzerpfad = lblPfad.Text
                Case True
                    LStr_Benutzername = TxtBenutzer.Text
                    LStr_Benutzerpfad = TxtPfad.Text
            End Select

            Dim LStr_Jahr As String = ""
            If GBoo_Menues_anzeigen_FIBU Then
                Select Case MBoo_Mandanten_Profil
                    Case False
                        LStr_Jahr = Trim(Str(nudJahr.Value))
                    Case True
                        LStr_Jahr = Trim(Str(Text5.Value))
                End Select
            Else
                ' Outside the accounting mode there is no year choice, and the current year is
                ' used.
                LStr_Jahr = Format(Now, "yyyy")
            End If

            'Datenpfad als Name setzen
            LStr_Benutzerpfad = QualifyPath(LStr_Benutzerpfad)
            ' One trailing backslash is removed from the name, so "Alpha\" becomes "Alpha" before
            ' it is joined with the path.
            If RightS(LStr_Benutzername, 1) = "\" Then
                LStr_Benutzername = LeftS(LStr_Benutzername, Len(LStr_Benutzername) - 1) 'Entfernt ein "\" am Ende
            End If
            ' The form is hidden while loading. It is shown again at the end only when no database
            ' was loaded.
            Me.Hide()
            ' The info string has the form "path,name,year", for example "D:\Fiman\,Alpha,"
            ' followed by the year, and Datenpfad_ermitteln receives it.
            LStr_Mandanten_Info = Trim(LStr_Benutzerpfad) & "," & Trim(LStr_Benutzername) & "," & Trim(LStr_Jahr)
            GMandant.INI_Mandant = INI_Mandant_suche(GInt_Mandanten_NR)

            If GBoo_Menues_anzeigen_FIBU Then
                ' If Datenpfad_ermitteln returns False, Datei_laden is not called and
                ' LEnum_DatenbankFormat keeps its default of 0, which leads to the error branch
                ' below.
                If Datenpfad_ermitteln(LStr_Mandanten_Info, False, LvProtokoll) Then
                    OKON()
                    LEnum_DatenbankFormat = Datei_laden(GStr_BuchungsJahr, GMandant.Datenpfad, Trim$(LStr_Benutzerpfad) & Trim$(LStr_Benutzername), GSQLServer, LvProtokoll, LBoo_Neuanlage)
                End If
            Else
                If Datenpfad_ermitteln(LStr_Mandanten_Info, False, LvProtokoll) Then

                    ' Outside the accounting mode the client's parameters are loaded before
                    ' Datei_laden. The loaded flag is set here, whereas in the accounting branch
                    ' its value comes from outside this method.
                    Call FIMANParameter.Parameter_Laden(True, Trim$(LStr_Benutzerpfad) & Trim$(LStr_Benutzername), NotifyIcon1)

                    LEnum_DatenbankFormat = Datei_laden(GMandant.Datenpfad, Trim$(LStr_Benutzerpfad) & Trim$(LStr_Benutzername), GSQLServer, LvProtokoll, LBoo_Neuanlage)
                    GBoo_Mandanten_geladen = True
                End If
            End If

            If GBoo_Menues_anzeigen_FIBU Then
                ' A format greater than 0 means a database was opened.
                If LEnum_DatenbankFormat > 0 Then
                    If GBoo_Mandanten_geladen Then
                        GBoo_ProgrammGeStartet = True
                        FIBU_Global.Menue_Update()
                        OKON()

                        If GBoo_Menues_anzeigen_FIBU Then
                            ' The overview screen is listed only when it is not suppressed and
                            ' GBoo_Exist is set. The EBK booking view follows only when
                            ' GInt_AbSchluss is 2.
                            If GBoo_auf_einen_Blick_unterdrücken = False And GBoo_Exist = True Then
                                Auf_einen_Blick_Menue_Währungs_Anzeige_auflisten()
                                If GInt_AbSchluss = 2 Then
                                    FIBU_Modul.EBK_Buchen_zeigen()
                                End If
                            End If
                        Else
                            Auf_einen_Blick_Menue_Währungs_Anzeige_auflisten()
                        End If
                        FIBU_Global.Menue_Update()

                        GBoo_Mandanten_Anlegen = False
                        Check_KALKMAN_Buchungen()
                        GBoo_Mandanten_geladen = True
                        ' The progress panel of the main window is passed hidden to the auto-start
                        ' call.
                        Dim Verlauf As Verlaufsanzeige
                        With Verlauf
                            .PanelName = Hauptmenue_MDIForm.panVerlaufsanzeige
                            .sichtbar = False

                        End With

                        AutoStart_Aufruf(Hauptmenue_MDIForm.WebBrowser1, Verlauf, Hauptmenue_MDIForm.LvProtokoll, BtnAbbrechen)

                        OKOFF()
                    End If
                End If
            Else
                If GBoo_Mandanten_geladen Then
                    GBoo_ProgrammGeStartet = True
                    OKON()
                    FIBU_Global.Menue_Update()
                    Auf_einen_Blick_Menue_Währungs_Anzeige_auflisten()

                    Dim Verlauf As Verlaufsanzeige
                    With Verlauf
                        .PanelName = Hauptmenue_MDIForm.panVerlaufsanzeige
                        .sichtbar = False

                    End With

                    AutoStart_Aufruf(Hauptmenue_MDIForm.WebBrowser1, Verlauf, Hauptmenue_MDIForm.LvProtokoll, BtnAbbrechen)

                    OKOFF()
                End If
            End If

            ' Success closes the form with mAbbruch cleared. Failure reports that no database was
            ' chosen, resets the beginner menu to 1 and shows the hidden form again.
            If LEnum_DatenbankFormat > 0 Then
                mAbbruch = False
                Me.Close()

            Else
                Call Mandantenauswahl_Fehler_auflisten("Es wurde keine Datenbank ausgewählt.")

                MInt_AnfaengerMenueNummer = 1
                Call BenutzerModul_Anzeige(MInt_AnfaengerMenueNummer)
                Me.Show()
            End If

        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Mandanten_laden", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub Text5_TextChanged(sender As Object, e As EventArgs) Handles Text5.ValueChanged
        Try
            Dim LStr_Path As String
            Dim LStr_MandantName As String = TxtBenutzer.Text
            LStr_Path = TxtPfad.Text

            ' The numeric year becomes the folder name to look for.
            Dim LStr_Filename As String = Trim$(Val(Text5.Value))

            If RightS(LStr_Path, 1) <> "\" Then LStr_Path = LStr_Path & "\"

            If RightS(LStr_MandantName, 1) = "\" Then
                LStr_MandantName = LeftS(LStr_MandantName, Len(LStr_MandantName) - 1)
            End If

            ' Dir with the directory attribute returns the matching entry's name, and the name is
            ' compared with the year without regard to case. A match enables Load (Button4) and
            ' disables Create (Button3), and no match does the reverse.
            If UCase(Dir(LStr_Path & LStr_MandantName & "\" & Trim$(LStr_Filename), FileAttribute.Directory)) = UCase(Trim$(LStr_Filename)) Then
                Button4.Enabled = True
                Button3.Enabled = False
            Else
                Button4.Enabled = False
                Button3.Enabled = True
            End If
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Mandanten_Auswahl:Text5_TextChanged", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub List2_Click(sender As Object, e As EventArgs) Handles LbJahreProfi.Click
        ' The selected position is mapped to MStr_Jahre one index higher, because Jahr_Exist
        ' stores from index 1. The explicit re-check covers the case where the value did not
        ' change and so raised no event.
        Text5.Value = Val(MStr_Jahre(LbJahreProfi.SelectedIndex + 1))
        Text5_TextChanged(sender, e)
    End Sub

    Private Sub List2_DoubleClick(sender As Object, e As EventArgs) Handles LbJahreProfi.DoubleClick
        List2_Click(sender, e)
        Text5_TextChanged(sender, e)

        ' A double-click loads the year when its folder exists, and otherwise starts creating it.
        If Button4.Enabled = True Then
            Button4_Click(sender, e)
        ElseIf Button3.Enabled = True Then
            Button3_Click(sender, e)
        End If
    End Sub

End Class
