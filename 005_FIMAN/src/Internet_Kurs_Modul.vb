Imports System.IO
Imports fi = System.IO.File
Imports Cr = System.IO.StringReader
Imports System.Data.OleDb
Imports System.Threading.Timer

Partial Module Internet_Kurs_Modul

    ''' <summary>
    ''' Dim here makes these fields private to this module; every partial part shares one copy.
    ''' </summary>
    Dim MStr_File As String

    ''' <summary>
    ''' Numeric fields start at zero and strings at Nothing until assigned.
    ''' </summary>
    Dim MInt_Format As Int32
    Dim MStr_Pfad_Anzeige1 As String
    Dim MInt_Zeit_Zähler As Int32
    Dim MDou_Beginn_Zeit As Double

    Dim MStr_AlterName As String
    Dim MStr_NeuerName As String
    Dim MStr_M2TZ As String

    Dim MStr_Import_Pfad_allgemein As String

    Dim MInt_Art_DIT As Int32
    Dim MInt_Art_Union As Int32

End Module
