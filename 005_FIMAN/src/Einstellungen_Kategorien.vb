Imports FIMANDatenbank
Imports Kategorien

Public Class Einstellungen_Kategorien

    ''' <summary>
    ''' Nr of the category last picked in the list. Zero means none is picked, and change and delete
    ''' do nothing while it is zero.
    ''' </summary>
    Private MInt_aendern As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    Sub MenuepunkteAuflisten(ByVal booAenderung As Boolean)
        RbAendern.Enabled = booAenderung
        RbLoeschen.Enabled = booAenderung
    End Sub

    Public Sub FarbenFestlegen()
        Me.DoubleBuffered = True
        Me.Opacity = FIMANFarben.Opacity_auslesen()
        FIMANFarben.HintergrundAnpassungForm(Me, CType(1, FormArt))
        FIMANFarben.SchriftanpassungenAlle(Me, CType(1, FormArt))
        FIMANFarben.ListViewAnpassung(LvKategorien, True, CType(1, FormArt), False, False, CType(0, FormName))

        FIMANFarben.RibbonAnpassung(Ribbon1, False, False, 200)
    End Sub

    Sub Felder_leer()
        TxtKategorie.Text = ""
    End Sub

    Private Sub Einstellungen_Kategorien_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            HelperModul.Info_Zeile("INFO", "Einstellungen für Kategorien wurden aufgerufen", "", False)
            FarbenFestlegen()
            ' The inner Try lets the help keyword still be set when listing fails.
            Try
                Kategorien_auflisten()
            Catch ex As Exception
                Fehler.Anzeige("ERROR", NameOf(Einstellungen_Kategorien_Load), ex, ex.Message, True, True, False)
            End Try

            HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Einstellungen")
        Catch ex As Exception
            Fehler.Anzeige("ERROR", NameOf(Einstellungen_Kategorien_Load), ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub Kategorien_auflisten()
        Dim Mouse_status As Integer = 0

        LvKategorien.Items.Clear()

        Dim Kategorien As List(Of FIMANKursKategorien)
        Try
            Kategorien = FIMANKursKategorien.ReadListe(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
            If Kategorien.Count > 0 Then
                For Each Kategorie As FIMANKursKategorien In Kategorien
                    Dim mitarbeiter_eintrag As New ListViewItem(Kategorie.Name)
                    ' The Tag carries the category's Nr so a click on the row can read that
                    ' category back from the database.
                    mitarbeiter_eintrag.Tag = Kategorie.Nr
                    LvKategorien.Items.Add(mitarbeiter_eintrag)
                Next
            End If
            ' Clears the field after each reload, so it never shows a name that no longer matches
            ' a picked row.
            Felder_leer()
        Catch ex As Exception
            Fehler.Anzeige("ERROR", NameOf(Kategorien_auflisten), ex, ex.Message, True, True, False)
        End Try

        ' Runs after every relisting, even when reading fails, so change and delete stay disabled
        ' until a row is clicked again.
        MenuepunkteAuflisten(False)
    End Sub

    Private Sub Kategorie_hinzufügen()
        Dim Kategorie As New FIMANKursKategorien
        Kategorie.Name = TxtKategorie.Text
        Try
            ' The list is reloaded only when the database reports success, and reloading clears
            ' the input field.
            If Kategorie.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = True Then
                Kategorien_auflisten()
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", NameOf(Kategorie_hinzufügen), ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub Kategorie_aendern()
        If MInt_aendern > 0 Then
            Dim Kategorie As New FIMANKursKategorien
            ' The limit of 250 matches the MaxLength of TxtKategorie.
            Kategorie.Name = FIMANDatenbank.LaengenPrüfung(TxtKategorie.Text, 250)
            Kategorie.Nr = MInt_aendern
            Try
                If Kategorie.Change(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = True Then
                    Kategorien_auflisten()
                End If
            Catch ex As Exception
                Fehler.Anzeige("ERROR", NameOf(Kategorie_aendern), ex, ex.Message, True, True, False)
            End Try
        End If
    End Sub

    Private Sub Kategorie_loeschen()
        If MInt_aendern > 0 Then
            Dim Kategorie As New FIMANKursKategorien
            Kategorie.Nr = MInt_aendern
            Try
                If Kategorie.Delete(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = True Then
                    Kategorien_auflisten()
                End If
            Catch ex As Exception
                Fehler.Anzeige("ERROR", NameOf(Kategorie_loeschen), ex, ex.Message, True, True, False)
            End Try
        End If
    End Sub

    Private Sub Module_beenden()
        Me.Close()
    End Sub

    Private Sub lbKategorien_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Public Sub Kategorien_anzeigen()
        Dim intNr As Integer = Helper.Get_Tag(LvKategorien)
        Dim Kategorie As New FIMANKursKategorien
        ' The field is filled and change/delete are enabled only when the read succeeds. Otherwise
        ' the form keeps its previous state.
        If Kategorie.Read(intNr, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) Then
            MInt_aendern = intNr
            TxtKategorie.Text = Kategorie.Name
            MenuepunkteAuflisten(True)
        End If
    End Sub

    Private Sub LvKategorien_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LvKategorien.Click
        Kategorien_anzeigen()
    End Sub

    Private Sub RbModul_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbModul.Click
        Module_beenden()
    End Sub

    ''' <summary>
    ''' This only clears the field. Nothing is stored until "hinzufügen" is pressed.
    ''' </summary>
    Private Sub RbNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbNeu.Click
        Felder_leer()
    End Sub

    Private Sub RbHinzufuegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbHinzufuegen.Click
        Kategorie_hinzufügen()
    End Sub

    Private Sub RbAendern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbAendern.Click
        Kategorie_aendern()
    End Sub

    Private Sub RbLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbLoeschen.Click
        Kategorie_loeschen()
    End Sub

End Class
