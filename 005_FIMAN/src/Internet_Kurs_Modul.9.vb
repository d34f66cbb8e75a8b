Partial Module Internet_Kurs_Modul
#Region "Ariva"


    ''' <summary>
    ''' Parses one instrument page and appends at most one line. Returns 1 if a line was written,
    ''' otherwise 0. Failures in the price, code, time or symbol step are reported, and the function
    ''' carries on with the values gathered so far.
    ''' </summary>
    Function Ariva_de_Indexes_WerteSuchen(LStr_Filename As String, LStr_InhaltTabelle As String, LStr_VorgabeWaehrung As String, LStr_VorabeWKN As String, LStr_VorgabeISIN As String) As Integer
        Dim RInt_anzWerte As Integer = 0

        Try
            Dim LStr_Datum As String = ""
            Dim LStr_Kurs As String = ""
            Dim LStr_ISIN As String = ""
            Dim LStr_WKN As String = ""
            Dim LStr_Uhrzeit As String = ""
            Dim LStr_Name As String = ""
            Dim LStr_Waehrung As String = ""

            Dim RTyp_TagInhalt As TYPE_DEF_TAG
            Dim LStr_TagInhalt As String


            RTyp_TagInhalt = Tag_auslesen(1, LStr_InhaltTabelle, "<span itemprop=""name"">", "</span>")
            LStr_TagInhalt = RTyp_TagInhalt.RueckgabeWert

            ' Without a name the page is not parsed further and 0 is returned.
            If LStr_TagInhalt = "" Then Exit Try

            'Kurs
            Try
                Dim LDou_Kurs As Double = 0

                ' Removing the quotes around the content attribute lets the split on ">" separate
                ' the attribute value from the displayed text.
                LStr_Kurs = Tag_auslesen(1, LStr_InhaltTabelle, "<span itemprop=""price"" content=", "</span>").RueckgabeWert.Replace(Chr(34), "").Replace(vbLf, "").Replace(vbTab, "")
                Dim RArray_Kurs() As String = LStr_Kurs.Split(Char.Parse(">"))
                If RArray_Kurs.Length > 1 Then
                    Try
                        LStr_Kurs = RArray_Kurs(1)
                        ' Dots are removed before conversion and the first space-separated token
                        ' is used. For example, "1.234,56 EUR" becomes "1234,56".
                        LStr_Kurs = LStr_Kurs.Replace(".", "")
                        Dim RArray_Kurs2() As String = LStr_Kurs.Split(" ")
                        If RArray_Kurs2.Length > 0 Then
                            LDou_Kurs = ConvertToDouble(RArray_Kurs2(0))
                        End If

                        ' A price of zero or less becomes empty. That empty price stops the write
                        ' further down.
                        If LDou_Kurs > 0 Then
                            LStr_Kurs = LDou_Kurs.ToString
                        Else
                            LStr_Kurs = ""
                        End If

                    Catch ex As Exception
                        Fehler.Anzeige("Error", "Ariva_de_Indexes_WerteSuchen_Kurs2", ex, ex.Message, True, True, False)
                    End Try
                End If

            Catch ex As Exception
                Fehler.Anzeige("Error", "Ariva_de_Indexes_WerteSuchen_Kurs", ex, ex.Message, True, True, False)
            End Try

            'WKN
            Try
                LStr_WKN = Tag_auslesen(1, LStr_InhaltTabelle, "<div >WKN:", "</div>").RueckgabeWert
                If LStr_WKN = "" Then LStr_WKN = LStr_VorabeWKN
            Catch ex As Exception
                Fehler.Anzeige("Error", "Ariva_de_Indexes_WerteSuchen_WKN", ex, ex.Message, True, True, False)
            End Try
            'ISIN
            Try
                LStr_ISIN = Tag_auslesen(1, LStr_InhaltTabelle, "<div >ISIN:", "</div>").RueckgabeWert
                If LStr_ISIN = "" Then LStr_ISIN = LStr_VorgabeISIN
            Catch ex As Exception
                Fehler.Anzeige("Error", "Ariva_de_Indexes_WerteSuchen_ISIN", ex, ex.Message, True, True, False)
            End Try
            'Uhrzeit
            Try
                LStr_Uhrzeit = Tag_auslesen(1, LStr_InhaltTabelle, "<div class=""snapshotInfo right"">", "<span").RueckgabeWert.Replace(vbTab, "").Replace(vbLf, "").Replace(Chr(13), "").Replace(" ", "").Replace("Xetra", "").Replace("DBIndikationIndizes", "").Replace("Uhr", "").Replace("ARIVAIndikationIndizes", "").Replace("IndizesUS", "").Replace("IndizesNikkei", "").Replace("CustomizedundFocusIndizes", "").Replace("IndizesNasdaq", "").Replace("RBSIndikation", "").Replace("IndizesHangSeng", "").Replace("WeltIndizes", "").Replace("KAG", "").Replace("CoinMarketCap", "")

                ' Both positions are 1-based. For "x>12:34<", ">" is at 2 and "<" at 8, so
                ' Substring(2, 5) gives "12:34". If no "<" follows, the length is negative and the
                ' Zeit handler below takes over, leaving LStr_Datum empty.
                Dim LInt_inxStarten As Integer = InStr(1, LStr_Uhrzeit, ">")
                If LInt_inxStarten > 0 Then
                    Dim LInt_inxEnde As Integer = InStr(LInt_inxStarten, LStr_Uhrzeit, "<")
                    LStr_Uhrzeit = LStr_Uhrzeit.Substring(LInt_inxStarten, LInt_inxEnde - LInt_inxStarten - 1)
                End If

                If LStr_Uhrzeit.Length > 5 Then
                    Try
                        ' A colon at index 2 means hh:mm, so the quote is dated today. Dots at
                        ' indices 2 and 5 mean an 8-character date with no time.
                        If LStr_Uhrzeit.Substring(2, 1) = ":" Then
                            LStr_Uhrzeit = LStr_Uhrzeit.Substring(0, 5)
                            ' ToShortDateString uses the current culture, and Date.TryParse below
                            ' reads it back with the same culture, so the round trip matches.
                            LStr_Datum = Date.Now.ToShortDateString
                        ElseIf LStr_Uhrzeit.Substring(2, 1) = "." And LStr_Uhrzeit.Substring(5, 1) = "." Then
                            LStr_Datum = LStr_Uhrzeit.Substring(0, 8)
                            LStr_Uhrzeit = ""

                        ElseIf LStr_Uhrzeit.Substring(LStr_Uhrzeit.Length - 3, 3) = "KAG" Then
                            LStr_Datum = LStr_Uhrzeit.Substring(0, 8)
                            LStr_Uhrzeit = "00:00"
                        Else
                            LStr_Uhrzeit = ""
                            LStr_Datum = ""
                        End If
                    Catch ex As Exception
                        Fehler.Anzeige("Error", "Ariva_de_Indexes_WerteSuchen_Zeit2", ex, ex.Message, True, True, False)
                    End Try
                Else
                    Try
                        If LStr_Uhrzeit <> "" Then
                            ' Exactly five characters are treated as a time. Shorter non-empty
                            ' text becomes 00:00 with no date, so the row is dropped at the date
                            ' check.
                            If LStr_Uhrzeit.Length > 4 Then
                                If LStr_Uhrzeit.Substring(2, 1) = ":" Then
                                    LStr_Uhrzeit = LStr_Uhrzeit.Substring(0, 5)
                                    LStr_Datum = Date.Now.ToShortDateString
                                ElseIf LStr_Uhrzeit.Substring(LStr_Uhrzeit.Length - 3, 3) = "KAG" Then
                                    LStr_Datum = LStr_Uhrzeit.Substring(0, 8)
                                    LStr_Uhrzeit = "00:00"
                                Else
                                    LStr_Uhrzeit = ""
                                    LStr_Datum = ""
                                End If

                            Else
                                LStr_Uhrzeit = "00:00"
                                LStr_Datum = ""
                            End If
                        Else
                            LStr_Uhrzeit = ""
                            LStr_Datum = ""
                        End If
                    Catch ex As Exception
                        Fehler.Anzeige("Error", "Ariva_de_Indexes_WerteSuchen_Zeit3 (Uhrzeit:" & LStr_Uhrzeit & "/Datum:" & LStr_Datum & ")", ex, ex.Message, True, True, False)
                    End Try
                End If
            Catch ex As Exception
                Fehler.Anzeige("Error", "Ariva_de_Indexes_WerteSuchen_Zeit", ex, ex.Message, True, True, False)
            End Try

            ' This runs even when LStr_Datum is empty. The emptiness check below sees its result,
            ' not the raw value.
            LStr_Datum = Helper.DatumPruefen_Kursdownload(LStr_Datum)

            'Symbol 
            Try
                ' LStr_Name holds the productID text. The page's itemprop name is in
                ' LStr_TagInhalt, and both are exported.
                LStr_Name = Tag_auslesen(1, LStr_InhaltTabelle, Chr(34) & "productID" & Chr(34) & " >", "</span>").RueckgabeWert
                ' An empty currency argument marks the line as an index with "INX".
                If LStr_VorgabeWaehrung = "" Then
                    LStr_Waehrung = "INX"
                Else
                    LStr_Waehrung = LStr_VorgabeWaehrung
                End If

            Catch ex As Exception
                Fehler.Anzeige("Error", "Ariva_de_Indexes_WerteSuchen_Symbol", ex, ex.Message, True, True, False)
            End Try

            'Anzeige
            Try
                If Helper.Trim(LStr_TagInhalt) <> "" Then
                    If Helper.Trim(LStr_Kurs) <> "" Then
                        If Helper.Trim(LStr_Datum) <> "" Then
                            'Werte vorhanden: Variablen jetzt befüllen
                            'Jetzt wird gepreuft, dass Datum nicht älter als 5 Tage
                            Dim LDte_Datum As Date
                            If Date.TryParse(LStr_Datum, LDte_Datum) = True Then
                                ' This is the same as LDte_Datum >= Now.AddDays(-5), including the
                                ' time of day. At 10:00, a date parsed as midnight five days back
                                ' fails, while four days back passes. Dates in the future always
                                ' pass.
                                If LDte_Datum.AddDays(-10) >= Now.AddDays(-15) Then ' Datum nicht älter als 5 Tage
                                    'Datum passt, Auswertung weitermachen
                                    'zu viele Werte entfernen 
                                    Dim LStr_text As String = LStr_Datum & ";" & LStr_Uhrzeit & ";" & LStr_TagInhalt & ";" & LStr_WKN & ";" & LStr_ISIN & ";" & LStr_Name & ";" & LStr_Kurs & ";" & LStr_Waehrung

                                    ' Removing CR and LF keeps one record on one line. Fields are
                                    ' not quoted, so a ";" inside a value would add a column for
                                    ' the importer.
                                    LStr_text = Help.HTML_Wandler(LStr_text).Replace(vbLf, "").Replace(vbCr, "")
                                    ' AppendAllText creates the file if it does not exist and
                                    ' opens and closes it for every line.
                                    IO.File.AppendAllText(LStr_Filename, LStr_text & Environment.NewLine)
                                    RInt_anzWerte += 1
                                End If
                            End If
                        End If
                    End If
                End If
            Catch ex As Exception
                Fehler.Anzeige("Error", "Ariva_de_Indexes_WerteSuchen_pruefen", ex, ex.Message, True, True, False)
            End Try

        Catch ex As Exception
            Fehler.Anzeige("Error", "Ariva_de_Indexes_WerteSuchen", ex, ex.Message, True, True, False)
        End Try
        Ariva_de_Indexes_WerteSuchen = RInt_anzWerte
    End Function

    ''' <summary>
    ''' Walks the table rows and appends one line per row that has a name, bid size and a date from
    ''' the last five days. Returns the number of lines written. LInt_SuchPosition must be 1 or
    ''' more.
    ''' </summary>
    Function BoerseFrankfurt_de_WerteSuchen(ByVal LStr_Filename As String, ByVal LStr_InhaltTabelle As String, LInt_SuchPosition As Integer) As Integer
        Dim RInt_anzWerte As Integer = 0
        Dim LStr_ListeZeileTAG As String = "<tr>"
        Dim LStr_ListeZeileTAGEnde As String = "</tr>"
        Dim RTyp_TagInhalt As TYPE_DEF_TAG
        Dim LInt_SuchPosEnde As Integer

        ' InStr throws for a start below 1. This call is outside the Try, so that exception
        ' reaches the caller. Searching the upper-case copy makes the match case-insensitive. The
        ' slice below is still taken from the original text at the same positions.
        LInt_SuchPosition = InStr(LInt_SuchPosition, LStr_InhaltTabelle.ToUpper, LStr_ListeZeileTAG.ToUpper)

        ' An exception in any row other than the slice ends the whole loop. Lines already appended
        ' stay in the file.
        Try
            Do While LInt_SuchPosition > 0
                LInt_SuchPosEnde = InStr(LInt_SuchPosition + 1, LStr_InhaltTabelle.ToUpper, LStr_ListeZeileTAGEnde.ToUpper)

                Dim LStr_Zeile As String = ""
                If LInt_SuchPosEnde > 0 Then


                    'Kompletten Block rauslesen

                    Try
                        ' With 1-based InStr positions and a 0-based Substring, the block starts
                        ' right after the "<" of the row tag and ends with the "</t" of the
                        ' closing tag. For example, start 10 and end 50 give Substring(10, 42).
                        LStr_Zeile = LStr_InhaltTabelle.Substring(LInt_SuchPosition, LInt_SuchPosEnde - LInt_SuchPosition + 2).Replace("&nbsp;", "").Replace(vbCrLf, "")
                    Catch ex As Exception
                        Fehler.Anzeige("Error", "Finanzpartner_de_WerteSuchen2", ex, ex.Message, True, True, False)
                    End Try

                    'Namen
                    RTyp_TagInhalt = Tag_auslesen(1, LStr_Zeile, "title=", "</a")
                    Dim LStr_Name As String = Help.HTML_Wandler(RTyp_TagInhalt.RueckgabeWert.Replace(vbCrLf, "").Replace("<", "").Replace(">", ""))

                    Dim LInt_StartPosName As Integer
                    Dim LInt_EndPosName As Integer

                    LInt_StartPosName = InStr(LStr_Name, Chr(34))
                    LInt_EndPosName = InStr(LInt_StartPosName + 1, LStr_Name, Chr(34))
                    ' Keeps only the text after the second quote, which drops the quoted title
                    ' attribute. For example, "Foo" Foo becomes " Foo". If there is no quote, the
                    ' whole string is kept, because Substring(0, Length) is used.
                    LStr_Name = LStr_Name.Substring(LInt_EndPosName, LStr_Name.Length - LInt_EndPosName)

                    'Bid
                    RTyp_TagInhalt = Tag_auslesen(RTyp_TagInhalt.NeuePosition, LStr_Zeile, "<br />", "</td>")
                    Dim LStr_Bid As String = Help.HTML_Wandler(RTyp_TagInhalt.RueckgabeWert)
                    'Bidsize
                    RTyp_TagInhalt = Tag_auslesen(RTyp_TagInhalt.NeuePosition, LStr_Zeile, "<td class=""text-right"">", "<br />")
                    Dim LStr_BidSize As String = Help.HTML_Wandler(RTyp_TagInhalt.RueckgabeWert)
                    'Ask
                    RTyp_TagInhalt = Tag_auslesen(RTyp_TagInhalt.NeuePosition - 6, LStr_Zeile, "<br />", "</td>")
                    Dim LStr_Ask As String = Help.HTML_Wandler(RTyp_TagInhalt.RueckgabeWert)
                    'Asksize
                    RTyp_TagInhalt = Tag_auslesen(RTyp_TagInhalt.NeuePosition + 1, LStr_Zeile, "<td class=""text-right"">", "<br />")
                    Dim LStr_AskSize As String = Help.HTML_Wandler(RTyp_TagInhalt.RueckgabeWert)
                    'Time
                    RTyp_TagInhalt = Tag_auslesen(RTyp_TagInhalt.NeuePosition - 6, LStr_Zeile, "<br />", "</td>")
                    Dim LStr_Time As String = Help.HTML_Wandler(RTyp_TagInhalt.RueckgabeWert)
                    'Price
                    RTyp_TagInhalt = Tag_auslesen(RTyp_TagInhalt.NeuePosition, LStr_Zeile, "<td class=""text-right"">", "</span>")
                    Dim LStr_Price As String = Help.HTML_Wandler(RTyp_TagInhalt.RueckgabeWert)

                    'Change abs.
                    RTyp_TagInhalt = Tag_auslesen(RTyp_TagInhalt.NeuePosition, LStr_Zeile, "<span class=", "</td>")
                    Dim LStr_ChangeAbs As String = Help.HTML_Wandler(RTyp_TagInhalt.RueckgabeWert)
                    'Change %
                    RTyp_TagInhalt = Tag_auslesen(RTyp_TagInhalt.NeuePosition, LStr_Zeile, "<td class=""text-right"">", "</td>")
                    Dim LStr_ChangeProz As String = Help.HTML_Wandler(RTyp_TagInhalt.RueckgabeWert)

                    'Volumen
                    RTyp_TagInhalt = Tag_auslesen(RTyp_TagInhalt.NeuePosition, LStr_Zeile, "<td class=""text-right"">", "</td>")
                    Dim LStr_Volumen As String = Help.HTML_Wandler(RTyp_TagInhalt.RueckgabeWert)

                    'Umsatz
                    RTyp_TagInhalt = Tag_auslesen(RTyp_TagInhalt.NeuePosition, LStr_Zeile, "<td class=""text-right"">", "</td>")
                    Dim LStr_Umsatz As String = Help.HTML_Wandler(RTyp_TagInhalt.RueckgabeWert)

                    'Zeit
                    RTyp_TagInhalt = Tag_auslesen(RTyp_TagInhalt.NeuePosition, LStr_Zeile, "<td class=""text-right"">", "<br />")
                    Dim LStr_Zeit As String = Help.HTML_Wandler(RTyp_TagInhalt.RueckgabeWert)

                    'Datum
                    RTyp_TagInhalt = Tag_auslesen(RTyp_TagInhalt.NeuePosition - 6, LStr_Zeile, "<br />", "</td>")
                    Dim LStr_Datum As String = Help.HTML_Wandler(Helper.Trim(RTyp_TagInhalt.RueckgabeWert))
                    'Datum prüfen, und ggf. korrigieren ab 0900 <12:00 = Heute, ab 12 bis 24 Uhr = gestern
                    LStr_Datum = Helper.DatumPruefen_Kursdownload(LStr_Datum)

                    'Währung:
                    Dim LStr_Waehrung As String = "EUR"


                    'Anzeige
                    If Helper.Trim(LStr_Name) <> "" Then
                        ' A row counts as complete when it has a bid size; the price is not
                        ' checked.
                        If Helper.Trim(LStr_BidSize) <> "" Then
                            If Helper.Trim(LStr_Datum) <> "" Then
                                'Werte vorhanden: Variablen jetzt befüllen
                                'Jetzt wird gepreuft, dass Datum nicht älter als 5 Tage
                                Dim LDte_Datum As Date
                                If Date.TryParse(LStr_Datum, LDte_Datum) = True Then
                                    If LDte_Datum.AddDays(-10) >= Now.AddDays(-15) Then ' Datum nicht älter als 5 Tage
                                        'Datum passt, Auswertung weitermachen
                                        'zu viele Werte entfernen 
                                        Dim LStr_text As String = LStr_Name & ";" & LStr_Bid & ";" & LStr_BidSize & ";" & LStr_Ask & ";" & LStr_Time & ";" & LStr_AskSize & ";" & LStr_Datum & ";" & LStr_Zeit & ";" & LStr_Waehrung & ";"
                                        LStr_text = Help.HTML_Wandler(LStr_text).Replace(vbLf, "").Replace(vbCr, "")
                                        IO.File.AppendAllText(LStr_Filename, LStr_text & Environment.NewLine)
                                        RInt_anzWerte += 1
                                    End If
                                End If
                            End If
                        End If
                    End If
                Else
                    Exit Do
                End If
                ' Later blocks run from one "</tr>" to the next, not from a row tag, so text
                ' between rows is part of each block. The loop ends at the first position with no
                ' further "</tr>".
                LInt_SuchPosition = LInt_SuchPosEnde
            Loop

        Catch ex As Exception
            Fehler.Anzeige("Error", "Finanznachrichten_de_WerteSuchen", ex, ex.Message, True, True, False)
        End Try
        BoerseFrankfurt_de_WerteSuchen = RInt_anzWerte
    End Function


