Imports FIMAN
Imports System.DirectoryServices
Imports FENROLORFassade.DTOs.Common
Imports FENROLORHelper
Imports Microsoft.Web.WebView2.WinForms
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ProgressBar

Namespace Global.FIMAN
Partial Public Class Mandanten_Auswahl
    Inherits System.Windows.Forms.Form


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

        Me.Opacity = FIMANFarben.Opacity_auslesen()
        Call FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Standard)

        Call FIMANFarben.SchriftanpassungenAlle(Me, FormArt.Standard)
        Call FIMANFarben.ButtonAnpassung(btnWeiterAssistent, FormArt.Standard, False)
        Call FIMANFarben.ButtonAnpassung(btnAendern, FormArt.Standard, True)
        Call FIMANFarben.ButtonAnpassung(btnLoeschen, FormArt.Standard, True)
        Call FIMANFarben.ButtonAnpassung(btnAnlegen, FormArt.Standard, True)
        Call FIMANFarben.ButtonAnpassung(btnHeute, FormArt.Standard, False)

        Call FIMANFarben.ButtonAnpassung(btnWeiterAssistent, FormArt.Standard, False)
        Call FIMANFarben.ButtonAnpassung(Button2, FormArt.Standard, False)
        Call FIMANFarben.ButtonAnpassung(Button3, FormArt.Standard, False)
        Call FIMANFarben.ButtonAnpassung(Button4, FormArt.Standard, False)

        Call FIMANFarben.ButtonAnpassung(btnOeffnen, FormArt.Standard, True)
        Call FIMANFarben.ButtonAnpassung(btnZurueck, FormArt.Standard, True)
        Call FIMANFarben.ButtonAnpassung(Button7, FormArt.Standard, True)
        Call FIMANFarben.ButtonAnpassung(Button8, FormArt.Standard, False)
        Call FIMANFarben.ButtonAnpassung(btnWeiter, FormArt.Standard, True)
        Call FIMANFarben.ButtonAnpassung(btnServer, FormArt.Standard, True)
        ' These labels take the colour the scheme pairs with this window type's background
        ' (Tablet_Backcolor(Standard), white), not the caption colour of the dark assistant
        ' windows, which is white. They are set after the form-wide font pass, so these values are
        ' the ones that remain unless something later changes them.
        Label5.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Standard)
        CbBenutzerAssistentFortgeschrittene.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Standard)
        Label12.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Standard)
        lblBenutzername.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Standard)
        Label7.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Standard)
        lblPfad.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Standard)
        Label17.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Standard)
        lblAnmerkungen.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Standard)
        LbLAktivitaetenInfo.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Standard)
        Label22.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Standard)
        Label21.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Standard)

        ' Label1, the client list's heading, too: the highlight colour (khaki) is faint on white.
        Label1.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Standard)

        ' The tiles' titles and texts are white on their own dark tile colours, as the designer gives the
        ' texts; the font pass above gave them the colour meant for the white window.
        For Each LLbl_Kachel As Label In {LblAnlegenTitel, LblAnlegenText, LblFortsetzenTitel, LblFortsetzenText, LblDemoTitel, LblDemoText}
            LLbl_Kachel.ForeColor = Color.White
        Next

        ' The year field is coloured directly rather than through a helper, so its back and fore
        ' colours must be kept in step with the list helpers by hand.
        Me.nudJahr.BackColor = FIMANFarben.Tablet_Backcolor(FormArt.Standard)
        Me.nudJahr.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Standard)

        Call FIMANFarben.ListBoxAnpassung(LbBuchungsjahre, False, FormArt.Standard, BorderStyle.None, FormName.Standard)
        Call FIMANFarben.ListViewAnpassung(LvBenutzer, False, FormArt.Standard, False, False, FormName.Standard)
        Call FIMANFarben.ListBoxAnpassung(LbMandantenProfi, False, FormArt.Standard, BorderStyle.None, FormName.Standard)

        Call FIMANFarben.ListBoxAnpassung(LbJahreProfi, False, FormArt.Standard, BorderStyle.None, FormName.Standard)

        Call FIMANFarben.ListBoxAnpassung(LbFehlerliste, False, FormArt.Standard, BorderStyle.None, FormName.Standard)

        Call FIMANFarben.Tablet_Label_PfadInfo(PfadInfo)
        Call FIMANFarben.Tablet_Label_PfadInfo(PfadInfo2)
        Call FIMANFarben.Tablet_Label_PfadInfo(PfadInfo3)

        Call FIMANFarben.RibbonAnpassung(Me.Ribbon1, False, False, 200)

    End Sub
#End Region

    ''' <summary>
    ''' Uses the same key as the save in FormClosing, so a rename must be made in both handlers or
    ''' the position is stored under two names.
    ''' </summary>
    Private Sub Mandanten_Auswahl_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Call FIMANKoordinaten.Fenster_Koordinaten_speichern("NetProMandantenAuswahl", Me)

    End Sub

    ''' <summary>
    ''' FormClosing runs before FormClosed, while the controls are still alive. The profile setting
    ''' is therefore written before the window position.
    ''' </summary>
    Private Sub Mandanten_Auswahl_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Writes MBoo_Mandanten_Profil to key Mandanten_Profil in section Allgemein, so the next
        ' opening of the window can read the profile choice back.
        Dim X = INIFile.Schreiben("Allgemein", "Mandanten_Profil", MBoo_Mandanten_Profil, 0)

        Call FIMANKoordinaten.Fenster_Koordinaten_speichern("NetProMandantenAuswahl", Me)
    End Sub
End Class
End Namespace
