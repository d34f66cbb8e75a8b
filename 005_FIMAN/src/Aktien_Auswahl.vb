''' <summary>
''' Dialog for choosing a stock. The choice is exposed through the public properties after the form
''' closes.
''' </summary>
Public Class Aktien_Auswahl

    ''' <summary>
    ''' Backing fields set by Anzeigen when a list entry is clicked, and partly reset by Abbrechen.
    ''' </summary>
    Private pStrGesellschaft As String
    Private pStrISIN As String
    Private pStrWKN As String
    Private pStrKuerzel As String
    Private pIntNr As Integer

    ''' <summary>
    ''' The share-class filter that search and list-mode changes reuse. -1 means all classes.
    ''' </summary>
    Private MInt_AktienArt As Integer = -1

    ''' <summary>
    ''' List mode: 1 means all stocks, 2 means favourites. It is passed to both the fragment builder
    ''' and the table loader.
    ''' </summary>
    Private MInt_Auflisten As Integer = 1

#Region "Eigenschaften"
    Public Property Gesellschaft() As String
        Get
            Return pStrGesellschaft
        End Get
        Set(value As String)
            pStrGesellschaft = value
        End Set
    End Property

    Public Property ISIN() As String
        Get
            Return pStrISIN
        End Get
        Set(value As String)
            pStrISIN = value
        End Set
    End Property

    Public Property WKN() As String
        Get
            Return pStrWKN
        End Get
        Set(value As String)
            pStrWKN = value
        End Set
    End Property

    Public Property Kuerzel() As String
        Get
            Return pStrKuerzel
        End Get
        Set(value As String)
            pStrKuerzel = value
        End Set
    End Property

    Public Property Nr() As Integer
        Get
            Return pIntNr
        End Get
        Set(value As Integer)
            pIntNr = value
        End Set
    End Property
