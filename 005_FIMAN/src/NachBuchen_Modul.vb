''' <summary>
''' What a booking (Buchen_Eingabe, Überweisungen_buchen) does after its journal entry: the cost
''' distribution to an asset and the follow-up appointment.
''' </summary>
Module NachBuchen_Modul

    ''' <summary>
    ''' Books the amount to the chosen asset. Kostenart and Ausgabeart are the list positions of
    ''' FIBU_Modul.Kostenarten_auflisten: Kostenart 1 property (Immobilie), 2 vehicle (Fuhrpark);
    ''' Ausgabeart 1 purchase cost, 2 expense, 3 income. LInt_Objekt is the asset's number; with 0
    ''' (no assignment) in any of the three nothing is booked. The record counts as paid on LDat_Datum.
    ''' </summary>
    Public Sub Kostenverteilung_buchen(LInt_Kostenart As Integer, LInt_Objekt As Integer, LInt_Ausgabeart As Integer, LStr_Waehrung As String, LDat_Datum As Date,
                                       LStr_Text1 As String, LStr_Text2 As String, LStr_Text3 As String, LStr_Text4 As String, LStr_Text5 As String, LStr_Text6 As String,
                                       LDou_Betrag As Double, LInt_Adresse_Schluessel As Integer, LStr_Adresse As String)
        If LInt_Kostenart <= 0 Or LInt_Objekt <= 0 Or LInt_Ausgabeart <= 0 Then Exit Sub
        Dim LStr_Anmerkungen As String = Trim(Join({LStr_Text1, LStr_Text2, LStr_Text3, LStr_Text4, LStr_Text5, LStr_Text6}.Where(Function(t) Not String.IsNullOrWhiteSpace(t)).Select(Function(t) Trim(t)).ToArray(), " "))
        Dim LStr_Name As String = LeftS(If(LStr_Adresse, ""), 40)
        Dim LBoo_OK As Boolean = True
        Try
            Select Case LInt_Kostenart
                Case 1
                    Select Case LInt_Ausgabeart
                        Case 1
                            LBoo_OK = New FIMANImmobilienAnschaffungen With {.Nr_Immobilie = LInt_Objekt, .QUELLE = LStr_Name, .ANMERKUNGEN = LStr_Anmerkungen,
                                .AUSGABE = LDou_Betrag, .VERBINDLICHKEIT = LDou_Betrag, .GEZAHLTE_VERBINDLICHKEIT = LDou_Betrag, .RÜCKSTAND_VERBINDLICHKEIT = 0,
                                .DATUM_FORDERUNG = LDat_Datum, .DATUM_ZAHLUNGSAUSGANG = LDat_Datum, .KONTO_SOLL = "", .KONTO_HABEN = "",
                                .Waehrung = LStr_Waehrung, .Adresse_Schluessel = LInt_Adresse_Schluessel}.Add(GSQLServer, GMandant)
                        Case 2
                            LBoo_OK = New FIMANImmobilienAusgaben With {.Nr_Immobilie = LInt_Objekt, .QUELLE = LStr_Name, .ANMERKUNGEN = LStr_Anmerkungen,
                                .AUSGABE = LDou_Betrag, .VERBINDLICHKEIT = LDou_Betrag, .GEZAHLTE_VERBINDLICHKEIT = LDou_Betrag, .RÜCKSTAND_VERBINDLICHKEIT = 0,
                                .DATUM_FORDERUNG = LDat_Datum, .DATUM_ZAHLUNGSAUSGANG = LDat_Datum, .KONTO_SOLL = "", .KONTO_HABEN = "",
                                .Waehrung = LStr_Waehrung, .Adresse_Schluessel = LInt_Adresse_Schluessel}.Add(GSQLServer, GMandant)
                        Case 3
                            LBoo_OK = New FIMANImmobilienEinnahmen With {.Nr_Immobilie = LInt_Objekt, .MIETER = LStr_Name, .ANMERKUNGEN = LStr_Anmerkungen,
                                .MIETFORDERUNG = LDou_Betrag, .MIETEINGANG = LDou_Betrag, .MIETRÜCKSTAND = 0,
                                .DATUM_FORDERUNG = LDat_Datum, .DATUM_ZAHLUNGSEINGANG = LDat_Datum, .KONTO_SOLL = "", .KONTO_HABEN = "",
                                .Waehrung = LStr_Waehrung, .Adresse_Schluessel = LInt_Adresse_Schluessel}.Add(GSQLServer, GMandant)
                    End Select
                Case 2
                    Select Case LInt_Ausgabeart
                        Case 1
                            LBoo_OK = New FIMANFuhrparkAnschaffungen With {.Nr_Fuhrpark = LInt_Objekt, .Adresse = LStr_Name, .ANMERKUNGEN = LStr_Anmerkungen,
                                .AUSGABE = LDou_Betrag, .VERBINDLICHKEIT = LDou_Betrag, .GEZAHLTE_VERBINDLICHKEIT = LDou_Betrag, .RÜCKSTAND_VERBINDLICHKEIT = 0,
                                .DATUM_FORDERUNG = LDat_Datum, .DATUM_ZAHLUNGSAUSGANG = LDat_Datum, .KONTO_SOLL = "", .KONTO_HABEN = "",
                                .Waehrung = LStr_Waehrung, .Adresse_Schluessel = LInt_Adresse_Schluessel}.Add(GSQLServer, GMandant)
                        Case 2
                            LBoo_OK = New FIMANFuhrparkAusgaben With {.Nr_Fuhrpark = LInt_Objekt, .Adresse = LStr_Name, .ANMERKUNGEN = LStr_Anmerkungen,
                                .AUSGABE = LDou_Betrag, .VERBINDLICHKEIT = LDou_Betrag, .GEZAHLTE_VERBINDLICHKEIT = LDou_Betrag, .RÜCKSTAND_VERBINDLICHKEIT = 0,
                                .DATUM_FORDERUNG = LDat_Datum, .DATUM_ZAHLUNGSAUSGANG = LDat_Datum, .KONTO_SOLL = "", .KONTO_HABEN = "",
                                .Waehrung = LStr_Waehrung, .Adresse_Schluessel = LInt_Adresse_Schluessel}.Add(GSQLServer, GMandant)
                        Case 3
                            LBoo_OK = New FIMANFuhrparkEinnahmen With {.Nr_Fuhrpark = LInt_Objekt, .Adresse = LStr_Name, .ANMERKUNGEN = LStr_Anmerkungen,
                                .FORDERUNG = LDou_Betrag, .EINGANG = LDou_Betrag, .RÜCKSTAND = 0,
                                .DATUM_FORDERUNG = LDat_Datum, .DATUM_ZAHLUNGSEINGANG = LDat_Datum, .KONTO_SOLL = "", .KONTO_HABEN = "",
                                .Waehrung = LStr_Waehrung, .Adresse_Schluessel = LInt_Adresse_Schluessel}.Add(GSQLServer, GMandant)
                    End Select
            End Select
            If Not LBoo_OK Then Fehler.Anzeige("ERROR", "Kostenverteilung_buchen", "Die Kostenverteilung konnte nicht gespeichert werden", True, True, False)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Kostenverteilung_buchen", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Follow-up of a booking: with LBoo_TerminBuchen an appointment with reminder is made for
    ''' LDat_Termin (e.g. when an open item is due), from the journal entry's texts and voucher.
    ''' </summary>
    Public Sub NachBuchen_Optionen_durchfuehren(LJou_Daten As FIMANJournal, LDat_Termin As Date, LBoo_TerminBuchen As Boolean)
        If Not LBoo_TerminBuchen OrElse LJou_Daten Is Nothing Then Exit Sub
        Termine_hinzufuegen2(LDat_Termin, GDat_Standard_Uhrzeit,
                             Trim(LJou_Daten.Text1 & " " & LJou_Daten.Text2),
                             "Buchung:" & LJou_Daten.Beleg,
                             LDat_Termin, GDat_Standard_Uhrzeit, 0, True)
    End Sub

End Module
