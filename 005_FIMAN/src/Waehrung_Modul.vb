Module Waehrung_Modul

    ''' <summary>
    ''' Modules default to Friend, so this is visible only inside this assembly.
    ''' </summary>
    Public Const CInt_Währung_Max As Integer = 1
End Module
