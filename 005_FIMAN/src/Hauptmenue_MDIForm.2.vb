Imports FIMAN, System.Net.Mail, System.Text, System.Xml, System.IO, System.Deployment.Application
Imports System.ServiceModel
Imports FIMANHost.WcfHost
Imports System.Speech.Recognition
Imports System.Speech.Synthesis

Partial Public Class Hauptmenue_MDIForm
#Region "Formulardeklaration und Formularinitialisierung"
    Inherits RibbonForm

    ''' <summary>
    ''' Builds the main window; the language switch runs before the designer controls are created.
    ''' </summary>
    Sub New()
        ' Errors are reported, not rethrown. A failing step skips the steps after it: if
        ' InitializeComponent fails, the colour setup is skipped too, yet the form is still
        ' constructed.
        Try
            FIMANSprache.SpracheUmschalten(FIMANSprache.GInt_Sprache, NotifyIcon1)
            InitializeComponent()
            FarbenFestlegen()
            ' This runs after FarbenFestlegen, so AliceBlue replaces any form background that call
            ' sets.
            Me.BackColor = System.Drawing.Color.AliceBlue
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Initialisierungsfehler:", ex, ex.Message, True, True, False)
        End Try
    End Sub
    ''' <summary>
    ''' Unlike the other controls this field is Private, so only this class can reach the ribbon
    ''' directly.
    ''' </summary>
    Private WithEvents ribbon1 As Ribbon
#End Region
End Class
