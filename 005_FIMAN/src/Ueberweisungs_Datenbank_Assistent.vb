Public Class Überweisungs_Datenbank_Assistent
    Private Sub Überweisungs_Datenbank_Assistent_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Handles every way of closing, so the checkbox state is saved even when the dialog is
        ' closed through the control box.
        Dim GInt_IniRetVal = INIFile.Schreiben("Assistenten", "Überweisungs_Datenbank_Assistent", CHKAssistentUnterdruecken.Checked, INIFile.ENUM_INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS_4)

    End Sub
    Sub FarbenFestlegen()

        Me.DoubleBuffered = True
        '_____________________________ Transparenz
        Me.Opacity = FIMANFarben.Opacity_auslesen()
        '______________________________________ Hintergrundbild
        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Standard)

        '______________________________________ Label
        Me.lblInfo.ForeColor = FIMANFarben.Tablet_ForeColor_Beschriftung()
        Me.lblTitel.ForeColor = FIMANFarben.Tablet_ForeColor_Beschriftung()
        ' The check box and the two links stand on the window's own background.
        FIMANFarben.LabelAnpassung(Me.CHKAssistentUnterdruecken, FormArt.Standard)
        FIMANFarben.LinkLabelAnpassung(Me.lilAufgabe, FormArt.Standard)
        FIMANFarben.LinkLabelAnpassung(Me.lilHilfe, FormArt.Standard)

        '____________________________________________________________________ Button
        FIMANFarben.ButtonAnpassung(Me.btnModulVerwenden, FormArt.Standard, True)

    End Sub

    Private Sub Überweisungs_Datenbank_Assistent_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Manual so that the Top and Left set next are used as given instead of a computed start
        ' position.
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Top = Hauptmenue_MDIForm.Top + 150
        Me.Left = Helper.ScreenkoordinatenWidth(Me.Width)

        Me.txtModulName.Text = "Assistent für 'Banking-Datenbank'"
        Me.ControlBox = True

        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        ' Hidden here, so the control box is left as the way to close the dialog.
        btnModulVerwenden.Visible = False
        Me.btnModulVerwenden.Text = "'Banking-Datenbank' verwenden"
        Me.lblTitel.Text = My.Resources.SpracheRessource.strAufgabeVon & "'Banking-Datenbank'"

        Me.lblInfo.Text = "In diesem Modul werden bisher durchgeführten Überweisungen aufgelistet und verwaltet. Sie können diese erneut durchführen."

    End Sub

    Private Sub btnModulVerwenden_Click(sender As Object, e As EventArgs) Handles btnModulVerwenden.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The help and menu panels swap places; the back button is enabled only while the help panel
    ''' is shown.
    ''' </summary>
    Private Sub lilAufgabe_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lilAufgabe.LinkClicked
        Me.plnHilfe.Visible = True
        Me.plnHilfe.BringToFront()
        Me.plnMenue.Visible = False
        Me.btnRichtungLinks.Enabled = True
        Me.btnRichtungLinks.BringToFront()
    End Sub

    Private Sub btnRichtungLinks_Click(sender As Object, e As EventArgs) Handles btnRichtungLinks.Click
        Me.plnMenue.Visible = True
        Me.plnMenue.BringToFront()
        Me.plnHilfe.Visible = False
        Me.btnRichtungLinks.Enabled = False
    End Sub

    Private Sub lilHilfe_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lilHilfe.LinkClicked

        Dim Stra_PDF As String = "ONLINE_HILFE_Online_Banking"
        HelperModul.Onlinehilfe_anzeigen(Stra_PDF)
    End Sub

    ''' <summary>
    ''' Colours are set after InitializeComponent because FarbenFestlegen uses the controls it
    ''' creates.
    ''' </summary>
    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FarbenFestlegen()

    End Sub
End Class
