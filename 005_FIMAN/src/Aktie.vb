''' <summary>
''' Declares no members; nothing in this class holds or loads data.
''' </summary>
Public Class Aktie

End Class
