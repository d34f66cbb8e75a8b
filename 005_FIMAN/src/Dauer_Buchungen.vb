Imports System.Deployment.Application
Imports FIMANHelper.IniFiles
Imports System.Web
Imports WelbeMex
Imports System.Security.Cryptography
Imports FIMANFassade.FimanWebService_V4

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Dauer_Buchungen
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents LblPfadDauerbuchung As System.Windows.Forms.Label
    Friend WithEvents LblPfadUeberweisung As System.Windows.Forms.Label
    Friend WithEvents PagSteuern As System.Windows.Forms.TabPage
    Friend WithEvents CboSteuerrelevanzKategorie As System.Windows.Forms.ComboBox
    Friend WithEvents ChkSteuerrelevanz As System.Windows.Forms.CheckBox
    Friend WithEvents PagSteuernDU As System.Windows.Forms.TabPage
    Friend WithEvents CboSteuerrelevanzKategorieDU As System.Windows.Forms.ComboBox
    Friend WithEvents ChkSteuerrelevanzDU As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Starts at 0 until assigned; zero is also what a read sees before anything has been stored.
    ''' </summary>
    Private MInt_Frist As Integer

    ''' <summary>
    ''' MStr_Dummy is Nothing until it is assigned, not an empty string. Members such as Length
    ''' throw on it until then, while the Visual Basic = operator treats Nothing as equal to "".
    ''' </summary>
    Private MStr_Dummy As String
    ''' <summary>
    ''' Dim at class level declares Private fields. These three Integer fields start at 0, so any
    ''' read before the first assignment sees zero rather than a distinct unset value.
    ''' </summary>
    Dim MInt_aendernDB As Integer
    Dim MInt_aendernUW As Integer
    Dim MInt_ZeitRhytmus As Integer
End Class
