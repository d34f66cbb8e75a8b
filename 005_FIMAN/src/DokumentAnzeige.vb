Option Explicit On

Imports System.IO
Imports System.Data.SqlClient
Imports ObteNix
Imports FIMAN.FIMANKonstante.frmKonstanten
Imports FIMAN.FIMANKonstante.FIMANFarben

''' <summary>
''' Window that lists the documents of the record given by DBNR and Quelle and previews the selected
''' one.
''' </summary>
Public Class DokumentAnzeige
    Public Property Titel As String
    Public Property Beschreibung As String
    Public Property Link As String
    Public Property Nr As Integer
    Public Property DBNR As Integer
    Public Property Quelle As Integer
    Public Property SQLServer As SQLDatenbank
    Public Sub New()

        InitializeComponent()
        ' Runs after InitializeComponent, because the adjustments need the controls to exist.
        Call FarbenFestlegen()

    End Sub
    Sub FarbenFestlegen()
        DoubleBuffered = True
        Opacity = Opacity_auslesen()
        HintergrundAnpassungForm(Me, FormArt.MDI_Children)
        SchriftanpassungenAlle(Me, FormArt.MDI_Children)
        ListBoxAnpassung(LbDokumente, True, FormArt.MDI_Children, BorderStyle.FixedSingle, FormName.none)
        ComboBoxAnpassung(CboSkalierung, FormArt.MDI_Children)
        LabelAnpassung(LblTitel, FormArt.MDI_Children)
        LabelAnpassung(LblBeschreibung, FormArt.MDI_Children)
        LabelAnpassung(LblDokumentArt, FormArt.MDI_Children)
        RibbonAnpassung(Ribbon1, False, False, 200)
    End Sub
    Private mMandant As FIMANMandant
    Public Property Mandant As FIMANMandant
        Get
            Return mMandant
        End Get
        Set(value As FIMANMandant)
            mMandant = value
        End Set
    End Property
#Region "Methoden"
#Region "Land...laden, aktualisieren, aufrufen"

    Private Sub DokumentAnzeige_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Try
                ' Uses the same key "DokumentAnzeige" that is used to save the window coordinates
                ' when the form closes.
                Fenster_Koordinaten_laden("DokumentAnzeige", Me, Width, Height)

                LblTitel.Text = ""
                LblBeschreibung.Text = ""

                Call Skalierung_darstellen()
                Call Auflisten()
            Catch ex As Exception
                Call Fehler.Anzeige("ERROR", "DokumentAnzeige:Load", ex, ex.Message, True, True, False)
            End Try
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "DokumentAnzeige_Load", ex, ex.Message, True, True, False)
        End Try
    End Sub
    Private Sub Auflisten()
        Try
            ' Hides the viewers and clears the labels first, so a reloaded or deleted document
            ' does not stay on screen.
            PicDokument.Visible = False
            WBDokumentPDF.Visible = False
            CboSkalierung.Visible = False
            LblDokumentArt.Text = ""
            LblTitel.Text = ""
            LblBeschreibung.Text = ""

            ' DBNR, Quelle, SQLServer and Mandant must be set before the form loads, because the
            ' list is read with them.
            Dim Liste As List(Of FIMANDokumente) = FIMANDokumente.ReadListe(DBNR, Quelle, SQLServer, Mandant)

            LbDokumente.Items.Clear()
            If Liste.Count > 0 Then

                For Each Dokument As FIMANDokumente In Liste
                    LbDokumente.Items.Add(New ListBoxItem(Dokument.Titel, Dokument.NR))
                Next
            End If
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Dokument_Auflisten", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Public Sub Skalierung_darstellen()
        'Skalierungen
        'Normal
        'StrechImage
        'AutoSize
        'CenterImage
        'Zoom
        Try
            ' These texts must match the cases in CboSkalierung_SelectedIndexChanged exactly,
            ' including "StrechImage". The default index 2 selects AutoSize.
            CboSkalierung.Items.Clear()
            CboSkalierung.Items.Add("Normal")
            CboSkalierung.Items.Add("StrechImage")
            CboSkalierung.Items.Add("AutoSize")
            CboSkalierung.Items.Add("CenterImage")
            CboSkalierung.Items.Add("Zoom")
            'Standard ausgeben.
            CboSkalierung.SelectedIndex = 2
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Dokument_Skalierung_darstellen", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub LbDokumente_Click(sender As Object, e As EventArgs) Handles LbDokumente.Click
        Call Dokument_anzeigen()
    End Sub
    Private mImageOriginal As Image
    Public Sub Dokument_anzeigen()
        Try
            PicDokument.Visible = False
            WBDokumentPDF.Visible = False
            CboSkalierung.Visible = False
            LblDokumentArt.Text = ""
            LblTitel.Text = ""
            LblBeschreibung.Text = ""

            ' Only a positive document number is read from the database. Otherwise the viewers
            ' stay hidden.
            Dim DokumentNr As Integer = Get_Tag(LbDokumente)
            If DokumentNr > 0 Then
                Dim CurDokumente As New FIMANDokumente

                ' If ReadNR returns False, nothing is shown for this entry.
                If CurDokumente.ReadNR(DokumentNr, SQLServer, Mandant) Then
                    LblTitel.Text = CurDokumente.Titel
                    LblBeschreibung.Text = CurDokumente.Beschreibung

                    ' If the stored path does not exist, only the file name is kept and looked up
                    ' in the documents data folder.
                    Dim FiLe As String = CurDokumente.Dateiname
                    If FileExist(FiLe) = False Then
                        Dim TDokumentFile As String = System.IO.Path.GetFileName(CurDokumente.Dateiname)
                        FiLe = QualifyPath(Get_Datenpfad_Dokumente()) & TDokumentFile
                    End If

                    ' Lowercasing and removing the dot let ".PDF" and ".pdf" both match "pdf".
                    ' Other extensions match no case, so both viewers stay hidden and only the
                    ' title and description are shown.
                    Dim Datei As String = System.IO.Path.GetExtension(FiLe).ToLower()
                    Datei = Datei.Replace(".", "")
                    Select Case Datei
                        ' Only these extensions use the picture box, and only for them are the
                        ' scaling box and the zoom bar shown.
                        Case "jpg", "bmp", "gif", "jpeg", "tiff", "tif" ' Bild
                            Dim _Dokument As Image = Image.FromFile(FiLe)
                            If mImageOriginal IsNot Nothing Then mImageOriginal.Dispose()
                            ' Keeps the unscaled picture for later zoom steps in Bild_anzeigen.
                            mImageOriginal = _Dokument
                            Call Bild_anzeigen()
                            PicDokument.Visible = True
                            CboSkalierung.Visible = True
                            LblDokumentArt.Text = "Bild"
                            TbZoom.Visible = True
                        Case "doc", "docx" 'Word
                            WBDokumentPDF.Visible = True
                            WBDokumentPDF.Navigate(FiLe)
                            LblDokumentArt.Text = "Word-Dokument"
                            TbZoom.Visible = False
                        Case "xls", "xlsx" 'Excel
                            WBDokumentPDF.Visible = True
                            WBDokumentPDF.Navigate(FiLe)
                            LblDokumentArt.Text = "Excel-Dokument"
                            TbZoom.Visible = False
                        Case "pdf"
                            WBDokumentPDF.Visible = True
                            WBDokumentPDF.Navigate(FiLe)
                            LblDokumentArt.Text = "PDF"
                            TbZoom.Visible = False
                    End Select
                End If
            End If
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Dokument_anzeigen", ex, ex.Message, True, True, False)
        End Try
    End Sub

