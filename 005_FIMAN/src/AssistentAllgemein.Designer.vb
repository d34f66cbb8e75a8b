<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AssistentAllgemein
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AssistentAllgemein))
        Me.plnMenue = New System.Windows.Forms.Panel()
        Me.btnVerwenden = New System.Windows.Forms.Button()
        Me.picHilfe = New System.Windows.Forms.PictureBox()
        Me.lbAufgabe = New System.Windows.Forms.Label()
        Me.btnVerwenden2 = New FIMAN.CommandLink()
        Me.btnFunktion2a = New FIMAN.CommandLink()
        Me.btnFunktion1a = New FIMAN.CommandLink()
        Me.btnHilfe2 = New FIMAN.CommandLink()
        Me.btnAufgabe2 = New FIMAN.CommandLink()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtModulName = New System.Windows.Forms.Label()
        Me.plnMenue.SuspendLayout()
        CType(Me.picHilfe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'plnMenue
        '
        resources.ApplyResources(Me.plnMenue, "plnMenue")
        Me.plnMenue.BackColor = System.Drawing.Color.Transparent
        Me.plnMenue.Controls.Add(Me.btnVerwenden)
        Me.plnMenue.Controls.Add(Me.picHilfe)
        Me.plnMenue.Controls.Add(Me.lbAufgabe)
        Me.plnMenue.Controls.Add(Me.btnVerwenden2)
        Me.plnMenue.Controls.Add(Me.btnFunktion2a)
        Me.plnMenue.Controls.Add(Me.btnFunktion1a)
        Me.plnMenue.Controls.Add(Me.btnHilfe2)
        Me.plnMenue.Controls.Add(Me.btnAufgabe2)
        Me.plnMenue.Controls.Add(Me.lblInfo)
        Me.plnMenue.Name = "plnMenue"
        '
        'btnVerwenden
        '
        resources.ApplyResources(Me.btnVerwenden, "btnVerwenden")
        Me.btnVerwenden.BackColor = System.Drawing.Color.Transparent
        Me.btnVerwenden.Image = My.Resources.Resources.Vista_rechts
        Me.btnVerwenden.Name = "btnVerwenden"
        Me.btnVerwenden.UseVisualStyleBackColor = False
        '
        'picHilfe
        '
        resources.ApplyResources(Me.picHilfe, "picHilfe")
        Me.picHilfe.Image = My.Resources.Resources.Vista_Hilfe
        Me.picHilfe.Name = "picHilfe"
        Me.picHilfe.TabStop = False
        '
        'lbAufgabe
        '
        resources.ApplyResources(Me.lbAufgabe, "lbAufgabe")
        Me.lbAufgabe.ForeColor = System.Drawing.Color.White
        Me.lbAufgabe.Name = "lbAufgabe"
        '
        'btnVerwenden2
        '
        Me.btnVerwenden2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.btnVerwenden2, "btnVerwenden2")
        Me.btnVerwenden2.DescriptionText = "Dieses Modul anwenden"
        Me.btnVerwenden2.ForeColor = System.Drawing.Color.Yellow
        Me.btnVerwenden2.HeaderText = "verwenden"
        Me.btnVerwenden2.Image = My.Resources.Resources.grSchild1
        Me.btnVerwenden2.Name = "btnVerwenden2"
        '
        'btnFunktion2a
        '
        Me.btnFunktion2a.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.btnFunktion2a, "btnFunktion2a")
        Me.btnFunktion2a.ForeColor = System.Drawing.Color.Yellow
        Me.btnFunktion2a.HeaderText = "Funktion2"
        Me.btnFunktion2a.Image = My.Resources.Resources.Pfeil_rechts
        Me.btnFunktion2a.Name = "btnFunktion2a"
        '
        'btnFunktion1a
        '
        Me.btnFunktion1a.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.btnFunktion1a, "btnFunktion1a")
        Me.btnFunktion1a.ForeColor = System.Drawing.Color.Yellow
        Me.btnFunktion1a.HeaderText = "Funktion1"
        Me.btnFunktion1a.Image = My.Resources.Resources.Pfeil_rechts
        Me.btnFunktion1a.Name = "btnFunktion1a"
        '
        'btnHilfe2
        '
        Me.btnHilfe2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.btnHilfe2, "btnHilfe2")
        Me.btnHilfe2.DescriptionText = "ausführliche Beschreibung in der Onlinehilfe"
        Me.btnHilfe2.ForeColor = System.Drawing.Color.Yellow
        Me.btnHilfe2.HeaderText = "Hilfe"
        Me.btnHilfe2.Image = My.Resources.Resources.grBuch
        Me.btnHilfe2.Name = "btnHilfe2"
        '
        'btnAufgabe2
        '
        Me.btnAufgabe2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.btnAufgabe2, "btnAufgabe2")
        Me.btnAufgabe2.DescriptionText = "Aufgabe dieses Modules"
        Me.btnAufgabe2.ForeColor = System.Drawing.Color.Yellow
        Me.btnAufgabe2.HeaderText = "Aufgabe"
        Me.btnAufgabe2.Image = My.Resources.Resources.Pfeil_rechts
        Me.btnAufgabe2.Name = "btnAufgabe2"
        '
        'lblInfo
        '
        resources.ApplyResources(Me.lblInfo, "lblInfo")
        Me.lblInfo.ForeColor = System.Drawing.Color.White
        Me.lblInfo.Name = "lblInfo"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.txtModulName)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'txtModulName
        '
        resources.ApplyResources(Me.txtModulName, "txtModulName")
        Me.txtModulName.ForeColor = System.Drawing.Color.White
        Me.txtModulName.Name = "txtModulName"
        '
        'AssistentAllgemein
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.plnMenue)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AssistentAllgemein"
        Me.TopMost = True
        Me.plnMenue.ResumeLayout(False)
        Me.plnMenue.PerformLayout()
        CType(Me.picHilfe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents plnMenue As System.Windows.Forms.Panel
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnVerwenden2 As FIMAN.CommandLink
    Friend WithEvents btnFunktion2a As FIMAN.CommandLink
    Friend WithEvents btnFunktion1a As FIMAN.CommandLink
    Friend WithEvents btnHilfe2 As FIMAN.CommandLink
    Friend WithEvents btnAufgabe2 As FIMAN.CommandLink
    Friend WithEvents lbAufgabe As System.Windows.Forms.Label
    Friend WithEvents picHilfe As System.Windows.Forms.PictureBox
    Friend WithEvents txtModulName As System.Windows.Forms.Label
    Friend WithEvents btnVerwenden As System.Windows.Forms.Button
End Class
