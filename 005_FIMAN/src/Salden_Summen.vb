''' <summary>
''' Salden-Summen: every occupied account of the booking year with its soll and haben sums and
''' its balance, and the totals in the last row. Opened by ModulAufrufe.Aufrufen_Salden_Summen.
''' </summary>
Public Class Salden_Summen
    Inherits System.Windows.Forms.Form

    Friend WithEvents LvSalden As New ListView

    Public Sub New()
        Text = "Salden-Summen"
        Size = New Size(800, 600)
        LvSalden.Dock = DockStyle.Fill
        LvSalden.View = View.Details
        LvSalden.FullRowSelect = True
        LvSalden.GridLines = True
        For Each LStr_Spalte As String In {"Konto", "Bezeichnung", "Summe Soll", "Summe Haben", "Saldo Soll", "Saldo Haben"}
            LvSalden.Columns.Add(LStr_Spalte, If(LStr_Spalte = "Bezeichnung", 220, 100))
        Next
        Controls.Add(LvSalden)
    End Sub

    Private Sub Salden_Summen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Auflisten()
    End Sub

    Public Sub Auflisten()
        Dim LDou_Summe(3) As Double
        OKON()
        Try
            LvSalden.BeginUpdate()
            LvSalden.Items.Clear()
            KontoDB = KontenplanDatenbank_laden(KontoDB, GStr_BuchungsJahr, "", FIMANDatenbank.GSQLServer)
            If IsNothing(KontoDB) Then Exit Sub
            For LInt_Klasse As Integer = 0 To GCInt_Max_Klasse
                For LInt_Zeile As Integer = 0 To GCInt_Max_Zeile
                    If Not IsNothing(KontoDB(LInt_Zeile, LInt_Klasse)) AndAlso KontoDB(LInt_Zeile, LInt_Klasse).Konto_belegt = 1 Then
                        If SaldenListe_Summen_ermitteln(GStr_BuchungsJahr, LInt_Zeile, LInt_Klasse) Then
                            Dim LDou_Werte() As Double = {T_SaldenListe_Saldo.SUMME_SOLL, T_SaldenListe_Saldo.SUMME_HABEN, T_SaldenListe_Saldo.SALDO_SOLL, T_SaldenListe_Saldo.SALDO_HABEN}
                            Dim LItem As New ListViewItem(KontoDB(LInt_Zeile, LInt_Klasse).Nummer)
                            LItem.SubItems.Add(KontoDB(LInt_Zeile, LInt_Klasse).Namen1)
                            For I As Integer = 0 To 3
                                LDou_Summe(I) += LDou_Werte(I)
                                LItem.SubItems.Add(Zahlformat(LDou_Werte(I), ZAHLFORMAT_ART.Standard, False, True, 2))
                            Next
                            LvSalden.Items.Add(LItem)
                        End If
                    End If
                Next
            Next
            Dim LSumme As New ListViewItem("Summe")
            LSumme.SubItems.Add("")
            For I As Integer = 0 To 3
                LSumme.SubItems.Add(Zahlformat(LDou_Summe(I), ZAHLFORMAT_ART.Standard, False, True, 2))
            Next
            LvSalden.Items.Add(LSumme)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Salden_Summen:Auflisten", ex, ex.Message, True, True, False)
        Finally
            LvSalden.EndUpdate()
            OKOFF()
        End Try
    End Sub

End Class
