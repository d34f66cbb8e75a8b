Partial Class Aktien_Depot_Entwicklung
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Aktien_Depot_Entwicklung))
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Title2 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.panStartseite = New System.Windows.Forms.Panel()
        Me.lbFehler = New System.Windows.Forms.ListBox()
        Me.btnWertentwicklungDatum = New System.Windows.Forms.Button()
        Me.roCommand3 = New System.Windows.Forms.Button()
        Me.btnGrafischeWertentwicklung = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.panGrafischeEntwicklungAbfrage = New System.Windows.Forms.Panel()
        Me.cboZeitraum = New System.Windows.Forms.ComboBox()
        Me.sevCheck1 = New System.Windows.Forms.CheckBox()
        Me.roCommand2 = New System.Windows.Forms.Button()
        Me.roCommand1 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cboIntervallDatum = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cboDepotNummer = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.ListView2 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader19 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader20 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader21 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader22 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader23 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader24 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader25 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader26 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader27 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader28 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader29 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader30 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader31 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader32 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader33 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader34 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader35 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader36 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader37 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader38 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader39 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader40 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader41 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader42 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader43 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader44 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader45 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader46 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader47 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader48 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader49 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader50 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader51 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader52 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader53 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader54 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader55 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader56 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader57 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader58 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader59 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader60 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader61 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader62 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader63 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader64 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader65 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader66 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader67 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader68 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader69 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader70 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader71 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader72 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader73 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader74 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader75 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader76 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader77 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader78 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader79 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader80 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader81 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader82 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader83 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader84 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader85 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader86 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader87 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader88 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader89 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader90 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader91 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader92 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader93 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader94 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader95 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader96 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader97 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader98 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader99 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader100 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader101 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader102 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader103 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader104 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader105 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader106 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader107 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader108 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader109 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader110 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader111 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader112 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader113 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader114 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader115 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader116 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader117 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader118 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader119 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader120 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader121 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader122 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader123 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader124 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader125 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader126 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader127 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader128 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader129 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader130 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader131 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader132 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader133 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader134 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader135 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader136 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader137 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader138 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader139 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader140 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader141 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader142 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader143 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader144 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader145 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader146 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader147 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader148 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader149 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader150 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader151 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader152 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader153 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader154 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader155 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader156 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader157 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader158 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader159 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader160 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader161 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader162 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader163 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader164 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader165 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader166 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader167 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader168 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader169 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader170 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader171 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader172 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader173 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader174 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader175 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader176 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader177 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader178 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader179 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader180 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader181 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader182 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader183 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader184 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader185 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader186 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader187 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader188 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader189 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader190 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader191 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader192 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader193 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader194 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader195 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader196 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader197 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader198 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader199 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader200 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader201 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader202 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader203 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader204 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader205 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader206 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader207 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader208 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader209 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader210 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader211 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader212 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader213 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader214 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader215 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader216 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader217 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader218 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader219 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader220 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader221 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader222 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader223 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader224 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader225 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader226 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader227 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader228 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader229 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader230 = New System.Windows.Forms.ColumnHeader()
        Me.roCommand4 = New System.Windows.Forms.Button()
        Me.roCommand5 = New System.Windows.Forms.Button()
        Me.LvDatumsliste = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.PbFortschrittsbalken = New System.Windows.Forms.ProgressBar()
        Me.panGrafischeEntwicklungChart = New System.Windows.Forms.Panel()
        Me.LvProtokoll = New System.Windows.Forms.ListView()
        Me.ChZeile = New System.Windows.Forms.ColumnHeader()
        Me.ChCode = New System.Windows.Forms.ColumnHeader()
        Me.ChProtokoll = New System.Windows.Forms.ColumnHeader()
        Me.chaWertentwicklung = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.Ribbon1 = New System.Windows.Forms.Ribbon()
        Me.RibbonButton1 = New System.Windows.Forms.RibbonButton()
        Me.RibbonTab1 = New System.Windows.Forms.RibbonTab()
        Me.RpModule = New System.Windows.Forms.RibbonPanel()
        Me.BtnModul = New System.Windows.Forms.RibbonButton()
        Me.BtnDrucken = New System.Windows.Forms.RibbonButton()
        Me.BtnBerechnen = New System.Windows.Forms.RibbonButton()
        Me.RpHilfe = New System.Windows.Forms.RibbonPanel()
        Me.RbAssistent = New System.Windows.Forms.RibbonButton()
        Me.btnWertentwicklungDatumAbfrageZurueck = New System.Windows.Forms.Button()
        Me.btnWertentwicklungDatumAbfrageWeiter = New System.Windows.Forms.Button()
        Me.btnWertentwicklungTabelleZurueck = New System.Windows.Forms.Button()
        Me.btnWertentwicklungTabelleFertig = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboDepotNummerDatum = New System.Windows.Forms.ComboBox()
        Me.panWertentwicklungDatumAbfrage = New System.Windows.Forms.Panel()
        Me.dtpWertentwicklungDatum = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboAktienArt = New System.Windows.Forms.ComboBox()
        Me.panWertentwicklungTabelle = New System.Windows.Forms.Panel()
        Me.LvAktien = New System.Windows.Forms.ListView()
        Me.ColumnHeader231 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader232 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader233 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader234 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader235 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader236 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader237 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader238 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader239 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader248 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader240 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader241 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader242 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader243 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader244 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader245 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader246 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader247 = New System.Windows.Forms.ColumnHeader()
        Me.panStartseite.SuspendLayout()
        Me.panGrafischeEntwicklungAbfrage.SuspendLayout()
        Me.panGrafischeEntwicklungChart.SuspendLayout()
        CType(Me.chaWertentwicklung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panWertentwicklungDatumAbfrage.SuspendLayout()
        Me.panWertentwicklungTabelle.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        resources.ApplyResources(Me.StatusStrip1, "StatusStrip1")
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.HelpProvider1.SetShowHelp(Me.StatusStrip1, CType(resources.GetObject("StatusStrip1.ShowHelp"), Boolean))
        '
        'panStartseite
        '
        resources.ApplyResources(Me.panStartseite, "panStartseite")
        Me.panStartseite.BackColor = System.Drawing.Color.Transparent
        Me.panStartseite.Controls.Add(Me.lbFehler)
        Me.panStartseite.Controls.Add(Me.btnWertentwicklungDatum)
        Me.panStartseite.Controls.Add(Me.roCommand3)
        Me.panStartseite.Controls.Add(Me.btnGrafischeWertentwicklung)
        Me.panStartseite.Controls.Add(Me.Label3)
        Me.panStartseite.Name = "panStartseite"
        Me.HelpProvider1.SetShowHelp(Me.panStartseite, CType(resources.GetObject("panStartseite.ShowHelp"), Boolean))
        '
        'lbFehler
        '
        Me.lbFehler.FormattingEnabled = True
        resources.ApplyResources(Me.lbFehler, "lbFehler")
        Me.lbFehler.Name = "lbFehler"
        Me.HelpProvider1.SetShowHelp(Me.lbFehler, CType(resources.GetObject("lbFehler.ShowHelp"), Boolean))
        '
        'btnWertentwicklungDatum
        '
        resources.ApplyResources(Me.btnWertentwicklungDatum, "btnWertentwicklungDatum")
        Me.btnWertentwicklungDatum.BackColor = System.Drawing.Color.Transparent
        Me.btnWertentwicklungDatum.Image = My.Resources.Resources.Vista_rechts
        Me.btnWertentwicklungDatum.Name = "btnWertentwicklungDatum"
        Me.HelpProvider1.SetShowHelp(Me.btnWertentwicklungDatum, CType(resources.GetObject("btnWertentwicklungDatum.ShowHelp"), Boolean))
        Me.btnWertentwicklungDatum.UseVisualStyleBackColor = False
        '
        'roCommand3
        '
        resources.ApplyResources(Me.roCommand3, "roCommand3")
        Me.roCommand3.BackColor = System.Drawing.Color.Transparent
        Me.roCommand3.Image = My.Resources.Resources.btnAbbrechen48
        Me.roCommand3.Name = "roCommand3"
        Me.HelpProvider1.SetShowHelp(Me.roCommand3, CType(resources.GetObject("roCommand3.ShowHelp"), Boolean))
        Me.roCommand3.UseVisualStyleBackColor = False
        '
        'btnGrafischeWertentwicklung
        '
        resources.ApplyResources(Me.btnGrafischeWertentwicklung, "btnGrafischeWertentwicklung")
        Me.btnGrafischeWertentwicklung.BackColor = System.Drawing.Color.Transparent
        Me.btnGrafischeWertentwicklung.Image = My.Resources.Resources.Vista_rechts
        Me.btnGrafischeWertentwicklung.Name = "btnGrafischeWertentwicklung"
        Me.HelpProvider1.SetShowHelp(Me.btnGrafischeWertentwicklung, CType(resources.GetObject("btnGrafischeWertentwicklung.ShowHelp"), Boolean))
        Me.btnGrafischeWertentwicklung.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.White
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.HelpProvider1.SetShowHelp(Me.Label3, CType(resources.GetObject("Label3.ShowHelp"), Boolean))
        '
        'panGrafischeEntwicklungAbfrage
        '
        resources.ApplyResources(Me.panGrafischeEntwicklungAbfrage, "panGrafischeEntwicklungAbfrage")
        Me.panGrafischeEntwicklungAbfrage.BackColor = System.Drawing.Color.Transparent
        Me.panGrafischeEntwicklungAbfrage.Controls.Add(Me.cboZeitraum)
        Me.panGrafischeEntwicklungAbfrage.Controls.Add(Me.sevCheck1)
        Me.panGrafischeEntwicklungAbfrage.Controls.Add(Me.roCommand2)
        Me.panGrafischeEntwicklungAbfrage.Controls.Add(Me.roCommand1)
        Me.panGrafischeEntwicklungAbfrage.Controls.Add(Me.Label7)
        Me.panGrafischeEntwicklungAbfrage.Controls.Add(Me.cboIntervallDatum)
        Me.panGrafischeEntwicklungAbfrage.Controls.Add(Me.Label2)
        Me.panGrafischeEntwicklungAbfrage.Controls.Add(Me.Label6)
        Me.panGrafischeEntwicklungAbfrage.Controls.Add(Me.cboDepotNummer)
        Me.panGrafischeEntwicklungAbfrage.Controls.Add(Me.Label4)
        Me.panGrafischeEntwicklungAbfrage.ForeColor = System.Drawing.Color.White
        Me.panGrafischeEntwicklungAbfrage.Name = "panGrafischeEntwicklungAbfrage"
        Me.HelpProvider1.SetShowHelp(Me.panGrafischeEntwicklungAbfrage, CType(resources.GetObject("panGrafischeEntwicklungAbfrage.ShowHelp"), Boolean))
        '
        'cboZeitraum
        '
        resources.ApplyResources(Me.cboZeitraum, "cboZeitraum")
        Me.cboZeitraum.FormattingEnabled = True
        Me.cboZeitraum.Name = "cboZeitraum"
        Me.HelpProvider1.SetShowHelp(Me.cboZeitraum, CType(resources.GetObject("cboZeitraum.ShowHelp"), Boolean))
        '
        'sevCheck1
        '
        resources.ApplyResources(Me.sevCheck1, "sevCheck1")
        Me.sevCheck1.Name = "sevCheck1"
        Me.HelpProvider1.SetShowHelp(Me.sevCheck1, CType(resources.GetObject("sevCheck1.ShowHelp"), Boolean))
        Me.sevCheck1.UseVisualStyleBackColor = True
        '
        'roCommand2
        '
        resources.ApplyResources(Me.roCommand2, "roCommand2")
        Me.roCommand2.BackColor = System.Drawing.Color.Transparent
        Me.roCommand2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.roCommand2.Image = My.Resources.Resources.Vista_links
        Me.roCommand2.Name = "roCommand2"
        Me.HelpProvider1.SetShowHelp(Me.roCommand2, CType(resources.GetObject("roCommand2.ShowHelp"), Boolean))
        Me.roCommand2.UseVisualStyleBackColor = False
        '
        'roCommand1
        '
        resources.ApplyResources(Me.roCommand1, "roCommand1")
        Me.roCommand1.BackColor = System.Drawing.Color.Transparent
        Me.roCommand1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.roCommand1.Image = My.Resources.Resources.Vista_Server
        Me.roCommand1.Name = "roCommand1"
        Me.HelpProvider1.SetShowHelp(Me.roCommand1, CType(resources.GetObject("roCommand1.ShowHelp"), Boolean))
        Me.roCommand1.UseVisualStyleBackColor = False
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Name = "Label7"
        Me.HelpProvider1.SetShowHelp(Me.Label7, CType(resources.GetObject("Label7.ShowHelp"), Boolean))
        '
        'cboIntervallDatum
        '
        resources.ApplyResources(Me.cboIntervallDatum, "cboIntervallDatum")
        Me.cboIntervallDatum.FormattingEnabled = True
        Me.cboIntervallDatum.Name = "cboIntervallDatum"
        Me.HelpProvider1.SetShowHelp(Me.cboIntervallDatum, CType(resources.GetObject("cboIntervallDatum.ShowHelp"), Boolean))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Name = "Label2"
        Me.HelpProvider1.SetShowHelp(Me.Label2, CType(resources.GetObject("Label2.ShowHelp"), Boolean))
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Name = "Label6"
        Me.HelpProvider1.SetShowHelp(Me.Label6, CType(resources.GetObject("Label6.ShowHelp"), Boolean))
        '
        'cboDepotNummer
        '
        resources.ApplyResources(Me.cboDepotNummer, "cboDepotNummer")
        Me.cboDepotNummer.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.cboDepotNummer.ForeColor = System.Drawing.Color.White
        Me.cboDepotNummer.FormattingEnabled = True
        Me.cboDepotNummer.Name = "cboDepotNummer"
        Me.HelpProvider1.SetShowHelp(Me.cboDepotNummer, CType(resources.GetObject("cboDepotNummer.ShowHelp"), Boolean))
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Name = "Label4"
        Me.HelpProvider1.SetShowHelp(Me.Label4, CType(resources.GetObject("Label4.ShowHelp"), Boolean))
        '
        'HelpProvider1
        '
        resources.ApplyResources(Me.HelpProvider1, "HelpProvider1")
        '
        'LblInfo
        '
        resources.ApplyResources(Me.LblInfo, "LblInfo")
        Me.LblInfo.BackColor = System.Drawing.Color.Transparent
        Me.LblInfo.ForeColor = System.Drawing.Color.White
        Me.LblInfo.Name = "LblInfo"
        Me.HelpProvider1.SetShowHelp(Me.LblInfo, CType(resources.GetObject("LblInfo.ShowHelp"), Boolean))
        '
        'ListView2
        '
        resources.ApplyResources(Me.ListView2, "ListView2")
        Me.ListView2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.ListView2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader22, Me.ColumnHeader23, Me.ColumnHeader24, Me.ColumnHeader25, Me.ColumnHeader26, Me.ColumnHeader27, Me.ColumnHeader28, Me.ColumnHeader29, Me.ColumnHeader30, Me.ColumnHeader31, Me.ColumnHeader32, Me.ColumnHeader33, Me.ColumnHeader34, Me.ColumnHeader35, Me.ColumnHeader36, Me.ColumnHeader37, Me.ColumnHeader38, Me.ColumnHeader39, Me.ColumnHeader40, Me.ColumnHeader41, Me.ColumnHeader42, Me.ColumnHeader43, Me.ColumnHeader44, Me.ColumnHeader45, Me.ColumnHeader46, Me.ColumnHeader47, Me.ColumnHeader48, Me.ColumnHeader49, Me.ColumnHeader50, Me.ColumnHeader51, Me.ColumnHeader52, Me.ColumnHeader53, Me.ColumnHeader54, Me.ColumnHeader55, Me.ColumnHeader56, Me.ColumnHeader57, Me.ColumnHeader58, Me.ColumnHeader59, Me.ColumnHeader60, Me.ColumnHeader61, Me.ColumnHeader62, Me.ColumnHeader63, Me.ColumnHeader64, Me.ColumnHeader65, Me.ColumnHeader66, Me.ColumnHeader67, Me.ColumnHeader68, Me.ColumnHeader69, Me.ColumnHeader70, Me.ColumnHeader71, Me.ColumnHeader72, Me.ColumnHeader73, Me.ColumnHeader74, Me.ColumnHeader75, Me.ColumnHeader76, Me.ColumnHeader77, Me.ColumnHeader78, Me.ColumnHeader79, Me.ColumnHeader80, Me.ColumnHeader81, Me.ColumnHeader82, Me.ColumnHeader83, Me.ColumnHeader84, Me.ColumnHeader85, Me.ColumnHeader86, Me.ColumnHeader87, Me.ColumnHeader88, Me.ColumnHeader89, Me.ColumnHeader90, Me.ColumnHeader91, Me.ColumnHeader92, Me.ColumnHeader93, Me.ColumnHeader94, Me.ColumnHeader95, Me.ColumnHeader96, Me.ColumnHeader97, Me.ColumnHeader98, Me.ColumnHeader99, Me.ColumnHeader100, Me.ColumnHeader101, Me.ColumnHeader102, Me.ColumnHeader103, Me.ColumnHeader104, Me.ColumnHeader105, Me.ColumnHeader106, Me.ColumnHeader107, Me.ColumnHeader108, Me.ColumnHeader109, Me.ColumnHeader110, Me.ColumnHeader111, Me.ColumnHeader112, Me.ColumnHeader113, Me.ColumnHeader114, Me.ColumnHeader115, Me.ColumnHeader116, Me.ColumnHeader117, Me.ColumnHeader118, Me.ColumnHeader119, Me.ColumnHeader120, Me.ColumnHeader121, Me.ColumnHeader122, Me.ColumnHeader123, Me.ColumnHeader124, Me.ColumnHeader125, Me.ColumnHeader126, Me.ColumnHeader127, Me.ColumnHeader128, Me.ColumnHeader129, Me.ColumnHeader130, Me.ColumnHeader131, Me.ColumnHeader132, Me.ColumnHeader133, Me.ColumnHeader134, Me.ColumnHeader135, Me.ColumnHeader136, Me.ColumnHeader137, Me.ColumnHeader138, Me.ColumnHeader139, Me.ColumnHeader140, Me.ColumnHeader141, Me.ColumnHeader142, Me.ColumnHeader143, Me.ColumnHeader144, Me.ColumnHeader145, Me.ColumnHeader146, Me.ColumnHeader147, Me.ColumnHeader148, Me.ColumnHeader149, Me.ColumnHeader150, Me.ColumnHeader151, Me.ColumnHeader152, Me.ColumnHeader153, Me.ColumnHeader154, Me.ColumnHeader155, Me.ColumnHeader156, Me.ColumnHeader157, Me.ColumnHeader158, Me.ColumnHeader159, Me.ColumnHeader160, Me.ColumnHeader161, Me.ColumnHeader162, Me.ColumnHeader163, Me.ColumnHeader164, Me.ColumnHeader165, Me.ColumnHeader166, Me.ColumnHeader167, Me.ColumnHeader168, Me.ColumnHeader169, Me.ColumnHeader170, Me.ColumnHeader171, Me.ColumnHeader172, Me.ColumnHeader173, Me.ColumnHeader174, Me.ColumnHeader175, Me.ColumnHeader176, Me.ColumnHeader177, Me.ColumnHeader178, Me.ColumnHeader179, Me.ColumnHeader180, Me.ColumnHeader181, Me.ColumnHeader182, Me.ColumnHeader183, Me.ColumnHeader184, Me.ColumnHeader185, Me.ColumnHeader186, Me.ColumnHeader187, Me.ColumnHeader188, Me.ColumnHeader189, Me.ColumnHeader190, Me.ColumnHeader191, Me.ColumnHeader192, Me.ColumnHeader193, Me.ColumnHeader194, Me.ColumnHeader195, Me.ColumnHeader196, Me.ColumnHeader197, Me.ColumnHeader198, Me.ColumnHeader199, Me.ColumnHeader200, Me.ColumnHeader201, Me.ColumnHeader202, Me.ColumnHeader203, Me.ColumnHeader204, Me.ColumnHeader205, Me.ColumnHeader206, Me.ColumnHeader207, Me.ColumnHeader208, Me.ColumnHeader209, Me.ColumnHeader210, Me.ColumnHeader211, Me.ColumnHeader212, Me.ColumnHeader213, Me.ColumnHeader214, Me.ColumnHeader215, Me.ColumnHeader216, Me.ColumnHeader217, Me.ColumnHeader218, Me.ColumnHeader219, Me.ColumnHeader220, Me.ColumnHeader221, Me.ColumnHeader222, Me.ColumnHeader223, Me.ColumnHeader224, Me.ColumnHeader225, Me.ColumnHeader226, Me.ColumnHeader227, Me.ColumnHeader228, Me.ColumnHeader229, Me.ColumnHeader230})
        Me.ListView2.ForeColor = System.Drawing.Color.Yellow
        Me.ListView2.FullRowSelect = True
        Me.ListView2.HideSelection = False
        Me.ListView2.Name = "ListView2"
        Me.HelpProvider1.SetShowHelp(Me.ListView2, CType(resources.GetObject("ListView2.ShowHelp"), Boolean))
        Me.ListView2.UseCompatibleStateImageBehavior = False
        Me.ListView2.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'ColumnHeader2
        '
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
        '
        'ColumnHeader5
        '
        resources.ApplyResources(Me.ColumnHeader5, "ColumnHeader5")
        '
        'ColumnHeader6
        '
        resources.ApplyResources(Me.ColumnHeader6, "ColumnHeader6")
        '
        'ColumnHeader7
        '
        resources.ApplyResources(Me.ColumnHeader7, "ColumnHeader7")
        '
        'ColumnHeader8
        '
        resources.ApplyResources(Me.ColumnHeader8, "ColumnHeader8")
        '
        'ColumnHeader9
        '
        resources.ApplyResources(Me.ColumnHeader9, "ColumnHeader9")
        '
        'ColumnHeader10
        '
        resources.ApplyResources(Me.ColumnHeader10, "ColumnHeader10")
        '
        'ColumnHeader11
        '
        resources.ApplyResources(Me.ColumnHeader11, "ColumnHeader11")
        '
        'ColumnHeader12
        '
        resources.ApplyResources(Me.ColumnHeader12, "ColumnHeader12")
        '
        'ColumnHeader13
        '
        resources.ApplyResources(Me.ColumnHeader13, "ColumnHeader13")
        '
        'ColumnHeader14
        '
        resources.ApplyResources(Me.ColumnHeader14, "ColumnHeader14")
        '
        'ColumnHeader15
        '
        resources.ApplyResources(Me.ColumnHeader15, "ColumnHeader15")
        '
        'ColumnHeader16
        '
        resources.ApplyResources(Me.ColumnHeader16, "ColumnHeader16")
        '
        'ColumnHeader17
        '
        resources.ApplyResources(Me.ColumnHeader17, "ColumnHeader17")
        '
        'ColumnHeader18
        '
        resources.ApplyResources(Me.ColumnHeader18, "ColumnHeader18")
        '
        'ColumnHeader19
        '
        resources.ApplyResources(Me.ColumnHeader19, "ColumnHeader19")
        '
        'ColumnHeader20
        '
        resources.ApplyResources(Me.ColumnHeader20, "ColumnHeader20")
        '
        'ColumnHeader21
        '
        resources.ApplyResources(Me.ColumnHeader21, "ColumnHeader21")
        '
        'ColumnHeader22
        '
        resources.ApplyResources(Me.ColumnHeader22, "ColumnHeader22")
        '
        'ColumnHeader23
        '
        resources.ApplyResources(Me.ColumnHeader23, "ColumnHeader23")
        '
        'ColumnHeader24
        '
        resources.ApplyResources(Me.ColumnHeader24, "ColumnHeader24")
        '
        'ColumnHeader25
        '
        resources.ApplyResources(Me.ColumnHeader25, "ColumnHeader25")
        '
        'ColumnHeader26
        '
        resources.ApplyResources(Me.ColumnHeader26, "ColumnHeader26")
        '
        'ColumnHeader27
        '
        resources.ApplyResources(Me.ColumnHeader27, "ColumnHeader27")
        '
        'ColumnHeader28
        '
        resources.ApplyResources(Me.ColumnHeader28, "ColumnHeader28")
        '
        'ColumnHeader29
        '
        resources.ApplyResources(Me.ColumnHeader29, "ColumnHeader29")
        '
        'ColumnHeader30
        '
        resources.ApplyResources(Me.ColumnHeader30, "ColumnHeader30")
        '
        'ColumnHeader31
        '
        resources.ApplyResources(Me.ColumnHeader31, "ColumnHeader31")
        '
        'ColumnHeader32
        '
        resources.ApplyResources(Me.ColumnHeader32, "ColumnHeader32")
        '
        'ColumnHeader33
        '
        resources.ApplyResources(Me.ColumnHeader33, "ColumnHeader33")
        '
        'ColumnHeader34
        '
        resources.ApplyResources(Me.ColumnHeader34, "ColumnHeader34")
        '
        'ColumnHeader35
        '
        resources.ApplyResources(Me.ColumnHeader35, "ColumnHeader35")
        '
        'ColumnHeader36
        '
        resources.ApplyResources(Me.ColumnHeader36, "ColumnHeader36")
        '
        'ColumnHeader37
        '
        resources.ApplyResources(Me.ColumnHeader37, "ColumnHeader37")
        '
        'ColumnHeader38
        '
        resources.ApplyResources(Me.ColumnHeader38, "ColumnHeader38")
        '
        'ColumnHeader39
        '
        resources.ApplyResources(Me.ColumnHeader39, "ColumnHeader39")
        '
        'ColumnHeader40
        '
        resources.ApplyResources(Me.ColumnHeader40, "ColumnHeader40")
        '
        'ColumnHeader41
        '
        resources.ApplyResources(Me.ColumnHeader41, "ColumnHeader41")
        '
        'ColumnHeader42
        '
        resources.ApplyResources(Me.ColumnHeader42, "ColumnHeader42")
        '
        'ColumnHeader43
        '
        resources.ApplyResources(Me.ColumnHeader43, "ColumnHeader43")
        '
        'ColumnHeader44
        '
        resources.ApplyResources(Me.ColumnHeader44, "ColumnHeader44")
        '
        'ColumnHeader45
        '
        resources.ApplyResources(Me.ColumnHeader45, "ColumnHeader45")
        '
        'ColumnHeader46
        '
        resources.ApplyResources(Me.ColumnHeader46, "ColumnHeader46")
        '
        'ColumnHeader47
        '
        resources.ApplyResources(Me.ColumnHeader47, "ColumnHeader47")
        '
        'ColumnHeader48
        '
        resources.ApplyResources(Me.ColumnHeader48, "ColumnHeader48")
        '
        'ColumnHeader49
        '
        resources.ApplyResources(Me.ColumnHeader49, "ColumnHeader49")
        '
        'ColumnHeader50
        '
        resources.ApplyResources(Me.ColumnHeader50, "ColumnHeader50")
        '
        'ColumnHeader51
        '
        resources.ApplyResources(Me.ColumnHeader51, "ColumnHeader51")
        '
        'ColumnHeader52
        '
        resources.ApplyResources(Me.ColumnHeader52, "ColumnHeader52")
        '
        'ColumnHeader53
        '
        resources.ApplyResources(Me.ColumnHeader53, "ColumnHeader53")
        '
        'ColumnHeader54
        '
        resources.ApplyResources(Me.ColumnHeader54, "ColumnHeader54")
        '
        'ColumnHeader55
        '
        resources.ApplyResources(Me.ColumnHeader55, "ColumnHeader55")
        '
        'ColumnHeader56
        '
        resources.ApplyResources(Me.ColumnHeader56, "ColumnHeader56")
        '
        'ColumnHeader57
        '
        resources.ApplyResources(Me.ColumnHeader57, "ColumnHeader57")
        '
        'ColumnHeader58
        '
        resources.ApplyResources(Me.ColumnHeader58, "ColumnHeader58")
        '
        'ColumnHeader59
        '
        resources.ApplyResources(Me.ColumnHeader59, "ColumnHeader59")
        '
        'ColumnHeader60
        '
        resources.ApplyResources(Me.ColumnHeader60, "ColumnHeader60")
        '
        'ColumnHeader61
        '
        resources.ApplyResources(Me.ColumnHeader61, "ColumnHeader61")
        '
        'ColumnHeader62
        '
        resources.ApplyResources(Me.ColumnHeader62, "ColumnHeader62")
        '
        'ColumnHeader63
        '
        resources.ApplyResources(Me.ColumnHeader63, "ColumnHeader63")
        '
        'ColumnHeader64
        '
        resources.ApplyResources(Me.ColumnHeader64, "ColumnHeader64")
        '
        'ColumnHeader65
        '
        resources.ApplyResources(Me.ColumnHeader65, "ColumnHeader65")
        '
        'ColumnHeader66
        '
        resources.ApplyResources(Me.ColumnHeader66, "ColumnHeader66")
        '
        'ColumnHeader67
        '
        resources.ApplyResources(Me.ColumnHeader67, "ColumnHeader67")
        '
        'ColumnHeader68
        '
        resources.ApplyResources(Me.ColumnHeader68, "ColumnHeader68")
        '
        'ColumnHeader69
        '
        resources.ApplyResources(Me.ColumnHeader69, "ColumnHeader69")
        '
        'ColumnHeader70
        '
        resources.ApplyResources(Me.ColumnHeader70, "ColumnHeader70")
        '
        'ColumnHeader71
        '
        resources.ApplyResources(Me.ColumnHeader71, "ColumnHeader71")
        '
        'ColumnHeader72
        '
        resources.ApplyResources(Me.ColumnHeader72, "ColumnHeader72")
        '
        'ColumnHeader73
        '
        resources.ApplyResources(Me.ColumnHeader73, "ColumnHeader73")
        '
        'ColumnHeader74
        '
        resources.ApplyResources(Me.ColumnHeader74, "ColumnHeader74")
        '
        'ColumnHeader75
        '
        resources.ApplyResources(Me.ColumnHeader75, "ColumnHeader75")
        '
        'ColumnHeader76
        '
        resources.ApplyResources(Me.ColumnHeader76, "ColumnHeader76")
        '
        'ColumnHeader77
        '
        resources.ApplyResources(Me.ColumnHeader77, "ColumnHeader77")
        '
        'ColumnHeader78
        '
        resources.ApplyResources(Me.ColumnHeader78, "ColumnHeader78")
        '
        'ColumnHeader79
        '
        resources.ApplyResources(Me.ColumnHeader79, "ColumnHeader79")
        '
        'ColumnHeader80
        '
        resources.ApplyResources(Me.ColumnHeader80, "ColumnHeader80")
        '
        'ColumnHeader81
        '
        resources.ApplyResources(Me.ColumnHeader81, "ColumnHeader81")
        '
        'ColumnHeader82
        '
        resources.ApplyResources(Me.ColumnHeader82, "ColumnHeader82")
        '
        'ColumnHeader83
        '
        resources.ApplyResources(Me.ColumnHeader83, "ColumnHeader83")
        '
        'ColumnHeader84
        '
        resources.ApplyResources(Me.ColumnHeader84, "ColumnHeader84")
        '
        'ColumnHeader85
        '
        resources.ApplyResources(Me.ColumnHeader85, "ColumnHeader85")
        '
        'ColumnHeader86
        '
        resources.ApplyResources(Me.ColumnHeader86, "ColumnHeader86")
        '
        'ColumnHeader87
        '
        resources.ApplyResources(Me.ColumnHeader87, "ColumnHeader87")
        '
        'ColumnHeader88
        '
        resources.ApplyResources(Me.ColumnHeader88, "ColumnHeader88")
        '
        'ColumnHeader89
        '
        resources.ApplyResources(Me.ColumnHeader89, "ColumnHeader89")
        '
        'ColumnHeader90
        '
        resources.ApplyResources(Me.ColumnHeader90, "ColumnHeader90")
        '
        'ColumnHeader91
        '
        resources.ApplyResources(Me.ColumnHeader91, "ColumnHeader91")
        '
        'ColumnHeader92
        '
        resources.ApplyResources(Me.ColumnHeader92, "ColumnHeader92")
        '
        'ColumnHeader93
        '
        resources.ApplyResources(Me.ColumnHeader93, "ColumnHeader93")
        '
        'ColumnHeader94
        '
        resources.ApplyResources(Me.ColumnHeader94, "ColumnHeader94")
        '
        'ColumnHeader95
        '
        resources.ApplyResources(Me.ColumnHeader95, "ColumnHeader95")
        '
        'ColumnHeader96
        '
        resources.ApplyResources(Me.ColumnHeader96, "ColumnHeader96")
        '
        'ColumnHeader97
        '
        resources.ApplyResources(Me.ColumnHeader97, "ColumnHeader97")
        '
        'ColumnHeader98
        '
        resources.ApplyResources(Me.ColumnHeader98, "ColumnHeader98")
        '
        'ColumnHeader99
        '
        resources.ApplyResources(Me.ColumnHeader99, "ColumnHeader99")
        '
        'ColumnHeader100
        '
        resources.ApplyResources(Me.ColumnHeader100, "ColumnHeader100")
        '
        'ColumnHeader101
        '
        resources.ApplyResources(Me.ColumnHeader101, "ColumnHeader101")
        '
        'ColumnHeader102
        '
        resources.ApplyResources(Me.ColumnHeader102, "ColumnHeader102")
        '
        'ColumnHeader103
        '
        resources.ApplyResources(Me.ColumnHeader103, "ColumnHeader103")
        '
        'ColumnHeader104
        '
        resources.ApplyResources(Me.ColumnHeader104, "ColumnHeader104")
        '
        'ColumnHeader105
        '
        resources.ApplyResources(Me.ColumnHeader105, "ColumnHeader105")
        '
        'ColumnHeader106
        '
        resources.ApplyResources(Me.ColumnHeader106, "ColumnHeader106")
        '
        'ColumnHeader107
        '
        resources.ApplyResources(Me.ColumnHeader107, "ColumnHeader107")
        '
        'ColumnHeader108
        '
        resources.ApplyResources(Me.ColumnHeader108, "ColumnHeader108")
        '
        'ColumnHeader109
        '
        resources.ApplyResources(Me.ColumnHeader109, "ColumnHeader109")
        '
        'ColumnHeader110
        '
        resources.ApplyResources(Me.ColumnHeader110, "ColumnHeader110")
        '
        'ColumnHeader111
        '
        resources.ApplyResources(Me.ColumnHeader111, "ColumnHeader111")
        '
        'ColumnHeader112
        '
        resources.ApplyResources(Me.ColumnHeader112, "ColumnHeader112")
        '
        'ColumnHeader113
        '
        resources.ApplyResources(Me.ColumnHeader113, "ColumnHeader113")
        '
        'ColumnHeader114
        '
        resources.ApplyResources(Me.ColumnHeader114, "ColumnHeader114")
        '
        'ColumnHeader115
        '
        resources.ApplyResources(Me.ColumnHeader115, "ColumnHeader115")
        '
        'ColumnHeader116
        '
        resources.ApplyResources(Me.ColumnHeader116, "ColumnHeader116")
        '
        'ColumnHeader117
        '
        resources.ApplyResources(Me.ColumnHeader117, "ColumnHeader117")
        '
        'ColumnHeader118
        '
        resources.ApplyResources(Me.ColumnHeader118, "ColumnHeader118")
        '
        'ColumnHeader119
        '
        resources.ApplyResources(Me.ColumnHeader119, "ColumnHeader119")
        '
        'ColumnHeader120
        '
        resources.ApplyResources(Me.ColumnHeader120, "ColumnHeader120")
        '
        'ColumnHeader121
        '
        resources.ApplyResources(Me.ColumnHeader121, "ColumnHeader121")
        '
        'ColumnHeader122
        '
        resources.ApplyResources(Me.ColumnHeader122, "ColumnHeader122")
        '
        'ColumnHeader123
        '
        resources.ApplyResources(Me.ColumnHeader123, "ColumnHeader123")
        '
        'ColumnHeader124
        '
        resources.ApplyResources(Me.ColumnHeader124, "ColumnHeader124")
        '
        'ColumnHeader125
        '
        resources.ApplyResources(Me.ColumnHeader125, "ColumnHeader125")
        '
        'ColumnHeader126
        '
        resources.ApplyResources(Me.ColumnHeader126, "ColumnHeader126")
        '
        'ColumnHeader127
        '
        resources.ApplyResources(Me.ColumnHeader127, "ColumnHeader127")
        '
        'ColumnHeader128
        '
        resources.ApplyResources(Me.ColumnHeader128, "ColumnHeader128")
        '
        'ColumnHeader129
        '
        resources.ApplyResources(Me.ColumnHeader129, "ColumnHeader129")
        '
        'ColumnHeader130
        '
        resources.ApplyResources(Me.ColumnHeader130, "ColumnHeader130")
        '
        'ColumnHeader131
        '
        resources.ApplyResources(Me.ColumnHeader131, "ColumnHeader131")
        '
        'ColumnHeader132
        '
        resources.ApplyResources(Me.ColumnHeader132, "ColumnHeader132")
        '
        'ColumnHeader133
        '
        resources.ApplyResources(Me.ColumnHeader133, "ColumnHeader133")
        '
        'ColumnHeader134
        '
        resources.ApplyResources(Me.ColumnHeader134, "ColumnHeader134")
        '
        'ColumnHeader135
        '
        resources.ApplyResources(Me.ColumnHeader135, "ColumnHeader135")
        '
        'ColumnHeader136
        '
        resources.ApplyResources(Me.ColumnHeader136, "ColumnHeader136")
        '
        'ColumnHeader137
        '
        resources.ApplyResources(Me.ColumnHeader137, "ColumnHeader137")
        '
        'ColumnHeader138
        '
        resources.ApplyResources(Me.ColumnHeader138, "ColumnHeader138")
        '
        'ColumnHeader139
        '
        resources.ApplyResources(Me.ColumnHeader139, "ColumnHeader139")
        '
        'ColumnHeader140
        '
        resources.ApplyResources(Me.ColumnHeader140, "ColumnHeader140")
        '
        'ColumnHeader141
        '
        resources.ApplyResources(Me.ColumnHeader141, "ColumnHeader141")
        '
        'ColumnHeader142
        '
        resources.ApplyResources(Me.ColumnHeader142, "ColumnHeader142")
        '
        'ColumnHeader143
        '
        resources.ApplyResources(Me.ColumnHeader143, "ColumnHeader143")
        '
        'ColumnHeader144
        '
        resources.ApplyResources(Me.ColumnHeader144, "ColumnHeader144")
        '
        'ColumnHeader145
        '
        resources.ApplyResources(Me.ColumnHeader145, "ColumnHeader145")
        '
        'ColumnHeader146
        '
        resources.ApplyResources(Me.ColumnHeader146, "ColumnHeader146")
        '
        'ColumnHeader147
        '
        resources.ApplyResources(Me.ColumnHeader147, "ColumnHeader147")
        '
        'ColumnHeader148
        '
        resources.ApplyResources(Me.ColumnHeader148, "ColumnHeader148")
        '
        'ColumnHeader149
        '
        resources.ApplyResources(Me.ColumnHeader149, "ColumnHeader149")
        '
        'ColumnHeader150
        '
        resources.ApplyResources(Me.ColumnHeader150, "ColumnHeader150")
        '
        'ColumnHeader151
        '
        resources.ApplyResources(Me.ColumnHeader151, "ColumnHeader151")
        '
        'ColumnHeader152
        '
        resources.ApplyResources(Me.ColumnHeader152, "ColumnHeader152")
        '
        'ColumnHeader153
        '
        resources.ApplyResources(Me.ColumnHeader153, "ColumnHeader153")
        '
        'ColumnHeader154
        '
        resources.ApplyResources(Me.ColumnHeader154, "ColumnHeader154")
        '
        'ColumnHeader155
        '
        resources.ApplyResources(Me.ColumnHeader155, "ColumnHeader155")
        '
        'ColumnHeader156
        '
        resources.ApplyResources(Me.ColumnHeader156, "ColumnHeader156")
        '
        'ColumnHeader157
        '
        resources.ApplyResources(Me.ColumnHeader157, "ColumnHeader157")
        '
        'ColumnHeader158
        '
        resources.ApplyResources(Me.ColumnHeader158, "ColumnHeader158")
        '
        'ColumnHeader159
        '
        resources.ApplyResources(Me.ColumnHeader159, "ColumnHeader159")
        '
        'ColumnHeader160
        '
        resources.ApplyResources(Me.ColumnHeader160, "ColumnHeader160")
        '
        'ColumnHeader161
        '
        resources.ApplyResources(Me.ColumnHeader161, "ColumnHeader161")
        '
        'ColumnHeader162
        '
        resources.ApplyResources(Me.ColumnHeader162, "ColumnHeader162")
        '
        'ColumnHeader163
        '
        resources.ApplyResources(Me.ColumnHeader163, "ColumnHeader163")
        '
        'ColumnHeader164
        '
        resources.ApplyResources(Me.ColumnHeader164, "ColumnHeader164")
        '
        'ColumnHeader165
        '
        resources.ApplyResources(Me.ColumnHeader165, "ColumnHeader165")
        '
        'ColumnHeader166
        '
        resources.ApplyResources(Me.ColumnHeader166, "ColumnHeader166")
        '
        'ColumnHeader167
        '
        resources.ApplyResources(Me.ColumnHeader167, "ColumnHeader167")
        '
        'ColumnHeader168
        '
        resources.ApplyResources(Me.ColumnHeader168, "ColumnHeader168")
        '
        'ColumnHeader169
        '
        resources.ApplyResources(Me.ColumnHeader169, "ColumnHeader169")
        '
        'ColumnHeader170
        '
        resources.ApplyResources(Me.ColumnHeader170, "ColumnHeader170")
        '
        'ColumnHeader171
        '
        resources.ApplyResources(Me.ColumnHeader171, "ColumnHeader171")
        '
        'ColumnHeader172
        '
        resources.ApplyResources(Me.ColumnHeader172, "ColumnHeader172")
        '
        'ColumnHeader173
        '
        resources.ApplyResources(Me.ColumnHeader173, "ColumnHeader173")
        '
        'ColumnHeader174
        '
        resources.ApplyResources(Me.ColumnHeader174, "ColumnHeader174")
        '
        'ColumnHeader175
        '
        resources.ApplyResources(Me.ColumnHeader175, "ColumnHeader175")
        '
        'ColumnHeader176
        '
        resources.ApplyResources(Me.ColumnHeader176, "ColumnHeader176")
        '
        'ColumnHeader177
        '
        resources.ApplyResources(Me.ColumnHeader177, "ColumnHeader177")
        '
        'ColumnHeader178
        '
        resources.ApplyResources(Me.ColumnHeader178, "ColumnHeader178")
        '
        'ColumnHeader179
        '
        resources.ApplyResources(Me.ColumnHeader179, "ColumnHeader179")
        '
        'ColumnHeader180
        '
        resources.ApplyResources(Me.ColumnHeader180, "ColumnHeader180")
        '
        'ColumnHeader181
        '
        resources.ApplyResources(Me.ColumnHeader181, "ColumnHeader181")
        '
        'ColumnHeader182
        '
        resources.ApplyResources(Me.ColumnHeader182, "ColumnHeader182")
        '
        'ColumnHeader183
        '
        resources.ApplyResources(Me.ColumnHeader183, "ColumnHeader183")
        '
        'ColumnHeader184
        '
        resources.ApplyResources(Me.ColumnHeader184, "ColumnHeader184")
        '
        'ColumnHeader185
        '
        resources.ApplyResources(Me.ColumnHeader185, "ColumnHeader185")
        '
        'ColumnHeader186
        '
        resources.ApplyResources(Me.ColumnHeader186, "ColumnHeader186")
        '
        'ColumnHeader187
        '
        resources.ApplyResources(Me.ColumnHeader187, "ColumnHeader187")
        '
        'ColumnHeader188
        '
        resources.ApplyResources(Me.ColumnHeader188, "ColumnHeader188")
        '
        'ColumnHeader189
        '
        resources.ApplyResources(Me.ColumnHeader189, "ColumnHeader189")
        '
        'ColumnHeader190
        '
        resources.ApplyResources(Me.ColumnHeader190, "ColumnHeader190")
        '
        'ColumnHeader191
        '
        resources.ApplyResources(Me.ColumnHeader191, "ColumnHeader191")
        '
        'ColumnHeader192
        '
        resources.ApplyResources(Me.ColumnHeader192, "ColumnHeader192")
        '
        'ColumnHeader193
        '
        resources.ApplyResources(Me.ColumnHeader193, "ColumnHeader193")
        '
        'ColumnHeader194
        '
        resources.ApplyResources(Me.ColumnHeader194, "ColumnHeader194")
        '
        'ColumnHeader195
        '
        resources.ApplyResources(Me.ColumnHeader195, "ColumnHeader195")
        '
        'ColumnHeader196
        '
        resources.ApplyResources(Me.ColumnHeader196, "ColumnHeader196")
        '
        'ColumnHeader197
        '
        resources.ApplyResources(Me.ColumnHeader197, "ColumnHeader197")
        '
        'ColumnHeader198
        '
        resources.ApplyResources(Me.ColumnHeader198, "ColumnHeader198")
        '
        'ColumnHeader199
        '
        resources.ApplyResources(Me.ColumnHeader199, "ColumnHeader199")
        '
        'ColumnHeader200
        '
        resources.ApplyResources(Me.ColumnHeader200, "ColumnHeader200")
        '
        'ColumnHeader201
        '
        resources.ApplyResources(Me.ColumnHeader201, "ColumnHeader201")
        '
        'ColumnHeader202
        '
        resources.ApplyResources(Me.ColumnHeader202, "ColumnHeader202")
        '
        'ColumnHeader203
        '
        resources.ApplyResources(Me.ColumnHeader203, "ColumnHeader203")
        '
        'ColumnHeader204
        '
        resources.ApplyResources(Me.ColumnHeader204, "ColumnHeader204")
        '
        'ColumnHeader205
        '
        resources.ApplyResources(Me.ColumnHeader205, "ColumnHeader205")
        '
        'ColumnHeader206
        '
        resources.ApplyResources(Me.ColumnHeader206, "ColumnHeader206")
        '
        'ColumnHeader207
        '
        resources.ApplyResources(Me.ColumnHeader207, "ColumnHeader207")
        '
        'ColumnHeader208
        '
        resources.ApplyResources(Me.ColumnHeader208, "ColumnHeader208")
        '
        'ColumnHeader209
        '
        resources.ApplyResources(Me.ColumnHeader209, "ColumnHeader209")
        '
        'ColumnHeader210
        '
        resources.ApplyResources(Me.ColumnHeader210, "ColumnHeader210")
        '
        'ColumnHeader211
        '
        resources.ApplyResources(Me.ColumnHeader211, "ColumnHeader211")
        '
        'ColumnHeader212
        '
        resources.ApplyResources(Me.ColumnHeader212, "ColumnHeader212")
        '
        'ColumnHeader213
        '
        resources.ApplyResources(Me.ColumnHeader213, "ColumnHeader213")
        '
        'ColumnHeader214
        '
        resources.ApplyResources(Me.ColumnHeader214, "ColumnHeader214")
        '
        'ColumnHeader215
        '
        resources.ApplyResources(Me.ColumnHeader215, "ColumnHeader215")
        '
        'ColumnHeader216
        '
        resources.ApplyResources(Me.ColumnHeader216, "ColumnHeader216")
        '
        'ColumnHeader217
        '
        resources.ApplyResources(Me.ColumnHeader217, "ColumnHeader217")
        '
        'ColumnHeader218
        '
        resources.ApplyResources(Me.ColumnHeader218, "ColumnHeader218")
        '
        'ColumnHeader219
        '
        resources.ApplyResources(Me.ColumnHeader219, "ColumnHeader219")
        '
        'ColumnHeader220
        '
        resources.ApplyResources(Me.ColumnHeader220, "ColumnHeader220")
        '
        'ColumnHeader221
        '
        resources.ApplyResources(Me.ColumnHeader221, "ColumnHeader221")
        '
        'ColumnHeader222
        '
        resources.ApplyResources(Me.ColumnHeader222, "ColumnHeader222")
        '
        'ColumnHeader223
        '
        resources.ApplyResources(Me.ColumnHeader223, "ColumnHeader223")
        '
        'ColumnHeader224
        '
        resources.ApplyResources(Me.ColumnHeader224, "ColumnHeader224")
        '
        'ColumnHeader225
        '
        resources.ApplyResources(Me.ColumnHeader225, "ColumnHeader225")
        '
        'ColumnHeader226
        '
        resources.ApplyResources(Me.ColumnHeader226, "ColumnHeader226")
        '
        'ColumnHeader227
        '
        resources.ApplyResources(Me.ColumnHeader227, "ColumnHeader227")
        '
        'ColumnHeader228
        '
        resources.ApplyResources(Me.ColumnHeader228, "ColumnHeader228")
        '
        'ColumnHeader229
        '
        resources.ApplyResources(Me.ColumnHeader229, "ColumnHeader229")
        '
        'ColumnHeader230
        '
        resources.ApplyResources(Me.ColumnHeader230, "ColumnHeader230")
        '
        'roCommand4
        '
        resources.ApplyResources(Me.roCommand4, "roCommand4")
        Me.roCommand4.BackColor = System.Drawing.Color.Transparent
        Me.roCommand4.Image = My.Resources.Resources.Vista_Oeffnen2
        Me.roCommand4.Name = "roCommand4"
        Me.HelpProvider1.SetShowHelp(Me.roCommand4, CType(resources.GetObject("roCommand4.ShowHelp"), Boolean))
        Me.roCommand4.UseVisualStyleBackColor = False
        '
        'roCommand5
        '
        resources.ApplyResources(Me.roCommand5, "roCommand5")
        Me.roCommand5.BackColor = System.Drawing.Color.Transparent
        Me.roCommand5.Image = My.Resources.Resources.Vista_links
        Me.roCommand5.Name = "roCommand5"
        Me.HelpProvider1.SetShowHelp(Me.roCommand5, CType(resources.GetObject("roCommand5.ShowHelp"), Boolean))
        Me.roCommand5.UseVisualStyleBackColor = False
        '
        'LvDatumsliste
        '
        resources.ApplyResources(Me.LvDatumsliste, "LvDatumsliste")
        Me.LvDatumsliste.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.LvDatumsliste.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4})
        Me.LvDatumsliste.ForeColor = System.Drawing.Color.Yellow
        Me.LvDatumsliste.FullRowSelect = True
        Me.LvDatumsliste.HideSelection = False
        Me.LvDatumsliste.Name = "LvDatumsliste"
        Me.HelpProvider1.SetShowHelp(Me.LvDatumsliste, CType(resources.GetObject("LvDatumsliste.ShowHelp"), Boolean))
        Me.LvDatumsliste.UseCompatibleStateImageBehavior = False
        Me.LvDatumsliste.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        resources.ApplyResources(Me.ColumnHeader3, "ColumnHeader3")
        '
        'ColumnHeader4
        '
        resources.ApplyResources(Me.ColumnHeader4, "ColumnHeader4")
        '
        'PbFortschrittsbalken
        '
        resources.ApplyResources(Me.PbFortschrittsbalken, "PbFortschrittsbalken")
        Me.PbFortschrittsbalken.Name = "PbFortschrittsbalken"
        Me.HelpProvider1.SetShowHelp(Me.PbFortschrittsbalken, CType(resources.GetObject("PbFortschrittsbalken.ShowHelp"), Boolean))
        '
        'panGrafischeEntwicklungChart
        '
        resources.ApplyResources(Me.panGrafischeEntwicklungChart, "panGrafischeEntwicklungChart")
        Me.panGrafischeEntwicklungChart.BackColor = System.Drawing.Color.Transparent
        Me.panGrafischeEntwicklungChart.Controls.Add(Me.LvProtokoll)
        Me.panGrafischeEntwicklungChart.Controls.Add(Me.PbFortschrittsbalken)
        Me.panGrafischeEntwicklungChart.Controls.Add(Me.chaWertentwicklung)
        Me.panGrafischeEntwicklungChart.Controls.Add(Me.Ribbon1)
        Me.panGrafischeEntwicklungChart.Controls.Add(Me.LvDatumsliste)
        Me.panGrafischeEntwicklungChart.Controls.Add(Me.roCommand5)
        Me.panGrafischeEntwicklungChart.Controls.Add(Me.roCommand4)
        Me.panGrafischeEntwicklungChart.Controls.Add(Me.ListView2)
        Me.panGrafischeEntwicklungChart.Controls.Add(Me.LblInfo)
        Me.panGrafischeEntwicklungChart.Name = "panGrafischeEntwicklungChart"
        Me.HelpProvider1.SetShowHelp(Me.panGrafischeEntwicklungChart, CType(resources.GetObject("panGrafischeEntwicklungChart.ShowHelp"), Boolean))
        '
        'LvProtokoll
        '
        resources.ApplyResources(Me.LvProtokoll, "LvProtokoll")
        Me.LvProtokoll.BackColor = System.Drawing.Color.Black
        Me.LvProtokoll.ForeColor = System.Drawing.Color.White
        Me.LvProtokoll.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ChZeile, Me.ChCode, Me.ChProtokoll})
        Me.LvProtokoll.HideSelection = False
        Me.LvProtokoll.Name = "LvProtokoll"
        Me.HelpProvider1.SetShowHelp(Me.LvProtokoll, CType(resources.GetObject("LvProtokoll.ShowHelp"), Boolean))
        Me.LvProtokoll.UseCompatibleStateImageBehavior = False
        Me.LvProtokoll.View = System.Windows.Forms.View.Details
        '
        'ChZeile
        '
        resources.ApplyResources(Me.ChZeile, "ChZeile")
        '
        'ChCode
        '
        resources.ApplyResources(Me.ChCode, "ChCode")
        '
        'ChProtokoll
        '
        resources.ApplyResources(Me.ChProtokoll, "ChProtokoll")
        '
        'chaWertentwicklung
        '
        resources.ApplyResources(Me.chaWertentwicklung, "chaWertentwicklung")
        Me.chaWertentwicklung.BackColor = System.Drawing.Color.Black
        Me.chaWertentwicklung.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        Me.chaWertentwicklung.BackSecondaryColor = System.Drawing.Color.DarkGray
        Me.chaWertentwicklung.BorderlineColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.chaWertentwicklung.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.chaWertentwicklung.BorderlineWidth = 2
        Me.chaWertentwicklung.BorderSkin.PageColor = System.Drawing.Color.Transparent
        Me.chaWertentwicklung.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Emboss
        ChartArea2.Area3DStyle.Inclination = 15
        ChartArea2.Area3DStyle.IsClustered = True
        ChartArea2.Area3DStyle.IsRightAngleAxes = False
        ChartArea2.Area3DStyle.Perspective = 10
        ChartArea2.Area3DStyle.Rotation = 10
        ChartArea2.Area3DStyle.WallWidth = 0
        ChartArea2.AxisX.IsLabelAutoFit = False
        ChartArea2.AxisX.LabelStyle.ForeColor = System.Drawing.Color.Yellow
        ChartArea2.AxisX.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea2.AxisX.MajorGrid.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea2.AxisX.TitleForeColor = System.Drawing.Color.White
        ChartArea2.AxisX2.LineColor = System.Drawing.Color.White
        ChartArea2.AxisY.IsLabelAutoFit = False
        ChartArea2.AxisY.IsStartedFromZero = False
        ChartArea2.AxisY.LabelStyle.ForeColor = System.Drawing.Color.Yellow
        ChartArea2.AxisY.LineColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea2.AxisY.TitleForeColor = System.Drawing.Color.Gold
        ChartArea2.BackColor = System.Drawing.Color.Black
        ChartArea2.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
        ChartArea2.BackSecondaryColor = System.Drawing.Color.DimGray
        ChartArea2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        ChartArea2.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea2.CursorX.IsUserEnabled = True
        ChartArea2.CursorX.IsUserSelectionEnabled = True
        ChartArea2.CursorY.IsUserEnabled = True
        ChartArea2.CursorY.IsUserSelectionEnabled = True
        ChartArea2.Name = "Kurs"
        ChartArea2.Position.Auto = False
        ChartArea2.Position.Height = 62.0!
        ChartArea2.Position.Width = 92.0!
        ChartArea2.Position.X = 1.0!
        ChartArea2.Position.Y = 10.0!
        ChartArea2.ShadowColor = System.Drawing.Color.Transparent
        Me.chaWertentwicklung.ChartAreas.Add(ChartArea2)
        Legend2.Alignment = System.Drawing.StringAlignment.Far
        Legend2.BackColor = System.Drawing.Color.Transparent
        Legend2.DockedToChartArea = "Kurs"
        Legend2.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Top
        Legend2.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold)
        Legend2.IsDockedInsideChartArea = False
        Legend2.IsTextAutoFit = False
        Legend2.LegendStyle = System.Windows.Forms.DataVisualization.Charting.LegendStyle.Row
        Legend2.Name = "Legende"
        Me.chaWertentwicklung.Legends.Add(Legend2)
        Me.chaWertentwicklung.Name = "chaWertentwicklung"
        Series2.ChartArea = "Kurs"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Stock
        Series2.IsVisibleInLegend = False
        Series2.Legend = "Legende"
        Series2.Name = "Kurs"
        Series2.SmartLabelStyle.CalloutLineColor = System.Drawing.Color.White
        Series2.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series2.YValuesPerPoint = 4
        Series3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Series3.ChartArea = "Kurs"
        Series3.Color = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(10, Byte), Integer))
        Series3.IsVisibleInLegend = False
        Series3.Legend = "Legende"
        Series3.Name = "Umsatz"
        Series3.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series4.ChartArea = "Kurs"
        Series4.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series4.IsVisibleInLegend = False
        Series4.Legend = "Legende"
        Series4.Name = "30Tage"
        Series4.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series4.YValuesPerPoint = 4
        Me.chaWertentwicklung.Series.Add(Series2)
        Me.chaWertentwicklung.Series.Add(Series3)
        Me.chaWertentwicklung.Series.Add(Series4)
        Me.HelpProvider1.SetShowHelp(Me.chaWertentwicklung, CType(resources.GetObject("chaWertentwicklung.ShowHelp"), Boolean))
        Title2.Font = New System.Drawing.Font("Trebuchet MS", 12.0!, System.Drawing.FontStyle.Bold)
        Title2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Title2.Name = "Title1"
        Title2.ShadowColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Title2.ShadowOffset = 3
        Me.chaWertentwicklung.Titles.Add(Title2)
        '
        'Ribbon1
        '
        resources.ApplyResources(Me.Ribbon1, "Ribbon1")
        Me.Ribbon1.Minimized = False
        Me.Ribbon1.Name = "Ribbon1"
        Me.Ribbon1.OrbDropDown.BorderRoundness = 8
        Me.Ribbon1.OrbDropDown.Location = CType(resources.GetObject("Ribbon1.OrbDropDown.Location"), System.Drawing.Point)
        Me.Ribbon1.OrbDropDown.Name = ""
        Me.Ribbon1.OrbDropDown.Size = CType(resources.GetObject("Ribbon1.OrbDropDown.Size"), System.Drawing.Size)
        Me.Ribbon1.OrbDropDown.TabIndex = CType(resources.GetObject("Ribbon1.OrbDropDown.TabIndex"), Integer)
        Me.Ribbon1.OrbImage = Nothing
        Me.Ribbon1.OrbStyle = System.Windows.Forms.RibbonOrbStyle.Office_2010
        Me.Ribbon1.OrbVisible = False
        Me.Ribbon1.QuickAcessToolbar.Items.Add(Me.RibbonButton1)
        Me.Ribbon1.RibbonTabFont = New System.Drawing.Font("Trebuchet MS", 9.0!)
        Me.Ribbon1.Tabs.Add(Me.RibbonTab1)
        Me.Ribbon1.TabsMargin = New System.Windows.Forms.Padding(12, 26, 20, 0)
        Me.Ribbon1.ThemeColor = System.Windows.Forms.RibbonTheme.Black
        '
        'RibbonButton1
        '
        Me.RibbonButton1.Image = CType(resources.GetObject("RibbonButton1.Image"), System.Drawing.Image)
        Me.RibbonButton1.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Compact
        Me.RibbonButton1.SmallImage = CType(resources.GetObject("RibbonButton1.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.RibbonButton1, "RibbonButton1")
        '
        'RibbonTab1
        '
        Me.RibbonTab1.Panels.Add(Me.RpModule)
        Me.RibbonTab1.Panels.Add(Me.RpHilfe)
        resources.ApplyResources(Me.RibbonTab1, "RibbonTab1")
        '
        'RpModule
        '
        Me.RpModule.Items.Add(Me.BtnModul)
        Me.RpModule.Items.Add(Me.BtnDrucken)
        Me.RpModule.Items.Add(Me.BtnBerechnen)
        resources.ApplyResources(Me.RpModule, "RpModule")
        '
        'BtnModul
        '
        Me.BtnModul.Image = My.Resources.Resources.btnZurueck48
        Me.BtnModul.SmallImage = CType(resources.GetObject("BtnModul.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnModul, "BtnModul")
        '
        'BtnDrucken
        '
        Me.BtnDrucken.Image = My.Resources.Resources.btnDrucken48
        Me.BtnDrucken.SmallImage = CType(resources.GetObject("BtnDrucken.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnDrucken, "BtnDrucken")
        '
        'BtnBerechnen
        '
        Me.BtnBerechnen.Image = My.Resources.Resources.btnTaschenrechner48
        Me.BtnBerechnen.SmallImage = CType(resources.GetObject("BtnBerechnen.SmallImage"), System.Drawing.Image)
        resources.ApplyResources(Me.BtnBerechnen, "BtnBerechnen")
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
        resources.ApplyResources(Me.RbAssistent, "RbAssistent")
        '
        'btnWertentwicklungDatumAbfrageZurueck
        '
        resources.ApplyResources(Me.btnWertentwicklungDatumAbfrageZurueck, "btnWertentwicklungDatumAbfrageZurueck")
        Me.btnWertentwicklungDatumAbfrageZurueck.BackColor = System.Drawing.Color.Transparent
        Me.btnWertentwicklungDatumAbfrageZurueck.Image = My.Resources.Resources.Vista_links
        Me.btnWertentwicklungDatumAbfrageZurueck.Name = "btnWertentwicklungDatumAbfrageZurueck"
        Me.HelpProvider1.SetShowHelp(Me.btnWertentwicklungDatumAbfrageZurueck, CType(resources.GetObject("btnWertentwicklungDatumAbfrageZurueck.ShowHelp"), Boolean))
        Me.btnWertentwicklungDatumAbfrageZurueck.UseVisualStyleBackColor = False
        '
        'btnWertentwicklungDatumAbfrageWeiter
        '
        resources.ApplyResources(Me.btnWertentwicklungDatumAbfrageWeiter, "btnWertentwicklungDatumAbfrageWeiter")
        Me.btnWertentwicklungDatumAbfrageWeiter.BackColor = System.Drawing.Color.Transparent
        Me.btnWertentwicklungDatumAbfrageWeiter.Image = My.Resources.Resources.Vista_rechts
        Me.btnWertentwicklungDatumAbfrageWeiter.Name = "btnWertentwicklungDatumAbfrageWeiter"
        Me.HelpProvider1.SetShowHelp(Me.btnWertentwicklungDatumAbfrageWeiter, CType(resources.GetObject("btnWertentwicklungDatumAbfrageWeiter.ShowHelp"), Boolean))
        Me.btnWertentwicklungDatumAbfrageWeiter.UseVisualStyleBackColor = False
        '
        'btnWertentwicklungTabelleZurueck
        '
        resources.ApplyResources(Me.btnWertentwicklungTabelleZurueck, "btnWertentwicklungTabelleZurueck")
        Me.btnWertentwicklungTabelleZurueck.BackColor = System.Drawing.Color.Transparent
        Me.btnWertentwicklungTabelleZurueck.Image = My.Resources.Resources.Vista_links
        Me.btnWertentwicklungTabelleZurueck.Name = "btnWertentwicklungTabelleZurueck"
        Me.HelpProvider1.SetShowHelp(Me.btnWertentwicklungTabelleZurueck, CType(resources.GetObject("btnWertentwicklungTabelleZurueck.ShowHelp"), Boolean))
        Me.btnWertentwicklungTabelleZurueck.UseVisualStyleBackColor = False
        '
        'btnWertentwicklungTabelleFertig
        '
        resources.ApplyResources(Me.btnWertentwicklungTabelleFertig, "btnWertentwicklungTabelleFertig")
        Me.btnWertentwicklungTabelleFertig.BackColor = System.Drawing.Color.Transparent
        Me.btnWertentwicklungTabelleFertig.Image = My.Resources.Resources.Vista_Oeffnen2
        Me.btnWertentwicklungTabelleFertig.Name = "btnWertentwicklungTabelleFertig"
        Me.HelpProvider1.SetShowHelp(Me.btnWertentwicklungTabelleFertig, CType(resources.GetObject("btnWertentwicklungTabelleFertig.ShowHelp"), Boolean))
        Me.btnWertentwicklungTabelleFertig.UseVisualStyleBackColor = False
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Name = "Label5"
        Me.HelpProvider1.SetShowHelp(Me.Label5, CType(resources.GetObject("Label5.ShowHelp"), Boolean))
        '
        'cboDepotNummerDatum
        '
        resources.ApplyResources(Me.cboDepotNummerDatum, "cboDepotNummerDatum")
        Me.cboDepotNummerDatum.FormattingEnabled = True
        Me.cboDepotNummerDatum.Name = "cboDepotNummerDatum"
        Me.HelpProvider1.SetShowHelp(Me.cboDepotNummerDatum, CType(resources.GetObject("cboDepotNummerDatum.ShowHelp"), Boolean))
        '
        'panWertentwicklungDatumAbfrage
        '
        resources.ApplyResources(Me.panWertentwicklungDatumAbfrage, "panWertentwicklungDatumAbfrage")
        Me.panWertentwicklungDatumAbfrage.BackColor = System.Drawing.Color.Transparent
        Me.panWertentwicklungDatumAbfrage.Controls.Add(Me.dtpWertentwicklungDatum)
        Me.panWertentwicklungDatumAbfrage.Controls.Add(Me.Label5)
        Me.panWertentwicklungDatumAbfrage.Controls.Add(Me.Label1)
        Me.panWertentwicklungDatumAbfrage.Controls.Add(Me.btnWertentwicklungDatumAbfrageZurueck)
        Me.panWertentwicklungDatumAbfrage.Controls.Add(Me.btnWertentwicklungDatumAbfrageWeiter)
        Me.panWertentwicklungDatumAbfrage.Controls.Add(Me.cboDepotNummerDatum)
        Me.panWertentwicklungDatumAbfrage.Controls.Add(Me.cboAktienArt)
        Me.panWertentwicklungDatumAbfrage.Name = "panWertentwicklungDatumAbfrage"
        '
        'dtpWertentwicklungDatum
        '
        resources.ApplyResources(Me.dtpWertentwicklungDatum, "dtpWertentwicklungDatum")
        Me.dtpWertentwicklungDatum.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpWertentwicklungDatum.Name = "dtpWertentwicklungDatum"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Name = "Label1"
        '
        'cboAktienArt
        '
        resources.ApplyResources(Me.cboAktienArt, "cboAktienArt")
        Me.cboAktienArt.FormattingEnabled = True
        Me.cboAktienArt.Name = "cboAktienArt"
        '
        'panWertentwicklungTabelle
        '
        resources.ApplyResources(Me.panWertentwicklungTabelle, "panWertentwicklungTabelle")
        Me.panWertentwicklungTabelle.BackColor = System.Drawing.Color.Transparent
        Me.panWertentwicklungTabelle.Controls.Add(Me.LvAktien)
        Me.panWertentwicklungTabelle.Controls.Add(Me.btnWertentwicklungTabelleZurueck)
        Me.panWertentwicklungTabelle.Controls.Add(Me.btnWertentwicklungTabelleFertig)
        Me.panWertentwicklungTabelle.Name = "panWertentwicklungTabelle"
        '
        'LvAktien
        '
        resources.ApplyResources(Me.LvAktien, "LvAktien")
        Me.LvAktien.BackColor = System.Drawing.Color.Black
        Me.LvAktien.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader231, Me.ColumnHeader232, Me.ColumnHeader233, Me.ColumnHeader234, Me.ColumnHeader235, Me.ColumnHeader236, Me.ColumnHeader237, Me.ColumnHeader238, Me.ColumnHeader239, Me.ColumnHeader248, Me.ColumnHeader240, Me.ColumnHeader241, Me.ColumnHeader242, Me.ColumnHeader243, Me.ColumnHeader244, Me.ColumnHeader245, Me.ColumnHeader246, Me.ColumnHeader247})
        Me.LvAktien.HideSelection = False
        Me.LvAktien.Name = "LvAktien"
        Me.LvAktien.UseCompatibleStateImageBehavior = False
        Me.LvAktien.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader231
        '
        resources.ApplyResources(Me.ColumnHeader231, "ColumnHeader231")
        '
        'ColumnHeader232
        '
        resources.ApplyResources(Me.ColumnHeader232, "ColumnHeader232")
        '
        'ColumnHeader233
        '
        resources.ApplyResources(Me.ColumnHeader233, "ColumnHeader233")
        '
        'ColumnHeader234
        '
        resources.ApplyResources(Me.ColumnHeader234, "ColumnHeader234")
        '
        'ColumnHeader235
        '
        resources.ApplyResources(Me.ColumnHeader235, "ColumnHeader235")
        '
        'ColumnHeader236
        '
        resources.ApplyResources(Me.ColumnHeader236, "ColumnHeader236")
        '
        'ColumnHeader237
        '
        resources.ApplyResources(Me.ColumnHeader237, "ColumnHeader237")
        '
        'ColumnHeader238
        '
        resources.ApplyResources(Me.ColumnHeader238, "ColumnHeader238")
        '
        'ColumnHeader239
        '
        resources.ApplyResources(Me.ColumnHeader239, "ColumnHeader239")
        '
        'ColumnHeader248
        '
        resources.ApplyResources(Me.ColumnHeader248, "ColumnHeader248")
        '
        'ColumnHeader240
        '
        resources.ApplyResources(Me.ColumnHeader240, "ColumnHeader240")
        '
        'ColumnHeader241
        '
        resources.ApplyResources(Me.ColumnHeader241, "ColumnHeader241")
        '
        'ColumnHeader242
        '
        resources.ApplyResources(Me.ColumnHeader242, "ColumnHeader242")
        '
        'ColumnHeader243
        '
        resources.ApplyResources(Me.ColumnHeader243, "ColumnHeader243")
        '
        'ColumnHeader244
        '
        resources.ApplyResources(Me.ColumnHeader244, "ColumnHeader244")
        '
        'ColumnHeader245
        '
        resources.ApplyResources(Me.ColumnHeader245, "ColumnHeader245")
        '
        'ColumnHeader246
        '
        resources.ApplyResources(Me.ColumnHeader246, "ColumnHeader246")
        '
        'ColumnHeader247
        '
        resources.ApplyResources(Me.ColumnHeader247, "ColumnHeader247")
        '
        'Aktien_Depot_Entwicklung
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.panGrafischeEntwicklungChart)
        Me.Controls.Add(Me.panGrafischeEntwicklungAbfrage)
        Me.Controls.Add(Me.panWertentwicklungDatumAbfrage)
        Me.Controls.Add(Me.panWertentwicklungTabelle)
        Me.Controls.Add(Me.panStartseite)
        Me.Name = "Aktien_Depot_Entwicklung"
        Me.HelpProvider1.SetShowHelp(Me, CType(resources.GetObject("$this.ShowHelp"), Boolean))
        Me.panStartseite.ResumeLayout(False)
        Me.panGrafischeEntwicklungAbfrage.ResumeLayout(False)
        Me.panGrafischeEntwicklungAbfrage.PerformLayout()
        Me.panGrafischeEntwicklungChart.ResumeLayout(False)
        CType(Me.chaWertentwicklung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panWertentwicklungDatumAbfrage.ResumeLayout(False)
        Me.panWertentwicklungDatumAbfrage.PerformLayout()
        Me.panWertentwicklungTabelle.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
