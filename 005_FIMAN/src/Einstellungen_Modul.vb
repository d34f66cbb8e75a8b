''' <summary>
''' Exchange opening hours for the settings pages and the timed price downloads.
''' </summary>
Module Einstellungen_Modul

    ''' <summary>
    ''' Opens the editor of the exchange opening hours (Einstellungen Intraday/Internet/Anbieter).
    ''' </summary>
    Public Sub BoersenOeffnungszeiten_aufrufen()
        Aktien_Boersenzeiten.ShowDialog()
    End Sub

    ''' <summary>
    ''' Fills the combo box with the stored exchange opening hours, each item carrying its Nr,
    ''' and selects the one with Nr LInt_Nr.
    ''' </summary>
    Public Sub BoersenOeffnungszeiten_auflisten(Cbo As ComboBox, LInt_Nr As Integer)
        Cbo.Items.Clear()
        For Each LZeit As FIMANBoersenoeffnungszeit In FIMANBoersenoeffnungszeit.ReadListe(GSQLServer, GMandant)
            Dim LItem As New ObteNix.ListBoxItem(LZeit.Name, LZeit.Nr)
            Cbo.Items.Add(LItem)
            If LZeit.Nr = LInt_Nr Then Cbo.SelectedItem = LItem
        Next
    End Sub

    ''' <summary>Fills the combo box with the day counts 0 to 30 and shows LInt_Tage.</summary>
    Public Sub Tagezahl_auflisten(Cbo As ComboBox, LInt_Tage As Integer)
        Cbo.Items.Clear()
        For LInt_Nr As Integer = 0 To 30
            Cbo.Items.Add(LInt_Nr.ToString)
        Next
        Cbo.Text = LInt_Tage.ToString
    End Sub

    ''' <summary>
    ''' The opening-hours entry with number LInt_Nr (its Downloadzeit is the time after which a
    ''' provider's closing prices are fetched); Nothing when there is none.
    ''' </summary>
    Public Function BoersenschlussDownloadZeit_ermitteln(LInt_Nr As Integer) As FIMANBoersenoeffnungszeit
        Dim LZeit As New FIMANBoersenoeffnungszeit
        If LZeit.ReadNr(LInt_Nr, GSQLServer, GMandant) Then Return LZeit
        Return Nothing
    End Function

End Module
