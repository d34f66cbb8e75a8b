Imports FIMAN.Aktien_Unternehmen

Imports FIMANAktien

Partial Module Aktien_Modul

    Public Sub Chart_darstellen(ByVal KursListe As List(Of FIMANAktienKurs),
                               ByVal chKurse As Windows.Forms.DataVisualization.Charting.Chart, ByVal LStr_Titeltext As String, ByVal LBoo_TitelDarstellen As Boolean, LT_Zeitformat As ZeitAnzeige)

      Try
        Dim LInt_Pos As Integer
        Dim LDat_Datum As Double
        Dim LDou_Kurs As Double
        Dim LStr_Tooltip As String

        Dim LInt_Min As Double
        Dim LDat_Min As Double
        Dim LInt_Max As Double
        Dim LDat_Max As Double

        chKurse.Series("Kurs").Points.Clear()
        chKurse.Series("Kurs").ChartType = DataVisualization.Charting.SeriesChartType.Line

        Dim LInt_Grafik_Punkt As Integer = 0
        Try
          If KursListe.Count > 0 Then
            chKurse.Series("Kurs").Points.Clear()
            ' This overload plots the list from its last entry to its first, while the other one
            ' runs forward.
            For LInt_Pos = KursListe.Count - 1 To 0 Step -1
              LDat_Datum = KursListe.Item(LInt_Pos).DATUM
              Try
                LDou_Kurs = KursListe.Item(LInt_Pos).KursClose
              Catch ex As Exception
                Fehler.Anzeige("ERROR", "Aktien_Modul:Chart_darstellen2", ex, ex.Message, True, True)
              End Try

              LStr_Tooltip = ""

              If LDou_Kurs > 0 Then
                Try
                  LStr_Tooltip = "Datum: " & Format(System.DateTime.FromOADate(LDat_Datum), "dd.MM.yyyy") & vbCrLf _
                                           & "Uhrzeit: " & Format(Format(System.DateTime.FromOADate(KursListe.Item(LInt_Pos).DATUM), "HH:mm"), "") & vbCrLf _
                                           & "Wert: " & Zahlformat(LDou_Kurs, 0, True, False, 4)
                Catch ex As Exception
                  Fehler.Anzeige("ERROR", "Aktien_Kurseverwaltung:Chart_darstellen3", ex, ex.Message, True, True)
                End Try

                Try
                  Select Case LT_Zeitformat
                    Case ZeitAnzeige.Tag
                      chKurse.Series("Kurs").Points.AddXY(Format(System.DateTime.FromOADate(KursListe.Item(LInt_Pos).DATUM), "dd.MM.yy"), LDou_Kurs)
                    Case ZeitAnzeige.Uhrzeit
                      chKurse.Series("Kurs").Points.AddXY(Format(System.DateTime.FromOADate(KursListe.Item(LInt_Pos).DATUM), "HH:mm"), LDou_Kurs)
                  End Select

                  chKurse.Series("Kurs").Points(LInt_Grafik_Punkt).ToolTip = LStr_Tooltip

                  If LDou_Kurs < LInt_Min Or LInt_Min = 0 Then
                    LInt_Min = LDou_Kurs
                    LDat_Min = LInt_Grafik_Punkt
                  End If

                  If LDou_Kurs > LInt_Max Then
                    LInt_Max = LDou_Kurs
                    LDat_Max = LInt_Grafik_Punkt
                  End If

                  LInt_Grafik_Punkt += 1

                Catch ex As Exception
                  Fehler.Anzeige("ERROR", "Aktien_Modul:Chart_darstellen4", ex, ex.Message, True, True)
                End Try

              End If

            Next LInt_Pos

            Try
              ' Beginn Datenpunkte ansprechen
              If LInt_Grafik_Punkt > 0 Then
                ' Both markers are set whenever at least one point was plotted, including index 0.
                chKurse.Series("Kurs").Points(ConvertToInteger(LDat_Min)).MarkerImage = QualifyPath(BootPfad) & "Images\Min.bmp"
                chKurse.Series("Kurs").Points(ConvertToInteger(LDat_Max)).MarkerImage = QualifyPath(BootPfad) & "Images\Max.bmp"
              End If

              chKurse.ChartAreas("Kurs").Position.Height = 84

              If LBoo_TitelDarstellen = True Then
                CType(chKurse.Titles, System.Collections.ObjectModel.Collection(Of DataVisualization.Charting.Title)).Item(0).Text = LStr_Titeltext
              End If

              chKurse.Visible = True

            Catch ex As Exception
              Fehler.Anzeige("ERROR", "Aktien_Modul:Chart_darstellen5", ex, ex.Message, True, True)
            End Try

          Else ' Anzahl > 0
            ' An empty list hides the chart instead of showing an empty one.
            chKurse.Visible = False
          End If

        Catch ex As Exception
          Fehler.Anzeige("ERROR", "Aktien_Modul:Chart_darstellen6", ex, ex.Message, True, True)
        End Try
      Catch ex As Exception
        Fehler.Anzeige("ERROR", "Aktien_Modul:Chart_darstellen7", ex, ex.Message, True, True)
      End Try
    End Sub

    Public Sub Chart_darstellen(ByVal KursListe As List(Of FIMANAktienKurs),
                               ByVal chKurse As Windows.Forms.DataVisualization.Charting.Chart, ByVal chChartdarstellung As ChartArt,
                               ByVal LDou_alter_Kurs As Double, ByVal LInt_Aktien_Art As Integer, ByVal LStr_Aktiename_Kurse As String,
                               ByVal LBoo_TitelDarstellen As Boolean, ByVal LBoo_EuroFaktor_bei_Index_anpassen As Boolean,
                               ByVal LBoo_Werte_sind_Euro As Boolean, ByVal LBoo_Umsatz_anzeigen As Boolean, ByVal LT_Zeitformat As ZeitAnzeige,
                               ByVal LInt_TrendZeitraum As Integer)

      Try

        Dim LInt_Pos As Integer
        Dim LDat_Datum As Double
        Dim LDou_Kurs, LDou_Kurs30 As Double
        Dim LDou_Open, LDou_High, LDou_Low As Double
        Dim LStr_Tooltip30, LStr_Tooltip As String
        Dim LStr_Umsatz_Tooltip As String
        Dim LBoo_Umrechnung_Durchgeführt As Boolean

        Dim LInt_Min As Double
        Dim LDat_Min As Double
        Dim LInt_Max As Double
        Dim LDat_Max As Double

        chKurse.Series("Kurs").Points.Clear()
        chKurse.Series("30Tage").Points.Clear()
        chKurse.Series("Umsatz").Points.Clear()
        chKurse.Series("Kurs").ChartType = DataVisualization.Charting.SeriesChartType.Line
        ' Starts at -1 because it is raised before each add, which makes it the index of the point
        ' just added to 30Tage.
        Dim LInt_Grafik_Punkt30 As Integer = -1
        Dim LInt_Grafik_Punkt As Integer = 0
        Dim LDou_Umsatz As Double = 0

        Try
          If KursListe.Count > 0 Then
            chKurse.Series("Kurs").Points.Clear()
            chKurse.Series("30Tage").Points.Clear()
            chKurse.Series("Umsatz").Points.Clear()

            For LInt_Pos = 0 To KursListe.Count - 1
              LDat_Datum = KursListe.Item(LInt_Pos).DATUM

              If LInt_TrendZeitraum > 0 Then
                Try
                  ' Positions 0 to N - 1 get Kurs30 = 0, and the
                  ' Durchschnittskurse branch below skips points whose Kurs30 is not above 0. If N
                  ' is 0 or less, Kurs30 keeps whatever value the list item already had.
                  If LInt_Pos >= LInt_TrendZeitraum Then
                    Dim LDou_Kurs_Summe As Double = 0
                    Dim LDou_Kurs_Mittel As Double

                    For LInt2_POS As Integer = LInt_TrendZeitraum To 1 Step -1
                      ' The average covers the N entries before the current one, not the current
                      ' one itself. It reads KursCloseBereinigt, which this loop never changes, so
                      ' converting earlier items does not feed into it. Example: N = 3 at position
                      ' 5 sums positions 2, 3 and 4 and divides by 3.
                      LDou_Kurs_Summe += KursListe.Item(LInt_Pos - LInt2_POS).KursCloseBereinigt
                    Next
                    LDou_Kurs_Mittel = LDou_Kurs_Summe / LInt_TrendZeitraum
                    ' The average is written back into the caller's list items.
                    KursListe.Item(LInt_Pos).Kurs30 = LDou_Kurs_Mittel
                  Else
                    KursListe.Item(LInt_Pos).Kurs30 = 0
                  End If

                Catch ex As Exception
                  Fehler.Anzeige("ERROR", "Aktien_Kurseverwaltung:Chart_darstellen1", ex, ex.Message, True, True)
                End Try

              End If

              Try
                If LInt_Aktien_Art <> 8 Then  ' kein Index 
                  ' For non-index entries the LBoo_Werte_sind_Euro argument is replaced item by
                  ' item, so the passed value only matters for index entries.
                  LBoo_Werte_sind_Euro = WaehrungsanzeigeFaktor(KursListe.Item(LInt_Pos).Waehrung)
                  If LBoo_Werte_sind_Euro = True Then
                    LDou_Kurs = KursListe.Item(LInt_Pos).KursCloseBereinigt / WaehrungsFaktor(KursListe.Item(LInt_Pos).Waehrung)
                    LDou_Kurs30 = KursListe.Item(LInt_Pos).Kurs30 / WaehrungsFaktor(KursListe.Item(LInt_Pos).Waehrung)
                    ' Open, High, Low, close and average are converted only into locals, and the
                    ' tooltip below reads the converted values from them. Example: a factor of
                    ' 1.1 turns a close of 110 into 100.
                    LDou_Open = KursListe.Item(LInt_Pos).KursOpen / WaehrungsFaktor(KursListe.Item(LInt_Pos).Waehrung)
                    LDou_High = KursListe.Item(LInt_Pos).KursHigh / WaehrungsFaktor(KursListe.Item(LInt_Pos).Waehrung)
                    LDou_Low = KursListe.Item(LInt_Pos).KursLow / WaehrungsFaktor(KursListe.Item(LInt_Pos).Waehrung)
                    LBoo_Umrechnung_Durchgeführt = True
                  Else
                    LDou_Kurs = KursListe.Item(LInt_Pos).KursCloseBereinigt
                    LDou_Kurs30 = KursListe.Item(LInt_Pos).Kurs30
                    LDou_Open = KursListe.Item(LInt_Pos).KursOpen
                    LDou_High = KursListe.Item(LInt_Pos).KursHigh
                    LDou_Low = KursListe.Item(LInt_Pos).KursLow
                    LBoo_Umrechnung_Durchgeführt = False
                  End If
                Else ' Indexe                                                              ' Index ist auch in der KursListe
                  ' Index entries are converted only when LBoo_EuroFaktor_bei_Index_anpassen is
                  ' set.
                  If LBoo_EuroFaktor_bei_Index_anpassen = False Then
                    LDou_Kurs = KursListe.Item(LInt_Pos).KursCloseBereinigt
                    LDou_Kurs30 = KursListe.Item(LInt_Pos).Kurs30
                    LDou_Open = KursListe.Item(LInt_Pos).KursOpen
                    LDou_High = KursListe.Item(LInt_Pos).KursHigh
                    LDou_Low = KursListe.Item(LInt_Pos).KursLow
                    LBoo_Umrechnung_Durchgeführt = False
                  Else
                    LDou_Kurs = KursListe.Item(LInt_Pos).KursCloseBereinigt / WaehrungsFaktor(KursListe.Item(LInt_Pos).Waehrung)
                    LDou_Kurs30 = KursListe.Item(LInt_Pos).Kurs30 / WaehrungsFaktor(KursListe.Item(LInt_Pos).Waehrung)
                    LDou_Open = KursListe.Item(LInt_Pos).KursOpen / WaehrungsFaktor(KursListe.Item(LInt_Pos).Waehrung)
                    LDou_High = KursListe.Item(LInt_Pos).KursHigh / WaehrungsFaktor(KursListe.Item(LInt_Pos).Waehrung)
                    LDou_Low = KursListe.Item(LInt_Pos).KursLow / WaehrungsFaktor(KursListe.Item(LInt_Pos).Waehrung)
                    LBoo_Umrechnung_Durchgeführt = (LBoo_Werte_sind_Euro = WaehrungsanzeigeFaktor(KursListe.Item(LInt_Pos).Waehrung))
                  End If

                End If
              Catch ex As Exception
                Fehler.Anzeige("ERROR", "Aktien_Kurseverwaltung:Chart_darstellen2", ex, ex.Message, True, True)
              End Try

              ' The volume total also includes entries whose price is 0 or below, which are not
              ' plotted. It only decides whether the volume area is shown.
              LDou_Umsatz += KursListe.Item(LInt_Pos).Umsatz

              LStr_Tooltip = ""
              LStr_Tooltip30 = ""
              LStr_Umsatz_Tooltip = ""
              ' Only positive prices are plotted. LInt_Grafik_Punkt counts plotted points, so it
              ' is the index of the point just added to both the Kurs and the Umsatz series.
              If LDou_Kurs > 0 Then
                Try
                  LStr_Tooltip = "Datum: " & Format(System.DateTime.FromOADate(LDat_Datum), "dd.MM.yyyy") & vbCrLf _
                                           & "Uhrzeit: " & Format(Format(System.DateTime.FromOADate(KursListe.Item(LInt_Pos).DATUM), "HH:mm"), "") & vbCrLf _
                                           & "Open : " & Zahlformat(LDou_Open, 0, True, False, 4) & vbCrLf _
                                           & "High : " & Zahlformat(LDou_High, 0, True, False, 4) & vbCrLf _
                                           & "Low  : " & Zahlformat(LDou_Low, 0, True, False, 4) & vbCrLf _
                                           & "Close: " & Zahlformat(LDou_Kurs, 0, True, False, 4)
                  LStr_Umsatz_Tooltip = "Datum : " & Format(System.DateTime.FromOADate(LDat_Datum), "dd.MM.yyyy") & vbCrLf _
                                           & "Umsatz : " & KursListe.Item(LInt_Pos).Umsatz.ToString
                  If LInt_TrendZeitraum > 0 Then
                    LStr_Tooltip30 = "Datum : " & Format(System.DateTime.FromOADate(LDat_Datum), "dd.MM.yyyy") & vbCrLf _
                                         & "Mittelwert : " & Zahlformat(LDou_Kurs30, 0, True, False, 4)
                  End If
                Catch ex As Exception
                  Fehler.Anzeige("ERROR", "Aktien_Kurseverwaltung:Chart_darstellen3", ex, ex.Message, True, True)
                End Try

                Try
                  Select Case LT_Zeitformat
                    Case ZeitAnzeige.Tag
                      chKurse.Series("Kurs").Points.AddXY(Format(System.DateTime.FromOADate(KursListe.Item(LInt_Pos).DATUM), "dd.MM.yy"), LDou_Kurs)
                    Case ZeitAnzeige.Uhrzeit
                      chKurse.Series("Kurs").Points.AddXY(Format(System.DateTime.FromOADate(KursListe.Item(LInt_Pos).DATUM), "HH:mm"), LDou_Kurs)
                  End Select

                  chKurse.Series("Kurs").Points(LInt_Grafik_Punkt).ToolTip = LStr_Tooltip

                  If LInt_TrendZeitraum > 0 Then
                    Select Case chChartdarstellung
                      Case ChartArt.Durchschnittskurse
                        If KursListe.Item(LInt_Pos).Kurs30 > 0 Then
                          LInt_Grafik_Punkt30 += 1
                          ' The average and volume series always use dd.MM.yy labels, whatever
                          ' LT_Zeitformat sets for the price series.
                          chKurse.Series("30Tage").Points.AddXY(Format(System.DateTime.FromOADate(KursListe.Item(LInt_Pos).DATUM), "dd.MM.yy"), LDou_Kurs30)
                          chKurse.Series("30Tage").Points(LInt_Grafik_Punkt30).ToolTip = LStr_Tooltip30
                        End If
                      Case ChartArt.Vortageskurs
                        If LDou_alter_Kurs > 0 Then
                          LInt_Grafik_Punkt30 += 1
                          ' Vortageskurs draws the previous price as a flat line at every plotted
                          ' date, and only when N is above 0.
                          chKurse.Series("30Tage").Points.AddXY(Format(System.DateTime.FromOADate(KursListe.Item(LInt_Pos).DATUM), "dd.MM.yy"), LDou_alter_Kurs)
                        End If
                    End Select
                  End If

                  ' A minimum of 0 means none is set yet, which works because only positive prices
                  ' get here. LDat_Min and LDat_Max hold point indexes, not dates.
                  If LDou_Kurs < LInt_Min Or LInt_Min = 0 Then
                    LInt_Min = LDou_Kurs
                    LDat_Min = LInt_Grafik_Punkt
                  End If

                  If LDou_Kurs > LInt_Max Then
                    LInt_Max = LDou_Kurs
                    LDat_Max = LInt_Grafik_Punkt
                  End If

                  chKurse.Series("Umsatz").Points.AddXY(Format(System.DateTime.FromOADate(KursListe.Item(LInt_Pos).DATUM), "dd.MM.yy"), KursListe.Item(LInt_Pos).Umsatz)
                  chKurse.Series("Umsatz").Points(LInt_Grafik_Punkt).ToolTip = KursListe.Item(LInt_Pos).Umsatz.ToString
                  LInt_Grafik_Punkt += 1

                Catch ex As Exception
                  Fehler.Anzeige("ERROR", "Aktien_Kurseverwaltung:Chart_darstellen4", ex, ex.Message, True, True)
                End Try

              End If

            Next LInt_Pos

            Try
              ' Beginn Datenpunkte ansprechen
              If LInt_Grafik_Punkt > 0 Then
                ' Both markers are set whenever at least one point was plotted, including index 0.
                chKurse.Series("Kurs").Points(ConvertToInteger(LDat_Min)).MarkerImage = QualifyPath(BootPfad) & "Images\Min.bmp"
                chKurse.Series("Kurs").Points(ConvertToInteger(LDat_Max)).MarkerImage = QualifyPath(BootPfad) & "Images\Max.bmp"
              End If


              chKurse.ChartAreas("Kurs").Position.Height = 84

              ' Position.Height is a percentage of the chart. 62 leaves room below for the volume
              ' area, and 84 is used when that area is hidden.
              If LDou_Umsatz > 0 And LBoo_Umsatz_anzeigen = True Then
                chKurse.ChartAreas("Kurs").Position.Height = 62
                chKurse.ChartAreas("Umsatz").Visible = True
              Else
                chKurse.ChartAreas("Kurs").Position.Height = 84
                chKurse.ChartAreas("Umsatz").Visible = False
              End If

              If LBoo_TitelDarstellen = True Then
                ' The chart must already hold at least one title. Otherwise the exception is
                ' reported by the handler below and the chart is not made visible.
                CType(chKurse.Titles, System.Collections.ObjectModel.Collection(Of DataVisualization.Charting.Title)).Item(0).Text = LStr_Aktiename_Kurse
              End If


              chKurse.Visible = True

            Catch ex As Exception
              Fehler.Anzeige("ERROR", "Aktien_Kurseverwaltung:Chart_darstellen5", ex, ex.Message, True, True)
            End Try

          Else ' Anzahl > 0
            chKurse.Visible = False
          End If

        Catch ex As Exception
          Fehler.Anzeige("ERROR", "Aktien_Kurseverwaltung:Chart_darstellen6", ex, ex.Message, True, True)
        End Try
      Catch ex As Exception
        Fehler.Anzeige("ERROR", "Aktien_Kurseverwaltung:Chart_darstellen7", ex, ex.Message, True, True)
      End Try
    End Sub

    ''' <summary>
    ''' Draws holdings as a 3D pie. The arrays need at least LInt_Anzahl_Grafiken + 1 entries
    ''' because the loop bound is inclusive.
    ''' </summary>
    Private Sub Chart_zeichnen(ByVal MSChart As Windows.Forms.DataVisualization.Charting.Chart, ByVal LInt_Anzahl_Grafiken As Integer, ByVal LStr_DepotWerte_Aktienname() As String, ByVal LDou_DepotWerte_Summe() As Double)
      Dim LInt_Pos_Aktie As Integer
      Dim LStr_LegendText As String

      ' All series are removed, so the pie is rebuilt from scratch each time. The chart must have
      ' a chart area "Area1" and a legend "Default".
      MSChart.Series.Clear()
      Dim LChartSeries As New DataVisualization.Charting.Series
      LChartSeries.BorderColor = Drawing.Color.FromArgb(64, 64, 64, 64)
      LChartSeries.ChartArea = "Area1"
      LChartSeries.ChartType = DataVisualization.Charting.SeriesChartType.Pie
      LChartSeries.Color = Drawing.Color.FromArgb(180, 65, 140, 240)
      LChartSeries.CustomProperties = "MinimumRelativePieSize=20, PieDrawingStyle=Concave, CollectedLabel=Other, DoughnutRadius=25"
      LChartSeries.Font = New Drawing.Font("Trebuchet MS", 8.25!, Drawing.FontStyle.Bold)
      LChartSeries.LabelForeColor = Drawing.Color.White
      LChartSeries.Label = "#PERCENT{P1}"
      LChartSeries.MarkerStyle = DataVisualization.Charting.MarkerStyle.Circle

      MSChart.ChartAreas(0).Area3DStyle.Enable3D = True
      ' The name must match the lookup of "Series1" used below for PieLabelStyle.
      LChartSeries.Name = "Series1"
      LChartSeries.XValueType = DataVisualization.Charting.ChartValueType.Double
      LChartSeries.YValueType = DataVisualization.Charting.ChartValueType.Double

      For LInt_Pos_Aktie = 0 To LInt_Anzahl_Grafiken
        LStr_LegendText = ""
        ' Slots with an empty name or a sum of 0 or less get no slice and no legend entry.
        If LStr_DepotWerte_Aktienname(LInt_Pos_Aktie) <> "" Then
          If LDou_DepotWerte_Summe(LInt_Pos_Aktie) > 0 Then
            LStr_LegendText = LStr_DepotWerte_Aktienname(LInt_Pos_Aktie) & "(Summe : " & Zahlformat(LDou_DepotWerte_Summe(LInt_Pos_Aktie), 0, False, False, 2) & ")"

            Dim row As New DataVisualization.Charting.DataPoint(LInt_Pos_Aktie, LDou_DepotWerte_Summe(LInt_Pos_Aktie))
            row.CustomProperties = "OriginalPointIndex=0"
            row.IsValueShownAsLabel = True
            row.LegendText = LStr_LegendText
            row.Label = LStr_DepotWerte_Aktienname(LInt_Pos_Aktie)
            row.LabelToolTip = LStr_LegendText

            LChartSeries.Points.Add(row)
          End If
        End If

      Next LInt_Pos_Aktie
      MSChart.Series.Add(LChartSeries)

      MSChart.Legends("Default").Enabled = True
      MSChart.Series("Series1").Item("PieLabelStyle") = "Outside"

      MSChart.Visible = True

    End Sub

    ''' <summary>
    ''' Runs AddWeb first, and only if it returns True fills and submits the portal form in the
    ''' given browser.
    ''' </summary>
    Public Sub VerknuepfungenOnline_add(ByVal webBrowser1 As System.Windows.Forms.WebBrowser,
                                   ByVal clsVerknuepfung As FIMANAktienVerknuepfungen)
      Dim clsVerknuepfungenOnline As FIMANAktienVerknuepfungenOnline

      FIBU_Global.Noch_Nicht_Planung("VerknuepfungenOnline_add geht noch nicht")

      clsVerknuepfungenOnline = New FIMANAktienVerknuepfungenOnline

      If clsVerknuepfungenOnline.AddWeb(GSQLServer, clsVerknuepfung) = True Then

        Info_Zeile("INFO", "Verknuepfung wurde ergänzt und wird nun ins Portal übertragen")
        Internet_Pfade_laden()

        ' The portal address is looked up only when GHomepage does not hold one yet, and is then
        ' kept there.
        If GHomepage.AktienVerknuepfungMelden = "" Then
          GHomepage.AktienVerknuepfungMelden = AktienVerknuepfungMelden()
        End If

        ' This check runs only after AddWeb has already returned True, so an entry missing these
        ' fields is not submitted even though AddWeb went through.
        If clsVerknuepfungenOnline.HAUPT_ISIN = "" Or clsVerknuepfungenOnline.HAUPT_WKN = "" Or clsVerknuepfungenOnline.UID = "" Then
          Agenten_Speak("Mindesteingabe", "Alle Felder müssen ausgefüllt werden.", True)
          Exit Sub
        End If

        Try
          webBrowser1.Navigate(New Uri(GHomepage.AktienVerknuepfungMelden))

          ' DoEvents keeps the message loop running, which the WebBrowser control needs in order
          ' to finish loading on this thread.
          While webBrowser1.ReadyState <> System.Windows.Forms.WebBrowserReadyState.Complete
            System.Threading.Thread.Sleep(CInt_Kurslisten_Inhalt_MAX)
            Application_DoEvents()
          End While

          ' Element names must match the portal form. A missing one makes the call fail and ends
          ' in the catch below.
          webBrowser1.Document.All("txtHAUPT_ISIN").SetAttribute("value", clsVerknuepfungenOnline.HAUPT_ISIN)
          webBrowser1.Document.All("txtHAUPT_WKN").SetAttribute("value", clsVerknuepfungenOnline.HAUPT_WKN)
          webBrowser1.Document.All("txtHAUPT_TICKER").SetAttribute("value", clsVerknuepfungenOnline.HAUPT_TICKER)
          webBrowser1.Document.All("txtHAUPT_NAME").SetAttribute("value", clsVerknuepfungenOnline.HAUPT_NAME)
          webBrowser1.Document.All("txtTOCHTER_ISIN").SetAttribute("value", clsVerknuepfungenOnline.TOCHTER_ISIN)
          webBrowser1.Document.All("txtTOCHTER_WKN").SetAttribute("value", clsVerknuepfungenOnline.TOCHTER_WKN)
          webBrowser1.Document.All("txtTOCHTER_TICKER").SetAttribute("value", clsVerknuepfungenOnline.TOCHTER_TICKER)
          webBrowser1.Document.All("txtTOCHTER_NAME").SetAttribute("value", clsVerknuepfungenOnline.TOCHTER_NAME)
          webBrowser1.Document.All("txtDatum").SetAttribute("value", clsVerknuepfungenOnline.Datum.ToString)
          webBrowser1.Document.All("txtBemerkungen").SetAttribute("value", clsVerknuepfungenOnline.Bemerkungen)
          webBrowser1.Document.All("txtUID").SetAttribute("value", clsVerknuepfungenOnline.UID)

          ' Submits the first form on the page.
          webBrowser1.Document.Forms(0).InvokeMember("submit")

          Info_Zeile("INFO", "Verknuepfung wurde gesendet")

        Catch ex As Exception
          ' Every failure in this block is reported with its exception.
          Fehler.Anzeige("ERROR", "Aktien_Modul:VerknuepfungenOnline_add", ex, ex.Message, True, True)
        End Try

      End If
    End Sub

    ''' <summary>
    ''' Same flow as for links: AddWeb first, then fill and submit the dividend form.
    ''' </summary>
    Public Sub DividendeOnline_add(ByVal webBrowser1 As System.Windows.Forms.WebBrowser,
                                   ByVal clsDividende As FIMANAktienDividende)
      Dim clsDividendeOnline As FIMANAktienDividendeOnline

      clsDividendeOnline = New FIMANAktienDividendeOnline

      If clsDividendeOnline.AddWeb(GSQLServer, clsDividende) = True Then

        Info_Zeile("INFO", "Dividende wurde ergänzt und wird nun ins Portal übertragen")
        Internet_Pfade_laden()

        If GHomepage.AktienDividendeMelden = "" Then
          GHomepage.AktienDividendeMelden = AktienDividendeMelden()
        End If

        If clsDividendeOnline.ISIN = "" Or clsDividendeOnline.AktienFirma = "" Or clsDividendeOnline.UID = "" Then
          Agenten_Speak("Mindesteingabe", "Alle Felder müssen ausgefüllt werden.", True)
          Exit Sub
        End If

        Try
          webBrowser1.Navigate(New Uri(GHomepage.AktienDividendeMelden))

          While webBrowser1.ReadyState <> System.Windows.Forms.WebBrowserReadyState.Complete
            System.Threading.Thread.Sleep(CInt_Kurslisten_Inhalt_MAX)
            Application_DoEvents()
          End While

          webBrowser1.Document.All("txtAktienfirma").SetAttribute("value", clsDividendeOnline.AktienFirma)
          webBrowser1.Document.All("txtISIN").SetAttribute("value", clsDividendeOnline.ISIN)
          webBrowser1.Document.All("txtWKN").SetAttribute("value", clsDividendeOnline.WKN)
          webBrowser1.Document.All("txtDividende").SetAttribute("value", clsDividendeOnline.Dividende.ToString)
          webBrowser1.Document.All("txtJahr").SetAttribute("value", clsDividendeOnline.Jahr.ToString)
          webBrowser1.Document.All("txtMonat").SetAttribute("value", clsDividendeOnline.Monat.ToString)
          webBrowser1.Document.All("txtLink").SetAttribute("value", clsDividendeOnline.Link)
          webBrowser1.Document.All("txtProvider").SetAttribute("value", clsDividendeOnline.Provider)
          ' Dates are sent as dd.MM.yyyy here, while the link form sends its date through ToString
          ' in the current culture.
          webBrowser1.Document.All("txtDatum").SetAttribute("value", Format(clsDividendeOnline.Datum, "dd.MM.yyyy"))
          webBrowser1.Document.All("txtDatumEintrag").SetAttribute("value", Format(clsDividendeOnline.DatumEintrag, "dd.MM.yyyy"))
          webBrowser1.Document.All("txtMonat").SetAttribute("value", clsDividendeOnline.Monat.ToString)
          webBrowser1.Document.All("txtJahr").SetAttribute("value", clsDividendeOnline.Jahr.ToString)
          webBrowser1.Document.All("txtWaehrung").SetAttribute("value", clsDividendeOnline.Waehrung)
          webBrowser1.Document.All("txtTicker").SetAttribute("value", clsDividendeOnline.Ticker)
          webBrowser1.Document.All("txtInfo").SetAttribute("value", clsDividendeOnline.Info)
          webBrowser1.Document.All("txtUID").SetAttribute("value", clsDividendeOnline.UID)

          webBrowser1.Document.Forms(0).InvokeMember("submit")

          Info_Zeile("INFO", "Dividende wurde gesendet")

        Catch ex As Exception
          Fehler.Anzeige("ERROR", "Aktien_Modul:DividendeOnline_add", ex, ex.Message, True, True)
        End Try

      End If
    End Sub
  End Module

Partial Module Aktien_Modul
    ''' <summary>
    ''' True when prices in this currency are shown converted, that is when its factor to the
    ''' display currency (WaehrungsFaktor) is not 1.
    ''' </summary>
    Public Function WaehrungsanzeigeFaktor(ByVal LStr_Waehrung As String) As Boolean
        Return WaehrungsFaktor(LStr_Waehrung) <> 1
    End Function
End Module
