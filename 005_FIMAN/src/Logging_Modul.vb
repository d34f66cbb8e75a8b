Module Logging_Modul

    Public Sub Logging_Auswertung(ByVal LAus_Menue_Nummer As FIMAN.Auswahl,
                           ByVal LStr_Suchtext As String,
                           ByVal datDatum As Date,
                           ByVal LvLogging As ListView)
        Select Case LAus_Menue_Nummer
            Case Auswahl.Programmende
                Logging.ModulBeenden()
            Case Auswahl.Aktualisieren
                Logging.Suchen()
            Case Auswahl.zuruecksetzen
                ' Logs are deleted only when the user answers Yes. Any other answer leaves the
                ' logs and the list unchanged.
                If MsgBox("Sind Sie sicher, die Logs älter 1 Jahr (365 Tage) zu löschen ?", MsgBoxStyle.YesNo, "Logging löschen") = vbYes Then
                    Logging_loeschen(365, LStr_Suchtext, datDatum, LvLogging)
                    Logging.Logging_SetMode()
                    Logging.Suchen()
                End If
            ' The four deletion cases differ only in the number of days: 365, 180, 90 or 30.
            Case Auswahl.Hilfe_Halbjahr
                If MsgBox("Sind Sie sicher, die Logs älter 1/2 Jahr (180 Tage) zu löschen ?", MsgBoxStyle.YesNo, "Logging löschen") = vbYes Then
                    Logging_loeschen(180, LStr_Suchtext, datDatum, LvLogging)
                    Logging.Logging_SetMode()
                    Logging.Suchen()
                End If
            Case Auswahl.Hilfe_Quartal
                If MsgBox("Sind Sie sicher, die Logs älter 1/4 Jahr (90 Tage) zu löschen ?", MsgBoxStyle.YesNo, "Logging löschen") = vbYes Then
                    Logging_loeschen(90, LStr_Suchtext, datDatum, LvLogging)
                    Logging.Logging_SetMode()
                    Logging.Suchen()
                End If
            Case Auswahl.Hilfe_Monat
                If MsgBox("Sind Sie sicher, die Logs älter 1 Monat (30 Tage) zu löschen ?", MsgBoxStyle.YesNo, "Logging löschen") = vbYes Then
                    Logging_loeschen(30, LStr_Suchtext, datDatum, LvLogging)
                    Logging.Logging_SetMode()
                    Logging.Suchen()
                End If
            Case Auswahl.Offline_Hilfe_anzeigen
                Logging.Offline_Hilfe_anzeigen()
            Case Auswahl.EXCEL_vorbereiten_Tab
                Noch_Nicht("Hier gibt es keinen Ausdruck")
            Case Auswahl.Hilfe_Assistent
                Logging.Hilfe_Assistent()
            ' These choices do nothing in the log viewer.
            Case Auswahl.OK
            Case Auswahl.Abbruch
            Case Auswahl.Speichern
            Case Auswahl.Halt
        End Select
    End Sub

    Public Sub Logging_loeschen(ByVal LInt_Zeitraum As Integer,
                                ByVal LStr_Suchtext As String,
                                ByVal datDatum As Date,
                                ByVal LvLogging As ListView)


        ' OKON runs before the Try and OKOFF after it, so OKOFF is reached whether or not an
        ' exception is caught.
        OKON()
        Try
            Info_Zeile("INFO", "Logging-Werte für " & LInt_Zeitraum.ToString & " Tage werden gelöscht.", "", False)
            Dim LBoo_Ret As Boolean = False
            ' The cutoff counts back from the current moment, not from datDatum, and keeps the
            ' time of day. For example, 90 days before 15 May 14:30 is 14 February 14:30.
            Dim datBis As Date = Now.AddDays(-LInt_Zeitraum)
            LBoo_Ret = FIMANLogging.Delete(datBis, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
            ' The list is reloaded with the same search text and date, so it shows the state after
            ' the deletion.
            Logging_Anzeigen(LStr_Suchtext, datDatum, LvLogging)
            If Not LBoo_Ret Then
                Info_Zeile("INFO", "Logging-Werte konnten nicht gelöscht werden.", "", False)
                Exit Try
            End If
            Info_Zeile("INFO", "Logging-Werte wurden gelöscht.", "", False)


            Dim Protokoll As New FIMANProtokoll
            Protokoll.LvProtokoll = Protokoll_DummyLV()
            Protokoll.Protokoll_Art = FIMANProtokoll.Art.Nur_anzeigen
            Protokoll.LBoo_Fenster_nach_vorne_bringen = True
            Protokoll.PanVerlaufsanzeige = Verlaufsanzeige_Dummy()

            Hauptprotokoll_anzeigen("Loggisch loeschen", Protokoll,
                                    "Logging gelöscht für " & LInt_Zeitraum.ToString & " Tage",
                                    AgentenSpeakIcons.Information)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Logging_loeschen", ex, ex.Message, True, True, False)
        End Try
        OKOFF()
    End Sub


    ''' <summary>
    ''' Returns True unless CreateDataTable_Logging throws.
    ''' </summary>
    Public Function Logging_Anzeigen(ByVal LStr_Suchtext As String,
                                     ByVal datDatum As Date,
                                     ByVal LvLogging As ListView) As Boolean
        Try
            CreateDataTable_Logging(LStr_Suchtext, FIMANDatenbank.GSQLServer, datDatum, LvLogging)
            Return True
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Liste_fuellen_Bausparen", ex, ex.Message, True, True, False)
            Return False
        End Try
    End Function


    Public Sub CreateDataTable_Logging(ByVal LStr_Suchtext As String,
                                       ByVal LSQLServer As SQLDatenbank,
                                       ByVal datDatum As Date,
                                       ByVal LvLogging As ListView)
        OKON()
        Try
            ' The list is cleared before reading, so an empty result or a caught error leaves it
            ' empty rather than showing old rows.
            LvLogging.Items.Clear()
            Dim Logging As List(Of FIMANLogging) = FIMANLogging.ReadListe(datDatum, LStr_Suchtext, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
            If Logging.Count > 0 Then
                For Each loggingItem As FIMANLogging In Logging
                    ' The date text follows the current culture's format.
                    Dim lvi As New ListViewItem(loggingItem.Datum.ToString)
                    lvi.SubItems.Add(loggingItem.Modul)
                    lvi.SubItems.Add(loggingItem.Text)
                    lvi.SubItems.Add(loggingItem.PC)
                    ' Each row keeps the entry's NR in its Tag.
                    lvi.Tag = loggingItem.NR
                    lvi.ToolTipText = loggingItem.Datum.ToString
                    LvLogging.Items.Add(lvi)
                Next
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Logging_Anzeigen", ex, ex.Message, True, True, False)
        End Try
        OKOFF()

    End Sub

End Module
