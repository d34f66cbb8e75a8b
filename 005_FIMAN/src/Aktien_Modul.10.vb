Partial Module Aktien_Modul

    ''' <summary>
    ''' Returns True only when the create call finishes without an exception. Any exception is shown
    ''' through Anzeige and yields False. OKOFF runs after the Try block, so it follows OKON on both
    ''' paths. The other index functions below follow the same pattern.
    ''' </summary>
    Public Function AKTIEN_Index_Create_AKTIEN_INTRADAY(LSQLServer As SQLDatenbank) As Boolean
        OKON()
        AKTIEN_Index_Create_AKTIEN_INTRADAY = False
        Try
            Info_Zeile("INFO", "erweitere Index für INTRADAY", "", False)
            OKON()
            CreateAKTIENINTRADAY(LSQLServer, GMandant)
            AKTIEN_Index_Create_AKTIEN_INTRADAY = True
        Catch ex As Exception
            ' The label passed here differs from the function name, so search the error output for
            ' this text.
            Anzeige("ERROR", "AKTIEN_Index_Create_AKTIENINTRADAY", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Function

    Public Function AKTIEN_Index_Create_AktienKIAktivitaeten(LSQLServer As SQLDatenbank) As Boolean
        OKON()
        AKTIEN_Index_Create_AktienKIAktivitaeten = False
        Try
            Info_Zeile("INFO", "erweitere Index für AktienKIAktivitaeten", "", False)
            OKON()
            CreateAktienKIAktivitaeten(LSQLServer, GMandant)
            AKTIEN_Index_Create_AktienKIAktivitaeten = True
        Catch ex As Exception
            Anzeige("ERROR", "AKTIEN_Index_Create_AktienKIAktivitaeten", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Function

    Public Function AKTIEN_Index_Create_AKTIEN_Depot(LSQLServer As SQLDatenbank) As Boolean
        OKON()
        AKTIEN_Index_Create_AKTIEN_Depot = False
        Try
            Info_Zeile("INFO", "erweitere Index für Aktiendepot", "", False)
            OKON()
            CreateAKTIENDEPOT(LSQLServer, GMandant)
            AKTIEN_Index_Create_AKTIEN_Depot = True
        Catch ex As Exception
            Anzeige("ERROR", "AKTIEN_Index_Create_AKTIENDEPOT", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Function

    Public Function AKTIEN_Index_Create_FiBu_KONTOAUSZUG(LSQLServer As SQLDatenbank) As Boolean
        OKON()
        AKTIEN_Index_Create_FiBu_KONTOAUSZUG = False
        Try
            Info_Zeile("INFO", "erweitere Index für FiBuKONTOAUSZUG", "", False)
            OKON()
            CreateFibuKONTOAUSZUG(LSQLServer, GMandant)
            AKTIEN_Index_Create_FiBu_KONTOAUSZUG = True
        Catch ex As Exception
            Anzeige("ERROR", "AKTIEN_Index_Create_FiBuKONTOAUSZUG", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Function


    Public Function Index_Create_Dokumente(LSQLServer As SQLDatenbank) As Boolean
        OKON()
        Index_Create_Dokumente = False
        Try
            Info_Zeile("INFO", "erweitere Index für Dokumente", "", False)
            OKON()
            CreateDokumente(LSQLServer, GMandant)
            Index_Create_Dokumente = True
        Catch ex As Exception
            Anzeige("ERROR", "Index_Create_Dokumente", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Function

    Public Function Index_Create_Bausparen(LSQLServer As SQLDatenbank) As Boolean
        OKON()
        Index_Create_Bausparen = False
        Try
            Info_Zeile("INFO", "erweitere Index für Bausparen", "", False)
            OKON()
            CreateBausparen(LSQLServer, GMandant)
            Index_Create_Bausparen = True
        Catch ex As Exception
            Anzeige("ERROR", "Index_Create_Bausparen", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Function

    Public Function Index_Create_Einkommensspiegel(LSQLServer As SQLDatenbank) As Boolean
        OKON()
        Index_Create_Einkommensspiegel = False
        Try
            Info_Zeile("INFO", "erweitere Index für Einkommensspiegel", "", False)
            OKON()
            CreateEinkommensspiegel(LSQLServer, GMandant)
            Index_Create_Einkommensspiegel = True
        Catch ex As Exception
            Anzeige("ERROR", "Index_Create_Einkommensspiegel", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Function

    Public Function Index_Create_Freistellung(LSQLServer As SQLDatenbank) As Boolean
        OKON()
        Index_Create_Freistellung = False
        Try
            Info_Zeile("INFO", "erweitere Index für Freistellung", "", False)
            OKON()
            CreateFreistellung(LSQLServer, GMandant)
            Index_Create_Freistellung = True
        Catch ex As Exception
            Anzeige("ERROR", "Index_Create_Freistellung", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Function

    Public Function Index_Create_Gehalt(LSQLServer As SQLDatenbank) As Boolean
        OKON()
        Index_Create_Gehalt = False
        Try
            Info_Zeile("INFO", "erweitere Index für Gehalt", "", False)
            OKON()
            CreateGehalt(LSQLServer, GMandant)
            Index_Create_Gehalt = True
        Catch ex As Exception
            Anzeige("ERROR", "Index_Create_Gehalt", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Function

    Public Function Index_Create_Investitionen(LSQLServer As SQLDatenbank) As Boolean
        OKON()
        Index_Create_Investitionen = False
        Try
            Info_Zeile("INFO", "erweitere Index für Investitionen", "", False)
            OKON()
            CreateInvestitionen(LSQLServer, GMandant)
            Index_Create_Investitionen = True
        Catch ex As Exception
            Anzeige("ERROR", "Index_Create_Investitionen", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Function

    Public Function Index_Create_Kredit(LSQLServer As SQLDatenbank) As Boolean
        OKON()
        Index_Create_Kredit = False
        Try
            Info_Zeile("INFO", "erweitere Index für Kredit", "", False)
            OKON()
            CreateKredit(LSQLServer, GMandant)
            Index_Create_Kredit = True
        Catch ex As Exception
            Anzeige("ERROR", "Index_Create_Kredit", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Function

    Public Function Index_Create_Ratenzahlung(LSQLServer As SQLDatenbank) As Boolean
        OKON()
        Index_Create_Ratenzahlung = False
        Try
            Info_Zeile("INFO", "erweitere Index für Ratenzahlung", "", False)
            OKON()
            CreateRatenzahlung(LSQLServer, GMandant)
            Index_Create_Ratenzahlung = True
        Catch ex As Exception
            Anzeige("ERROR", "Index_Create_Ratenzahlung", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Function

    Public Function Index_Create_SonstigeVertraege(LSQLServer As SQLDatenbank) As Boolean
        OKON()
        Index_Create_SonstigeVertraege = False
        Try
            Info_Zeile("INFO", "erweitere Index für SonstigeVertraege", "", False)
            OKON()
            CreateSonstigeVertraege(LSQLServer, GMandant)
            Index_Create_SonstigeVertraege = True
        Catch ex As Exception
            Anzeige("ERROR", "Index_Create_SonstigeVertraege", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Function

    Public Function Index_Create_Sparvertrag(LSQLServer As SQLDatenbank) As Boolean
        OKON()
        Index_Create_Sparvertrag = False
        Try
            Info_Zeile("INFO", "erweitere Index für Sparvertrag", "", False)
            OKON()
            CreateSparvertrag(LSQLServer, GMandant)
            Index_Create_Sparvertrag = True
        Catch ex As Exception
            Anzeige("ERROR", "Index_Create_Sparvertrag", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Function

    Public Function Index_Create_Versicherung(LSQLServer As SQLDatenbank) As Boolean
        OKON()
        Index_Create_Versicherung = False
        Try
            Info_Zeile("INFO", "erweitere Index für Versicherung", "", False)
            OKON()
            CreateVersicherung(LSQLServer, GMandant)
            Index_Create_Versicherung = True
        Catch ex As Exception
            Anzeige("ERROR", "Index_Create_Versicherung", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Function



    Public Function AKTIEN_Index_Create_FiBu_JOURNAL(LSQLServer As SQLDatenbank) As Boolean
        OKON()
        AKTIEN_Index_Create_FiBu_JOURNAL = False
        Try
            Info_Zeile("INFO", "erweitere Index für FiBuJOURNAL", "", False)
            OKON()
            CreateFibuJOURNAL(LSQLServer, GMandant)
            AKTIEN_Index_Create_FiBu_JOURNAL = True
        Catch ex As Exception
            Anzeige("ERROR", "AKTIEN_Index_Create_FiBuJOURNAL", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Function

    Public Function AKTIEN_Index_Create_FiBu_KONTENPLAN(LSQLServer As SQLDatenbank) As Boolean
        OKON()
        AKTIEN_Index_Create_FiBu_KONTENPLAN = False
        Try
            Info_Zeile("INFO", "erweitere Index für FiBuKONTENPLAN", "", False)
            OKON()
            CreateFibuKONTENPLAN(LSQLServer, GMandant)
            AKTIEN_Index_Create_FiBu_KONTENPLAN = True
        Catch ex As Exception
            Anzeige("ERROR", "AKTIEN_Index_Create_FiBuKONTENPLAN", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Function


    ''' <summary>
    ''' Default download entry: all text fields are empty and the time window of 20:00 to 23:59 is
    ''' kept as text. Monday to Friday are active with the weekend off, and LETZTES_UPDATE is set to
    ''' the current moment.
    ''' </summary>
    Public Function KurslistenDownload_leer() As FIMANAktienDownloadliste
        KurslistenDownload_leer = New FIMANAktienDownloadliste
        KurslistenDownload_leer.BEZEICHNUNG = ""
        KurslistenDownload_leer.DirektLink = ""
        KurslistenDownload_leer.CurlLink = ""
        KurslistenDownload_leer.CurlFileLink = ""
        KurslistenDownload_leer.PFAD = ""
        KurslistenDownload_leer.LETZTES_UPDATE = Now
        KurslistenDownload_leer.ZEIT_VON = "20:00"
        KurslistenDownload_leer.ZEIT_BIS = "23:59"
        KurslistenDownload_leer.DATUMS_FORMAT = 0

        KurslistenDownload_leer.TAG_MO = True
        KurslistenDownload_leer.TAG_DI = True
        KurslistenDownload_leer.TAG_MI = True
        KurslistenDownload_leer.TAG_DO = True
        KurslistenDownload_leer.TAG_FR = True
        KurslistenDownload_leer.TAG_SA = False
        KurslistenDownload_leer.TAG_SO = False

        KurslistenDownload_leer.QuelleArt = 0
        KurslistenDownload_leer.DatumsSpalte = 0


    End Function


    Public Function letztes_Import_Datum(LSQLServer As SQLDatenbank, LStr_Anbieter As String) As String
        letztes_Import_Datum = ""
        Dim LList_Import As New FIMANAktienImportDatum
        ' When Read fails, the result stays an empty string. The same happens for an empty
        ' provider name and for a Datum of zero or less.
        Dim LBoo_Read As Boolean = LList_Import.Read(LSQLServer, GMandant, LStr_Anbieter)
        If LBoo_Read = True Then
            If LStr_Anbieter = "Nachrichten" Then
                ' Named feeds return the raw text of Datum. All other feeds are read as an OLE
                ' Automation date and shown as dd.MM.yyyy.
                letztes_Import_Datum = LList_Import.Datum.ToString
            ElseIf LStr_Anbieter = "NachrichtenV2" Then
                letztes_Import_Datum = LList_Import.Datum.ToString
            ElseIf LStr_Anbieter = "Termine" Then
                letztes_Import_Datum = LList_Import.Datum.ToString
            ElseIf LStr_Anbieter = "AktienStammV1" Then
                letztes_Import_Datum = LList_Import.Datum.ToString
            ElseIf LStr_Anbieter = "AktienKursV1" Then
                letztes_Import_Datum = LList_Import.Datum.ToString
            ElseIf LStr_Anbieter = "VotumV1" Then
                letztes_Import_Datum = LList_Import.Datum.ToString
            ElseIf LStr_Anbieter = "WikiV1" Then
                letztes_Import_Datum = LList_Import.Datum.ToString

            ElseIf LStr_Anbieter = "" Then
                letztes_Import_Datum = ""
            Else
                '+++++++++++++++++++
                '+++ Datum
                If LList_Import.Datum > 0 Then
                    Try
                        ' Date.FromOADate throws when Datum is beyond its range. The error is
                        ' shown and the result stays empty.
                        letztes_Import_Datum = Format(Date.FromOADate(LList_Import.Datum), "dd.MM.yyyy")
                    Catch ex As Exception
                        Anzeige("ERROR", "Anzeige_letztes_Import_Datum2", ex, ex.Message, True, True, False)
                    End Try
                Else
                    letztes_Import_Datum = ""
                End If
            End If
        End If
    End Function

    Public Sub Letztes_Import_Datum_Anzeige(LSQLServer As SQLDatenbank,
                                            LvGitter_ImportListe As ListView,
                                            LBoo_Auflistung_ergänzen As Boolean)
        Dim LInt_Zeile_Akt As Integer = 0
        Dim LStr_Anbieter As String = ""
        Dim LStr_Anbieter_akt As String = ""
        Dim LStr_Datum As String = ""
        Dim LDbl_Datum As Double
        Try
            ' The grid is rebuilt only when this is True. With False the existing rows stay and
            ' the loop adds nothing.
            If LBoo_Auflistung_ergänzen = True Then
                LvGitter_ImportListe.Items.Clear()
            End If

            OKON()
            Dim LList_Import As List(Of FIMANAktienImportDatum)
            LList_Import = FIMANAktienImportDatum.ReadListe(LSQLServer, GMandant)
            If LList_Import.Count > 0 Then
                For Each LReco_drin As FIMANAktienImportDatum In LList_Import
                    Dim LBoo_OADatum As Boolean = False
                    LStr_Anbieter = LReco_drin.Anbieter
                    LStr_Anbieter_akt = LStr_Anbieter
                    ' For these named feeds, Datum is shown as the raw text of its number. Only
                    ' feeds not named here treat it as an OLE Automation date, as in
                    ' letztes_Import_Datum.
                    If LStr_Anbieter = "Nachrichten" Then
                        LStr_Datum = LReco_drin.Datum.ToString
                    ElseIf LStr_Anbieter = "NachrichtenV2" Then
                        LStr_Datum = LReco_drin.Datum.ToString
                    ElseIf LStr_Anbieter = "Termine" Then
                        LStr_Datum = LReco_drin.Datum.ToString
                    ElseIf LStr_Anbieter = "AktienStammV1" Then
                        LStr_Datum = LReco_drin.Datum.ToString
                    ElseIf LStr_Anbieter = "AktienKursV1" Then
                        LStr_Datum = LReco_drin.Datum.ToString
                    ElseIf LStr_Anbieter = "VotumV1" Then
                        LStr_Datum = LReco_drin.Datum.ToString
                    ElseIf LStr_Anbieter = "WikiV1" Then
                        LStr_Datum = LReco_drin.Datum.ToString
                    ElseIf LStr_Anbieter = "" Then
                        LStr_Datum = ""
                    Else
                        '+++++++++++++++++++
                        '+++ Datum
                        If LReco_drin.Datum > 0 Then
                            Try
                                LStr_Datum = Format(Date.FromOADate(LReco_drin.Datum), "dd.MM.yyyy")
                                LBoo_OADatum = True
                            Catch ex As Exception
                                ' Date.FromOADate throws for numbers outside its range. The row
                                ' then shows the day a week before today, whereas
                                ' letztes_Import_Datum returns an empty string in the same case.
                                LStr_Datum = Format(Now.AddDays(-7), "dd.MM.yyyy")
                                Anzeige("ERROR", "Anzeige_letztes_Import_Datum2", ex, ex.Message, True, True, False)
                            End Try
                        Else
                            LStr_Datum = ""
                        End If
                    End If

                    ' Jahr checken (aufgrund von Zahlenüberlauf)
                    LDbl_Datum = Val(LReco_drin.Datum)
                    If LBoo_Auflistung_ergänzen = True Then
                        LInt_Zeile_Akt += 1
                        ' Values of 20000000 and above are listed without the year test. Smaller
                        ' ones that were shown as a date are listed only when the "yyyy" text of
                        ' that date does not sort before "2000" when compared as a string; the
                        ' named feeds keep a number, not a date, and are always listed.
                        If LDbl_Datum < 20000000 Then
                            If LBoo_OADatum AndAlso Format(Date.FromOADate(LDbl_Datum), "yyyy") < "2000" Then
                            Else
                                Dim Kies As New ListViewItem(LStr_Anbieter)
                                Kies.SubItems.Add(LStr_Datum)
                                Kies.Tag = LStr_Anbieter
                                LvGitter_ImportListe.Items.Add(Kies)
                            End If
                        Else
                            Dim Kies As New ListViewItem(LStr_Anbieter)
                            Kies.SubItems.Add(LStr_Datum)
                            Kies.Tag = LStr_Anbieter
                            LvGitter_ImportListe.Items.Add(Kies)
                        End If
                    End If
                Next
            Else
                ' This runs whenever the import table has no rows, so the grid is emptied even
                ' when the caller asked not to rebuild it.
                LvGitter_ImportListe.Items.Clear()
            End If
        Catch ex As Exception
            Anzeige("ERROR", "ANZEIGE_LETZTES_IMPORT_DATUM", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Sub


    ''' <summary>
    ''' The DataView must carry columns named AKTIE and NR. Tag records which column holds the
    ''' value.
    ''' </summary>
    Public Sub CreateDataTable_Listbox(lbListe As ListBox, dv As DataView)
        lbListe.DataSource = dv
        lbListe.DisplayMember = "AKTIE"
        lbListe.ValueMember = "NR"
        lbListe.Tag = "NR"
    End Sub


    ''' <summary>
    ''' This always returns a record. The record stays empty when the access code is above 10 or the
    ''' right is missing, and codes above 10 get no message at all.
    ''' </summary>
    Public Function Aktien_Auswahl_Show() As FIMANAktienName
        Dim LRecoAktienName_Auswahl As New FIMANAktienName
        Try
            If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then

                If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).AKTIENKURSE = True Then

                    ' The fields are copied after the dialog closes, whatever its result, so a
                    ' cancelled choice returns whatever the form still holds.
                    Aktien_Auswahl.ShowDialog()

                    LRecoAktienName_Auswahl.AKTIE = Aktien_Auswahl.Gesellschaft
                    LRecoAktienName_Auswahl.ISIN = Aktien_Auswahl.ISIN
                    LRecoAktienName_Auswahl.WKN = Aktien_Auswahl.WKN
                    LRecoAktienName_Auswahl.TICKER = Aktien_Auswahl.Kuerzel
                    LRecoAktienName_Auswahl.NR = Aktien_Auswahl.Nr

                Else
                    Kein_Zugriff()
                End If
            End If
        Catch ex As Exception
            Anzeige("ERROR", "Buchen_Kontenplan", ex, ex.Message, True, True, False)
        End Try
        Return LRecoAktienName_Auswahl
    End Function


    Public Sub Liste_auflisten_AKTIEN(lbListe As ComboBox,
                                     LSQLServer As SQLDatenbank,
                                     LStr_Suchbegriff As String)
        ' NAME is aliased to AKTIE because the list binding displays the AKTIE column. NR serves
        ' as the value.
        Dim LStr_SQL_Abfrage_Drin As String = "" : LStr_SQL_Abfrage_Drin = "Select NAME AKTIE,NR " & _
                  "from AKTIEN_KATEGORIEN order by NAME"
        FIMANAktienName.CreateDataTable_AKTIEN(LStr_SQL_Abfrage_Drin, lbListe, LSQLServer, GMandant)
    End Sub


    ''' <summary>
    ''' Every dot is replaced, so "12.50" becomes "12,50" and "1.234.5" becomes "1,234,5". A Nothing
    ''' argument throws.
    ''' </summary>
    Public Function PunktUmwandlung(spalte As String) As String
        Return spalte.Replace(".", ",")
    End Function

    ''' <summary>
    ''' Matching is exact under the module's Option Compare. The first block gives each asset type
    ''' its own code from 0 to 10, and the fund categories below all map to 1. "Zertifikat" gives 9
    ''' but "Zertifikate" gives 1, and any unlisted text gives 0, the same as "Aktie".
    ''' </summary>
    Public Function Aktienart_Bestimmen(LStr_AktienArt As String) As Integer
        Dim LInt_AktienArt As Integer = 0 ' AKTIE, // Aktie Klassisch
        '                                  FONDS, // Fonds
        '                                  OPTION);   // Option
        Select Case LStr_AktienArt
            Case "Aktie" : LInt_AktienArt = 0
            Case "Fonds" : LInt_AktienArt = 1
            Case "Optionen" : LInt_AktienArt = 2

            Case "Anleihen" : LInt_AktienArt = 3
            Case "Devisen" : LInt_AktienArt = 4
            Case "Metalle" : LInt_AktienArt = 5
            Case "Münzen" : LInt_AktienArt = 6
            Case "Sonstige" : LInt_AktienArt = 7
            Case "Statistik" : LInt_AktienArt = 8
            Case "Zertifikat" : LInt_AktienArt = 9
            Case "Future" : LInt_AktienArt = 10

            Case "Aktien" : LInt_AktienArt = 1
            Case "Renten" : LInt_AktienArt = 1
            Case "Dachfonds" : LInt_AktienArt = 1
            Case "Mischfonds" : LInt_AktienArt = 1
            Case "Wertsicherung" : LInt_AktienArt = 1
            Case "Alternatives" : LInt_AktienArt = 1
            Case "Geldmarkt" : LInt_AktienArt = 1
            Case "Zertifikate" : LInt_AktienArt = 1
            Case "Garantie" : LInt_AktienArt = 1

            Case Else : LInt_AktienArt = 0
        End Select
        Return LInt_AktienArt
    End Function


    Public Sub DatumErgaenzen(LStrDatei As String,
                              LBooDatumsetzen As Boolean)
        ' Each call adds another date line at the top, so calling it twice leaves two dates.
        If LBooDatumsetzen = True Then
            ' Datum hineinschreiben

            ' Auslesen:
            Dim TextLine As String = String.Empty
            ' Reading and writing use the same Encoding.Default, so text the file holds in that
            ' code page survives the round trip.
            Using sr As New IO.StreamReader(LStrDatei, System.Text.Encoding.Default)
                While Not sr.EndOfStream
                    ' Every line passes through HTML_Wandler and ends in CRLF, whatever line
                    ' endings the file had. An empty file ends up holding only the date line.
                    TextLine &= HTML_Wandler(sr.ReadLine()) & vbCrLf
                End While
            End Using

            ' Datum dazuschreiben
            TextLine = Format(Now, "dd.MM.yyyy") & vbCrLf & TextLine

            ' Speichern
            Kill(LStrDatei)
            Using sw As New IO.StreamWriter(LStrDatei, False, System.Text.Encoding.Default)
                sw.Write(TextLine)
            End Using
        End If
    End Sub

End Module