#End Region

#Region "Finanznachricten"
    ''' <summary>
    ''' Same row walk as the Frankfurt parser, but it writes through PrintLine to a file number that
    ''' the caller has opened. Returns the number of lines written.
    ''' </summary>
    Function Finanznachrichten_de_WerteSuchen(ByVal LInt_Dateinummer_Export As Integer, ByVal LStr_InhaltTabelle As String, LInt_SuchPosition As Integer) As Integer
        Dim RInt_anzWerte As Integer = 0
        Dim LStr_ListeZeileTAG As String = "<tr class="
        Dim LStr_ListeZeileTAGEnde As String = "</tr>"
        Dim RTyp_TagInhalt As TYPE_DEF_TAG
        Dim LInt_SuchPosEnde As Integer

        Try
            LInt_SuchPosition = InStr(LInt_SuchPosition, LStr_InhaltTabelle.ToUpper, LStr_ListeZeileTAG.ToUpper)
            Wait(1)
            Do While LInt_SuchPosition > 0
                LInt_SuchPosEnde = InStr(LInt_SuchPosition + 1, LStr_InhaltTabelle.ToUpper, LStr_ListeZeileTAGEnde.ToUpper)

                Dim LStr_Zeile As String = ""
                If LInt_SuchPosEnde > 0 Then


                    'Kompletten Block rauslesen

                    Try
                        LStr_Zeile = LStr_InhaltTabelle.Substring(LInt_SuchPosition, LInt_SuchPosEnde - LInt_SuchPosition + 2).Replace("&nbsp;", "").Replace(vbCrLf, "")
                    Catch ex As Exception
                        Fehler.Anzeige("Error", "Finanzpartner_de_WerteSuchen2", ex, ex.Message, True, True, False)
                    End Try

                    'Namen
                    RTyp_TagInhalt = Tag_auslesen(1, LStr_Zeile, "class=""fnAktie"" >", "</a")
                    Dim LStr_Name As String = Help.HTML_Wandler(RTyp_TagInhalt.RueckgabeWert.Replace(vbCrLf, "").Replace("<", "").Replace(">", ""))
                    'Bid
                    RTyp_TagInhalt = Tag_auslesen(RTyp_TagInhalt.NeuePosition, LStr_Zeile, "</b><br />", "</td>")
                    Dim LStr_Bid As String = Help.HTML_Wandler(RTyp_TagInhalt.RueckgabeWert)
                    'Price
                    RTyp_TagInhalt = Tag_auslesen(RTyp_TagInhalt.NeuePosition - 4, LStr_Zeile, "data-field=""Rate"" class=""signalr"">", "</div>")
                    Dim LStr_Price As String = Help.HTML_Wandler(RTyp_TagInhalt.RueckgabeWert)

                    'Datum
                    RTyp_TagInhalt = Tag_auslesen(RTyp_TagInhalt.NeuePosition - 4, LStr_Zeile, "data-field=""Date_SmallTimeComponent"" data-noflash=""true"">", "</div>")
                    Dim LStr_Datum As String = Help.HTML_Wandler(Helper.Trim(RTyp_TagInhalt.RueckgabeWert))
                    ' A colon means the cell holds only a time, so the quote is dated today.
                    ' Otherwise a text with a dot gets the current four-digit year appended, so
                    ' "14.03." becomes "14.03." followed by the year.
                    If LStr_Datum.IndexOf(":") >= 0 Then
                        LStr_Datum = Now.ToShortDateString
                    Else
                        If LStr_Datum.IndexOf(".") >= 0 Then
                            LStr_Datum &= Format(Now, "yyyy")
                        End If
                    End If


                    'Datum prüfen, und ggf. korrigieren ab 0900 <12:00 = Heute, ab 12 bis 24 Uhr = gestern
                    LStr_Datum = Helper.DatumPruefen_Kursdownload(LStr_Datum)

                    'Währung:
                    Dim LStr_Waehrung As String = "EUR"


                    'Anzeige
                    If Helper.Trim(LStr_Name) <> "" Then
                        If Helper.Trim(LStr_Price) <> "" Then
                            If Helper.Trim(LStr_Datum) <> "" Then
                                'Werte vorhanden: Variablen jetzt befüllen
                                'Jetzt wird gepreuft, dass Datum nicht älter als 5 Tage
                                Dim LDte_Datum As Date
                                If Date.TryParse(LStr_Datum, LDte_Datum) = True Then
                                    If LDte_Datum.AddDays(-10) >= Now.AddDays(-15) Then ' Datum nicht älter als 5 Tage
                                        'Datum passt, Auswertung weitermachen
                                        'zu viele Werte entfernen 
                                        Dim LStr_text As String = LStr_Name & ";" & LStr_Bid & ";" & LStr_Price & ";" & LStr_Datum & ";" & LStr_Waehrung & ";"
                                        LStr_text = Help.HTML_Wandler(LStr_text).Replace(vbLf, "").Replace(vbCr, "")
                                        ' LInt_Dateinummer_Export must be open for writing. If it
                                        ' is not, PrintLine throws and the outer handler ends the
                                        ' loop.
                                        PrintLine(LInt_Dateinummer_Export, LStr_text)
                                        RInt_anzWerte += 1
                                    End If
                                End If
                            End If
                        End If
                    End If
                Else
                    Exit Do
                End If
                LInt_SuchPosition = LInt_SuchPosEnde
            Loop

        Catch ex As Exception
            Fehler.Anzeige("Error", "Finanznachrichten_de_WerteSuchen", ex, ex.Message, True, True, False)
        End Try
        Finanznachrichten_de_WerteSuchen = RInt_anzWerte
    End Function


