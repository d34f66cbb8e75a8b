Imports FIMANFassade
Imports FIMAN.FIMANHelper
Imports FIMAN.FIMANKonstante


Public Class Einstellungen_Euro
    Dim MBoo_Berechnung_laeuft As Boolean


    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        FarbenFestlegen()

    End Sub

    Private Sub btnUebernehmen_Click(sender As Object, e As EventArgs) Handles btnUebernehmen.Click

        Dim I As Integer, tmpStr As String, Datensatz As Integer

        ' With an empty list no currency is changed, but the parameters are still saved below.
        If cboUSD.Items.Count > 0 Then

            For Each tmpS As FIMANWaehrung In FIMANWaehrung.WaehrungsListe
                If tmpS.Kennung = "USD" Then
                    tmpS.Name = cboUSD.Text
                    Dim tmpAktie As New FIMANAktienName
                    ' The combo box text is taken as the security name; the matching record
                    ' supplies the ID and identifiers stored for the currency.
                    tmpAktie = FIMANAktienName.AktienStamm_Auswahl_Klasse(tmpAktie, tmpS.Name, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                    tmpS.ID = tmpAktie.NR
                    tmpS.ISIN = tmpAktie.ISIN
                    tmpS.WKN = tmpAktie.WKN
                    tmpS.Ticker = tmpAktie.Ticker
                End If
            Next

        End If

        FIMANParameter.Parameter_AktienWaehrung_speichern(Hauptmenue_MDIForm.NotifyIcon1)

    End Sub

    Private Const DEFTypeFormArtSub As FormArt = FormArt.Einstellungsdialog

    Sub FarbenFestlegen()

        Me.DoubleBuffered = True

        ' Runs after InitializeComponent because it needs the controls to exist.
        FIMANFarben.HintergrundAnpassungControl(Me, DEFTypeFormArtSub)
        FIMANFarben.SchriftanpassungenAlle(Me, DEFTypeFormArtSub)

        FIMANFarben.ButtonAnpassung(btnAbbrechen, DEFTypeFormArtSub, True)
        FIMANFarben.ButtonAnpassung(btnOK, DEFTypeFormArtSub, True)
        FIMANFarben.ButtonAnpassung(btnUebernehmen, DEFTypeFormArtSub, True)

    End Sub
    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' OK saves exactly as Übernehmen does.
        btnUebernehmen_Click(sender, e)
    End Sub

    Private Sub Einstellungen_Euro_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Liste_füllen_AKTIEN()
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_Euro_Load", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub Liste_füllen_AKTIEN()

        Dim tmpStr As String

        MBoo_Berechnung_laeuft = True

        ' Loads the stored parameters before the loop below reads WaehrungsListe.
        Call FIMANParameter.Parameter_Aktien_laden(INI.INI_Mandanten_Namen(), Hauptmenue_MDIForm.NotifyIcon1)

        Try
            Call CreateDataTable_AKTIEN(cboUSD)

            ' The USD currency with an ID above zero sets the text shown.
            For Each tmpS As FIMANWaehrung In FIMANWaehrung.WaehrungsListe
                If tmpS.Kennung = "USD" AndAlso tmpS.ID > 0 Then
                    cboUSD.Text = tmpS.Name
                End If
            Next

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Liste_füllen_AKTIEN", ex, ex.Message, True, True, False)
        End Try

        ' Errors are caught above, so the flag is always reset here.
        MBoo_Berechnung_laeuft = False

    End Sub
    Public Sub CreateDataTable_AKTIEN(cboGesellschaft As ComboBox)

        Dim sql As String
        Dim tmpName As String

        Info_Zeile("INFO", "Kursliste auffüllen", "", False)

        Dim MSortFeldBezeichnung As String

        MSortFeldBezeichnung = DepotSortierung_Standard()

        Call FIMANAktienName.CreateDataTable_AKTIEN(cboGesellschaft, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)

    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub
End Class
