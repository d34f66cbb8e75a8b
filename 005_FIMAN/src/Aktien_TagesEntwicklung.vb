Imports System.Drawing

''' <summary>
''' Window listing a stock's daily adjusted closes for the chosen date range and currency. The
''' caller sets the stock properties and then calls Berechnen.
''' </summary>
Public Class Aktien_TagesEntwicklung
    Private MBoo_Berechnung_laeuft As Boolean = False

    Private MLon_NrAktie As Long
    Public Property NrAktie() As Long

        Set(ByVal value As Long)
            Me.MLon_NrAktie = value
        End Set
        Get
            NrAktie = Me.MLon_NrAktie
        End Get

    End Property

    Private MStr_Aktienname As String
    Public Property Aktienname() As String

        Set(ByVal value As String)
            Me.MStr_Aktienname = value
        End Set
        Get
            Aktienname = Me.MStr_Aktienname
        End Get

    End Property

    Private MInt_AktienArt As Integer
    Public Property AktienArt() As Integer

        Set(ByVal value As Integer)
            Me.MInt_AktienArt = value
        End Set
        Get
            AktienArt = Me.MInt_AktienArt
        End Get

    End Property

    Private MStr_ISIN As String
    Public Property ISIN() As String

        Set(ByVal value As String)
            Me.MStr_ISIN = value
        End Set
        Get
            ISIN = Me.MStr_ISIN
        End Get

    End Property

    Private MStr_WKN As String
    Public Property WKN() As String

        Set(ByVal value As String)
            Me.MStr_WKN = value
        End Set
        Get
            WKN = Me.MStr_WKN
        End Get

    End Property

    Private MStr_KUERZEL As String
    Public Property KUERZEL() As String

        Set(ByVal value As String)
            Me.MStr_KUERZEL = value
        End Set
        Get
            KUERZEL = Me.MStr_KUERZEL
        End Get

    End Property

    Private MStr_Homepage As String
    Public Property HOMEPAGE() As String

        Set(ByVal value As String)
            Me.MStr_Homepage = value
        End Set
        Get
            HOMEPAGE = Me.MStr_Homepage
        End Get

    End Property

    Private MStr_Info As String
    Public Property INFO() As String

        Set(ByVal value As String)
            Me.MStr_Info = value
        End Set
        Get
            INFO = Me.MStr_Info
        End Get

    End Property

    ''' <summary>
    ''' Copies the name, info and homepage into the labels and then loads the prices. The properties
    ''' must therefore be set before this is called.
    ''' </summary>
    Public Sub Berechnen()

        Try

            Info_Zeile("DEBUG", "--- Berechnung wurde aufgerufen ---", "", False)

            txtAktie.Text = MStr_Aktienname
            txtInfo.Text = MStr_Info
            txtHomepage.Text = MStr_Homepage

            Liste_füllen_AKTIENKURSE()

        Catch ex As Exception

            Call Fehler.Anzeige("ERROR", "AktienKurseChartsEinzel2:berechnen", ex, ex.Message, True, True, False)

        End Try

    End Sub

    Private Sub Liste_füllen_AKTIENKURSE()

        Dim LLon_i As Integer
        Dim LDou_Umsatz As Double

        Dim LDou_KurshöchsterBereingt As Double
        Dim LDou_KurstiefsterBereingt As Double
        Dim LDat_Zeitraum_Ab As Double
        Dim LDat_Zeitraum_Bis As Double

        Dim LBoo_fettfarbe As Boolean
        Dim LDou_Kurs_Open As Double
        Dim LDou_Kurs_High As Double
        Dim LDou_Kurs_Low As Double
        Dim LDou_Kurs_CloseUnbereinigt As Double
        Dim LDou_Kurs_CloseBereinigt As Double
        Dim LDou_Datum As Double

        Try

            ' With an empty or blank name nothing is loaded, but the info line is still cleared
            ' and the wait display switched off below.
            If Trim(MStr_Aktienname) <> "" Then

                Call BitteWarten_Anzeigen(True)

                Call Info_Zeile("INFO", "Die Kurse werden geladen", "", False)
                GStr_Aktien_Chart_Name = MStr_Aktienname
                GStr_Aktien_Chart_Nummer = MLon_NrAktie.ToString

                ' The pickers are set from Now, so both bounds carry the time of day and are
                ' compared as OLE date numbers.
                LDat_Zeitraum_Ab = DTPicker3.Value.ToOADate
                LDat_Zeitraum_Bis = DTPicker4.Value.ToOADate

                ' Only a range whose end lies after its start is loaded. If the dates are equal or
                ' reversed, the list is not cleared and the old rows stay visible.
                If LDat_Zeitraum_Bis > LDat_Zeitraum_Ab Then

                    LvKursliste.Items.Clear()

                    'Kurs-daten auslesen ------------------------------------------------------
                    Dim LObj_Aktie As New Aktie

                    Dim LObj_Aktienname As New FIMANAktienName
                    LObj_Aktienname.AKTIE = MStr_Aktienname
                    LObj_Aktienname.NR = ConvertToInteger(MLon_NrAktie.ToString)
                    LObj_Aktienname.ISIN = MStr_ISIN
                    LObj_Aktienname.TICKER = MStr_KUERZEL
                    LObj_Aktienname.WKN = MStr_WKN
                    LObj_Aktienname.AKTIENART = AktienArt

                    Dim LLst_Daten As Generic.List(Of FIMANAktienKurs)
                    ' The currency passed is the combo's current text, so a typed value is used as
                    ' it stands.
                    LLst_Daten = FIMANAktienKurs.ReadListe(FIMANDatenbank.GSQLServer, cboWaehrung.Text, LObj_Aktienname, LDat_Zeitraum_Ab, LDat_Zeitraum_Bis, False, FIMANMandant.GMandant)

                    ' Daten anzeigen
                    If LLst_Daten.Count > 0 Then

                        LDou_KurstiefsterBereingt = 0
                        LDou_KurshöchsterBereingt = 0
                        Call Info_Zeile("INFO", "Die Kurse werden aufgelistet", "", False)

                        Dim LDou_KursReference As Double = 0

                        ' Walks the list backwards and stops at index 1, so each row can compare
                        ' with the entry before it. Entry 0 therefore never gets its own row and
                        ' serves only as the reference for entry 1. Rows are added in reverse list
                        ' order.
                        For LLon_i = LLst_Daten.Count - 1 To 1 Step -1

                            LDou_Kurs_Open = LLst_Daten(LLon_i).KursOpen
                            LDou_Kurs_High = LLst_Daten(LLon_i).KursHigh
                            LDou_Kurs_Low = LLst_Daten(LLon_i).KursLow
                            LDou_Kurs_CloseUnbereinigt = LLst_Daten(LLon_i).KursCloseUnbereinigt

                            If MInt_AktienArt <> 8 Then
                                LBoo_fettfarbe = False
                                LDou_Kurs_CloseBereinigt = LLst_Daten(LLon_i).KursCloseBereinigt

                                If LLst_Daten(LLon_i).KursCloseBereinigt < LDou_KurstiefsterBereingt Then
                                    LDou_KurstiefsterBereingt = LLst_Daten(LLon_i).KursCloseBereinigt
                                End If
                                If LLst_Daten(LLon_i).KursCloseBereinigt > LDou_KurshöchsterBereingt Then
                                    LDou_KurshöchsterBereingt = LLst_Daten(LLon_i).KursCloseBereinigt
                                End If

                            Else
                                LBoo_fettfarbe = False
                                LDou_Kurs_CloseBereinigt = LLst_Daten(LLon_i).KursCloseBereinigt

                                If LLst_Daten(LLon_i).KursCloseBereinigt < LDou_KurstiefsterBereingt Then
                                    LDou_KurstiefsterBereingt = LLst_Daten(LLon_i).KursCloseBereinigt
                                End If
                                If LLst_Daten(LLon_i).KursCloseBereinigt > LDou_KurshöchsterBereingt Then
                                    LDou_KurshöchsterBereingt = LLst_Daten(LLon_i).KursCloseBereinigt
                                End If

                            End If

                            If LLst_Daten(LLon_i).Umsatz > 0 Then
                                LDou_Umsatz = LLst_Daten(LLon_i).Umsatz
                            Else
                                LDou_Umsatz = 0
                            End If


                            LDou_Datum = LLst_Daten(LLon_i).DATUM

                            Dim LStr_Datum As String = Format(Date.FromOADate(LDou_Datum), "dd.MM.yyyy")
                            Dim ListItem As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(LStr_Datum)
                            Dim LStr_Kurs_CloseBereinigt As String = Helper.Zahlformat(LDou_Kurs_CloseBereinigt, ZAHLFORMAT_ART.Bereinigten_Kurs, False, LBoo_fettfarbe, 4)
                            ListItem.SubItems.Add(LStr_Kurs_CloseBereinigt)

                            ' The difference is this close minus the close of the previous list
                            ' entry. For example, 101.5 - 100.0 gives 1.5 and a green row. A
                            ' difference of exactly 0 also counts as green.
                            Dim D As Double = LDou_Kurs_CloseBereinigt - LLst_Daten(LLon_i - 1).KursCloseBereinigt
                            LDou_KursReference = LDou_Kurs_CloseBereinigt
                            ListItem.SubItems.Add(Helper.Zahlformat(D, ZAHLFORMAT_ART.Bereinigten_Kurs, False, LBoo_fettfarbe, 4))

                            ListItem.ForeColor = Color.Black
                            If D >= 0 Then
                                ListItem.BackColor = Color.LightGreen

                            Else

                                ListItem.BackColor = Color.Red

                            End If


                            ' This must stay after the green/red choice, because a zero close
                            ' overrides that colour with white.
                            If LDou_Kurs_CloseBereinigt = 0 Then
                                ListItem.BackColor = Color.White
                            End If

                            ' The row keeps the entry's NR so a selected row can be traced back to
                            ' its price record.
                            ListItem.Tag = LLst_Daten(LLon_i).NR
                            ListItem.ToolTipText = LStr_Datum
                            LvKursliste.Items.Add(ListItem)

                        Next LLon_i
                    Else

                        Call Info_Zeile("", "", "", False)

                    End If

                End If

            End If

            Call Info_Zeile("", "", "", False)
            Call BitteWarten_Anzeigen(False)

        Catch ex As Exception

            Call BitteWarten_Anzeigen(False)
            Call Fehler.Anzeige("ERROR", "Aktien_Tagesentwicklung:Liste_füllen_AKTIENKURSE", ex, ex.Message, True, True, False)

        End Try

    End Sub

    Private Sub BitteWarten_Anzeigen(ByVal LBoo_warten As Boolean)

        If LBoo_warten = True Then
            Call OKON()
        Else
            Call OKOFF()
        End If

    End Sub

    ''' <summary>
    ''' Reloads with the current dates and currency. The name, info and homepage labels are not
    ''' refreshed here.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Liste_füllen_AKTIENKURSE()

    End Sub


    Public Sub FarbenFestlegen()


        Me.DoubleBuffered = True
        Me.Opacity = FIMANFarben.Opacity_auslesen()
        Call FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Aktien)
        FIMANFarben.ListViewAnpassung(LvKursliste, False, FormArt.Aktien, False, False, FormName.Keine)
        FIMANFarben.ButtonAnpassung(Button10, FormArt.Aktien, True)
        FIMANFarben.SchriftanpassungenLabel(Me, FormArt.Aktien)

    End Sub


    Private Sub Aktien_TagesEntwicklung_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' The default range is the last 30 days up to now.
            Me.DTPicker3.Value = Now.AddDays(-30)
            Me.DTPicker4.Value = Now
            ' The key "Tagesentwicklung" must match the one used when saving in FormClosing, or
            ' the saved widths are not found again.
            Helper.SpaltenBreite_laden_Tabelle("Tagesentwicklung", LvKursliste)
            Waehrung_auflisten()
            Me.Text = Jahresanzeige(My.Resources.SpracheRessource.strTagesEntwicklungen)
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Aktien_TagesEntwicklung_Load", ex, ex.Message, True, True, False)
        End Try


    End Sub

    Public Sub Waehrung_auflisten()

        Try
            FIBU_Global.Waehrung_Standard(Me.cboWaehrung)
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Waehrung_auflisten", ex, ex.Message, True, True, False)
        End Try


    End Sub

    ''' <summary>
    ''' FarbenFestlegen must run after InitializeComponent, because it styles LvKursliste and
    ''' Button10, which exist only from then on.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.FarbenFestlegen()

    End Sub

    Private Sub Aktien_TagesEntwicklung_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Try

            ' Saves the widths under the same key that Load reads, so they survive a reopen.
            Helper.SpaltenBreite_speichern_Tabelle("Tagesentwicklung", LvKursliste)

        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Aktien_TagesEntwicklung_FormClosing", ex, ex.Message, True, True, False)
        End Try

    End Sub

End Class
