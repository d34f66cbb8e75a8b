Imports System.ComponentModel
Imports System.Linq
Imports FIMANFassade
Imports FIMANHelper
Imports FIMANKonstante
Public Class TaschenRechner
    Dim btnZahlen As New List(Of Button)
    ''' <summary>
    ''' Single keeps about seven significant digits, so long entries are rounded.
    ''' </summary>
    Dim MSin_ZahlNeu As Single, MSin_ZahlAlt As Single '***Zahlen*** (Neu als Berechnung)
    Dim MStr_ZahlenEingabe As String, MStr_Operator As String ' Achtung kann auch Wörter enthalten. Achten bei manipulationen
    Dim MInt_ZahlenAnzahl As Integer
    Sub FarbenFestlegen()
        Me.DoubleBuffered = True 'Image flimmern vermeidung
        Me.Opacity = FIMANFarben.Opacity_auslesen
        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Tablet)
        FIMANFarben.ListBoxAnpassung(ListBox1, True, FormArt.Tablet, BorderStyle.None, FormName.Keine)
        FIMANFarben.Tablet_TextBox(txtDisplay, FormArt.Tablet, 1000)
        FIMANFarben.ButtonAnpassung(btnTeilen, FormArt.Tablet, False)
        FIMANFarben.ButtonAnpassung(btnC, FormArt.Tablet, False)
        FIMANFarben.ButtonAnpassung(btnCE, FormArt.Tablet, False)
        FIMANFarben.ButtonAnpassung(btnGleich, FormArt.Tablet, False)
        FIMANFarben.ButtonAnpassung(btnKomma, FormArt.Tablet, False)
        FIMANFarben.ButtonAnpassung(btnMal, FormArt.Tablet, False)
        FIMANFarben.ButtonAnpassung(btnMinus, FormArt.Tablet, False)
        FIMANFarben.ButtonAnpassung(btnPlus, FormArt.Tablet, False)
        FIMANFarben.ButtonAnpassung(btnTeilen, FormArt.Tablet, False)
        FIMANFarben.ButtonAnpassung(Button6, FormArt.Tablet, False)
        FIMANFarben.ButtonAnpassung(Button7, FormArt.Tablet, False)
        FIMANFarben.ButtonAnpassung(Button10, FormArt.Tablet, False)
        LblDisplay.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Tablet)
        LblRechenweg.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Tablet)
    End Sub
    Private Sub TaschenRechner_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        btnZahlen.Add(Button11)
        btnZahlen.Add(Button14)
        btnZahlen.Add(Button15)
        btnZahlen.Add(Button16)
        btnZahlen.Add(Button17)
        btnZahlen.Add(Button18)
        btnZahlen.Add(Button19)
        btnZahlen.Add(Button20)
        btnZahlen.Add(Button21)
        btnZahlen.Add(Button22)
        ' This assumes exactly ten digit buttons in btnZahlen.
        For i = 0 To 9
            AddHandler btnZahlen(i).Click, AddressOf cmdKey_Click
            FIMANFarben.ButtonAnpassung(btnZahlen(i), FormArt.Tablet, False)
        Next
        ListBox1.Items.Clear()
        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Taschenrechner")
    End Sub
    Public Sub Offline_Hilfe_anzeigen()
        HelperModul.Onlinehilfe_anzeigen("ONLINE_HILFE_Taschenrechner")
    End Sub
    Private Sub cmdKey_Click(sender As Object, e As EventArgs)
        GetNumber(sender.text)
    End Sub
    Sub GetNumber(x As String)
        If x = "," AndAlso InStr(MStr_ZahlenEingabe, ",") > 0 Then Exit Sub
        MInt_ZahlenAnzahl = MInt_ZahlenAnzahl + 1
        ' Every accepted key press counts, including the comma, and the count starts again with each new number.
        If MInt_ZahlenAnzahl < 15 Then 'keine 15 stellige Zahl eingeben
            MStr_ZahlenEingabe = MStr_ZahlenEingabe + x 'Zahl wird hinten anzegügt
            ' A lone comma becomes "0," so the display shows a leading zero.
            If MStr_ZahlenEingabe = "," Then
                MStr_ZahlenEingabe = "0,"
            End If
            Me.txtDisplay.Text = MStr_ZahlenEingabe
            ' Convert.ToSingle parses with the current culture, so the comma works as a decimal
            ' point only where that culture uses it.
            MSin_ZahlNeu = Convert.ToSingle(MStr_ZahlenEingabe)
        End If
    End Sub
    ''' <summary>
    ''' A first operand of 0 means none is stored yet, so a running total that comes out as exactly
    ''' 0 is taken over by the next entry instead of being used in the next step.
    ''' </summary>
    Sub calculate()
        If MSin_ZahlAlt = 0 Then
            MSin_ZahlAlt = MSin_ZahlNeu '1. Zahl wird Zwischengespeichert
            MSin_ZahlNeu = 0
            WerteAuflisten(MStr_ZahlenEingabe)
            MStr_ZahlenEingabe = ""
            MInt_ZahlenAnzahl = 0
        Else
            WerteAuflisten(MStr_Operator & MSin_ZahlNeu.ToString)
            Select Case MStr_Operator
                Case "+"
                    MSin_ZahlAlt = MSin_ZahlAlt + MSin_ZahlNeu
                Case "-"
                    MSin_ZahlAlt = MSin_ZahlAlt - MSin_ZahlNeu
                Case "*"
                    MSin_ZahlAlt = MSin_ZahlAlt * MSin_ZahlNeu
                Case "/"
                    ' Single division by zero gives Infinity or NaN rather than an exception.
                    MSin_ZahlAlt = MSin_ZahlAlt / MSin_ZahlNeu
                Case "^"
                    MSin_ZahlAlt = MSin_ZahlAlt ^ MSin_ZahlNeu
                Case "+/-"
                    MSin_ZahlAlt = MSin_ZahlAlt * -1
            End Select


            Me.txtDisplay.Text = MSin_ZahlAlt.ToString
            WerteAuflisten(MSin_ZahlAlt.ToString)
            MSin_ZahlNeu = 0
            MStr_ZahlenEingabe = ""
            MInt_ZahlenAnzahl = 0
        End If
    End Sub
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles btnC.Click
        MStr_ZahlenEingabe = ""
        MSin_ZahlAlt = 0
        MSin_ZahlNeu = 0
        Me.txtDisplay.Text = "0"
        MInt_ZahlenAnzahl = 0
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles btnKomma.Click
        GetNumber(",")
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnTeilen.Click
        ' calculate runs before the new operator is stored, so the operator pressed earlier is
        ' applied. For 3 + 4 *, the "+" gives 7, and "*" waits for the next number.
        calculate()
        ' The operator is the button's caption, so captions must match the Case labels in
        ' calculate exactly.
        MStr_Operator = Me.btnTeilen.Text
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles btnMal.Click
        calculate()
        MStr_Operator = Me.btnMal.Text
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles btnMinus.Click
        calculate()
        MStr_Operator = Me.btnMinus.Text
    End Sub
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles btnPlus.Click
        calculate()
        MStr_Operator = Me.btnPlus.Text
    End Sub
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        calculate()
        MStr_Operator = Me.Button6.Text
    End Sub
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ' The root applies to the current entry only. A negative entry gives NaN.
        MSin_ZahlNeu = Math.Sqrt(MSin_ZahlNeu)
        Me.txtDisplay.Text = MSin_ZahlNeu.ToString
        MStr_ZahlenEingabe = ""
        MInt_ZahlenAnzahl = 0
    End Sub
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles btnCE.Click
        MStr_ZahlenEingabe = ""
        MSin_ZahlNeu = 0
        Me.txtDisplay.Text = "0"
        MInt_ZahlenAnzahl = 0
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles btnGleich.Click
        If MSin_ZahlAlt = 0 Then
        Else
            calculate()
            ' The result becomes the next entry and the first operand is cleared, so the next
            ' operator chain starts from it.
            MSin_ZahlNeu = MSin_ZahlAlt
            MSin_ZahlAlt = 0
        End If
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        calculate()
        MStr_Operator = Me.Button10.Text
    End Sub

    Sub WerteAuflisten(LStr_Text As String)
        Me.ListBox1.Items.Add(LStr_Text)
        ' Selecting the last item scrolls the tape to the newest step.
        Me.ListBox1.SelectedIndex = ListBox1.Items.Count - 1
    End Sub
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        FarbenFestlegen()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub Button21_Click(sender As Object, e As EventArgs) Handles Button21.Click

    End Sub
End Class
