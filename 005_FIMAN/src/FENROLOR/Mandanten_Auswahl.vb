Imports FIMAN
Imports System.DirectoryServices
Imports FENROLORFassade.DTOs.Common
Imports FENROLORHelper
Imports Microsoft.Web.WebView2.WinForms
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ProgressBar

Namespace Global.FENROLOR
Partial Public Class Mandanten_Auswahl
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblSQLServerUserPW As System.Windows.Forms.Label
    Friend WithEvents lblSQLServerUsername As System.Windows.Forms.Label
    Friend WithEvents lbFehler As System.Windows.Forms.ListBox
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Ribbon1 As Ribbon
    Friend WithEvents RibbonTab1 As RibbonTab
    Friend WithEvents RibbonPanel1 As RibbonPanel
    Friend WithEvents BtnProfiAssistent As RibbonButton
    Friend WithEvents BtnProfiAendern As RibbonButton
    Friend WithEvents BtnProfiLoeschen As RibbonButton
    Friend WithEvents RibbonPanel2 As RibbonPanel
    Friend WithEvents BtnProfiDemo As RibbonButton
    Friend WithEvents BtnProfiHilfe As RibbonButton
    Friend WithEvents RibbonPanel3 As RibbonPanel
    Friend WithEvents BtnModul As RibbonButton
    Friend WithEvents LvBenutzer As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents BtnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents LvProtokoll As System.Windows.Forms.ListView
    Friend WithEvents ChZeile As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChCode As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChProtokoll As System.Windows.Forms.ColumnHeader
    Friend WithEvents PanInfo As System.Windows.Forms.Panel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PanAnlegenMetro As System.Windows.Forms.Panel
    Friend WithEvents LblAnlegenText As System.Windows.Forms.Label
    Friend WithEvents LblAnlegenTitel As System.Windows.Forms.Label
    Friend WithEvents PicAnlegen As System.Windows.Forms.PictureBox
    Friend WithEvents PanFortsetzenMetro As System.Windows.Forms.Panel
    Friend WithEvents LblFortsetzenText As System.Windows.Forms.Label
    Friend WithEvents LblFortsetzenTitel As System.Windows.Forms.Label
    Friend WithEvents PicFortsetzen As System.Windows.Forms.PictureBox
    Friend WithEvents PanDemoKopieren As System.Windows.Forms.Panel
    Friend WithEvents LblDemoText As System.Windows.Forms.Label
    Friend WithEvents LblDemoTitel As System.Windows.Forms.Label
    Friend WithEvents LblPfeilZurueck As System.Windows.Forms.Label
    Friend WithEvents RibbonPanel4 As RibbonPanel
    Friend WithEvents RibbonTab2 As RibbonTab
    Friend WithEvents PicDemo As System.Windows.Forms.PictureBox
    Friend WithEvents chkSQLServerintegrierteSicherheit As System.Windows.Forms.CheckBox
    Friend WithEvents LbBuchungsjahre As System.Windows.Forms.ListBox
    Friend WithEvents LbFehlerliste As System.Windows.Forms.ListBox

#Region "Variablen Festlegen"

    Public Property Abbruch As Boolean
        Get
            Return mAbbruch
        End Get
        Set(value As Boolean)
            mAbbruch = value
        End Set
    End Property

#End Region

