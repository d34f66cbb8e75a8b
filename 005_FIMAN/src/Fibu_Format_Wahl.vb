''' <summary>
''' Returns 0 in Kontenplan_Format until a choice is made: 1 for the old format, 2 for the database.
''' </summary>
Public Class Fibu_Format_Wahl
    Private MInt_Kontenplan_Format As Integer

    Public Property Kontenplan_Format As Integer
        Get
            Return MInt_Kontenplan_Format
        End Get
        Set(value As Integer)
            MInt_Kontenplan_Format = value

        End Set
    End Property

    Private Sub btnFormatWahl_Click(sender As Object, e As EventArgs) Handles btnFormatWahl.Click
        Me.Close()
    End Sub

    Private Sub RadioButton1_Click(sender As Object, e As EventArgs) Handles RadioButton1.Click

        MInt_Kontenplan_Format = 1

        ' "weiter" is enabled only after a choice, so closing through it always yields 1 or 2.
        btnFormatWahl.Enabled = True
    End Sub

    Private Sub RadioButton2_Click(sender As Object, e As EventArgs) Handles RadioButton2.Click
        MInt_Kontenplan_Format = 2
        btnFormatWahl.Enabled = True

    End Sub

    Public Sub FarbenFestlegen()

        Me.DoubleBuffered = True

        Me.Opacity = Opacity_auslesen()

        HintergrundAnpassungForm(Me, FormArt.Normal)
        SchriftanpassungenAlle(Me, FormArt.Normal)

    End Sub

    Private Sub Fibu_Format_Wahl_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Must follow InitializeComponent, because the colour and font changes work on the
        ' controls created there.
        FarbenFestlegen()

    End Sub
End Class
