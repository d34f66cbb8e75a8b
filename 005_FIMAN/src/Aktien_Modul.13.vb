Imports System.Collections.Generic
Imports System.Drawing.Printing
Imports FIMAN_PrintListViewVB.printTest
Imports Microsoft.VisualBasic.Strings

Partial Module Aktien_Modul

    Structure AktienSatz
        Dim WKN As String
        Dim ISIN As String
        Dim Kuerzel As String
    End Structure

    Enum ChartArt As Integer
        Durchschnittskurse = 0
        Vortageskurs = 1
    End Enum

    Enum ENU_FORMMODULE As Integer
        AktienKurse_verwalten4 = 0
        AktienKurse_EinzelAbfrage = 1
        FiBu_AFA = 2
        FiBu_Kontenplan = 3
        FiBu_Vorbuchungen = 4
        FiBu_Dauerbuchungen = 5
        FiBu_Journal = 6
        FiBu_Monatsabschluss = 7
        FiBu_Konten = 8
        FiBu_Saldenliste = 9
        FiBu_BuchungsjahrLaden = 10
    End Enum

    Structure TYPE_AKTIEN_MAXMIN
        Dim MAX52_Wert As Double
        Dim MIN52_Wert As Double
        Dim MAX52_Datum As Double
        Dim MIN52_Datum As Double
    End Structure

    Structure TYPE_DEF_AKTIENINFO_AUS_DB
        Dim NR As Long
        Dim AKTIENFIRMA As String
        Dim INFO As String
        Dim DATUM As Double
        Dim ERSATZ1 As String
        Dim ERSATZ2 As String
    End Structure

    Structure TYPE_DEF_AKTIENNAMEN
        Dim BEZEICHNUNG As String
        Dim Nummer As Long
    End Structure

    Structure TYPE_DEF_AKTIENSTAMM_DATEN
        Dim NR As Integer
        Dim KENNNR As String
        Dim ISIN As String
        Dim NAME As String
        Dim AKTIENART As Integer
        Dim TICKER As String
        Dim DATUM As Date
        Dim SEGMENT As String
        Dim KURSCLOSE As Double
        Dim SPLITTINGFAKTOR As Double
        Dim UMSATZ As Double
        Dim WAEHRUNG As String
        Dim IntradayYahoo As String
        Dim IntradayConsorsBank As String
    End Structure

    Structure TYPE_DEF_DAUER_SPAREN
        Dim NAME As String
        Dim AKTIE As String
        Dim SPAR_BETRAG As Double
        Dim SPAR_STUECK As Double
        Dim Zeitraum As Integer
        Dim DATUM_BEGINN As Double
        Dim EK_PAUSCH As Double
        Dim EK_PROZENT As Double
        Dim EK_CLEARING As Double
        Dim EK_COURTAGE As Double
        Dim Waehrung As String
    End Structure

    Structure TYPE_DEF_DepotEntwicklung_Position
        Dim Anzahl As Double
        Dim Kurs As Double
        Dim Summe As Double
    End Structure

    Structure TYPE_DEF_KURS
        Dim KURSDATUM As Double
        Dim KURS_BEREINIGT As Double
        Dim KURS_UNBEREINIGT As Double
        Dim SPLITTINGFAKTOR As Double
        Dim UMSÄTZE As Double
        Dim OPEN As Double
        Dim HIGH As Double
        Dim LOW As Double
        Dim Nummer As Long
        Dim KURS30 As Double
        Dim WAEHRUNG As String
    End Structure

    Structure TYPE_DEF_KURSLISTEN_NAMEN
        Dim NR As Long
        Dim NR_AKTIE As Double
        Dim AKTIENNAME As String
        Dim WKN As String
        Dim ISIN As String
        Dim TICKER As String
        Dim VT_SEITE As String
        Dim VT_SENDER As String
        Dim KURS_0 As Double
        Dim KURS_1 As Double
        Dim KURS_30 As Double
        Dim KURS_90 As Double
        Dim KURS_180 As Double
        Dim KURS_360 As Double
        Dim DATUM As Date
        Dim KURS_ALT As Double
        Dim DATUM_ALT As Date
        Dim AKTIENART As Integer
    End Structure

    Structure TYPE_DEF_Koordinaten_Methode3
        Dim BEZEICHNUNG As String
        Dim WKN_X As Integer
        Dim WKN_Y As Integer
        Dim TICKER_X As Integer
        Dim TICKER_Y As Integer
        Dim KURS_X As Integer
        Dim KURS_Y As Integer
        Dim NAME_X As Integer
        Dim NAME_Y As Integer
        Dim datum As String
        Dim SUCH_ART As Integer
        Dim ALLE_IMPORT As Integer
    End Structure

    Structure TYPE_DEF_Kurs_DepotWert_Entwicklung
        Dim NAME As String
        Dim DATUM As Double
        Dim KURS As Double
    End Structure

    Sub Depot_auflisten_Position(ByVal LBoo_SummenDarstellung As Boolean, ByVal LBoo_aktive_berechnen As Boolean, ByVal LDou_Zeitraum As Double, ByRef LInt_Zeile As Integer, ByRef LDou_EK_Kurs As Double, ByRef LDou_akt_Kurs As Double, ByRef LDou_EK_Kurs_Geb As Double, ByRef LDou_akt_Kurs_Geb As Double, ByRef LBoo_auch_Deaktive_listen As Boolean, ByRef LInt_DepotNummer As Integer, ByRef LInt_Combo3_ListIndex As Integer, LDou_Summe_EK_Kurs() As Double, LDou_Summe_akt_Kurs() As Double, LDou_Summe_EK_Kurs_Geb() As Double, LDou_Summe_akt_Kurs_Geb() As Double, LDou_Summe_GuV_nachKapitalertragssteuer() As Double, Depotwert As FIMANAktienDepot, LStr_WaehrungsListe As List(Of String), LvAktien As ListView, Fenster As Form)
        Dim LStr_DatumHeute As String = "", LStr_KursHeute As String = ""

        ' Combo index 0 lists every share type. Any other index is one higher than AKTIEN_ART.
        ' Sold holdings are never listed.
        If (Depotwert.AKTIEN_ART = LInt_Combo3_ListIndex - 1 Or LInt_Combo3_ListIndex = 0) And Depotwert.DEPOT_NUMMER = LInt_DepotNummer And Not Depotwert.WertIstVerkauft Then '-1 für Liste um die Abteilung Alle 

            ' With LBoo_aktive_berechnen, holdings whose calculation is suppressed are skipped.
            ' Otherwise all are listed. The ByRef flag leaves the caller with the value for the
            ' last holding.
            If LBoo_aktive_berechnen Then
                If Depotwert.BERECHNEN_UNTERDRÜCKEN Then
                    LBoo_auch_Deaktive_listen = False
                Else
                    LBoo_auch_Deaktive_listen = True
                End If
            Else
                LBoo_auch_Deaktive_listen = True                            '0:ALLE
            End If

            If LBoo_auch_Deaktive_listen Then

                ' Counts every listed holding, also when LBoo_SummenDarstellung is False and no
                ' ListView row is written.
                LInt_Zeile = LInt_Zeile + 1
                LDou_EK_Kurs = Depotwert.Anzahl * Depotwert.Ausgabekurs
                If Not Depotwert.BERECHNEN_UNTERDRÜCKEN Then
                    LDou_Summe_EK_Kurs(WaehrungsID(Depotwert.WAEHRUNG, LStr_WaehrungsListe)) = LDou_Summe_EK_Kurs(WaehrungsID(Depotwert.WAEHRUNG, LStr_WaehrungsListe)) + LDou_EK_Kurs
                End If

                ' The purchase sum above is added before this block. If anything here throws, the
                ' sums already added stay in place and no row is listed.
                Try
                    LDou_akt_Kurs = Depotwert.Anzahl * Depotwert.KurswertHeute
                    If Not Depotwert.BERECHNEN_UNTERDRÜCKEN Then
                        LDou_Summe_akt_Kurs(WaehrungsID(Depotwert.WAEHRUNG, LStr_WaehrungsListe)) = LDou_Summe_akt_Kurs(WaehrungsID(Depotwert.WAEHRUNG, LStr_WaehrungsListe)) + LDou_akt_Kurs
                    End If

                    ' Fee percentages are in percent, not fractions. Example: 10 shares at 50 =
                    ' 500; 0.25 % + 0.08 % gives 1.65; plus 4.95 flat and 0.50 clearing gives
                    ' 507.10.
                    LDou_EK_Kurs_Geb = LDou_EK_Kurs + LDou_EK_Kurs * (Depotwert.EK_PROZENT + Depotwert.EK_COURTAGE) / 100 + Depotwert.EK_PAUSCH + Depotwert.EK_CLEARING
                    If Not Depotwert.BERECHNEN_UNTERDRÜCKEN Then
                        LDou_Summe_EK_Kurs_Geb(WaehrungsID(Depotwert.WAEHRUNG, LStr_WaehrungsListe)) = LDou_Summe_EK_Kurs_Geb(WaehrungsID(Depotwert.WAEHRUNG, LStr_WaehrungsListe)) + LDou_EK_Kurs_Geb
                    End If

                    ' Sale fees are subtracted, so this is the net proceeds of an assumed sale
                    ' today. Example: 10 at 60 = 600; 0.33 % gives 1.98; minus 4.95 and 0.50 gives
                    ' 592.57.
                    LDou_akt_Kurs_Geb = LDou_akt_Kurs - LDou_akt_Kurs * (Depotwert.VK_PROZENT + Depotwert.VK_COURTAGE) / 100 - Depotwert.VK_PAUSCH - Depotwert.VK_CLEARING
                    If Not Depotwert.BERECHNEN_UNTERDRÜCKEN Then
                        LDou_Summe_akt_Kurs_Geb(WaehrungsID(Depotwert.WAEHRUNG, LStr_WaehrungsListe)) = LDou_Summe_akt_Kurs_Geb(WaehrungsID(Depotwert.WAEHRUNG, LStr_WaehrungsListe)) + LDou_akt_Kurs_Geb
                    End If

                    ' The global arrays are indexed by (AKTIEN_ART, DEPOT_NUMMER) and must be
                    ' dimensioned by the caller to cover both. They only ever grow here and are
                    ' never reset in this method.
                    If Not Depotwert.BERECHNEN_UNTERDRÜCKEN Then
                        'Bestandswerte fortsetzen
                        GDou_Aktien_Bestand_Kauf(Depotwert.AKTIEN_ART, Depotwert.DEPOT_NUMMER) = GDou_Aktien_Bestand_Kauf(Depotwert.AKTIEN_ART, Depotwert.DEPOT_NUMMER) + LDou_EK_Kurs_Geb
                        GDou_Aktien_Bestand_VerKauf(Depotwert.AKTIEN_ART, Depotwert.DEPOT_NUMMER) = GDou_Aktien_Bestand_VerKauf(Depotwert.AKTIEN_ART, Depotwert.DEPOT_NUMMER) + LDou_akt_Kurs_Geb
                    End If

                    If LBoo_SummenDarstellung Then
                        LStr_KursHeute = Helper.Zahlformat(Depotwert.KurswertHeute, ZAHLFORMAT_ART.MaxNachkommastellen, False, False, 4)
                        Dim LStr_KursGestern As String = Helper.Zahlformat(Depotwert.KurswertGestern, ZAHLFORMAT_ART.MaxNachkommastellen, False, False, 4)
                        LStr_DatumHeute = Format(DateTime.FromOADate(Depotwert.KursdatumHeute), "dd.MM.yyyy")
                        ' Unlike the other sums, this total only grows when LBoo_SummenDarstellung
                        ' is True. The tax is taken on the gain after fees for GStr_BuchungsJahr,
                        ' the same formula as the GuV column in Depot_auflisten_ListView, so both
                        ' must change together.
                        LDou_Summe_GuV_nachKapitalertragssteuer(WaehrungsID(Depotwert.WAEHRUNG, LStr_WaehrungsListe)) = LDou_Summe_GuV_nachKapitalertragssteuer(WaehrungsID(Depotwert.WAEHRUNG, LStr_WaehrungsListe)) + LDou_akt_Kurs_Geb - LDou_EK_Kurs_Geb - Steuern_Modul.Kapitalertragssteuer_Betrag(LDou_akt_Kurs_Geb - LDou_EK_Kurs_Geb, FIMANParameter.GStr_BuchungsJahr)
                        Depot_auflisten_ListView(Depotwert, LStr_DatumHeute, LStr_KursHeute, LDou_EK_Kurs_Geb, LDou_akt_Kurs_Geb, LDou_Zeitraum, Depotwert.KurswertGestern, LvAktien, Fenster)
                    End If

                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "Depot_auflisten4", ex, ex.Message, True, True, False)
                End Try

            End If '1:AKTIV 
        End If              'Aktienart

    End Sub

    ''' <summary>
    ''' The order of the SubItems must match the column indices 0 to 18 in
    ''' Depotverwaltung_Standard_Name and Depotverwaltung_Standard_Spaltenbreite.
    ''' </summary>
    Sub Depot_auflisten_ListView(Depotwert As FIMANAktienDepot, LStr_DatumHeute As String, LStr_KursHeute As String, LDou_EK_Kurs_Geb As Double, LDou_akt_Kurs_Geb As Double, LDou_Zeitraum As Double, LDou_Kurs_gestern As Double, LvAktien As ListView, Fenster As Form)
        'Subitem zu einer Spalte im ListView erzeugen
        Dim litSub As New ListViewItem(Depotwert.Aktienfirma)
        'Aktienanzahl-Spalte 2
        litSub.SubItems.Add(Helper.Zahlformat(Depotwert.Anzahl, ZAHLFORMAT_ART.MaxNachkommastellen, False, False, 4))
        'Kaufdatum-Spalte 3
        litSub.SubItems.Add(Format(DateTime.FromOADate(Depotwert.Kaufdatum), "dd.MM.yyyy"))
        'Kaufkurs-Spalte 4
        litSub.SubItems.Add(Helper.Zahlformat(Depotwert.Ausgabekurs, ZAHLFORMAT_ART.MaxNachkommastellen, False, False, 4))
        'Summe Kauf-Spalte 5
        litSub.SubItems.Add(Helper.Zahlformat(Depotwert.Anzahl * Depotwert.Ausgabekurs, ZAHLFORMAT_ART.MaxNachkommastellen, False, False, 4))
        'Kursdatum-Spalte 6
        litSub.SubItems.Add(LStr_DatumHeute)
        'Kurs heute Spalte 7
        litSub.SubItems.Add(LStr_KursHeute)
        'Summe Kurs-Spalte 8
        litSub.SubItems.Add(Helper.Zahlformat(Depotwert.Anzahl * Depotwert.KurswertHeute, ZAHLFORMAT_ART.MaxNachkommastellen, False, False, 4))
        'GuV-Spalte 9
        litSub.SubItems.Add(Helper.Zahlformat(Depotwert.Anzahl * Depotwert.KurswertHeute - Depotwert.Anzahl * Depotwert.Ausgabekurs, ZAHLFORMAT_ART.MaxNachkommastellen, False, False, 4))
        'Kursänderung seit Kauf in Prozent Spalte 10
        If Not (Depotwert.Ausgabekurs = 0) Then
            ' Change without fees. Example: bought at 50, now 60 gives (60 / 50 - 1) * 100 = 20.
            litSub.SubItems.Add(Helper.Zahlformat((Depotwert.KurswertHeute / Depotwert.Ausgabekurs - 1) * 100, ZAHLFORMAT_ART.MaxNachkommastellen, False, False, 4))
        Else
            litSub.SubItems.Add("")
        End If
        'EK mit Gebühren-Spalte 11
        litSub.SubItems.Add(Helper.Zahlformat(LDou_EK_Kurs_Geb, ZAHLFORMAT_ART.MaxNachkommastellen, False, False, 4))
        'Angenommener Verkaufswert mit Gebühren-Spalte 12
        litSub.SubItems.Add(Helper.Zahlformat(LDou_akt_Kurs_Geb, ZAHLFORMAT_ART.MaxNachkommastellen, False, False, 4))
        'Gewinn/Verlust - Spalte 13
        litSub.SubItems.Add(Helper.Zahlformat(LDou_akt_Kurs_Geb - LDou_EK_Kurs_Geb, ZAHLFORMAT_ART.MaxNachkommastellen, False, False, 4))
        'Gewinn/Verlust nach Kapitalertragssteuer und Solidaritätszuschlag - Spalte 14
        Dim LDou_GuV_Steuer As Double = LDou_akt_Kurs_Geb - LDou_EK_Kurs_Geb - Steuern_Modul.Kapitalertragssteuer_Betrag(LDou_akt_Kurs_Geb - LDou_EK_Kurs_Geb, FIMANParameter.GStr_BuchungsJahr)
        ' A result of exactly 0 is shown as an empty cell, not as 0.
        If Not (LDou_GuV_Steuer = 0) Then
            litSub.SubItems.Add(Helper.Zahlformat(LDou_GuV_Steuer, ZAHLFORMAT_ART.MaxNachkommastellen, False, False, 4))
        Else
            litSub.SubItems.Add("")
        End If
        'Kursänderung seit Kauf in Prozent Spalte 15
        If Not (LDou_EK_Kurs_Geb = 0) Then
            ' Change after fees. Example: 592.57 / 507.10 - 1 gives 16.85 %.
            litSub.SubItems.Add(Helper.Zahlformat((LDou_akt_Kurs_Geb / LDou_EK_Kurs_Geb - 1) * 100, ZAHLFORMAT_ART.MaxNachkommastellen, False, False, 4))
        Else
            litSub.SubItems.Add("")
        End If
        If Not (Depotwert.Ausgabekurs = 0) Then
            'Zeitdifferenz seit Kauf bis zum heutigen Tag
            LDou_Zeitraum = Now.ToOADate - Depotwert.Kaufdatum

            If Not Depotwert.BERECHNEN_UNTERDRÜCKEN Then
                If Not (LDou_EK_Kurs_Geb = 0) And Not (LDou_Zeitraum = 0) Then
                    ' Linear scaling to a year, not compounded. Example: 16.85 % held 730 days
                    ' gives 16.85 * 365 / 730 = 8.43.
                    litSub.SubItems.Add(Helper.Zahlformat((LDou_akt_Kurs_Geb / LDou_EK_Kurs_Geb - 1) * 100 * 365 / LDou_Zeitraum, ZAHLFORMAT_ART.MaxNachkommastellen, False, False, 4))
                Else
                    litSub.SubItems.Add("")
                End If
            Else
                litSub.SubItems.Add("")
            End If
        Else
            litSub.SubItems.Add("")
        End If

        If Not (LDou_Kurs_gestern = 0) Then
            ' Daily change, to 2 decimals. Example: yesterday 58, today 60 gives 3.45.
            litSub.SubItems.Add(Helper.Zahlformat((Depotwert.KurswertHeute - LDou_Kurs_gestern) / LDou_Kurs_gestern * 100, ZAHLFORMAT_ART.MaxNachkommastellen, False, False, 2))
        Else
            litSub.SubItems.Add("")
        End If

        ' Marked once the holding has been held at least GDou_Tage_Spekulationsfrist days, counted
        ' from the current clock at each listing.
        If Now.ToOADate - Depotwert.Kaufdatum >= FIMANParameter.GDou_Tage_Spekulationsfrist Then
            litSub.SubItems.Add("X")
        Else
            litSub.SubItems.Add("")
        End If

        litSub.SubItems.Add(Depotwert.WAEHRUNG)

        ' The record number in Tag identifies the holding behind a selected row.
        litSub.Tag = Depotwert.NR
        litSub.ToolTipText = Depotwert.Aktienfirma

        LvAktien.Items.Add(litSub)

    End Sub

    ''' <summary>
    ''' Any index outside 0 to 18 returns an empty name.
    ''' </summary>
    Function Depotverwaltung_Standard_Name(ByVal LInt_Spalte As Integer) As String
        Dim LStr_Name As String = ""

        Select Case LInt_Spalte
            Case 0
                LStr_Name = "Aktie"                               ' 'Spalte 0
            Case 1
                LStr_Name = "Anzahl"                              'Spalte 1
            Case 2
                LStr_Name = "Kaufdatum"                           'Spalte 2
            Case 3
                LStr_Name = "Kaufkurs "                           ' 'Spalte 3
            Case 4
                LStr_Name = "Summe Kauf "                         ' 'Spalte 4
            Case 5
                LStr_Name = "Kursdatum"                           ' 'Spalte 5
            Case 6
                LStr_Name = "akt.Kurs "                           ' 'Spalte 6
            Case 7
                LStr_Name = "Summe Kurs/Gesamt "                  'Spalte 7
            Case 8
                LStr_Name = "GuV Gesamt "                         ' 'Spalte 8
            Case 9
                LStr_Name = "G/V %"                               'Spalte 9
            Case 10
                LStr_Name = "Kauf+Geb./Gesamt "                    ' 'Spalte 10
            Case 11
                LStr_Name = "Verk.+Geb./Gesamt"                   ' 'Spalte 11
            Case 12
                LStr_Name = "Gewinn/Verlust Geb./Gesamt"         ' 'Spalte 12
            Case 13
                LStr_Name = "Gewinn/Verlust nach Kapitalertragssteuer"           ' 'Spalte 13
            Case 14
                LStr_Name = "GuV Geb. %"                          ' 'Spalte 14
            Case 15
                LStr_Name = "G/V eff.Jahr %"
            Case 16
                LStr_Name = "Ver. Vortag %"
            Case 17
                LStr_Name = "Spekulat-frist"
            Case 18
                LStr_Name = "Währung"
        End Select

        Return LStr_Name

    End Function

    ''' <summary>
    ''' Any index outside 0 to 18 returns width 0.
    ''' </summary>
    Function Depotverwaltung_Standard_Spaltenbreite(ByVal LInt_Spalte As Integer) As Integer
        Dim LInt_Breite As Integer = 0

        Select Case LInt_Spalte
            Case 0
                LInt_Breite = 200
            Case 1
                LInt_Breite = 112
            Case 2
                LInt_Breite = 108
            Case 3
                LInt_Breite = 125
            Case 4
                LInt_Breite = 135 + 10
            Case 5
                LInt_Breite = 105
            Case 6
                LInt_Breite = 163
            Case 7
                LInt_Breite = 168
            Case 8
                LInt_Breite = 145
            Case 9
                LInt_Breite = 150 + 10
            Case 10
                LInt_Breite = 175
            Case 11
                LInt_Breite = 188
            Case 12
                LInt_Breite = 133
            Case 13
                LInt_Breite = 164
            Case 14
                LInt_Breite = 118
            Case 15
                LInt_Breite = 117
            Case 16
                LInt_Breite = 168 + 10
            Case 17
                LInt_Breite = 151
            Case 18
                LInt_Breite = 89 + 10          'Währung
        End Select

        Return LInt_Breite

    End Function
    ''' <param name="LStr_Waehrung"> zB. EUR, USD</param>
    ''' <returns>Returns WaehrungsId</returns>
    Function WaehrungsID(ByVal LStr_Waehrung As String, LStr_WaehrungsListe As List(Of String)) As Integer
        'Waehrung
        Dim LInt_Waehrung = 0
        ' Linear search where the last matching entry wins. A currency not in the list, and an
        ' empty list, both give 0, so such amounts add into the first currency's totals. Callers'
        ' sum arrays need at least one element.
        Dim LInt_Index As Integer = 0
        For Each LStr_Waehrung_Element In LStr_WaehrungsListe
            If LStr_Waehrung_Element = LStr_Waehrung Then
                LInt_Waehrung = LInt_Index
            End If
            LInt_Index += 1
        Next

        Return LInt_Waehrung

    End Function
    Sub NewsFenster_anzeigen(LT_AktienNews_Daten As FIMANNews)

        Try

            ' True shows the plain text box and False shows the HTML browser.
            Select Case GBoo_DarstellungNews
                Case False
                    Info_Text.TxtNachricht.Visible = False
                    Info_Text.News_HTMLText.Visible = True

                Case True
                    Info_Text.TxtNachricht.Visible = True
                    Info_Text.News_HTMLText.Visible = False

            End Select

            Info_Text.txtTitel.Text = Help.HTML_Wandler(LT_AktienNews_Daten.Titel)
            Info_Text.txtLink.Text = LT_AktienNews_Daten.Link
            Info_Text.Text = "Info: " + Format(DateTime.FromOADate(LT_AktienNews_Daten.Datum), "dd.MM.yyyy HH:mm")
            Info_Text.TxtNachricht.Text = NewsInhalt_erzeugen(True, LT_AktienNews_Daten)
            Info_Text.News_HTMLText.DocumentText = NewsInhalt_erzeugen(False, LT_AktienNews_Daten)
            Info_Text.TxtAnbieter.Text = LT_AktienNews_Daten.Anbieter

            ' PubDate is shown when set. Otherwise the stored OADate is formatted.
            If LT_AktienNews_Daten.PubDate.Trim <> "" Then
                Info_Text.TxtDatum.Text = LT_AktienNews_Daten.PubDate
            Else
                Info_Text.TxtDatum.Text = Format(DateTime.FromOADate(LT_AktienNews_Daten.Datum), "dd.MM.yyyy HH:mm")
            End If

            Info_Text.Show()
            Info_Text.BringToFront()
            Vordergrund(Info_Text, VordergrundArt.BringToFront)

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Aktien_BoerseHeute:NewsFenster_anzeigen", ex, ex.Message, True, True, False)
        End Try

    End Sub

    Sub NewsInhalt_anzeigen(LT_AktienNews_Daten As FIMANNews, ByVal txtNachricht As RichTextBox, TxtNummer As TextBox, TxtTitel As TextBox, TxtLink As TextBox, TxtWKN As TextBox,
                            TxtISIN As TextBox, DtpDatum As DateTimePicker, News_HTMLText As WebBrowser, TxtPubDate As System.Windows.Forms.TextBox)
        ' The other overload has no title box, so the title is set here afterwards.
        NewsInhalt_anzeigen(LT_AktienNews_Daten, txtNachricht, TxtNummer, TxtLink, TxtWKN, TxtISIN, DtpDatum, News_HTMLText, TxtPubDate)

        Dim LStr_Titel As String = Help.HTML_Wandler(LT_AktienNews_Daten.Titel)
        TxtTitel.Text = LStr_Titel

    End Sub

    Sub NewsInhalt_anzeigen(LT_AktienNews_Daten As FIMANNews, ByVal txtNachricht As RichTextBox, TxtAnbieter As TextBox, TxtLink As TextBox, TxtWKN As TextBox, TxtISIN As TextBox,
                            DtpDatum As DateTimePicker, News_HTMLText As WebBrowser, TxtPubDate As System.Windows.Forms.TextBox)

        Parameter_AktienNews_laden()

        ' Both forms are built, so switching visibility needs no rebuild.
        txtNachricht.Text = NewsInhalt_erzeugen(True, LT_AktienNews_Daten)
        News_HTMLText.DocumentText = NewsInhalt_erzeugen(False, LT_AktienNews_Daten)

        Select Case GBoo_DarstellungNews
            Case False
                txtNachricht.Visible = False
                News_HTMLText.Visible = True

            Case True
                txtNachricht.Visible = True
                News_HTMLText.Visible = False

        End Select

        Dim LStr_Anbieter As String = LT_AktienNews_Daten.Anbieter
        TxtAnbieter.Text = LStr_Anbieter
        Dim LStr_Datum As String = Format(DateTime.FromOADate(LT_AktienNews_Daten.Datum), "dd.MM.yyyy")
        DtpDatum.Value = DateTime.FromOADate(LT_AktienNews_Daten.Datum)
        TxtLink.Text = LT_AktienNews_Daten.Link
        Dim LStr_WKN As String = LT_AktienNews_Daten.WKN
        TxtWKN.Text = LStr_WKN
        Dim LStr_ISIN As String = LT_AktienNews_Daten.ISIN
        TxtISIN.Text = LStr_ISIN
        Dim LStr_gelesen As Boolean = LT_AktienNews_Daten.Gelesen
        TxtPubDate.Text = LT_AktienNews_Daten.PubDate

    End Sub

    ''' <summary>
    ''' True gives plain text without tags. False gives a minimal HTML document with the title as a
    ''' heading.
    ''' </summary>
    Private Function NewsInhalt_erzeugen(ByVal LBoo_DarstellungNews As Boolean, LT_AktienNews_Daten As FIMANNews) As String
        Parameter_AktienNews_laden()

        Dim LStr_Nachricht As String = ""

        Select Case LBoo_DarstellungNews
            Case False
                Dim LStr_Anfang As String = "<html><head></head><body>"
                Dim LStr_Ende As String = "</body></html>"

                LStr_Nachricht = LStr_Anfang + "<h1>" + Help.HTML_Wandler(LT_AktienNews_Daten.Titel) + "</h1>"
                LStr_Nachricht = LStr_Nachricht + Help.HTML_Wandler(LT_AktienNews_Daten.Nachricht)
                LStr_Nachricht = LStr_Nachricht + LStr_Ende

            Case True

                LStr_Nachricht = Help.HTML_darstellen_ohneTags(LT_AktienNews_Daten.Titel) + Help.NewLine() + Help.NewLine() + Help.HTML_darstellen_ohneTags(LT_AktienNews_Daten.Nachricht)
        End Select
        Return LStr_Nachricht
    End Function

    Public Function NewsInhalt_erzeugen(ByVal LBoo_DarstellungNews As Boolean, ByVal LStr_Titel As String, ByVal LStr_Text As String) As String
        Parameter_AktienNews_laden()

        Dim LStr_Nachricht As String = ""

        Select Case LBoo_DarstellungNews
            Case False
                Dim LStr_Anfang As String = "<html><head></head><body>"
                Dim LStr_Ende As String = "</body></html>"

                LStr_Nachricht = LStr_Anfang + "<h1>" + Help.HTML_Wandler(LStr_Titel) + "</h1>"
                ' LStr_Text goes in unconverted, unlike the title, so it must already be valid
                ' HTML.
                LStr_Nachricht = LStr_Nachricht + LStr_Text
                LStr_Nachricht = LStr_Nachricht + LStr_Ende

            Case True

                LStr_Nachricht = Help.HTML_darstellen_ohneTags(LStr_Titel) + Help.NewLine() + Help.NewLine() + Help.HTML_darstellen_ohneTags(LStr_Text)
        End Select
        Return LStr_Nachricht
    End Function

    Public Function HTMLInhalt_erzeugen(ByVal LBoo_DarstellungNews As Boolean, ByVal LStr_Inhalt As String) As String

        Select Case LBoo_DarstellungNews
            Case False
                Dim LStr_Anfang As String = "<html><head></head><body>"
                Dim LStr_Ende As String = "</body></html>"

                Dim LStr_Text As String = LStr_Inhalt
                LStr_Inhalt = LStr_Anfang + "<h1>" + Help.HTML_darstellen(LStr_Text) + "</h1>"
                LStr_Inhalt = LStr_Inhalt + Help.HTML_darstellen(LStr_Text)
                LStr_Inhalt = LStr_Inhalt + LStr_Ende

            Case True

                LStr_Inhalt = Help.HTML_darstellen_ohneTags(LStr_Inhalt)

        End Select
        Return LStr_Inhalt

    End Function

    Public Sub AktienNachrichten_Auswahl(ByVal LSQLServer As SQLDatenbank, ByVal LStr_WKN As String, ByVal LStr_ISIN As String, datVon As Date, datBis As Date, NachrichtenListe As ListView)

        ' The decimal comma is replaced so the OADate reaches the SQL as a dot number whatever the
        ' culture, e.g. 45000,5 becomes 45000.5.
        Dim LStr_datumvon = datVon.ToOADate.ToString.Replace(",", ".")
        Dim LStr_datumBis = datBis.ToOADate.ToString.Replace(",", ".")
        ' Nothing counts as empty, and quotes are doubled to keep the value inside the SQL
        ' literal. An empty value gives like '%%', which matches every non-null entry.
        Dim LStr_WKN_SQL = If(LStr_WKN, "").Replace("'", "''")
        Dim LStr_ISIN_SQL = If(LStr_ISIN, "").Replace("'", "''")
        ' Both values are matched against both columns, within the date range, newest first.
        Dim LStr_SQL = "Select * from NEWS where (WKN like '%" + LStr_WKN_SQL + "%' or WKN like '%" + LStr_ISIN_SQL + "%' or ISIN like '%" + LStr_ISIN_SQL + "%' or ISIN like '%" + LStr_WKN_SQL + "%' ) and DATUM >= " + LStr_datumvon + " and DATUM <= " + LStr_datumBis + " order by DATUM DESC"

        Nachrichten_Auswahl(LSQLServer, LStr_SQL, NachrichtenListe)

        Return

    End Sub

    Public Sub Nachrichten_Auswahl(ByVal LSQLServer As SQLDatenbank, ByVal LStr_SQL As String, NachrichtenListe As ListView)

        Dim LStr_Titel As String
        Dim LDou_Datum As Double
        Dim LInt_Anzahl As Integer

        Try

            BitteWarten_Anzeigen(True)
            Info_Zeile("INFO", "Die Nachrichten werden geladen", "", False)

            NachrichtenListe.Items.Clear()
            Dim LT_AktienNews_Daten As List(Of FIMANNews) = FIMANNews.ReadListe(LSQLServer, FIMANMandant.GMandant, LStr_SQL)

            If LT_AktienNews_Daten.Count > 0 Then
                For Each News In LT_AktienNews_Daten
                    LStr_Titel = ""
                    LDou_Datum = News.Datum
                    Select Case FIMANParameter.GBoo_AktienNews_UhrzeitDarstellen

                        Case False
                            LStr_Titel = Help.HTML_Wandler(News.Titel)
                        Case True
                            ' A date and time is put in front only for titles longer than 11
                            ' characters whose first 10 characters do not parse as a date. Shorter
                            ' titles are never prefixed.
                            If News.Titel.Length > 11 Then
                                Dim datValue As DateTime
                                If Not DateTime.TryParse(News.Titel.Substring(0, 10), datValue) Then
                                    LStr_Titel = Format(DateTime.FromOADate(LDou_Datum), "dd.MM.yyyy HH:mm") + " " + Help.HTML_Wandler(News.Titel)
                                Else
                                    LStr_Titel = Help.HTML_Wandler(News.Titel)
                                End If
                            Else
                                LStr_Titel = Help.HTML_Wandler(News.Titel)
                            End If
                    End Select
                    Dim NachrichtenTitel = New ListViewItem(LStr_Titel)
                    ' The news number in Tag identifies the item behind a selected title.
                    NachrichtenTitel.Tag = News.Nr

                    NachrichtenListe.Items.Add(NachrichtenTitel)
                    LInt_Anzahl += 1
                    ' LInt_Anzahl is raised before the check, so one item more than the limit is
                    ' listed: with a limit of 100 the 101st title is added and the loop then
                    ' returns. With a limit of 0 the first title is still shown.
                    If LInt_Anzahl > FIMANParameter.GDou_max_Darstellung_Aktien Then
                        If FIMANParameter.GDou_max_Darstellung_Aktien = 0 Then
                            Fehler.Meldung_keineDarstellung_Aktienwerte()
                        End If
                        BitteWarten_Anzeigen(False)
                        Return
                    End If
                Next

            End If

            BitteWarten_Anzeigen(False)
            Info_Zeile("", "", "", False)

        Catch ex As Exception
            BitteWarten_Anzeigen(False)
            Fehler.Anzeige("ERROR", "Aktien_Kurseverwaltung:Nachrichten_Auswahl", ex, ex.Message, True, True, False)
        End Try

    End Sub

    Sub BitteWarten_Anzeigen(ByVal LBoo_warten As Boolean)

        Try

            If LBoo_warten = True Then
                OKON()
            Else
                OKOFF()
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "BitteWarten_Anzeigen", ex, ex.Message, True, True, False)
        End Try

    End Sub

    Public Sub Kursanzeige_aufrufen(ByVal LStr_Befehl As String)

        ' The first 20 characters of the command are dropped. A shorter command throws here,
        ' before the Try.
        Dim LStr_Suchbegriff = LStr_Befehl.Substring(20).Trim

        Try
            If Helper.Trim(LStr_Suchbegriff) <> "" Then
                Info_Zeile("DEBUG", "--- Aktien_Modul:AKTIEN_Datenbank_oeffnen/Kursanzeige_aufrufen ---", "", False)
                ' The database handle is stored in GSQLServer before the search form uses it
                ' below.
                FIMANDatenbank.GSQLServer = AKTIEN_Datenbank_oeffnen(False, True, ENU_FORMMODULE.AktienKurse_verwalten4, False)
                Aktien_Kurseverwaltung.TxtSuchen.Text = LStr_Suchbegriff
                KI.Chat_Eingabe("kursverwaltung")
                Aktien_Kurseverwaltung.Aktie_suchen()
                Aktien_Kurseverwaltung.auflisten(FIMANDatenbank.GSQLServer)
            Else
                Agenten_Speak("Kursanzeige", "Es wurde noch kein Wert eingegeben", True, True, AgentenSpeakIcons.Info)
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "KI:Kursverwaltung_aus_KIAktivitaeten_aufrufen", ex.Message, True, True, False)
        End Try
    End Sub

    Public Function Favoriten_auflisten(LInt_Auflisten As Integer) As String
        Dim LStr_Merkzeichen = ""

        If LInt_Auflisten = 1 Then
            LStr_Merkzeichen = ""
        ElseIf LInt_Auflisten = 2 Then
            LStr_Merkzeichen = " AND Favorit = @Favorit"
        End If
        Favoriten_auflisten = LStr_Merkzeichen

    End Function

    Public Sub Einstellungen_Depotverwaltung_aufrufen()
        Einstellungen_Depotverwaltung.BringToFront()
        Vordergrund(Einstellungen_Depotverwaltung)
        ' Modal, so this call returns only after the dialog is closed.
        Einstellungen_Depotverwaltung.ShowDialog()
    End Sub
End Module
