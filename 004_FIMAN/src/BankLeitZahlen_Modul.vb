Module BankLeitZahlen_Modul
    Public Const GCInt_BLZ_max As Integer = 30000         'Anzahl der Bankleitzahlen,zu denen eine Verbindung zum Kreditinstitut hergestellt werden kann
    Public GInt_BLZ_Anzahl As Integer         'Anzahl der Bankleitzahlen,zu denen eine Verbindung hergestellt werden kann



    ''' <summary>
    ''' One record per bank; every field is text, so bank and postal codes keep leading zeros.
    ''' </summary>
    Structure BankLeitZahlen_Modul_Def
        Dim BLZ As String
        Dim BEZEICHNUNG As String
        Dim KURZBEZEICHNUNG As String
        Dim PLZ As String
        Dim Ort As String
        Dim BTX_KENNUNG As String
        Dim BIC As String
    End Structure


End Module