#Region "Alle Beschriftungen Farben festlegen - Mandanten_Auswahl"
    ''' <summary>
    ''' Applies the shared colour scheme to this window. Every control it touches must already
    ''' exist, so call it only after the designer code has created them; otherwise the first missing
    ''' control throws a NullReferenceException.
    ''' </summary>
    Public Sub FarbenFestlegen()

        ' Double buffering cuts the flicker while many controls change colour in one pass.
        Me.DoubleBuffered = True

        Me.Opacity = FENROLORFarben.Opacity_auslesen()
        Call FENROLORFarben.HintergrundAnpassungForm(Me, FormArt.Standard)

        Call FENROLORFarben.SchriftanpassungenAlle(Me, FormArt.Standard)
        Call FENROLORFarben.ButtonAnpassung(btnWeiterAssistent, FormArt.Standard, False)
        Call FENROLORFarben.ButtonAnpassung(btnAendern, FormArt.Standard, True)
        Call FENROLORFarben.ButtonAnpassung(btnLoeschen, FormArt.Standard, True)
        Call FENROLORFarben.ButtonAnpassung(btnAnlegen, FormArt.Standard, True)
        Call FENROLORFarben.ButtonAnpassung(btnHeute, FormArt.Standard, False)

        Call FENROLORFarben.ButtonAnpassung(btnWeiterAssistent, FormArt.Standard, False)
        Call FENROLORFarben.ButtonAnpassung(Button2, FormArt.Standard, False)
        Call FENROLORFarben.ButtonAnpassung(Button3, FormArt.Standard, False)
        Call FENROLORFarben.ButtonAnpassung(Button4, FormArt.Standard, False)

        Call FENROLORFarben.ButtonAnpassung(btnOeffnen, FormArt.Standard, True)
        Call FENROLORFarben.ButtonAnpassung(btnZurueck, FormArt.Standard, True)
        Call FENROLORFarben.ButtonAnpassung(Button7, FormArt.Standard, True)
        Call FENROLORFarben.ButtonAnpassung(Button8, FormArt.Standard, False)
        Call FENROLORFarben.ButtonAnpassung(btnWeiter, FormArt.Standard, True)
        Call FENROLORFarben.ButtonAnpassung(btnServer, FormArt.Standard, True)
        ' These labels take the caption colour individually. They are set after the form-wide font
        ' pass, so these values are the ones that remain unless something later changes them.
        Label5.ForeColor = FENROLORFarben.Tablet_ForeColor_Beschriftung()
        CbBenutzerAssistentFortgeschrittene.ForeColor = FENROLORFarben.Tablet_ForeColor_Beschriftung()
        Label12.ForeColor = FENROLORFarben.Tablet_ForeColor_Beschriftung()
        lblBenutzername.ForeColor = FENROLORFarben.Tablet_ForeColor_Beschriftung()
        Label7.ForeColor = FENROLORFarben.Tablet_ForeColor_Beschriftung()
        lblPfad.ForeColor = FENROLORFarben.Tablet_ForeColor_Beschriftung()
        Label17.ForeColor = FENROLORFarben.Tablet_ForeColor_Beschriftung()
        lblAnmerkungen.ForeColor = FENROLORFarben.Tablet_ForeColor_Beschriftung()
        LbLAktivitaetenInfo.ForeColor = FENROLORFarben.Tablet_ForeColor_Beschriftung()
        Label22.ForeColor = FENROLORFarben.Tablet_ForeColor_Beschriftung()
        Label21.ForeColor = FENROLORFarben.Tablet_ForeColor_Beschriftung()

        ' Label1 is the only label here that gets the highlight colour instead of the caption
        ' colour.
        Label1.ForeColor = FENROLORFarben.Tablet_ForeColor_Hervorheben()

        ' The year field is coloured directly rather than through a helper, so its back and fore
        ' colours must be kept in step with the list helpers by hand.
        Me.nudJahr.BackColor = FENROLORFarben.Tablet_Backcolor(FormArt.Standard)
        Me.nudJahr.ForeColor = FENROLORFarben.Tablet_ForeColor_Beschriftung()

        Call FENROLORFarben.ListBoxAnpassung(LbBuchungsjahre, False, FormArt.Standard, BorderStyle.None, FormName.Standard)
        Call FENROLORFarben.ListViewAnpassung(LvBenutzer, False, FormArt.Standard, False, False, FormName.Standard)
        Call FENROLORFarben.ListBoxAnpassung(LbMandantenProfi, False, FormArt.Standard, BorderStyle.None, FormName.Standard)

        Call FENROLORFarben.ListBoxAnpassung(LbJahreProfi, False, FormArt.Standard, BorderStyle.None, FormName.Standard)

        Call FENROLORFarben.ListBoxAnpassung(LbFehlerliste, False, FormArt.Standard, BorderStyle.None, FormName.Standard)

        Call FENROLORFarben.Tablet_Label_PfadInfo(PfadInfo)
        Call FENROLORFarben.Tablet_Label_PfadInfo(PfadInfo2)
        Call FENROLORFarben.Tablet_Label_PfadInfo(PfadInfo3)

        Call FENROLORFarben.RibbonAnpassung(Me.Ribbon1, False, False, 200)

    End Sub
#End Region

    ''' <summary>
    ''' Uses the same key as the save in FormClosing, so a rename must be made in both handlers or
    ''' the position is stored under two names.
    ''' </summary>
    Private Sub Mandanten_Auswahl_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Call FENROLORKoordinaten.Fenster_Koordinaten_speichern("NetProMandantenAuswahl", Me)

    End Sub

    ''' <summary>
    ''' FormClosing runs before FormClosed, while the controls are still alive. The profile setting
    ''' is therefore written before the window position.
    ''' </summary>
    Private Sub Mandanten_Auswahl_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Writes MBoo_Mandanten_Profil to key Mandanten_Profil in section Allgemein, so the next
        ' opening of the window can read the profile choice back.
        Dim X = INIFile.Schreiben("Allgemein", "Mandanten_Profil", MBoo_Mandanten_Profil, 0)

        Call FENROLORKoordinaten.Fenster_Koordinaten_speichern("NetProMandantenAuswahl", Me)
    End Sub
End Class
End Namespace
