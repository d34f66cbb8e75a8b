Imports FIMANFassade
Imports FiMaNHelper
Imports System.Diagnostics.CodeAnalysis

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<SuppressMessage("Microsoft.Naming", "CA1726")> _
Partial Public Class Fahrzeug_Verwaltung
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cboWaehrungStammdaten As System.Windows.Forms.ComboBox
    Friend WithEvents BtnDokumentSave As System.Windows.Forms.Button
    Friend WithEvents BtnLink As System.Windows.Forms.Button
    Friend WithEvents TxtBeschreibung As System.Windows.Forms.TextBox
    Friend WithEvents TxtLink As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtTitel As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BtnDokumentAnsehen As System.Windows.Forms.Button
    ''' <summary>
    ''' ChZeile, ChCode and ChProtokoll are the column headers of this list.
    ''' </summary>
    Friend WithEvents LvProtokoll As System.Windows.Forms.ListView
    Friend WithEvents ChZeile As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChCode As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChProtokoll As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' Purchases, expenses, income and master data each have their own currency combo box, so each
    ''' area can be filtered separately.
    ''' </summary>
    Friend WithEvents cboWaehrungAnschaffungen As System.Windows.Forms.ComboBox
    Friend WithEvents CboWaehrungAusgaben As System.Windows.Forms.ComboBox
    Friend WithEvents CboWaehrungEinnahmen As System.Windows.Forms.ComboBox
    Friend WithEvents LblPfad As System.Windows.Forms.Label

    Private pForm As Hauptmenue_MDIForm

    Dim MBoo_Neusatz_Einnahmen As Boolean
    ''' <summary>
    ''' MInt_ModulNummer and MInt_Fuhrpark_Nummer start at 0 until assigned.
    ''' </summary>
    Dim MInt_ModulNummer As Integer
    ''' <summary>
    ''' The change, new-record and exit flags come in sets for master data, expenses and meters.
    ''' Income has change and new-record flags but no exit flag.
    ''' </summary>
    Dim MBoo_Änderung_Ausgaben As Boolean
    Dim MBoo_Änderung_Stamm As Boolean ' Änderung Stammdaten
    Dim MBoo_Änderung_Zaehler As Boolean
    Dim MBoo_Änderung_Einnahmen As Boolean
    Dim MBoo_Neusatz_Ausgaben As Boolean
    Dim MBoo_Beenden_Ausgaben As Boolean
    Dim MBoo_Neusatz_Stamm As Boolean
    Dim MBoo_Beenden_Stamm As Boolean
    Dim MBoo_Neusatz_Zaehler As Boolean
    Dim MBoo_Beenden_Zaehler As Boolean
    Dim MBoo_Save As Boolean
    Dim MBoo_Suchbegriff_aendern As Boolean
    Dim MBoo_Update As Boolean
    Dim MBoo_Fuhrpark_suchen As Boolean
    Dim MInt_Fuhrpark_Nummer As Integer
End Class
