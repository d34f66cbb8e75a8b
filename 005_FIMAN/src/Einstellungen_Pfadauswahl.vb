Partial Public Class Einstellungen_Pfadauswahl
    ''' <summary>
    ''' Holds the chosen path. Assign it before the form loads, because Load copies it into the
    ''' list. Read it after the form closes: it is empty after a cancel.
    ''' </summary>
    Dim MPfadname As String
    Property Pfadname() As String
        Get
            Return MPfadname
        End Get
        Set(ByVal value As String)
            MPfadname = value
        End Set
    End Property

    Private Sub Pfadauswahl_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    Private Sub Pfadauswahl_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub


    Private Sub Pfadauswahl_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try

            HelperModul.Info_Zeile("INFO", "Bitte wählen Sie einen Pfad aus", "", False)

            VerzeichnisseAuflisten1.FormArt = FormArt.Einstellung
            ' Overrides the designer default of "c:\" with the path the caller set.
            VerzeichnisseAuflisten1.Verzeichnis = MPfadname
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Pfadauswahl_Load", ex, ex.Message, True, True, False)
        End Try
    End Sub


    Private Sub Command3D1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUebernehmen.Click
        Try

            ' Stored only after the test passes, so a rejected path is never held in Pfadname.
            Dim neuerPfad As String = VerzeichnisseAuflisten1.Verzeichnis
            ' The dialog closes only when the test passes. Otherwise the hint label is shown and
            ' the user must pick again or create the folder.
            If HelperModul.Pfad_Test(neuerPfad, False) = False Then
                PfadInfo.Visible = True

            Else
                MPfadname = neuerPfad
                PfadInfo.Visible = False
                Me.Close()
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_Pfadauswahl:Command3D1_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub Command3D3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        Try
            ' The empty string is how the caller tells a cancel from a confirmed path.
            MPfadname = ""
            Me.Close()
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_Pfadauswahl:Command3D3_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnErstellen.Click
        Try
            ' Creating does not close the dialog. The user still has to confirm the new folder
            ' with the apply button.
            MPfadname = VerzeichnisseAuflisten1.Verzeichnis
            If HelperModul.Pfad_Test(MPfadname, False) = False Then
                ' The inner handler reports a failed create under its own caption instead of the
                ' generic one.
                Try
                    My.Computer.FileSystem.CreateDirectory(MPfadname)
                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "Verzeichnis anlegen", ex, ex.Message, True, True, False)
                End Try
            Else

                HelperModul.Agenten_Speak("Verzeichnis anlegen", "Das Verzeichnis existiert schon.", True, True, AgentenSpeakIcons.Info)
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_Pfadauswahl:Button1_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Constructor
    ''' </summary>
    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        Call FarbenFestlegen()
    End Sub

    Public Sub Offline_Hilfe_anzeigen()
        Call HelperModul.Onlinehilfe_anzeigen("ONLINE_HILFE_Dateipfade_einstellen.htm")
    End Sub

    ''' <summary>
    ''' Call farben_festlegen
    ''' </summary>
    Public Sub FarbenFestlegen()
        ' Must run after InitializeComponent, since it styles controls created there.
        Me.DoubleBuffered = True
        Me.Opacity = FIMANFarben.Opacity_auslesen

        Call FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Einstellung)
        Call FIMANFarben.TitelAnpassung(lblTitel, FormArt.Einstellung)
        Call FIMANFarben.SchriftanpassungenAlle(Me, FormArt.Einstellung)

        Call FIMANFarben.ButtonAnpassung(btnErstellen, FormArt.Einstellung, False)
        Call FIMANFarben.ButtonAnpassung(btnUebernehmen, FormArt.Einstellung, False)
        Call FIMANFarben.ButtonAnpassung(btnAbbrechen, FormArt.Einstellung, False)
    End Sub


    Private Sub Einstellungen_Pfadauswahl_ImeModeChanged(sender As Object, e As System.EventArgs) Handles Me.ImeModeChanged

    End Sub

    Private Sub VerzeichnisseAuflisten1_Click(sender As System.Object, e As System.EventArgs) Handles VerzeichnisseAuflisten1.Click

    End Sub
End Class
