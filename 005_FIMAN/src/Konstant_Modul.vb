''' <summary>
''' Shared constants; the Boolean pair must keep False and True, as the notes below require.
''' </summary>
Module Konstant_Modul
    Public Const GStr_Newsanbieter_Nal As String = "Newsanbieter.nal"
    '______________________________________________________________ BOOL-Werte
    Public Const CBoo_EURO_ZAHL_FALSE As Boolean = False
    ' Dieser Wert muss False sein, damit bei der Datenerkennung in den Programmen
    ' bei einem False gleich 0'ten Wert der FALSE Wert zurückgegeben wird
    ''' <summary>
    ''' bedeutet 1 EURO steht an 1. Stelle
    ''' </summary>
    ''' <remarks></remarks>
    Public Const CBoo_EURO_ZAHL_TRUE As Boolean = True
    ' Dieser Wert muss ungleich FALSE sein, weil bei einem Wert ungleich 0 der TRUE Wert zurückgegeben wird
    '_____________________________________________________________
    Public Const GInt_MaxFehlerhafteSpalte As Integer = 10
End Module
