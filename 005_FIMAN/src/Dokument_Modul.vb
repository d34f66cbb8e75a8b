Module Dokument_Modul

#Region "Dokumente Sub's und Funktionen"

    ''' <summary>
    ''' Copies the document records of a pre-booking onto the journal entry. Only the record is
    ''' copied, with the same link and file name, so no file is duplicated. Type 0 (plain booking)
    ''' and any other value copy nothing. The source list is chosen only by type: 1 reads from
    ''' Vorbuchen, 2 from DoppelVorbuchen.
    ''' </summary>
    Public Sub Dokumente_ausVorbuchen_speichern(LInt_Quelle As eQuelle, LInt_VorbuchenNummer As Integer, LInt_JournalID As Integer, LInt_Vorbuchungsart As Integer)     '0 = Buchung, 1 = Vorbuchung , 2 = Doppel - Vorbuchung

        Select Case LInt_Vorbuchungsart
            Case 0
            Case 1
                Dim t_VorbuchenDokumentenListe As List(Of FIMANDokumente) = FIMANDokumente.ReadListe(LInt_VorbuchenNummer, eQuelle.Vorbuchen, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                If t_VorbuchenDokumentenListe.Count > 0 Then
                    For Each t_VorbuchenDokument In t_VorbuchenDokumentenListe
                        ' The new record keeps the source's Dateiname, so both records refer to
                        ' the same stored file.
                        DokumenteLink_speichern(eQuelle.Buchung, LInt_JournalID, t_VorbuchenDokument.Titel, t_VorbuchenDokument.Beschreibung, t_VorbuchenDokument.Link, t_VorbuchenDokument.Dateiname)
                    Next
                    HelperModul.Info_Zeile("INFO", "Die Dokumente aus Vorbuchen wurden in die Buchung übernommen", "", False)
                End If
            Case 2
                Dim t_DoppelVorbuchenDokumentenListe As List(Of FIMANDokumente) = FIMANDokumente.ReadListe(LInt_VorbuchenNummer, eQuelle.DoppelVorbuchung, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                If t_DoppelVorbuchenDokumentenListe.Count > 0 Then
                    For Each t_DoppelVorbuchenDokument In t_DoppelVorbuchenDokumentenListe
                        DokumenteLink_speichern(eQuelle.Buchung, LInt_JournalID, t_DoppelVorbuchenDokument.Titel, t_DoppelVorbuchenDokument.Beschreibung, t_DoppelVorbuchenDokument.Link, t_DoppelVorbuchenDokument.Dateiname)
                    Next
                    HelperModul.Info_Zeile("INFO", "Die Dokumente aus Doppel-Vorbuchen wurden in die Buchung übernommen", "", False)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Same link-only copy as for pre-bookings, from a standing booking onto the journal entry.
    ''' </summary>
    Public Sub Dokumente_ausDauerbuchungen_speichern(LInt_DauerbuchungsNummer As Integer, LInt_JournalID As Integer)
        Dim t_DauerbuchunsDokumentenListe As List(Of FIMANDokumente) = FIMANDokumente.ReadListe(LInt_DauerbuchungsNummer, eQuelle.Dauerbuchung, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
        If t_DauerbuchunsDokumentenListe.Count > 0 Then
            For Each t_DauerbuchungsDokument In t_DauerbuchunsDokumentenListe
                DokumenteLink_speichern(eQuelle.Buchung, LInt_JournalID, t_DauerbuchungsDokument.Titel, t_DauerbuchungsDokument.Beschreibung, t_DauerbuchungsDokument.Link, t_DauerbuchungsDokument.Dateiname)
            Next
            HelperModul.Info_Zeile("INFO", "Die Dokumente aus Vorbuchen wurden in die Buchung übernommen", "", False)
        End If
    End Sub

    Public Sub Dokumente_ausDauerUeberweisungen_speichern(LInt_DauerUeberweisungsNummer As Integer, LInt_UeberweisungsID As Integer)
        ' A transfer ID of zero or less is treated as no transfer, and nothing is read.
        If LInt_UeberweisungsID > 0 Then
            Try
                Dim t_DauerUeberweisungsListe As List(Of FIMANDokumente) = FIMANDokumente.ReadListe(LInt_DauerUeberweisungsNummer, eQuelle.Dauerueberweisung, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                If t_DauerUeberweisungsListe.Count > 0 Then
                    For Each t_DauerUeberweisung In t_DauerUeberweisungsListe
                        ' The target source here is Ueberweisungen, not Buchung, because the
                        ' records belong to the transfer.
                        DokumenteLink_speichern(eQuelle.Ueberweisung, LInt_UeberweisungsID, t_DauerUeberweisung.Titel, t_DauerUeberweisung.Beschreibung, t_DauerUeberweisung.Link, t_DauerUeberweisung.Dateiname)
                    Next
                    HelperModul.Info_Zeile("INFO", "Die Dokumente aus Vorbuchen wurden in die Buchung übernommen", "", False)
                End If
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Dokumente_ausDauerUeberweisungen_speichern", ex, ex.Message, True, True, False)
            End Try
        Else
            HelperModul.Info_Zeile("ERROR", "Es wurde keine Überweisung gefunden.", "", False)
        End If
    End Sub

    ''' <summary>
    ''' Stores a document record without copying any file. Link and Dateiname are stored exactly as
    ''' passed in.
    ''' </summary>
    Public Sub DokumenteLink_speichern(LInt_Quelle As eQuelle, LLon_DBNR As Long, LStr_Titel As String, LStr_Beschreibung As String, LStr_Link As String, LStr_Dateiname As String)
        Try
            ' Extensions not listed below keep the value 0, for example "png".
            Dim t_Dokumentenart As eDokumentenart = 0                                                     'Typ des Dokumentes ermitteln
            ' The extension is matched without its dot, so "beleg.v2.pdf" gives "pdf". An empty
            ' link gives an empty extension, which matches nothing.
            Select Case LCase(Replace(IO.Path.GetExtension(LStr_Link), ".", ""))
                Case "doc", "docx"
                    t_Dokumentenart = eDokumentenart.Word
                Case "xls", "xlsx"
                    t_Dokumentenart = eDokumentenart.Excel
                Case "jpg", "bmp", "gif", "jpeg", "tiff", "tif"                                           'alle gängigen Bildtypen
                    t_Dokumentenart = eDokumentenart.Bild
                Case "pdf"
                    t_Dokumentenart = eDokumentenart.Pdf
            End Select
            ' An empty link stores nothing and shows no message.
            If LStr_Link <> "" Then                                                                                                                                                        '---------- Wenn kein Link, dann kein Dokument vorhanden ----------                   
                Dim t_Dokument As New FIMANDokumente
                t_Dokument.DBNR = LLon_DBNR
                t_Dokument.Titel = LStr_Titel
                t_Dokument.Beschreibung = LStr_Beschreibung
                t_Dokument.Link = LStr_Link
                t_Dokument.Dokumentenart = t_Dokumentenart
                t_Dokument.Datum = Now()
                t_Dokument.Quelle = LInt_Quelle
                t_Dokument.Dateiname = LStr_Dateiname
                ' A failed Add only writes an error line. Exceptions are caught below and shown
                ' through Fehler.Anzeige.
                If Not t_Dokument.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) Then
                    HelperModul.Info_Zeile("ERROR", "Die Dokumentenzuweisungen konnte nicht gespeichert werden.", "", False)
                Else
                    HelperModul.Info_Zeile("INFO", "Das Dokument " & t_Dokument.Titel & " wurde gespeichert.", "", False)
                End If
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "NachBuchen_Dokumente_speichern", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Public Sub Dokumente_Loeschen(LInt_Nr As Integer)
        Try
            ' A number of zero or less returns without asking the user.
            If LInt_Nr > 0 Then
                Dim r As Integer = MsgBox("Wollen Sie dieses Dokument wirklich löschen ?", MsgBoxStyle.YesNo, "Dokument löschen")
                ' Only an explicit Yes deletes. No, or closing the box, leaves the record in
                ' place.
                If r = vbYes Then
                    Dim LDok_Dokumente As New FIMANDokumente
                    If LDok_Dokumente.Delete(LInt_Nr, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) Then
                        HelperModul.Info_Zeile("INFO", "Das Dokument " & LInt_Nr.ToString & " wurde gelöscht.", "", False)
                    Else
                        HelperModul.Info_Zeile("ERROR", "Das Dokument " & LInt_Nr.ToString & " wurde nicht gelöscht.", "", False)
                    End If
                End If
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Dokument_loeschen", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the file into the client's document folder under a new name, then stores the record.
    ''' The record is only written if the copy succeeded. Returns True only when the record was stored.
    ''' </summary>
    Public Function Dokumente_speichern(LInt_Quelle As eQuelle, LLon_DBNR As Long, LStr_Titel As String, LStr_Beschreibung As String, LStr_Link As String) As Boolean
        Try
            If LStr_Link <> "" Then                                                                                                                                                        '---------- Wenn kein Link, dann kein Dokument vorhanden ----------
                Dim t_Pfad = IO.Path.GetDirectoryName(LStr_Link)                                                                                                                            'Pfad des Dokumentes ermitteln (ohne Dateinamen)
                Dim t_Dateiname = IO.Path.GetFileName(LStr_Link)                                                                                                                            'Dateinamen des Dokumentes ermitteln (ohne Suchpfad)
                ' The stored name is a new GUID plus the original extension, so "Rechnung.pdf"
                ' becomes "<guid>.pdf". This keeps two files with the same name from overwriting
                ' each other in the folder.
                Dim t_Guid = Guid.NewGuid.ToString + IO.Path.GetExtension(LStr_Link)                                                                                                        'Neuen eindeutigen Dateinamen vergeben
                ' The folder is refreshed before the copy, and the same value is used again for
                ' Dateiname. This keeps the stored path in line with where the file was copied.
                FIMANMandant.GMandant.Datenpfad_Dokumente = Get_Datenpfad_Dokumente()
                If CopyFile(t_Pfad, FIMANMandant.GMandant.Datenpfad_Dokumente, t_Dateiname, t_Guid, 1, 2, True) Then                                                                        'Kopieren der Datei in den Dokumentenordner
                    Dim t_Dokumentenart As eDokumentenart = 0                                                                                                                               'Typ des Dokumentes ermitteln
                    Select Case LCase(Replace(IO.Path.GetExtension(LStr_Link), ".", ""))
                        Case "doc", "docx"
                            t_Dokumentenart = eDokumentenart.Word
                        Case "xls", "xlsx"
                            t_Dokumentenart = eDokumentenart.Excel
                        Case "jpg", "bmp", "gif", "jpeg", "tiff", "tif"                                                                                                                     'alle gängigen Bildtypen
                            t_Dokumentenart = eDokumentenart.Bild
                        Case "pdf"
                            t_Dokumentenart = eDokumentenart.Pdf
                    End Select

                    If LStr_Link <> "" Then                                                                                                                                                     '---------- Wenn kein Link, dann kein Dokument vorhanden ----------                   
                        Dim t_Dokument As New FIMANDokumente
                        t_Dokument.DBNR = LLon_DBNR
                        ' An empty title falls back to the original file name without its folder,
                        ' for example "Rechnung.pdf".
                        If LStr_Titel = "" Then LStr_Titel = t_Dateiname
                        t_Dokument.Titel = LStr_Titel
                        t_Dokument.Beschreibung = LStr_Beschreibung
                        ' Link keeps the user's original path. Dateiname below holds the full path
                        ' of the copy in the document folder.
                        t_Dokument.Link = LStr_Link
                        t_Dokument.Dokumentenart = t_Dokumentenart
                        t_Dokument.Datum = Now()
                        t_Dokument.Quelle = LInt_Quelle
                        t_Dokument.Dateiname = Helper.QualifyPath(FIMANMandant.GMandant.Datenpfad_Dokumente) & t_Guid
                        If Not t_Dokument.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) Then
                            HelperModul.Info_Zeile("ERROR", "Die Dokumentenzuweisungen konnte nicht gespeichert werden.", "", False)
                        Else
                            HelperModul.Info_Zeile("INFO", "Das Dokument " & t_Dokument.Titel & " wurde gespeichert.", "", False)
                            Dokumente_speichern = True
                        End If
                    End If
                Else
                    HelperModul.Info_Zeile("ERROR", "Das Dokument konnte nicht zum Zielpfad kopiert werden.", "", False)
                End If
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "NachBuchen_Dokumente_speichern", ex, ex.Message, True, True, False)
        End Try
    End Function

#End Region

End Module
