Imports System.IO

''' <summary>
''' Folder chooser for the path settings and the client wizard: the chosen folder on top, below it
''' its sub-folders ("..", one level up). A double-click opens a folder; Verzeichnis is the folder
''' shown (with a closing separator).
''' </summary>
Public Class VerzeichnisseAuflisten
    Inherits UserControl

    Private ReadOnly MTxt_Pfad As New TextBox With {.Dock = DockStyle.Top}
    Private ReadOnly MLst_Ordner As New ListBox With {.Dock = DockStyle.Fill, .IntegralHeight = False}
    Private MStr_Verzeichnis As String = ""
    Private MFor_FormArt As FormArt = FormArt.Standard

    Public Sub New()
        Controls.Add(MLst_Ordner)
        Controls.Add(MTxt_Pfad)
        AddHandler MLst_Ordner.DoubleClick, AddressOf Ordner_oeffnen
        AddHandler MLst_Ordner.Click, Sub(s, e) OnClick(e)
        ' A typed folder is taken when the box is left (e.g. by clicking Weiter).
        AddHandler MTxt_Pfad.Leave, Sub(s, e) If MTxt_Pfad.Text <> MStr_Verzeichnis Then Verzeichnis = MTxt_Pfad.Text
    End Sub

    Public Property FormArt As FormArt
        Get
            Return MFor_FormArt
        End Get
        Set(value As FormArt)
            MFor_FormArt = value
            FIMANFarben.ListBoxAnpassung(MLst_Ordner, True, value)
        End Set
    End Property

    Public Property Verzeichnis As String
        Get
            Return MStr_Verzeichnis
        End Get
        Set(value As String)
            MStr_Verzeichnis = Helper.QualifyPath(value)
            MTxt_Pfad.Text = MStr_Verzeichnis
            Ordner_auflisten()
        End Set
    End Property

    Private Sub Ordner_auflisten()
        MLst_Ordner.Items.Clear()
        Try
            If Directory.GetParent(MStr_Verzeichnis.TrimEnd("\"c, "/"c)) IsNot Nothing Then MLst_Ordner.Items.Add("..")
            For Each LStr_Ordner As String In Directory.GetDirectories(MStr_Verzeichnis).OrderBy(Function(o) o)
                MLst_Ordner.Items.Add(Path.GetFileName(LStr_Ordner))
            Next
        Catch ex As Exception
            ' A folder that can't be read shows no sub-folders.
        End Try
    End Sub

    Private Sub Ordner_oeffnen(sender As Object, e As EventArgs)
        If MLst_Ordner.SelectedItem Is Nothing Then Exit Sub
        Dim LStr_Name As String = MLst_Ordner.SelectedItem.ToString()
        If LStr_Name = ".." Then
            Verzeichnis = Directory.GetParent(MStr_Verzeichnis.TrimEnd("\"c, "/"c)).FullName
        Else
            Verzeichnis = Path.Combine(MStr_Verzeichnis, LStr_Name)
        End If
    End Sub

End Class
