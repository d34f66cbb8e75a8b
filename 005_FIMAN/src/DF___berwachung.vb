Module DFÜ_Überwachung
#Region "Globale Variablen"
    Private ConID As Long
    Public GStr_DFÜ_VerbindungsName As String
#End Region
#Region "DFÜ-Verbindung herstellen"
    Sub DFÜ_Verbindung_herstellen()
    End Sub
#End Region
#Region "DFÜ-Verbindungen auflisten"
    Sub DFÜ_Verbindung_auflisten()
    End Sub
#End Region
#Region "Strukturen"
    Public Structure RASENTRYNAME95
        ''' <summary>
        ''' In VB.NET, Long is 64 bits, so dwSize is an Int64.
        ''' </summary>
        Public dwSize As Long
    End Structure
#End Region
End Module
