Partial Public Class Buchen_EingabePrivat

    Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_Buchen")
    End Sub

    Sub Hilfe_Assistent()
        Dim Ass As New AssistentAllgemein
        Ass.ModulName = "Assistent für 'Buchen'"
        Ass.ModulVerwendung = "'Buchen' verwenden"
        Ass.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'Buchen'"
        Ass.Info = "Bitte geben Sie hier Schritt für Schritt Ihre Buchung ein: Art der Buchung, Konten, Betrag und Text. Unten sehen Sie die letzten Buchungen."
        Ass.OfflineHilfe = "OFFLINE_HILFE_Buchen"
        Ass.Show()
        Vordergrund(Ass, VordergrundArt.BringToFront)
        Hauptmenue_MDIForm_Refresh()
    End Sub
End Class
