' Declares a partial Windows Forms form class with per-instance fields, including a typed
' reference to the main MDI form.
Imports System.Data.OleDb
Imports FIMANHelper.Controls
Imports FIMAN_Bankleitzahlen
Imports WelbeMex
Imports CalendarLibrary
Imports FIMANKonstante

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Vorbuchungen_Verwalten
    Inherits System.Windows.Forms.Form

    'Component-Designer erforderlich.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Starts as Nothing until assigned.
    ''' </summary>
    Private pForm As Hauptmenue_MDIForm
    Private MStr_a4 As String
    Private MInt_aendern As Integer

    ''' <summary>
    ''' Starts as False for each new form instance.
    ''' </summary>
    Private MBoo_AenderungsModus As Boolean

End Class
