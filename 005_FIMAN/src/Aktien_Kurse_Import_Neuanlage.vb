Imports FIMAN.FIMANHelper.HelperModul
Imports FIMANFassade
''' <summary>
''' The properties carry the suggested values in before the dialog is shown and the edited values
''' out after it closes. They are overwritten only on the create path; after a skip they keep the
''' suggestions, and GBoo_Aktie_anlegen tells the caller which case applies.
''' </summary>
Public Class Aktien_Kurse_Import_Neuanlage

    Dim mSplittingfaktor As Double
    Dim mAktienart As Integer
    Dim mAktienfirma As String
    Dim mInfo As String
    Dim mWKN As String
    Dim mISIN As String
    Dim mSuchname As String
    Dim mTicker As String
    Dim mTicker2 As String
    Dim mMarktsegment As String

    Dim mWaehrung As String
    Dim mAusgabeaufschlag As String

    Public Property Splittingfaktor As Double
        Get
            Return mSplittingfaktor
        End Get
        Set(ByVal value As Double)
            mSplittingfaktor = value
        End Set
    End Property

    Public Property Aktienart As Integer
        Get
            Return mAktienart
        End Get
        Set(ByVal value As Integer)
            mAktienart = value
        End Set
    End Property

    Public Property Aktienfirma As String
        Get
            Return mAktienfirma
        End Get
        Set(ByVal value As String)
            mAktienfirma = value
        End Set
    End Property

    Public Property Info As String
        Get
            Return mInfo
        End Get
        Set(ByVal value As String)
            mInfo = value
        End Set
    End Property

    Public Property WKN As String
        Get
            Return mWKN
        End Get
        Set(ByVal value As String)
            mWKN = value
        End Set
    End Property

    Public Property ISIN As String
        Get
            Return mISIN
        End Get
        Set(ByVal value As String)
            mISIN = value
        End Set
    End Property

    Public Property Suchname As String
        Get
            Return mSuchname
        End Get
        Set(ByVal value As String)
            mSuchname = value
        End Set
    End Property

    Public Property Ticker As String
        Get
            Return mTicker
        End Get
        Set(ByVal value As String)
            mTicker = value
        End Set
    End Property

    Public Property Ticker2 As String
        Get
            Return mTicker2
        End Get
        Set(ByVal value As String)
            mTicker2 = value
        End Set
    End Property

    Public Property Marktsegment As String
        Get
            Return mMarktsegment
        End Get
        Set(ByVal value As String)
            mMarktsegment = value
        End Set
    End Property
    Public Property Waehrung As String
        Get
            Return mWaehrung
        End Get
        Set(ByVal value As String)
            mWaehrung = value
        End Set
    End Property
    Public Property Ausgabeaufschlag As String
        Get
            Return mAusgabeaufschlag
        End Get
        Set(ByVal value As String)
            mAusgabeaufschlag = value
        End Set
    End Property

    Public Sub FarbenFestlegen()
        DoubleBuffered = True
        Opacity = FIMANFarben.Opacity_auslesen
        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Neuanlage)
        FIMANFarben.ButtonAnpassung(btnAlleUebernehmen, FormArt.Neuanlage, False)
        FIMANFarben.ButtonAnpassung(btnNeuAnlegen, FormArt.Neuanlage, False)
        FIMANFarben.ButtonAnpassung(btnUeberspringen, FormArt.Neuanlage, False)
        FIMANFarben.TitelAnpassung(lblTitel, FormArt.Neuanlage)
        FIMANFarben.SchriftanpassungenTextBoxen(Me, FormArt.Neuanlage)
        FIMANFarben.SchriftanpassungenLabel(Me, FormArt.Neuanlage)
        FIMANFarben.SchriftanpassungenComboBoxen(Me, FormArt.Neuanlage)
        FIMANFarben.LabelAnpassung(Check1, FormArt.Neuanlage)
    End Sub
    Private Sub Aktienkurse_Import_Neuanlage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        OKON()
        Info_Zeile("INFO", "Neuanlage für Datenbank", "", False)
        Aktien_Modul.AktienArten_auflisten(cboWertpapierart)
        Text = HelperModul.Jahresanzeige(My.Resources.SpracheRessource.strNeuanlage)
        cboWertpapierart.SelectedIndex = 0
        ' This restores the checkbox state that both close paths write back.
        Check1.Checked = GBoo_Import_NeuAnlage
        Märkte_auflisten()
        SchriftenAnpassen()
        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_automatischer_import_Kurse")
        ' This must run after both lists are filled so the type index and market text can be
        ' applied.
        VorgabeWerte_anzeigen()
        txtAktiengesellschaft.Focus()
        OKOFF()
    End Sub

    Sub SchriftenAnpassen()
        FIMANFarben.ComboBoxAnpassung(cboWertpapierart, FormArt.Neuanlage)
        FIMANFarben.ComboBoxAnpassung(cboMarktsegment, FormArt.Neuanlage)
        FIMANFarben.TextBoxAnpassung(txtAktiengesellschaft, FormArt.Neuanlage)
        FIMANFarben.TextBoxAnpassung(txtInfo, FormArt.Neuanlage)
        FIMANFarben.TextBoxAnpassung(txtSplittingfaktor, FormArt.Neuanlage)
        FIMANFarben.TextBoxAnpassung(txtISIN, FormArt.Neuanlage)
        FIMANFarben.TextBoxAnpassung(txtWKN, FormArt.Neuanlage)
        FIMANFarben.TextBoxAnpassung(txtSuchname, FormArt.Neuanlage)
        FIMANFarben.TextBoxAnpassung(txtTicker, FormArt.Neuanlage)
        FIMANFarben.TextBoxAnpassung(txtTicker2, FormArt.Neuanlage)
    End Sub

    Sub VorgabeWerte_anzeigen()
        txtAktiengesellschaft.Text = mAktienfirma
        txtInfo.Text = mInfo
        txtISIN.Text = mISIN
        txtSplittingfaktor.Text = mSplittingfaktor.ToString(System.Globalization.CultureInfo.InvariantCulture)
        txtSuchname.Text = mSuchname
        txtTicker.Text = mTicker
        txtTicker2.Text = mTicker2
        txtWKN.Text = mWKN
        cboMarktsegment.Text = mMarktsegment
        txtWaehrung.Text = mWaehrung
        txtAusgabeaufschlag.Text = mAusgabeaufschlag
        ' The index must lie within the list filled in Load, otherwise setting it throws.
        cboWertpapierart.SelectedIndex = mAktienart
    End Sub

    Sub Märkte_auflisten()
        cboMarktsegment.Items.Clear()
        Dim liste As List(Of FIMANAktienMarkt) = Aktien_Modul.AktienMärkte_laden()
        For Each M As FIMANAktienMarkt In liste
            ' A Nothing name compares equal to "" in VB and takes the else branch. This adds ""
            ' instead of Nothing, which Items.Add rejects.
            If M.Name <> "" Then
                cboMarktsegment.Items.Add(M.Name)
            Else
                cboMarktsegment.Items.Add("")
            End If
        Next
    End Sub

    ''' <summary>
    ''' The "all" flag is set before the create path runs, so this entry is created too and the
    ''' choice holds for later entries.
    ''' </summary>
    Private Sub Command3_Click(sender As Object, e As EventArgs) Handles btnAlleUebernehmen.Click
        GBoo_Import_NeuAnlage_alle = True
        Command1_Click(sender, e)
    End Sub


    ''' <summary>
    ''' A skip still stores the checkbox state for the next prompt.
    ''' </summary>
    Private Sub Command2_Click(sender As Object, e As EventArgs) Handles btnUeberspringen.Click
        GBoo_Aktie_anlegen = False
        GBoo_Import_NeuAnlage = Check1.Checked
        Close()
    End Sub

    Private Sub Command1_Click(sender As Object, e As EventArgs) Handles btnNeuAnlegen.Click
        mAktienfirma = txtAktiengesellschaft.Text
        mInfo = txtInfo.Text
        ' Val reads only the leading number and only a dot as the decimal separator, so "2.5"
        ' gives 2.5 and "abc" or an empty box gives 0. A zero factor is stored as 1.
        mSplittingfaktor = Val(txtSplittingfaktor.Text)
        If mSplittingfaktor = 0 Then
            mSplittingfaktor = 1
        End If
        mMarktsegment = cboMarktsegment.Text
        ' The security type is stored as a list position, so it depends on the order that
        ' AktienArten_auflisten fills the list in.
        mAktienart = cboWertpapierart.SelectedIndex
        mWKN = txtWKN.Text
        mISIN = txtISIN.Text
        mSuchname = txtSuchname.Text
        mTicker = txtTicker.Text
        mTicker2 = txtTicker2.Text
        mWaehrung = txtWaehrung.Text
        mAusgabeaufschlag = txtAusgabeaufschlag.Text
        GBoo_Aktie_anlegen = True
        GBoo_Import_NeuAnlage = Check1.Checked
        Close()
    End Sub

    ''' <summary>
    ''' Öffnet die Onlinehilfe für das aktuelle Fenster
    ''' </summary>
    Public Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_automatischer_import_Kurse")
    End Sub

    Public Sub New()
        InitializeComponent()
        ' This comes after InitializeComponent because it styles controls created there.
        FarbenFestlegen()
    End Sub

End Class
