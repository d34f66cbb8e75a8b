Imports System.IO
Imports System.Text.RegularExpressions

Partial Module Internet_Kurs_Modul
	''' <summary>
	''' Downloads one Onvista page and logs how many values were written. Exceptions are reported
	''' through Fehler.Anzeige and are not passed on to the caller.
	''' </summary>
	Public Sub Onvista_de_Liste_laden(Protokoll As FIMANProtokoll, LStr_Link As String, LStr_Filename As String, L_Configuration As Help.Configuration_OnVista)

		Call Hauptprotokoll_anzeigen("Download-Onvista.de", Protokoll, "Suche " & LStr_Link, 2)

		Try
			Dim LStr_Inhalt As String = iNetReadFile(LStr_Link, Protokoll)

			' An empty download is logged as a failure and nothing is parsed.
			If LStr_Inhalt <> "" Then
				Dim LInt_AnzahlWerte As Integer = Onvista_de_WerteSuchen(LStr_Filename, LStr_Inhalt, L_Configuration)
				Call Hauptprotokoll_anzeigen("Download-Onvista.de", Protokoll, "Von der Seite " & LStr_Link & " wurden " & LInt_AnzahlWerte.ToString & " Werte ausgelesen", 2)
			Else
				Call Hauptprotokoll_anzeigen("Download-Onvista.de", Protokoll, "Die Seite " & LStr_Link & " kann nicht heruntergeladen werden", 1)
				Call Hauptprotokoll_anzeigen("Download-Onvista.de", Protokoll, "Link " & LStr_Link, 1)
			End If
		Catch ex As Exception
			Fehler.Anzeige("ERROR", "Onvista_de_Liste_laden", ex, ex.Message, True, True, False)
		End Try
	End Sub

	Public Sub Ariva_de_Indexes_Liste_laden(Protokoll As FIMANProtokoll,
											LStr_Link As String,
											LStr_Seitenname As String,
											LStr_Filename As String,
											LStr_VorgabeWaehrung As String,
											LStr_VorabeWKN As String,
											LStr_VorgabeISIN As String)

		Call Hauptprotokoll_anzeigen("Download-Ariva.de", Protokoll, "Suche " & LStr_Seitenname, 2)

		Try
			Call Wait(1)
			Dim LStr_Inhalt = Internet_Readfile(LStr_Link)

			If Helper.DataInService(LStr_Inhalt) Then
				Dim LInt_AnzahlWerte As Integer = Ariva_de_Indexes_WerteSuchen(LStr_Filename, LStr_Inhalt, LStr_VorgabeWaehrung, LStr_VorabeWKN, LStr_VorgabeISIN)
				Call Hauptprotokoll_anzeigen("Download-Ariva.de", Protokoll, "Von der Seite " & LStr_Seitenname & " wurden " & LInt_AnzahlWerte.ToString & " Werte ausgelesen", 2)
			Else
				Call Hauptprotokoll_anzeigen("Download-Ariva.de", Protokoll, "Die Seite " & LStr_Seitenname & " kann nicht heruntergeladen werden", 1)
				Call Hauptprotokoll_anzeigen("Download-Ariva.de", Protokoll, "Link" & LStr_Link, 1)
			End If
		Catch ex As Exception
			Fehler.Anzeige("ERROR", "Ariva_de_Indexes_Liste_laden", ex, ex.Message, True, True, False)
		End Try
	End Sub
	Public Sub Finanzen_net_Liste_laden(Protokoll As FIMANProtokoll, LStr_Link As String, LStr_Seitenname As String, LStr_Filename As String, LStr_VorgabeWaehrung As String)
		Dim LStr_Quelle As String = "<table class=""table table-small table-hover"">"
		Call Hauptprotokoll_anzeigen("Download-Finanzen.net", Protokoll, "Suche " & LStr_Seitenname, 2)

		Try
			Call Wait(1)
			Dim LStr_Inhalt = Internet_Readfile(LStr_Link)

			If Helper.DataInService(LStr_Inhalt) Then
				' The page is parsed only if the expected table class appears in it. Otherwise a
				' tag error is logged.
				Dim LInt_Position1 As Integer = InStr(LStr_Inhalt, LStr_Quelle)
				If LInt_Position1 > 0 Then
					Dim LInt_AnzahlWerte As Integer = FinanzenNet_WerteSuchen(LStr_Filename, LStr_Inhalt, LStr_VorgabeWaehrung)
					Call Hauptprotokoll_anzeigen("Download-Finanzen.net", Protokoll, "Von der Seite " & LStr_Seitenname & " wurden " & LInt_AnzahlWerte.ToString & " Werte ausgelesen", 2)
				Else
					Call Hauptprotokoll_anzeigen("Download-Finanzen.net", Protokoll, "Der Tag für die Seite " & LStr_Seitenname & " kann nicht ausgewertet werden.", 1)
				End If
			Else
				Call Hauptprotokoll_anzeigen("Download-Finanzen.net", Protokoll, "Die Seite " & LStr_Seitenname & " kann nicht heruntergeladen werden", 1)
				Call Hauptprotokoll_anzeigen("Download-Finanzen.net", Protokoll, "Link" & LStr_Link, 1)
			End If
		Catch ex As Exception
			Fehler.Anzeige("ERROR", "Finanzen_net_Liste_laden", ex, ex.Message, True, True, False)
		End Try

	End Sub
	Public Sub BoerseFrankfurt_de_Liste_laden(Protokoll As FIMANProtokoll, LStr_Link As String, LStr_Seitenname As String, LStr_Filename As String)
		Dim LStr_Quelle = "_ngcontent-boerse-frankfurt-c1"
		Call Hauptprotokoll_anzeigen("Download-BoerseFrankfurt.de", Protokoll, "Suche " & LStr_Seitenname, 2)

		Try
			Call Wait(1)
			Dim LStr_Inhalt = iNetReadFile(LStr_Link, Protokoll)

			If Helper.DataInService(LStr_Inhalt) Then
				' At least four occurrences of the marker are required. With fewer, nothing is
				' read or logged.
				Dim LInt_Position1 As Integer = InStr(LStr_Inhalt, LStr_Quelle)
				If LInt_Position1 > 0 Then
					Dim LInt_Position2 As Integer = InStr(LInt_Position1 + 1, LStr_Inhalt, LStr_Quelle)
					If LInt_Position2 > 0 Then
						Dim LInt_Position3 As Integer = InStr(LInt_Position2 + 1, LStr_Inhalt, LStr_Quelle)
						If LInt_Position3 > 0 Then
							Dim LInt_Position4 As Integer = InStr(LInt_Position3 + 1, LStr_Inhalt, LStr_Quelle)
							If LInt_Position4 > 0 Then
								Dim LStr_Inhalt2 As String = LStr_Inhalt
								Dim LStr_Inhalt3 = LStr_Inhalt2
								Dim LInt_Position5 As Integer = InStr(LStr_Inhalt, LStr_Quelle)
								' Searching from the fourth position finds that same occurrence,
								' so the reader starts at the fourth marker. InStr positions are
								' 1-based.
								Dim LInt_Position6 As Integer = InStr(LInt_Position4, LStr_Inhalt, LStr_Quelle)
								Dim LInt_AnzahlWerte As Integer = BoerseFrankfurt_de_WerteSuchen(LStr_Filename, LStr_Inhalt3, LInt_Position6)
								Call Hauptprotokoll_anzeigen("Download-BoerseFrankfurt.de", Protokoll, "Von der Seite " & LStr_Seitenname & " wurden " & LInt_AnzahlWerte.ToString & " Werte ausgelesen", 2)
							End If
						End If
					End If
				Else
					Call Hauptprotokoll_anzeigen("Download-BoerseFrankfurt.de", Protokoll, "Der Tag für die Seite " & LStr_Seitenname & " kann nicht ausgewertet werden.", 1)
				End If
			Else
				Call Hauptprotokoll_anzeigen("Download-BoerseFrankfurt.de", Protokoll, "Die Seite " & LStr_Seitenname & " kann nicht heruntergeladen werden", 1)
				Call Hauptprotokoll_anzeigen("Download-BoerseFrankfurt.de", Protokoll, "Link" & LStr_Link, 1)
			End If
		Catch ex As Exception
			Fehler.Anzeige("ERROR", "BoerseFrankfurt_de_Liste_laden", ex, ex.Message, True, True, False)
		End Try
	End Sub
	''' <summary>
	''' Reads one security from an Onvista page and appends at most one line:
	''' date;time;name;WKN;ISIN;symbol;price;currency. Returns 1 if the line was written, otherwise
	''' 0. Each field is read in its own Try, so a missing field stays empty and the other fields
	''' are still read.
	''' </summary>
	Public Function Onvista_de_WerteSuchen(LStr_Filename As String, LStr_InhaltTabelle As String, L_Configuration As Help.Configuration_OnVista) As Integer
		Dim LInt_AnzahlWerte As Integer = 0
		Try
			Dim LStr_Name As String = L_Configuration.Aktienname
			Dim LType_Name_Tmp As TYPE_DEF_TAG = Tag_auslesen(1, LStr_InhaltTabelle, LStr_Name, "</a>")
			' The configured start marker is kept in the name and a closing "</a>" is added, so
			' that RemoteTags can strip both surrounding tags.
			Dim LStr_Name2 = LStr_Name & LType_Name_Tmp.RueckgabeWert.Replace("<span class=""INSTRUMENT AKTIE"">Aktie</span>", "") & "</a>"
			LStr_Name = Help.HTML_Wandler(Helper.RemoteTags(LStr_Name2, "<.*?>"))
			LStr_Name = Help.HTML_Wandler(Helper.RemoteTagNachWert(LStr_Name, " AktieWKN"))
			' Longer phrases must be replaced before the shorter phrases they contain. Otherwise
			' leftovers such as the flag or the "Ticker DHL" prefix would stay in the name.
			LStr_Name = LStr_Name.Replace("Land Deutschland 🇩🇪", "")
			LStr_Name = LStr_Name.Replace("Land Deutschland", "")
			LStr_Name = LStr_Name.Replace("Land Europa", "")
			LStr_Name = LStr_Name.Replace("Land USA 🇺🇸", "")
			LStr_Name = LStr_Name.Replace("Land USA", "")
			LStr_Name = LStr_Name.Replace("Ticker DHLHinzufügenHandelnheute", "")
			LStr_Name = LStr_Name.Replace("HinzufügenHandelnheute", "")
			LStr_Name = LStr_Name.Replace("Xetra (EUR)Xetra", "")
			LStr_Name = LStr_Name.Replace("Werbung der Börse StuttgartBörse Stuttgart: Diesen Wert ohne Spread handeln!", "")
			LStr_Name = LStr_Name.Replace("Einheit US-Dollar je Barrel", "")
			LStr_Name = LStr_Name.Replace("Emittent BNP Paribas", "")
			LStr_Name = LStr_Name.Replace("Einheit US-Dollar je Feinunze", "")
			LStr_Name = LStr_Name.Replace("Einheit US-Dollar je Tonne", "")
			LStr_Name = LStr_Name.Replace("OTC Data Services", "")
			LStr_Name = LStr_Name.Replace("Hinzufügen", "")
			LStr_Name = LStr_Name.Replace("Liefermonat", "")

			Dim LStr_Kurs As String = ""
			Dim LStr_Date As String = ""
			Dim LStr_Uhrzeit As String = ""
			Dim LStr_WKN As String = ""
			Dim LStr_ISIN As String = ""
			Dim LStr_SYMBOL As String = ""
			Dim LStr_Currency As String = ""

			If LStr_Name <> "" Then
				Try
					LStr_Kurs = Tag_auslesen(1, LStr_InhaltTabelle, "<data class=", "<span>").RueckgabeWert.Replace("""", "")
					Dim LInt_Position1 As Integer = LStr_Kurs.LastIndexOf(">")
					' Keeps only the text after the last ">". If there is no ">", the whole value
					' is kept.
					If LInt_Position1 > 1 Then LStr_Kurs = LStr_Kurs.Substring(LInt_Position1 + 1)
					' Removes thousands separators, e.g. "1.234,56" becomes "1234,56".
					LStr_Kurs = LStr_Kurs.Replace(".", "")
				Catch ex As Exception
					Fehler.Anzeige("Error", "Onvista_de_WerteSuchen_Kurs", ex, ex.Message, True, True, False)
				End Try

				Try
					LStr_WKN = Tag_auslesen(1, LStr_InhaltTabelle, L_Configuration.WKN, "</span>").RueckgabeWert
				Catch ex As Exception
					Fehler.Anzeige("Error", "Onvista_de_WerteSuchen_WKN", ex, ex.Message, True, True, False)
				End Try

				Try
					Dim LType_ISIN_tmp As TYPE_DEF_TAG = Tag_auslesen(1, LStr_InhaltTabelle, L_Configuration.ISIN, "</span>")
					Dim LStr_ISINPattern = "value=""(.*?)"""
					Dim LReg_ISINe = Regex.Matches(LType_ISIN_tmp.RueckgabeWert, LStr_ISINPattern, RegexOptions.Singleline)
					For Each M As Match In LReg_ISINe
						LStr_ISIN = M.Value
					Next
					LStr_ISIN = LType_ISIN_tmp.RueckgabeWert
					' Falls back to the second configured ISIN marker when the first gives
					' nothing.
					If LStr_ISIN.Trim = "" Then LStr_ISIN = Tag_auslesen(1, LStr_InhaltTabelle, L_Configuration.ISIN2, "</span>").RueckgabeWert
				Catch ex As Exception
					Fehler.Anzeige("Error", "Onvista_de_WerteSuchen_ISIN", ex, ex.Message, True, True, False)
				End Try
				Try
					LStr_SYMBOL = Tag_auslesen(1, LStr_InhaltTabelle, L_Configuration.Ticker, "</span>").RueckgabeWert
				Catch ex As Exception
					Fehler.Anzeige("Error", "Onvista_de_WerteSuchen_Symbol", ex, ex.Message, True, True, False)
				End Try

				Try
					Dim LType_Datetime As TYPE_DEF_TAG = Tag_auslesen(1, LStr_InhaltTabelle, L_Configuration.Uhrzeit, "</time>")
					Dim LType_Datetime2 = Tag_auslesen(1, LType_Datetime.RueckgabeWert, "title=""", """>")
					If LType_Datetime2.RueckgabeWert.Length >= 10 Then LStr_Date = LType_Datetime2.RueckgabeWert.Substring(0, 10)
					' A title of at least 17 characters gives the date from characters 0–9 and the
					' time from characters 12–16. Characters 10–11 are skipped.
					If LType_Datetime2.RueckgabeWert.Length >= 17 Then LStr_Uhrzeit = LType_Datetime2.RueckgabeWert.Substring(12, 5)
				Catch ex As Exception
					Fehler.Anzeige("Error", "Onvista_de_WerteSuchen_Datetime", ex, ex.Message, True, True, False)
				End Try
				LStr_Date = Helper.DatumPruefen_Kursdownload(LStr_Date)
				Try
					Dim LStr_Currency_Gesamt = Tag_auslesen(1, LStr_InhaltTabelle, "<data class=", "</data>")
					LStr_Currency = Tag_auslesen(1, LStr_Currency_Gesamt.RueckgabeWert, "<span>", "</span>").RueckgabeWert.Replace("<!-- -->", "")
					' An index quoted in points gets "INX" in place of a currency.
					LStr_Currency = LStr_Currency.Replace("Pkt.", "INX")
				Catch ex As Exception
					Fehler.Anzeige("Error", "Onvista_de_WerteSuchen_Currency", ex, ex.Message, True, True, False)
				End Try

				' A line is written only when name, price and a parseable date are all present.
				Try
					If Helper.Trim(LStr_Name) <> "" Then
						If Helper.Trim(LStr_Kurs) <> "" Then
							If Helper.Trim(LStr_Date) <> "" Then
								Dim LDat_Datum As Date
								If Date.TryParse(LStr_Date, LDat_Datum) Then
									' This holds only when the quote date is no more than five
									' days before now. For a run on the 20th at 09:00, the limit
									' is the 15th at 09:00, so a date of the 15th (midnight) is
									' dropped and the 16th is kept.
									If LDat_Datum.AddDays(-10) >= Now.AddDays(-15) Then
										Dim LStr_Line As String = LStr_Date & ";" & LStr_Uhrzeit & ";" & LStr_Name & ";" & LStr_WKN & ";" & LStr_ISIN & ";" & LStr_SYMBOL & ";" & LStr_Kurs & ";" & LStr_Currency
										' Line breaks are removed so that each record takes
										' exactly one line of the file.
										LStr_Line = Help.HTML_Wandler(LStr_Line).Replace(vbLf, "").Replace(vbCr, "")
										File.AppendAllText(LStr_Filename, LStr_Line & Environment.NewLine)
										LInt_AnzahlWerte += 1
									End If
								End If
							End If
						End If
					End If
				Catch ex As Exception
					Fehler.Anzeige("Error", "Onvista_de_WerteSuchen_Pruefung", ex, ex.Message, True, True, False)
				End Try
			End If
		Catch ex As Exception
			Fehler.Anzeige("Error", "Onvista_de_WerteSuchen", ex, ex.Message, True, True, False)
		End Try
		Return LInt_AnzahlWerte
	End Function

	''' <summary>
	''' Turns one table cell into plain text in which each &lt;br /&gt; becomes a CRLF separator.
	''' </summary>
	Public Function FinanzenNet_WerteSuchenTag(LStr_Inhalt As String) As String

		' Source line breaks and tabs are removed first. After that only the <br /> tags become
		' CRLF, so each two-value cell splits into exactly two parts.
		LStr_Inhalt = LStr_Inhalt.Replace(vbCrLf, "").Replace(vbTab, "")
		LStr_Inhalt = LStr_Inhalt.Replace("<br />", vbCrLf)
		Dim LStr_Inhalt2 As String = Help.remoteTags(LStr_Inhalt)
		Return LStr_Inhalt2
	End Function
	''' <summary>
	''' Appends one line per matching table row and returns how many lines were written. On an
	''' exception the error is reported and the count so far is returned.
	''' </summary>
	Public Function FinanzenNet_WerteSuchen(LStr_Filename As String, LStr_InhaltTabelle As String, LStr_VorgabeWaehrung As String) As Integer
		Dim LInt_AnzahlWerte As Integer = 0
		Try
			Dim LStr_Quelle As String = """table table-small table-hover"""
			Dim LStr_Name As String = ""
			Dim LStr_Date As String = ""
			Dim LStr_Kurs As String = ""
			Dim LStr_WKN As String = ""
			Dim LStr_ISIN As String = ""
			Dim LStr_SYMBOL As String = ""
			Dim LStr_Currency As String = ""
			Dim LStr_Uhrzeit As String = ""

			Dim lstrTagCol As List(Of String) = Help.GetHtmlTabels(LStr_InhaltTabelle)
			For Each BTable As String In lstrTagCol
				' The table must contain the class marker after its first character.
				If BTable.IndexOf(LStr_Quelle, 0) > 0 Then
					Dim lstrTagTRCol As List(Of String) = Help.GetHtmlTabelsTR(BTable)
					For Each ATR As String In lstrTagTRCol
						LStr_Name = "" : LStr_Date = "" : LStr_Kurs = "" : LStr_WKN = "" : LStr_ISIN = "" : LStr_SYMBOL = "" : LStr_Currency = "" : LStr_Uhrzeit = ""
						Dim LSTR_TagTDCol As List(Of String) = Help.GetHtmlTabelsTD(ATR)
						' In the 12-column layout, name/symbol are in cell 0, WKN/ISIN in cell 2,
						' price/time in cell 3 and currency/date in cell 7. Rows with 10 columns
						' are ignored.
						If LSTR_TagTDCol.Count = 12 Then
							Dim LStr_DATESymbol As String = FinanzenNet_WerteSuchenTag(LSTR_TagTDCol(0))
							' Split with a String argument uses only its first character, vbCr.
							' The second part then starts with vbLf, which the Replace(vbLf) calls
							' remove.
							Dim LStr_DATESymbolT = LStr_DATESymbol.Split(vbCrLf)
							If LStr_DATESymbolT.Length = 2 Then
								LStr_Name = LStr_DATESymbolT(0).Replace(vbLf, "")
								LStr_SYMBOL = LStr_DATESymbolT(1).Replace(vbLf, "")
							End If

							Dim LStr_Ask_Vol As String = FinanzenNet_WerteSuchenTag(LSTR_TagTDCol(2))
							Dim LStr_Ask_VolT = LStr_Ask_Vol.Split(vbCrLf)
							If LStr_Ask_VolT.Length = 2 Then
								LStr_WKN = LStr_Ask_VolT(0).Replace(vbLf, "")
								LStr_ISIN = LStr_Ask_VolT(1).Replace(vbLf, "")
							End If

							Dim LStr_Stock As String = FinanzenNet_WerteSuchenTag(LSTR_TagTDCol(3))
							Dim LStr_Stock_T = LStr_Stock.Split(vbCrLf)
							If LStr_Stock_T.Length = 2 Then
								LStr_Kurs = LStr_Stock_T(0).Replace(vbLf, "")
								LStr_Uhrzeit = LStr_Stock_T(1).Replace(vbLf, "")
							End If

							Dim LStr_EUAfterClose As String = FinanzenNet_WerteSuchenTag(LSTR_TagTDCol(7))
							Dim LStr_EUAfterClose_T = LStr_EUAfterClose.Split(vbCrLf)
							If LStr_EUAfterClose_T.Length = 2 Then
								LStr_Currency = LStr_EUAfterClose_T(0).Replace(vbLf, "")
								LStr_Date = LStr_EUAfterClose_T(1).Replace(vbLf, "")
							End If

							LStr_Date = Helper.DatumPruefen_Kursdownload(LStr_Date)

							Try
								' Here a line needs name, WKN and a parseable date. A missing
								' price does not stop it.
								If Helper.Trim(LStr_Name) <> "" Then
									If Helper.Trim(LStr_WKN) <> "" Then
										If Helper.Trim(LStr_Date) <> "" Then
											Dim LDat_Datum As Date
											If Date.TryParse(LStr_Date, LDat_Datum) Then
												If LDat_Datum.AddDays(-10) >= Now.AddDays(-15) Then
													' This field order differs from the Onvista file:
													' the name comes first, and the default currency is
													' added with a trailing ";".
													Dim LStr_Line As String = LStr_Name & ";" & LStr_SYMBOL & ";" & LStr_WKN & ";" & LStr_ISIN & ";" & LStr_Kurs & ";" & LStr_Uhrzeit & ";" & LStr_Date & ";" & LStr_Currency & ";" & LStr_VorgabeWaehrung & ";"
													LStr_Line = Help.HTML_Wandler(LStr_Line).Replace(vbLf, "").Replace(vbCr, "")
													File.AppendAllText(LStr_Filename, LStr_Line & Environment.NewLine)
													LInt_AnzahlWerte += 1
												End If
											End If
										End If
									End If

								End If
							Catch ex As Exception
								Fehler.Anzeige("Error", "Ariva_de_Indexes_WerteSuchen_pruefen", ex, ex.Message, True, True, False)
							End Try
						ElseIf LSTR_TagTDCol.Count = 10 Then
						ElseIf LSTR_TagTDCol.Count = 11 Then
							Dim LStr_DATESymbol As String = FinanzenNet_WerteSuchenTag(LSTR_TagTDCol(0))
							Dim LStr_DATESymbolT = LStr_DATESymbol.Split(vbCrLf)
							If LStr_DATESymbolT.Length = 2 Then
								LStr_Name = LStr_DATESymbolT(0).Replace(vbLf, "")
								LStr_SYMBOL = LStr_DATESymbolT(1).Replace(vbLf, "")
							End If

							Dim LStr_Ask_Vol As String = FinanzenNet_WerteSuchenTag(LSTR_TagTDCol(1))
							Dim LStr_Ask_VolT = LStr_Ask_Vol.Split(vbCrLf)
							If LStr_Ask_VolT.Length = 2 Then
								LStr_WKN = LStr_Ask_VolT(0).Replace(vbLf, "")
								LStr_ISIN = LStr_Ask_VolT(1).Replace(vbLf, "")
							End If

							Dim LStr_Stock As String = FinanzenNet_WerteSuchenTag(LSTR_TagTDCol(2))
							Dim LStr_Stock_T = LStr_Stock.Split(vbCrLf)
							If LStr_Stock_T.Length = 2 Then
								LStr_Kurs = LStr_Stock_T(0).Replace(vbLf, "")
								LStr_Uhrzeit = LStr_Stock_T(1).Replace(vbLf, "")
							End If

							Dim LStr_EUAfterClose As String = FinanzenNet_WerteSuchenTag(LSTR_TagTDCol(6))
							Dim LStr_EUAfterClose_T = LStr_EUAfterClose.Split(vbCrLf)
							If LStr_EUAfterClose_T.Length = 2 Then
								LStr_Currency = LStr_EUAfterClose_T(0).Replace(vbLf, "")
								LStr_Date = LStr_EUAfterClose_T(1).Replace(vbLf, "")
							End If

							LStr_Date = Helper.DatumPruefen_Kursdownload(LStr_Date)

							Try
								If Helper.Trim(LStr_Name) <> "" Then
									If Helper.Trim(LStr_WKN) <> "" Then
										If Helper.Trim(LStr_Date) <> "" Then
											Dim LDat_Datum As Date
											If Date.TryParse(LStr_Date, LDat_Datum) Then
												If LDat_Datum.AddDays(-10) >= Now.AddDays(-15) Then
													Dim LStr_Line As String = LStr_Name & ";" & LStr_SYMBOL & ";" & LStr_WKN & ";" & LStr_ISIN & ";" & LStr_Kurs & ";" & LStr_Uhrzeit & ";" & LStr_Date & ";" & LStr_Currency & ";" & LStr_VorgabeWaehrung & ";"
													LStr_Line = Help.HTML_Wandler(LStr_Line).Replace(vbLf, "").Replace(vbCr, "")
													File.AppendAllText(LStr_Filename, LStr_Line & Environment.NewLine)
													LInt_AnzahlWerte += 1
												End If
											End If
										End If
									End If

								End If
							Catch ex As Exception
								Fehler.Anzeige("Error", "Ariva_de_Indexes_WerteSuchen_pruefen", ex, ex.Message, True, True, False)
							End Try

						End If

					Next
				End If
			Next
		Catch ex As Exception
			Fehler.Anzeige("Error", "Ariva_de_Indexes_WerteSuchen", ex, ex.Message, True, True, False)
		End Try
		Return LInt_AnzahlWerte
	End Function

End Module
