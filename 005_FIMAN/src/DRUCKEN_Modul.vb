Module DRUCKEN_Modul
#Region "Globale Variablen"
    'Die benötigten PageSettings
    Public GSet_PrintPageSettings As New System.Drawing.Printing.PageSettings

    'Variablen für die Anfangs- und die Endkontenklasse des auszudruckenden Bereiches
    Public GInt_Druck_Klasse_von As Integer
    Public GInt_Druck_Klasse_bis As Integer

    'Privat zugewiesene Variablen
    Private MStr_S1 As String
    Private MStr_S2 As String
    Private MStr_H1 As String
    Private MStr_H2 As String

    Private MInt_max_zeilen As Integer
    Private Mint_Gliederung As Integer
    Private MInt_Position As Integer

    'Variablen für die Kopfdaten
    Private MDou_Buchwert As Double
    Private MDou_AFA_Wert As Double
    Private MDou_RestBuchWert As Double

    Private MDou_Linie_oben As Double
    Private MDou_Linie_unten As Double

    Private MStr_ZAHL As String

    Private MInt_Art As Integer

    Private MDou_x As Double
    Private MDou_y As Double
    Private MDou_Soll As Double
    Private MDou_Haben As Double

    Private MStr_DruckSpalte_Text(13) As String
    Private MDou_DruckSpalte_Länge(13) As Double

#End Region
#Region "Drucker ein / aus schalten"
    ''' <summary>
    ''' Info_Zeile is called with empty texts before OKOFF. This is the counterpart to
    ''' Druck_Alle_Modul.Okon_Drucker, which sets the "Es wird gedruckt" line.
    ''' </summary>
    Sub Okoff_Drucker()
        HelperModul.Info_Zeile("", "", "", False)
        HelperModul.OKOFF()
    End Sub


    ''' <summary>
    ''' Druck_Alle_Modul has an Okon_Drucker with the same signature, so callers outside both
    ''' modules must qualify the name. This one sets no info line and does not use LInt_Drucker.
    ''' </summary>
    Sub Okon_Drucker(ByVal LInt_Drucker As Integer)
        'Schaltet den Drucker ein.

        'Haupteinstellungen des Druckfensters
        HelperModul.OKON()

    End Sub


#End Region
#Region "Drucken der Kontensalden in einer bestimmten Kontenklasse"
    Sub Druck_Saldenliste(ByVal LInt_Drucker As Integer, ByVal LInt_Druck_Klasse_von As Integer, _
     ByVal LInt_Druck_Klasse_bis As Integer)

    End Sub
#End Region

#Region "Druck-Kopf-Informationen"
    Sub Druck_Saldenliste_Kopf(ByVal LInt_Drucker As Integer)

    End Sub
#End Region

End Module