#End Region

    Private Sub BtnOk_Click(sender As Object, e As EventArgs)
        Call Modul_beenden()
    End Sub

    Public Sub Modul_beenden()
        Me.Close()
    End Sub

    Private Sub CboSkalierung_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboSkalierung.SelectedIndexChanged
        ' Matches on the displayed text, not on the index, so the order of the entries does not
        ' matter.
        Try
            'StrechImage, Normal, Zoom, AutoSize, CenterImage
            Select Case CboSkalierung.Text
                Case "Normal" : PicDokument.SizeMode = PictureBoxSizeMode.Normal
                Case "StrechImage" : PicDokument.SizeMode = PictureBoxSizeMode.StretchImage
                Case "AutoSize" : PicDokument.SizeMode = PictureBoxSizeMode.AutoSize
                Case "CenterImage" : PicDokument.SizeMode = PictureBoxSizeMode.CenterImage
                Case "Zoom" : PicDokument.SizeMode = PictureBoxSizeMode.Zoom
            End Select
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Dokumente_CboSkalierung_SelectedIndexChanged", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub DokumentAnzeige_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Released only once the window is closed: a closing main window that the user keeps open
        ' raises FormClosing here too.
        If Not IsNothing(PicDokument.Image) Then
            Dim altesBild As Image = PicDokument.Image
            PicDokument.Image = Nothing
            altesBild.Dispose()
        End If
        If Not IsNothing(mImageOriginal) Then
            mImageOriginal.Dispose()
            mImageOriginal = Nothing
        End If
        Try
            Fenster_Koordinaten_speichern("DokumentAnzeige", Me)
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "DokumentAnzeige_FormClosed", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Public Sub Loeschen()
        Dim Nr As Integer = Get_Tag(LbDokumente)
        Call Dokument_Modul.Dokumente_Loeschen(Nr)
        ' Reloading also hides the preview and clears the labels.
        Call Auflisten()
    End Sub

#End Region

    Private Sub BtnModul_Click(sender As Object, e As EventArgs) Handles BtnModul.Click
        Call Modul_beenden()
    End Sub

    Private Sub BtnLoeschen_Click(sender As Object, e As EventArgs) Handles BtnLoeschen.Click
        Call Loeschen()
    End Sub

    Private Sub BtnRefresh_Click(sender As Object, e As EventArgs) Handles BtnRefresh.Click
        Call Auflisten()
    End Sub

    Private Sub TbZoom_Scroll(sender As Object, e As EventArgs) Handles TbZoom.Scroll
        Call Bild_anzeigen()
    End Sub

    Public Sub Bild_anzeigen()
        Try
            Dim Prozent As Double
            If TbZoom.Value > 0 Then
                ' TbZoom runs from 1 to 100, so the picture is shown at 1% to 100% of its original
                ' size and never enlarged. For example, the value 50 on an 800 x 600 picture gives
                ' 400 x 300.
                Prozent = TbZoom.Value / 100
                Dim NeueBreite As Integer = Convert.ToInt32(mImageOriginal.Width * Prozent)
                Dim NeueHoehe As Integer = Convert.ToInt32(mImageOriginal.Height * Prozent)
                ' Each zoom step scales from the stored unscaled image, so repeated zooming does
                ' not compound the scaling.
                Dim neuesBild As New Bitmap(NeueBreite, NeueHoehe)
                Using grD As Graphics = Graphics.FromImage(neuesBild)
                    grD.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
                    grD.DrawImage(mImageOriginal, 0, 0, NeueBreite, NeueHoehe)
                End Using
                Dim altesBild As Image = PicDokument.Image
                PicDokument.Image = neuesBild
                If altesBild IsNot Nothing Then altesBild.Dispose()
            End If
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "DokumentAnzeige_TbZoom_Bild_anzeigen", ex, ex.Message, True, True, False)
        End Try
    End Sub
End Class
