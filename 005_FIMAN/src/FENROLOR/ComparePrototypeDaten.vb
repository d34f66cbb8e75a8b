Imports FIMAN
Imports System.Collections

Namespace Global.FENROLOR
Friend Class ComparePrototypeDaten
    Implements IComparer
    Dim _field As String
    Dim _desc As Integer

    Public Sub New(field As String, desc As Boolean)
        _field = field
        ' A value of -1 reverses the sign of CompareTo, which gives descending order.
        _desc = IIf(desc, -1, 1)
    End Sub

    ''' <summary>
    ''' Both arguments must be TYPE_DEF_KURS values. Any field other than "KURSDATUM" returns 0, so
    ''' every element counts as equal.
    ''' </summary>
    Public Function Compare(a As Object, b As Object) As Integer Implements System.Collections.IComparer.Compare
        Dim diff As Int32
        Dim a_Kurs As Aktien_Modul.TYPE_DEF_KURS
        Dim b_Kurs As Aktien_Modul.TYPE_DEF_KURS

        a_Kurs = a
        b_Kurs = b

        ' Evaluate the comparison between the two objects.
        Select Case _field
            Case "KURSDATUM"
                diff = _desc * a_Kurs.KURSDATUM.CompareTo(b_Kurs.KURSDATUM)
        End Select
        ' Return the result of the comparison.
        Return diff
    End Function
End Class
End Namespace
