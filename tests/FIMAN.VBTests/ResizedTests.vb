Imports WelbeMex.ControlMove

' Moving and sizing a control with the mouse: Resized.WhereIs tells which edge band a point is in
' and the step to take there (outer half of the band +Menge/10, inner half -Menge/10).
Public Class ResizedTests

    <Theory>
    <InlineData(50, 25, Resized.Where.Nirgends, 0, 0)>
    <InlineData(0, 25, Resized.Where.Links, 1, 0)>
    <InlineData(8, 25, Resized.Where.Links, -1, 0)>
    <InlineData(100, 25, Resized.Where.Rechts, 1, 0)>
    <InlineData(50, 0, Resized.Where.Oben, 0, 1)>
    <InlineData(50, 42, Resized.Where.Unten, 0, -1)>
    <InlineData(0, 0, Resized.Where.Links_Oben, 1, 1)>
    <InlineData(0, 50, Resized.Where.Links_Unten, 1, 1)>
    <InlineData(100, 0, Resized.Where.Rechts_Oben, 1, 1)>
    <InlineData(100, 50, Resized.Where.Rechts_Unten, 1, 1)>
    Public Sub RandUndMitteDesSteuerelements(X As Integer, Y As Integer, Erwartet As Resized.Where, SchrittX As Integer, SchrittY As Integer)
        Using Feld As New Panel With {.Width = 100, .Height = 50}
            Dim Ergebnis As How = New Resized().WhereIs(New Point(X, Y), Feld, 10)
            Assert.Equal(Erwartet, CType(Ergebnis.Number, Resized.Where))
            Assert.Equal(Erwartet <> Resized.Where.Nirgends, Ergebnis.DoResize)
            Assert.Equal(SchrittX, Ergebnis.X)
            Assert.Equal(SchrittY, Ergebnis.Y)
        End Using
    End Sub

    <Fact>
    Public Sub SchmalesSteuerelementRechtsVorLinks()
        Using Feld As New Panel With {.Width = 15, .Height = 50}
            Assert.Equal(CInt(Resized.Where.Rechts), New Resized().WhereIs(New Point(7, 25), Feld, 10).Number)
        End Using
    End Sub

End Class
