''' <summary>
''' Growth values: the entries of the watch lists (GKla_IntradayKurse_Favoriten_Inhalt), ordered by
''' their change against the previous price, highest first. Opened by Aktien_Modul.Wachstumswerte_aufrufen
''' and driven by Wachstumswerte_Ribbon_Auswertung; the controls are built in code.
''' </summary>
Public Class Aktien_Wachstumswerte_suchen
    Inherits System.Windows.Forms.Form

    Private ReadOnly LvWerte As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True}

    Public Sub New()
        Me.Text = "Wachstumswerte"
        LvWerte.Columns.Add("Wert", 250)
        LvWerte.Columns.Add("Kurs", 90, HorizontalAlignment.Right)
        LvWerte.Columns.Add("Vortag", 90, HorizontalAlignment.Right)
        LvWerte.Columns.Add("%", 80, HorizontalAlignment.Right)
        Me.Controls.Add(LvWerte)
    End Sub

    Private Sub Aktien_Wachstumswerte_suchen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Werte_auflisten()
    End Sub

    Private Sub Werte_auflisten()
        Dim LWerte As New List(Of KursWert)
        For LInt_Liste As Integer = 0 To GInt_IntradayKurse_Favoriten_Anzahl.GetUpperBound(0)
            For LInt_Nr As Integer = 1 To GInt_IntradayKurse_Favoriten_Anzahl(LInt_Liste)
                Dim LKurs As KursWert = GKla_IntradayKurse_Favoriten_Inhalt(LInt_Nr, LInt_Liste)
                If LKurs IsNot Nothing AndAlso LKurs.AKTIE <> Nothing AndAlso LKurs.KURS_ALT <> 0 Then LWerte.Add(LKurs)
            Next
        Next
        LvWerte.Items.Clear()
        For Each LKurs As KursWert In LWerte.OrderByDescending(Function(k) (k.KURSCLOSE - k.KURS_ALT) / k.KURS_ALT)
            Dim LItem As New ListViewItem(LKurs.AKTIE)
            LItem.SubItems.Add(Format(LKurs.KURSCLOSE, "0.00"))
            LItem.SubItems.Add(Format(LKurs.KURS_ALT, "0.00"))
            LItem.SubItems.Add(Format((LKurs.KURSCLOSE - LKurs.KURS_ALT) * 100 / LKurs.KURS_ALT, "0.00"))
            LvWerte.Items.Add(LItem)
        Next
    End Sub

    Public Sub Modul_beenden()
        Me.Close()
    End Sub

    Public Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_Wachstumswerte")
    End Sub

    Public Sub Hilfe_Assistent()
        Dim LFor_Hilfe As New AssistentAllgemein
        Dim ModulName As String = "Wachstumswerte"
        With LFor_Hilfe
            .ModulName = "Assistent für '" & ModulName & "'"
            .ModulVerwendung = "'" & ModulName & "' verwenden"
            .Titel = My.Resources.SpracheRessource.strAufgabeVon & "'" & ModulName & "'"
            .Info = "Die Werte der Kurslisten, nach ihrem Zuwachs seit dem Vortag geordnet."
            .OfflineHilfe = "ONLINE_HILFE_Wachstumswerte"
            .Show()
            Vordergrund(LFor_Hilfe, VordergrundArt.BringToFront)
        End With
    End Sub
End Class
