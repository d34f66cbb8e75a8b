Imports System.Windows.Forms
Imports System.Drawing.Printing

Module Druck_Alle_Modul
#Region "Globale Variablen"

    'Für den Druck wichtige Variablen
    Private MDou_Zeile2 As Double
    Private MInt_Art As Integer
    Private LDou_MaxX_cm As Double
    Private LDou_MaxY_cm As Double

#End Region
#Region "Druckerwahl - je nach Papierart Druckzeilen festlegen"
    Function Drucker_Wahl(ByVal LInt_Text As String) As Integer

        ' Nothing converts to 0 for Integer, so every caller gets 0.
        Return Nothing

    End Function
#End Region
#Region "Druck-Mitteilung ausgeben"
    ''' <summary>
    ''' Only 1 shows real text. 2 shows two blank lines and any other positive number an empty box,
    ''' while 0 or less shows nothing.
    ''' </summary>
    Sub Druck_Message(ByVal LInt_NR As Integer)
        Dim text As String = ""

        If (LInt_NR = 1) Then
            text = "Gesamtübersicht f. Monatsabschluß" & vbCr
            text = text & vbCr
            text = text & "Bitte beachten Sie, daß dies ein sehr breiter Ausdruck ist!" & vbCr
            text = text & "Wählen Sie entweder ein A3-Papier oder A4-Querformat mit" & vbCr
            text = text & "sehr kleiner Schrift." & vbCr
            text = text & vbCr
        ElseIf (LInt_NR = 2) Then
            text = vbCr
            text = text & vbCr
        End If

        If (LInt_NR > 0) Then
            MsgBox(text, MsgBoxStyle.Information, "Druck-Mitteilung")
        End If


    End Sub
#End Region
#Region "Drucker ein-schalten"
    Sub Okon_Drucker(ByVal LInt_Drucker As Integer)
        'Schaltet den Drucker ein.

        'Haupteinstellungen des Druckfensters
        HelperModul.OKON()

        ' Okoff_Drucker calls Info_Zeile with empty texts again.
        HelperModul.Info_Zeile("INFO", "Es wird gedruckt ...", "", False)

    End Sub
#End Region
#Region "Seitenangabe - Kopfinformationen bei Durckseite 2"
    Sub Druck_Seitenangabe(ByVal LInt_Drucker As Integer, ByVal seiten_druck As Integer)
    End Sub
#End Region
#Region "Briefkopf drucken"
    Sub Druck_Briefkopf(ByVal LInt_Drucker As Integer, ByVal LInt_Stamm_Drucken As Integer)
    End Sub
#End Region
End Module
