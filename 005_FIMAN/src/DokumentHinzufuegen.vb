Public Class DokumentHinzufuegen
    Private mDokumentenlID As Long
    Private mQuelle As eQuelle

    Public Property DokumentenlID() As Long
        Get
            Return mDokumentenlID
        End Get
        Set(ByVal value As Long)
            mDokumentenlID = value
        End Set
    End Property

    Public Property Quelle() As eQuelle
        Get
            Return mQuelle
        End Get
        Set(ByVal value As eQuelle)
            mQuelle = value
        End Set
    End Property

    Public Sub New()
        MyBase.New()

        InitializeComponent()
        ' Colours are applied after InitializeComponent, since the styling calls need the designer
        ' controls to exist.
        FarbenFestlegen()
    End Sub

    Private Sub BtnLink_Click(sender As System.Object, e As System.EventArgs) Handles BtnLink.Click
        FIMANDokumente.Dokument_GetFilename(TxtLink, TxtTitel, LblPfad)
    End Sub

    Private Sub BtnDokumentSave_Click(sender As System.Object, e As System.EventArgs) Handles BtnDokumentSave.Click
        Try
            Dim lTitel As String
            Dim lBeschreibung As String
            Dim lLink As String

            lTitel = TxtTitel.Text
            lBeschreibung = TxtBeschreibung.Text
            lLink = TxtLink.Text

            ' Quelle and DokumentenlID are never set inside this control, so the host has to
            ' assign them before the user saves.
            ' If saving fails, clearing and hiding are skipped, so the inputs stay for another
            ' try.
            If Dokument_Modul.Dokumente_speichern(Quelle, DokumentenlID, lTitel, lBeschreibung, lLink) Then
                FIMANDokumente.Dokumente_leeren(TxtTitel, TxtBeschreibung, TxtLink)

                ' The control only hides itself; showing it again is up to the host.
                Me.Visible = False
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "DokumentHinzufuegen:BtnDokumentSave_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Public Sub FarbenFestlegen()
        Me.DoubleBuffered = True

        FIMANFarben.TabAnpassungen(Me.TabAdresseDokument, FormArt.Sonstige)
        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Sonstige)
        FIMANFarben.SchriftanpassungenAlle(Me, FormArt.Sonstige)
        FIMANFarben.ButtonAnpassung(Me.BtnDokumentSave, FormArt.Sonstige, True)

    End Sub

    Private Sub DokumentHinzufuegen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "DokumentHinzufuegen:DokumentHinzufuegen_Load", ex, ex.Message, True, True, False)
        End Try
    End Sub

End Class
