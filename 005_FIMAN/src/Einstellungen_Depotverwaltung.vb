Imports ObteNix

Public Class Einstellungen_Depotverwaltung

#Region "Globale Variablen"

    ''' <summary>
    ''' One entry per LvAktien column (indices 0 to 18, 19 columns). The index is the column index
    ''' also used by the flag and width arrays.
    ''' </summary>
    Dim Depotverwaltung_Spalten_Name(18) As String
    Dim MInt_aendern As Integer

#End Region

    Public Sub New()
        InitializeComponent()
        ' Runs after InitializeComponent because it styles controls created there.
        FarbenFestlegen()
    End Sub

#Region "Farbspezifikationen"

    Sub FarbenFestlegen()
        Try
            DoubleBuffered = True
            Opacity = FIMANFarben.Opacity_auslesen
            FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Dialog)
            FIMANFarben.LabelAnpassung(Label1, FormArt.Dialog)
            FIMANFarben.LabelAnpassung(Label2, FormArt.Dialog)
            FIMANFarben.LabelAnpassung(Label3, FormArt.Dialog)
            FIMANFarben.LabelAnpassung(Label4, FormArt.Dialog)
            FIMANFarben.ButtonAnpassung(btnHinzufuegen, FormArt.Dialog, True)
            FIMANFarben.ButtonAnpassung(btnLoeschen, FormArt.Dialog, True)
            FIMANFarben.ButtonAnpassung(btnOK, FormArt.Dialog, False)
            FIMANFarben.ListBoxAnpassung(lbVerfuegbare, True, FormArt.Dialog, BorderStyle.None, FormName.Abgleich_FIMAN)
            FIMANFarben.ListBoxAnpassung(lbVerwendete, True, FormArt.Dialog, BorderStyle.None, FormName.Abgleich_FIMAN)
        Catch ex As Exception
            ' Errors are reported through Fehler.Anzeige and not rethrown, so the constructor
            ' still completes.
            Fehler.Anzeige("ERROR", "Einstellungen_Depotverwaltung:FarbenFestlegen", ex, ex.Message, True, True, False)
        End Try
    End Sub

#End Region

#Region "Formular Load"

    Private Sub Einstellungen_Depotverwaltung_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Info_Zeile("INFO", "Depotverwaltungs-Einstellungen wurden aufgerufen", "", False)
            'Gespeicherte Spaltenbreiten laden
            Depot_Spalten_laden("Depotverwaltung", LvAktien)
            'Spaltenzuordnungsname laden
            Dim i As Integer
            ' The upper bound 18 must match the array size and the 19 columns of LvAktien.
            For i = 0 To 18 Step 1
                Depotverwaltung_Spalten_Name(i) = Depotverwaltung_Standard_Name(i)
            Next
            'Listboxen füllen
            Spalten_Anzeige(lbVerfuegbare, False)
            Spalten_Anzeige(lbVerwendete, True)
            'spaltenbreiten laden
            SpaltenBreite_laden_Tabelle("Depotverwaltung", LvAktien)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_Depotverwaltung:Load", ex, ex.Message, True, True, False)
        End Try
    End Sub

#End Region

#Region "private Subs"

    Private Sub Command3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Close()
    End Sub

    Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Close()
    End Sub

    Sub Spalten_Anzeige(ByVal lbListe As ListBox, ByVal booChecked As Boolean)
        Try
            ' The list is cleared first so repeated calls after each move do not duplicate
            ' entries.
            lbListe.Items.Clear()
            Dim i As Integer
            For i = 0 To Depotverwaltung_Spalten_Name.Length - 1
                ' A False flag puts a column in the available list and a True flag puts it in the
                ' used list, so each column appears in exactly one of them.
                If GFBoo_Depotverwaltung_Spalten_Anzeige(i) = booChecked Then
                    ' The column index travels as ItemID, so a click still finds the right column
                    ' after the list has been rebuilt.
                    lbListe.Items.Add(New ListBoxItem(Depotverwaltung_Spalten_Name(i), i))
                End If
            Next
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_Depotverwaltung:Spalten_Anzeige", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_Einstellungen_Depot")
    End Sub

#End Region

#Region "Spaltenverfügbarkeit"

    Private Sub lbVerwendete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbVerwendete.Click
        Try
            btnHinzufuegen.Enabled = False
            btnLoeschen.Enabled = True
            ' Clearing the other list's selection leaves only one list selected, matching the
            ' single enabled button.
            lbVerfuegbare.SelectedIndex = -1
            Dim lbItemRename As ListBoxItem
            lbItemRename = lbVerwendete.Items(lbVerwendete.SelectedIndex)
            ' MInt_aendern keeps the column index of the last clicked entry, and the add and
            ' remove buttons act on it.
            MInt_aendern = lbItemRename.ItemID
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_Depotverwaltung:lbVerwendete_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub btnLoeschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLoeschen.Click
        Try
            GFBoo_Depotverwaltung_Spalten_Anzeige(MInt_aendern) = False                 'MInt_aendern= ItemID 
            ' Width 0 hides the column in LvAktien, and saving the widths stores that hidden
            ' state.
            LvAktien.Columns(MInt_aendern).Width = 0
            SpaltenBreite_speichern_Tabelle("Depotverwaltung", LvAktien)
            Spalten_Anzeige(lbVerfuegbare, False)
            Spalten_Anzeige(lbVerwendete, True)
            SpaltenBreite_laden_Tabelle("Depotverwaltung", LvAktien)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_Depotverwaltung:btnLoeschen_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub btnHinzufuegen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHinzufuegen.Click
        Try
            GFBoo_Depotverwaltung_Spalten_Anzeige(MInt_aendern) = True
            Dim Sort_Column As Integer
            Sort_Column = -1
            ' A re-added column gets its default width, not the width it had before removal.
            LvAktien.Columns(MInt_aendern).Width = Depotverwaltung_Standard_Spaltenbreite(MInt_aendern)
            SpaltenBreite_speichern_Tabelle("Depotverwaltung", LvAktien)
            Spalten_Anzeige(lbVerfuegbare, False)
            Spalten_Anzeige(lbVerwendete, True)
            SpaltenBreite_laden_Tabelle("Depotverwaltung", LvAktien)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_Depotverwaltung:btnHinzufuegen_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub lbVerfuegbare_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbVerfuegbare.Click
        Try
            btnHinzufuegen.Enabled = True
            btnLoeschen.Enabled = False
            lbVerwendete.SelectedIndex = -1
            Dim lbItemRename As ListBoxItem
            lbItemRename = lbVerfuegbare.Items(lbVerfuegbare.SelectedIndex)
            MInt_aendern = lbItemRename.ItemID
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Einstellungen_Depotverwaltung:lbVerfuegbare_Click", ex, ex.Message, True, True, False)
        End Try
    End Sub

#End Region

End Class
