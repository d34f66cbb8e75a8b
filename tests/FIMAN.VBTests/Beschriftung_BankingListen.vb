Imports FIMAN

' The Online-Banking window's buttons and boxes that its handlers run or its code reads are shown
' and captioned, and each heading of its lists reads whole in the list's font (the DTA protocol's too).
Partial Public Class BankingmaskenBeschriftetTests

    <Fact>
    Public Sub Bankinglisten_und_Ausfuehren_beschriftet()
        Dim Maengel As New List(Of String)
        Lizenz_Modul.GBoo_Lizenz_Banking = True
        FIMANParameter.GBoo_Menues_anzeigen_HBCI = True
        Try
            Ueberweisungs_Modul.Online_Bankung_aufrufen()
            Dim F = FIMAN.My.MyProject.Forms.Überweisungen_Formular
            ' the view, what it shows that a handler runs or the code reads
            Dim Ansichten As New List(Of Tuple(Of String, Auswahl, Control, Control())) From {
                Tuple.Create(Of String, Auswahl, Control, Control())("Überweisungen ausführen", Auswahl.Ueberweisungen_ausfuehren, F.PanDurchzufUeberweisungen, {F.btnAnmeldenAusfuehren, F.btnAusfuehren, F.TxtBelegDurchfuehrung}),
                Tuple.Create(Of String, Auswahl, Control, Control())("Übersicht", Auswahl.Uebersicht, F.PanUebersicht, {F.btnService, F.btnDiensteHBCIMonitor}),
                Tuple.Create(Of String, Auswahl, Control, Control())("An- und Abmelden", Auswahl.Anmeldung, F.PanVerbindungAufbauen, {F.txtTAN}),
                Tuple.Create(Of String, Auswahl, Control, Control())("Überweisungsauftrag", Auswahl.Formular, F.PanUeberweisung, {F.befehl8, F.Command2})}
            For Each A In Ansichten
                Ueberweisungs_Modul.Banking_Ribbon_Auswertung(A.Item2)
                Application.DoEvents()
                Maengel.AddRange(A.Item4.Where(Function(C) Not C.Visible).Select(Function(C) A.Item1 & ": " & C.Name & " hidden"))
                Maengel.AddRange(Beschriftung.Maengel(A.Item3).Select(Function(m) A.Item1 & ": " & m))
            Next
            ' every list of the window (DTA's protocol list included): each heading as wide as its text
            Dim Alle As New List(Of ListView)
            Dim Offen As New Stack(Of Control)({F})
            Do While Offen.Count > 0
                Dim C = Offen.Pop()
                If TypeOf C Is ListView Then Alle.Add(CType(C, ListView))
                For Each K As Control In C.Controls
                    Offen.Push(K)
                Next
            Loop
            For Each Lv In Alle.Where(Function(L) L.View = View.Details)
                For Each S In Lv.Columns.Cast(Of ColumnHeader).Where(Function(K) K.Width > 0)
                    If S.Text.Trim() = "" OrElse S.Text.StartsWith("ColumnHeader") Then Maengel.Add(Lv.Name & ": column heading """ & S.Text & """")
                    Dim Noetig = TextRenderer.MeasureText(S.Text, Lv.Font).Width
                    If S.Width < Noetig Then Maengel.Add(Lv.Name & ": heading """ & S.Text & """ cut (" & S.Width & " of " & Noetig & " px)")
                Next
            Next
        Finally
            Lizenz_Modul.Lizenz_Laden()
            Programmfenster.Schliessen()
        End Try
        Assert.True(Maengel.Count = 0, String.Join(vbLf, Maengel))
    End Sub
End Class
