<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WeltKarteForm
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WeltKarteForm))
        Me.lblNewYork = New System.Windows.Forms.Label()
        Me.lblBrasilien = New System.Windows.Forms.Label()
        Me.lblEuropa = New System.Windows.Forms.Label()
        Me.lblSuedafrika = New System.Windows.Forms.Label()
        Me.lblMoskau = New System.Windows.Forms.Label()
        Me.lblSingapur = New System.Windows.Forms.Label()
        Me.lblTokio = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblLondon = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblNewYork
        '
        resources.ApplyResources(Me.lblNewYork, "lblNewYork")
        Me.lblNewYork.BackColor = System.Drawing.Color.Transparent
        Me.lblNewYork.ForeColor = System.Drawing.Color.Black
        Me.lblNewYork.Name = "lblNewYork"
        Me.HelpProvider1.SetShowHelp(Me.lblNewYork, CType(resources.GetObject("lblNewYork.ShowHelp"), Boolean))
        '
        'lblBrasilien
        '
        resources.ApplyResources(Me.lblBrasilien, "lblBrasilien")
        Me.lblBrasilien.BackColor = System.Drawing.Color.Transparent
        Me.lblBrasilien.ForeColor = System.Drawing.Color.Black
        Me.lblBrasilien.Name = "lblBrasilien"
        Me.HelpProvider1.SetShowHelp(Me.lblBrasilien, CType(resources.GetObject("lblBrasilien.ShowHelp"), Boolean))
        '
        'lblEuropa
        '
        resources.ApplyResources(Me.lblEuropa, "lblEuropa")
        Me.lblEuropa.BackColor = System.Drawing.Color.Transparent
        Me.lblEuropa.ForeColor = System.Drawing.Color.Black
        Me.lblEuropa.Name = "lblEuropa"
        Me.HelpProvider1.SetShowHelp(Me.lblEuropa, CType(resources.GetObject("lblEuropa.ShowHelp"), Boolean))
        '
        'lblSuedafrika
        '
        resources.ApplyResources(Me.lblSuedafrika, "lblSuedafrika")
        Me.lblSuedafrika.BackColor = System.Drawing.Color.Transparent
        Me.lblSuedafrika.ForeColor = System.Drawing.Color.Black
        Me.lblSuedafrika.Name = "lblSuedafrika"
        Me.HelpProvider1.SetShowHelp(Me.lblSuedafrika, CType(resources.GetObject("lblSuedafrika.ShowHelp"), Boolean))
        '
        'lblMoskau
        '
        resources.ApplyResources(Me.lblMoskau, "lblMoskau")
        Me.lblMoskau.BackColor = System.Drawing.Color.Transparent
        Me.lblMoskau.ForeColor = System.Drawing.Color.Black
        Me.lblMoskau.Name = "lblMoskau"
        Me.HelpProvider1.SetShowHelp(Me.lblMoskau, CType(resources.GetObject("lblMoskau.ShowHelp"), Boolean))
        '
        'lblSingapur
        '
        resources.ApplyResources(Me.lblSingapur, "lblSingapur")
        Me.lblSingapur.BackColor = System.Drawing.Color.Transparent
        Me.lblSingapur.ForeColor = System.Drawing.Color.Black
        Me.lblSingapur.Name = "lblSingapur"
        Me.HelpProvider1.SetShowHelp(Me.lblSingapur, CType(resources.GetObject("lblSingapur.ShowHelp"), Boolean))
        '
        'lblTokio
        '
        resources.ApplyResources(Me.lblTokio, "lblTokio")
        Me.lblTokio.BackColor = System.Drawing.Color.Transparent
        Me.lblTokio.ForeColor = System.Drawing.Color.Black
        Me.lblTokio.Name = "lblTokio"
        Me.HelpProvider1.SetShowHelp(Me.lblTokio, CType(resources.GetObject("lblTokio.ShowHelp"), Boolean))
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Name = "Label7"
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Name = "Label8"
        Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"), Boolean))
        '
        'lblLondon
        '
        resources.ApplyResources(Me.lblLondon, "lblLondon")
        Me.lblLondon.BackColor = System.Drawing.Color.Transparent
        Me.lblLondon.ForeColor = System.Drawing.Color.Black
        Me.lblLondon.Name = "lblLondon"
        Me.HelpProvider1.SetShowHelp(Me.lblLondon, CType(resources.GetObject("lblLondon.ShowHelp"), Boolean))
        '
        'WeltKarteForm
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.weltkarte
        Me.ControlBox = False
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblLondon)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblTokio)
        Me.Controls.Add(Me.lblSingapur)
        Me.Controls.Add(Me.lblMoskau)
        Me.Controls.Add(Me.lblSuedafrika)
        Me.Controls.Add(Me.lblEuropa)
        Me.Controls.Add(Me.lblBrasilien)
        Me.Controls.Add(Me.lblNewYork)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "WeltKarteForm"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblNewYork As Label
    Friend WithEvents lblBrasilien As Label
    Friend WithEvents lblEuropa As Label
    Friend WithEvents lblSuedafrika As Label
    Friend WithEvents lblMoskau As Label
    Friend WithEvents lblSingapur As Label
    Friend WithEvents lblTokio As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents HelpProvider1 As HelpProvider
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents lblLondon As Label
End Class
