Public Class Werbefenster
#Region "Public deklarations"
    Public StartingAddress As String
    Private mbDontNavigateNow As Boolean
#End Region


    Private Sub Werbefenster_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.DoubleBuffered = True
            Me.Opacity = FIMANFarben.Opacity_auslesen
            FIMANFarben.HintergrundAnpassungForm(Me, FormArt.FarbigerNamedForm)
            MyBase.Show()
            ' An empty address skips navigation here, so the caller has to load the page.
            If Len(Me.StartingAddress) > 0 Then Me.brwWerbeBanner.Navigate(Me.StartingAddress)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Werbung_Load", ex, ex.Message, True, True, False)
        End Try

    End Sub

    ''' <summary>
    ''' The designer starts this 6000 ms timer, so the window closes six seconds after it is
    ''' created.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Me.Close()
    End Sub
End Class
