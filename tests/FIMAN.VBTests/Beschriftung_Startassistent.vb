Imports FIMAN

' The Start-Assistent, the first window a new user sees after the licence terms, and the pages its tiles and buttons show.
Partial Public Class BuchhaltungsmaskenBeschriftetTests

    <Fact>
    Public Sub Startassistent_beschriftet()
        Dim Maengel As New List(Of String)
        Dim F = FIMAN.My.MyProject.Forms
        Try
            ' as the program's start opens it
            FIBU_Global.StartAssistent_aufrufen()
            Dim S = F.StartAssistent
            If S.ModulProfi.Visible Then Programmfenster.Klick(S, "CheckBox5_Click")     ' the Einsteiger view, as a new user meets it
            ' page 1: the tiles Start, Lizenz, Update, Sprache
            Application.DoEvents()
            Maengel.AddRange(Beschriftung.Maengel(S).Select(Function(m) "Einstiegshilfe: " & m))
            ' page 2 (the Start tile): Haupt-Module auswählen
            Programmfenster.Klick(S, "btnWeiter_Click")
            Application.DoEvents()
            Maengel.AddRange(Beschriftung.Maengel(S).Select(Function(m) "Haupt-Module: " & m))
            ' the Profi view (its check box at the bottom)
            Programmfenster.Klick(S, "CheckBox10_Click")
            Application.DoEvents()
            Maengel.AddRange(Beschriftung.Maengel(S).Select(Function(m) "Profi-Ansicht: " & m))
            ' the windows its tiles and ribbon buttons open
            S.TopMost = False
            For Each Knopf In {"RbRegistrierung_Click", "BtnUpdate_Click", "RbProgrammUpdate_Click", "RbModulauswahl_Click", "RbEBKausSBK_Click"}
                Dim K = Knopf
                Maengel.AddRange(Dialogmaengel(Sub() Programmfenster.Klick(S, K)).Select(Function(m) K & ": " & m))
                For Each Fo In Application.OpenForms.Cast(Of Form).Where(Function(X) X IsNot S AndAlso X IsNot F.Hauptmenue_MDIForm AndAlso X.Visible).ToList()
                    Maengel.AddRange(Beschriftung.Maengel(Fo).Select(Function(m) K & " " & Fo.Name & ": " & m))
                    Fo.Close()
                Next
            Next
            ' the opening-balance assistant, each of its pages as its buttons show them in turn
            Dim EbkGeprueft = False
            Meldung.MitDialog(Sub(Fo)
                                  Dim Ebk = TryCast(Fo, EBK_Assistent_aufrufen)
                                  If Ebk Is Nothing OrElse Ebk.DialogResult <> DialogResult.None Then Return
                                  Maengel.AddRange(Beschriftung.MaengelSeitenweise(Ebk, {Ebk.Picture6, Ebk.Picture5, Ebk.Picture4, Ebk.Picture3, Ebk.Picture2, Ebk.Picture1}).Select(Function(m) "EBK-Assistent: " & m))
                                  EbkGeprueft = True
                                  Ebk.DialogResult = DialogResult.Cancel
                              End Sub, Sub() Programmfenster.Klick(S, "RbAssistentEBKAufrufen_Click"))
            Assert.True(EbkGeprueft, "the EBK assistant did not open")
            Programmfenster.Klick(S, "CheckBox5_Click")
            S.Close()
        Finally
            Programmfenster.Schliessen()
        End Try
        Assert.True(Maengel.Count = 0, String.Join(vbLf, Maengel))
    End Sub
End Class
