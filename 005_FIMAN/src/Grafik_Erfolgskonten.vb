''' <summary>
''' Grafik der Erfolgskonten: the year balance of every profit-and-loss account as columns,
''' expenses (soll, red) and income (haben, green) side by side. Opened by Erloese_Vergleich_aufrufen
''' and the Monatsabschluss Start tab. Drawn with GDI, as Mono has no working Chart control.
''' </summary>
Public Class Grafik_Erfolgskonten
    Inherits System.Windows.Forms.Form

    Friend WithEvents PicGrafik As New PictureBox
    Private MLst_Namen As New List(Of String)
    Private MLst_Soll As New List(Of Double)
    Private MLst_Haben As New List(Of Double)
    Private tp As New TabPage(My.Resources.SpracheRessource.strErfolgskonten)
    Private pForm As Hauptmenue_MDIForm

    Public Sub New()
        Text = "Grafik Erfolgskonten"
        PicGrafik.Dock = DockStyle.Fill
        PicGrafik.BackColor = Color.White
        Controls.Add(PicGrafik)
    End Sub

    Private Sub Grafik_Erfolgskonten_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pForm = Hauptmenue_Steuerung_Modul.TabSteuerung(pForm, Me, tp)
        Grafik_anzeigen()
    End Sub

    ' Its tab and ribbon (Modul beenden, Aktualisieren: Erfolgskonten_Ribbon_Auswertung) follow the window.
    Private Sub Grafik_Erfolgskonten_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Hauptmenue_MDIForm.SetMode(New FIMANAnsicht With {.Titel = Text, .TabStart = True, .GroupModul = True, .GroupAktualisieren = True, .TextExit = My.Resources.SpracheRessource.strModulBeenden})
        Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(Text, Modul.ERFOLGSKONTEN_MODUL, True, pForm, tp)
    End Sub

    Private Sub Grafik_Erfolgskonten_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Hauptmenue_Steuerung_Modul.TabSteuerungRemove(pForm, tp)
    End Sub

    Public Sub Grafik_anzeigen()
        OKON()
        Try
            MLst_Namen.Clear() : MLst_Soll.Clear() : MLst_Haben.Clear()
            SBK_Modul.SBK_Load(GStr_Datenpfad_Buchungsjahr)
            For I As Integer = 1 To SBK_Modul.SBK_ermitteln(2)
                MLst_Namen.Add(Trim(T_SBK_BILANZ(I, 2).Nummer))
                MLst_Soll.Add(T_SBK_BILANZ(I, 2).soll)
                MLst_Haben.Add(T_SBK_BILANZ(I, 2).haben)
            Next
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Grafik_Erfolgskonten:Grafik_anzeigen", ex, ex.Message, True, True, False)
        Finally
            OKOFF()
        End Try
        PicGrafik.Invalidate()
    End Sub

    Private Sub PicGrafik_Paint(sender As Object, e As PaintEventArgs) Handles PicGrafik.Paint
        Saeulen_zeichnen(e.Graphics, PicGrafik.ClientRectangle, MLst_Namen, MLst_Soll, MLst_Haben)
    End Sub

    ''' <summary>
    ''' Draws one pair of columns (soll red, haben green) per name, scaled to the largest value,
    ''' with the name below. Also used by Monatsabschluß_Grafik_Anzeige.
    ''' </summary>
    Friend Shared Sub Saeulen_zeichnen(G As Graphics, LRect As Rectangle, LNamen As List(Of String), LSoll As List(Of Double), LHaben As List(Of Double))
        If LNamen.Count = 0 OrElse LRect.Width < 40 OrElse LRect.Height < 40 Then Exit Sub
        Dim LDou_Max As Double = Math.Max(1, Math.Max(LSoll.Max(), LHaben.Max()))
        Dim LSin_Breite As Single = CSng((LRect.Width - 20) / LNamen.Count)
        Dim LSin_Hoehe As Single = LRect.Height - 40
        For I As Integer = 0 To LNamen.Count - 1
            Dim LSin_X As Single = 10 + I * LSin_Breite
            Dim LSin_S As Single = CSng(LSoll(I) / LDou_Max * LSin_Hoehe)
            Dim LSin_H As Single = CSng(LHaben(I) / LDou_Max * LSin_Hoehe)
            G.FillRectangle(Brushes.IndianRed, LSin_X, 10 + LSin_Hoehe - LSin_S, LSin_Breite / 2 - 1, LSin_S)
            G.FillRectangle(Brushes.SeaGreen, LSin_X + LSin_Breite / 2, 10 + LSin_Hoehe - LSin_H, LSin_Breite / 2 - 1, LSin_H)
            G.DrawString(LNamen(I), SystemFonts.DefaultFont, Brushes.Black, LSin_X, 14 + LSin_Hoehe)
        Next
    End Sub

End Class
