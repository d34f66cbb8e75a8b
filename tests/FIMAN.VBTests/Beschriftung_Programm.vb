Imports FIMAN

' The settings (Programm → Systemsteuerung), the program's end, and the screens of Extras and Hilfe.
Partial Public Class BuchhaltungsmaskenBeschriftetTests

    ' Maengel of each modal window that opens while Ablauf runs (each once), then Antwort closes it.
    Private Shared Function Dialogmaengel(Ablauf As Action, Optional Antwort As Action(Of Form) = Nothing) As List(Of String)
        Dim Liste As New List(Of String)
        Dim Geprueft As New HashSet(Of Form)
        Meldung.MitDialog(Sub(Fo)
                              If Not Geprueft.Add(Fo) Then Return
                              Liste.AddRange(Beschriftung.Maengel(Fo).Select(Function(m) Fo.Name & ": " & m))
                              Try
                                  If Antwort IsNot Nothing Then Antwort(Fo) Else Fo.DialogResult = DialogResult.Cancel
                              Catch Fehler As Exception                 ' what a window does on closing is not this test's business
                                  Console.WriteLine(Fo.Name & " beim Schließen: " & Fehler.Message)
                              End Try
                          End Sub, Sub()
                                       Try
                                           Ablauf()
                                       Catch Fehler As Exception
                                           Console.WriteLine("Dialog: " & Fehler.Message)
                                       End Try
                                   End Sub)
        Return Liste
    End Function

    <Fact>
    Public Sub Programmmasken_beschriftet()
        Dim Maengel As New List(Of String)
        Dim F = FIMAN.My.MyProject.Forms
        ' the test client, as the other Fact leaves none loaded
        FIMANDatenbank.GSQLServer = M.Server : FIMANMandant.GMandant = M.Mandant : FIMANMandant.GStr_Mandant_Name = M.Mandant.Name
        Dim Server = FIMANDatenbank.GSQLServer
        FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm.Bounds = New Rectangle(0, 0, 1280, 1000)   ' maximised, as a user works
        Try
            ' Programm → Systemsteuerung: the settings open on FIMAN-Vorgaben, then each page of the tree in turn
            KI.Chat_Eingabe("einstellungen")
            Dim Einstellungen = F.Einstellungen_Allgemein_neu
            Maengel.AddRange(Beschriftung.Maengel(Einstellungen).Select(Function(m) "Start: " & m))
            ' FIMAN-Vorgaben: each of its registers in turn
            Dim Vorgaben = Einstellungen.conEinstellungen.Controls.OfType(Of Einstellungen_FIMAN)().Single()
            For Each Register In {"lbBuchen_Click", "lbAllgemein_Click", "lbSchnittstellen_Click", "lbOffenePosten_Click", "lbVorgaben_Click"}
                Programmfenster.Klick(Vorgaben, Register)
                Maengel.AddRange(Beschriftung.Maengel(Vorgaben).Select(Function(m) "VorgabenFIMAN " & Register & ": " & m))
            Next
            ' Oberfläche: each of its registers in turn
            Einstellungen.TvMenue.SelectedNode = Einstellungen.TvMenue.Nodes.Find("Oberflaeche", True).First()
            Dim Oberflaeche = Einstellungen.conEinstellungen.Controls.OfType(Of Einstellungen_Oberfläche)().Single()
            For Each Register In {"lbAufEinenBlick_Click", "lbModulaktualisierungen_Click"}
                Programmfenster.Klick(Oberflaeche, Register)
                Maengel.AddRange(Beschriftung.Maengel(Oberflaeche).Select(Function(m) "Oberflaeche " & Register & ": " & m))
            Next
            For Each Seite In {"Oberflaeche", "VorgabenAllgemein", "Waehrung", "Farbe", "Sprache", "Unwechslungskurse"}
                Einstellungen.TvMenue.SelectedNode = Einstellungen.TvMenue.Nodes.Find(Seite, True).First()
                Application.DoEvents()
                Maengel.AddRange(Beschriftung.Maengel(Einstellungen).Select(Function(m) Seite & ": " & m))
                Maengel.AddRange(Beschriftung.Maengel(Einstellungen.conEinstellungen.Controls(0)).Select(Function(m) Seite & ": " & m))
            Next
            ' the pages that open as their own windows
            For Each Seite In {"Proxy", "Script", "Kategorien", "DB"}
                FIMANDatenbank.GSQLServer = Server
                Maengel.AddRange(Dialogmaengel(Sub() Einstellungen.TvMenue.SelectedNode = Einstellungen.TvMenue.Nodes.Find(Seite, True).First()).Select(Function(m) Seite & ": " & m))
            Next
            ' Kurs-Abos: its pages Protokoll, Kurslisten, Favoriten and Abo
            FIMANDatenbank.GSQLServer = Server
            Meldung.MitDialog(Sub(Fo)
                                  Dim Abos = TryCast(Fo, Einstellungen_Internet)
                                  If Abos Is Nothing OrElse Abos.DialogResult <> DialogResult.None Then Return
                                  For Each Seite In {Abos.TabPageProtokoll, Abos.TabPageKurslisten, Abos.TabPageFavoriten, Abos.TabPageAbo}
                                      Abos.TcEinstellungen.SelectedTab = Seite
                                      Application.DoEvents()
                                      Maengel.AddRange(Beschriftung.Maengel(Seite).Select(Function(m) "Abos: " & m))
                                  Next
                                  Try
                                      Abos.DialogResult = DialogResult.Cancel
                                  Catch Fehler As Exception
                                      Console.WriteLine("Kurs-Abos beim Schließen: " & Fehler.Message)
                                  End Try
                              End Sub, Sub()
                                           Try
                                               Einstellungen.TvMenue.SelectedNode = Einstellungen.TvMenue.Nodes.Find("Abos", True).First()
                                           Catch Fehler As Exception
                                               Console.WriteLine("Kurs-Abos: " & Fehler.Message)
                                           End Try
                                       End Sub)
            Einstellungen.Close()
            FIMANDatenbank.GSQLServer = Server

            ' Programm → Ende: the question, answered with Abbrechen
            Maengel.AddRange(Dialogmaengel(Sub() KI.Chat_Eingabe("programmende"),
                                           Sub(Fo) If TypeOf Fo Is ProgrammEnde_Form Then CType(Fo, ProgrammEnde_Form).BtnAbbrechen.PerformClick() Else Fo.Close()))

            ' Extras: Rente, Rentensimulator, Script-Editor, Taschenrechner, Wiki, Programm-Updates
            KI.Chat_Eingabe("rentenaufbau")
            Maengel.AddRange(Beschriftung.Maengel(F.RentenUebersicht))
            FIMANDatenbank.GSQLServer = Server                     ' its column widths go to the client's settings
            F.RentenUebersicht.Close()
            KI.Chat_Eingabe("rentensimulation")
            Maengel.AddRange(Beschriftung.Maengel(F.RentenSimulation))
            FIMANDatenbank.GSQLServer = Server
            F.RentenSimulation.Close()
            ScriptEditorModul.ScriptEditor_aufrufen()
            Maengel.AddRange(Beschriftung.Maengel(F.ScriptEditor))
            F.ScriptEditor.Close()
            KI.Chat_Eingabe("taschenrechner")
            Maengel.AddRange(Beschriftung.Maengel(F.TaschenRechner))
            F.TaschenRechner.Close()
            KI.Chat_Eingabe("wiki")
            Maengel.AddRange(Beschriftung.Maengel(F.Wiki))
            F.Wiki.Close()
            KI.Chat_Eingabe("update")
            Maengel.AddRange(Beschriftung.Maengel(F.Programm_Update_Form))
            F.Programm_Update_Form.Close()

            ' Hilfe: Info, Logging with its list filled
            Maengel.AddRange(Dialogmaengel(Sub() KI.Chat_Eingabe("info")))
            ModulAufrufe.Logging_Aufrufen()
            Logging_Modul.Logging_Auswertung(Auswahl.Aktualisieren, F.Logging.txtSuchen.Text, F.Logging.dtpDatum.Value, F.Logging.LvLogging)
            Maengel.AddRange(Beschriftung.Maengel(F.Logging))
            F.Logging.Close()

            ' Hilfe / Programm: Tipp des Tages, Lizenz, Report, Datenbank
            Maengel.AddRange(Dialogmaengel(Sub() KI.Chat_Eingabe("tip des tages")))
            Maengel.AddRange(Dialogmaengel(Sub() KI.Chat_Eingabe("lizenz")))
            FIBU_Modul.Report_aufrufen()
            Maengel.AddRange(Beschriftung.Maengel(F.Report_Anzeige).Select(Function(m) "Report: " & m))
            F.Report_Anzeige.Close()
            FIMAN_Professional.Datenbank_Tools_aufrufen()
            Maengel.AddRange(Beschriftung.Maengel(F.Datenbank_Tool_Form).Select(Function(m) "Datenbank: " & m))
            F.Datenbank_Tool_Form.Close()
            FIMANDatenbank.GSQLServer = Server

            ' Dokumentanzeige, the printer settings (as the Journal's Drucken opens them), the folder choice
            HelperModul.Dokumentanzeige_Aufrufen(0, 0)
            Maengel.AddRange(Beschriftung.Maengel(F.DokumentAnzeige))
            F.DokumentAnzeige.Close()
            FIBU_Modul.Journal_aufrufen()
            Maengel.AddRange(Dialogmaengel(Sub() F.Journal_Anzeige.Journal_drucken()).Where(Function(m) m.StartsWith("Einstellungen_Drucker")))
            F.Journal_Anzeige.Close()
            Maengel.AddRange(Dialogmaengel(Sub() HelperModul.Pfadauswahl(New TextBox)))

        Finally
            Programmfenster.Schliessen()
        End Try
        Assert.True(Maengel.Count = 0, String.Join(vbLf, Maengel))
    End Sub
End Class
