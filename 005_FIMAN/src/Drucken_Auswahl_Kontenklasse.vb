Imports System.Drawing.Printing

''' <summary>
''' Dialog for choosing the range of account classes and the from/to dates of the listing. The
''' choices go into module-level globals, which the caller reads after the dialog has closed.
''' </summary>
Public Class Drucken_Auswahl_Kontenklasse
#Region "Globale Variablen"
    'Die benötigten PageSettings
    Private PrintPageSettings As New System.Drawing.Printing.PageSettings
#End Region
#Region "Konstruktor"
    Public Sub New()
        InitializeComponent()
        FarbenFestlegen()
    End Sub
#End Region
#Region "Farb- und Größeneinstellungen vornehmen"
    Public Sub FarbenFestlegen()
        'Beinhaltet alle standardisieten Einstellungen.
        Me.DoubleBuffered = True
        ' Hintergrundfarben / Schriftfarben /
        Me.Opacity = FIMANFarben.Opacity_auslesen
        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.NurContext)
        FIMANFarben.SchriftanpassungenAlle(Me, FormArt.NurContext)
        FIMANFarben.ButtonAnpassung(btnDruckereinstellungen, FormArt.NurContext, True)
        FIMANFarben.ButtonAnpassung(btnWeiter, FormArt.NurContext, True)
    End Sub
#End Region
#Region "Laden des Forms / Aufrufen des Forms"
    Private Sub Drucken_Auswahl_Kontenklasse_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim A As Integer

        'Laden der Texte
        Texte_anzeigen_Drucken_Auswahl()

        'Füllen der Combowahlboxen
        For A = 0 To 9
            ' Str puts a leading space before non-negative numbers, so the items read " 0" to "
            ' 9". Because they are added in order, each index equals its class number.
            Combo1.Items.Add(Str(A))
            Combo2.Items.Add(Str(A))
        Next A

        ' The globals must lie between -1 and 9, or setting SelectedIndex throws. Unset globals
        ' are 0, so both boxes then start at class 0.
        Combo1.SelectedIndex = GInt_Druck_Klasse_von
        Combo2.SelectedIndex = GInt_Druck_Klasse_bis

        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_KontenplanAuswahl")
    End Sub

   
#End Region  
#Region "Weiter zur entsprechenden Auswertung"
    Private Sub Befehl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWeiter.Click

        'Einlesen Kontenklasse, Datum von / Datum bis
        GInt_Druck_Klasse_von = Combo1.SelectedIndex
        GInt_Druck_Klasse_bis = Combo2.SelectedIndex

        ' The text is read by fixed position as "dd.mm", for example "15.03.2024" gives day 15 and
        ' month 3. Anything after that, including the year, is ignored, and empty or non-numeric
        ' text gives 0.
        GInt_VTag = CInt(Val(Mid(Text1.Text, 1, 2)))
        GInt_VMonat = CInt(Val(Mid(Text1.Text, 4, 2)))

        GInt_BTag = CInt(Val(Mid(Text2.Text, 1, 2)))
        GInt_BMonat = CInt(Val(Mid(Text2.Text, 4, 2)))

        ' With no control box on the form, this button is the normal way out.
        Me.Close()
    End Sub
#End Region
#Region "Text-Variablen festlegen / Anzeige der Texte"
    Public Sub Texte_anzeigen_Drucken_Auswahl()
        Label3.Text = "Bitte wählen Sie die zu druckende Kontenklasse aus:"
        Label1.Text = "von Kontenklasse"
        Label2.Text = "bis Kontenklasse"
        Label5.Text = "von Datum"
        Label4.Text = "bis Datum"
    End Sub
#End Region
#Region "Offline-Hilfe anzeigen"
    Public Sub Offline_Hilfe_anzeigen()
        HelperModul.Onlinehilfe_anzeigen("ONLINE_HILFE_KontenplanAuswahl")
    End Sub
#End Region
#Region "Druckereinstellungen anzeigen"
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDruckereinstellungen.Click
        Try
            ' The dialog edits this form's own PrintPageSettings object, which is
            ' handed to GSet_PrintPageSettings when the user confirms with OK.
            PageSetupDialog1.PageSettings = PrintPageSettings
            If PageSetupDialog1.ShowDialog() = DialogResult.OK Then
                GSet_PrintPageSettings = PrintPageSettings
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region
End Class
