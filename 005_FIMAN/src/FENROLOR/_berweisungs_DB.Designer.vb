Imports FIMAN
Namespace Global.FENROLOR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Überweisungs_Datenbank
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Überweisungs_Datenbank))
        Me.SuchenZurueck = New System.Windows.Forms.Button()
        Me.SuchenTextbox = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtEmpfaengerName = New System.Windows.Forms.TextBox()
        Me.txtEmpfaengerKonto = New System.Windows.Forms.TextBox()
        Me.txtEmpfaengerBank = New System.Windows.Forms.TextBox()
        Me.txtBetrag = New System.Windows.Forms.TextBox()
        Me.txtVerwendungszweck1 = New System.Windows.Forms.TextBox()
        Me.txtVerwendungszweck2 = New System.Windows.Forms.TextBox()
        Me.txtVerwendungszweck3 = New System.Windows.Forms.TextBox()
        Me.txtVerwendungszweck4 = New System.Windows.Forms.TextBox()
        Me.txtAbsenderName = New System.Windows.Forms.TextBox()
        Me.txtAbsenderKonto = New System.Windows.Forms.TextBox()
        Me.txtAbsenderBLZ = New System.Windows.Forms.TextBox()
        Me.txtEmpfaengerBLZ = New System.Windows.Forms.TextBox()
        Me.txtAbsenderBank = New System.Windows.Forms.TextBox()
        Me.txtDatum = New System.Windows.Forms.TextBox()
        Me.txtEmpfaengerBIC = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtEmpfaengerIBAN = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label_NR = New System.Windows.Forms.Label()
        Me.txtAbsenderBIC = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtAbsenderIBAN = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chkGebucht = New System.Windows.Forms.CheckBox()
        Me.chkDTA = New System.Windows.Forms.CheckBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.txtKontoHaben_Erstellung = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtKontoSoll_Erstellung = New System.Windows.Forms.TextBox()
        Me.SuchenButton = New System.Windows.Forms.Button()
        Me.chkSEPA = New System.Windows.Forms.CheckBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtKontoHaben_Ausgleich = New System.Windows.Forms.TextBox()
        Me.txtKontoSoll_Ausgleich = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cboWaehrung = New System.Windows.Forms.ComboBox()
        Me.BtnSuchenVerw1 = New System.Windows.Forms.Button()
        Me.BtnSuchenVerw3 = New System.Windows.Forms.Button()
        Me.BtnSuchenVerw2 = New System.Windows.Forms.Button()
        Me.BtnSuchenVerw4 = New System.Windows.Forms.Button()
        Me.BtnSuchenAbsender = New System.Windows.Forms.Button()
        Me.BtnSuchenEBank = New System.Windows.Forms.Button()
        Me.BtnSuchenABank = New System.Windows.Forms.Button()
        Me.BtnSuchenBetrag = New System.Windows.Forms.Button()
        Me.BtnSuchenKomplettliste = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BtnSuchenEmpfaenger = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.trvUeberweisungen = New System.Windows.Forms.TreeView()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'SuchenZurueck
        '
        resources.ApplyResources(Me.SuchenZurueck, "SuchenZurueck")
        Me.SuchenZurueck.BackColor = System.Drawing.Color.Transparent
        Me.SuchenZurueck.Image = My.Resources.Resources._16Undo
        Me.SuchenZurueck.Name = "SuchenZurueck"
        Me.HelpProvider1.SetShowHelp(Me.SuchenZurueck, CType(resources.GetObject("SuchenZurueck.ShowHelp"), Boolean))
        Me.SuchenZurueck.UseVisualStyleBackColor = False
        '
        'SuchenTextbox
        '
        resources.ApplyResources(Me.SuchenTextbox, "SuchenTextbox")
        Me.SuchenTextbox.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SuchenTextbox.Name = "SuchenTextbox"
        Me.HelpProvider1.SetShowHelp(Me.SuchenTextbox, CType(resources.GetObject("SuchenTextbox.ShowHelp"), Boolean))
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Name = "Label10"
        Me.HelpProvider1.SetShowHelp(Me.Label10, CType(resources.GetObject("Label10.ShowHelp"), Boolean))
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Name = "Label15"
        Me.HelpProvider1.SetShowHelp(Me.Label15, CType(resources.GetObject("Label15.ShowHelp"), Boolean))
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Name = "Label16"
        Me.HelpProvider1.SetShowHelp(Me.Label16, CType(resources.GetObject("Label16.ShowHelp"), Boolean))
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Name = "Label12"
        Me.HelpProvider1.SetShowHelp(Me.Label12, CType(resources.GetObject("Label12.ShowHelp"), Boolean))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'Label100
        '
        resources.ApplyResources(Me.Label100, "Label100")
        Me.Label100.ForeColor = System.Drawing.Color.White
        Me.Label100.Name = "Label100"
        Me.HelpProvider1.SetShowHelp(Me.Label100, CType(resources.GetObject("Label100.ShowHelp"), Boolean))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Name = "Label11"
        Me.HelpProvider1.SetShowHelp(Me.Label11, CType(resources.GetObject("Label11.ShowHelp"), Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Name = "Label7"
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Name = "Label9"
        Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"), Boolean))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'txtEmpfaengerName
        '
        Me.txtEmpfaengerName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtEmpfaengerName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtEmpfaengerName, "txtEmpfaengerName")
        Me.txtEmpfaengerName.Name = "txtEmpfaengerName"
        Me.HelpProvider1.SetShowHelp(Me.txtEmpfaengerName, CType(resources.GetObject("txtEmpfaengerName.ShowHelp"), Boolean))
        '
        'txtEmpfaengerKonto
        '
        Me.txtEmpfaengerKonto.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtEmpfaengerKonto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtEmpfaengerKonto, "txtEmpfaengerKonto")
        Me.txtEmpfaengerKonto.ForeColor = System.Drawing.Color.Yellow
        Me.txtEmpfaengerKonto.Name = "txtEmpfaengerKonto"
        Me.HelpProvider1.SetShowHelp(Me.txtEmpfaengerKonto, CType(resources.GetObject("txtEmpfaengerKonto.ShowHelp"), Boolean))
        '
        'txtEmpfaengerBank
        '
        Me.txtEmpfaengerBank.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtEmpfaengerBank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtEmpfaengerBank, "txtEmpfaengerBank")
        Me.txtEmpfaengerBank.ForeColor = System.Drawing.Color.Yellow
        Me.txtEmpfaengerBank.Name = "txtEmpfaengerBank"
        Me.HelpProvider1.SetShowHelp(Me.txtEmpfaengerBank, CType(resources.GetObject("txtEmpfaengerBank.ShowHelp"), Boolean))
        '
        'txtBetrag
        '
        Me.txtBetrag.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBetrag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBetrag, "txtBetrag")
        Me.txtBetrag.ForeColor = System.Drawing.Color.Yellow
        Me.txtBetrag.Name = "txtBetrag"
        Me.HelpProvider1.SetShowHelp(Me.txtBetrag, CType(resources.GetObject("txtBetrag.ShowHelp"), Boolean))
        '
        'txtVerwendungszweck1
        '
        Me.txtVerwendungszweck1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtVerwendungszweck1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtVerwendungszweck1, "txtVerwendungszweck1")
        Me.txtVerwendungszweck1.ForeColor = System.Drawing.Color.Yellow
        Me.txtVerwendungszweck1.Name = "txtVerwendungszweck1"
        Me.HelpProvider1.SetShowHelp(Me.txtVerwendungszweck1, CType(resources.GetObject("txtVerwendungszweck1.ShowHelp"), Boolean))
        '
        'txtVerwendungszweck2
        '
        Me.txtVerwendungszweck2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtVerwendungszweck2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtVerwendungszweck2, "txtVerwendungszweck2")
        Me.txtVerwendungszweck2.ForeColor = System.Drawing.Color.Yellow
        Me.txtVerwendungszweck2.Name = "txtVerwendungszweck2"
        Me.HelpProvider1.SetShowHelp(Me.txtVerwendungszweck2, CType(resources.GetObject("txtVerwendungszweck2.ShowHelp"), Boolean))
        '
        'txtVerwendungszweck3
        '
        Me.txtVerwendungszweck3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtVerwendungszweck3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtVerwendungszweck3, "txtVerwendungszweck3")
        Me.txtVerwendungszweck3.ForeColor = System.Drawing.Color.Yellow
        Me.txtVerwendungszweck3.Name = "txtVerwendungszweck3"
        Me.HelpProvider1.SetShowHelp(Me.txtVerwendungszweck3, CType(resources.GetObject("txtVerwendungszweck3.ShowHelp"), Boolean))
        '
        'txtVerwendungszweck4
        '
        Me.txtVerwendungszweck4.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtVerwendungszweck4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtVerwendungszweck4, "txtVerwendungszweck4")
        Me.txtVerwendungszweck4.ForeColor = System.Drawing.Color.Yellow
        Me.txtVerwendungszweck4.Name = "txtVerwendungszweck4"
        Me.HelpProvider1.SetShowHelp(Me.txtVerwendungszweck4, CType(resources.GetObject("txtVerwendungszweck4.ShowHelp"), Boolean))
        '
        'txtAbsenderName
        '
        Me.txtAbsenderName.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtAbsenderName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtAbsenderName, "txtAbsenderName")
        Me.txtAbsenderName.ForeColor = System.Drawing.Color.Yellow
        Me.txtAbsenderName.Name = "txtAbsenderName"
        Me.HelpProvider1.SetShowHelp(Me.txtAbsenderName, CType(resources.GetObject("txtAbsenderName.ShowHelp"), Boolean))
        '
        'txtAbsenderKonto
        '
        Me.txtAbsenderKonto.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtAbsenderKonto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtAbsenderKonto, "txtAbsenderKonto")
        Me.txtAbsenderKonto.ForeColor = System.Drawing.Color.Yellow
        Me.txtAbsenderKonto.Name = "txtAbsenderKonto"
        Me.HelpProvider1.SetShowHelp(Me.txtAbsenderKonto, CType(resources.GetObject("txtAbsenderKonto.ShowHelp"), Boolean))
        '
        'txtAbsenderBLZ
        '
        Me.txtAbsenderBLZ.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtAbsenderBLZ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtAbsenderBLZ, "txtAbsenderBLZ")
        Me.txtAbsenderBLZ.ForeColor = System.Drawing.Color.Yellow
        Me.txtAbsenderBLZ.Name = "txtAbsenderBLZ"
        Me.HelpProvider1.SetShowHelp(Me.txtAbsenderBLZ, CType(resources.GetObject("txtAbsenderBLZ.ShowHelp"), Boolean))
        '
        'txtEmpfaengerBLZ
        '
        Me.txtEmpfaengerBLZ.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtEmpfaengerBLZ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtEmpfaengerBLZ, "txtEmpfaengerBLZ")
        Me.txtEmpfaengerBLZ.ForeColor = System.Drawing.Color.Yellow
        Me.txtEmpfaengerBLZ.Name = "txtEmpfaengerBLZ"
        Me.HelpProvider1.SetShowHelp(Me.txtEmpfaengerBLZ, CType(resources.GetObject("txtEmpfaengerBLZ.ShowHelp"), Boolean))
        '
        'txtAbsenderBank
        '
        Me.txtAbsenderBank.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtAbsenderBank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtAbsenderBank, "txtAbsenderBank")
        Me.txtAbsenderBank.ForeColor = System.Drawing.Color.Yellow
        Me.txtAbsenderBank.Name = "txtAbsenderBank"
        Me.HelpProvider1.SetShowHelp(Me.txtAbsenderBank, CType(resources.GetObject("txtAbsenderBank.ShowHelp"), Boolean))
        '
        'txtDatum
        '
        Me.txtDatum.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtDatum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtDatum, "txtDatum")
        Me.txtDatum.ForeColor = System.Drawing.Color.Yellow
        Me.txtDatum.Name = "txtDatum"
        Me.HelpProvider1.SetShowHelp(Me.txtDatum, CType(resources.GetObject("txtDatum.ShowHelp"), Boolean))
        '
        'txtEmpfaengerBIC
        '
        Me.txtEmpfaengerBIC.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtEmpfaengerBIC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtEmpfaengerBIC, "txtEmpfaengerBIC")
        Me.txtEmpfaengerBIC.ForeColor = System.Drawing.Color.Yellow
        Me.txtEmpfaengerBIC.Name = "txtEmpfaengerBIC"
        Me.HelpProvider1.SetShowHelp(Me.txtEmpfaengerBIC, CType(resources.GetObject("txtEmpfaengerBIC.ShowHelp"), Boolean))
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Name = "Label18"
        Me.HelpProvider1.SetShowHelp(Me.Label18, CType(resources.GetObject("Label18.ShowHelp"), Boolean))
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Name = "Label13"
        Me.HelpProvider1.SetShowHelp(Me.Label13, CType(resources.GetObject("Label13.ShowHelp"), Boolean))
        '
        'txtEmpfaengerIBAN
        '
        Me.txtEmpfaengerIBAN.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtEmpfaengerIBAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtEmpfaengerIBAN, "txtEmpfaengerIBAN")
        Me.txtEmpfaengerIBAN.ForeColor = System.Drawing.Color.Yellow
        Me.txtEmpfaengerIBAN.Name = "txtEmpfaengerIBAN"
        Me.HelpProvider1.SetShowHelp(Me.txtEmpfaengerIBAN, CType(resources.GetObject("txtEmpfaengerIBAN.ShowHelp"), Boolean))
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Name = "Label17"
        Me.HelpProvider1.SetShowHelp(Me.Label17, CType(resources.GetObject("Label17.ShowHelp"), Boolean))
        '
        'Label_NR
        '
        resources.ApplyResources(Me.Label_NR, "Label_NR")
        Me.Label_NR.ForeColor = System.Drawing.Color.White
        Me.Label_NR.Name = "Label_NR"
        Me.HelpProvider1.SetShowHelp(Me.Label_NR, CType(resources.GetObject("Label_NR.ShowHelp"), Boolean))
        '
        'txtAbsenderBIC
        '
        Me.txtAbsenderBIC.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtAbsenderBIC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtAbsenderBIC, "txtAbsenderBIC")
        Me.txtAbsenderBIC.ForeColor = System.Drawing.Color.Yellow
        Me.txtAbsenderBIC.Name = "txtAbsenderBIC"
        Me.HelpProvider1.SetShowHelp(Me.txtAbsenderBIC, CType(resources.GetObject("txtAbsenderBIC.ShowHelp"), Boolean))
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Name = "Label20"
        Me.HelpProvider1.SetShowHelp(Me.Label20, CType(resources.GetObject("Label20.ShowHelp"), Boolean))
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Name = "Label19"
        Me.HelpProvider1.SetShowHelp(Me.Label19, CType(resources.GetObject("Label19.ShowHelp"), Boolean))
        '
        'txtAbsenderIBAN
        '
        Me.txtAbsenderIBAN.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtAbsenderIBAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtAbsenderIBAN, "txtAbsenderIBAN")
        Me.txtAbsenderIBAN.ForeColor = System.Drawing.Color.Yellow
        Me.txtAbsenderIBAN.Name = "txtAbsenderIBAN"
        Me.HelpProvider1.SetShowHelp(Me.txtAbsenderIBAN, CType(resources.GetObject("txtAbsenderIBAN.ShowHelp"), Boolean))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Name = "Label8"
        Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"), Boolean))
        '
        'chkGebucht
        '
        resources.ApplyResources(Me.chkGebucht, "chkGebucht")
        Me.chkGebucht.ForeColor = System.Drawing.Color.White
        Me.chkGebucht.Name = "chkGebucht"
        Me.HelpProvider1.SetShowHelp(Me.chkGebucht, CType(resources.GetObject("chkGebucht.ShowHelp"), Boolean))
        Me.chkGebucht.UseVisualStyleBackColor = True
        '
        'chkDTA
        '
        resources.ApplyResources(Me.chkDTA, "chkDTA")
        Me.chkDTA.ForeColor = System.Drawing.Color.White
        Me.chkDTA.Name = "chkDTA"
        Me.HelpProvider1.SetShowHelp(Me.chkDTA, CType(resources.GetObject("chkDTA.ShowHelp"), Boolean))
        Me.chkDTA.UseVisualStyleBackColor = True
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'txtKontoHaben_Erstellung
        '
        Me.txtKontoHaben_Erstellung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtKontoHaben_Erstellung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtKontoHaben_Erstellung, "txtKontoHaben_Erstellung")
        Me.txtKontoHaben_Erstellung.ForeColor = System.Drawing.Color.Yellow
        Me.txtKontoHaben_Erstellung.Name = "txtKontoHaben_Erstellung"
        Me.HelpProvider1.SetShowHelp(Me.txtKontoHaben_Erstellung, CType(resources.GetObject("txtKontoHaben_Erstellung.ShowHelp"), Boolean))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'txtKontoSoll_Erstellung
        '
        Me.txtKontoSoll_Erstellung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtKontoSoll_Erstellung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtKontoSoll_Erstellung, "txtKontoSoll_Erstellung")
        Me.txtKontoSoll_Erstellung.ForeColor = System.Drawing.Color.Yellow
        Me.txtKontoSoll_Erstellung.Name = "txtKontoSoll_Erstellung"
        Me.HelpProvider1.SetShowHelp(Me.txtKontoSoll_Erstellung, CType(resources.GetObject("txtKontoSoll_Erstellung.ShowHelp"), Boolean))
        '
        'SuchenButton
        '
        resources.ApplyResources(Me.SuchenButton, "SuchenButton")
        Me.SuchenButton.BackColor = System.Drawing.Color.Transparent
        Me.SuchenButton.Image = My.Resources.Resources._16suchen
        Me.SuchenButton.Name = "SuchenButton"
        Me.HelpProvider1.SetShowHelp(Me.SuchenButton, CType(resources.GetObject("SuchenButton.ShowHelp"), Boolean))
        Me.SuchenButton.UseVisualStyleBackColor = False
        '
        'chkSEPA
        '
        resources.ApplyResources(Me.chkSEPA, "chkSEPA")
        Me.chkSEPA.ForeColor = System.Drawing.Color.White
        Me.chkSEPA.Name = "chkSEPA"
        Me.HelpProvider1.SetShowHelp(Me.chkSEPA, CType(resources.GetObject("chkSEPA.ShowHelp"), Boolean))
        Me.chkSEPA.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.txtVerwendungszweck4)
        Me.Panel3.Controls.Add(Me.Label21)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Label100)
        Me.Panel3.Controls.Add(Me.txtVerwendungszweck3)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.txtVerwendungszweck2)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.txtVerwendungszweck1)
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Name = "Panel3"
        Me.HelpProvider1.SetShowHelp(Me.Panel3, CType(resources.GetObject("Panel3.ShowHelp"), Boolean))
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Name = "Label21"
        Me.HelpProvider1.SetShowHelp(Me.Label21, CType(resources.GetObject("Label21.ShowHelp"), Boolean))
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.txtAbsenderBIC)
        Me.Panel4.Controls.Add(Me.Label22)
        Me.Panel4.Controls.Add(Me.Label20)
        Me.Panel4.Controls.Add(Me.txtAbsenderName)
        Me.Panel4.Controls.Add(Me.Label19)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.txtAbsenderIBAN)
        Me.Panel4.Controls.Add(Me.txtAbsenderBLZ)
        Me.Panel4.Controls.Add(Me.txtAbsenderKonto)
        Me.Panel4.Controls.Add(Me.txtAbsenderBank)
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.Label7)
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.Name = "Panel4"
        Me.HelpProvider1.SetShowHelp(Me.Panel4, CType(resources.GetObject("Panel4.ShowHelp"), Boolean))
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Name = "Label22"
        Me.HelpProvider1.SetShowHelp(Me.Label22, CType(resources.GetObject("Label22.ShowHelp"), Boolean))
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label26)
        Me.Panel5.Controls.Add(Me.Label25)
        Me.Panel5.Controls.Add(Me.txtKontoHaben_Ausgleich)
        Me.Panel5.Controls.Add(Me.txtKontoSoll_Ausgleich)
        Me.Panel5.Controls.Add(Me.txtKontoHaben_Erstellung)
        Me.Panel5.Controls.Add(Me.Label23)
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Controls.Add(Me.txtKontoSoll_Erstellung)
        Me.Panel5.Controls.Add(Me.Label5)
        resources.ApplyResources(Me.Panel5, "Panel5")
        Me.Panel5.Name = "Panel5"
        Me.HelpProvider1.SetShowHelp(Me.Panel5, CType(resources.GetObject("Panel5.ShowHelp"), Boolean))
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Name = "Label26"
        Me.HelpProvider1.SetShowHelp(Me.Label26, CType(resources.GetObject("Label26.ShowHelp"), Boolean))
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Name = "Label25"
        Me.HelpProvider1.SetShowHelp(Me.Label25, CType(resources.GetObject("Label25.ShowHelp"), Boolean))
        '
        'txtKontoHaben_Ausgleich
        '
        Me.txtKontoHaben_Ausgleich.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtKontoHaben_Ausgleich.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtKontoHaben_Ausgleich, "txtKontoHaben_Ausgleich")
        Me.txtKontoHaben_Ausgleich.ForeColor = System.Drawing.Color.Yellow
        Me.txtKontoHaben_Ausgleich.Name = "txtKontoHaben_Ausgleich"
        Me.HelpProvider1.SetShowHelp(Me.txtKontoHaben_Ausgleich, CType(resources.GetObject("txtKontoHaben_Ausgleich.ShowHelp"), Boolean))
        '
        'txtKontoSoll_Ausgleich
        '
        Me.txtKontoSoll_Ausgleich.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtKontoSoll_Ausgleich.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtKontoSoll_Ausgleich, "txtKontoSoll_Ausgleich")
        Me.txtKontoSoll_Ausgleich.ForeColor = System.Drawing.Color.Yellow
        Me.txtKontoSoll_Ausgleich.Name = "txtKontoSoll_Ausgleich"
        Me.HelpProvider1.SetShowHelp(Me.txtKontoSoll_Ausgleich, CType(resources.GetObject("txtKontoSoll_Ausgleich.ShowHelp"), Boolean))
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Name = "Label23"
        Me.HelpProvider1.SetShowHelp(Me.Label23, CType(resources.GetObject("Label23.ShowHelp"), Boolean))
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Name = "Label14"
        Me.HelpProvider1.SetShowHelp(Me.Label14, CType(resources.GetObject("Label14.ShowHelp"), Boolean))
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Name = "Label24"
        Me.HelpProvider1.SetShowHelp(Me.Label24, CType(resources.GetObject("Label24.ShowHelp"), Boolean))
        '
        'cboWaehrung
        '
        Me.cboWaehrung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        resources.ApplyResources(Me.cboWaehrung, "cboWaehrung")
        Me.cboWaehrung.ForeColor = System.Drawing.Color.Yellow
        Me.cboWaehrung.FormattingEnabled = True
        Me.cboWaehrung.Name = "cboWaehrung"
        Me.HelpProvider1.SetShowHelp(Me.cboWaehrung, CType(resources.GetObject("cboWaehrung.ShowHelp"), Boolean))
        '
        'BtnSuchenVerw1
        '
        resources.ApplyResources(Me.BtnSuchenVerw1, "BtnSuchenVerw1")
        Me.BtnSuchenVerw1.Name = "BtnSuchenVerw1"
        Me.HelpProvider1.SetShowHelp(Me.BtnSuchenVerw1, CType(resources.GetObject("BtnSuchenVerw1.ShowHelp"), Boolean))
        Me.BtnSuchenVerw1.UseVisualStyleBackColor = True
        '
        'BtnSuchenVerw3
        '
        resources.ApplyResources(Me.BtnSuchenVerw3, "BtnSuchenVerw3")
        Me.BtnSuchenVerw3.Name = "BtnSuchenVerw3"
        Me.HelpProvider1.SetShowHelp(Me.BtnSuchenVerw3, CType(resources.GetObject("BtnSuchenVerw3.ShowHelp"), Boolean))
        Me.BtnSuchenVerw3.UseVisualStyleBackColor = True
        '
        'BtnSuchenVerw2
        '
        resources.ApplyResources(Me.BtnSuchenVerw2, "BtnSuchenVerw2")
        Me.BtnSuchenVerw2.Name = "BtnSuchenVerw2"
        Me.HelpProvider1.SetShowHelp(Me.BtnSuchenVerw2, CType(resources.GetObject("BtnSuchenVerw2.ShowHelp"), Boolean))
        Me.BtnSuchenVerw2.UseVisualStyleBackColor = True
        '
        'BtnSuchenVerw4
        '
        resources.ApplyResources(Me.BtnSuchenVerw4, "BtnSuchenVerw4")
        Me.BtnSuchenVerw4.Name = "BtnSuchenVerw4"
        Me.HelpProvider1.SetShowHelp(Me.BtnSuchenVerw4, CType(resources.GetObject("BtnSuchenVerw4.ShowHelp"), Boolean))
        Me.BtnSuchenVerw4.UseVisualStyleBackColor = True
        '
        'BtnSuchenAbsender
        '
        resources.ApplyResources(Me.BtnSuchenAbsender, "BtnSuchenAbsender")
        Me.BtnSuchenAbsender.Name = "BtnSuchenAbsender"
        Me.HelpProvider1.SetShowHelp(Me.BtnSuchenAbsender, CType(resources.GetObject("BtnSuchenAbsender.ShowHelp"), Boolean))
        Me.BtnSuchenAbsender.UseVisualStyleBackColor = True
        '
        'BtnSuchenEBank
        '
        resources.ApplyResources(Me.BtnSuchenEBank, "BtnSuchenEBank")
        Me.BtnSuchenEBank.Name = "BtnSuchenEBank"
        Me.HelpProvider1.SetShowHelp(Me.BtnSuchenEBank, CType(resources.GetObject("BtnSuchenEBank.ShowHelp"), Boolean))
        Me.BtnSuchenEBank.UseVisualStyleBackColor = True
        '
        'BtnSuchenABank
        '
        resources.ApplyResources(Me.BtnSuchenABank, "BtnSuchenABank")
        Me.BtnSuchenABank.Name = "BtnSuchenABank"
        Me.HelpProvider1.SetShowHelp(Me.BtnSuchenABank, CType(resources.GetObject("BtnSuchenABank.ShowHelp"), Boolean))
        Me.BtnSuchenABank.UseVisualStyleBackColor = True
        '
        'BtnSuchenBetrag
        '
        resources.ApplyResources(Me.BtnSuchenBetrag, "BtnSuchenBetrag")
        Me.BtnSuchenBetrag.Name = "BtnSuchenBetrag"
        Me.HelpProvider1.SetShowHelp(Me.BtnSuchenBetrag, CType(resources.GetObject("BtnSuchenBetrag.ShowHelp"), Boolean))
        Me.BtnSuchenBetrag.UseVisualStyleBackColor = True
        '
        'BtnSuchenKomplettliste
        '
        resources.ApplyResources(Me.BtnSuchenKomplettliste, "BtnSuchenKomplettliste")
        Me.BtnSuchenKomplettliste.Name = "BtnSuchenKomplettliste"
        Me.HelpProvider1.SetShowHelp(Me.BtnSuchenKomplettliste, CType(resources.GetObject("BtnSuchenKomplettliste.ShowHelp"), Boolean))
        Me.BtnSuchenKomplettliste.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.BtnSuchenKomplettliste)
        Me.Panel1.Controls.Add(Me.BtnSuchenBetrag)
        Me.Panel1.Controls.Add(Me.BtnSuchenABank)
        Me.Panel1.Controls.Add(Me.BtnSuchenEBank)
        Me.Panel1.Controls.Add(Me.BtnSuchenAbsender)
        Me.Panel1.Controls.Add(Me.BtnSuchenVerw4)
        Me.Panel1.Controls.Add(Me.BtnSuchenVerw2)
        Me.Panel1.Controls.Add(Me.BtnSuchenVerw3)
        Me.Panel1.Controls.Add(Me.BtnSuchenVerw1)
        Me.Panel1.Controls.Add(Me.BtnSuchenEmpfaenger)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.cboWaehrung)
        Me.Panel1.Controls.Add(Me.Panel5)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.chkSEPA)
        Me.Panel1.Controls.Add(Me.txtDatum)
        Me.Panel1.Controls.Add(Me.chkDTA)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.chkGebucht)
        Me.Panel1.Controls.Add(Me.txtBetrag)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Name = "Panel1"
        '
        'BtnSuchenEmpfaenger
        '
        resources.ApplyResources(Me.BtnSuchenEmpfaenger, "BtnSuchenEmpfaenger")
        Me.BtnSuchenEmpfaenger.Name = "BtnSuchenEmpfaenger"
        Me.BtnSuchenEmpfaenger.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label_NR)
        Me.Panel2.Controls.Add(Me.txtEmpfaengerBIC)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.txtEmpfaengerBank)
        Me.Panel2.Controls.Add(Me.txtEmpfaengerKonto)
        Me.Panel2.Controls.Add(Me.txtEmpfaengerName)
        Me.Panel2.Controls.Add(Me.txtEmpfaengerIBAN)
        Me.Panel2.Controls.Add(Me.txtEmpfaengerBLZ)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.Label16)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'trvUeberweisungen
        '
        resources.ApplyResources(Me.trvUeberweisungen, "trvUeberweisungen")
        Me.trvUeberweisungen.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.trvUeberweisungen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.trvUeberweisungen.HotTracking = True
        Me.trvUeberweisungen.Name = "trvUeberweisungen"
        Me.trvUeberweisungen.ShowLines = False
        '
        'Überweisungs_Datenbank
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ControlBox = False
        Me.Controls.Add(Me.trvUeberweisungen)
        Me.Controls.Add(Me.SuchenButton)
        Me.Controls.Add(Me.SuchenZurueck)
        Me.Controls.Add(Me.SuchenTextbox)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Überweisungs_Datenbank"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SuchenZurueck As System.Windows.Forms.Button
    Friend WithEvents SuchenTextbox As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtEmpfaengerName As System.Windows.Forms.TextBox
    Friend WithEvents txtEmpfaengerKonto As System.Windows.Forms.TextBox
    Friend WithEvents txtEmpfaengerBank As System.Windows.Forms.TextBox
    Friend WithEvents txtBetrag As System.Windows.Forms.TextBox
    Friend WithEvents txtVerwendungszweck1 As System.Windows.Forms.TextBox
    Friend WithEvents txtVerwendungszweck2 As System.Windows.Forms.TextBox
    Friend WithEvents txtVerwendungszweck3 As System.Windows.Forms.TextBox
    Friend WithEvents txtVerwendungszweck4 As System.Windows.Forms.TextBox
    Friend WithEvents txtAbsenderName As System.Windows.Forms.TextBox
    Friend WithEvents txtAbsenderKonto As System.Windows.Forms.TextBox
    Friend WithEvents txtAbsenderBLZ As System.Windows.Forms.TextBox
    Friend WithEvents txtEmpfaengerBLZ As System.Windows.Forms.TextBox
    Friend WithEvents txtAbsenderBank As System.Windows.Forms.TextBox
    Friend WithEvents txtDatum As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chkGebucht As System.Windows.Forms.CheckBox
    Friend WithEvents chkDTA As System.Windows.Forms.CheckBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents Label_NR As System.Windows.Forms.Label
    Friend WithEvents txtKontoHaben_Erstellung As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtKontoSoll_Erstellung As System.Windows.Forms.TextBox
    Friend WithEvents SuchenButton As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents trvUeberweisungen As System.Windows.Forms.TreeView
    Friend WithEvents txtEmpfaengerBIC As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtEmpfaengerIBAN As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents chkSEPA As System.Windows.Forms.CheckBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtAbsenderIBAN As System.Windows.Forms.TextBox
    Friend WithEvents txtAbsenderBIC As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cboWaehrung As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtKontoHaben_Ausgleich As System.Windows.Forms.TextBox
    Friend WithEvents txtKontoSoll_Ausgleich As System.Windows.Forms.TextBox
    Friend WithEvents BtnSuchenKomplettliste As System.Windows.Forms.Button
    Friend WithEvents BtnSuchenBetrag As System.Windows.Forms.Button
    Friend WithEvents BtnSuchenABank As System.Windows.Forms.Button
    Friend WithEvents BtnSuchenEBank As System.Windows.Forms.Button
    Friend WithEvents BtnSuchenAbsender As System.Windows.Forms.Button
    Friend WithEvents BtnSuchenVerw4 As System.Windows.Forms.Button
    Friend WithEvents BtnSuchenVerw2 As System.Windows.Forms.Button
    Friend WithEvents BtnSuchenVerw3 As System.Windows.Forms.Button
    Friend WithEvents BtnSuchenVerw1 As System.Windows.Forms.Button
    Friend WithEvents BtnSuchenEmpfaenger As System.Windows.Forms.Button
End Class
End Namespace
