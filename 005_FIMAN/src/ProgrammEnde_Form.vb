''' <summary>
''' The answer reaches the caller only through the two HelperModul flags, set before every close.
''' </summary>
Public Class ProgrammEnde_Form

    ''' <summary>
    ''' No Handles clause. It is reached only from the key handler and Label1_Click.
    ''' </summary>
    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        HelperModul.GBoo_Programm_Ende = True
        HelperModul.GBoo_Programm_Ende_Option = CheckBox1.Checked
        Me.Close()
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        HelperModul.GBoo_Programm_Ende = False
        HelperModul.GBoo_Programm_Ende_Option = CheckBox1.Checked
        Me.Close()
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Call PictureBox3_Click(sender, e)
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Call PictureBox2_Click(sender, e)
    End Sub

    Private Sub ProgrammEnde_Form_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        ' Character codes 98 and 97 are lowercase "b" and "a". Uppercase letters fall through and
        ' are ignored.
        Select Case Asc(e.KeyChar)
            Case 98
                PictureBox3_Click(sender, e)
            Case 97
                PictureBox2_Click(sender, e)
            Case Else
                Exit Sub
        End Select
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBeenden.Click

        HelperModul.GBoo_Programm_Ende = True
        ' The checkbox state is saved whichever button is pressed.
        HelperModul.GBoo_Programm_Ende_Option = CheckBox1.Checked
        Me.Close()
    End Sub

    ''' <summary>
    ''' Escape reaches this handler through CancelButton. With ControlBox off, the buttons and keys
    ''' are the only ways to close.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAbbrechen.Click

        HelperModul.GBoo_Programm_Ende = False
        HelperModul.GBoo_Programm_Ende_Option = CheckBox1.Checked
        Me.Close()
    End Sub

    Private Sub ProgrammEnde_Form_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Call HelperModul.Info_Zeile("INFO", "Wollen Sie das Programm wirklich beenden ?", "", False)
    End Sub

    ''' <summary>
    ''' Call farben_festlegen
    ''' </summary>
    Public Sub FarbenFestlegen()

        Me.DoubleBuffered = True
        Me.Opacity = FIMANFarben.Opacity_auslesen
        Call FIMANFarben.ButtonAnpassung(Me.BtnBeenden, FormArt.Bildschirmmaske, True)
        Call FIMANFarben.ButtonAnpassung(Me.BtnAbbrechen, FormArt.Bildschirmmaske, True)

    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.KeyPreview = True

        Call FarbenFestlegen()
    End Sub
End Class
