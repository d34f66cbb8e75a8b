Imports FIMAN
Namespace Global.FENROLOR
''' <summary>
''' Imports news articles from one provider. Link list, markers and formats come from the
''' properties, which must be set before Intraday_News_Download runs. Found links go into the shared
''' GStr_IntradayNews list, so only one import may run at a time.
''' </summary>
Public Class AktienNews_Importieren
    Private pStr_LinkEndeKennung As String
    Private pStr_Suchseite As String
    Private pStr_LinkBeginn As String
    Private pStr_LinkEnde As String
    Private pStr_VorLinkAngabe1 As String
    Private pStr_VorLinkAngabe2 As String
    Private pStr_ValueTextBeginn As String
    Private pStr_ValueTextEnde As String
    Private pStr_ValueKopfBeginn As String
    Private pStr_ValueKopfEnde As String
    Private pStr_ValueWKNBeginn As String
    Private pStr_ValueWKNEnde As String
    Private pStr_ValueISINBeginn As String
    Private pStr_ValueISINEnde As String
    Private pStr_Anbieter As String
    Private pInt_LinkLaenge As Integer
    Private pInt_Format_Kennung As Integer
    Private pStr_Tag As String
    Private pStr_ValueTag As String
    Private pConWebbrowser As System.Windows.Forms.WebBrowser
    Private pStr_LinkNameEnde As String
    Public Property ValueTag As String
        Get
            Return pStr_ValueTag
        End Get
        Set(value As String)
            pStr_ValueTag = value
        End Set
    End Property
    Public Property Tag As String
        Get
            Return pStr_Tag
        End Get
        Set(value As String)
            pStr_Tag = value
        End Set
    End Property
    Public Property Browser As System.Windows.Forms.WebBrowser
        Get
            Return pConWebbrowser
        End Get
        Set(value As System.Windows.Forms.WebBrowser)
            pConWebbrowser = value
        End Set
    End Property
    Public Property LinkEndeKennung As String
        Get
            Return pStr_LinkEndeKennung
        End Get
        Set(value As String)
            pStr_LinkEndeKennung = value
        End Set
    End Property
    Public Property Suchseite As String
        Get
            Return pStr_Suchseite
        End Get
        Set(value As String)
            pStr_Suchseite = value
        End Set
    End Property
    Public Property LinkBeginn As String
        Get
            Return pStr_LinkBeginn
        End Get
        Set(value As String)
            pStr_LinkBeginn = value
        End Set
    End Property
    Public Property LinkEnde As String
        Get
            Return pStr_LinkEnde
        End Get
        Set(value As String)
            pStr_LinkEnde = value
        End Set
    End Property
    Public Property LinkNameEnde As String
        Get
            Return pStr_LinkNameEnde
        End Get
        Set(value As String)
            pStr_LinkNameEnde = value
        End Set
    End Property
    Public Property VorLinkAngabe1 As String
        Get
            Return pStr_VorLinkAngabe1
        End Get
        Set(value As String)
            pStr_VorLinkAngabe1 = value
        End Set
    End Property
    Public Property VorLinkAngabe2 As String
        Get
            Return pStr_VorLinkAngabe2
        End Get
        Set(value As String)
            pStr_VorLinkAngabe2 = value
        End Set
    End Property
    Public Property ValueTextBeginn As String
        Get
            Return pStr_ValueTextBeginn
        End Get
        Set(value As String)
            pStr_ValueTextBeginn = value
        End Set
    End Property
    Public Property ValueTextEnde As String
        Get
            Return pStr_ValueTextEnde
        End Get
        Set(value As String)
            pStr_ValueTextEnde = value
        End Set
    End Property
    Public Property ValueKopfBeginn As String
        Get
            Return pStr_ValueKopfBeginn
        End Get
        Set(value As String)
            pStr_ValueKopfBeginn = value
        End Set
    End Property
    Public Property ValueKopfEnde As String
        Get
            Return pStr_ValueKopfEnde
        End Get
        Set(value As String)
            pStr_ValueKopfEnde = value
        End Set
    End Property
    Public Property ValueWKNBeginn As String
        Get
            Return pStr_ValueWKNBeginn
        End Get
        Set(value As String)
            pStr_ValueWKNBeginn = value
        End Set
    End Property
    Public Property ValueWKNEnde As String
        Get
            Return pStr_ValueWKNEnde
        End Get
        Set(value As String)
            pStr_ValueWKNEnde = value
        End Set
    End Property
    Public Property ValueISINBeginn As String
        Get
            Return pStr_ValueISINBeginn
        End Get
        Set(value As String)
            pStr_ValueISINBeginn = value
        End Set
    End Property
    Public Property ValueISINEnde As String
        Get
            Return pStr_ValueISINEnde
        End Get
        Set(value As String)
            pStr_ValueISINEnde = value
        End Set
    End Property
    Public Property Anbieter As String
        Get
            Return pStr_Anbieter
        End Get
        Set(value As String)
            pStr_Anbieter = value
        End Set
    End Property
    Public Property LinkLaenge As Integer
        Get
            Return pInt_LinkLaenge
        End Get
        Set(value As Integer)
            pInt_LinkLaenge = value
        End Set
    End Property
    Public Property Format_Kennung As Integer
        Get
            Return pInt_Format_Kennung
        End Get
        Set(value As Integer)
            pInt_Format_Kennung = value
        End Set
    End Property
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Runs the whole download while the object is being constructed.
    ''' </summary>
    Public Sub New(Protokoll As FIMANProtokoll, LInt_ImportFenster As ImportFenster, LSQLServer As SQLDatenbank)
        Intraday_News_Download(Protokoll, LInt_ImportFenster, LSQLServer)
    End Sub
    ''' <summary>
    ''' Navigates and then polls ReadyState until Complete. Returns False once more than 30 seconds
    ''' have passed. The navigation itself is not stopped, so the page may still finish loading
    ''' later.
    ''' </summary>
    Private Function LoadURL(ByVal Browser As System.Windows.Forms.WebBrowser, ByVal sURL As String) As Boolean
        Dim MaxSeconds As Integer
        Dim dtStart As Date
        Dim b As Boolean = True
        With Browser
            .ScriptErrorsSuppressed = False
            .Navigate(sURL)
            MaxSeconds = 30
            dtStart = Now
            Do While .ReadyState <> WebBrowserReadyState.Complete
                Application_DoEvents()
                ' DateDiff counts whole seconds and the test is "greater than", so the wait can
                ' run just under 31 seconds.
                If DateDiff(DateInterval.Second, dtStart, Now) > MaxSeconds Then
                    b = False
                    Exit Do
                End If
            Loop
        End With
        Return b
    End Function
    ''' <summary>
    ''' Returns the inner HTML of the element whose id is strTag. Returns "" when Link is Nothing,
    ''' the load times out, or the element is missing; any exception is swallowed.
    ''' </summary>
    Function InhaltVomTag(ByVal Link As String, ByVal Browser As System.Windows.Forms.WebBrowser, ByVal strTag As String) As String
        Dim strX As String = ""
        Try
            If Not (IsNothing(Link)) Then
                If LoadURL(Browser, Link) Then
                    strX = Browser.Document.GetElementById(strTag).InnerHtml.ToString
                End If
            End If
        Catch ex As Exception
        End Try
        Return strX
    End Function
    Sub Intraday_News_Download(Protokoll As FIMANProtokoll, LInt_ImportFenster As ImportFenster, LSQLServer As SQLDatenbank)
        Dim Pos_Start, Pos_Ende, Pos_Namenende As Integer
        Dim Link As String
        Dim Linkname As String
        Dim Kopf As String
        Dim Text As String
        Dim Datum As String
        Dim WKN As String
        Dim ISIN As String
        Dim z As Integer
        Dim LStr_Link As String
        Dim vorhanden As Boolean

        Dim LStr_Suchseite As String

        Dim Quellcode As String

        Dim Innerhtml As String
        Dim strX As String = ""

        Dim Durchlauf As Integer
        Dim LStr_FehlerAnzeige As String

        Try
            Info_Zeile("INFO", pStr_Anbieter & "-Nachrichten werden geprüft", "", False)

            ' The link list is shared, so the count is reset on every run. Slots 1 to the count
            ' hold this run's links.
            GInt_IntradayNews_Links_Anzahl = 0
            LStr_Suchseite = Suchseite

            ' Only the element with id Tag on the search page is scanned for links. An empty
            ' result skips all work, but the final "updated" log line is still written.
            LStr_Link = InhaltVomTag(LStr_Suchseite, Browser, Tag)

            If LStr_Link <> "" Then

                Pos_Start = 1
                Pos_Ende = 1
                Pos_Namenende = 1


                Hauptprotokoll_anzeigen("Download Intraday-News", Protokoll, " ermittle die Links bei " & pStr_Anbieter, AgentenSpeakIcons.Suche)


                ' Each pass looks for the next LinkBeginn after the previous link name's end. The
                ' loop stops when no further LinkBeginn is found.
                Do While Pos_Start > 0
                    If Pos_Namenende > 0 Then
                        Pos_Start = InStr(Pos_Namenende, LStr_Link, LinkBeginn)
                    End If

                    ''End of Hyperlink or the potential link 
                    If Pos_Start > 0 Then Pos_Ende = InStr(Pos_Start, LStr_Link, Me.LinkEnde)

                    If Pos_Ende > 0 Then Pos_Namenende = InStr(Pos_Ende, LStr_Link, LinkNameEnde)

                    If Pos_Ende > 0 And Pos_Start > 0 And Pos_Namenende > 0 Then
                        Try
                            ' InStr and Mid are 1-based. With LinkBeginn of length 6, Pos_Start 10
                            ' and Pos_Ende 30, this takes 14 characters starting at 16, which is
                            ' everything between the two markers.
                            Link = Mid(LStr_Link, Pos_Start + LinkBeginn.Length, Pos_Ende - Pos_Start - Len(Me.LinkBeginn))

                            ' Absolute http/https links are kept as they are. Other links get
                            ' VorLinkAngabe1 in front. The second argument is True only when the
                            ' link has no leading "/".
                            If LeftS(Link, 7) <> "http://" And LeftS(Link, 8) <> "https://" Then
                                If LeftS(Link, 1) <> "/" Then
                                    Link = Helper.QualifyWebPath(VorLinkAngabe1, True) & Link
                                Else
                                    Link = Helper.QualifyWebPath(VorLinkAngabe1, False) & Link
                                End If
                            End If

                            ' The link name starts right after LinkEnde and runs up to
                            ' LinkNameEnde.
                            Linkname = Mid(LStr_Link, Pos_Ende + Len(Me.LinkEnde), Pos_Namenende - Pos_Ende - Len(Me.LinkEnde))
                            vorhanden = False

                            ' A link already in the list is not added a second time.
                            For z = 0 To GInt_IntradayNews_Links_Anzahl
                                If GStr_IntradayNews(z).LINK = Link Then
                                    vorhanden = True
                                End If
                            Next
                            If Not vorhanden Then
                                ' LStr_Suchseite is reused here to hold the last four characters
                                ' of the link.
                                LStr_Suchseite = Helper.RightS(Link, 4)

                                ' InStr does a substring test, so links ending in ".doc", ".pdf",
                                ' "true", ".exe" or ".com" are skipped.
                                If (InStr(".doc;.pdf;true;.exe;.com", LStr_Suchseite) = 0) Then
                                    ' At most 200 links are kept. Later ones are dropped without a
                                    ' message, but scanning goes on to the end of the page.
                                    If GInt_IntradayNews_Links_Anzahl < 200 Then
                                        GInt_IntradayNews_Links_Anzahl = GInt_IntradayNews_Links_Anzahl + 1

                                        GStr_IntradayNews(GInt_IntradayNews_Links_Anzahl).LINK = Link
                                        GStr_IntradayNews(GInt_IntradayNews_Links_Anzahl).NAME = Linkname

                                    End If
                                Else

                                End If
                            End If
                        Catch ex As Exception
                        End Try
                    Else
                        Pos_Start = 0
                    End If
                Loop

                Hauptprotokoll_anzeigen("Download Intraday-News", Protokoll, " Nachrichten bei " & pStr_Anbieter & " werden ausgelesen", AgentenSpeakIcons.Suche)

                For z = 0 To GInt_IntradayNews_Links_Anzahl

                    ' Checking the abort flag before each article lets a cancel stop the import
                    ' between articles.
                    If GBoo_Berechnungs_Abbruch = True Then Exit Sub

                    Kopf = ""
                    Text = ""
                    Datum = ""
                    WKN = ""
                    ISIN = ""
                    Linkname = ""

                    ' LinkLaenge > 0 shortens the link. That shortened value is used both for the
                    ' lookup in the database and as the stored Link, so the two stay comparable.
                    If Me.LinkLaenge > 0 Then
                        Linkname = LeftS(GStr_IntradayNews(z).LINK, Me.LinkLaenge)
                    Else
                        Linkname = GStr_IntradayNews(z).LINK
                    End If

                    If Trim(Linkname) <> "" Then

                        Info_Zeile("INFO", "prüfe Link " & Linkname, "", False)

                        ' A True result means the article is skipped.
                        vorhanden = Aktien_Modul.AktienNews_Auswahl(2, Trim(Linkname), LSQLServer)
                        If vorhanden = False Then

                            LStr_Suchseite = GStr_IntradayNews(z).LINK
                            Try

                                Quellcode = Internet_Modul.Internet_Readfile(LStr_Suchseite)
                                ' The article is only parsed when DataInService accepts the text
                                ' returned by Internet_Readfile.
                                If Helper.DataInService(Quellcode) Then
                                    If Not LoadURL(Browser, LStr_Suchseite) Then Throw New System.TimeoutException(LStr_Suchseite)
                                    Innerhtml = Browser.Document.GetElementById(Me.ValueTag).InnerHtml.ToString

                                    Pos_Start = 1
                                    Pos_Ende = 1


                                    Try
                                        ' The headline is the text between the first
                                        ' ValueKopfBeginn and the next ValueKopfEnde.
                                        Pos_Start = InStr(Pos_Ende, Innerhtml, Me.ValueKopfBeginn)
                                        If Pos_Start > 0 Then

                                            Pos_Ende = InStr(Pos_Start, Innerhtml, Me.ValueKopfEnde)

                                            If Pos_Ende > 0 And Pos_Start > 0 Then
                                                Kopf = Help.HTML_Wandler(Mid(Innerhtml, Pos_Start + Len(Me.ValueKopfBeginn), Pos_Ende - Pos_Start - Len(Me.ValueKopfBeginn)))
                                            End If
                                        End If
                                    Catch ex As Exception
                                        Fehler.Anzeige("ERROR", "Internet_News_Download", "Kopf auswerten", True, True, False)
                                    End Try

                                    ' The stored date is the import day, not a date read from the
                                    ' article. DateValue below parses this string, so it must stay
                                    ' readable by the current culture.
                                    Datum = Format(Now, "dd.MM.yyyy")

                                    Pos_Start = 1
                                    Pos_Ende = 1
                                    If Pos_Ende < 1 Then Pos_Ende = 1
                                    Pos_Start = InStr(Pos_Ende, Innerhtml, Me.ValueTextBeginn)
                                    If Pos_Start > 0 Then
                                        Pos_Ende = InStr(Pos_Start, Innerhtml, Me.ValueTextEnde)
                                        If Pos_Ende > 0 And Pos_Start > 0 Then
                                            Try

                                                ' Formats 0 and 1 pass the body through
                                                ' HTML_Wandler, and format 2 keeps the raw markup.
                                                ' Any other value leaves Text empty, so the article
                                                ' is not saved.
                                                Select Case Format_Kennung
                                                    Case 0 '' Webbrowser Innerhtml
                                                        Text = Help.HTML_Wandler(Mid(Innerhtml, Pos_Start + Len(Me.ValueTextBeginn), Pos_Ende - Pos_Start - Len(Me.ValueTextBeginn)))
                                                    Case 1 '' Webbrowser Innerhtml
                                                        Text = Help.HTML_Wandler(Mid(Innerhtml, Pos_Start + Len(Me.ValueTextBeginn), Pos_Ende - Pos_Start - Len(Me.ValueTextBeginn)))
                                                    Case 2 '' http
                                                        Text = Mid(Innerhtml, Pos_Start + Len(Me.ValueTextBeginn), Pos_Ende - Pos_Start - Len(Me.ValueTextBeginn))
                                                End Select

                                            Catch ex As Exception
                                                Fehler.Anzeige("ERROR", "Internet_News_Download", "Nachrichtentext ermitteln", True, True, False)
                                            End Try

                                        End If
                                    End If

                                    ' Every WKN match is collected, joined with ";". Durchlauf
                                    ' caps the loop at 1000 passes.
                                    Durchlauf = 0
                                    Do Until Pos_Start <= 0
                                        Durchlauf = Durchlauf + 1
                                        If Durchlauf > 1000 Then
                                            Pos_Start = 0
                                            Fehler.Anzeige("ERROR", "Internet_News_Download", "Endlosschleife zwangs-beendet", True, True, False)
                                            Exit Do
                                        End If
                                        If Pos_Ende > 0 Then
                                            Pos_Start = InStr(Pos_Ende, Innerhtml, ValueWKNBeginn)
                                        Else

                                        End If
                                        If Pos_Start > 0 Then
                                            Pos_Ende = InStr(Pos_Start + Len(Me.ValueWKNBeginn), Innerhtml, Me.ValueWKNEnde)
                                            If Pos_Ende > 0 And Pos_Start > 0 Then
                                                Try
                                                    If WKN <> "" Then
                                                        WKN = WKN & ";" & Help.HTML_Wandler(Mid(Innerhtml, Pos_Start + Len(Me.ValueWKNBeginn), Pos_Ende - Pos_Start - Len(Me.ValueWKNBeginn)))
                                                    Else
                                                        WKN = Help.HTML_Wandler(Mid(Innerhtml, Pos_Start + Len(Me.ValueWKNBeginn), Pos_Ende - Pos_Start - Len(Me.ValueWKNBeginn)))
                                                    End If
                                                    ' A trailing double quote left over from the end
                                                    ' marker is removed.
                                                    If Right(WKN, 1) = Chr(34) Then
                                                        WKN = Mid(WKN, 1, Len(WKN) - 1)
                                                    End If
                                                Catch ex As Exception
                                                    Fehler.Anzeige("ERROR", "Internet_News_Download", "WKN ermitteln", True, True, False)
                                                End Try
                                                ' The next WKN is searched after this end marker, so
                                                ' an end marker equal to the begin marker is not
                                                ' taken as the next begin.
                                                Pos_Ende = Pos_Ende + Len(Me.ValueWKNEnde)
                                            End If
                                        Else

                                        End If

                                    Loop
                                    ' Spaces are removed so the joined list has none, e.g. "A1B
                                    ' 2C3" becomes "A1B2C3".
                                    WKN = Replace(WKN, " ", "")


                                    ' Only the first ISIN match is taken.
                                    Pos_Ende = 1
                                    If Pos_Ende > 0 Then
                                        Pos_Start = InStr(Pos_Ende, Innerhtml, Me.ValueISINBeginn)
                                    End If
                                    If Pos_Start > 0 Then
                                        ' The end marker is searched after the begin marker, so
                                        ' both markers may be the same text.
                                        Pos_Ende = InStr(Pos_Start + Me.ValueISINBeginn.Length, Innerhtml, Me.ValueISINEnde)
                                        If Pos_Ende > 0 And Pos_Start > 0 Then
                                            Try
                                                If ISIN <> "" Then
                                                    ISIN = ISIN & ";" & Help.HTML_Wandler(Mid(Innerhtml, Pos_Start + Len(Me.ValueISINBeginn), Pos_Ende - Pos_Start - Len(Me.ValueISINBeginn)))
                                                Else
                                                    ISIN = Help.HTML_Wandler(Mid(Innerhtml, Pos_Start + Me.ValueISINBeginn.Length, Pos_Ende - Pos_Start - Len(Me.ValueISINBeginn)))
                                                End If
                                                If Right(ISIN, 1) = Chr(34) Then
                                                    ISIN = Mid(ISIN, 1, Len(ISIN) - 1)
                                                End If
                                            Catch ex As Exception
                                                Fehler.Anzeige("ERROR", "Internet_News_Download", "ISIN ermitteln", True, True, False)
                                            End Try
                                        End If
                                    End If
                                    ISIN = Replace(ISIN, " ", "")

                                    If Trim(Datum) <> "" Then
                                        Select Case Me.Format_Kennung
                                            Case 0
                                                ' Stored layout for formats 0 and 1: "date WKN
                                                ' ISIN", a new line, the headline, a new line, then
                                                ' the body. Format 2 keeps only the body.
                                                Text = Datum & " " & WKN & " " & ISIN & Help.NewLine() & Kopf & Help.NewLine() & Text
                                            Case 1
                                                Text = Datum & " " & WKN & " " & ISIN & Help.NewLine() & Kopf & Help.NewLine() & Text
                                            Case 2

                                        End Select
                                        ' The title carries the date in front, and the
                                        ' 80-character limit below includes that prefix.
                                        Kopf = Datum & " " & Kopf

                                        Try

                                            Aktien_Modul.GT_AktienNews_Daten.Anbieter = pStr_Anbieter
                                            Aktien_Modul.GT_AktienNews_Daten.Nachricht = Text
                                            Aktien_Modul.GT_AktienNews_Daten.Reserve1 = Format_Kennung
                                            Aktien_Modul.GT_AktienNews_Daten.Titel = LeftS(Kopf, 80)
                                            ' OLE automation date: the whole days from the date
                                            ' string plus the current time as a fraction of a day.
                                            ' For example, 12:00 adds 0.5 and 18:00 adds 0.75.
                                            Aktien_Modul.GT_AktienNews_Daten.Datum = DateValue(Datum).ToOADate + TimeValue(CStr(Now)).ToOADate
                                            ' WKN is cut to 20 characters and ISIN to 30, so long
                                            ' match lists lose their tail.
                                            Aktien_Modul.GT_AktienNews_Daten.WKN = LeftS(WKN, 20)
                                            Aktien_Modul.GT_AktienNews_Daten.ISIN = LeftS(ISIN, 30)
                                            If Me.LinkLaenge > 0 Then
                                                Aktien_Modul.GT_AktienNews_Daten.Link = LeftS(Linkname, Me.LinkLaenge)
                                            Else
                                                Aktien_Modul.GT_AktienNews_Daten.Link = Linkname
                                            End If
                                            Aktien_Modul.GT_AktienNews_Daten.Gelesen = False
                                            ' Articles whose text or title is empty or "?" are not
                                            ' written.
                                            If Aktien_Modul.GT_AktienNews_Daten.Nachricht <> "?" And Aktien_Modul.GT_AktienNews_Daten.Nachricht <> "" And Aktien_Modul.GT_AktienNews_Daten.Titel <> "" And Aktien_Modul.GT_AktienNews_Daten.Titel <> "?" Then

                                                ' The "saved" log line appears only when
                                                ' AktienNews_schreiben returns True.
                                                If Aktien_Modul.AktienNews_schreiben(LSQLServer) Then
                                                    Hauptprotokoll_anzeigen("Download Intraday-News", Protokoll, " sichere " & Kopf, AgentenSpeakIcons.Suche)
                                                End If
                                            End If
                                        Catch ex As Exception
                                            Fehler.Anzeige("ERROR", "Internet_News_Download", "News speichern", True, True, False)
                                        End Try

                                    End If
                                End If
                            Catch ex As Exception
                                Fehler.Anzeige("ERROR", "Internet_News_Download", "Nachricht laden", True, True, False)
                            End Try
                        Else
                            LStr_FehlerAnzeige = Linkname

                            If Len(LStr_FehlerAnzeige) > 60 Then
                                LStr_FehlerAnzeige = LeftS(LStr_FehlerAnzeige, 60) & "..."
                            End If


                        End If
                    End If
                Next
            End If

            Hauptprotokoll_anzeigen("Download Intraday-News", Protokoll, pStr_Anbieter & "-Nachrichten wurden aktualisiert", AgentenSpeakIcons.Suche)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Internet_News_Download9", "News speichern", True, True, False)

        End Try
        If GBoo_Berechnungs_Abbruch = True Then Exit Sub
    End Sub
End Class
End Namespace
