Imports CalendarLibrary
Imports ControlMove
Imports FIMANDatenbank.Datenbank
Imports FIMANExcel
Imports FIMANFormulare
Imports FIMANHelper
Imports FIMANHost
Imports FIMANKonstante
Imports FIMANMandant.Mandant
Imports FIMANSystem.System_Applikation
Imports FIMANSystem.System_MDB_Tools_Diverse
Imports FIMANWindows.Windows
Imports FIMAN.Aktien
Imports FIMANFassade
Imports FIMANKurs
Imports System.Data.OleDb


Partial Module Aktien_Modul

    ''' <summary>
    ''' Dividende online abändern
    ''' </summary>
    Public Sub DividendeOnline_aendern(ByVal webBrowser1 As WebBrowser, ByVal dividende As FIMANAktienDividende)
        Internet_Pfade_laden()

        ' The target address is loaded once and kept in GHomepage. An empty string means it has
        ' not been set yet.
        If GHomepage.AktienDividendeAendern = "" Then
            GHomepage.AktienDividendeAendern = AktienDividendeAendern()
        End If

        ' Only company and WKN are checked, although the message asks for all fields. Or evaluates
        ' both sides, which is harmless for plain string compares.
        If dividende.AktienFirma = "" Or dividende.WKN = "" Then
            Agenten_Speak("Mindesteingabe", "Alle Felder müssen ausgefüllt werden.", True, True, AgentenSpeakIcons.Fehler)
            Exit Sub
        End If

        ' Without a UID the change cannot be matched to a record online, so the method stops
        ' before any navigation.
        If dividende.UID = "" Then
            Agenten_Speak("Erkennung", "ERROR: UID," &
                          "Der Wert kann nicht eindeutig identifiert werden. " &
                          "Daher ist keine Online-Änderung möglich:" & dividende.AktienFirma,
                          True, True, AgentenSpeakIcons.Fehler)
            Exit Sub
        End If

        Try



            webBrowser1.Navigate(New Uri(GHomepage.AktienDividendeAendern))
            ' Polls on the UI thread. Application_DoEvents keeps messages flowing so the
            ' WebBrowser can finish loading; without it ReadyState would not reach Complete inside
            ' this loop.
            While webBrowser1.ReadyState <> WebBrowserReadyState.Complete
                Threading.Thread.Sleep(1000)
                Application_DoEvents()
            End While

            ' Element ids must match the names on the remote form. If an id is missing, All
            ' returns Nothing, SetAttribute throws, and the catch block reports it before submit
            ' is reached.
            webBrowser1.Document.All("txtAktienfirma").SetAttribute("value", dividende.AktienFirma)
            ' Free text goes through Help.HTML_Online_Wandler before it is placed in the form. The
            ' other fields are sent as they are.
            webBrowser1.Document.All("txtInfo").SetAttribute("value", Help.HTML_Online_Wandler(dividende.Info))
            webBrowser1.Document.All("txtLink").SetAttribute("value", dividende.Link)
            webBrowser1.Document.All("txtProvider").SetAttribute("value", dividende.PROVIDER)

            webBrowser1.Document.All("txtWKN").SetAttribute("value", dividende.WKN)
            webBrowser1.Document.All("txtISIN").SetAttribute("value", dividende.ISIN)
            webBrowser1.Document.All("txtTicker").SetAttribute("value", dividende.TICKER)
            webBrowser1.Document.All("txtWaehrung").SetAttribute("value", dividende.Waehrung)

            webBrowser1.Document.All("txtUID").SetAttribute("value", dividende.UID)
            webBrowser1.Document.All("txtDividende").SetAttribute("value", dividende.Dividende.ToString)

            ' Dates are sent day first, separated by dots, with a four-digit year.
            webBrowser1.Document.All("txtDatum").SetAttribute("value", Format(dividende.Datum, "dd.MM.yyyy"))
            webBrowser1.Document.All("txtDatumEintrag").SetAttribute("value", Format(dividende.DatumEintrag, "dd.MM.yyyy"))
            webBrowser1.Document.All("txtMonat").SetAttribute("value", dividende.Monat.ToString)
            webBrowser1.Document.All("txtJahr").SetAttribute("value", dividende.Jahr.ToString)

            ' Submits the first form on the page, so the input fields must belong to that form.
            webBrowser1.Document.Forms(0).InvokeMember("submit")

            ' The server's reply is not read, so the message only reports that submission was
            ' tried.
            Agenten_Speak("Nachrichten", "INFO: Dividende wurde versucht online zu ändern:" & dividende.AktienFirma)

        Catch ex As Exception
            Fehler.Anzeige("Aktie online aendern", "DividendeOnline_aendern", ex, ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Aktie online abändern
    ''' </summary>
    Public Sub AktienOnline_aendern(ByVal webBrowser1 As WebBrowser, ByVal aktie As FIMANAktienName)
        Internet_Pfade_laden()

        If GHomepage.AktienAendern = "" Then
            GHomepage.AktienAendern = AktienAendern()
        End If

        If aktie.AKTIE = "" Or aktie.WKN = "" Then
            Agenten_Speak("Mindesteingabe", "Alle Felder müssen ausgefüllt werden.", True, True, AgentenSpeakIcons.Fehler)
            Exit Sub
        End If

        If aktie.UID = "" Then
            Agenten_Speak("Erkennung", "ERROR: UID," &
                          "Der Wert kann nicht eindeutig identifiert werden. " &
                          "Daher ist keine Online-Änderung möglich:" & aktie.AKTIE,
                          True, True, AgentenSpeakIcons.Fehler)
            Exit Sub
        End If

        Try



            webBrowser1.Navigate(New Uri(GHomepage.AktienAendern))
            While webBrowser1.ReadyState <> WebBrowserReadyState.Complete
                Threading.Thread.Sleep(1000)
                Application_DoEvents()
            End While

            webBrowser1.Document.All("txtAktie").SetAttribute("value", aktie.AKTIE)
            webBrowser1.Document.All("txtInfo").SetAttribute("value", Help.HTML_Online_Wandler(aktie.INFO))
            webBrowser1.Document.All("txtWWW").SetAttribute("value", aktie.WWW)

            webBrowser1.Document.All("ddlAktienart").SetAttribute("value", aktie.AKTIENART.ToString)
            webBrowser1.Document.All("txtWKN").SetAttribute("value", aktie.WKN)
            webBrowser1.Document.All("txtISIN").SetAttribute("value", aktie.ISIN)
            webBrowser1.Document.All("txtKennungWikipedia").SetAttribute("value", aktie.KennungWikipedia)
            webBrowser1.Document.All("txtTicker").SetAttribute("value", aktie.TICKER)
            webBrowser1.Document.All("txtIntradayConsorsbank").SetAttribute("value", aktie.IntradayConsorsbank)
            webBrowser1.Document.All("txtIntradayYahoo").SetAttribute("value", aktie.IntradayYahoo)
            webBrowser1.Document.All("txtWaehrung").SetAttribute("value", aktie.WAEHRUNG)
            webBrowser1.Document.All("txtSplittingfaktor").SetAttribute("value", aktie.SPLITTINGFAKTOR.ToString)


            webBrowser1.Document.All("ddlSegment").SetAttribute("value", aktie.SEGMENT)
            webBrowser1.Document.All("ddlSegment2").SetAttribute("value", aktie.SEGMENT2)
            webBrowser1.Document.All("ddlSegment3").SetAttribute("value", aktie.SEGMENT3)

            webBrowser1.Document.All("chkLoeschschutz").SetAttribute("value", aktie.LOESCHSCHUTZ.ToString)


            webBrowser1.Document.All("txtUID").SetAttribute("value", aktie.UID)
            ' The user is taken from the mandant's online identity. The create path does not send
            ' it.
            webBrowser1.Document.All("txtUser").SetAttribute("value", GMandant.Internet_Global_FIMAN_Kennung)
            webBrowser1.Document.All("txtAnmerkungen").SetAttribute("value", aktie.ANMERKUNGEN)
            webBrowser1.Document.All("txtCashflow").SetAttribute("value", aktie.CASHFLOW)
            webBrowser1.Document.All("txtGewinn").SetAttribute("value", aktie.GEWINN)
            webBrowser1.Document.All("cboSpekulation").SetAttribute("value", aktie.SPEKULATION)

            webBrowser1.Document.All("txtDividende").SetAttribute("value", aktie.DIVIDENDE)
            webBrowser1.Document.All("txtStreubesitz").SetAttribute("value", aktie.STREUBESITZ)


            webBrowser1.Document.All("txtStammkapital").SetAttribute("value", aktie.STAMMKAPITAL)
            webBrowser1.Document.All("txtBoersenwert").SetAttribute("value", aktie.BOERSENWERT)
            webBrowser1.Document.All("txtMarktkapitalisierung").SetAttribute("value", aktie.MARKTKAPITALISIERUNG)
            webBrowser1.Document.All("txtNettokonzernumsatz").SetAttribute("value", aktie.NETTOKONZERNUMSATZ)
            webBrowser1.Document.All("txtBuchwert").SetAttribute("value", aktie.BUCHWERT)
            webBrowser1.Document.All("txtLetzteMeldung").SetAttribute("value", Help.HTML_Online_Wandler(aktie.UMSATZTEXT))
            webBrowser1.Document.All("txtEmissionsjahr").SetAttribute("value", aktie.EMISSIONSJAHR)
            webBrowser1.Document.All("txtLetzteHV").SetAttribute("value", aktie.HVLAST)
            webBrowser1.Document.All("txtNaechsteHV").SetAttribute("value", aktie.HVNEXT)
            webBrowser1.Document.All("txtAusgabeaufschlag").SetAttribute("value", aktie.AUSGABEAUFSCHLAG)
            webBrowser1.Document.All("txtVermgebuehren").SetAttribute("value", aktie.ZUSCHL_VERW)

            webBrowser1.Document.Forms(0).InvokeMember("submit")

            Agenten_Speak("Nachrichten", "INFO: Aktie wurde versucht online zu ändern:" & aktie.AKTIE)

        Catch ex As Exception
            Fehler.Anzeige("Aktie online aendern", "AktienOnline_aendern", ex, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Anlage einer Aktie online - Kennung wird später ergänzt
    ''' </summary>
    Public Sub AktienOnline_anlegen(ByVal webBrowser1 As WebBrowser, ByVal aktie As FIMANAktienName)
        Internet_Pfade_laden()

        If GHomepage.AktienAnlegen = "" Then
            GHomepage.AktienAnlegen = AktienAnlegen()
        End If

        ' Creating needs no UID, since the identifier is added later. Only name and WKN are
        ' required.
        If aktie.AKTIE = "" Or aktie.WKN = "" Then
            Agenten_Speak("Mindesteingabe", "Alle Felder müssen ausgefüllt werden.", True, True, AgentenSpeakIcons.Fehler)
            Exit Sub
        End If


        Try
            webBrowser1.Navigate(New Uri(GHomepage.AktienAnlegen))
            While webBrowser1.ReadyState <> WebBrowserReadyState.Complete
                ' The poll interval here is the value of CInt_Kurslisten_Inhalt_MAX, read as
                ' milliseconds (500), while the change methods wait 1000.
                Threading.Thread.Sleep(CInt_Kurslisten_Inhalt_MAX)
                Application_DoEvents()
            End While

            webBrowser1.Document.All("txtAktie").SetAttribute("value", aktie.AKTIE)
            webBrowser1.Document.All("txtInfo").SetAttribute("value", Help.HTML_Online_Wandler(aktie.INFO))
            webBrowser1.Document.All("txtWWW").SetAttribute("value", aktie.WWW)
            webBrowser1.Document.All("ddlAktienart").SetAttribute("value", aktie.AKTIENART.ToString)
            webBrowser1.Document.All("txtWKN").SetAttribute("value", aktie.WKN)
            webBrowser1.Document.All("txtISIN").SetAttribute("value", aktie.ISIN)
            webBrowser1.Document.All("txtTicker").SetAttribute("value", aktie.TICKER)
            webBrowser1.Document.All("txtKennungWikipedia").SetAttribute("value", aktie.KennungWikipedia)
            webBrowser1.Document.All("txtSplittingfaktor").SetAttribute("value", aktie.SPLITTINGFAKTOR.ToString)

            webBrowser1.Document.All("ddlSegment").SetAttribute("value", aktie.SEGMENT)
            webBrowser1.Document.All("ddlSegment2").SetAttribute("value", aktie.SEGMENT2)
            webBrowser1.Document.All("ddlSegment3").SetAttribute("value", aktie.SEGMENT3)

            webBrowser1.Document.All("chkLoeschschutz").SetAttribute("value", aktie.LOESCHSCHUTZ.ToString)

            webBrowser1.Document.All("txtIntradayConsorsbank").SetAttribute("value", aktie.IntradayConsorsbank)
            webBrowser1.Document.All("txtIntradayYahoo").SetAttribute("value", aktie.IntradayYahoo)

            webBrowser1.Document.All("txtWaehrung").SetAttribute("value", aktie.WAEHRUNG)
            ' Here remarks also pass through HTML_Online_Wandler, unlike in AktienOnline_aendern.
            webBrowser1.Document.All("txtAnmerkungen").SetAttribute("value", Help.HTML_Online_Wandler(aktie.ANMERKUNGEN))
            webBrowser1.Document.All("txtCashflow").SetAttribute("value", aktie.CASHFLOW)
            webBrowser1.Document.All("txtGewinn").SetAttribute("value", aktie.GEWINN)
            webBrowser1.Document.All("cboSpekulation").SetAttribute("value", aktie.SPEKULATION)

            webBrowser1.Document.All("txtDividende").SetAttribute("value", aktie.DIVIDENDE)
            webBrowser1.Document.All("txtStreubesitz").SetAttribute("value", aktie.STREUBESITZ)

            webBrowser1.Document.All("txtStammkapital").SetAttribute("value", aktie.STAMMKAPITAL)
            webBrowser1.Document.All("txtBoersenwert").SetAttribute("value", aktie.BOERSENWERT)
            webBrowser1.Document.All("txtMarktkapitalisierung").SetAttribute("value", aktie.MARKTKAPITALISIERUNG)
            webBrowser1.Document.All("txtNettokonzernumsatz").SetAttribute("value", aktie.NETTOKONZERNUMSATZ)
            webBrowser1.Document.All("txtBuchwert").SetAttribute("value", aktie.BUCHWERT)
            webBrowser1.Document.All("txtLetzteMeldung").SetAttribute("value", Help.HTML_Online_Wandler(aktie.UMSATZTEXT))
            webBrowser1.Document.All("txtEmissionsjahr").SetAttribute("value", aktie.EMISSIONSJAHR)
            webBrowser1.Document.All("txtLetzteHV").SetAttribute("value", aktie.HVLAST)
            webBrowser1.Document.All("txtNaechsteHV").SetAttribute("value", aktie.HVNEXT)
            webBrowser1.Document.All("txtAusgabeaufschlag").SetAttribute("value", aktie.AUSGABEAUFSCHLAG)
            webBrowser1.Document.All("txtVermgebuehren").SetAttribute("value", aktie.ZUSCHL_VERW)

            webBrowser1.Document.Forms(0).InvokeMember("submit")

            Agenten_Speak("Nachrichten", "INFO: Aktie wurde versucht online anzulegen:" & aktie.AKTIE)

        Catch ex As Exception
            Fehler.Anzeige("Aktie online anlegen", "AktienOnline_anlegen", ex, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Cleared first so repeated calls do not duplicate entries. The order below sets the index
    ''' each type gets in the box.
    ''' </summary>
    Public Sub AktienArten_auflisten(ByVal ctl As ComboBox)
        ctl.Items.Clear()
        ctl.Items.Add("Aktie")
        ctl.Items.Add("Fonds")
        ctl.Items.Add("Optionen")
        ctl.Items.Add("Anleihen")
        ctl.Items.Add("Devisen")
        ctl.Items.Add("Metalle")
        ctl.Items.Add("Münzen")
        ctl.Items.Add("Sonstige")
        ctl.Items.Add("Statistik (DOW J.,DAX,...)")
        ctl.Items.Add("Zertifikat")
        ctl.Items.Add("Future")
    End Sub

    ''' <summary>
    ''' Währung eines Wertes auflisten -HGÜ047:Keine Übergabe der Datenbank
    ''' </summary>
    Public Sub WaehrungenAuflisten(ByVal comboBox As System.Windows.Forms.ComboBox,
                                   ByVal cboWaehrungStammdaten As System.Windows.Forms.ComboBox,
                                   ByVal AktienName As FIMANAktienName,
                                   ByVal LDou_Datum_von As Double, ByVal LDou_Datum_bis As Double)
        ' Lists the currencies quoted for the security between the two dates and preselects the
        ' one matching the trimmed text of cboWaehrungStammdaten. The match is exact. Without a
        ' match, index 0 is selected; with duplicates, the last match wins. An empty result leaves
        ' the box empty with no selection.
        Try
            Info_Zeile("INFO", "lese Währungen für diesen Wert aus")
            comboBox.Items.Clear()

            Dim Waehrung As String = Helper.Trim(cboWaehrungStammdaten.Text)
            Dim cbo_Index As Integer = 0
            Dim lokalIndex As Integer = 0
            ' Date bounds are OLE Automation dates, counted in days.
            Dim StrWaehrungsListe As List(Of String) =
                FIMANAktienKurs.Waehrungen_ermitteln(AktienName, LDou_Datum_von, LDou_Datum_bis, FIMANDatenbank.GSQLServer, GMandant)

            If StrWaehrungsListe.Count > 0 Then
                For Each item As String In StrWaehrungsListe
                    If item = Waehrung Then
                        cbo_Index = lokalIndex
                    End If
                    lokalIndex += 1
                    comboBox.Items.Add(item)
                Next
                comboBox.SelectedIndex = cbo_Index
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "WaehrungenAuflisten", ex, ex.Message)
        End Try
        ' Outside the Try, so the status line is cleared even after an error.
        Info_Zeile("", "")

    End Sub

    ''' <summary>
    ''' CB=Comboboxname, lese liste auf -HGÜ047:Keine Übergabe der Datenbank
    ''' </summary>
    Public Sub WaehrungenAuflisten(ByVal CB As System.Windows.Forms.ComboBox,
                                    ByVal AktienName As FIMANAktienName)
        Try
            Info_Zeile("INFO", "lese Währungen für diesen Wert aus")


            ' This overload preselects the security's own master currency instead of a combo box
            ' text.
            Dim Waehrung As String = AktienName.WAEHRUNG
            Dim i As Integer = 0
            Dim cbo_Index As Integer = 0

            CB.Items.Clear()
            ' One year back in OLE Automation days. Example: 45000.5 - 365 = 44635.5.
            Dim Waehrungen As List(Of String) =
                FIMANAktienKurs.Waehrungen_ermitteln(AktienName,
                    Now.ToOADate - 365, Now.ToOADate, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
            If Waehrungen.Count > 0 Then
                For Each curItem As String In Waehrungen
                    ' With duplicate entries, the last match wins. With no match, index 0 is
                    ' selected.
                    If curItem = Waehrung Then cbo_Index = i
                    i += 1
                    CB.Items.Add(curItem)
                Next
                CB.SelectedIndex = cbo_Index
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "WaehrungenAuflisten", ex, ex.Message)
        End Try
        Info_Zeile("", "")

    End Sub


    ''' <summary>
    ''' Den Deportotal als Summe auflisten-HGÜ047:Keine Übergabe der Datenbank
    ''' </summary>
    Public Sub Depot_auflisten_Summen(ByVal LSQLServer As SQLDatenbank,
                        ByVal LDou_Summe_EK_Kurs() As Double, ByVal LDou_Summe_akt_Kurs() As Double,
                        ByVal LDou_Summe_EK_Kurs_Geb() As Double, ByVal LDou_Summe_akt_Kurs_Geb() As Double,
                        ByVal LDou_Summe_GuV_nachKapitalertragssteuer() As Double,
                        ByVal LStr_WaehrungsListe As List(Of String), ByVal LvAktien As System.Windows.Forms.ListView)
        ' Writes total rows per currency into LvAktien. The five sum arrays run parallel to
        ' LStr_WaehrungsListe: index b of each array belongs to the b-th currency, so every array
        ' needs at least as many entries as the list. Each shown currency gets one row in its own
        ' currency, plus a second row converted by a quote rate when one is found.
        Dim i As Integer = 0
        Try

            Dim b As Integer = 0
            For Each curWaehrung As String In LStr_WaehrungsListe
                ' Reset for each currency. A factor of exactly 1 means no rate was found and
                ' suppresses the converted row.
                Dim WaehrungsUmrechnung As Double = 1.0

                If b <= LStr_WaehrungsListe.Count Then
                    ' A currency is shown only if EK, current, or current-with-fees sum is
                    ' positive. A currency with only fee-adjusted cost or only after-tax result,
                    ' or with only negative sums, gets no rows.
                    If LDou_Summe_EK_Kurs(b) > 0 Or LDou_Summe_akt_Kurs(b) > 0 Or LDou_Summe_akt_Kurs_Geb(b) > 0 Then


                        ' Looks for a quote whose search text is the currency's Name and uses 1 /
                        ' KursClose as the factor. Example: a close of 1.10 gives about 0.909, so
                        ' a sum of 1000 shows as 909.09. If several entries match, the last match
                        ' wins. A close of 0 gives Infinity in Double arithmetic, not an
                        ' exception.
                        For Each Waehrung As FIMANWaehrung In FIMANWaehrung.WaehrungsListe
                            If Waehrung.Kennung = curWaehrung And Waehrung.Name <> "" Then
                                Dim kurs As New FIMANAktienKurs
                                Dim LDou_Datum_von As Double = 1
                                Dim LDou_Datum_bis As Double = 0
                                If kurs.ReadSuchtext(Waehrung.Name, LSQLServer, LDou_Datum_von, LDou_Datum_bis, FIMANMandant.GMandant) Then
                                    WaehrungsUmrechnung = 1 / kurs.KursClose
                                End If
                            End If
                        Next

                        Dim item1 As New ListViewItem("")
                        For i = 1 To 17
                            item1.SubItems.Add("")
                        Next


                        Dim itemZ As New ListViewItem("Summe")
                        itemZ.SubItems.Add("")
                        itemZ.SubItems.Add("")
                        itemZ.SubItems.Add("")
                        itemZ.SubItems.Add(Zahlformat(LDou_Summe_EK_Kurs(b), ZAHLFORMAT_ART.iWaehrung))
                        itemZ.SubItems.Add("")
                        itemZ.SubItems.Add("")
                        itemZ.SubItems.Add(Zahlformat(LDou_Summe_akt_Kurs(b), ZAHLFORMAT_ART.iWaehrung))
                        itemZ.SubItems.Add(Zahlformat(LDou_Summe_akt_Kurs(b) - LDou_Summe_EK_Kurs(b), ZAHLFORMAT_ART.iWaehrung))
                        If LDou_Summe_EK_Kurs(b) <> 0 Then
                            ' Change in percent is (current / cost - 1) * 100. Example: cost 1000
                            ' and current 1100 give 10. Zero cost leaves the cell empty instead of
                            ' dividing.
                            itemZ.SubItems.Add(Zahlformat(((LDou_Summe_akt_Kurs(b) / LDou_Summe_EK_Kurs(b)) - 1) * 100, ZAHLFORMAT_ART.iWaehrung))
                        Else
                            itemZ.SubItems.Add("")
                        End If

                        itemZ.SubItems.Add(Zahlformat(LDou_Summe_EK_Kurs_Geb(b), ZAHLFORMAT_ART.iWaehrung))
                        itemZ.SubItems.Add(Zahlformat(LDou_Summe_akt_Kurs_Geb(b), ZAHLFORMAT_ART.iWaehrung))
                        itemZ.SubItems.Add(Zahlformat(LDou_Summe_akt_Kurs_Geb(b) - LDou_Summe_EK_Kurs_Geb(b), ZAHLFORMAT_ART.iWaehrung))
                        itemZ.SubItems.Add(Zahlformat(LDou_Summe_GuV_nachKapitalertragssteuer(b), ZAHLFORMAT_ART.iWaehrung))
                        If LDou_Summe_EK_Kurs_Geb(b) <> 0 Then
                            itemZ.SubItems.Add(Zahlformat(((LDou_Summe_akt_Kurs_Geb(b) / LDou_Summe_EK_Kurs_Geb(b)) - 1) * 100, ZAHLFORMAT_ART.iWaehrung))
                        Else
                            itemZ.SubItems.Add("")
                        End If
                        itemZ.SubItems.Add("")
                        itemZ.SubItems.Add("")
                        itemZ.SubItems.Add("")
                        ' The currency code goes in the last column so each sum row can be matched
                        ' to its currency.
                        itemZ.SubItems.Add(LStr_WaehrungsListe(b))
                        itemZ.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Standard)   ' the sum row in the title colour, readable on the list's light cyan
                        LvAktien.Items.Add(itemZ)

                        ' Amounts are multiplied by the factor, but percentages are not, since a
                        ' ratio does not depend on the currency.
                        If WaehrungsUmrechnung <> 1 Then
                            Dim itemWU As New ListViewItem("Summe")
                            itemWU.SubItems.Add("")
                            itemWU.SubItems.Add("")
                            itemWU.SubItems.Add("")
                            itemWU.SubItems.Add(Zahlformat(LDou_Summe_EK_Kurs(b) * WaehrungsUmrechnung, ZAHLFORMAT_ART.iWaehrung))
                            itemWU.SubItems.Add("")
                            itemWU.SubItems.Add("")
                            itemWU.SubItems.Add(Zahlformat(LDou_Summe_akt_Kurs(b) * WaehrungsUmrechnung, ZAHLFORMAT_ART.iWaehrung))
                            itemWU.SubItems.Add(Zahlformat((LDou_Summe_akt_Kurs(b) - LDou_Summe_EK_Kurs(b)) * WaehrungsUmrechnung, ZAHLFORMAT_ART.iWaehrung))
                            If LDou_Summe_EK_Kurs(b) <> 0 Then
                                itemWU.SubItems.Add(Zahlformat(((LDou_Summe_akt_Kurs(b) / LDou_Summe_EK_Kurs(b)) - 1) * 100, ZAHLFORMAT_ART.iWaehrung))
                            Else
                                itemWU.SubItems.Add("")
                            End If
                            itemWU.SubItems.Add(Zahlformat(LDou_Summe_EK_Kurs_Geb(b) * WaehrungsUmrechnung, ZAHLFORMAT_ART.iWaehrung))
                            itemWU.SubItems.Add(Zahlformat(LDou_Summe_akt_Kurs_Geb(b) * WaehrungsUmrechnung, ZAHLFORMAT_ART.iWaehrung))
                            itemWU.SubItems.Add(Zahlformat((LDou_Summe_akt_Kurs_Geb(b) - LDou_Summe_EK_Kurs_Geb(b)) * WaehrungsUmrechnung, ZAHLFORMAT_ART.iWaehrung))
                            If LDou_Summe_GuV_nachKapitalertragssteuer(b) <> 0 Then
                                itemWU.SubItems.Add(Zahlformat(LDou_Summe_GuV_nachKapitalertragssteuer(b) * WaehrungsUmrechnung, ZAHLFORMAT_ART.iWaehrung))
                            Else
                                itemWU.SubItems.Add("")
                            End If
                            If LDou_Summe_EK_Kurs_Geb(b) <> 0 Then
                                itemWU.SubItems.Add(Zahlformat(((LDou_Summe_akt_Kurs_Geb(b) / LDou_Summe_EK_Kurs_Geb(b)) - 1) * 100, ZAHLFORMAT_ART.iWaehrung))
                            Else
                                itemWU.SubItems.Add("")
                            End If
                            itemWU.SubItems.Add("")
                            itemWU.SubItems.Add("")
                            itemWU.SubItems.Add("")
                            itemWU.SubItems.Add("Umrechnung EURO")
                            itemWU.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Standard)
                            itemWU.ForeColor = FIMANFarben.Tablet_ForeColor_Titel(FormArt.Standard)

                            LvAktien.Items.Add(itemWU)
                        End If

                    End If
                    ' Advances for every currency, including skipped ones, so the array index
                    ' stays aligned with the currency list.
                    b += 1
                End If
            Next
        Catch ex As Exception
            ' Errors are reported under the name Depot_auflisten5. Rows added before the failure
            ' stay in the list.
            Fehler.Anzeige("ERROR", "Depot_auflisten5", ex, ex.Message)
        End Try
    End Sub

End Module
