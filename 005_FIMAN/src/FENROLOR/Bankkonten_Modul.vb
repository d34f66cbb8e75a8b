Imports FIMAN
Namespace Global.FENROLOR
Module Bankkonten_Modul

    ''' <summary>
    ''' Maps a ribbon choice to an action of the bank-account form; choices without a Case do
    ''' nothing.
    ''' </summary>
    Public Sub Bankkonten_Ribbon_Auswertung(LAus_Menue_Nummer As Auswahl)
        Select Case LAus_Menue_Nummer
            Case Auswahl.Programmstart
                Bankkonten_Verwalten_Form.Modul_beenden()

            Case Auswahl.Neueingabe
                Bankkonten_Verwalten_Form.Felder_loeschen()

            Case Auswahl.Neuanlegen
                Bankkonten_Verwalten_Form.Banken_hinzufuegen()

            Case Auswahl.Aendern
                Bankkonten_Verwalten_Form.Banken_aendern()

            Case Auswahl.Loeschen
                Bankkonten_Verwalten_Form.Banken_loeschen()

            Case Auswahl.Auflisten
                Bankkonten_Verwalten_Form.Banken_auflisten()

            Case Auswahl.Suchen
                ' CInt throws if a label does not hold a number; with no Try here the error
                ' reaches the caller.
                Konten_Info.KontenZeile = CInt(Bankkonten_Verwalten_Form.lblKontenZeile.Text)
                Konten_Info.KontenKlasse = CInt(Bankkonten_Verwalten_Form.lblKontenKlasse.Text)
                Konten_Info.Show()
                ' Set after Show so the opened info window stays above the other windows.
                Konten_Info.TopMost = True

            Case Auswahl.AnzeigeGrafik
                FIMANParameter.GEnu_KontoArt = KontoArt.AnzeigeGrafik
                KI.Chat_Eingabe("statistik")

            Case Auswahl.Werteingabe
                FIMAN_Professional.Neues_Konto_anlegen_aufrufen(False)

            Case Auswahl.Ausdrucken
                FIBU_Global.Noch_Nicht("Hier gibt es noch keinen Ausdruck")

            Case Auswahl.Hilfe_Assistent
                Bankkonten_Verwalten_Form.Hilfe_Assistent()

        End Select
    End Sub

End Module
End Namespace
