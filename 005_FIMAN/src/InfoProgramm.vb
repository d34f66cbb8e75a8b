Public Class InfoProgramm

    Private Sub InfoProgramm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Info_Zeile("INFO", "Programm-Informationen werden angezeigt", "", False)

        Dim Titel As String
        If My.Application.Info.Title <> "" Then
            Titel = My.Application.Info.Title
        Else
            Titel = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

        'Die Informationen vor dem Anzeigen auslesen
        '========================================================================
        LabelProductName.Text = GMandant.ProgrammName & Space(1) & GMandant.ProgrammNameZusatz & Space(1) & GMandant.ProgrammNameVersionZusatz
        Label1.Text = "Musterweg 1" & Space(1) & "12345 Musterstadt"
        LabelVersion2.Text = "24.04.22.2061 vom 22.04.2024"
        LabelCopyright2.Text = "(c) by Beispiel Software"
        LabelCompanyName2.Text = "Kontakt: info@beispiel.example"
        TextBoxDescription.Text = "Der FIMAN ist eine Finanzverwaltung für den Privaten Haushalt und eine Aktienverwaltung für den Kleinaktionär, der einige Fonds und Aktien verwalten möchte. Die Kurse und Informationen werden auf dem eigenen PC gehalten und können aus dem Internet aktualisiert werden."
        ' Any other status has no case, so Label2 keeps its designer text.
        Select Case GEnu_Demo
            Case ENUM_DEMO_STATUS.STATUS0VOLLVERSION
                Label2.Text = "Vollversion bis " & GStr_Lizenz_Dauer
            Case ENUM_DEMO_STATUS.STATUS1TESTVERSION30TAGE
                Label2.Text = Str(30) & "-Tage Test-VERSION seit " & GStr_Installations_Datum
            Case ENUM_DEMO_STATUS.STATUS2DEMO
                Label2.Text = "Shareware-Version (eingeschränkter Modus)"
        End Select

        OSVersion.Text = My.Computer.Info.OSFullName & " " & My.Computer.Info.OSVersion
        Dim Width, Height As UInteger
        ' Width and Height receive the effective DPI of the primary screen for each axis.
        System.Windows.Forms.Screen.PrimaryScreen.GetDpi(DpiType.Effective, Width, Height)
        Dim H1 As String = "Auflösung: X (" & Width.ToString & ") / Y (" & Height.ToString & ")"
        lnlNet.Text = NetFramework() & Environment.NewLine & H1

        txtInfo.Visible = False
        Try
        Catch ex As Exception
        End Try
        LogoPictureBox.Visible = True
        txtInfo.Visible = False
    End Sub

    ''' <summary>
    ''' The control box is off, so this button is the usual way to close the dialog. Enter also
    ''' triggers it as AcceptButton.
    ''' </summary>
    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.Close()
    End Sub

    Sub New()


        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        Try
            InitializeComponent()

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "InfoProgramm_New", ex, ex.Message, True, True, False)
        End Try

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateInfos.Click
        OKON()
        ' Each click toggles the view: the first shows the readme in place of the logo, the next
        ' restores the logo. The file is read again every time it is shown.
        If txtInfo.Visible = False Then
            Dim file As Integer
            Dim sText As String = ""
            Try
                file = FreeFile()
                Dim sDatei As String = QualifyPath(Konstante.BootPfad) & "FIMAN_liesmich.html"
                If System.IO.File.Exists(sDatei) Then
                    FileOpen(file, sDatei, OpenMode.Input, OpenAccess.Read)
                    ' LineInput drops the line break, so Help.NewLine puts one back after every
                    ' line.
                    Do While EOF(file) = False
                        sText = sText & LineInput(file) & Help.NewLine
                    Loop
                    FileClose(file)
                Else
                    sText = "Sorry, die Datei kann nicht gefunden werden: " & sDatei
                End If

            Catch ex As Exception
                Fehler.Anzeige("ERROR", "InfoProgramm_UpdateInfos", ex, ex.Message, True, True, False)
            End Try

            LogoPictureBox.Visible = False
            txtInfo.Visible = True
            txtInfo.Text = sText
            txtInfo.BringToFront()
        Else
            LogoPictureBox.Visible = True
            txtInfo.Visible = False
        End If
        OKOFF()
    End Sub

    ''' <summary>
    ''' The dialog closes once TOP_Secret_ansehen returns.
    ''' </summary>
    Private Sub LogoPictureBox_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogoPictureBox.DoubleClick
        FIBU_Modul.TOP_Secret_ansehen()
        Close()
    End Sub

    Private Sub OSVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OSVersion.Click

    End Sub
End Class
