<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Eröffnungsbilanz_Buchen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nothing until assigned. Code that disposes it or adds to it must check for Nothing first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LblKontoSollStand As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label


#Region "Formular_Klassenmodule"

    Private pForm As Hauptmenue_MDIForm
    ''' <summary>
    ''' Starts as Nothing, not as an empty string, until assigned. String comparisons in VB treat
    ''' Nothing and "" as equal, but members called on it throw.
    ''' </summary>
    Private MStr_Datei_Name As String
    ''' <summary>
    ''' Starts at zero until assigned.
    ''' </summary>
    Private MInt_AssistentenTitel_Window As Integer

#End Region



End Class
