''' <summary>
''' A wizard with three panels: panEnde as the start page, panAuswahl for the choices and panStatus
''' for the results. Navigation only switches which panel is visible.
''' </summary>
Public Class Export_Dateien_Assistent
    Private MStr_Pfad As String = ""
    Private mDepotnummer As Integer
    Property Depotnummer() As Integer
        Get
            Return mDepotnummer
        End Get
        Set(ByVal value As Integer)
            mDepotnummer = value
        End Set
    End Property


    ''' <summary>
    ''' Applies the shared colour scheme and opacity to the form and its buttons.
    ''' </summary>
    Sub FarbenFestlegen()
        Me.DoubleBuffered = True

        Me.Opacity = FIMANFarben.Opacity_auslesen()

        Call FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Haupteinstellungen)
        Call FIMANFarben.SchriftanpassungenAlle(Me, FormArt.Haupteinstellungen)
        Call FIMANFarben.ButtonAnpassung(Me.Command1, FormArt.Haupteinstellungen, True)
        Call FIMANFarben.ButtonAnpassung(Me.btnWeiter, FormArt.Haupteinstellungen, True)
        Call FIMANFarben.ButtonAnpassung(Me.btnZurueck, FormArt.Haupteinstellungen, True)
        Call FIMANFarben.ButtonAnpassung(Me.btnSchliessen, FormArt.Haupteinstellungen, True)
        Call FIMANFarben.ButtonAnpassung(Me.Command5, FormArt.Haupteinstellungen, True)
        Call FIMANFarben.ButtonAnpassung(Me.Command6, FormArt.Haupteinstellungen, True)

        Call FIMANFarben.ButtonAnpassung(Me.Command7, FormArt.Haupteinstellungen, True)
        Call FIMANFarben.ButtonAnpassung(Me.Command8, FormArt.Haupteinstellungen, True)
    End Sub

    Private Sub Export_Dateien_Assistent_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Mandant As String

        If GStr_Mandant_Name <> "" Then
            Mandant = "Mandant-" & GStr_Mandant_Name & "-"
        Else
            Mandant = ""
        End If

        ' The settings section is per client: with client name "ABC" it is "Mandant-ABC-Pfade",
        ' without a client just "Pfade". If no path is stored, the boot path is used.
        Me.MStr_Pfad = INIFile.Auslesen(Mandant & "Pfade", "Export_Pfad", Konstante.BootPfad(), 2)
        Me.txtPfad.Text = Me.MStr_Pfad

        Call HelperModul.Agenten_Speak("Export-Dateien", "Einige Datenbanken können in separate Access-Datenbanken exportiert werden, um in andere Anwendungen weiterbearbeitet werden zu können. Die oben möglich Export-Dateien können auch auf einem Psion Serie 5 verwendet werden.", True, False, AgentenSpeakIcons.Keine)


    End Sub

    Private Sub Command4_Click(sender As Object, e As EventArgs) Handles btnSchliessen.Click
        Me.Close()

    End Sub

    Private Sub Command1_Click(sender As Object, e As EventArgs) Handles Command1.Click
        Me.panEnde.Visible = False
        Me.panAuswahl.Visible = True

    End Sub

    Private Sub Command7_Click(sender As Object, e As EventArgs) Handles Command7.Click
        DatumsAbfrage.ShowDialog()
        If DatumsAbfrage.AbfrageOk = True Then
            Me.Text2.Text = Format(DatumsAbfrage.Datum, "dd.MM.yyyy")
        End If

    End Sub


    Private Sub Command8_Click(sender As Object, e As EventArgs) Handles Command8.Click
        DatumsAbfrage.ShowDialog()
        If DatumsAbfrage.AbfrageOk = True Then
            Me.Text3.Text = Format(DatumsAbfrage.Datum, "dd.MM.yyyy")
        End If

    End Sub

    Private Sub Command3_Click(sender As Object, e As EventArgs) Handles btnZurueck.Click
        Me.panEnde.Visible = True
        Me.panAuswahl.Visible = False

    End Sub

    ''' <summary>
    ''' All checked exports run one after another on the UI thread. Only the securities portfolio
    ''' export does real work; the others show a notice.
    ''' </summary>
    Private Sub Command2_Click(sender As Object, e As EventArgs) Handles btnWeiter.Click
        Dim bool As Boolean

        Me.panAuswahl.Visible = False
        Me.panStatus.Visible = True
        Me.Label4.Visible = True
        Me.Label14.Visible = False 'depot
        ' Repaint now so the status panel is visible before the blocking steps start.
        Call Me.Refresh()


        Me.MStr_Pfad = Me.txtPfad.Text
        ' Ensures a trailing backslash, so "C:\Export" becomes "C:\Export\".
        If Helper.RightS(Me.MStr_Pfad, 1) <> "\" Then Me.MStr_Pfad &= "\"

        ' This global flag stays set while the export steps run and is cleared after the last one.
        GBoo_Berechnung_läuft = True

        'Saldenliste
        If Me.chkSaldenliste.Checked = True Then 'Saldenliste
            Call FIBU_Global.Noch_Nicht_Planung("Saldenliste-Export geht noch nicht")


            Call HelperModul.OKOFF()
            Call Me.Refresh()
        End If

        'Kontenplan exportieren
        If Me.chkKontenplan.Checked = True Then
            Call FIBU_Global.Noch_Nicht_Planung("Kontenplan kann noch nicht exportiert werden")
            Me.Label6.Visible = True
            Call Me.Refresh()
        End If

        'Journal exportieren
        If Me.chkJournal.Checked = True Then
            Call FIBU_Global.Noch_Nicht_Planung("Journal exportieren ist geplant")
            Me.Label8.Visible = True

            Call Me.Refresh()
        End If

        If Me.chkAktienStammdaten.Checked = True Then 'Aktienstammdaten
            Call FIBU_Global.Noch_Nicht_Planung("Aktienstammdaten-Export geht noch nicht")

            Call HelperModul.OKOFF()
            Call Me.Refresh()
        End If

        'Depotverwaltung
        If Me.chkAktiendepot.Checked = True Then
            Dim mDepotsortierung As String
            mDepotsortierung = Konstanten.DepotSortierung_Standard()

            ' Depotnummer must be set before the form is shown; an Integer that was never set is
            ' 0.
            bool = FIMANAktienDepot.Export(Me.mDepotnummer, Me.txtPfad.Text, GSQLServer, GMandant, mDepotsortierung)
            If bool = True Then
                Call HelperModul.Info_Zeile("INFO", "Depotverwaltung wurde exportiert", "", False)
                ' Label14 is shown only when the export succeeded.
                Me.Label14.Visible = True
            Else
                Call HelperModul.Info_Zeile("ERROR", "Depotverwaltung konnte nicht xportiert werden", "", False)
            End If

            Call HelperModul.OKOFF()
            Call Me.Refresh()
        End If

        'Debitoren
        If Me.chkDepitoren.Checked = True Then
            Call FIBU_Global.Noch_Nicht_Planung("Debitoren exportieren ist geplant")
            Me.Label12.Visible = True
            Call Me.Refresh()
        End If

        'kreditoren
        If Me.chkKreditoren.Checked = True Then
            Call FIBU_Global.Noch_Nicht_Planung("Kreditoren exportieren ist geplant")
            Me.Label9.Visible = True
            Call Me.Refresh()
        End If

        'Kurse exportieren
        If Me.chkAktienkurse.Checked = True Then
            Call FIBU_Global.Noch_Nicht_Planung("Aktienkurse-Export geht noch nicht")
            Call Me.Refresh()

            Call HelperModul.OKOFF()
        End If

        ' The close button appears only after every selected step has run.
        Me.Command5.Visible = True
        Call Me.Refresh()
        GBoo_Berechnung_läuft = False
    End Sub

    Private Sub Command6_Click(sender As Object, e As EventArgs) Handles Command6.Click
        Me.panStatus.Visible = False
        Me.panAuswahl.Visible = True

    End Sub

    Private Sub Command5_Click(sender As Object, e As EventArgs) Handles Command5.Click
        Me.Close()
    End Sub
    Sub Offline_Hilfe_anzeigen()
        Call HelperModul.Onlinehilfe_anzeigen("ONLINE_HILFE_Export_Dateien")
    End Sub

    Private Sub SSCheck6_CheckedChanged(sender As Object, e As EventArgs) Handles chkFondsdepot.CheckedChanged

    End Sub


    ''' <summary>
    ''' The colours are applied after InitializeComponent, because the buttons must already exist.
    ''' </summary>
    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Call FarbenFestlegen()

    End Sub


    Private Sub btnPfadauswahl_Click(sender As Object, e As EventArgs) Handles btnPfadauswahl.Click
        Try
            Einstellungen_Pfadauswahl.ShowDialog()
            ' An empty name leaves the current path unchanged.
            If Einstellungen_Pfadauswahl.Pfadname <> "" Then
                Me.txtPfad.Text = Einstellungen_Pfadauswahl.Pfadname
            End If
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Export_Dateien_Assistent: btnPfadauswahl_Click", ex, ex.Message, True, True, False)
        End Try

    End Sub

    Private Sub Export_Dateien_Assistent_MouseCaptureChanged(sender As Object, e As EventArgs) Handles Me.MouseCaptureChanged
        Dim Mandant As String
        Dim gut As Integer

        If GStr_Mandant_Name <> "" Then
            Mandant = "Mandant-" & GStr_Mandant_Name + "-"
        Else
            Mandant = ""
        End If

        ' The path is stored on every mouse capture change, not only on close. The section name
        ' must be built the same way as in Load, or the saved path is not read back.
        gut = INIFile.Schreiben(Mandant + "Pfade", "Export_Pfad", Me.txtPfad.Text, 2) 'Speicherpfad
    End Sub
End Class
