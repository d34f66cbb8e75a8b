Partial Module Termine_Modul

    ''' <summary>
    ''' Called by the appointment timer of the main window: shows the reminder (TerminAnzeige) of
    ''' every appointment whose reminder is on and due, unless its reminder is already open. Runs
    ''' only once a client is loaded.
    ''' </summary>
    Public Sub Termine_pruefen()
        If Not GBoo_ProgrammGeStartet Then Exit Sub
        Try
            For Each LTer_Termin As FIMANTermin In FIMANTermin.Liste(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                If LTer_Termin.Termin_Erinnerung AndAlso LTer_Termin.Erinnerungs_Datum.Date + LTer_Termin.Erinnerungs_Uhrzeit.TimeOfDay <= Now Then
                    Dim LBoo_offen As Boolean = False
                    For Each LFrm As Form In Application.OpenForms
                        If TypeOf LFrm Is TerminAnzeige AndAlso CType(LFrm, TerminAnzeige).Termine_Index = LTer_Termin.NR Then LBoo_offen = True
                    Next
                    If Not LBoo_offen Then
                        Termin_anzeigen(LTer_Termin.NR, LTer_Termin.Termin_Datum, LTer_Termin.Erinnerungs_Datum, LTer_Termin.Erinnerungs_Uhrzeit,
                                        LTer_Termin.Termin_Text1, LTer_Termin.Termin_Text2, LTer_Termin.Termin_Art)
                    End If
                End If
            Next
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Termine_pruefen", ex, ex.Message, True, True, False)
        End Try
    End Sub

End Module
