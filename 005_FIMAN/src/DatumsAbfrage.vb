Public Class DatumsAbfrage
    ' Date-Property ueber Shared-Feld realisieren
    Shared _MDat_Datum As Date = Nothing
    ''' <summary>
    ''' Shared, so the value outlives the form and callers read it after closing; it keeps the
    ''' previous run's value until OK or Cancel overwrites it.
    ''' </summary>
    Public Shared Property Datum() As Date
        Get
            Datum = _MDat_Datum
        End Get
        Set(ByVal Value As Date)
            _MDat_Datum = Value
        End Set
    End Property
    ' Abfrage-Kennzeichen
    Shared _MDat_AbfrageOk As Boolean = False
    ''' <summary>
    ''' Test this rather than Datum, since Cancel leaves Datum at Nothing, which is Date.MinValue.
    ''' </summary>
    Public Shared Property AbfrageOk() As Boolean
        Get
            AbfrageOk = _MDat_AbfrageOk
        End Get
        Set(ByVal Value As Boolean)
            _MDat_AbfrageOk = Value
        End Set
    End Property
    'Besttaetigung ueber OK-Button
    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        _MDat_AbfrageOk = True
        ' Read again so OK without a calendar click still returns the current selection;
        ' MaxSelectionCount = 1 makes this the only chosen day.
        _MDat_Datum = MonthView1.SelectionStart
        Me.Close()
    End Sub
    ' Ausstieg über Cancel-Button
    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        _MDat_AbfrageOk = False
        _MDat_Datum = Nothing
        Me.Close()
    End Sub
    Public Sub FarbenFestlegen()
        Me.DoubleBuffered = True
        Me.Opacity = FIMANFarben.Opacity_auslesen
        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.DialogRechts)
        FIMANFarben.SchriftanpassungenAlle(Me, FormArt.DialogRechts)
        FIMANFarben.ButtonAnpassung(btnCancel, FormArt.DialogRechts, True)
        FIMANFarben.ButtonAnpassung(btnOK, FormArt.DialogRechts, True)
    End Sub
    Private Sub DatumsAbfrage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        _MDat_AbfrageOk = False
        Info_Zeile("INFO", "Datum abfragen", "", False)
        TextAnzeige()
        OKOFF()
    End Sub


    Public Sub TextAnzeige()
        Me.Text = "Datumseingabe"
        btnCancel.Text = "Abbrechen"
        MonthView1.TodayDate = Now
        MonthView1.Visible = True
    End Sub

    Private Sub MonthView1_DateSelected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthView1.DateSelected
        ' Stored on every selection, so Cancel must reset it.
        _MDat_Datum = MonthView1.SelectionStart
        Label3.Text = Format(_MDat_Datum, "dd.MM.yyyy")
    End Sub

    Public Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_DatumsAbfrage")
    End Sub

    Public Sub New()
        InitializeComponent()
        ' Needs the controls that InitializeComponent creates.
        FarbenFestlegen()
    End Sub
End Class
