<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class AktienKurse_EinzelAbfrage_Assistent
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AktienKurse_EinzelAbfrage_Assistent))
        Me.btnRichtungLinks = New System.Windows.Forms.Button()
        Me.txtModulName = New System.Windows.Forms.TextBox()
        Me.plnMenue = New System.Windows.Forms.Panel()
        Me.lilFunktion2 = New System.Windows.Forms.LinkLabel()
        Me.lilFunktion1 = New System.Windows.Forms.LinkLabel()
        Me.lilHilfe = New System.Windows.Forms.LinkLabel()
        Me.lilAufgabe = New System.Windows.Forms.LinkLabel()
        Me.btnModulVerwenden = New System.Windows.Forms.Button()
        Me.CHKAssistentUnterdruecken = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnKonfiguration = New System.Windows.Forms.Button()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.plnHilfe = New System.Windows.Forms.Panel()
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.plnMenue.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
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
        Me.txtModulName.Name = "txtModulName"
        Me.txtModulName.ReadOnly = True
        '
        'plnMenue
        '
        resources.ApplyResources(Me.plnMenue, "plnMenue")
        Me.plnMenue.BackColor = System.Drawing.Color.Transparent
        Me.plnMenue.Controls.Add(Me.lilFunktion2)
        Me.plnMenue.Controls.Add(Me.lilFunktion1)
        Me.plnMenue.Controls.Add(Me.lilHilfe)
        Me.plnMenue.Controls.Add(Me.lilAufgabe)
        Me.plnMenue.Controls.Add(Me.btnModulVerwenden)
        Me.plnMenue.Controls.Add(Me.CHKAssistentUnterdruecken)
        Me.plnMenue.Controls.Add(Me.GroupBox1)
        Me.plnMenue.Name = "plnMenue"
        '
        'lilFunktion2
        '
        resources.ApplyResources(Me.lilFunktion2, "lilFunktion2")
        Me.lilFunktion2.LinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lilFunktion2.Name = "lilFunktion2"
        Me.lilFunktion2.TabStop = True
        '
        'lilFunktion1
        '
        resources.ApplyResources(Me.lilFunktion1, "lilFunktion1")
        Me.lilFunktion1.LinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lilFunktion1.Name = "lilFunktion1"
        Me.lilFunktion1.TabStop = True
        '
        'lilHilfe
        '
        resources.ApplyResources(Me.lilHilfe, "lilHilfe")
        Me.lilHilfe.LinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lilHilfe.Name = "lilHilfe"
        Me.lilHilfe.TabStop = True
        '
        'lilAufgabe
        '
        resources.ApplyResources(Me.lilAufgabe, "lilAufgabe")
        Me.lilAufgabe.LinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lilAufgabe.Name = "lilAufgabe"
        Me.lilAufgabe.TabStop = True
        '
        'btnModulVerwenden
        '
        resources.ApplyResources(Me.btnModulVerwenden, "btnModulVerwenden")
        Me.btnModulVerwenden.BackColor = System.Drawing.Color.Transparent
        Me.btnModulVerwenden.ForeColor = System.Drawing.Color.Black
        Me.btnModulVerwenden.Image = My.Resources.Resources.Vista_Oeffnen2
        Me.btnModulVerwenden.Name = "btnModulVerwenden"
        Me.btnModulVerwenden.UseVisualStyleBackColor = False
        '
        'CHKAssistentUnterdruecken
        '
        resources.ApplyResources(Me.CHKAssistentUnterdruecken, "CHKAssistentUnterdruecken")
        Me.CHKAssistentUnterdruecken.ForeColor = System.Drawing.Color.White
        Me.CHKAssistentUnterdruecken.Name = "CHKAssistentUnterdruecken"
        Me.CHKAssistentUnterdruecken.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.btnKonfiguration)
        Me.GroupBox1.Controls.Add(Me.RadioButton3)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'btnKonfiguration
        '
        resources.ApplyResources(Me.btnKonfiguration, "btnKonfiguration")
        Me.btnKonfiguration.BackColor = System.Drawing.Color.Transparent
        Me.btnKonfiguration.ForeColor = System.Drawing.Color.Black
        Me.btnKonfiguration.Image = My.Resources.Resources.Vista_rechts
        Me.btnKonfiguration.Name = "btnKonfiguration"
        Me.btnKonfiguration.UseVisualStyleBackColor = False
        '
        'RadioButton3
        '
        resources.ApplyResources(Me.RadioButton3, "RadioButton3")
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        resources.ApplyResources(Me.RadioButton2, "RadioButton2")
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        resources.ApplyResources(Me.RadioButton1, "RadioButton1")
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'plnHilfe
        '
        Me.plnHilfe.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.plnHilfe.Controls.Add(Me.lblTitel)
        Me.plnHilfe.Controls.Add(Me.btnRichtungLinks)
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
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.txtModulName)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'AktienKurse_EinzelAbfrage_Assistent
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.plnMenue)
        Me.Controls.Add(Me.plnHilfe)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AktienKurse_EinzelAbfrage_Assistent"
        Me.plnMenue.ResumeLayout(False)
        Me.plnMenue.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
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
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents btnKonfiguration As Button
    Friend WithEvents RadioButton3 As RadioButton
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents lilFunktion2 As LinkLabel
    Friend WithEvents lilFunktion1 As LinkLabel
    Friend WithEvents Panel1 As Panel
End Class
