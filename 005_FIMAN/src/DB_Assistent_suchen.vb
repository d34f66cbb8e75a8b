<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DB_Assistent_suchen
    Inherits System.Windows.Forms.Form

    'Erforderlich für den Windows Form-Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PanSuchenFormatAuswahl As System.Windows.Forms.Panel
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents btnFormatAuswahl As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents rdbFormatAccess2007 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbFormatSQLServer As System.Windows.Forms.RadioButton
    Friend WithEvents rdbFormatSQLExpress As System.Windows.Forms.RadioButton
    Friend WithEvents rdbFormatAccess97 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Unlike the fields above, these are typed through Windows.Forms rather than
    ''' System.Windows.Forms, but they refer to the same control types.
    ''' </summary>
    Friend WithEvents PanSQL_DB_suchen As Windows.Forms.Panel
    Friend WithEvents chkDBanlegenSuchen As Windows.Forms.CheckBox
    Friend WithEvents Label17 As Windows.Forms.Label
    Friend WithEvents Label22 As Windows.Forms.Label
    Friend WithEvents Label23 As Windows.Forms.Label
    Friend WithEvents chkIntegrierteSicherheitSuchen As Windows.Forms.CheckBox
    Friend WithEvents txtAnwenderSuchen As Windows.Forms.TextBox
    Friend WithEvents txtKennwortSuchen As Windows.Forms.TextBox
    Friend WithEvents txtDatenbankNameSuchen As Windows.Forms.TextBox
    Friend WithEvents txtServerSuchen As Windows.Forms.TextBox
    Friend WithEvents btnSQLServerSuchen2 As Windows.Forms.Button
    Friend WithEvents BtnServerSuchen2 As Windows.Forms.Button
    Friend WithEvents Label24 As Windows.Forms.Label
    Friend WithEvents Label25 As Windows.Forms.Label
    Friend WithEvents Button13 As Windows.Forms.Button
    Friend WithEvents LabelTitel As Windows.Forms.Label
    Friend WithEvents panVerlaufsanzeige As Windows.Forms.Panel
    Friend WithEvents lbProtokoll As Windows.Forms.ListBox
    Friend WithEvents rdbSQLCompact As Windows.Forms.RadioButton
    Friend WithEvents rdbFormatSQLCompact As Windows.Forms.RadioButton
    Friend WithEvents lbDBanlegen As Windows.Forms.ListBox
    Friend WithEvents lbFehlerMDB As Windows.Forms.ListBox
    Friend WithEvents rdbSQLight As Windows.Forms.RadioButton
    Friend WithEvents rdbFormatSQLight As Windows.Forms.RadioButton
    Friend WithEvents LvImportListe As Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As Windows.Forms.ColumnHeader
    Friend WithEvents LvProtokoll As Windows.Forms.ListView
    Friend WithEvents ChZeile As Windows.Forms.ColumnHeader
    Friend WithEvents ChCode As Windows.Forms.ColumnHeader
    Friend WithEvents ChProtokoll As Windows.Forms.ColumnHeader
    Friend WithEvents LblPfeilZurueck As Windows.Forms.Label
    Friend WithEvents BtnDirectoryPath As Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As Windows.Forms.FolderBrowserDialog
    Friend WithEvents LlLinkSQLServerCompact As Windows.Forms.LinkLabel
    Friend WithEvents Label5 As Windows.Forms.Label
    Friend WithEvents LblInfoVorhandeneDatei As Windows.Forms.Label

    ''' <summary>
    ''' A Const without an access modifier is Private at class level, and without an As clause its
    ''' type follows the literal, which is Integer here.
    ''' </summary>
    Const CInt_max_SuchPfade = 100
    ''' <summary>
    ''' Dim at class level makes these fields Private. They live as long as the form instance, so
    ''' their values carry over from one wizard page to the next until the dialog is disposed.
    ''' </summary>
    Dim MStr_Pattern As String
    Dim MStr_Quell_Pfad As String
    Dim MStr_Ziel_Pfad As String
    ''' <summary>
    ''' String fields start as Nothing, not as an empty string. VB comparisons with = "" treat
    ''' Nothing as empty, but calling a member such as .Length or .Trim on an unassigned field
    ''' throws.
    ''' </summary>
    Dim _MStr_Datenbank_Datei_Name As String
    Dim _MStr_Datenbank_Datei_Name_Beschriftung As String
    Dim _MStr_Datenbank_DateiSuche_Name As String
    Dim _MStr_Datenbank_DateiSuche_Pfad As String
End Class
