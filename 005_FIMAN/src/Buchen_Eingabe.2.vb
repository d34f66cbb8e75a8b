#Region "Imports..."
Imports System.Windows.Forms

#End Region

Partial Public Class Buchen_Eingabe
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ends the booking-entry screen. The assistant setting is stored before the calculation check,
    ''' so it is kept even when closing is refused and the form stays open.
    ''' </summary>
    Public Sub Modul_beenden()

        '==== Einstellung für "Buchen mit Assistent" -> Abschnitt: Allgemein
        GBoo_Assistent_Buchen = Check1.Checked

        ' Closing is only allowed while no calculation is running. Otherwise the form stays open
        ' and the user is asked to wait for the calculation to end, so nothing here cancels or
        ' waits on the calculation itself.
        If MBoo_Berechnung_laeuft = False Then
            Me.Close()
        Else
            ' Abbruch falls Berechnung noch läuft.
            Agenten_Speak("Buchen", "Es läuft noch eine Berechnung. Bitte auf das Berechnungsende warten.", True, True, AgentenSpeakIcons.None)
        End If
    End Sub


End Class
