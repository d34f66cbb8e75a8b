''' <summary>
''' Holds one public procedure, DatumsFormat_Check, which takes no arguments and returns at once
''' without reading or changing anything.
''' </summary>
Module DatumCheckMod
    Public Sub DatumsFormat_Check()
    End Sub

End Module
