''' <summary>
''' Dialog for the saved web pages of the program's browser (Internet_Modul.GT_Internet_Offline_Seiten):
''' add, change and delete entries of name and address; OK stores the list in the user profile.
''' The entries stay without gaps from index 0, as the browsers' lists expect.
''' </summary>
Public Class InternetFavoriten_Form
    Inherits System.Windows.Forms.Form

    Friend WithEvents LbSeiten As New ListBox With {.Dock = DockStyle.Fill}
    Friend txtName As New TextBox With {.Width = 180}
    Friend txtURL As New TextBox With {.Width = 300}
    Friend WithEvents btnHinzufuegen As New Button With {.Text = "Hinzufügen", .AutoSize = True}
    Friend WithEvents btnAendern As New Button With {.Text = "Ändern", .AutoSize = True}
    Friend WithEvents btnLoeschen As New Button With {.Text = "Löschen", .AutoSize = True}
    Friend WithEvents btnOK As New Button With {.Text = "OK", .AutoSize = True, .DialogResult = DialogResult.OK}
    Friend WithEvents btnAbbrechen As New Button With {.Text = "Abbrechen", .AutoSize = True, .DialogResult = DialogResult.Cancel}

    Private MLst_Seiten As New List(Of Internet_Modul.Internet_Seite)

    Public Sub New()
        Text = "Internet-Favoriten"
        Size = New Size(640, 400)
        StartPosition = FormStartPosition.CenterParent
        Dim LFlp_Eingabe As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 34}
        LFlp_Eingabe.Controls.AddRange(New Control() {New Label With {.Text = "Name", .AutoSize = True}, txtName,
                                                      New Label With {.Text = "Adresse", .AutoSize = True}, txtURL})
        Dim LFlp_Knoepfe As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 36}
        LFlp_Knoepfe.Controls.AddRange(New Control() {btnHinzufuegen, btnAendern, btnLoeschen, btnOK, btnAbbrechen})
        Controls.Add(LbSeiten)
        Controls.Add(LFlp_Eingabe)
        Controls.Add(LFlp_Knoepfe)
        AcceptButton = btnOK
        CancelButton = btnAbbrechen
    End Sub

    Private Sub InternetFavoriten_Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Internet_Modul.Internet_Pfade_laden()
        MLst_Seiten.Clear()
        For LInt_Nr = 0 To Internet_Modul.GInt_Internet_Seiten_Anzahl
            If Internet_Modul.GT_Internet_Offline_Seiten(LInt_Nr).NAME <> Nothing Then MLst_Seiten.Add(Internet_Modul.GT_Internet_Offline_Seiten(LInt_Nr))
        Next
        Liste_anzeigen()
    End Sub

    Private Sub Liste_anzeigen()
        LbSeiten.Items.Clear()
        For Each LSeite In MLst_Seiten
            LbSeiten.Items.Add(LSeite.NAME & "  (" & LSeite.URL & ")")
        Next
    End Sub

    Private Sub LbSeiten_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LbSeiten.SelectedIndexChanged
        If LbSeiten.SelectedIndex < 0 Then Exit Sub
        txtName.Text = MLst_Seiten(LbSeiten.SelectedIndex).NAME
        txtURL.Text = MLst_Seiten(LbSeiten.SelectedIndex).URL
    End Sub

    Private Function Seite_aus_Feldern() As Internet_Modul.Internet_Seite
        Dim LSeite As Internet_Modul.Internet_Seite
        LSeite.NAME = Trim(txtName.Text)
        LSeite.URL = Trim(txtURL.Text)
        Return LSeite
    End Function

    Private Sub btnHinzufuegen_Click(sender As Object, e As EventArgs) Handles btnHinzufuegen.Click
        If Trim(txtName.Text) = "" Or MLst_Seiten.Count > Internet_Modul.GCInt_Seiten_Max Then Exit Sub
        MLst_Seiten.Add(Seite_aus_Feldern())
        Liste_anzeigen()
    End Sub

    Private Sub btnAendern_Click(sender As Object, e As EventArgs) Handles btnAendern.Click
        If LbSeiten.SelectedIndex < 0 Or Trim(txtName.Text) = "" Then Exit Sub
        MLst_Seiten(LbSeiten.SelectedIndex) = Seite_aus_Feldern()
        Liste_anzeigen()
    End Sub

    Private Sub btnLoeschen_Click(sender As Object, e As EventArgs) Handles btnLoeschen.Click
        If LbSeiten.SelectedIndex < 0 Then Exit Sub
        MLst_Seiten.RemoveAt(LbSeiten.SelectedIndex)
        Liste_anzeigen()
    End Sub

    ''' <summary>Writes the list back without gaps and stores it.</summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        For LInt_Nr = 0 To Internet_Modul.GCInt_Seiten_Max
            Internet_Modul.GT_Internet_Offline_Seiten(LInt_Nr) = If(LInt_Nr < MLst_Seiten.Count, MLst_Seiten(LInt_Nr), New Internet_Modul.Internet_Seite)
        Next
        Internet_Modul.GInt_Internet_Seiten_Anzahl = Math.Max(MLst_Seiten.Count - 1, 0)
        Internet_Modul.Internet_Pfade_speichern()
    End Sub

End Class