#End Region

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        FarbenFestlegen()
    End Sub

    Private Sub Aktien_Auswahl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        HelperModul.Info_Zeile("DEBUG", "--- Die Aktien-Auswahl wurde aufgerufen ---", "", False)

        '-----------------------------------------------------------------------------------------
        '--- Bildschirmposition und Fenstergröße laden
        '-----------------------------------------------------------------------------------------   

        Try
            ' "AktienAuswahl" must match the key used when saving in FormClosed. 934 x 611 is
            ' passed alongside the key. If loading fails, the error is reported and the form still
            ' opens and lists.
            Call FIMANKoordinaten.Fenster_Koordinaten_laden("AktienAuswahl", Me, 934, 611)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "KOORD_DauerBuchungen", ex, ex.Message, True, True, False)
        End Try

        ' -1 starts with all share classes shown.
        Call Auflisten(-1)

    End Sub

    Private Sub BtnSuchenLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuchenLoeschen.Click

    End Sub


    '''------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' UEbernahme der ausgewählten Aktie 
    ''' </summary>
    '''-------------------------------------------------------------------------------------------------
    Private Sub BtnUebernehmen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Uebernehmen()
    End Sub

    ''' <summary>
    ''' Only closes the form. The caller reads Nr, Gesellschaft, ISIN, WKN and Kuerzel, which
    ''' Anzeigen filled on the last list click. No DialogResult is set here.
    ''' </summary>
    Public Sub Uebernehmen()
        Me.Close()
    End Sub

    Private Sub BtnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Abbrechen()
    End Sub
    ''' <summary>
    ''' The caller recognises a cancel by Nr = 0 and an empty Gesellschaft. ISIN, WKN and Kuerzel
    ''' keep their last shown values.
    ''' </summary>
    Private Sub Abbrechen()

        pStrGesellschaft = ""
        pIntNr = 0

        Me.Close()
    End Sub

    ''' <summary>
    ''' Each label's number is one higher than the class value it selects. For example,
    ''' LblKlasse1Metro sets 0 and LblKlasse9Metro sets 8.
    ''' </summary>
    Private Sub BtnKlasse0Metro_Click(sender As Object, e As EventArgs) Handles LblKlasse0Metro.Click
        MInt_AktienArt = -1
        Call Auflisten(MInt_AktienArt)
    End Sub

    Private Sub BtnKlasse1Metro_Click(sender As Object, e As EventArgs) Handles LblKlasse1Metro.Click
        MInt_AktienArt = 0
        Call Auflisten(MInt_AktienArt)
    End Sub

    Private Sub BtnKlasse2Metro_Click(sender As Object, e As EventArgs) Handles LblKlasse2Metro.Click
        MInt_AktienArt = 1
        Call Auflisten(MInt_AktienArt)
    End Sub

    Private Sub BtnKlasse3Metro_Click(sender As Object, e As EventArgs) Handles LblKlasse3Metro.Click
        MInt_AktienArt = 2
        Call Auflisten(MInt_AktienArt)
    End Sub

    Private Sub BtnKlasse4Metro_Click(sender As Object, e As EventArgs) Handles LblKlasse4Metro.Click
        MInt_AktienArt = 3
        Call Auflisten(MInt_AktienArt)
    End Sub

    Private Sub BtnKlasse5Metro_Click(sender As Object, e As EventArgs) Handles LblKlasse5Metro.Click
        MInt_AktienArt = 4
        Call Auflisten(MInt_AktienArt)
    End Sub

    Private Sub BtnKlasse6Metro_Click(sender As Object, e As EventArgs) Handles LblKlasse6Metro.Click
        MInt_AktienArt = 5
        Call Auflisten(MInt_AktienArt)
    End Sub

    Private Sub BtnKlasse7Metro_Click(sender As Object, e As EventArgs) Handles LblKlasse7Metro.Click
        MInt_AktienArt = 6
        Call Auflisten(MInt_AktienArt)
    End Sub

    Private Sub BtnKlasse8Metro_Click(sender As Object, e As EventArgs) Handles LblKlasse8Metro.Click
        MInt_AktienArt = 7
        Call Auflisten(MInt_AktienArt)
    End Sub

    Private Sub BtnKlasse9Metro_Click(sender As Object, e As EventArgs) Handles LblKlasse9Metro.Click
        MInt_AktienArt = 8
        Call Auflisten(MInt_AktienArt)
    End Sub


    ''' <summary>
    ''' Aktien auflisten
    ''' </summary>
    Public Sub Auflisten(ByVal LInt_Aktienart As Integer)
        Dim LStrSQLText As String
        Dim LStr_WhereSegment As String
        Dim LStr_WhereAktienart As String
        ' Wrapped in % on both sides so LIKE matches the text anywhere in a column. It goes in as
        ' the @Suchbegriff parameter rather than into the SQL string. An empty search box gives
        ' "%%", which matches every non-null value.
        Dim LStr_Suchbegriff As String = "%" & SuchenTextBox.Text & "%"
        Dim LStr_Segment As String = ""

        ' Negative means no share-class filter. Load and LblKlasse0Metro pass -1 to list every
        ' class.
        If LInt_Aktienart >= 0 Then
            LStr_WhereAktienart = " and AKTIENART = " & LInt_Aktienart
        Else
            LStr_WhereAktienart = ""
        End If
        ' MInt_Auflisten chooses the extra condition: 1 lists all stocks, 2 only favourites.
        Dim LStrFragment As String = Aktien_Modul.Favoriten_auflisten(MInt_Auflisten)

        Dim LStr_WhereSuchbegriff As String

        If LStr_Segment <> "" Then
            LStr_WhereSegment = " and (SEGMENT like '%" & LStr_Segment & "%' or SEGMENT2 like '%" & LStr_Segment & "%' or SEGMENT3 like '%" & LStr_Segment & "%')"
        Else
            LStr_WhereSegment = ""
        End If

        LStr_WhereSuchbegriff = " (AKTIE like @Suchbegriff 
                                    or INFO like @Suchbegriff 
                                    or KENNNR like @Suchbegriff 
                                    or ISIN like @Suchbegriff 
                                    or TICKER2 like @Suchbegriff 
                                    or IntradayYahoo like @Suchbegriff 
                                    or SUCHNAME like @Suchbegriff 
                                    or TICKER like @Suchbegriff) "

        ' The search condition comes first, so every later clause has to start with " and" or be
        ' empty. LStrFragment is appended straight after them and must fit in that position.
        LStrSQLText = "Select AKTIE,NR from AKTIEN where" & LStr_WhereSuchbegriff & LStr_WhereSegment & LStr_WhereAktienart & LStrFragment & " "

        Try
            ' Errors from the query are only displayed, and the list keeps its previous contents.
            CreateDataTable_AKTIEN(LStrSQLText, 0, FIMANDatenbank.GSQLServer, LStr_Suchbegriff)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "KURSVERWALTUNG_SUCHEN", ex, ex.Message, True, True, False)
        End Try

    End Sub

    Public Sub FarbenFestlegen()

        Me.DoubleBuffered = True ' Jedes Control wird anschließend doppelt gepuffert dargestellt und nicht mehr einzeln (ausgestopft)
        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Standard)

        FIMANFarben.LabelAnpassung(Label1, FormArt.Standard)
        FIMANFarben.LabelAnpassung(Label2, FormArt.Standard)
        FIMANFarben.LabelAnpassung(Label3, FormArt.Standard)
        FIMANFarben.LabelAnpassung(Label4, FormArt.Standard)
        FIMANFarben.LabelAnpassung(LblAktienart, FormArt.Standard)
        FIMANFarben.LabelAnpassung(LblISIN, FormArt.Standard)
        FIMANFarben.LabelAnpassung(LblKuerzel, FormArt.Standard)
        FIMANFarben.LabelAnpassung(LblWKN, FormArt.Standard)
        FIMANFarben.LabelAnpassung(LblGesellschaft, FormArt.Standard)


        'Listboxen anpassen 
        FIMANFarben.ListBoxAnpassung(LbAktien, True, FormArt.Standard, BorderStyle.None, FormName.Keine)

        ' Ribbon anpassen
        FIMANFarben.RibbonAnpassung(Ribbon1, False, False, 150)
    End Sub

    Private Sub SuchenTextBox_TextChanged(sender As Object, e As EventArgs) Handles SuchenTextBox.TextChanged

        ' Every keystroke re-runs the query with the current class filter and list mode.
        Call Auflisten(MInt_AktienArt)

    End Sub

    Public Sub CreateDataTable_AKTIEN(ByVal LStr_SQL_Text As String, ByVal LInt_Art As Integer, ByVal LSQLServer As SQLDatenbank, ByVal LStr_Suchbegriff As String)

        Dim tabelle As DataView = FIMANAktienName.CreateDataTable_AKTIEN(LStr_SQL_Text, LbAktien, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant, LStr_Suchbegriff, MInt_Auflisten)

        Call Aktien_Modul.CreateDataTable_Listbox(LbAktien, tabelle)

    End Sub

    Private Sub LbAktien_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LbAktien.Click
        Call Anzeigen()
    End Sub
    Private Sub LbAktien_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LbAktien.DoubleClick
        ' In Windows Forms, Click fires before DoubleClick, so Anzeigen has already filled the
        ' properties before the form closes.
        Call Uebernehmen()
    End Sub

    Public Sub Anzeigen()
        Dim LLng_AktienNr As Long
        ' A missing or non-numeric selection should come out as 0 or less, and then the details
        ' are cleared.
        LLng_AktienNr = HelperModul.ConvertToLong(CStr(LbAktien.SelectedValue))

        If LLng_AktienNr > 0 Then
            Dim LclsAktienName As New FIMANAktienName

            ' If the lookup returns Nothing, the properties keep the previous selection and only
            ' the labels are cleared.
            LclsAktienName = FIMANAktienName.AktienStamm_Auswahl_Klasse(LclsAktienName, LLng_AktienNr, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)

            If Not IsNothing(LclsAktienName) Then
                pIntNr = LclsAktienName.NR
                pStrGesellschaft = LclsAktienName.AKTIE
                pStrISIN = LclsAktienName.ISIN
                pStrWKN = LclsAktienName.WKN
                pStrKuerzel = LclsAktienName.TICKER

                LblGesellschaft.Text = LclsAktienName.AKTIE
                LblWKN.Text = LclsAktienName.WKN
                LblISIN.Text = LclsAktienName.ISIN
                LblKuerzel.Text = LclsAktienName.TICKER
                LblAktienart.Text = FIMANAktienName.AktienArt_Text(LclsAktienName.AKTIENART)
            Else
                Call Leer()
            End If

        Else
            Call Leer()
        End If


    End Sub

    ''' <summary>
    ''' Clears only the detail labels. LblGesellschaft and the properties keep their last values.
    ''' </summary>
    Public Sub Leer()
        LblWKN.Text = ""
        LblISIN.Text = ""
        LblKuerzel.Text = ""
        LblAktienart.Text = ""
    End Sub

    Private Sub LbAktien_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LbAktien.SelectedIndexChanged
    End Sub

    Private Sub SuchenTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles SuchenTextBox.KeyPress
        HelperModul.BingBlogger(e)
    End Sub

    Private Sub RbUebernehmen_Click(sender As Object, e As EventArgs) Handles RbUebernehmen.Click
        Call Uebernehmen()
    End Sub

    Private Sub RbAbbrechen_Click(sender As Object, e As EventArgs) Handles RbAbbrechen.Click
        Call Abbrechen()
    End Sub

    ''' <summary>
    ''' Runs however the form was closed, including by Uebernehmen, Abbrechen or the window's close
    ''' box.
    ''' </summary>
    Private Sub Aktien_Auswahl_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Call FIMANKoordinaten.Fenster_Koordinaten_speichern("AktienAuswahl", Me)
    End Sub

    Private Sub RbFavoritenAuflisten_Click(sender As Object, e As EventArgs) Handles RbFavoritenAuflisten.Click
        ' Only the list mode changes here; the current class filter and search text stay in
        ' effect.
        MInt_Auflisten = 2

        Call Auflisten(MInt_AktienArt)
    End Sub

    Private Sub RbAlleAuflisten_Click(sender As Object, e As EventArgs) Handles RbAlleAuflisten.Click
        MInt_Auflisten = 1

        Call Auflisten(MInt_AktienArt)
    End Sub

    ''' <summary>
    ''' Hover highlight. MouseLeave restores Teal, which has to match the designer colour, or the
    ''' labels would not return to their starting look.
    ''' </summary>
    Private Sub LblKlasse0Metro_MouseMove(sender As Object, e As MouseEventArgs) Handles LblKlasse0Metro.MouseMove
        LblKlasse0Metro.BackColor = Color.DarkGray
    End Sub

    Private Sub LblKlasse1Metro_MouseMove(sender As Object, e As MouseEventArgs) Handles LblKlasse1Metro.MouseMove
        LblKlasse1Metro.BackColor = Color.DarkGray
    End Sub


    Private Sub LblKlasse0Metro_MouseLeave(sender As Object, e As EventArgs) Handles LblKlasse0Metro.MouseLeave
        LblKlasse0Metro.BackColor = Color.Teal
    End Sub

    Private Sub LblKlasse1Metro_MouseLeave(sender As Object, e As EventArgs) Handles LblKlasse1Metro.MouseLeave
        LblKlasse1Metro.BackColor = Color.Teal
    End Sub

    Private Sub LblKlasse2Metro_MouseLeave(sender As Object, e As EventArgs) Handles LblKlasse2Metro.MouseLeave
        LblKlasse2Metro.BackColor = Color.Teal
    End Sub

    Private Sub LblKlasse3Metro_MouseLeave(sender As Object, e As EventArgs) Handles LblKlasse3Metro.MouseLeave
        LblKlasse3Metro.BackColor = Color.Teal
    End Sub

    Private Sub LblKlasse4Metro_MouseLeave(sender As Object, e As EventArgs) Handles LblKlasse4Metro.MouseLeave
        LblKlasse4Metro.BackColor = Color.Teal
    End Sub

    Private Sub LblKlasse5Metro_MouseLeave(sender As Object, e As EventArgs) Handles LblKlasse5Metro.MouseLeave
        LblKlasse5Metro.BackColor = Color.Teal
    End Sub

    Private Sub LblKlasse6Metro_MouseLeave(sender As Object, e As EventArgs) Handles LblKlasse6Metro.MouseLeave
        LblKlasse6Metro.BackColor = Color.Teal
    End Sub

    Private Sub LblKlasse7Metro_MouseLeave(sender As Object, e As EventArgs) Handles LblKlasse7Metro.MouseLeave
        LblKlasse7Metro.BackColor = Color.Teal
    End Sub

    Private Sub LblKlasse8Metro_MouseLeave(sender As Object, e As EventArgs) Handles LblKlasse8Metro.MouseLeave
        LblKlasse8Metro.BackColor = Color.Teal
    End Sub

    Private Sub LblKlasse9Metro_MouseLeave(sender As Object, e As EventArgs) Handles LblKlasse9Metro.MouseLeave
        LblKlasse9Metro.BackColor = Color.Teal
    End Sub

    Private Sub LblKlasse2Metro_MouseMove(sender As Object, e As MouseEventArgs) Handles LblKlasse2Metro.MouseMove
        LblKlasse2Metro.BackColor = Color.DarkGray
    End Sub

    Private Sub LblKlasse3Metro_MouseMove(sender As Object, e As MouseEventArgs) Handles LblKlasse3Metro.MouseMove
        LblKlasse3Metro.BackColor = Color.DarkGray
    End Sub

    Private Sub LblKlasse4Metro_MouseMove(sender As Object, e As MouseEventArgs) Handles LblKlasse4Metro.MouseMove
        LblKlasse4Metro.BackColor = Color.DarkGray
    End Sub

    Private Sub LblKlasse5Metro_MouseMove(sender As Object, e As MouseEventArgs) Handles LblKlasse5Metro.MouseMove
        LblKlasse5Metro.BackColor = Color.DarkGray
    End Sub

    Private Sub LblKlasse6Metro_MouseMove(sender As Object, e As MouseEventArgs) Handles LblKlasse6Metro.MouseMove
        LblKlasse6Metro.BackColor = Color.DarkGray
    End Sub

    Private Sub LblKlasse7Metro_MouseMove(sender As Object, e As MouseEventArgs) Handles LblKlasse7Metro.MouseMove
        LblKlasse7Metro.BackColor = Color.DarkGray
    End Sub

    Private Sub LblKlasse8Metro_MouseMove(sender As Object, e As MouseEventArgs) Handles LblKlasse8Metro.MouseMove
        LblKlasse8Metro.BackColor = Color.DarkGray
    End Sub

    Private Sub LblKlasse9Metro_MouseMove(sender As Object, e As MouseEventArgs) Handles LblKlasse9Metro.MouseMove
        LblKlasse9Metro.BackColor = Color.DarkGray
    End Sub
End Class