#End Region

    ''' <summary>
    ''' Parses one table row per call. It looks for LStr_ListeZeileTAG from LInt_SuchPosition, skips
    ''' that match and parses the next occurrence of the tag. The return value is not a count: it is
    ''' the 1-based position of the row that was parsed, or 0 if no such row exists. Passing it back
    ''' as LInt_SuchPosition makes the next call parse the following row. At most one line is
    ''' appended per call, and only when a name was recognised.
    ''' </summary>
    Function Aktien_Boerse_de_WerteSuchen(LStr_Filename As String, ByVal LStr_Datum As String, ByVal LStr_InhaltTabelle As String, ByVal LStr_ListeZeileTAG As String, LInt_SuchPosition As Integer) As Integer
        Dim RInt_anzWerte As Integer = 0

        Dim LStr_Trennzeichen As String = ";"
        Dim LStr_Anfuehrung As String = """"

        '<tr id="63742"
        '<tr class="row-bordered" id="63742" stockId="999999142">
        '<td  data-sort-value="37" class="d1">
        '<a href="/kurse/dax-30/analysen.html?stockId=999999142" hreflang="de-de" title="Analysen DAX-30">
        '</a>
        '</td>
        '<td data-sort-value="Euro Stoxx 50">
        '<a href="/kurse/euro-stoxx-50/kurse.html?stockId=999999141" hreflang="de-de" title="Euro Stoxx 50 (EURO STOXX 50)">
        '<div Class="tablesorter  " data-timestamp=" ">
        'Euro Stoxx 50 </div> </a> (&nbsp;</td>
        '<td ) Euro Stoxx 50 </td> <td)>Euro Stoxx 50</td>
        '<td data-sort-value="INDEX">INDEX</td>
        '<td class="text-right" data-sort-value="4.765,53">4.765,53</td>
        '<td data-stockid="999999141" class="text-right" data-notation="" data-sort-value="4.765,53">4.765,53</td>
        '<td class="text-right" data-stockid="999999141" style="padding:10" data-sort-value=" "> </td>
        '<td class="text-right text-strong" style="padding:10" data-sort-value="0,06"> 0,06
        '<td class="text-right text-strong" style="padding:10" data-sort-value="0,06">0,06
        '<td class="text-right" style="padding:10" data-sort-value="0,00">0,00</td>
        '<td class="text-center" data-sort-value="00057">00057</td>
        '<td class="text-right" data-sort-value="1,1255">1,1255</td>
        '<td class="text-right" data-sort-value="66">66</td>
        '<td class="text-center " data-sort-value="16:04:30"> 16:04:30 </td>
        '<td class="text-center  text-strong " data-sort-value="0,01">0,01</td></tr>

        Dim LStr_Name As String = ""
        Dim LStr_Id As String = ""
        Dim LStr_Kurs_PKt As String = ""
        Dim LStr_Kurs_Aktuell As String = ""
        Dim LStr_Zeit As String = ""
        Dim LStr_snapshotisin_Wert As String = ""
        Dim LStr_Volumen As String = ""
        Dim LStr_Markplatzvolumen_EUR As String = ""
        Dim LStr_Datum_Kurs As String = ""
        Dim LStr_Kurs_Prozent As String = ""
        Dim LStr_Close_PKt As String = ""
        Dim LStr_Symbol As String = ""
        Dim LStr_ISIN As String = ""
        Dim LStr_WKN As String = ""


        Dim LStr_Waherung As String = "EUR"

        ' Unlike the other parsers this search is case-sensitive, so LStr_ListeZeileTAG must match
        ' the page's spelling exactly.
        LInt_SuchPosition = InStr(LInt_SuchPosition, LStr_InhaltTabelle, LStr_ListeZeileTAG)
        ' LStr_Anfuehrung and the position searched here have no effect on the result.
        Dim LInt_InxStartTag As Integer = InStr(LInt_SuchPosition + LStr_ListeZeileTAG.Length + 1, LStr_InhaltTabelle, LStr_Anfuehrung)

        If LInt_SuchPosition > 0 Then
            ' The two steps together move the position by exactly the tag length, so the search on
            ' the next line finds the next row, not the one just matched.
            LInt_SuchPosition += LStr_ListeZeileTAG.Length - 1
            LInt_SuchPosition += 1
            Try
                Dim LStr_snapshotisin As String
                If LInt_SuchPosition > 0 Then
                    Dim LInt_NaechsteZeileAnfang As Integer = InStr(LInt_SuchPosition, LStr_InhaltTabelle, LStr_ListeZeileTAG)
                    If LInt_NaechsteZeileAnfang > 0 Then
                        ' InStr is 1-based and Substring 0-based. For a row found at position 101,
                        ' Substring(99) starts one character before the "<" of the tag.
                        Dim LStr_Inhalt As String = LStr_InhaltTabelle.Substring(LInt_NaechsteZeileAnfang - 2)

                        Dim RTyp_TagInhalt As TYPE_DEF_TAG = TD_auslesen(LStr_Inhalt, "<tr id=""", ">", "</tr>")
                        Dim LTyp_Regex_Element As New System.Text.RegularExpressions.Regex("<tr class=""row-bordered"" id=[^" & """" & "]* ")
                        ' This is the id attribute of the row, read up to the stockId attribute.
                        ' It is exported as the third column.
                        LStr_snapshotisin = TD_auslesen(LStr_Inhalt, "<tr class=""row-bordered"" id=", "", """" & " stockId=""").RueckgabeWert

                        Dim LTyp_Regex_XML As New System.Text.RegularExpressions.Regex("(<[^>]*>)")

                        Dim LStr_AlleWerte As String = RTyp_TagInhalt.RueckgabeWert
                        LStr_AlleWerte = LStr_AlleWerte.Replace("<div Class=""tablesorter  """, LStr_Trennzeichen)
                        LStr_AlleWerte = LStr_AlleWerte.Replace("<div Class=""tablesorter N """, LStr_Trennzeichen)
                        LStr_AlleWerte = LStr_AlleWerte.Replace("<div Class=""tablesorter green """, LStr_Trennzeichen)


                        LStr_AlleWerte = Help.HTML_Wandler(LStr_AlleWerte)

                        ' ToUpper runs before the tag regex, and the attribute regexes below only
                        ' match upper-case names like CLASS=. The text must therefore stay upper
                        ' case until those regexes have run.
                        LStr_AlleWerte = LTyp_Regex_XML.Replace(LStr_AlleWerte.ToUpper, "")

                        ' Removes attribute fragments left behind when a tag was cut open by the
                        ' separator replacements above, e.g. CLASS="D1" >. [A-Z]+ does not include
                        ' "-", so in DATA-SORT-VALUE="37" > only VALUE="37" > is matched.
                        Dim LTyp_Regex_Attributes As New System.Text.RegularExpressions.Regex("([A-Z]+="")\w+""* >")
                        Dim LStr_test_1 As String = LTyp_Regex_Attributes.Replace(LStr_AlleWerte.ToUpper, "")
                        ' Removes two-attribute fragments such as CLASS="D1" TITLE="ANALYSEN
                        ' DAX-30">. The second value may only contain the listed letters, digits,
                        ' umlauts and punctuation. Anything else leaves the fragment in place and
                        ' changes the field count.
                        LTyp_Regex_Attributes = New System.Text.RegularExpressions.Regex("([A-Z]+="")\w+"" ([A-Z]+)=""([A-Z-\d. ÜÄÖß()+&É'ËÓ]+)"">")

                        LStr_test_1 = LTyp_Regex_Attributes.Replace(LStr_test_1.ToUpper, "")
                        LStr_AlleWerte = LStr_test_1
                        LStr_AlleWerte = LStr_AlleWerte.Replace(vbLf, LStr_Trennzeichen)
                        ' The run of 30 spaces must become a separator before single spaces are
                        ' removed on the next line. Otherwise the gaps between columns would
                        ' vanish and neighbouring values would merge into one field.
                        LStr_AlleWerte = LStr_AlleWerte.Replace("                              ", LStr_Trennzeichen)
                        ' From here on every value has no spaces at all and, after the ToUpper
                        ' above, is upper case. For example, a name like "Euro Stoxx 50" ends up
                        ' as "EUROSTOXX50" in the export.
                        LStr_AlleWerte = LStr_AlleWerte.Replace(" ", "")
                        If InStr(1, LStr_AlleWerte, LStr_Trennzeichen) > 0 Then
                            Dim LStr_Array As String() = LStr_AlleWerte.Split(LStr_Trennzeichen)

                            ' The field count is the only way the row layout is recognised. Each
                            ' Case fixes the array indices for one layout. In the 29, 56, 70 and
                            ' 113 layouts the values sit at every 2nd, 4th, 5th and 8th slot, with
                            ' empty slots in between. Any change to the clean-up steps above
                            ' changes these counts and silently moves values into the wrong
                            ' variables.
                            Select Case LStr_Array.Length
                                ' Counts of 3 and 5 carry no usable values. The empty name means
                                ' no line is written for them.
                                Case = 3
                                    LStr_Name = ""
                                    LStr_Zeit = ""
                                    LStr_ISIN = ""
                                Case = 5
                                    LStr_Name = ""

                                    LStr_Zeit = ""
                                    LStr_ISIN = ""
                                Case = 29
                                    LStr_Name = Helper.Trim(LStr_Array(2))
                                    LStr_Kurs_PKt = LStr_Array(4)
                                    LStr_Kurs_Aktuell = LStr_Array(6)
                                    LStr_Zeit = LStr_Array(8)
                                    LStr_snapshotisin_Wert = LStr_Array(10)
                                    LStr_Volumen = LStr_Array(12)
                                    LStr_Markplatzvolumen_EUR = LStr_Array(14)
                                    LStr_Datum_Kurs = LStr_Array(16)
                                    LStr_Kurs_Prozent = LStr_Array(18)
                                    LStr_Close_PKt = LStr_Array(20).Replace(".", "")
                                    LStr_Symbol = LStr_Array(22)
                                    LStr_ISIN = LStr_Array(24)
                                    LStr_WKN = LStr_Array(26)

                                Case = 23
                                    LStr_Name = Helper.Trim(LStr_Array(2))
                                    LStr_Zeit = LStr_Array(7)
                                    LStr_Close_PKt = LStr_Array(14).Replace(".", "")
                                    LStr_Symbol = LStr_Array(16)
                                    LStr_ISIN = LStr_Array(18)
                                    LStr_WKN = LStr_Array(20)

                                Case = 21
                                    LStr_Name = Helper.Trim(LStr_Array(2))
                                    LStr_Zeit = LStr_Array(8)
                                    LStr_Symbol = LStr_Array(14)
                                    LStr_ISIN = LStr_Array(16)
                                    LStr_WKN = LStr_Array(18)
                                Case = 17
                                    LStr_Name = Helper.Trim(LStr_Array(2))
                                    LStr_Id = LStr_Array(3)
                                    LStr_Kurs_PKt = LStr_Array(4)
                                    LStr_Kurs_Aktuell = LStr_Array(5)
                                    LStr_Zeit = LStr_Array(6)
                                    LStr_snapshotisin_Wert = LStr_Array(7)
                                    LStr_Volumen = LStr_Array(8)
                                    LStr_Markplatzvolumen_EUR = LStr_Array(9)
                                    LStr_Datum_Kurs = LStr_Array(10)
                                    LStr_Kurs_Prozent = LStr_Array(11)
                                    LStr_Close_PKt = LStr_Array(12).Replace(".", "")
                                    LStr_Symbol = LStr_Array(13)
                                    LStr_ISIN = LStr_Array(14)
                                    LStr_WKN = LStr_Array(15)
                                Case = 16
                                    LStr_Name = Helper.Trim(LStr_Array(2))
                                    LStr_Kurs_PKt = LStr_Array(3)
                                    LStr_Kurs_Aktuell = LStr_Array(4)
                                    LStr_Zeit = LStr_Array(5)
                                    LStr_snapshotisin_Wert = LStr_Array(6)
                                    LStr_Volumen = LStr_Array(7)
                                    LStr_Markplatzvolumen_EUR = LStr_Array(8)
                                    LStr_Datum_Kurs = LStr_Array(9)
                                    LStr_Kurs_Prozent = LStr_Array(10)
                                    LStr_Close_PKt = LStr_Array(11).Replace(".", "")
                                    LStr_Symbol = LStr_Array(12)
                                    LStr_ISIN = LStr_Array(13)
                                    LStr_WKN = LStr_Array(14)
                                Case = 15
                                    LStr_Name = Helper.Trim(LStr_Array(2))
                                    LStr_Kurs_PKt = LStr_Array(3)
                                    LStr_Kurs_Aktuell = LStr_Array(4)
                                    LStr_Zeit = LStr_Array(5)
                                    LStr_snapshotisin_Wert = LStr_Array(6)
                                    LStr_Volumen = LStr_Array(7)
                                    LStr_Markplatzvolumen_EUR = LStr_Array(8)
                                    LStr_Datum_Kurs = LStr_Array(9)
                                    LStr_Kurs_Prozent = LStr_Array(10)
                                    LStr_Close_PKt = LStr_Array(11).Replace(".", "")
                                    LStr_Symbol = LStr_Array(12)
                                    LStr_ISIN = LStr_Array(13)
                                    LStr_WKN = LStr_Array(14)
                                Case = 14
                                    LStr_Name = Helper.Trim(LStr_Array(1))
                                    LStr_Kurs_PKt = LStr_Array(2)
                                    LStr_Kurs_Aktuell = LStr_Array(3)
                                    LStr_Zeit = LStr_Array(4)
                                    LStr_snapshotisin_Wert = LStr_Array(5)
                                    LStr_Volumen = LStr_Array(6)
                                    LStr_Markplatzvolumen_EUR = LStr_Array(7)
                                    LStr_Datum_Kurs = LStr_Array(8)
                                    LStr_Kurs_Prozent = LStr_Array(9)
                                    LStr_Close_PKt = LStr_Array(10).Replace(".", "")
                                    LStr_Symbol = LStr_Array(11)
                                    LStr_ISIN = LStr_Array(12)
                                    LStr_WKN = LStr_Array(13)
                                Case = 13
                                    LStr_Name = Helper.Trim(LStr_Array(1))
                                    LStr_Kurs_PKt = LStr_Array(2)
                                    LStr_Kurs_Aktuell = LStr_Array(3)
                                    LStr_Zeit = LStr_Array(4)
                                    LStr_snapshotisin_Wert = LStr_Array(5)
                                    LStr_Volumen = LStr_Array(6)
                                    LStr_Markplatzvolumen_EUR = LStr_Array(7)
                                    LStr_Datum_Kurs = LStr_Array(8)
                                    LStr_Kurs_Prozent = LStr_Array(9)
                                    LStr_Symbol = LStr_Array(10)
                                    LStr_ISIN = LStr_Array(11)
                                    LStr_WKN = LStr_Array(12)

                                Case = 12
                                    LStr_Name = Helper.Trim(LStr_Array(2))
                                    LStr_Kurs_PKt = LStr_Array(3)
                                    LStr_Kurs_Aktuell = LStr_Array(4)
                                    LStr_Zeit = LStr_Array(5)
                                    LStr_snapshotisin_Wert = LStr_Array(6)
                                    LStr_Volumen = LStr_Array(7)
                                    LStr_ISIN = LStr_Array(10)
                                    LStr_WKN = LStr_Array(11)
                                Case = 11
                                    LStr_Name = Helper.Trim(LStr_Array(1))
                                    LStr_Zeit = LStr_Array(2)
                                    LStr_snapshotisin_Wert = LStr_Array(3)
                                    LStr_Volumen = LStr_Array(4)
                                    LStr_Markplatzvolumen_EUR = LStr_Array(5)
                                    LStr_Datum_Kurs = LStr_Array(6)
                                    LStr_Kurs_Prozent = LStr_Array(7)
                                    LStr_Symbol = LStr_Array(8)
                                    LStr_ISIN = LStr_Array(9)
                                    LStr_WKN = LStr_Array(10)
                                Case = 8
                                    'Siehe Kurs Gas == 2024/11/30 07:00:00;COMMERZBANK WKN: 803990 Gas Stepped Bonds bis 2031 set.2016/18 gar.v.Bund 0% 07-31.12.2031;2024/11/30;1,15
                                    LStr_Name = Helper.Trim(LStr_Array(1))
                                    LStr_Zeit = LStr_Array(2)
                                    LStr_ISIN = LStr_Array(5)

                                ' A count of 31 is logged and the row is skipped, because the
                                ' empty name stops the write below.
                                Case = 31
                                    Info_Zeile("Error", "Fehler beim Erkennen der Werte. 31 Werte gehen nicht:" & LStr_AlleWerte, "", False)
                                    LStr_Name = ""
                                Case = 56
                                    LStr_Name = Helper.Trim(LStr_Array(6))
                                    LStr_Kurs_PKt = LStr_Array(10)
                                    LStr_Kurs_Aktuell = LStr_Array(14)
                                    LStr_Zeit = LStr_Array(18)
                                    LStr_snapshotisin_Wert = LStr_Array(22)
                                    LStr_Volumen = LStr_Array(26)
                                    LStr_Markplatzvolumen_EUR = LStr_Array(30)
                                    LStr_Datum_Kurs = LStr_Array(34)
                                    LStr_Kurs_Prozent = LStr_Array(38)
                                    LStr_Close_PKt = LStr_Array(42)
                                    LStr_Symbol = LStr_Array(46)
                                    LStr_ISIN = LStr_Array(50)
                                    LStr_WKN = LStr_Array(54)
                                Case 70
                                    'Siehe De Indizies
                                    LStr_Name = Helper.Trim(LStr_Array(6))
                                    LStr_Kurs_PKt = LStr_Array(11)
                                    LStr_Kurs_Aktuell = LStr_Array(16)
                                    LStr_Zeit = LStr_Array(21)
                                    LStr_snapshotisin_Wert = LStr_Array(26)
                                    LStr_Volumen = LStr_Array(31)
                                    LStr_Markplatzvolumen_EUR = LStr_Array(36)
                                    LStr_Datum_Kurs = LStr_Array(41)
                                    LStr_Kurs_Prozent = LStr_Array(46)
                                    LStr_Close_PKt = ""
                                    LStr_Symbol = LStr_Array(51)
                                    LStr_ISIN = LStr_Array(56)
                                    LStr_WKN = LStr_Array(61)

                                Case = 113
                                    'Siehe A
                                    'Finanztransaktionssteuer
                                    LStr_Name = Helper.Trim(LStr_Array(12))
                                    LStr_Kurs_PKt = LStr_Array(20)
                                    LStr_Kurs_Aktuell = LStr_Array(28)
                                    LStr_Zeit = LStr_Array(36)
                                    LStr_snapshotisin_Wert = LStr_Array(44)
                                    LStr_Volumen = LStr_Array(52)
                                    LStr_Markplatzvolumen_EUR = LStr_Array(60)
                                    LStr_Datum_Kurs = LStr_Array(68)
                                    LStr_Kurs_Prozent = LStr_Array(76)
                                    LStr_Close_PKt = LStr_Array(84)
                                    LStr_Symbol = LStr_Array(92)
                                    LStr_ISIN = LStr_Array(100)
                                    LStr_WKN = LStr_Array(108)
                                ' Unknown layouts are logged with the cleaned text and field
                                ' count, then skipped.
                                Case Else
                                    Info_Zeile("Error", "Fehler beim Erkennen der Werte:" & LStr_AlleWerte & "(" & LStr_Array.Length.ToString & ")", "", False)
                                    LStr_Name = ""
                            End Select

                            'Datum prüfen(Samstag oder Sonntag nehmen wir den Vortages Kurs)
                            LStr_Datum = Helper.DatumPruefen_Kursdownload(LStr_Datum)

                            ' This parser has no age check on the date, unlike the other parsers.
                            ' Every recognised row is written. The 16 columns follow the variable
                            ' order below, whatever the case that filled them.
                            If LStr_Name <> "" Then
                                'eine Zeile raus  schreiben
                                Dim LStr_Zeile As String = LStr_Datum & LStr_Trennzeichen &
                                                       LStr_Name & LStr_Trennzeichen &
                                                       LStr_snapshotisin & LStr_Trennzeichen &
                                                       LStr_Zeit & LStr_Trennzeichen &
                                                       LStr_snapshotisin_Wert & LStr_Trennzeichen &
                                                       LStr_Volumen & LStr_Trennzeichen &
                                                       LStr_Markplatzvolumen_EUR & LStr_Trennzeichen &
                                                       LStr_Datum_Kurs & LStr_Trennzeichen &
                                                       LStr_Kurs_Prozent & LStr_Trennzeichen &
                                                       LStr_Close_PKt & LStr_Trennzeichen &
                                                       LStr_Kurs_PKt & LStr_Trennzeichen &
                                                       LStr_Kurs_Aktuell & LStr_Trennzeichen &
                                                       LStr_Symbol & LStr_Trennzeichen &
                                                       LStr_ISIN & LStr_Trennzeichen &
                                                       LStr_Waherung & LStr_Trennzeichen &
                                                       LStr_WKN
                                LStr_Zeile = Help.HTML_Wandler(LStr_Zeile).Replace(vbLf, "").Replace(vbCr, "")
                                IO.File.AppendAllText(LStr_Filename, LStr_Zeile & Environment.NewLine)
                            End If
                        End If

                    End If
                    ' This is the 1-based start of the row that was just parsed. It is returned
                    ' even when nothing was written, so the caller can still move on past rows
                    ' that were not recognised.
                    RInt_anzWerte = LInt_NaechsteZeileAnfang

                End If
            Catch ex As Exception
                Fehler.Anzeige("Error", "Aktien_Boerse_de_WerteSuchen", ex, ex.Message, True, True, False)
            End Try
        End If

        Aktien_Boerse_de_WerteSuchen = RInt_anzWerte
    End Function
End Module
