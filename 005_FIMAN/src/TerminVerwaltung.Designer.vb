Imports Microsoft.VisualBasic
Imports System
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TerminVerwaltung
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TerminVerwaltung))
        Me.MonthCalendar1 = New System.Windows.Forms.MonthCalendar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox()
        Me.CheckedListBox2 = New System.Windows.Forms.CheckedListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Calendar4 = New CalendarLibrary.Calendar()
        Me.DayColumn76 = New CalendarLibrary.DayColumn()
        Me.DayColumn74 = New CalendarLibrary.DayColumn()
        Me.DayColumn73 = New CalendarLibrary.DayColumn()
        Me.DayColumn72 = New CalendarLibrary.DayColumn()
        Me.DayColumn71 = New CalendarLibrary.DayColumn()
        Me.DayColumn70 = New CalendarLibrary.DayColumn()
        Me.DayColumn69 = New CalendarLibrary.DayColumn()
        Me.DayColumn68 = New CalendarLibrary.DayColumn()
        Me.DayColumn67 = New CalendarLibrary.DayColumn()
        Me.DayColumn66 = New CalendarLibrary.DayColumn()
        Me.DayColumn65 = New CalendarLibrary.DayColumn()
        Me.DayColumn64 = New CalendarLibrary.DayColumn()
        Me.DayColumn63 = New CalendarLibrary.DayColumn()
        Me.DayColumn62 = New CalendarLibrary.DayColumn()
        Me.DayColumn61 = New CalendarLibrary.DayColumn()
        Me.DayColumn60 = New CalendarLibrary.DayColumn()
        Me.DayColumn59 = New CalendarLibrary.DayColumn()
        Me.DayColumn58 = New CalendarLibrary.DayColumn()
        Me.DayColumn57 = New CalendarLibrary.DayColumn()
        Me.DayColumn56 = New CalendarLibrary.DayColumn()
        Me.DayColumn55 = New CalendarLibrary.DayColumn()
        Me.DayColumn54 = New CalendarLibrary.DayColumn()
        Me.DayColumn53 = New CalendarLibrary.DayColumn()
        Me.DayColumn52 = New CalendarLibrary.DayColumn()
        Me.DayColumn51 = New CalendarLibrary.DayColumn()
        Me.DayColumn50 = New CalendarLibrary.DayColumn()
        Me.DayColumn49 = New CalendarLibrary.DayColumn()
        Me.DayColumn48 = New CalendarLibrary.DayColumn()
        Me.DayColumn47 = New CalendarLibrary.DayColumn()
        Me.DayColumn46 = New CalendarLibrary.DayColumn()
        Me.DayColumn45 = New CalendarLibrary.DayColumn()
        Me.DayColumn44 = New CalendarLibrary.DayColumn()
        Me.DayColumn43 = New CalendarLibrary.DayColumn()
        Me.DayColumn42 = New CalendarLibrary.DayColumn()
        Me.DayColumn41 = New CalendarLibrary.DayColumn()
        Me.DayColumn40 = New CalendarLibrary.DayColumn()
        Me.DayColumn39 = New CalendarLibrary.DayColumn()
        Me.DayColumn3 = New CalendarLibrary.DayColumn()
        Me.DayColumn2 = New CalendarLibrary.DayColumn()
        Me.DayColumn1 = New CalendarLibrary.DayColumn()
        Me.DayColumn38 = New CalendarLibrary.DayColumn()
        Me.DayColumn37 = New CalendarLibrary.DayColumn()
        Me.DayColumn36 = New CalendarLibrary.DayColumn()
        Me.DayColumn35 = New CalendarLibrary.DayColumn()
        Me.DayColumn34 = New CalendarLibrary.DayColumn()
        Me.DayColumn33 = New CalendarLibrary.DayColumn()
        Me.DayColumn32 = New CalendarLibrary.DayColumn()
        Me.DayColumn31 = New CalendarLibrary.DayColumn()
        Me.DayColumn30 = New CalendarLibrary.DayColumn()
        Me.DayColumn29 = New CalendarLibrary.DayColumn()
        Me.DayColumn28 = New CalendarLibrary.DayColumn()
        Me.DayColumn27 = New CalendarLibrary.DayColumn()
        Me.DayColumn26 = New CalendarLibrary.DayColumn()
        Me.DayColumn25 = New CalendarLibrary.DayColumn()
        Me.DayColumn21 = New CalendarLibrary.DayColumn()
        Me.WeekDayColumn7 = New CalendarLibrary.WeekDayColumn()
        Me.WeekDayColumn8 = New CalendarLibrary.WeekDayColumn()
        Me.WeekDayColumn9 = New CalendarLibrary.WeekDayColumn()
        Me.WeekDayColumn10 = New CalendarLibrary.WeekDayColumn()
        Me.WeekDayColumn11 = New CalendarLibrary.WeekDayColumn()
        Me.WeekDayColumn12 = New CalendarLibrary.WeekDayColumn()
        Me.DayColumn17 = New CalendarLibrary.DayColumn()
        Me.WeekDayColumn1 = New CalendarLibrary.WeekDayColumn()
        Me.WeekDayColumn2 = New CalendarLibrary.WeekDayColumn()
        Me.WeekDayColumn3 = New CalendarLibrary.WeekDayColumn()
        Me.WeekDayColumn4 = New CalendarLibrary.WeekDayColumn()
        Me.WeekDayColumn5 = New CalendarLibrary.WeekDayColumn()
        Me.WeekDayColumn6 = New CalendarLibrary.WeekDayColumn()
        Me.DayColumn13 = New CalendarLibrary.DayColumn()
        Me.DayColumn8 = New CalendarLibrary.DayColumn()
        Me.DayColumn4 = New CalendarLibrary.DayColumn()
        Me.DayColumn9 = New CalendarLibrary.DayColumn()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.WeekDayColumn13 = New CalendarLibrary.WeekDayColumn()
        Me.WeekDayColumn14 = New CalendarLibrary.WeekDayColumn()
        Me.WeekDayColumn15 = New CalendarLibrary.WeekDayColumn()
        Me.WeekDayColumn16 = New CalendarLibrary.WeekDayColumn()
        Me.WeekDayColumn17 = New CalendarLibrary.WeekDayColumn()
        Me.WeekDayColumn18 = New CalendarLibrary.WeekDayColumn()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.DayColumn77 = New CalendarLibrary.DayColumn()
        Me.DayColumn75 = New CalendarLibrary.DayColumn()
        CType(Me.Calendar4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MonthCalendar1
        '
        resources.ApplyResources(Me.MonthCalendar1, "MonthCalendar1")
        Me.MonthCalendar1.Name = "MonthCalendar1"
        Me.HelpProvider1.SetShowHelp(Me.MonthCalendar1, CType(resources.GetObject("MonthCalendar1.ShowHelp"), Boolean))
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Cyan
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Name = "Label1"
        Me.HelpProvider1.SetShowHelp(Me.Label1, CType(resources.GetObject("Label1.ShowHelp"), Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Cyan
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Cyan
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'CheckedListBox1
        '
        resources.ApplyResources(Me.CheckedListBox1, "CheckedListBox1")
        Me.CheckedListBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.CheckedListBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CheckedListBox1.FormattingEnabled = True
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.HelpProvider1.SetShowHelp(Me.CheckedListBox1, CType(resources.GetObject("CheckedListBox1.ShowHelp"), Boolean))
        '
        'CheckedListBox2
        '
        resources.ApplyResources(Me.CheckedListBox2, "CheckedListBox2")
        Me.CheckedListBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.CheckedListBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CheckedListBox2.ForeColor = System.Drawing.Color.White
        Me.CheckedListBox2.FormattingEnabled = True
        Me.CheckedListBox2.Name = "CheckedListBox2"
        Me.HelpProvider1.SetShowHelp(Me.CheckedListBox2, CType(resources.GetObject("CheckedListBox2.ShowHelp"), Boolean))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Cyan
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'Calendar4
        '
        Me.Calendar4.AllowUserToAddRows = False
        Me.Calendar4.AllowUserToDeleteRows = False
        Me.Calendar4.AllowUserToResizeColumns = False
        Me.Calendar4.AllowUserToResizeRows = False
        resources.ApplyResources(Me.Calendar4, "Calendar4")
        Me.Calendar4.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.Calendar4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Calendar4.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DayColumn77})
        Me.Calendar4.DateMode = CalendarLibrary.DateMode.FiveDays
        Me.Calendar4.Name = "Calendar4"
        Me.Calendar4.ReadOnly = True
        Me.HelpProvider1.SetShowHelp(Me.Calendar4, CType(resources.GetObject("Calendar4.ShowHelp"), Boolean))
        Me.Calendar4.StartTime = New Date(2013, 4, 8, 0, 0, 0, 0)
        '
        'DayColumn76
        '
        resources.ApplyResources(Me.DayColumn76, "DayColumn76")
        Me.DayColumn76.Name = "DayColumn76"
        Me.DayColumn76.StartTime = New Date(2013, 4, 10, 0, 0, 0, 0)
        Me.DayColumn76.WorkingHourEnd = 17
        Me.DayColumn76.WorkingHourStart = 8
        '
        'DayColumn74
        '
        resources.ApplyResources(Me.DayColumn74, "DayColumn74")
        Me.DayColumn74.Name = "DayColumn74"
        Me.DayColumn74.StartTime = New Date(2013, 4, 8, 0, 0, 0, 0)
        Me.DayColumn74.WorkingHourEnd = 17
        Me.DayColumn74.WorkingHourStart = 8
        '
        'DayColumn73
        '
        resources.ApplyResources(Me.DayColumn73, "DayColumn73")
        Me.DayColumn73.Name = "DayColumn73"
        Me.DayColumn73.ReadOnly = True
        Me.DayColumn73.StartTime = New Date(2006, 6, 12, 0, 0, 0, 0)
        Me.DayColumn73.WorkingHourEnd = 17
        Me.DayColumn73.WorkingHourStart = 8
        '
        'DayColumn72
        '
        resources.ApplyResources(Me.DayColumn72, "DayColumn72")
        Me.DayColumn72.Name = "DayColumn72"
        Me.DayColumn72.StartTime = New Date(2011, 11, 12, 0, 0, 0, 0)
        Me.DayColumn72.WorkingHourEnd = 17
        Me.DayColumn72.WorkingHourStart = 8
        '
        'DayColumn71
        '
        resources.ApplyResources(Me.DayColumn71, "DayColumn71")
        Me.DayColumn71.Name = "DayColumn71"
        Me.DayColumn71.ReadOnly = True
        Me.DayColumn71.StartTime = New Date(2006, 6, 12, 0, 0, 0, 0)
        Me.DayColumn71.WorkingHourEnd = 17
        Me.DayColumn71.WorkingHourStart = 8
        '
        'DayColumn70
        '
        resources.ApplyResources(Me.DayColumn70, "DayColumn70")
        Me.DayColumn70.Name = "DayColumn70"
        Me.DayColumn70.StartTime = New Date(2010, 12, 16, 0, 0, 0, 0)
        Me.DayColumn70.WorkingHourEnd = 17
        Me.DayColumn70.WorkingHourStart = 8
        '
        'DayColumn69
        '
        resources.ApplyResources(Me.DayColumn69, "DayColumn69")
        Me.DayColumn69.Name = "DayColumn69"
        Me.DayColumn69.ReadOnly = True
        Me.DayColumn69.StartTime = New Date(2006, 6, 12, 0, 0, 0, 0)
        Me.DayColumn69.WorkingHourEnd = 17
        Me.DayColumn69.WorkingHourStart = 8
        '
        'DayColumn68
        '
        resources.ApplyResources(Me.DayColumn68, "DayColumn68")
        Me.DayColumn68.Name = "DayColumn68"
        Me.DayColumn68.StartTime = New Date(2008, 11, 16, 0, 0, 0, 0)
        Me.DayColumn68.WorkingHourEnd = 17
        Me.DayColumn68.WorkingHourStart = 8
        '
        'DayColumn67
        '
        resources.ApplyResources(Me.DayColumn67, "DayColumn67")
        Me.DayColumn67.Name = "DayColumn67"
        Me.DayColumn67.ReadOnly = True
        Me.DayColumn67.StartTime = New Date(2006, 6, 12, 0, 0, 0, 0)
        Me.DayColumn67.WorkingHourEnd = 17
        Me.DayColumn67.WorkingHourStart = 8
        '
        'DayColumn66
        '
        resources.ApplyResources(Me.DayColumn66, "DayColumn66")
        Me.DayColumn66.Name = "DayColumn66"
        Me.DayColumn66.StartTime = New Date(2008, 11, 9, 0, 0, 0, 0)
        Me.DayColumn66.WorkingHourEnd = 17
        Me.DayColumn66.WorkingHourStart = 8
        '
        'DayColumn65
        '
        resources.ApplyResources(Me.DayColumn65, "DayColumn65")
        Me.DayColumn65.Name = "DayColumn65"
        Me.DayColumn65.ReadOnly = True
        Me.DayColumn65.StartTime = New Date(2006, 6, 12, 0, 0, 0, 0)
        Me.DayColumn65.WorkingHourEnd = 17
        Me.DayColumn65.WorkingHourStart = 8
        '
        'DayColumn64
        '
        resources.ApplyResources(Me.DayColumn64, "DayColumn64")
        Me.DayColumn64.Name = "DayColumn64"
        Me.DayColumn64.StartTime = New Date(2008, 2, 17, 0, 0, 0, 0)
        Me.DayColumn64.WorkingHourEnd = 17
        Me.DayColumn64.WorkingHourStart = 8
        '
        'DayColumn63
        '
        resources.ApplyResources(Me.DayColumn63, "DayColumn63")
        Me.DayColumn63.Name = "DayColumn63"
        Me.DayColumn63.ReadOnly = True
        Me.DayColumn63.StartTime = New Date(2006, 6, 12, 0, 0, 0, 0)
        Me.DayColumn63.WorkingHourEnd = 17
        Me.DayColumn63.WorkingHourStart = 8
        '
        'DayColumn62
        '
        resources.ApplyResources(Me.DayColumn62, "DayColumn62")
        Me.DayColumn62.Name = "DayColumn62"
        Me.DayColumn62.StartTime = New Date(2008, 1, 26, 0, 0, 0, 0)
        Me.DayColumn62.WorkingHourEnd = 17
        Me.DayColumn62.WorkingHourStart = 8
        '
        'DayColumn61
        '
        resources.ApplyResources(Me.DayColumn61, "DayColumn61")
        Me.DayColumn61.Name = "DayColumn61"
        Me.DayColumn61.ReadOnly = True
        Me.DayColumn61.StartTime = New Date(2006, 6, 12, 0, 0, 0, 0)
        Me.DayColumn61.WorkingHourEnd = 17
        Me.DayColumn61.WorkingHourStart = 8
        '
        'DayColumn60
        '
        resources.ApplyResources(Me.DayColumn60, "DayColumn60")
        Me.DayColumn60.Name = "DayColumn60"
        Me.DayColumn60.StartTime = New Date(2007, 12, 22, 0, 0, 0, 0)
        Me.DayColumn60.WorkingHourEnd = 17
        Me.DayColumn60.WorkingHourStart = 8
        '
        'DayColumn59
        '
        resources.ApplyResources(Me.DayColumn59, "DayColumn59")
        Me.DayColumn59.Name = "DayColumn59"
        Me.DayColumn59.ReadOnly = True
        Me.DayColumn59.StartTime = New Date(2006, 6, 12, 0, 0, 0, 0)
        Me.DayColumn59.WorkingHourEnd = 17
        Me.DayColumn59.WorkingHourStart = 8
        '
        'DayColumn58
        '
        resources.ApplyResources(Me.DayColumn58, "DayColumn58")
        Me.DayColumn58.Name = "DayColumn58"
        Me.DayColumn58.StartTime = New Date(2007, 11, 21, 0, 0, 0, 0)
        Me.DayColumn58.WorkingHourEnd = 17
        Me.DayColumn58.WorkingHourStart = 8
        '
        'DayColumn57
        '
        resources.ApplyResources(Me.DayColumn57, "DayColumn57")
        Me.DayColumn57.Name = "DayColumn57"
        Me.DayColumn57.ReadOnly = True
        Me.DayColumn57.StartTime = New Date(2006, 6, 12, 0, 0, 0, 0)
        Me.DayColumn57.WorkingHourEnd = 17
        Me.DayColumn57.WorkingHourStart = 8
        '
        'DayColumn56
        '
        resources.ApplyResources(Me.DayColumn56, "DayColumn56")
        Me.DayColumn56.Name = "DayColumn56"
        Me.DayColumn56.StartTime = New Date(2007, 11, 18, 0, 0, 0, 0)
        Me.DayColumn56.WorkingHourEnd = 17
        Me.DayColumn56.WorkingHourStart = 8
        '
        'DayColumn55
        '
        resources.ApplyResources(Me.DayColumn55, "DayColumn55")
        Me.DayColumn55.Name = "DayColumn55"
        Me.DayColumn55.ReadOnly = True
        Me.DayColumn55.StartTime = New Date(2006, 6, 12, 0, 0, 0, 0)
        Me.DayColumn55.WorkingHourEnd = 17
        Me.DayColumn55.WorkingHourStart = 8
        '
        'DayColumn54
        '
        resources.ApplyResources(Me.DayColumn54, "DayColumn54")
        Me.DayColumn54.Name = "DayColumn54"
        Me.DayColumn54.StartTime = New Date(2007, 11, 18, 0, 0, 0, 0)
        Me.DayColumn54.WorkingHourEnd = 17
        Me.DayColumn54.WorkingHourStart = 8
        '
        'DayColumn53
        '
        resources.ApplyResources(Me.DayColumn53, "DayColumn53")
        Me.DayColumn53.Name = "DayColumn53"
        Me.DayColumn53.ReadOnly = True
        Me.DayColumn53.StartTime = New Date(2006, 6, 12, 0, 0, 0, 0)
        Me.DayColumn53.WorkingHourEnd = 17
        Me.DayColumn53.WorkingHourStart = 8
        '
        'DayColumn52
        '
        resources.ApplyResources(Me.DayColumn52, "DayColumn52")
        Me.DayColumn52.Name = "DayColumn52"
        Me.DayColumn52.StartTime = New Date(2007, 9, 16, 0, 0, 0, 0)
        Me.DayColumn52.WorkingHourEnd = 17
        Me.DayColumn52.WorkingHourStart = 8
        '
        'DayColumn51
        '
        resources.ApplyResources(Me.DayColumn51, "DayColumn51")
        Me.DayColumn51.Name = "DayColumn51"
        Me.DayColumn51.ReadOnly = True
        Me.DayColumn51.StartTime = New Date(2006, 6, 12, 0, 0, 0, 0)
        Me.DayColumn51.WorkingHourEnd = 17
        Me.DayColumn51.WorkingHourStart = 8
        '
        'DayColumn50
        '
        resources.ApplyResources(Me.DayColumn50, "DayColumn50")
        Me.DayColumn50.Name = "DayColumn50"
        Me.DayColumn50.StartTime = New Date(2007, 9, 16, 0, 0, 0, 0)
        Me.DayColumn50.WorkingHourEnd = 17
        Me.DayColumn50.WorkingHourStart = 8
        '
        'DayColumn49
        '
        resources.ApplyResources(Me.DayColumn49, "DayColumn49")
        Me.DayColumn49.Name = "DayColumn49"
        Me.DayColumn49.ReadOnly = True
        Me.DayColumn49.StartTime = New Date(2006, 6, 12, 0, 0, 0, 0)
        Me.DayColumn49.WorkingHourEnd = 17
        Me.DayColumn49.WorkingHourStart = 8
        '
        'DayColumn48
        '
        resources.ApplyResources(Me.DayColumn48, "DayColumn48")
        Me.DayColumn48.Name = "DayColumn48"
        Me.DayColumn48.StartTime = New Date(2007, 9, 16, 0, 0, 0, 0)
        Me.DayColumn48.WorkingHourEnd = 17
        Me.DayColumn48.WorkingHourStart = 8
        '
        'DayColumn47
        '
        resources.ApplyResources(Me.DayColumn47, "DayColumn47")
        Me.DayColumn47.Name = "DayColumn47"
        Me.DayColumn47.ReadOnly = True
        Me.DayColumn47.StartTime = New Date(2006, 6, 12, 0, 0, 0, 0)
        Me.DayColumn47.WorkingHourEnd = 17
        Me.DayColumn47.WorkingHourStart = 8
        '
        'DayColumn46
        '
        resources.ApplyResources(Me.DayColumn46, "DayColumn46")
        Me.DayColumn46.Name = "DayColumn46"
        Me.DayColumn46.StartTime = New Date(2007, 9, 16, 0, 0, 0, 0)
        Me.DayColumn46.WorkingHourEnd = 17
        Me.DayColumn46.WorkingHourStart = 8
        '
        'DayColumn45
        '
        resources.ApplyResources(Me.DayColumn45, "DayColumn45")
        Me.DayColumn45.Name = "DayColumn45"
        Me.DayColumn45.ReadOnly = True
        Me.DayColumn45.StartTime = New Date(2006, 6, 12, 0, 0, 0, 0)
        Me.DayColumn45.WorkingHourEnd = 17
        Me.DayColumn45.WorkingHourStart = 8
        '
        'DayColumn44
        '
        resources.ApplyResources(Me.DayColumn44, "DayColumn44")
        Me.DayColumn44.Name = "DayColumn44"
        Me.DayColumn44.StartTime = New Date(2007, 9, 15, 0, 0, 0, 0)
        Me.DayColumn44.WorkingHourEnd = 17
        Me.DayColumn44.WorkingHourStart = 8
        '
        'DayColumn43
        '
        resources.ApplyResources(Me.DayColumn43, "DayColumn43")
        Me.DayColumn43.Name = "DayColumn43"
        Me.DayColumn43.ReadOnly = True
        Me.DayColumn43.StartTime = New Date(2006, 6, 12, 0, 0, 0, 0)
        Me.DayColumn43.WorkingHourEnd = 17
        Me.DayColumn43.WorkingHourStart = 8
        '
        'DayColumn42
        '
        resources.ApplyResources(Me.DayColumn42, "DayColumn42")
        Me.DayColumn42.Name = "DayColumn42"
        Me.DayColumn42.StartTime = New Date(2007, 9, 15, 0, 0, 0, 0)
        Me.DayColumn42.WorkingHourEnd = 17
        Me.DayColumn42.WorkingHourStart = 8
        '
        'DayColumn41
        '
        resources.ApplyResources(Me.DayColumn41, "DayColumn41")
        Me.DayColumn41.Name = "DayColumn41"
        Me.DayColumn41.ReadOnly = True
        Me.DayColumn41.StartTime = New Date(2006, 6, 12, 0, 0, 0, 0)
        Me.DayColumn41.WorkingHourEnd = 17
        Me.DayColumn41.WorkingHourStart = 8
        '
        'DayColumn40
        '
        resources.ApplyResources(Me.DayColumn40, "DayColumn40")
        Me.DayColumn40.Name = "DayColumn40"
        Me.DayColumn40.StartTime = New Date(2007, 9, 15, 0, 0, 0, 0)
        Me.DayColumn40.WorkingHourEnd = 17
        Me.DayColumn40.WorkingHourStart = 8
        '
        'DayColumn39
        '
        resources.ApplyResources(Me.DayColumn39, "DayColumn39")
        Me.DayColumn39.Name = "DayColumn39"
        Me.DayColumn39.ReadOnly = True
        Me.DayColumn39.StartTime = New Date(2006, 6, 12, 0, 0, 0, 0)
        Me.DayColumn39.WorkingHourEnd = 17
        Me.DayColumn39.WorkingHourStart = 8
        '
        'DayColumn3
        '
        resources.ApplyResources(Me.DayColumn3, "DayColumn3")
        Me.DayColumn3.Name = "DayColumn3"
        Me.DayColumn3.StartTime = New Date(2006, 12, 26, 0, 0, 0, 0)
        Me.DayColumn3.WorkingHourEnd = 17
        Me.DayColumn3.WorkingHourStart = 8
        '
        'DayColumn2
        '
        resources.ApplyResources(Me.DayColumn2, "DayColumn2")
        Me.DayColumn2.Name = "DayColumn2"
        Me.DayColumn2.ReadOnly = True
        Me.DayColumn2.StartTime = New Date(2006, 6, 12, 0, 0, 0, 0)
        Me.DayColumn2.WorkingHourEnd = 17
        Me.DayColumn2.WorkingHourStart = 8
        '
        'DayColumn1
        '
        resources.ApplyResources(Me.DayColumn1, "DayColumn1")
        Me.DayColumn1.Name = "DayColumn1"
        Me.DayColumn1.StartTime = New Date(2006, 7, 23, 0, 0, 0, 0)
        Me.DayColumn1.WorkingHourEnd = 17
        Me.DayColumn1.WorkingHourStart = 8
        '
        'DayColumn38
        '
        resources.ApplyResources(Me.DayColumn38, "DayColumn38")
        Me.DayColumn38.Name = "DayColumn38"
        Me.DayColumn38.ReadOnly = True
        Me.DayColumn38.StartTime = New Date(2006, 6, 12, 0, 0, 0, 0)
        Me.DayColumn38.WorkingHourEnd = 17
        Me.DayColumn38.WorkingHourStart = 8
        '
        'DayColumn37
        '
        resources.ApplyResources(Me.DayColumn37, "DayColumn37")
        Me.DayColumn37.Name = "DayColumn37"
        Me.DayColumn37.StartTime = New Date(2006, 7, 23, 0, 0, 0, 0)
        Me.DayColumn37.WorkingHourEnd = 17
        Me.DayColumn37.WorkingHourStart = 8
        '
        'DayColumn36
        '
        resources.ApplyResources(Me.DayColumn36, "DayColumn36")
        Me.DayColumn36.Name = "DayColumn36"
        Me.DayColumn36.ReadOnly = True
        Me.DayColumn36.StartTime = New Date(2006, 6, 12, 0, 0, 0, 0)
        Me.DayColumn36.WorkingHourEnd = 17
        Me.DayColumn36.WorkingHourStart = 8
        '
        'DayColumn35
        '
        resources.ApplyResources(Me.DayColumn35, "DayColumn35")
        Me.DayColumn35.Name = "DayColumn35"
        Me.DayColumn35.StartTime = New Date(2006, 7, 23, 0, 0, 0, 0)
        Me.DayColumn35.WorkingHourEnd = 17
        Me.DayColumn35.WorkingHourStart = 8
        '
        'DayColumn34
        '
        resources.ApplyResources(Me.DayColumn34, "DayColumn34")
        Me.DayColumn34.Name = "DayColumn34"
        Me.DayColumn34.ReadOnly = True
        Me.DayColumn34.StartTime = New Date(2006, 6, 12, 0, 0, 0, 0)
        Me.DayColumn34.WorkingHourEnd = 17
        Me.DayColumn34.WorkingHourStart = 8
        '
        'DayColumn33
        '
        resources.ApplyResources(Me.DayColumn33, "DayColumn33")
        Me.DayColumn33.Name = "DayColumn33"
        Me.DayColumn33.StartTime = New Date(2006, 7, 23, 0, 0, 0, 0)
        Me.DayColumn33.WorkingHourEnd = 17
        Me.DayColumn33.WorkingHourStart = 8
        '
        'DayColumn32
        '
        resources.ApplyResources(Me.DayColumn32, "DayColumn32")
        Me.DayColumn32.Name = "DayColumn32"
        Me.DayColumn32.ReadOnly = True
        Me.DayColumn32.StartTime = New Date(2006, 6, 12, 0, 0, 0, 0)
        Me.DayColumn32.WorkingHourEnd = 17
        Me.DayColumn32.WorkingHourStart = 8
        '
        'DayColumn31
        '
        resources.ApplyResources(Me.DayColumn31, "DayColumn31")
        Me.DayColumn31.Name = "DayColumn31"
        Me.DayColumn31.StartTime = New Date(2006, 6, 19, 0, 0, 0, 0)
        Me.DayColumn31.WorkingHourEnd = 17
        Me.DayColumn31.WorkingHourStart = 8
        '
        'DayColumn30
        '
        resources.ApplyResources(Me.DayColumn30, "DayColumn30")
        Me.DayColumn30.Name = "DayColumn30"
        Me.DayColumn30.ReadOnly = True
        Me.DayColumn30.StartTime = New Date(2006, 6, 12, 0, 0, 0, 0)
        Me.DayColumn30.WorkingHourEnd = 17
        Me.DayColumn30.WorkingHourStart = 8
        '
        'DayColumn29
        '
        resources.ApplyResources(Me.DayColumn29, "DayColumn29")
        Me.DayColumn29.Name = "DayColumn29"
        Me.DayColumn29.StartTime = New Date(2006, 6, 19, 0, 0, 0, 0)
        Me.DayColumn29.WorkingHourEnd = 17
        Me.DayColumn29.WorkingHourStart = 8
        '
        'DayColumn28
        '
        resources.ApplyResources(Me.DayColumn28, "DayColumn28")
        Me.DayColumn28.Name = "DayColumn28"
        Me.DayColumn28.ReadOnly = True
        Me.DayColumn28.StartTime = New Date(2006, 6, 12, 0, 0, 0, 0)
        Me.DayColumn28.WorkingHourEnd = 17
        Me.DayColumn28.WorkingHourStart = 8
        '
        'DayColumn27
        '
        resources.ApplyResources(Me.DayColumn27, "DayColumn27")
        Me.DayColumn27.Name = "DayColumn27"
        Me.DayColumn27.StartTime = New Date(2006, 6, 15, 0, 0, 0, 0)
        Me.DayColumn27.WorkingHourEnd = 17
        Me.DayColumn27.WorkingHourStart = 8
        '
        'DayColumn26
        '
        resources.ApplyResources(Me.DayColumn26, "DayColumn26")
        Me.DayColumn26.Name = "DayColumn26"
        Me.DayColumn26.ReadOnly = True
        Me.DayColumn26.StartTime = New Date(2006, 6, 12, 0, 0, 0, 0)
        Me.DayColumn26.WorkingHourEnd = 17
        Me.DayColumn26.WorkingHourStart = 8
        '
        'DayColumn25
        '
        resources.ApplyResources(Me.DayColumn25, "DayColumn25")
        Me.DayColumn25.Name = "DayColumn25"
        Me.DayColumn25.StartTime = New Date(2006, 6, 14, 0, 0, 0, 0)
        Me.DayColumn25.WorkingHourEnd = 17
        Me.DayColumn25.WorkingHourStart = 8
        '
        'DayColumn21
        '
        resources.ApplyResources(Me.DayColumn21, "DayColumn21")
        Me.DayColumn21.Name = "DayColumn21"
        Me.DayColumn21.StartTime = New Date(2006, 6, 14, 0, 0, 0, 0)
        Me.DayColumn21.WorkingHourEnd = 17
        Me.DayColumn21.WorkingHourStart = 8
        '
        'WeekDayColumn7
        '
        resources.ApplyResources(Me.WeekDayColumn7, "WeekDayColumn7")
        Me.WeekDayColumn7.Name = "WeekDayColumn7"
        Me.WeekDayColumn7.ReadOnly = True
        '
        'WeekDayColumn8
        '
        resources.ApplyResources(Me.WeekDayColumn8, "WeekDayColumn8")
        Me.WeekDayColumn8.Name = "WeekDayColumn8"
        Me.WeekDayColumn8.ReadOnly = True
        '
        'WeekDayColumn9
        '
        resources.ApplyResources(Me.WeekDayColumn9, "WeekDayColumn9")
        Me.WeekDayColumn9.Name = "WeekDayColumn9"
        Me.WeekDayColumn9.ReadOnly = True
        '
        'WeekDayColumn10
        '
        resources.ApplyResources(Me.WeekDayColumn10, "WeekDayColumn10")
        Me.WeekDayColumn10.Name = "WeekDayColumn10"
        Me.WeekDayColumn10.ReadOnly = True
        '
        'WeekDayColumn11
        '
        resources.ApplyResources(Me.WeekDayColumn11, "WeekDayColumn11")
        Me.WeekDayColumn11.Name = "WeekDayColumn11"
        Me.WeekDayColumn11.ReadOnly = True
        '
        'WeekDayColumn12
        '
        resources.ApplyResources(Me.WeekDayColumn12, "WeekDayColumn12")
        Me.WeekDayColumn12.Name = "WeekDayColumn12"
        Me.WeekDayColumn12.ReadOnly = True
        '
        'DayColumn17
        '
        resources.ApplyResources(Me.DayColumn17, "DayColumn17")
        Me.DayColumn17.Name = "DayColumn17"
        Me.DayColumn17.StartTime = New Date(2006, 6, 14, 0, 0, 0, 0)
        Me.DayColumn17.WorkingHourEnd = 17
        Me.DayColumn17.WorkingHourStart = 8
        '
        'WeekDayColumn1
        '
        resources.ApplyResources(Me.WeekDayColumn1, "WeekDayColumn1")
        Me.WeekDayColumn1.Name = "WeekDayColumn1"
        Me.WeekDayColumn1.ReadOnly = True
        '
        'WeekDayColumn2
        '
        resources.ApplyResources(Me.WeekDayColumn2, "WeekDayColumn2")
        Me.WeekDayColumn2.Name = "WeekDayColumn2"
        Me.WeekDayColumn2.ReadOnly = True
        '
        'WeekDayColumn3
        '
        resources.ApplyResources(Me.WeekDayColumn3, "WeekDayColumn3")
        Me.WeekDayColumn3.Name = "WeekDayColumn3"
        Me.WeekDayColumn3.ReadOnly = True
        '
        'WeekDayColumn4
        '
        resources.ApplyResources(Me.WeekDayColumn4, "WeekDayColumn4")
        Me.WeekDayColumn4.Name = "WeekDayColumn4"
        Me.WeekDayColumn4.ReadOnly = True
        '
        'WeekDayColumn5
        '
        resources.ApplyResources(Me.WeekDayColumn5, "WeekDayColumn5")
        Me.WeekDayColumn5.Name = "WeekDayColumn5"
        Me.WeekDayColumn5.ReadOnly = True
        '
        'WeekDayColumn6
        '
        resources.ApplyResources(Me.WeekDayColumn6, "WeekDayColumn6")
        Me.WeekDayColumn6.Name = "WeekDayColumn6"
        Me.WeekDayColumn6.ReadOnly = True
        '
        'DayColumn13
        '
        resources.ApplyResources(Me.DayColumn13, "DayColumn13")
        Me.DayColumn13.Name = "DayColumn13"
        Me.DayColumn13.StartTime = New Date(2006, 6, 14, 0, 0, 0, 0)
        Me.DayColumn13.WorkingHourEnd = 17
        Me.DayColumn13.WorkingHourStart = 8
        '
        'DayColumn8
        '
        resources.ApplyResources(Me.DayColumn8, "DayColumn8")
        Me.DayColumn8.Name = "DayColumn8"
        Me.DayColumn8.StartTime = New Date(2006, 6, 14, 0, 0, 0, 0)
        Me.DayColumn8.WorkingHourEnd = 17
        Me.DayColumn8.WorkingHourStart = 8
        '
        'DayColumn4
        '
        resources.ApplyResources(Me.DayColumn4, "DayColumn4")
        Me.DayColumn4.Name = "DayColumn4"
        Me.DayColumn4.ReadOnly = True
        Me.DayColumn4.StartTime = New Date(2006, 6, 12, 0, 0, 0, 0)
        Me.DayColumn4.WorkingHourEnd = 17
        Me.DayColumn4.WorkingHourStart = 8
        '
        'DayColumn9
        '
        resources.ApplyResources(Me.DayColumn9, "DayColumn9")
        Me.DayColumn9.Name = "DayColumn9"
        Me.DayColumn9.StartTime = New Date(2006, 6, 12, 0, 0, 0, 0)
        Me.DayColumn9.WorkingHourEnd = 17
        Me.DayColumn9.WorkingHourStart = 8
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Cyan
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'RadioButton1
        '
        resources.ApplyResources(Me.RadioButton1, "RadioButton1")
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Name = "RadioButton1"
        Me.HelpProvider1.SetShowHelp(Me.RadioButton1, CType(resources.GetObject("RadioButton1.ShowHelp"), Boolean))
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        resources.ApplyResources(Me.RadioButton2, "RadioButton2")
        Me.RadioButton2.Name = "RadioButton2"
        Me.HelpProvider1.SetShowHelp(Me.RadioButton2, CType(resources.GetObject("RadioButton2.ShowHelp"), Boolean))
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        resources.ApplyResources(Me.RadioButton3, "RadioButton3")
        Me.RadioButton3.Name = "RadioButton3"
        Me.HelpProvider1.SetShowHelp(Me.RadioButton3, CType(resources.GetObject("RadioButton3.ShowHelp"), Boolean))
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        resources.ApplyResources(Me.RadioButton4, "RadioButton4")
        Me.RadioButton4.Name = "RadioButton4"
        Me.HelpProvider1.SetShowHelp(Me.RadioButton4, CType(resources.GetObject("RadioButton4.ShowHelp"), Boolean))
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'WeekDayColumn13
        '
        resources.ApplyResources(Me.WeekDayColumn13, "WeekDayColumn13")
        Me.WeekDayColumn13.Name = "WeekDayColumn13"
        '
        'WeekDayColumn14
        '
        resources.ApplyResources(Me.WeekDayColumn14, "WeekDayColumn14")
        Me.WeekDayColumn14.Name = "WeekDayColumn14"
        '
        'WeekDayColumn15
        '
        resources.ApplyResources(Me.WeekDayColumn15, "WeekDayColumn15")
        Me.WeekDayColumn15.Name = "WeekDayColumn15"
        '
        'WeekDayColumn16
        '
        resources.ApplyResources(Me.WeekDayColumn16, "WeekDayColumn16")
        Me.WeekDayColumn16.Name = "WeekDayColumn16"
        '
        'WeekDayColumn17
        '
        resources.ApplyResources(Me.WeekDayColumn17, "WeekDayColumn17")
        Me.WeekDayColumn17.Name = "WeekDayColumn17"
        '
        'WeekDayColumn18
        '
        resources.ApplyResources(Me.WeekDayColumn18, "WeekDayColumn18")
        Me.WeekDayColumn18.Name = "WeekDayColumn18"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ForeColor = System.Drawing.Color.Yellow
        Me.Label7.Name = "Label7"
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.Yellow
        Me.Label8.Name = "Label8"
        Me.HelpProvider1.SetShowHelp(Me.Label8, CType(resources.GetObject("Label8.ShowHelp"), Boolean))
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.Color.Yellow
        Me.Label9.Name = "Label9"
        Me.HelpProvider1.SetShowHelp(Me.Label9, CType(resources.GetObject("Label9.ShowHelp"), Boolean))
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.ForeColor = System.Drawing.Color.Yellow
        Me.Label10.Name = "Label10"
        Me.HelpProvider1.SetShowHelp(Me.Label10, CType(resources.GetObject("Label10.ShowHelp"), Boolean))
        '
        'SplitContainer1
        '
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.CheckedListBox1)
        '
        'SplitContainer2
        '
        resources.ApplyResources(Me.SplitContainer2, "SplitContainer2")
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainer2.Panel1.Controls.Add(Me.MonthCalendar1)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label5)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label6)
        Me.SplitContainer2.Panel1.Controls.Add(Me.RadioButton1)
        Me.SplitContainer2.Panel1.Controls.Add(Me.RadioButton4)
        Me.SplitContainer2.Panel1.Controls.Add(Me.RadioButton2)
        Me.SplitContainer2.Panel1.Controls.Add(Me.RadioButton3)
        Me.SplitContainer2.Panel1.ForeColor = System.Drawing.Color.Yellow
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainer2.Panel2.Controls.Add(Me.Calendar4)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label10)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label2)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label9)
        Me.SplitContainer2.Panel2.Controls.Add(Me.CheckedListBox2)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label8)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label4)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label7)
        Me.SplitContainer2.Panel2.ForeColor = System.Drawing.Color.Yellow
        '
        'DayColumn77
        '
        resources.ApplyResources(Me.DayColumn77, "DayColumn77")
        Me.DayColumn77.Name = "DayColumn77"
        Me.DayColumn77.ReadOnly = True
        Me.DayColumn77.StartTime = New Date(2013, 4, 8, 0, 0, 0, 0)
        Me.DayColumn77.WorkingHourEnd = 17
        Me.DayColumn77.WorkingHourStart = 8
        '
        'DayColumn75
        '
        resources.ApplyResources(Me.DayColumn75, "DayColumn75")
        Me.DayColumn75.Name = "DayColumn75"
        Me.DayColumn75.StartTime = New Date(2006, 6, 12, 0, 0, 0, 0)
        Me.DayColumn75.WorkingHourEnd = 17
        Me.DayColumn75.WorkingHourStart = 8
        '
        'TerminVerwaltung
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Controls.Add(Me.SplitContainer1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TerminVerwaltung"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        CType(Me.Calendar4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MonthCalendar1 As System.Windows.Forms.MonthCalendar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CheckedListBox1 As System.Windows.Forms.CheckedListBox
    Friend WithEvents CheckedListBox2 As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Calendar4 As CalendarLibrary.Calendar
    Friend WithEvents DayColumn4 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn5 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn6 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn7 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn8 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn9 As CalendarLibrary.DayColumn
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents DayColumn10 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn11 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn12 As CalendarLibrary.DayColumn
    Friend WithEvents WeekDayColumn1 As CalendarLibrary.WeekDayColumn
    Friend WithEvents WeekDayColumn2 As CalendarLibrary.WeekDayColumn
    Friend WithEvents WeekDayColumn3 As CalendarLibrary.WeekDayColumn
    Friend WithEvents WeekDayColumn4 As CalendarLibrary.WeekDayColumn
    Friend WithEvents WeekDayColumn5 As CalendarLibrary.WeekDayColumn
    Friend WithEvents WeekDayColumn6 As CalendarLibrary.WeekDayColumn
    Friend WithEvents DayColumn13 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn14 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn15 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn16 As CalendarLibrary.DayColumn
    Friend WithEvents WeekDayColumn7 As CalendarLibrary.WeekDayColumn
    Friend WithEvents WeekDayColumn8 As CalendarLibrary.WeekDayColumn
    Friend WithEvents WeekDayColumn9 As CalendarLibrary.WeekDayColumn
    Friend WithEvents WeekDayColumn10 As CalendarLibrary.WeekDayColumn
    Friend WithEvents WeekDayColumn11 As CalendarLibrary.WeekDayColumn
    Friend WithEvents WeekDayColumn12 As CalendarLibrary.WeekDayColumn
    Friend WithEvents DayColumn17 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn18 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn19 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn20 As CalendarLibrary.DayColumn
    Friend WithEvents WeekDayColumn13 As CalendarLibrary.WeekDayColumn
    Friend WithEvents WeekDayColumn14 As CalendarLibrary.WeekDayColumn
    Friend WithEvents WeekDayColumn15 As CalendarLibrary.WeekDayColumn
    Friend WithEvents WeekDayColumn16 As CalendarLibrary.WeekDayColumn
    Friend WithEvents WeekDayColumn17 As CalendarLibrary.WeekDayColumn
    Friend WithEvents WeekDayColumn18 As CalendarLibrary.WeekDayColumn
    Friend WithEvents DayColumn21 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn22 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn23 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn24 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn26 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn25 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn28 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn27 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn30 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn29 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn32 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn31 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn34 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn33 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn36 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn35 As CalendarLibrary.DayColumn
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents DayColumn38 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn37 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn2 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn1 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn39 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn3 As CalendarLibrary.DayColumn
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents DayColumn41 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn40 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn43 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn42 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn45 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn44 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn47 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn46 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn49 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn48 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn51 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn50 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn53 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn52 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn55 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn54 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn57 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn56 As CalendarLibrary.DayColumn
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents DayColumn59 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn58 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn61 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn60 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn63 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn62 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn65 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn64 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn67 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn66 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn69 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn68 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn71 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn70 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn73 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn72 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn74 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn75 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn77 As CalendarLibrary.DayColumn
    Friend WithEvents DayColumn76 As CalendarLibrary.DayColumn
End Class
