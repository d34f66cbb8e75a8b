<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Bankkonten_Verwalten_Form
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LvBanken = New System.Windows.Forms.ListView()
        Me.txtBezeichnung = New System.Windows.Forms.TextBox()
        Me.txtBank = New System.Windows.Forms.TextBox()
        Me.txtBLZ = New System.Windows.Forms.TextBox()
        Me.txtKonto = New System.Windows.Forms.TextBox()
        Me.txtIBAN = New System.Windows.Forms.TextBox()
        Me.txtBIC = New System.Windows.Forms.TextBox()
        Me.txtNummer = New System.Windows.Forms.TextBox()
        Me.lblKontenZeile = New System.Windows.Forms.Label()
        Me.lblKontenKlasse = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LvBanken
        '
        Me.LvBanken.FullRowSelect = True
        Me.LvBanken.HideSelection = False
        Me.LvBanken.Location = New System.Drawing.Point(12, 12)
        Me.LvBanken.MultiSelect = False
        Me.LvBanken.Name = "LvBanken"
        Me.LvBanken.Size = New System.Drawing.Size(760, 250)
        Me.LvBanken.View = System.Windows.Forms.View.Details
        Me.LvBanken.Columns.Add("Kontobezeichnung", 160)
        Me.LvBanken.Columns.Add("Bank", 160)
        Me.LvBanken.Columns.Add("BLZ", 80)
        Me.LvBanken.Columns.Add("Konto", 100)
        Me.LvBanken.Columns.Add("IBAN", 160)
        Me.LvBanken.Columns.Add("BIC", 90)
        Me.LvBanken.Columns.Add("Sachkonto", 80)
        Me.Controls.Add(Me.LvBanken)
        '
        'Eingabefelder, je mit Beschriftung links
        '
        Dim LTxt_Felder() As System.Windows.Forms.TextBox = {Me.txtBezeichnung, Me.txtBank, Me.txtBLZ, Me.txtKonto, Me.txtIBAN, Me.txtBIC, Me.txtNummer}
        Dim LStr_Texte() As String = {"Kontobezeichnung", "Bank", "BLZ", "Konto", "IBAN", "BIC", "Sachkonto"}
        For i As Integer = 0 To LTxt_Felder.Length - 1
            Dim LLbl As New System.Windows.Forms.Label()
            LLbl.Text = LStr_Texte(i)
            LLbl.Location = New System.Drawing.Point(12, 275 + i * 28)
            LLbl.Size = New System.Drawing.Size(126, 20)
            Me.Controls.Add(LLbl)
            LTxt_Felder(i).Name = "txt" & LStr_Texte(i)
            LTxt_Felder(i).Location = New System.Drawing.Point(140, 272 + i * 28)
            LTxt_Felder(i).Size = New System.Drawing.Size(300, 20)
            Me.Controls.Add(LTxt_Felder(i))
        Next
        Me.txtBLZ.MaxLength = 8
        Me.txtIBAN.MaxLength = 34
        Me.txtBIC.MaxLength = 11
        '
        'lblKontenZeile, lblKontenKlasse: Stelle des Sachkontos im Kontenplan
        '
        Me.lblKontenZeile.Name = "lblKontenZeile"
        Me.lblKontenZeile.Text = "0"
        Me.lblKontenZeile.Visible = False
        Me.Controls.Add(Me.lblKontenZeile)
        Me.lblKontenKlasse.Name = "lblKontenKlasse"
        Me.lblKontenKlasse.Text = "0"
        Me.lblKontenKlasse.Visible = False
        Me.Controls.Add(Me.lblKontenKlasse)
        '
        'Bankkonten_Verwalten_Form
        '
        Me.ClientSize = New System.Drawing.Size(784, 480)
        Me.Name = "Bankkonten_Verwalten_Form"
        Me.Text = "Bankkonten verwalten"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents LvBanken As System.Windows.Forms.ListView
    Friend WithEvents txtBezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents txtBank As System.Windows.Forms.TextBox
    Friend WithEvents txtBLZ As System.Windows.Forms.TextBox
    Friend WithEvents txtKonto As System.Windows.Forms.TextBox
    Friend WithEvents txtIBAN As System.Windows.Forms.TextBox
    Friend WithEvents txtBIC As System.Windows.Forms.TextBox
    Friend WithEvents txtNummer As System.Windows.Forms.TextBox
    Friend WithEvents lblKontenZeile As System.Windows.Forms.Label
    Friend WithEvents lblKontenKlasse As System.Windows.Forms.Label
End Class
