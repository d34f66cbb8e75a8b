' Declares the controls of the Aktien_Depot form and a few private state fields; it holds no
' logic, since the form's other partial parts create, lay out and handle these controls.
Imports FIMAN.HelferFunktionen

Imports System.Threading
Imports System.Web
Imports System.Windows.Forms.DataVisualization.Charting
Imports FIMAN.KonstantenGP

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Aktien_Depot
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared Friend WithEvents so that methods in other parts of this partial class can bind to
    ''' these controls' events through Handles clauses; assigning a new instance to a field moves
    ''' those handlers to the new control.
    ''' </summary>
    Friend WithEvents RbDrucken As RibbonButton
    Friend WithEvents RbExportSpeichern As RibbonButton
    Friend WithEvents RibbonSeparator1 As RibbonSeparator
    Friend WithEvents RbWertentwicklung As RibbonButton
    Friend WithEvents RbDepotuebersicht As RibbonButton
    Friend WithEvents RbEinstellungen As RibbonButton
    Friend WithEvents RbHilfe As RibbonButton
    Friend WithEvents LvProtokoll As ListView
    Friend WithEvents ChZeile As ColumnHeader
    Friend WithEvents ChCode As ColumnHeader
    Friend WithEvents ChProtokoll As ColumnHeader
    Friend WithEvents PanServiceMenue As Panel
    Friend WithEvents BtnSubMenueSicherungExport As Button
    Friend WithEvents BtnSubMenueEinstellungen As Button
    Friend WithEvents BtnSubMenueDepotwertentwicklung As Button
    Friend WithEvents BtnSubMenueTabelleInZwischenablage As Button
    Friend WithEvents BtnSubMenueDauerauftraege As Button
    Friend WithEvents BtnSubMenueImport As Button
    Friend WithEvents Label40 As Label
    Friend WithEvents BtnSchliessenSubmenue As Button
    Friend WithEvents RbAssistent As RibbonButton

    ''' <summary>
    ''' Private fields live as long as the form instance, so their values persist between event
    ''' handler calls instead of resetting as locals would.
    ''' </summary>
    Private pForm As Hauptmenue_MDIForm
    Private MDou_Summe As Double
    Private MBoo_jetzt_anzeigen As Boolean
    Private MBoo_aktive_berechnen As Boolean
    Private MInt_AssistentenTitel_Window As Integer
    Private MInt_Update_Zaehler As Integer

End Class
