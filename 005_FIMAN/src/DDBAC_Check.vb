' A form that lets the user choose how the DDBAC program gets installed, then either downloads and
' starts the installer or asks the user to install it by hand. The two radio buttons set a shared
' method flag (0 or 1) and enable Button1, which acts on that flag. Button2 and SSCommand3 switch
' between the two panels. The constructor applies the colour and font settings once the designer
' controls exist.
Imports FIMANMandant



Public Class DDBAC_Check
    ''' <summary>
    ''' Chosen install method: 0 means download and run the installer, 1 means the user installs it.
    ''' It starts at 0, matching RadioButton1.
    ''' </summary>
    Private LInt_DDBAC_InstallationsMethode As Integer = 0
    Private Sub RadioButton1_Click(sender As Object, e As EventArgs) Handles RadioButton1.Click

        LInt_DDBAC_InstallationsMethode = 0
        Button1.Enabled = True


    End Sub

    Private Sub RadioButton2_Click(sender As Object, e As EventArgs) Handles RadioButton2.Click
        LInt_DDBAC_InstallationsMethode = 1
        Button1.Enabled = True
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim LBln_OKON As Boolean = False
        Dim LBln_Download_OK As Boolean = False
        Dim success As Integer
        ' Case 0 and case 1 both close the form. The write to "Assistenten" after the Select still
        ' runs, because Close does not end this handler.
        Select Case LInt_DDBAC_InstallationsMethode
            Case 0
                OKON()
                Info_Zeile("INFO", "Lade die Datei DDBAC.EXE aus dem Internet", "", False)
                Internet_Pfade_laden()
                Parameter_FIMAN_Anbieter_laden() 'Internetzugang  FTP, HTTP oder GOOGLE_CLOUD?
                Parameter_Proxy_laden()
                Try

                    ' Any older copy is deleted first, because DownloadFile without the overwrite
                    ' flag throws if the target file already exists.
                    If My.Computer.FileSystem.FileExists(GMandant.Boot_EigeneDateien + GHomepage.DDBacEXE) Then
                        My.Computer.FileSystem.DeleteFile(GMandant.Boot_EigeneDateien + GHomepage.DDBacEXE)
                    End If
                    My.Computer.Network.DownloadFile(GHomepage.Domain + GHomepage.DDBacEXEPfad, GMandant.Boot_EigeneDateien + GHomepage.DDBacEXE) 'Datei mit der AKTUELLSTEN Version ins EigeneDateien kopieren
                    ' Reached only if the download threw no exception, so the installer is started
                    ' only after a completed download.
                    LBln_Download_OK = True

                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "DDBAC_Download", ex, ex.Message, True, True, False)
                End Try
                If LBln_Download_OK Then
                    Info_Zeile("INFO", "Die Datei DDBAC.EXE wird nun installiert", "", False)
                    Try
                        System.Diagnostics.Process.Start(GMandant.Boot_EigeneDateien + "DDBAC.EXE")
                    Catch ex As Exception
                        Fehler.Anzeige("ERROR", "DDBAC_Installation", ex, ex.Message, True, True, False)
                    End Try
                    Agenten_Speak("DDBAC-Installation", "Die HBCI-Schnittstelle wurde installiert. Bitte rufen Sie das Online-Banking erneut auf", True, True, 0)
                End If
                ' OKOFF pairs with the OKON at the start of this branch and runs whether or not
                ' the download succeeded.
                OKOFF()
                Me.Close()
            Case 1
                Agenten_Speak("DDBAC-Installation", "Bitte installieren Sie die HBCI-Schnittstelle DDBAC.exe und rufen das Online-Banking erneut auf", True, True, 0)
                Me.Close()
        End Select

        ' Stores the checkbox state so the assistant setting is kept for later runs.
        success = Schreiben("Assistenten", "DDBAC_Assistent", chkAssistentAnzeigen.Checked, 4)     'DDBAC ASSISTENT

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Panel2.Visible = False
        Panel1.Visible = True
    End Sub

    Private Sub SSCommand3_Click(sender As Object, e As EventArgs) Handles SSCommand3.Click
        Panel1.Visible = False
        Panel2.Visible = True
    End Sub

    Private Sub DDBAC_Check_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Onlinehilfe_anzeigen("ONLINE_HILFE_Online_Banking")
    End Sub

    Sub FarbenFestlegen()
        'Farben setzen
        Me.DoubleBuffered = True
        Me.Opacity = FIMANFarben.Opacity_auslesen()
        FIMANFarben.Schriftanpassung(RadioButton1, 0)
        FIMANFarben.Schriftanpassung(RadioButton2, 0)
        FIMANFarben.HintergrundAnpassungForm(Me, 0)
        FIMANFarben.SchriftanpassungenAlle(Me, 0)
        FIMANFarben.ButtonAnpassung(Button1, 0, False)
        FIMANFarben.ButtonAnpassung(Button2, 0, False)
        FIMANFarben.ButtonAnpassung(SSCommand3, 0, False)
    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Runs after InitializeComponent, because the styling calls need the controls to exist.
        FarbenFestlegen()

    End Sub
End Class
