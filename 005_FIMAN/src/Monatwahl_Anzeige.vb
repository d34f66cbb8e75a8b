Imports System.Windows.Forms
Public Class Monatwahl_Anzeige

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWeiter.Click
        ' Values 13 to 16 are quarters and 0 to 12 are month choices. A quarter maps as value
        ' minus 12, e.g. RadioButton15 gives 15 - 13 + 1 = 3, so Q3.
        If GInt_Monat > 12 Then
            '****************************Quartal festlegen ****************************
            'Q1= Monate 1-3 , Q2=Monate 4-6 , Q3=Monate 7-9 , Q4=Monate 10-12
            'Monate 1-12 wurden abgewählt => Quartal ermitteln
            GInt_Quartal = GInt_Monat - 13 + 1
            ' sagt aus, nicht wie beim Monat mit 0 arbeiten sonder der Monat wird direkt festgelegt
            GInt_Monat = 0
            GInt_MonatQuartal_Wahlart = 1
        Else
            ' Month mode keeps GInt_Monat as picked, including 0. GInt_Quartal is not touched, so
            ' it may still hold a quarter from an earlier pick.
            GInt_MonatQuartal_Wahlart = 0
        End If
        ' No DialogResult is set. The caller reads the choice only from GInt_Monat, GInt_Quartal
        ' and GInt_MonatQuartal_Wahlart.
        Me.Close()
    End Sub

    Public Sub FarbenFestlegen()
        Me.DoubleBuffered = True
        Me.Opacity = Opacity_auslesen()
        HintergrundAnpassungForm(Me, FormArt.Transparent)
        SchriftanpassungenAlle(Me, FormArt.Transparent)
        ButtonAnpassung(Me.btnWeiter, FormArt.Transparent, False)
    End Sub
    Private Sub Monatwahl_Anzeige_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Info_Zeile("INFO", "Bitte Monat auswählen", "", False)

        Me.Text = ("Monatwahl " & GStr_BuchungsJahr)

        ' Format "MM" yields 01 to 12, so the preselection below only ever hits a month button.
        ' Checking it raises its CheckedChanged handler, which sets GInt_Monat again and enables
        ' btnWeiter.
        GInt_Monat = HelperModul.ConvertToInteger(Format(Now, "MM"))

        ' Case 0 and 13 to 16 cannot match a value taken from Now.
        Select Case GInt_Monat
            Case 0
                RadioButton0.Checked = True
            Case 1
                RadioButton1.Checked = True
            Case 2
                RadioButton2.Checked = True
            Case 3
                RadioButton3.Checked = True
            Case 4
                RadioButton4.Checked = True
            Case 5
                RadioButton5.Checked = True
            Case 6
                RadioButton6.Checked = True
            Case 7
                RadioButton7.Checked = True
            Case 8
                RadioButton8.Checked = True
            Case 9
                RadioButton9.Checked = True
            Case 10
                RadioButton10.Checked = True
            Case 11
                RadioButton11.Checked = True
            Case 12
                RadioButton12.Checked = True
            Case 13
                RadioButton13.Checked = True
            Case 14
                RadioButton14.Checked = True
            Case 15
                RadioButton15.Checked = True
            Case 16
                RadioButton16.Checked = True
        End Select

    End Sub

    ''' <summary>
    ''' These handlers ignore Checked and also run when their button is unchecked. The stored value
    ''' is right only if the newly checked button's event comes after its siblings are cleared.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        GInt_Monat = 1
        btnWeiter.Enabled = True
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        GInt_Monat = 2
        btnWeiter.Enabled = True
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        GInt_Monat = 3
        btnWeiter.Enabled = True
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        GInt_Monat = 4
        btnWeiter.Enabled = True
    End Sub

    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        GInt_Monat = 5
        btnWeiter.Enabled = True
    End Sub

    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        GInt_Monat = 6
        btnWeiter.Enabled = True
    End Sub

    Private Sub RadioButton7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged
        GInt_Monat = 7
        btnWeiter.Enabled = True
    End Sub

    Private Sub RadioButton8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.CheckedChanged
        GInt_Monat = 8
        btnWeiter.Enabled = True
    End Sub

    Private Sub RadioButton9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.CheckedChanged
        GInt_Monat = 9
        btnWeiter.Enabled = True
    End Sub

    Private Sub RadioButton10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.CheckedChanged
        GInt_Monat = 10
        btnWeiter.Enabled = True
    End Sub

    Private Sub RadioButton11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.CheckedChanged
        GInt_Monat = 11
        btnWeiter.Enabled = True
    End Sub

    Private Sub RadioButton12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton12.CheckedChanged
        GInt_Monat = 12
        btnWeiter.Enabled = True
    End Sub

    Private Sub RadioButton0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton0.CheckedChanged
        GInt_Monat = 0
        btnWeiter.Enabled = True
    End Sub

    ''' <summary>
    ''' 13 to 16 must stay above 12, or Button1_Click treats the choice as a month.
    ''' </summary>
    Private Sub RadioButton13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton13.CheckedChanged
        GInt_Monat = 13
        btnWeiter.Enabled = True
    End Sub
    Private Sub RadioButton14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton14.CheckedChanged
        GInt_Monat = 14
        btnWeiter.Enabled = True
    End Sub
    Private Sub RadioButton15_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton15.CheckedChanged
        GInt_Monat = 15
        btnWeiter.Enabled = True
    End Sub
    Private Sub RadioButton16_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton16.CheckedChanged
        GInt_Monat = 16
        btnWeiter.Enabled = True
    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Must follow InitializeComponent, because btnWeiter and the form's controls exist only
        ' after it.
        FarbenFestlegen()

    End Sub

End Class
