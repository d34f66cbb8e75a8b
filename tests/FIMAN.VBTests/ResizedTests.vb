Imports WelbeMex

' Moving and sizing a control with the mouse: Resized.WhereIs tells which edge band a point is in.
Public Class ResizedTests

    <Fact>
    Public Sub MitteDesSteuerelementsIstNirgends()
        Using Feld As New Panel With {.Width = 100, .Height = 50}
            Dim Ergebnis As How = New Resized().WhereIs(New Point(50, 25), Feld, 10)
            Assert.Equal(Resized.Where.Nirgends, CType(Ergebnis.Number, Resized.Where))
            Assert.False(Ergebnis.DoResize)
        End Using
    End Sub

End Class
