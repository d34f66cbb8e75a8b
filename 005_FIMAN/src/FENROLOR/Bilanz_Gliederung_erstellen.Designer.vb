Imports FIMAN
Namespace Global.FENROLOR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Bilanz_Gliederung_erstellen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Bilanz_Gliederung_erstellen))
        Me.PanBilanzart = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rbBilanzartKomplex = New System.Windows.Forms.RadioButton()
        Me.rbBilanzartEinfach = New System.Windows.Forms.RadioButton()
        Me.PanListe = New System.Windows.Forms.Panel()
        Me.Befehl6 = New System.Windows.Forms.Button()
        Me.Befehl5 = New System.Windows.Forms.Button()
        Me.LbGliederung = New System.Windows.Forms.ListBox()
        Me.PanKontenart = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtKontenart = New System.Windows.Forms.TextBox()
        Me.PanGliederung = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.rbGliederungOhneGliederung = New System.Windows.Forms.RadioButton()
        Me.rbGliederungGuV = New System.Windows.Forms.RadioButton()
        Me.rbGliederungPassiv = New System.Windows.Forms.RadioButton()
        Me.rbGliederungAktiv = New System.Windows.Forms.RadioButton()
        Me.PanAbschlussAuf = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.rbAbschlussSystem = New System.Windows.Forms.RadioButton()
        Me.rbAbschlussUnterkonto = New System.Windows.Forms.RadioButton()
        Me.rbAbschlussGuV = New System.Windows.Forms.RadioButton()
        Me.rbAbschlussSBK = New System.Windows.Forms.RadioButton()
        Me.PanOffenePosten = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbOPB = New System.Windows.Forms.ListBox()
        Me.PanGruppe = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.rbGruppeBilanz = New System.Windows.Forms.RadioButton()
        Me.rbGruppeOber = New System.Windows.Forms.RadioButton()
        Me.rbGruppeHaupt = New System.Windows.Forms.RadioButton()
        Me.rbGruppeUnter = New System.Windows.Forms.RadioButton()
        Me.PanBerechnung = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Kontroll1 = New System.Windows.Forms.CheckBox()
        Me.rbBerechnungErgebnis = New System.Windows.Forms.RadioButton()
        Me.rbBerechnungZwischensumme = New System.Windows.Forms.RadioButton()
        Me.rbBerechnungSubtrahieren = New System.Windows.Forms.RadioButton()
        Me.rbBerechnungNormal = New System.Windows.Forms.RadioButton()
        Me.PanKontenartInfo = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtKontenartInfo = New System.Windows.Forms.TextBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.LvDrucken = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.PanBilanzgliederung = New System.Windows.Forms.Panel()
        Me.Ribbon1 = New System.Windows.Forms.Ribbon()
        Me.RibbonTab1 = New System.Windows.Forms.RibbonTab()
        Me.RibbonPanel1 = New System.Windows.Forms.RibbonPanel()
        Me.BtnModul = New System.Windows.Forms.RibbonButton()
        Me.RibbonPanel2 = New System.Windows.Forms.RibbonPanel()
        Me.BtnHinzufuegen = New System.Windows.Forms.RibbonButton()
        Me.BtnAendern = New System.Windows.Forms.RibbonButton()
        Me.BtnLoeschen = New System.Windows.Forms.RibbonButton()
        Me.RibbonPanel3 = New System.Windows.Forms.RibbonPanel()
        Me.BtnDrucken = New System.Windows.Forms.RibbonButton()
        Me.RibbonTab2 = New System.Windows.Forms.RibbonTab()
        Me.RibbonPanel4 = New System.Windows.Forms.RibbonPanel()
        Me.BtnImport = New System.Windows.Forms.RibbonButton()
        Me.BtnSpeichern = New System.Windows.Forms.RibbonButton()
        Me.BtnExport = New System.Windows.Forms.RibbonButton()
        Me.RibbonPanel5 = New System.Windows.Forms.RibbonPanel()
        Me.BtnHilfe = New System.Windows.Forms.RibbonButton()
        Me.RbAssistent = New System.Windows.Forms.RibbonButton()
        Me.PanBilanzart.SuspendLayout()
        Me.PanListe.SuspendLayout()
        Me.PanKontenart.SuspendLayout()
        Me.PanGliederung.SuspendLayout()
        Me.PanAbschlussAuf.SuspendLayout()
        Me.PanOffenePosten.SuspendLayout()
        Me.PanGruppe.SuspendLayout()
        Me.PanBerechnung.SuspendLayout()
        Me.PanKontenartInfo.SuspendLayout()
        Me.PanBilanzgliederung.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanBilanzart
        '
        Me.PanBilanzart.Controls.Add(Me.Label1)
        Me.PanBilanzart.Controls.Add(Me.rbBilanzartKomplex)
        Me.PanBilanzart.Controls.Add(Me.rbBilanzartEinfach)
        Me.PanBilanzart.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.PanBilanzart, "PanBilanzart")
        Me.PanBilanzart.Name = "PanBilanzart"
        Me.HelpProvider1.SetShowHelp(Me.PanBilanzart, CType(resources.GetObject("PanBilanzart.ShowHelp"), Boolean))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'rbBilanzartKomplex
        '
        resources.ApplyResources(Me.rbBilanzartKomplex, "rbBilanzartKomplex")
        Me.rbBilanzartKomplex.Name = "rbBilanzartKomplex"
        Me.HelpProvider1.SetShowHelp(Me.rbBilanzartKomplex, CType(resources.GetObject("rbBilanzartKomplex.ShowHelp"), Boolean))
        Me.rbBilanzartKomplex.TabStop = True
        Me.rbBilanzartKomplex.UseVisualStyleBackColor = True
        '
        'rbBilanzartEinfach
        '
        resources.ApplyResources(Me.rbBilanzartEinfach, "rbBilanzartEinfach")
        Me.rbBilanzartEinfach.Name = "rbBilanzartEinfach"
        Me.HelpProvider1.SetShowHelp(Me.rbBilanzartEinfach, CType(resources.GetObject("rbBilanzartEinfach.ShowHelp"), Boolean))
        Me.rbBilanzartEinfach.TabStop = True
        Me.rbBilanzartEinfach.UseVisualStyleBackColor = True
        '
        'PanListe
        '
        Me.PanListe.Controls.Add(Me.Befehl6)
        Me.PanListe.Controls.Add(Me.Befehl5)
        Me.PanListe.Controls.Add(Me.LbGliederung)
        Me.PanListe.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.PanListe, "PanListe")
        Me.PanListe.Name = "PanListe"
        Me.HelpProvider1.SetShowHelp(Me.PanListe, CType(resources.GetObject("PanListe.ShowHelp"), Boolean))
        '
        'Befehl6
        '
        Me.Befehl6.BackColor = System.Drawing.Color.Transparent
        Me.Befehl6.Image = My.Resources.Resources.Vista_AAb
        resources.ApplyResources(Me.Befehl6, "Befehl6")
        Me.Befehl6.Name = "Befehl6"
        Me.HelpProvider1.SetShowHelp(Me.Befehl6, CType(resources.GetObject("Befehl6.ShowHelp"), Boolean))
        Me.Befehl6.UseVisualStyleBackColor = False
        '
        'Befehl5
        '
        Me.Befehl5.BackColor = System.Drawing.Color.Transparent
        Me.Befehl5.Image = My.Resources.Resources.Vista_AAuf
        resources.ApplyResources(Me.Befehl5, "Befehl5")
        Me.Befehl5.Name = "Befehl5"
        Me.HelpProvider1.SetShowHelp(Me.Befehl5, CType(resources.GetObject("Befehl5.ShowHelp"), Boolean))
        Me.Befehl5.UseVisualStyleBackColor = False
        '
        'LbGliederung
        '
        Me.LbGliederung.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LbGliederung.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.LbGliederung, "LbGliederung")
        Me.LbGliederung.ForeColor = System.Drawing.Color.Yellow
        Me.LbGliederung.FormattingEnabled = True
        Me.LbGliederung.Name = "LbGliederung"
        Me.HelpProvider1.SetShowHelp(Me.LbGliederung, CType(resources.GetObject("LbGliederung.ShowHelp"), Boolean))
        '
        'PanKontenart
        '
        Me.PanKontenart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanKontenart.Controls.Add(Me.Label2)
        Me.PanKontenart.Controls.Add(Me.txtKontenart)
        Me.PanKontenart.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.PanKontenart, "PanKontenart")
        Me.PanKontenart.Name = "PanKontenart"
        Me.HelpProvider1.SetShowHelp(Me.PanKontenart, CType(resources.GetObject("PanKontenart.ShowHelp"), Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'txtKontenart
        '
        Me.txtKontenart.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtKontenart.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtKontenart, "txtKontenart")
        Me.txtKontenart.Name = "txtKontenart"
        Me.HelpProvider1.SetShowHelp(Me.txtKontenart, CType(resources.GetObject("txtKontenart.ShowHelp"), Boolean))
        '
        'PanGliederung
        '
        Me.PanGliederung.BackColor = System.Drawing.Color.Transparent
        Me.PanGliederung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanGliederung.Controls.Add(Me.Label3)
        Me.PanGliederung.Controls.Add(Me.rbGliederungOhneGliederung)
        Me.PanGliederung.Controls.Add(Me.rbGliederungGuV)
        Me.PanGliederung.Controls.Add(Me.rbGliederungPassiv)
        Me.PanGliederung.Controls.Add(Me.rbGliederungAktiv)
        Me.PanGliederung.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.PanGliederung, "PanGliederung")
        Me.PanGliederung.Name = "PanGliederung"
        Me.HelpProvider1.SetShowHelp(Me.PanGliederung, CType(resources.GetObject("PanGliederung.ShowHelp"), Boolean))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'rbGliederungOhneGliederung
        '
        resources.ApplyResources(Me.rbGliederungOhneGliederung, "rbGliederungOhneGliederung")
        Me.rbGliederungOhneGliederung.Name = "rbGliederungOhneGliederung"
        Me.HelpProvider1.SetShowHelp(Me.rbGliederungOhneGliederung, CType(resources.GetObject("rbGliederungOhneGliederung.ShowHelp"), Boolean))
        Me.rbGliederungOhneGliederung.TabStop = True
        Me.rbGliederungOhneGliederung.UseVisualStyleBackColor = True
        '
        'rbGliederungGuV
        '
        resources.ApplyResources(Me.rbGliederungGuV, "rbGliederungGuV")
        Me.rbGliederungGuV.Name = "rbGliederungGuV"
        Me.HelpProvider1.SetShowHelp(Me.rbGliederungGuV, CType(resources.GetObject("rbGliederungGuV.ShowHelp"), Boolean))
        Me.rbGliederungGuV.TabStop = True
        Me.rbGliederungGuV.UseVisualStyleBackColor = True
        '
        'rbGliederungPassiv
        '
        resources.ApplyResources(Me.rbGliederungPassiv, "rbGliederungPassiv")
        Me.rbGliederungPassiv.Name = "rbGliederungPassiv"
        Me.HelpProvider1.SetShowHelp(Me.rbGliederungPassiv, CType(resources.GetObject("rbGliederungPassiv.ShowHelp"), Boolean))
        Me.rbGliederungPassiv.TabStop = True
        Me.rbGliederungPassiv.UseVisualStyleBackColor = True
        '
        'rbGliederungAktiv
        '
        resources.ApplyResources(Me.rbGliederungAktiv, "rbGliederungAktiv")
        Me.rbGliederungAktiv.Name = "rbGliederungAktiv"
        Me.HelpProvider1.SetShowHelp(Me.rbGliederungAktiv, CType(resources.GetObject("rbGliederungAktiv.ShowHelp"), Boolean))
        Me.rbGliederungAktiv.TabStop = True
        Me.rbGliederungAktiv.UseVisualStyleBackColor = True
        '
        'PanAbschlussAuf
        '
        Me.PanAbschlussAuf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanAbschlussAuf.Controls.Add(Me.Label4)
        Me.PanAbschlussAuf.Controls.Add(Me.rbAbschlussSystem)
        Me.PanAbschlussAuf.Controls.Add(Me.rbAbschlussUnterkonto)
        Me.PanAbschlussAuf.Controls.Add(Me.rbAbschlussGuV)
        Me.PanAbschlussAuf.Controls.Add(Me.rbAbschlussSBK)
        Me.PanAbschlussAuf.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.PanAbschlussAuf, "PanAbschlussAuf")
        Me.PanAbschlussAuf.Name = "PanAbschlussAuf"
        Me.HelpProvider1.SetShowHelp(Me.PanAbschlussAuf, CType(resources.GetObject("PanAbschlussAuf.ShowHelp"), Boolean))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'rbAbschlussSystem
        '
        resources.ApplyResources(Me.rbAbschlussSystem, "rbAbschlussSystem")
        Me.rbAbschlussSystem.Name = "rbAbschlussSystem"
        Me.HelpProvider1.SetShowHelp(Me.rbAbschlussSystem, CType(resources.GetObject("rbAbschlussSystem.ShowHelp"), Boolean))
        Me.rbAbschlussSystem.TabStop = True
        Me.rbAbschlussSystem.UseVisualStyleBackColor = True
        '
        'rbAbschlussUnterkonto
        '
        resources.ApplyResources(Me.rbAbschlussUnterkonto, "rbAbschlussUnterkonto")
        Me.rbAbschlussUnterkonto.Name = "rbAbschlussUnterkonto"
        Me.HelpProvider1.SetShowHelp(Me.rbAbschlussUnterkonto, CType(resources.GetObject("rbAbschlussUnterkonto.ShowHelp"), Boolean))
        Me.rbAbschlussUnterkonto.TabStop = True
        Me.rbAbschlussUnterkonto.UseVisualStyleBackColor = True
        '
        'rbAbschlussGuV
        '
        resources.ApplyResources(Me.rbAbschlussGuV, "rbAbschlussGuV")
        Me.rbAbschlussGuV.Name = "rbAbschlussGuV"
        Me.HelpProvider1.SetShowHelp(Me.rbAbschlussGuV, CType(resources.GetObject("rbAbschlussGuV.ShowHelp"), Boolean))
        Me.rbAbschlussGuV.TabStop = True
        Me.rbAbschlussGuV.UseVisualStyleBackColor = True
        '
        'rbAbschlussSBK
        '
        resources.ApplyResources(Me.rbAbschlussSBK, "rbAbschlussSBK")
        Me.rbAbschlussSBK.Name = "rbAbschlussSBK"
        Me.HelpProvider1.SetShowHelp(Me.rbAbschlussSBK, CType(resources.GetObject("rbAbschlussSBK.ShowHelp"), Boolean))
        Me.rbAbschlussSBK.TabStop = True
        Me.rbAbschlussSBK.UseVisualStyleBackColor = True
        '
        'PanOffenePosten
        '
        Me.PanOffenePosten.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanOffenePosten.Controls.Add(Me.Label5)
        Me.PanOffenePosten.Controls.Add(Me.lbOPB)
        Me.PanOffenePosten.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.PanOffenePosten, "PanOffenePosten")
        Me.PanOffenePosten.Name = "PanOffenePosten"
        Me.HelpProvider1.SetShowHelp(Me.PanOffenePosten, CType(resources.GetObject("PanOffenePosten.ShowHelp"), Boolean))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'lbOPB
        '
        Me.lbOPB.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.lbOPB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lbOPB, "lbOPB")
        Me.lbOPB.ForeColor = System.Drawing.Color.Yellow
        Me.lbOPB.FormattingEnabled = True
        Me.lbOPB.Name = "lbOPB"
        Me.HelpProvider1.SetShowHelp(Me.lbOPB, CType(resources.GetObject("lbOPB.ShowHelp"), Boolean))
        '
        'PanGruppe
        '
        Me.PanGruppe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanGruppe.Controls.Add(Me.Label6)
        Me.PanGruppe.Controls.Add(Me.rbGruppeBilanz)
        Me.PanGruppe.Controls.Add(Me.rbGruppeOber)
        Me.PanGruppe.Controls.Add(Me.rbGruppeHaupt)
        Me.PanGruppe.Controls.Add(Me.rbGruppeUnter)
        Me.PanGruppe.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.PanGruppe, "PanGruppe")
        Me.PanGruppe.Name = "PanGruppe"
        Me.HelpProvider1.SetShowHelp(Me.PanGruppe, CType(resources.GetObject("PanGruppe.ShowHelp"), Boolean))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'rbGruppeBilanz
        '
        resources.ApplyResources(Me.rbGruppeBilanz, "rbGruppeBilanz")
        Me.rbGruppeBilanz.Name = "rbGruppeBilanz"
        Me.HelpProvider1.SetShowHelp(Me.rbGruppeBilanz, CType(resources.GetObject("rbGruppeBilanz.ShowHelp"), Boolean))
        Me.rbGruppeBilanz.TabStop = True
        Me.rbGruppeBilanz.UseVisualStyleBackColor = True
        '
        'rbGruppeOber
        '
        resources.ApplyResources(Me.rbGruppeOber, "rbGruppeOber")
        Me.rbGruppeOber.Name = "rbGruppeOber"
        Me.HelpProvider1.SetShowHelp(Me.rbGruppeOber, CType(resources.GetObject("rbGruppeOber.ShowHelp"), Boolean))
        Me.rbGruppeOber.TabStop = True
        Me.rbGruppeOber.UseVisualStyleBackColor = True
        '
        'rbGruppeHaupt
        '
        resources.ApplyResources(Me.rbGruppeHaupt, "rbGruppeHaupt")
        Me.rbGruppeHaupt.Name = "rbGruppeHaupt"
        Me.HelpProvider1.SetShowHelp(Me.rbGruppeHaupt, CType(resources.GetObject("rbGruppeHaupt.ShowHelp"), Boolean))
        Me.rbGruppeHaupt.TabStop = True
        Me.rbGruppeHaupt.UseVisualStyleBackColor = True
        '
        'rbGruppeUnter
        '
        resources.ApplyResources(Me.rbGruppeUnter, "rbGruppeUnter")
        Me.rbGruppeUnter.Name = "rbGruppeUnter"
        Me.HelpProvider1.SetShowHelp(Me.rbGruppeUnter, CType(resources.GetObject("rbGruppeUnter.ShowHelp"), Boolean))
        Me.rbGruppeUnter.TabStop = True
        Me.rbGruppeUnter.UseVisualStyleBackColor = True
        '
        'PanBerechnung
        '
        Me.PanBerechnung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanBerechnung.Controls.Add(Me.Label7)
        Me.PanBerechnung.Controls.Add(Me.Kontroll1)
        Me.PanBerechnung.Controls.Add(Me.rbBerechnungErgebnis)
        Me.PanBerechnung.Controls.Add(Me.rbBerechnungZwischensumme)
        Me.PanBerechnung.Controls.Add(Me.rbBerechnungSubtrahieren)
        Me.PanBerechnung.Controls.Add(Me.rbBerechnungNormal)
        Me.PanBerechnung.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.PanBerechnung, "PanBerechnung")
        Me.PanBerechnung.Name = "PanBerechnung"
        Me.HelpProvider1.SetShowHelp(Me.PanBerechnung, CType(resources.GetObject("PanBerechnung.ShowHelp"), Boolean))
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Kontroll1
        '
        resources.ApplyResources(Me.Kontroll1, "Kontroll1")
        Me.Kontroll1.Name = "Kontroll1"
        Me.HelpProvider1.SetShowHelp(Me.Kontroll1, CType(resources.GetObject("Kontroll1.ShowHelp"), Boolean))
        Me.Kontroll1.UseVisualStyleBackColor = True
        '
        'rbBerechnungErgebnis
        '
        resources.ApplyResources(Me.rbBerechnungErgebnis, "rbBerechnungErgebnis")
        Me.rbBerechnungErgebnis.Name = "rbBerechnungErgebnis"
        Me.HelpProvider1.SetShowHelp(Me.rbBerechnungErgebnis, CType(resources.GetObject("rbBerechnungErgebnis.ShowHelp"), Boolean))
        Me.rbBerechnungErgebnis.TabStop = True
        Me.rbBerechnungErgebnis.UseVisualStyleBackColor = True
        '
        'rbBerechnungZwischensumme
        '
        resources.ApplyResources(Me.rbBerechnungZwischensumme, "rbBerechnungZwischensumme")
        Me.rbBerechnungZwischensumme.Name = "rbBerechnungZwischensumme"
        Me.HelpProvider1.SetShowHelp(Me.rbBerechnungZwischensumme, CType(resources.GetObject("rbBerechnungZwischensumme.ShowHelp"), Boolean))
        Me.rbBerechnungZwischensumme.TabStop = True
        Me.rbBerechnungZwischensumme.UseVisualStyleBackColor = True
        '
        'rbBerechnungSubtrahieren
        '
        resources.ApplyResources(Me.rbBerechnungSubtrahieren, "rbBerechnungSubtrahieren")
        Me.rbBerechnungSubtrahieren.Name = "rbBerechnungSubtrahieren"
        Me.HelpProvider1.SetShowHelp(Me.rbBerechnungSubtrahieren, CType(resources.GetObject("rbBerechnungSubtrahieren.ShowHelp"), Boolean))
        Me.rbBerechnungSubtrahieren.TabStop = True
        Me.rbBerechnungSubtrahieren.UseVisualStyleBackColor = True
        '
        'rbBerechnungNormal
        '
        resources.ApplyResources(Me.rbBerechnungNormal, "rbBerechnungNormal")
        Me.rbBerechnungNormal.Name = "rbBerechnungNormal"
        Me.HelpProvider1.SetShowHelp(Me.rbBerechnungNormal, CType(resources.GetObject("rbBerechnungNormal.ShowHelp"), Boolean))
        Me.rbBerechnungNormal.TabStop = True
        Me.rbBerechnungNormal.UseVisualStyleBackColor = True
        '
        'PanKontenartInfo
        '
        Me.PanKontenartInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanKontenartInfo.Controls.Add(Me.Label8)
        Me.PanKontenartInfo.Controls.Add(Me.txtKontenartInfo)
        Me.PanKontenartInfo.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.PanKontenartInfo, "PanKontenartInfo")
        Me.PanKontenartInfo.Name = "PanKontenartInfo"
        Me.HelpProvider1.SetShowHelp(Me.PanKontenartInfo, CType(resources.GetObject("PanKontenartInfo.ShowHelp"), Boolean))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'txtKontenartInfo
        '
        Me.txtKontenartInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.txtKontenartInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtKontenartInfo, "txtKontenartInfo")
        Me.txtKontenartInfo.ForeColor = System.Drawing.Color.Yellow
        Me.txtKontenartInfo.Name = "txtKontenartInfo"
        Me.HelpProvider1.SetShowHelp(Me.txtKontenartInfo, CType(resources.GetObject("txtKontenartInfo.ShowHelp"), Boolean))
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'LvDrucken
        '
        Me.LvDrucken.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.LvDrucken.HideSelection = False
        resources.ApplyResources(Me.LvDrucken, "LvDrucken")
        Me.LvDrucken.Name = "LvDrucken"
        Me.HelpProvider1.SetShowHelp(Me.LvDrucken, CType(resources.GetObject("LvDrucken.ShowHelp"), Boolean))
        Me.LvDrucken.UseCompatibleStateImageBehavior = False
        Me.LvDrucken.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'PanBilanzgliederung
        '
        resources.ApplyResources(Me.PanBilanzgliederung, "PanBilanzgliederung")
        Me.PanBilanzgliederung.BackColor = System.Drawing.Color.Transparent
        Me.PanBilanzgliederung.Controls.Add(Me.PanBilanzart)
        Me.PanBilanzgliederung.Controls.Add(Me.PanKontenart)
        Me.PanBilanzgliederung.Controls.Add(Me.PanGliederung)
        Me.PanBilanzgliederung.Controls.Add(Me.PanKontenartInfo)
        Me.PanBilanzgliederung.Controls.Add(Me.PanAbschlussAuf)
        Me.PanBilanzgliederung.Controls.Add(Me.PanBerechnung)
        Me.PanBilanzgliederung.Controls.Add(Me.PanOffenePosten)
        Me.PanBilanzgliederung.Controls.Add(Me.PanGruppe)
        Me.PanBilanzgliederung.Controls.Add(Me.PanListe)
        Me.PanBilanzgliederung.Controls.Add(Me.LvDrucken)
        Me.PanBilanzgliederung.ForeColor = System.Drawing.Color.White
        Me.PanBilanzgliederung.Name = "PanBilanzgliederung"
        Me.HelpProvider1.SetShowHelp(Me.PanBilanzgliederung, CType(resources.GetObject("PanBilanzgliederung.ShowHelp"), Boolean))
        '
        'Ribbon1
        '
        Me.Ribbon1.CaptionBarVisible = False
        resources.ApplyResources(Me.Ribbon1, "Ribbon1")
        Me.Ribbon1.Minimized = False
        Me.Ribbon1.Name = "Ribbon1"
        '
        '
        '
        Me.Ribbon1.OrbDropDown.BorderRoundness = 8
        Me.Ribbon1.OrbDropDown.Location = CType(resources.GetObject("Ribbon1.OrbDropDown.Location"), System.Drawing.Point)
        Me.Ribbon1.OrbDropDown.Name = ""
        Me.Ribbon1.OrbDropDown.Size = CType(resources.GetObject("Ribbon1.OrbDropDown.Size"), System.Drawing.Size)
        Me.Ribbon1.OrbDropDown.TabIndex = CType(resources.GetObject("Ribbon1.OrbDropDown.TabIndex"), Integer)
        Me.Ribbon1.OrbImage = Nothing
        Me.Ribbon1.OrbStyle = System.Windows.Forms.RibbonOrbStyle.Office_2010
        Me.Ribbon1.OrbVisible = False
        Me.Ribbon1.QuickAcessToolbar.Visible = False
        Me.Ribbon1.RibbonTabFont = New System.Drawing.Font("Trebuchet MS", 9.0!)
        Me.HelpProvider1.SetShowHelp(Me.Ribbon1, CType(resources.GetObject("Ribbon1.ShowHelp"), Boolean))
        Me.Ribbon1.Tabs.Add(Me.RibbonTab1)
        Me.Ribbon1.Tabs.Add(Me.RibbonTab2)
        Me.Ribbon1.TabsMargin = New System.Windows.Forms.Padding(12, 2, 20, 0)
        Me.Ribbon1.ThemeColor = System.Windows.Forms.RibbonTheme.Blue_2010
        '
        'RibbonTab1
        '
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel1)
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel2)
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel3)
        resources.ApplyResources(Me.RibbonTab1, "RibbonTab1")
        '
        'RibbonPanel1
        '
        Me.RibbonPanel1.Items.Add(Me.BtnModul)
        resources.ApplyResources(Me.RibbonPanel1, "RibbonPanel1")
        '
        'BtnModul
        '
        Me.BtnModul.Image = My.Resources.Resources.btnZurueck48
        Me.BtnModul.SmallImage = CType(resources.GetObject("BtnModul.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnModul, "BtnModul")
        '
        'RibbonPanel2
        '
        Me.RibbonPanel2.Items.Add(Me.BtnHinzufuegen)
        Me.RibbonPanel2.Items.Add(Me.BtnAendern)
        Me.RibbonPanel2.Items.Add(Me.BtnLoeschen)
        resources.ApplyResources(Me.RibbonPanel2, "RibbonPanel2")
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
        Me.BtnLoeschen.SmallImage = CType(resources.GetObject("BtnLoeschen.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnLoeschen, "BtnLoeschen")
        '
        'RibbonPanel3
        '
        Me.RibbonPanel3.Items.Add(Me.BtnDrucken)
        resources.ApplyResources(Me.RibbonPanel3, "RibbonPanel3")
        '
        'BtnDrucken
        '
        Me.BtnDrucken.Image = My.Resources.Resources.btnDrucken48
        Me.BtnDrucken.SmallImage = CType(resources.GetObject("BtnDrucken.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnDrucken, "BtnDrucken")
        '
        'RibbonTab2
        '
        Me.RibbonTab2.Panels.Add(Me.RibbonPanel4)
        Me.RibbonTab2.Panels.Add(Me.RibbonPanel5)
        resources.ApplyResources(Me.RibbonTab2, "RibbonTab2")
        '
        'RibbonPanel4
        '
        Me.RibbonPanel4.Items.Add(Me.BtnImport)
        Me.RibbonPanel4.Items.Add(Me.BtnSpeichern)
        Me.RibbonPanel4.Items.Add(Me.BtnExport)
        resources.ApplyResources(Me.RibbonPanel4, "RibbonPanel4")
        '
        'BtnImport
        '
        Me.BtnImport.Image = My.Resources.Resources.i_load
        Me.BtnImport.SmallImage = CType(resources.GetObject("BtnImport.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnImport, "BtnImport")
        '
        'BtnSpeichern
        '
        Me.BtnSpeichern.Image = My.Resources.Resources.Vista_Diskette
        Me.BtnSpeichern.SmallImage = CType(resources.GetObject("BtnSpeichern.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnSpeichern, "BtnSpeichern")
        '
        'BtnExport
        '
        Me.BtnExport.Image = My.Resources.Resources.btnArchiv48
        Me.BtnExport.SmallImage = CType(resources.GetObject("BtnExport.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnExport, "BtnExport")
        '
        'RibbonPanel5
        '
        Me.RibbonPanel5.Items.Add(Me.BtnHilfe)
        Me.RibbonPanel5.Items.Add(Me.RbAssistent)
        resources.ApplyResources(Me.RibbonPanel5, "RibbonPanel5")
        '
        'BtnHilfe
        '
        Me.BtnHilfe.Image = My.Resources.Resources.btnHilfe48
        Me.BtnHilfe.SmallImage = CType(resources.GetObject("BtnHilfe.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnHilfe, "BtnHilfe")
        '
        'RbAssistent
        '
        Me.RbAssistent.Image = My.Resources.Resources.i_Assistent48
        Me.RbAssistent.SmallImage = My.Resources.Resources.i_Assistent32
        '
        'Bilanz_Gliederung_erstellen
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Controls.Add(Me.Ribbon1)
        Me.Controls.Add(Me.PanBilanzgliederung)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Bilanz_Gliederung_erstellen"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.PanBilanzart.ResumeLayout(False)
        Me.PanBilanzart.PerformLayout()
        Me.PanListe.ResumeLayout(False)
        Me.PanKontenart.ResumeLayout(False)
        Me.PanKontenart.PerformLayout()
        Me.PanGliederung.ResumeLayout(False)
        Me.PanGliederung.PerformLayout()
        Me.PanAbschlussAuf.ResumeLayout(False)
        Me.PanAbschlussAuf.PerformLayout()
        Me.PanOffenePosten.ResumeLayout(False)
        Me.PanOffenePosten.PerformLayout()
        Me.PanGruppe.ResumeLayout(False)
        Me.PanGruppe.PerformLayout()
        Me.PanBerechnung.ResumeLayout(False)
        Me.PanBerechnung.PerformLayout()
        Me.PanKontenartInfo.ResumeLayout(False)
        Me.PanKontenartInfo.PerformLayout()
        Me.PanBilanzgliederung.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanBilanzart As System.Windows.Forms.Panel
    Friend WithEvents rbBilanzartKomplex As System.Windows.Forms.RadioButton
    Friend WithEvents rbBilanzartEinfach As System.Windows.Forms.RadioButton
    Friend WithEvents PanListe As System.Windows.Forms.Panel
    Friend WithEvents Befehl6 As System.Windows.Forms.Button
    Friend WithEvents Befehl5 As System.Windows.Forms.Button
    Friend WithEvents LbGliederung As System.Windows.Forms.ListBox
    Friend WithEvents PanKontenart As System.Windows.Forms.Panel
    Friend WithEvents txtKontenart As System.Windows.Forms.TextBox
    Friend WithEvents PanGliederung As System.Windows.Forms.Panel
    Friend WithEvents rbGliederungOhneGliederung As System.Windows.Forms.RadioButton
    Friend WithEvents rbGliederungGuV As System.Windows.Forms.RadioButton
    Friend WithEvents rbGliederungPassiv As System.Windows.Forms.RadioButton
    Friend WithEvents rbGliederungAktiv As System.Windows.Forms.RadioButton
    Friend WithEvents PanAbschlussAuf As System.Windows.Forms.Panel
    Friend WithEvents rbAbschlussSystem As System.Windows.Forms.RadioButton
    Friend WithEvents rbAbschlussUnterkonto As System.Windows.Forms.RadioButton
    Friend WithEvents rbAbschlussGuV As System.Windows.Forms.RadioButton
    Friend WithEvents rbAbschlussSBK As System.Windows.Forms.RadioButton
    Friend WithEvents PanOffenePosten As System.Windows.Forms.Panel
    Friend WithEvents lbOPB As System.Windows.Forms.ListBox
    Friend WithEvents PanGruppe As System.Windows.Forms.Panel
    Friend WithEvents rbGruppeBilanz As System.Windows.Forms.RadioButton
    Friend WithEvents rbGruppeOber As System.Windows.Forms.RadioButton
    Friend WithEvents rbGruppeHaupt As System.Windows.Forms.RadioButton
    Friend WithEvents rbGruppeUnter As System.Windows.Forms.RadioButton
    Friend WithEvents PanBerechnung As Panel
    Friend WithEvents rbBerechnungErgebnis As RadioButton
    Friend WithEvents rbBerechnungZwischensumme As RadioButton
    Friend WithEvents rbBerechnungSubtrahieren As RadioButton
    Friend WithEvents rbBerechnungNormal As RadioButton
    Friend WithEvents PanKontenartInfo As Panel
    Friend WithEvents txtKontenartInfo As TextBox
    Friend WithEvents Kontroll1 As CheckBox
    Friend WithEvents HelpProvider1 As HelpProvider
    Friend WithEvents LvDrucken As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents PanBilanzgliederung As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Ribbon1 As Ribbon
    Friend WithEvents RibbonTab1 As RibbonTab
    Friend WithEvents RibbonPanel1 As RibbonPanel
    Friend WithEvents BtnModul As RibbonButton
    Friend WithEvents RibbonPanel2 As RibbonPanel
    Friend WithEvents BtnHinzufuegen As RibbonButton
    Friend WithEvents BtnAendern As RibbonButton
    Friend WithEvents BtnLoeschen As RibbonButton
    Friend WithEvents RibbonPanel3 As RibbonPanel
    Friend WithEvents BtnDrucken As RibbonButton
    Friend WithEvents RibbonTab2 As RibbonTab
    Friend WithEvents RibbonPanel4 As RibbonPanel
    Friend WithEvents BtnImport As RibbonButton
    Friend WithEvents BtnSpeichern As RibbonButton
    Friend WithEvents BtnExport As RibbonButton
    Friend WithEvents RibbonPanel5 As RibbonPanel
    Friend WithEvents BtnHilfe As RibbonButton
    Friend WithEvents RbAssistent As RibbonButton
End Class
End Namespace
