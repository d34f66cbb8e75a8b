''' <summary>
''' Monatsabschluss per Kontenart: the soll and haben sums and balances of one month, quarter or
''' the year by account type. Filled and shown by Monatsabschluß_Übersicht; the Start tab calls
''' Modul_beenden, Drucken and Hilfe_Assistent.
''' </summary>
Public Class Monatsabschluß_Gliederungssummen
    Inherits System.Windows.Forms.Form

    Friend WithEvents lbMonat As New Label
    Friend WithEvents lbMonatszahl As New Label
    Friend WithEvents LvKontenarten As New ListView
    Dim PrintListView As New PrintListView()

    Public Sub New()
        Text = "Monatsabschluss - Kontenarten"
        lbMonat.Dock = DockStyle.Top
        lbMonatszahl.Dock = DockStyle.Top
        LvKontenarten.Dock = DockStyle.Fill
        LvKontenarten.View = View.Details
        LvKontenarten.FullRowSelect = True
        LvKontenarten.GridLines = True
        For Each LStr_Spalte As String In {"Kontenart", "Summe Soll", "Summe Haben", "Saldo Soll", "Saldo Haben"}
            LvKontenarten.Columns.Add(LStr_Spalte, If(LStr_Spalte = "Kontenart", 300, 120))
        Next
        Controls.Add(LvKontenarten)
        Controls.Add(lbMonatszahl)
        Controls.Add(lbMonat)
    End Sub

    Public Sub Modul_beenden()
        Me.Close()
    End Sub

    Public Sub Drucken()
        Einstellungen_Drucker.Ueberschrift = "Monatsabschluss " & lbMonat.Text
        Einstellungen_Drucker.Landscape = False
        Einstellungen_Drucker.Farbe = Color.LightBlue
        Einstellungen_Drucker.SizeColumn = PrintListView.SizeColumn.OPTIMAL
        Einstellungen_Drucker.ShowDialog()
        HelperModul.OKON()
        PrintListView = New PrintListView(LvKontenarten)
        PrintListView.AutoSizeColumn = Einstellungen_Drucker.SizeColumn
        PrintListView.Landscape = Einstellungen_Drucker.Landscape
        PrintListView.Ueberschrift = Einstellungen_Drucker.Ueberschrift
        PrintListView.HeaderColor = Einstellungen_Drucker.Farbe
        PrintListView.GitterlinienZeichnen = Einstellungen_Drucker.GitterlinienZeichnen
        PrintListView.Preview(Einstellungen_Drucker.Drucker)
        HelperModul.OKOFF()
    End Sub

    Public Sub Hilfe_Assistent()
        Dim LFor_Hilfe As New AssistentAllgemein
        LFor_Hilfe.ModulName = "Assistent für 'Monatsabschluss'"
        LFor_Hilfe.ModulVerwendung = "'Monatsabschluss' verwenden"
        LFor_Hilfe.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'Monatsabschluss'"
        LFor_Hilfe.Info = "Die Liste zeigt die Summen und Salden des gewählten Zeitraums je Kontenart."
        LFor_Hilfe.Show()
        HelperModul.Vordergrund(LFor_Hilfe, HelperModul.VordergrundArt.BringToFront)
    End Sub

End Class
