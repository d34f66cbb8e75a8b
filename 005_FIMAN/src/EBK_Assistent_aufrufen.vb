Public Class EBK_Assistent_aufrufen

    Private MInt_Menue_Index As Integer
    Private MBoo_Berechnung_laeuft As Boolean = False

    Public Sub New()

        InitializeComponent()

        ' Runs after InitializeComponent because it styles controls that only exist once the
        ' designer code has created them.
        FarbenFestlegen()

    End Sub

    Public Sub FarbenFestlegen()

        Me.DoubleBuffered = True

        Me.Opacity = FIMANFarben.Opacity_auslesen

        FIMANFarben.HintergrundAnpassungForm(Me, 0)

        FIMANFarben.SchriftanpassungenAlle(Me, 0)

        FIMANFarben.ButtonAnpassung(SSCommand1, 0, True)

        FIMANFarben.ButtonAnpassung(SSCommand10, 0, True)
        FIMANFarben.ButtonAnpassung(SSCommand11, 0, True)

        FIMANFarben.ButtonAnpassung(SSCommand12, 0, True)
        FIMANFarben.ButtonAnpassung(SSCommand2, 0, True)
        FIMANFarben.ButtonAnpassung(SSCommand3, 0, True)
        FIMANFarben.ButtonAnpassung(SSCommand4, 0, True)
        FIMANFarben.ButtonAnpassung(SSCommand5, 0, True)
        FIMANFarben.ButtonAnpassung(SSCommand6, 0, True)
        FIMANFarben.ButtonAnpassung(SSCommand7, 0, True)

    End Sub

    Private Sub EBK_Assistent_aufrufen_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' ** Check ob Agent läuft

        Assistenten_Check()

        GBoo_Assistent = True
        Agenten_Speak("Allgemeine Info", "Dieser Assistent geleitet Sie durch die Anfangsschwierigkeiten der Eröffnung eines Buchungsjahres. Bitte arbeiten Sie den Assistenten der Reihe nach ab. Bei Problemen steht Ihnen natürlich die ONLINE-Hilfe (mit F1) zur Verfügung. Der Assistent verschwindedt autom. nach mehreren Minuten, wenn er nicht benutzt wird.", tu, Nein, 0)

        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_EBK_Assistent")

    End Sub

    ''' <summary>
    ''' Pages of the wizard are the panels Picture6, Picture5, Picture4, Picture3 and Picture2; each
    ''' step hides its own panel and shows the next one.
    ''' </summary>
    Private Sub SSCommand3_Click(sender As System.Object, e As System.EventArgs) Handles SSCommand3.Click

        Picture6.Visible = False

        GBoo_Modale_Ansicht = tu

        Label11.Text = "Bitte Mandant und Buchungsjahr auswählen ..."

        ' Only a result of Nein continues the wizard.
        If Mandanten_aufrufen() = Nein Then

            GBoo_Modale_Ansicht = Nein

            ' The year is only created when a client was chosen for creation; otherwise the first
            ' page is restored before the form closes.
            If GBoo_Mandanten_Anlegen = tu Then

                Jahr_Anlegen2(GStr_BuchungsJahr, False, LvProtokoll, False)

                Picture5.Visible = tu

            Else

                Picture6.Visible = tu

                Me.Close()

            End If

        End If

    End Sub

    Private Sub SSCommand10_Click(sender As System.Object, e As System.EventArgs) Handles SSCommand10.Click

        Picture2.Visible = Nein
        Picture3.Visible = tu

    End Sub

    Private Sub SSCommand11_Click(sender As System.Object, e As System.EventArgs) Handles SSCommand11.Click

        ' The form only closes when no calculation is running; otherwise the user is asked to
        ' wait.
        If MBoo_Berechnung_laeuft = Nein Then
            Me.Close()
        Else
            Agenten_Speak("EBK-Assistent", "Es läuft noch eine Berechnung. Bitte auf das Berechnungsende warten.", tu, tu, 0)
        End If

        EBK_Buchen_zeigen()

    End Sub
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

        Picture3.Visible = Nein
        Picture5.Visible = tu

    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click

        Picture3.Visible = Nein

        ' The flag stays set only while the modal dialog is open and is reset as soon as it
        ' returns.
        GBoo_Modale_Ansicht = tu

        Label11.Text = "Stammdaten bitte eingeben ..."

        Stammdaten_Verwaltung.ShowDialog()

        GBoo_Modale_Ansicht = Nein

        Picture2.Visible = tu

    End Sub
    Private Sub SSCommand4_Click(sender As System.Object, e As System.EventArgs) Handles SSCommand4.Click

        Picture5.Visible = Nein
        Picture4.Visible = tu

    End Sub

    Private Sub SSCommand5_Click(sender As System.Object, e As System.EventArgs) Handles SSCommand5.Click

        Picture5.Visible = Nein
        GBoo_Modale_Ansicht = tu
        Label11.Text = "Die Bilanzgliederung wird erstellt ..."

        ' Set before ShowDialog so the dialog sees the value when it opens.
        Bilanz_Gliederung_erstellen.KontenKlasse = 0
        Bilanz_Gliederung_erstellen.ShowDialog()

        GBoo_Modale_Ansicht = Nein

        Picture4.Visible = tu

    End Sub

    Private Sub SSCommand6_Click(sender As System.Object, e As System.EventArgs) Handles SSCommand6.Click

        Picture4.Visible = Nein
        Picture1.Visible = tu

    End Sub

    Private Sub SSCommand12_Click(sender As System.Object, e As System.EventArgs) Handles SSCommand12.Click

        Dim MStr_Datei As String
        Dim MInt_Ebene As Integer
        Dim MInt_Fach As Integer

        Label11.Text = "Bitte Datei mit Kontenplan auswählen ..."

        Picture4.Visible = Nein

        ' An empty path means the file selection was cancelled; the chart-of-accounts page is
        ' shown again.
        MStr_Datei = Open_File("Kontenplan auswählen", "Kontenplan|*.KPL|", BootPfad())

        If MStr_Datei <> "" Then

            Dim SQL_d As SQLDatenbank = GSQLServer

            ' Order matters: load the file, copy the template into KontoDB, save it to the
            ' database as a complete new chart for the year, then create bookings for the occupied
            ' accounts.
            Kontenplan_laden(MStr_Datei)

            OKON()

            Label11.Text = "Der Kontenplan wird angelegt ..."

            ' The grid is 331 rows (0 to 330 inclusive) by 10 columns; the progress value runs
            ' from 0 to 100, e.g. row 165 gives 50.
            For MInt_Ebene = 0 To 330

                FortschrittsAnzeige(0 + (100 * MInt_Ebene / 330))

                For MInt_Fach = 0 To 9

                    KontenplanDatenbank_ausVorlage_uebernehmen(MInt_Ebene, MInt_Fach)

                Next

            Next

            If KontenplanDatenbank_speichern_komplett_neu(GStr_BuchungsJahr, SQL_d) = False Then

                Info_Zeile("Warning", "Der Kontenplan konnte nicht gespeichert werden.", "", False)
                OKOFF()
                FortschrittsAnzeigeOff()
                Picture4.Visible = tu
                Exit Sub

            End If

            For MInt_Ebene = 0 To 330

                FortschrittsAnzeige(0 + (100 * MInt_Ebene / 330))

                For MInt_Fach = 0 To 9

                    ' An unreadable entry is logged as a warning and the loop carries on.
                    If IsNothing(KontoDB(MInt_Ebene, MInt_Fach)) = False Then

                        If KontoDB(MInt_Ebene, MInt_Fach).Konto_belegt = 1 Then


                            ' Today's date is passed as text in dd.MM.yyyy format.
                            Buchenanlegen(GStr_BuchungsJahr, KontoDB(MInt_Ebene, MInt_Fach).Nummer, Format(Now, "dd.MM.yyyy"))

                        End If

                    Else

                        Info_Zeile("Warning", "Das Konto (Zeile:" & MInt_Ebene.ToString & " / Klasse:" & MInt_Fach.ToString & " ) kann nicht gelesen werden.", "", False)

                    End If

                Next

            Next

            OKOFF()
            Picture4.Visible = Nein

            GBoo_Modale_Ansicht = tu
            Label11.Text = "Bitte legen Sie die Umsatzsteuerkonten fest ..."

            SteuerSätze_festlegen.ShowDialog()

            GBoo_Modale_Ansicht = Nein


            Picture3.Visible = tu

        Else

            Picture4.Visible = tu
            Picture3.Visible = Nein

        End If

        ' Runs on both branches so the progress display is always turned off.
        FortschrittsAnzeigeOff()

    End Sub

    Private Sub SSCommand7_Click(sender As System.Object, e As System.EventArgs) Handles SSCommand7.Click

        Picture4.Visible = Nein
        Label11.Text = "Bitte Kontenplan anlegen ..."

        Neues_Konto_anlegen_aufrufen(tu)
        SteuerSätze_festlegen.ShowDialog()

        Picture3.Visible = tu

    End Sub

    Private Sub SSCommand2_Click(sender As System.Object, e As System.EventArgs) Handles SSCommand2.Click

        Picture1.Visible = Nein
        Picture6.Visible = tu

    End Sub

    Private Sub SSCommand1_Click(sender As System.Object, e As System.EventArgs) Handles SSCommand1.Click

        Picture1.Visible = Nein

        GBoo_Modale_Ansicht = tu
        Label11.Text = "Bitte die Systemkonten anwählen ..."

        Systemkonten_festlegen.ShowDialog()

        GBoo_Modale_Ansicht = Nein

        Picture5.Visible = tu

    End Sub

    Public Sub Offline_Hilfe_anzeigen()

        Onlinehilfe_anzeigen("ONLINE_HILFE_EBK_Assistent")

    End Sub
End Class
