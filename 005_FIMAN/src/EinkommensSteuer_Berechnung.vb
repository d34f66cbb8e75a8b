<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class EinkommensSteuer_Berechnung
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblTitelVermietung As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents lblTitelMonatlZinseszinsrechnung As System.Windows.Forms.Label
    Friend WithEvents lblTitelZinsenzinsrechnung As System.Windows.Forms.Label
    Friend WithEvents lblTitelKFZNutzung As System.Windows.Forms.Label
    Friend WithEvents lblTitelProgressionstabelle As System.Windows.Forms.Label
    Friend WithEvents lblTitelAnnuitaetenDarlehen As System.Windows.Forms.Label
    Friend WithEvents lblTitelEffektivzins As System.Windows.Forms.Label
    Friend WithEvents lblTitelEinleitung As System.Windows.Forms.Label
    ''' <summary>
    ''' The Ribbon types sit in the System.Windows.Forms namespace but come from the Ribbon35
    ''' library, not from Windows Forms itself. Without a reference to that library the project does
    ''' not compile and the designer cannot open this form.
    ''' </summary>
    Friend WithEvents Ribbon1 As System.Windows.Forms.Ribbon
    Friend WithEvents RibbonTab1 As System.Windows.Forms.RibbonTab
    Friend WithEvents RibbonPanel1 As System.Windows.Forms.RibbonPanel
    Friend WithEvents BtnModul As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonPanel2 As System.Windows.Forms.RibbonPanel
    Friend WithEvents BtnHilfe As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonTab2 As System.Windows.Forms.RibbonTab
    Friend WithEvents RibbonPanel3 As System.Windows.Forms.RibbonPanel
    Friend WithEvents BtnLohnsteuer As System.Windows.Forms.RibbonButton
    Friend WithEvents BtnEinkommenssteuer As System.Windows.Forms.RibbonButton
    Friend WithEvents BtnKFZNutzung As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonTab3 As System.Windows.Forms.RibbonTab
    Friend WithEvents RibbonPanel4 As System.Windows.Forms.RibbonPanel
    Friend WithEvents BtnZinseszins As System.Windows.Forms.RibbonButton
    Friend WithEvents BtnRatenzahlung As System.Windows.Forms.RibbonButton
    Friend WithEvents BtnEffektivzins As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonTab4 As System.Windows.Forms.RibbonTab
    Friend WithEvents RibbonPanel5 As System.Windows.Forms.RibbonPanel
    Friend WithEvents BtnAnnuitaeten As System.Windows.Forms.RibbonButton
    Friend WithEvents BtnVermietungVerpachtung As System.Windows.Forms.RibbonButton
    Friend WithEvents RbAssistent As System.Windows.Forms.RibbonButton

    'Einkommenssteuer
    Dim MInt_KV_Art As Integer

    Dim e As Double

    '----------------------------------------------------------------------------------------
    'Annuitäten
    Dim MInt_TilgungsArt As Integer
    '       1 : Annuitäten, gleichbleibend
    '       0 : variable Tilgungen, festgelegt in weiteren Textboxes
    Private Const MInt_FinanzierungMax As Integer = 100
    ''' <summary>
    ''' These arrays are declared without bounds, so each one is Nothing until it is ReDim'd.
    ''' Indexing one, or calling UBound on it, before that throws. A ReDim Preserve on a Nothing
    ''' array is allowed and acts like a plain ReDim.
    ''' </summary>
    Dim MDou_FinanzierungTilgung() As Double
    Dim MDou_FinanzierungZinsen() As Double
    Dim MDou_FinanzierungRestSchuld() As Double
    Dim MDou_FinanzierungAfa() As Double
    Dim MDou_Miete() As Double
    '----------------------------------------------------------------------------------------

    'Vermietung und Verpachtung
    Dim MInt_AfaArt As Integer
    'MInt_Splitting : Werte 1 bis 3, mit den Werte wird das entsprechende Einkommenssteuer-Array
    '						angesprochen
    Dim MInt_Splitting As Integer

End Class
