Imports FIMAN
Namespace Global.FENROLOR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class DravenoMANager_Form
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DravenoMANager_Form))
        Me.SuchenTextbox = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSchluessel = New System.Windows.Forms.TextBox()
        Me.txtAnrede = New System.Windows.Forms.TextBox()
        Me.txtNachname = New System.Windows.Forms.TextBox()
        Me.txtVorname = New System.Windows.Forms.TextBox()
        Me.txtTitel = New System.Windows.Forms.TextBox()
        Me.txtStrasse = New System.Windows.Forms.TextBox()
        Me.txtPLZ1 = New System.Windows.Forms.TextBox()
        Me.txtOrt1 = New System.Windows.Forms.TextBox()
        Me.txtPostfach = New System.Windows.Forms.TextBox()
        Me.txtPLZ2 = New System.Windows.Forms.TextBox()
        Me.txtOrt2 = New System.Windows.Forms.TextBox()
        Me.txtTelefon = New System.Windows.Forms.TextBox()
        Me.txtTelefax = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.BtnInternet = New System.Windows.Forms.Button()
        Me.TxtWWW = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Text113a = New System.Windows.Forms.TextBox()
        Me.dtpGeburtstag = New System.Windows.Forms.DateTimePicker()
        Me.TxtEMailAdresse = New System.Windows.Forms.TextBox()
        Me.TxtBeruf = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Command7 = New System.Windows.Forms.Button()
        Me.Command6 = New System.Windows.Forms.Button()
        Me.Command5 = New System.Windows.Forms.Button()
        Me.txtErloeskonto = New System.Windows.Forms.TextBox()
        Me.txtForderungskonto = New System.Windows.Forms.TextBox()
        Me.txtBranche = New System.Windows.Forms.TextBox()
        Me.txtZahlungsziel = New System.Windows.Forms.TextBox()
        Me.txtKundennummer = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtBIC = New System.Windows.Forms.TextBox()
        Me.txtIBAN = New System.Windows.Forms.TextBox()
        Me.Command3 = New System.Windows.Forms.Button()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtKontoNummer = New System.Windows.Forms.TextBox()
        Me.txtBLZ = New System.Windows.Forms.TextBox()
        Me.txtBank = New System.Windows.Forms.TextBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.txtBemerkung = New System.Windows.Forms.RichTextBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.LvUeberweisungen = New System.Windows.Forms.ListView()
        Me.ChArt = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChEmpfaenger = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChSoll = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChHaben = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChBetrag = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChTermin = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChVerwendungszweck = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChInfos = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.List1 = New System.Windows.Forms.ListBox()
        Me.lblDravenoNummer = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.RibbonTab2 = New System.Windows.Forms.RibbonTab()
        Me.RibbonTab3 = New System.Windows.Forms.RibbonTab()
        Me.Ribbon1 = New System.Windows.Forms.Ribbon()
        Me.RibbonTab4 = New System.Windows.Forms.RibbonTab()
        Me.RibbonPanel1 = New System.Windows.Forms.RibbonPanel()
        Me.BtnModul = New System.Windows.Forms.RibbonButton()
        Me.RibbonPanel2 = New System.Windows.Forms.RibbonPanel()
        Me.BtnNeu = New System.Windows.Forms.RibbonButton()
        Me.BtnHinzufuegen = New System.Windows.Forms.RibbonButton()
        Me.BtnAendern = New System.Windows.Forms.RibbonButton()
        Me.BtnLoeschen = New System.Windows.Forms.RibbonButton()
        Me.RibbonPanel3 = New System.Windows.Forms.RibbonPanel()
        Me.BtnUebernehmen = New System.Windows.Forms.RibbonButton()
        Me.BtnUebergabeWord = New System.Windows.Forms.RibbonButton()
        Me.BtnMailSchreiben = New System.Windows.Forms.RibbonButton()
        Me.RpHilfe = New System.Windows.Forms.RibbonPanel()
        Me.RbAssistent = New System.Windows.Forms.RibbonButton()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'SuchenTextbox
        '
        resources.ApplyResources(Me.SuchenTextbox, "SuchenTextbox")
        Me.SuchenTextbox.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.SuchenTextbox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SuchenTextbox.ForeColor = System.Drawing.SystemColors.GrayText
        Me.SuchenTextbox.Name = "SuchenTextbox"
        Me.HelpProvider1.SetShowHelp(Me.SuchenTextbox, CType(resources.GetObject("SuchenTextbox.ShowHelp"), Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'txtSchluessel
        '
        resources.ApplyResources(Me.txtSchluessel, "txtSchluessel")
        Me.txtSchluessel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSchluessel.Name = "txtSchluessel"
        Me.HelpProvider1.SetShowHelp(Me.txtSchluessel, CType(resources.GetObject("txtSchluessel.ShowHelp"), Boolean))
        '
        'txtAnrede
        '
        Me.txtAnrede.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtAnrede.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtAnrede, "txtAnrede")
        Me.txtAnrede.ForeColor = System.Drawing.Color.Yellow
        Me.txtAnrede.Name = "txtAnrede"
        Me.HelpProvider1.SetShowHelp(Me.txtAnrede, CType(resources.GetObject("txtAnrede.ShowHelp"), Boolean))
        '
        'txtNachname
        '
        resources.ApplyResources(Me.txtNachname, "txtNachname")
        Me.txtNachname.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtNachname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNachname.ForeColor = System.Drawing.Color.Yellow
        Me.txtNachname.Name = "txtNachname"
        Me.HelpProvider1.SetShowHelp(Me.txtNachname, CType(resources.GetObject("txtNachname.ShowHelp"), Boolean))
        '
        'txtVorname
        '
        resources.ApplyResources(Me.txtVorname, "txtVorname")
        Me.txtVorname.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtVorname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVorname.ForeColor = System.Drawing.Color.Yellow
        Me.txtVorname.Name = "txtVorname"
        Me.HelpProvider1.SetShowHelp(Me.txtVorname, CType(resources.GetObject("txtVorname.ShowHelp"), Boolean))
        '
        'txtTitel
        '
        resources.ApplyResources(Me.txtTitel, "txtTitel")
        Me.txtTitel.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtTitel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTitel.ForeColor = System.Drawing.Color.Yellow
        Me.txtTitel.Name = "txtTitel"
        Me.HelpProvider1.SetShowHelp(Me.txtTitel, CType(resources.GetObject("txtTitel.ShowHelp"), Boolean))
        '
        'txtStrasse
        '
        resources.ApplyResources(Me.txtStrasse, "txtStrasse")
        Me.txtStrasse.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtStrasse.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStrasse.ForeColor = System.Drawing.Color.Yellow
        Me.txtStrasse.Name = "txtStrasse"
        Me.HelpProvider1.SetShowHelp(Me.txtStrasse, CType(resources.GetObject("txtStrasse.ShowHelp"), Boolean))
        '
        'txtPLZ1
        '
        Me.txtPLZ1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtPLZ1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtPLZ1, "txtPLZ1")
        Me.txtPLZ1.ForeColor = System.Drawing.Color.Yellow
        Me.txtPLZ1.Name = "txtPLZ1"
        Me.HelpProvider1.SetShowHelp(Me.txtPLZ1, CType(resources.GetObject("txtPLZ1.ShowHelp"), Boolean))
        '
        'txtOrt1
        '
        resources.ApplyResources(Me.txtOrt1, "txtOrt1")
        Me.txtOrt1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtOrt1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrt1.ForeColor = System.Drawing.Color.Yellow
        Me.txtOrt1.Name = "txtOrt1"
        Me.HelpProvider1.SetShowHelp(Me.txtOrt1, CType(resources.GetObject("txtOrt1.ShowHelp"), Boolean))
        '
        'txtPostfach
        '
        Me.txtPostfach.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtPostfach.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtPostfach, "txtPostfach")
        Me.txtPostfach.ForeColor = System.Drawing.Color.Yellow
        Me.txtPostfach.Name = "txtPostfach"
        Me.HelpProvider1.SetShowHelp(Me.txtPostfach, CType(resources.GetObject("txtPostfach.ShowHelp"), Boolean))
        '
        'txtPLZ2
        '
        Me.txtPLZ2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtPLZ2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtPLZ2, "txtPLZ2")
        Me.txtPLZ2.ForeColor = System.Drawing.Color.Yellow
        Me.txtPLZ2.Name = "txtPLZ2"
        Me.HelpProvider1.SetShowHelp(Me.txtPLZ2, CType(resources.GetObject("txtPLZ2.ShowHelp"), Boolean))
        '
        'txtOrt2
        '
        resources.ApplyResources(Me.txtOrt2, "txtOrt2")
        Me.txtOrt2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtOrt2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrt2.ForeColor = System.Drawing.Color.Yellow
        Me.txtOrt2.Name = "txtOrt2"
        Me.HelpProvider1.SetShowHelp(Me.txtOrt2, CType(resources.GetObject("txtOrt2.ShowHelp"), Boolean))
        '
        'txtTelefon
        '
        Me.txtTelefon.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtTelefon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtTelefon, "txtTelefon")
        Me.txtTelefon.ForeColor = System.Drawing.Color.Yellow
        Me.txtTelefon.Name = "txtTelefon"
        Me.HelpProvider1.SetShowHelp(Me.txtTelefon, CType(resources.GetObject("txtTelefon.ShowHelp"), Boolean))
        '
        'txtTelefax
        '
        Me.txtTelefax.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtTelefax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtTelefax, "txtTelefax")
        Me.txtTelefax.ForeColor = System.Drawing.Color.Yellow
        Me.txtTelefax.Name = "txtTelefax"
        Me.HelpProvider1.SetShowHelp(Me.txtTelefax, CType(resources.GetObject("txtTelefax.ShowHelp"), Boolean))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"), Boolean))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"), Boolean))
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        Me.HelpProvider1.SetShowHelp(Me.Label10, CType(resources.GetObject("Label10.ShowHelp"), Boolean))
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        Me.HelpProvider1.SetShowHelp(Me.Label11, CType(resources.GetObject("Label11.ShowHelp"), Boolean))
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        Me.HelpProvider1.SetShowHelp(Me.Label12, CType(resources.GetObject("Label12.ShowHelp"), Boolean))
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        Me.HelpProvider1.SetShowHelp(Me.Label13, CType(resources.GetObject("Label13.ShowHelp"), Boolean))
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        Me.HelpProvider1.SetShowHelp(Me.Label14, CType(resources.GetObject("Label14.ShowHelp"), Boolean))
        '
        'TabControl1
        '
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.HelpProvider1.SetShowHelp(Me.TabControl1, CType(resources.GetObject("TabControl1.ShowHelp"), Boolean))
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.BtnInternet)
        Me.TabPage1.Controls.Add(Me.TxtWWW)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.Text113a)
        Me.TabPage1.Controls.Add(Me.dtpGeburtstag)
        Me.TabPage1.Controls.Add(Me.TxtEMailAdresse)
        Me.TabPage1.Controls.Add(Me.TxtBeruf)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.Label16)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.HelpProvider1.SetShowHelp(Me.TabPage1, CType(resources.GetObject("TabPage1.ShowHelp"), Boolean))
        '
        'BtnInternet
        '
        resources.ApplyResources(Me.BtnInternet, "BtnInternet")
        Me.BtnInternet.BackColor = System.Drawing.Color.Transparent
        Me.BtnInternet.Image = My.Resources.Resources._16web_link
        Me.BtnInternet.Name = "BtnInternet"
        Me.HelpProvider1.SetShowHelp(Me.BtnInternet, CType(resources.GetObject("BtnInternet.ShowHelp"), Boolean))
        Me.BtnInternet.UseVisualStyleBackColor = False
        '
        'TxtWWW
        '
        resources.ApplyResources(Me.TxtWWW, "TxtWWW")
        Me.TxtWWW.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtWWW.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtWWW.ForeColor = System.Drawing.Color.Yellow
        Me.TxtWWW.Name = "TxtWWW"
        Me.HelpProvider1.SetShowHelp(Me.TxtWWW, CType(resources.GetObject("TxtWWW.ShowHelp"), Boolean))
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.Name = "Label27"
        Me.HelpProvider1.SetShowHelp(Me.Label27, CType(resources.GetObject("Label27.ShowHelp"), Boolean))
        '
        'Text113a
        '
        Me.Text113a.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Text113a.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Text113a, "Text113a")
        Me.Text113a.ForeColor = System.Drawing.Color.Yellow
        Me.Text113a.Name = "Text113a"
        Me.HelpProvider1.SetShowHelp(Me.Text113a, CType(resources.GetObject("Text113a.ShowHelp"), Boolean))
        '
        'dtpGeburtstag
        '
        resources.ApplyResources(Me.dtpGeburtstag, "dtpGeburtstag")
        Me.dtpGeburtstag.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpGeburtstag.Name = "dtpGeburtstag"
        '
        'TxtEMailAdresse
        '
        resources.ApplyResources(Me.TxtEMailAdresse, "TxtEMailAdresse")
        Me.TxtEMailAdresse.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtEMailAdresse.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtEMailAdresse.ForeColor = System.Drawing.Color.Yellow
        Me.TxtEMailAdresse.Name = "TxtEMailAdresse"
        Me.HelpProvider1.SetShowHelp(Me.TxtEMailAdresse, CType(resources.GetObject("TxtEMailAdresse.ShowHelp"), Boolean))
        '
        'TxtBeruf
        '
        resources.ApplyResources(Me.TxtBeruf, "TxtBeruf")
        Me.TxtBeruf.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TxtBeruf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBeruf.ForeColor = System.Drawing.Color.Yellow
        Me.TxtBeruf.Name = "TxtBeruf"
        Me.HelpProvider1.SetShowHelp(Me.TxtBeruf, CType(resources.GetObject("TxtBeruf.ShowHelp"), Boolean))
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        Me.HelpProvider1.SetShowHelp(Me.Label17, CType(resources.GetObject("Label17.ShowHelp"), Boolean))
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        Me.HelpProvider1.SetShowHelp(Me.Label16, CType(resources.GetObject("Label16.ShowHelp"), Boolean))
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        Me.HelpProvider1.SetShowHelp(Me.Label15, CType(resources.GetObject("Label15.ShowHelp"), Boolean))
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.Command7)
        Me.TabPage2.Controls.Add(Me.Command6)
        Me.TabPage2.Controls.Add(Me.Command5)
        Me.TabPage2.Controls.Add(Me.txtErloeskonto)
        Me.TabPage2.Controls.Add(Me.txtForderungskonto)
        Me.TabPage2.Controls.Add(Me.txtBranche)
        Me.TabPage2.Controls.Add(Me.txtZahlungsziel)
        Me.TabPage2.Controls.Add(Me.txtKundennummer)
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.TabPage2.Controls.Add(Me.Label18)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        Me.HelpProvider1.SetShowHelp(Me.TabPage2, CType(resources.GetObject("TabPage2.ShowHelp"), Boolean))
        '
        'Command7
        '
        Me.Command7.BackColor = System.Drawing.Color.Transparent
        Me.Command7.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.Command7, "Command7")
        Me.Command7.Name = "Command7"
        Me.HelpProvider1.SetShowHelp(Me.Command7, CType(resources.GetObject("Command7.ShowHelp"), Boolean))
        Me.Command7.UseVisualStyleBackColor = False
        '
        'Command6
        '
        Me.Command6.BackColor = System.Drawing.Color.Transparent
        Me.Command6.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.Command6, "Command6")
        Me.Command6.Name = "Command6"
        Me.HelpProvider1.SetShowHelp(Me.Command6, CType(resources.GetObject("Command6.ShowHelp"), Boolean))
        Me.Command6.UseVisualStyleBackColor = False
        '
        'Command5
        '
        Me.Command5.BackColor = System.Drawing.Color.Transparent
        Me.Command5.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.Command5, "Command5")
        Me.Command5.Name = "Command5"
        Me.HelpProvider1.SetShowHelp(Me.Command5, CType(resources.GetObject("Command5.ShowHelp"), Boolean))
        Me.Command5.UseVisualStyleBackColor = False
        '
        'txtErloeskonto
        '
        Me.txtErloeskonto.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtErloeskonto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtErloeskonto, "txtErloeskonto")
        Me.txtErloeskonto.ForeColor = System.Drawing.Color.Yellow
        Me.txtErloeskonto.Name = "txtErloeskonto"
        Me.HelpProvider1.SetShowHelp(Me.txtErloeskonto, CType(resources.GetObject("txtErloeskonto.ShowHelp"), Boolean))
        '
        'txtForderungskonto
        '
        Me.txtForderungskonto.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtForderungskonto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtForderungskonto, "txtForderungskonto")
        Me.txtForderungskonto.ForeColor = System.Drawing.Color.Yellow
        Me.txtForderungskonto.Name = "txtForderungskonto"
        Me.HelpProvider1.SetShowHelp(Me.txtForderungskonto, CType(resources.GetObject("txtForderungskonto.ShowHelp"), Boolean))
        '
        'txtBranche
        '
        Me.txtBranche.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBranche.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtBranche, "txtBranche")
        Me.txtBranche.ForeColor = System.Drawing.Color.Yellow
        Me.txtBranche.Name = "txtBranche"
        Me.HelpProvider1.SetShowHelp(Me.txtBranche, CType(resources.GetObject("txtBranche.ShowHelp"), Boolean))
        '
        'txtZahlungsziel
        '
        Me.txtZahlungsziel.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtZahlungsziel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtZahlungsziel, "txtZahlungsziel")
        Me.txtZahlungsziel.ForeColor = System.Drawing.Color.Yellow
        Me.txtZahlungsziel.Name = "txtZahlungsziel"
        Me.HelpProvider1.SetShowHelp(Me.txtZahlungsziel, CType(resources.GetObject("txtZahlungsziel.ShowHelp"), Boolean))
        '
        'txtKundennummer
        '
        Me.txtKundennummer.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtKundennummer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtKundennummer, "txtKundennummer")
        Me.txtKundennummer.ForeColor = System.Drawing.Color.Yellow
        Me.txtKundennummer.Name = "txtKundennummer"
        Me.HelpProvider1.SetShowHelp(Me.txtKundennummer, CType(resources.GetObject("txtKundennummer.ShowHelp"), Boolean))
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        Me.HelpProvider1.SetShowHelp(Me.Label22, CType(resources.GetObject("Label22.ShowHelp"), Boolean))
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        Me.HelpProvider1.SetShowHelp(Me.Label21, CType(resources.GetObject("Label21.ShowHelp"), Boolean))
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        Me.HelpProvider1.SetShowHelp(Me.Label20, CType(resources.GetObject("Label20.ShowHelp"), Boolean))
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        Me.HelpProvider1.SetShowHelp(Me.Label19, CType(resources.GetObject("Label19.ShowHelp"), Boolean))
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        Me.HelpProvider1.SetShowHelp(Me.Label18, CType(resources.GetObject("Label18.ShowHelp"), Boolean))
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.Label1)
        Me.TabPage3.Controls.Add(Me.Label26)
        Me.TabPage3.Controls.Add(Me.txtBIC)
        Me.TabPage3.Controls.Add(Me.txtIBAN)
        Me.TabPage3.Controls.Add(Me.Command3)
        Me.TabPage3.Controls.Add(Me.Label25)
        Me.TabPage3.Controls.Add(Me.Label24)
        Me.TabPage3.Controls.Add(Me.Label23)
        Me.TabPage3.Controls.Add(Me.txtKontoNummer)
        Me.TabPage3.Controls.Add(Me.txtBLZ)
        Me.TabPage3.Controls.Add(Me.txtBank)
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.Name = "TabPage3"
        Me.HelpProvider1.SetShowHelp(Me.TabPage3, CType(resources.GetObject("TabPage3.ShowHelp"), Boolean))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        Me.HelpProvider1.SetShowHelp(Me.Label26, CType(resources.GetObject("Label26.ShowHelp"), Boolean))
        '
        'txtBIC
        '
        resources.ApplyResources(Me.txtBIC, "txtBIC")
        Me.txtBIC.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBIC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBIC.ForeColor = System.Drawing.Color.Yellow
        Me.txtBIC.Name = "txtBIC"
        Me.HelpProvider1.SetShowHelp(Me.txtBIC, CType(resources.GetObject("txtBIC.ShowHelp"), Boolean))
        '
        'txtIBAN
        '
        resources.ApplyResources(Me.txtIBAN, "txtIBAN")
        Me.txtIBAN.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtIBAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIBAN.ForeColor = System.Drawing.Color.Yellow
        Me.txtIBAN.Name = "txtIBAN"
        Me.HelpProvider1.SetShowHelp(Me.txtIBAN, CType(resources.GetObject("txtIBAN.ShowHelp"), Boolean))
        '
        'Command3
        '
        resources.ApplyResources(Me.Command3, "Command3")
        Me.Command3.BackColor = System.Drawing.Color.Transparent
        Me.Command3.ForeColor = System.Drawing.Color.Black
        Me.Command3.Name = "Command3"
        Me.HelpProvider1.SetShowHelp(Me.Command3, CType(resources.GetObject("Command3.ShowHelp"), Boolean))
        Me.Command3.UseVisualStyleBackColor = False
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        Me.HelpProvider1.SetShowHelp(Me.Label25, CType(resources.GetObject("Label25.ShowHelp"), Boolean))
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        Me.HelpProvider1.SetShowHelp(Me.Label24, CType(resources.GetObject("Label24.ShowHelp"), Boolean))
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        Me.HelpProvider1.SetShowHelp(Me.Label23, CType(resources.GetObject("Label23.ShowHelp"), Boolean))
        '
        'txtKontoNummer
        '
        resources.ApplyResources(Me.txtKontoNummer, "txtKontoNummer")
        Me.txtKontoNummer.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtKontoNummer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKontoNummer.ForeColor = System.Drawing.Color.Yellow
        Me.txtKontoNummer.Name = "txtKontoNummer"
        Me.HelpProvider1.SetShowHelp(Me.txtKontoNummer, CType(resources.GetObject("txtKontoNummer.ShowHelp"), Boolean))
        '
        'txtBLZ
        '
        resources.ApplyResources(Me.txtBLZ, "txtBLZ")
        Me.txtBLZ.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBLZ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBLZ.ForeColor = System.Drawing.Color.Yellow
        Me.txtBLZ.Name = "txtBLZ"
        Me.HelpProvider1.SetShowHelp(Me.txtBLZ, CType(resources.GetObject("txtBLZ.ShowHelp"), Boolean))
        '
        'txtBank
        '
        resources.ApplyResources(Me.txtBank, "txtBank")
        Me.txtBank.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBank.ForeColor = System.Drawing.Color.Yellow
        Me.txtBank.Name = "txtBank"
        Me.HelpProvider1.SetShowHelp(Me.txtBank, CType(resources.GetObject("txtBank.ShowHelp"), Boolean))
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TabPage4.Controls.Add(Me.txtBemerkung)
        Me.TabPage4.Controls.Add(Me.Label15)
        resources.ApplyResources(Me.TabPage4, "TabPage4")
        Me.TabPage4.Name = "TabPage4"
        Me.HelpProvider1.SetShowHelp(Me.TabPage4, CType(resources.GetObject("TabPage4.ShowHelp"), Boolean))
        '
        'txtBemerkung
        '
        resources.ApplyResources(Me.txtBemerkung, "txtBemerkung")
        Me.txtBemerkung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtBemerkung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBemerkung.ForeColor = System.Drawing.Color.Yellow
        Me.txtBemerkung.Name = "txtBemerkung"
        Me.HelpProvider1.SetShowHelp(Me.txtBemerkung, CType(resources.GetObject("txtBemerkung.ShowHelp"), Boolean))
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.TabPage5.Controls.Add(Me.LvUeberweisungen)
        resources.ApplyResources(Me.TabPage5, "TabPage5")
        Me.TabPage5.Name = "TabPage5"
        Me.HelpProvider1.SetShowHelp(Me.TabPage5, CType(resources.GetObject("TabPage5.ShowHelp"), Boolean))
        '
        'LvUeberweisungen
        '
        resources.ApplyResources(Me.LvUeberweisungen, "LvUeberweisungen")
        Me.LvUeberweisungen.BackColor = System.Drawing.Color.Black
        Me.LvUeberweisungen.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ChArt, Me.ChEmpfaenger, Me.ChSoll, Me.ChHaben, Me.ChBetrag, Me.ChTermin, Me.ChVerwendungszweck, Me.ChInfos})
        Me.LvUeberweisungen.HideSelection = False
        Me.LvUeberweisungen.Name = "LvUeberweisungen"
        Me.LvUeberweisungen.UseCompatibleStateImageBehavior = False
        Me.LvUeberweisungen.View = System.Windows.Forms.View.Details
        '
        'ChArt
        '
        resources.ApplyResources(Me.ChArt, "ChArt")
        '
        'ChEmpfaenger
        '
        resources.ApplyResources(Me.ChEmpfaenger, "ChEmpfaenger")
        '
        'ChSoll
        '
        resources.ApplyResources(Me.ChSoll, "ChSoll")
        '
        'ChHaben
        '
        resources.ApplyResources(Me.ChHaben, "ChHaben")
        '
        'ChBetrag
        '
        resources.ApplyResources(Me.ChBetrag, "ChBetrag")
        '
        'ChTermin
        '
        resources.ApplyResources(Me.ChTermin, "ChTermin")
        '
        'ChVerwendungszweck
        '
        resources.ApplyResources(Me.ChVerwendungszweck, "ChVerwendungszweck")
        '
        'ChInfos
        '
        resources.ApplyResources(Me.ChInfos, "ChInfos")
        '
        'List1
        '
        resources.ApplyResources(Me.List1, "List1")
        Me.List1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.List1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.List1.ForeColor = System.Drawing.Color.Yellow
        Me.List1.FormattingEnabled = True
        Me.List1.Name = "List1"
        Me.HelpProvider1.SetShowHelp(Me.List1, CType(resources.GetObject("List1.ShowHelp"), Boolean))
        Me.ToolTip1.SetToolTip(Me.List1, resources.GetString("List1.ToolTip"))
        '
        'lblDravenoNummer
        '
        resources.ApplyResources(Me.lblDravenoNummer, "lblDravenoNummer")
        Me.lblDravenoNummer.Name = "lblDravenoNummer"
        Me.HelpProvider1.SetShowHelp(Me.lblDravenoNummer, CType(resources.GetObject("lblDravenoNummer.ShowHelp"), Boolean))
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.SuchenTextbox)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.List1)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.ForeColor = System.Drawing.Color.White
        Me.Panel1.Name = "Panel1"
        Me.HelpProvider1.SetShowHelp(Me.Panel1, CType(resources.GetObject("Panel1.ShowHelp"), Boolean))
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.txtOrt2)
        Me.Panel2.Controls.Add(Me.txtTelefon)
        Me.Panel2.Controls.Add(Me.lblDravenoNummer)
        Me.Panel2.Controls.Add(Me.txtPLZ2)
        Me.Panel2.Controls.Add(Me.txtTelefax)
        Me.Panel2.Controls.Add(Me.txtPostfach)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.TabControl1)
        Me.Panel2.Controls.Add(Me.txtOrt1)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.txtPLZ1)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.txtStrasse)
        Me.Panel2.Controls.Add(Me.txtSchluessel)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.txtTitel)
        Me.Panel2.Controls.Add(Me.txtAnrede)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.txtVorname)
        Me.Panel2.Controls.Add(Me.txtNachname)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Name = "Panel2"
        Me.HelpProvider1.SetShowHelp(Me.Panel2, CType(resources.GetObject("Panel2.ShowHelp"), Boolean))
        '
        'RibbonTab2
        '
        resources.ApplyResources(Me.RibbonTab2, "RibbonTab2")
        '
        'RibbonTab3
        '
        resources.ApplyResources(Me.RibbonTab3, "RibbonTab3")
        '
        'Ribbon1
        '
        Me.Ribbon1.CaptionBarVisible = False
        resources.ApplyResources(Me.Ribbon1, "Ribbon1")
        Me.Ribbon1.Minimized = False
        Me.Ribbon1.Name = "Ribbon1"
        CType(Me.Ribbon1.OrbDropDown, System.Windows.Forms.RibbonPopup).BorderRoundness = 8
        Me.Ribbon1.OrbDropDown.Location = CType(resources.GetObject("Ribbon1.OrbDropDown.Location"), System.Drawing.Point)
        Me.Ribbon1.OrbDropDown.Name = ""
        Me.Ribbon1.OrbDropDown.Size = CType(resources.GetObject("Ribbon1.OrbDropDown.Size"), System.Drawing.Size)
        Me.Ribbon1.OrbDropDown.TabIndex = CType(resources.GetObject("Ribbon1.OrbDropDown.TabIndex"), Integer)
        Me.Ribbon1.OrbImage = Nothing
        Me.Ribbon1.OrbStyle = System.Windows.Forms.RibbonOrbStyle.Office_2010
        Me.Ribbon1.OrbVisible = False
        Me.Ribbon1.QuickAcessToolbar.Visible = False
        Me.Ribbon1.RibbonTabFont = New System.Drawing.Font("Trebuchet MS", 9.0!)
        Me.Ribbon1.Tabs.Add(Me.RibbonTab4)
        Me.Ribbon1.TabsMargin = New System.Windows.Forms.Padding(12, 2, 20, 0)
        Me.Ribbon1.ThemeColor = System.Windows.Forms.RibbonTheme.Black
        '
        'RibbonTab4
        '
        Me.RibbonTab4.Panels.Add(Me.RibbonPanel1)
        Me.RibbonTab4.Panels.Add(Me.RibbonPanel2)
        Me.RibbonTab4.Panels.Add(Me.RibbonPanel3)
        Me.RibbonTab4.Panels.Add(Me.RpHilfe)
        resources.ApplyResources(Me.RibbonTab4, "RibbonTab4")
        '
        'RibbonPanel1
        '
        Me.RibbonPanel1.Items.Add(Me.BtnModul)
        resources.ApplyResources(Me.RibbonPanel1, "RibbonPanel1")
        '
        'BtnModul
        '
        Me.BtnModul.Image = My.Resources.Resources.btnZurueck48
        Me.BtnModul.SmallImage = My.Resources.Resources.btnZurueck32
        resources.ApplyResources(Me.BtnModul, "BtnModul")
        '
        'RibbonPanel2
        '
        Me.RibbonPanel2.Items.Add(Me.BtnNeu)
        Me.RibbonPanel2.Items.Add(Me.BtnHinzufuegen)
        Me.RibbonPanel2.Items.Add(Me.BtnAendern)
        Me.RibbonPanel2.Items.Add(Me.BtnLoeschen)
        resources.ApplyResources(Me.RibbonPanel2, "RibbonPanel2")
        '
        'BtnNeu
        '
        Me.BtnNeu.Image = My.Resources.Resources.btnNeu48
        Me.BtnNeu.SmallImage = CType(resources.GetObject("BtnNeu.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnNeu, "BtnNeu")
        '
        'BtnHinzufuegen
        '
        Me.BtnHinzufuegen.Image = My.Resources.Resources.btnHinzufuegen48
        Me.BtnHinzufuegen.SmallImage = CType(resources.GetObject("BtnHinzufuegen.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnHinzufuegen, "BtnHinzufuegen")
        '
        'BtnAendern
        '
        Me.BtnAendern.Image = My.Resources.Resources.btnAendern48
        Me.BtnAendern.SmallImage = CType(resources.GetObject("BtnAendern.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnAendern, "BtnAendern")
        '
        'BtnLoeschen
        '
        Me.BtnLoeschen.Image = My.Resources.Resources.btnLoeschen481
        Me.BtnLoeschen.SmallImage = My.Resources.Resources.btnLoeschen321
        resources.ApplyResources(Me.BtnLoeschen, "BtnLoeschen")
        '
        'RibbonPanel3
        '
        Me.RibbonPanel3.Items.Add(Me.BtnUebernehmen)
        Me.RibbonPanel3.Items.Add(Me.BtnUebergabeWord)
        Me.RibbonPanel3.Items.Add(Me.BtnMailSchreiben)
        resources.ApplyResources(Me.RibbonPanel3, "RibbonPanel3")
        '
        'BtnUebernehmen
        '
        Me.BtnUebernehmen.Image = My.Resources.Resources.I_OK
        Me.BtnUebernehmen.SmallImage = CType(resources.GetObject("BtnUebernehmen.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnUebernehmen, "BtnUebernehmen")
        '
        'BtnUebergabeWord
        '
        Me.BtnUebergabeWord.Image = My.Resources.Resources.btnWord
        Me.BtnUebergabeWord.SmallImage = CType(resources.GetObject("BtnUebergabeWord.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnUebergabeWord, "BtnUebergabeWord")
        '
        'BtnMailSchreiben
        '
        Me.BtnMailSchreiben.Image = My.Resources.Resources.btnMail48
        Me.BtnMailSchreiben.SmallImage = CType(resources.GetObject("BtnMailSchreiben.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnMailSchreiben, "BtnMailSchreiben")
        '
        'RpHilfe
        '
        Me.RpHilfe.Items.Add(Me.RbAssistent)
        resources.ApplyResources(Me.RpHilfe, "RpHilfe")
        '
        'RbAssistent
        '
        Me.RbAssistent.Image = My.Resources.Resources.i_Assistent48
        Me.RbAssistent.SmallImage = My.Resources.Resources.i_Assistent32
        '
        'DravenoMANager_Form
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Controls.Add(Me.Ribbon1)
        Me.Controls.Add(Me.Panel1)
        Me.HelpButton = True
        Me.HelpProvider1.SetHelpKeyword(Me, resources.GetString("$this.HelpKeyword"))
        Me.Name = "DravenoMANager_Form"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents SuchenTextbox As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents txtSchluessel As TextBox
    Friend WithEvents txtAnrede As TextBox
    Friend WithEvents txtNachname As TextBox
    Friend WithEvents txtVorname As TextBox
    Friend WithEvents txtTitel As TextBox
    Friend WithEvents txtStrasse As TextBox
    Friend WithEvents txtPLZ1 As TextBox
    Friend WithEvents txtOrt1 As TextBox
    Friend WithEvents txtPostfach As TextBox
    Friend WithEvents txtPLZ2 As TextBox
    Friend WithEvents txtOrt2 As TextBox
    Friend WithEvents txtTelefon As TextBox
    Friend WithEvents txtTelefax As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TxtEMailAdresse As TextBox
    Friend WithEvents TxtBeruf As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents txtErloeskonto As TextBox
    Friend WithEvents txtForderungskonto As TextBox
    Friend WithEvents txtBranche As TextBox
    Friend WithEvents txtZahlungsziel As TextBox
    Friend WithEvents txtKundennummer As TextBox
    Friend WithEvents Label22 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents txtKontoNummer As TextBox
    Friend WithEvents txtBLZ As TextBox
    Friend WithEvents txtBank As TextBox
    Friend WithEvents txtBemerkung As RichTextBox
    Friend WithEvents Command7 As Button
    Friend WithEvents Command6 As Button
    Friend WithEvents Command5 As Button
    Friend WithEvents Command3 As Button
    Friend WithEvents List1 As ListBox
    Friend WithEvents lblDravenoNummer As Label
    Friend WithEvents HelpProvider1 As HelpProvider
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents dtpGeburtstag As DateTimePicker
    Friend WithEvents Text113a As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents txtBIC As TextBox
    Friend WithEvents txtIBAN As TextBox
    Friend WithEvents RibbonTab2 As RibbonTab
    Friend WithEvents RibbonTab3 As RibbonTab
    Friend WithEvents Ribbon1 As Ribbon
    Friend WithEvents RibbonTab4 As RibbonTab
    Friend WithEvents RibbonPanel1 As RibbonPanel
    Friend WithEvents BtnModul As RibbonButton
    Friend WithEvents RibbonPanel2 As RibbonPanel
    Friend WithEvents BtnNeu As RibbonButton
    Friend WithEvents BtnHinzufuegen As RibbonButton
    Friend WithEvents BtnAendern As RibbonButton
    Friend WithEvents BtnLoeschen As RibbonButton
    Friend WithEvents RibbonPanel3 As RibbonPanel
    Friend WithEvents BtnUebernehmen As RibbonButton
    Friend WithEvents BtnUebergabeWord As RibbonButton
    Friend WithEvents BtnMailSchreiben As RibbonButton
    Friend WithEvents LvUeberweisungen As ListView
    Friend WithEvents ChArt As ColumnHeader
    Friend WithEvents ChEmpfaenger As ColumnHeader
    Friend WithEvents ChBetrag As ColumnHeader
    Friend WithEvents ChTermin As ColumnHeader
    Friend WithEvents ChVerwendungszweck As ColumnHeader
    Friend WithEvents ChInfos As ColumnHeader
    Friend WithEvents TxtWWW As TextBox
    Friend WithEvents Label27 As Label
    Friend WithEvents BtnInternet As Button
    Friend WithEvents ChSoll As ColumnHeader
    Friend WithEvents ChHaben As ColumnHeader
    Friend WithEvents RpHilfe As RibbonPanel
    Friend WithEvents RbAssistent As RibbonButton
End Class
End Namespace
