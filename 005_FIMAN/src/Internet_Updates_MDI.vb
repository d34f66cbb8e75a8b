''' <summary>
''' The Internet-Updates window (Online-Kurse): progress of the running update, the providers of
''' the price subscription and the update protocol. The update itself runs in
''' Internet_Updates_aufrufen; this window only shows it.
''' </summary>
Public Class Internet_Updates_MDI
    Inherits System.Windows.Forms.Form

    Friend WithEvents ProgressBar1 As New ProgressBar With {.Dock = DockStyle.Top}
    Friend WithEvents Pfad_Anzeige1 As New Label With {.Dock = DockStyle.Top, .AutoSize = False, .Height = 20}
    Friend WithEvents Info_Text1 As New Label With {.Dock = DockStyle.Top, .AutoSize = False, .Height = 20}
    Friend WithEvents chkOnlineKurse As New CheckBox With {.Dock = DockStyle.Top, .Text = "Online-Kurse"}
    Friend WithEvents btnAboVerwalten As New Button With {.Dock = DockStyle.Top, .Text = "Abo verwalten"}
    Friend WithEvents lbAnbieterliste As New ListBox With {.Dock = DockStyle.Left, .Width = 260, .SelectionMode = SelectionMode.MultiSimple}
    Friend WithEvents LvProtokoll As New ListView With {.Dock = DockStyle.Fill, .View = View.Details}

    Public Sub New()
        Text = "Internet-Updates"
        LvProtokoll.Columns.Add("Protokoll", 600)
        Controls.AddRange(New Control() {LvProtokoll, lbAnbieterliste, btnAboVerwalten, chkOnlineKurse, Info_Text1, Pfad_Anzeige1, ProgressBar1})
    End Sub

    Private Sub Internet_Updates_MDI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Fills lbAnbieterliste with the unlocked providers and marks the ones switched on.
        Aktien_Modul.OnlineKurs_AnbieterOptionen_laden(True, ImportFenster.KursWert)
    End Sub

    ''' <summary>Opens the internet settings (price subscriptions and providers).</summary>
    Public Sub InternetEinstellungen()
        Einstellungen_Internet_Show()
    End Sub

    Private Sub btnAboVerwalten_Click(sender As Object, e As EventArgs) Handles btnAboVerwalten.Click
        InternetEinstellungen()
    End Sub

End Class
