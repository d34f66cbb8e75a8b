<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Überweisungs_Datenbank_Assistent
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Überweisungs_Datenbank_Assistent))
        Me.btnRichtungLinks = New System.Windows.Forms.Button()
        Me.txtModulName = New System.Windows.Forms.TextBox()
        Me.plnMenue = New System.Windows.Forms.Panel()
        Me.lilHilfe = New System.Windows.Forms.LinkLabel()
        Me.lilAufgabe = New System.Windows.Forms.LinkLabel()
        Me.btnModulVerwenden = New System.Windows.Forms.Button()
        Me.CHKAssistentUnterdruecken = New System.Windows.Forms.CheckBox()
        Me.plnHilfe = New System.Windows.Forms.Panel()
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.plnMenue.SuspendLayout()
        Me.plnHilfe.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnRichtungLinks
        '
        Me.btnRichtungLinks.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnRichtungLinks, "btnRichtungLinks")
        Me.btnRichtungLinks.Image = My.Resources.Resources.LeftBackButtonEnabled
        Me.btnRichtungLinks.Name = "btnRichtungLinks"
        Me.btnRichtungLinks.UseVisualStyleBackColor = False
        '
        'txtModulName
        '
        resources.ApplyResources(Me.txtModulName, "txtModulName")
        Me.txtModulName.ReadOnly = True
        Me.txtModulName.Name = "txtModulName"
        '
        'plnMenue
        '
        resources.ApplyResources(Me.plnMenue, "plnMenue")
        Me.plnMenue.BackColor = System.Drawing.Color.Transparent
        Me.plnMenue.Controls.Add(Me.lilHilfe)
        Me.plnMenue.Controls.Add(Me.lilAufgabe)
        Me.plnMenue.Controls.Add(Me.btnModulVerwenden)
        Me.plnMenue.Controls.Add(Me.CHKAssistentUnterdruecken)
        Me.plnMenue.Name = "plnMenue"
        '
        'lilHilfe
        '
        resources.ApplyResources(Me.lilHilfe, "lilHilfe")
        Me.lilHilfe.BackColor = System.Drawing.Color.Transparent
        Me.lilHilfe.LinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lilHilfe.Name = "lilHilfe"
        Me.lilHilfe.TabStop = True
        '
        'lilAufgabe
        '
        resources.ApplyResources(Me.lilAufgabe, "lilAufgabe")
        Me.lilAufgabe.BackColor = System.Drawing.Color.Transparent
        Me.lilAufgabe.LinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lilAufgabe.Name = "lilAufgabe"
        Me.lilAufgabe.TabStop = True
        '
        'btnModulVerwenden
        '
        resources.ApplyResources(Me.btnModulVerwenden, "btnModulVerwenden")
        Me.btnModulVerwenden.BackColor = System.Drawing.Color.Transparent
        Me.btnModulVerwenden.Image = My.Resources.Resources.Vista_Oeffnen2
        Me.btnModulVerwenden.Name = "btnModulVerwenden"
        Me.btnModulVerwenden.UseVisualStyleBackColor = False
        '
        'CHKAssistentUnterdruecken
        '
        resources.ApplyResources(Me.CHKAssistentUnterdruecken, "CHKAssistentUnterdruecken")
        Me.CHKAssistentUnterdruecken.BackColor = System.Drawing.Color.Transparent
        Me.CHKAssistentUnterdruecken.ForeColor = System.Drawing.Color.White
        Me.CHKAssistentUnterdruecken.Name = "CHKAssistentUnterdruecken"
        Me.CHKAssistentUnterdruecken.UseVisualStyleBackColor = False
        '
        'plnHilfe
        '
        Me.plnHilfe.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.plnHilfe.Controls.Add(Me.btnRichtungLinks)
        Me.plnHilfe.Controls.Add(Me.lblTitel)
        Me.plnHilfe.Controls.Add(Me.PictureBox1)
        Me.plnHilfe.Controls.Add(Me.lblInfo)
        resources.ApplyResources(Me.plnHilfe, "plnHilfe")
        Me.plnHilfe.Name = "plnHilfe"
        '
        'lblTitel
        '
        resources.ApplyResources(Me.lblTitel, "lblTitel")
        Me.lblTitel.ForeColor = System.Drawing.Color.White
        Me.lblTitel.Name = "lblTitel"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.I_Info2
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'lblInfo
        '
        Me.lblInfo.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.lblInfo, "lblInfo")
        Me.lblInfo.Name = "lblInfo"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Panel1.Controls.Add(Me.txtModulName)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'Überweisungs_Datenbank_Assistent
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.plnHilfe)
        Me.Controls.Add(Me.plnMenue)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Überweisungs_Datenbank_Assistent"
        Me.plnMenue.ResumeLayout(False)
        Me.plnMenue.PerformLayout()
        Me.plnHilfe.ResumeLayout(False)
        Me.plnHilfe.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnRichtungLinks As Button
    Friend WithEvents txtModulName As TextBox
    Friend WithEvents plnMenue As Panel
    Friend WithEvents lilHilfe As LinkLabel
    Friend WithEvents lilAufgabe As LinkLabel
    Friend WithEvents btnModulVerwenden As Button
    Friend WithEvents CHKAssistentUnterdruecken As CheckBox
    Friend WithEvents plnHilfe As Panel
    Friend WithEvents lblTitel As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents lblInfo As Label
    Friend WithEvents Panel1 As Panel
End Class
