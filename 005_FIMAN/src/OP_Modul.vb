Module OP_Modul

    ''' <summary>
    ''' Fills entries 1 to 8 only; entry 0 is left unchanged.
    ''' </summary>
    Public Sub Mahntext_Grundeinstellung()


        Try

            '10    Das Mahntext Feld wird mit Standard - Texten befüllt        

            GStr_Mahntext(1) = "Sehr geehrte Damen und Herren,"
            GStr_Mahntext(2) = "Die unten aufgeführten Rechnungen sind bereits überfällig. Da auch wir unseren"
            ' Entries 3 and 4 split one hyphenated word, so they must stay adjacent and in this
            ' order.
            GStr_Mahntext(3) = "Verpflichtungen pünktlich nachkommen müssen, bitten wir Sie um umgehenden Aus-"
            GStr_Mahntext(4) = "gleich dieser Posten."
            GStr_Mahntext(5) = "Diese Aufstellung berücksichtigt Buchungen bis zum o. g. Datum."
            GStr_Mahntext(6) = "Sollten Sie die fälligen Beträge bereits angewiesen haben, so betrachten Sie "
            GStr_Mahntext(7) = "bitte dieses Schreiben als gegenstandslos."
            GStr_Mahntext(8) = "Mit freundlichen Grüßen"

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Mahntext_Grundeinstellung", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Public Function Verbindlichkeitskonto(ByVal LStr_Habenkonto As String) As String

        Dim LInt_Index As Integer
        Dim LInt_Anz As Integer
        Dim LStr_ArtLokal As String


        ' An empty string means no payables account. It is also the result when an error is
        ' caught.
        Verbindlichkeitskonto = ""

        Try

            For LInt_Index = 0 To 9
                ' There is no early exit, so all 10 x 331 entries are checked. If a number appears
                ' more than once, the last qualifying match wins.
                For LInt_Anz = 0 To 330
                    ' Both sides are trimmed, so padding on either number still matches.
                    If Trim(KontoDB(LInt_Anz, LInt_Index).Nummer) = Trim(LStr_Habenkonto) Then


                        ' Mai 2013 - wegen Gruppe 1 und 2
                        If GInt_Konten_Arten_Gruppe = 0 Then
                            ' Group 0 reads the simple classification and any other group reads
                            ' the complex one. The group also selects the column of the type
                            ' table.
                            LStr_ArtLokal = T_BilanzGliederung_Art(KontoDB(LInt_Anz, LInt_Index).Kontenart_Gliederung_einfach, GInt_Konten_Arten_Gruppe).ART2
                        Else
                            LStr_ArtLokal = T_BilanzGliederung_Art(KontoDB(LInt_Anz, LInt_Index).Kontenart_Gliederung_komplex, GInt_Konten_Arten_Gruppe).ART2
                        End If

                        ' Only these two type codes count as payables.
                        If LStr_ArtLokal = "00100" Or LStr_ArtLokal = "00101" Then
                            ' Returns the number as stored, untrimmed, not the argument.
                            Verbindlichkeitskonto = KontoDB(LInt_Anz, LInt_Index).Nummer
                        End If
                    End If
                Next
            Next


        Catch ex As Exception
            Fehler.Anzeige("ERROR", "OP_Modul/Verbindlichkeitskonto", ex, ex.Message, True, True, False)
        End Try

    End Function

    Public Function Forderungskonto(ByVal LStr_Sollkonto As String) As String

        Dim LInt_Index As Integer
        Dim LInt_Anz As Integer
        Dim LStr_ArtLokal As String


        Forderungskonto = ""

        Try

            For LInt_Index = 0 To 9
                For LInt_Anz = 0 To 330
                    If Trim(KontoDB(LInt_Anz, LInt_Index).Nummer) = Trim(LStr_Sollkonto) Then

                        ' Mai 2013 - wegen Gruppe 1 und 2
                        If GInt_Konten_Arten_Gruppe = 0 Then
                            LStr_ArtLokal = T_BilanzGliederung_Art(KontoDB(LInt_Anz, LInt_Index).Kontenart_Gliederung_einfach, GInt_Konten_Arten_Gruppe).ART2
                        Else
                            LStr_ArtLokal = T_BilanzGliederung_Art(KontoDB(LInt_Anz, LInt_Index).Kontenart_Gliederung_komplex, GInt_Konten_Arten_Gruppe).ART2
                        End If

                        ' Only these two type codes count as receivables. Any other type leaves
                        ' the result empty.
                        If LStr_ArtLokal = "00010" Or LStr_ArtLokal = "00011" Then
                            Forderungskonto = KontoDB(LInt_Anz, LInt_Index).Nummer
                        End If
                    End If
                Next
            Next

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "OP_Modul/Verbindlichkeitskonto", ex, ex.Message, True, True, False)
        End Try


    End Function

End Module
