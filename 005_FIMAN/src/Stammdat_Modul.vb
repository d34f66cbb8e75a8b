''' <summary>
''' Master data (Stammdaten): the openers of the master-data screen and of the bank accounts,
''' typed "stammdaten" / "bankkonten". Both need the right STAMMDATEN.
''' </summary>
Module Stammdat_Modul

    Public Sub StammDaten_aufrufen()
        If GInt_ZugangsBerechtigungs_Code_Nr <= GCInt_User_Max Then
            If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).STAMMDATEN Then
                Try
                    Stammdaten_Verwaltung.MdiParent = Hauptmenue_MDIForm
                    Stammdaten_Verwaltung.WindowState = FormWindowState.Maximized
                    Stammdaten_Verwaltung.Show()
                    Vordergrund(Stammdaten_Verwaltung, VordergrundArt.BringToFront)
                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "StammDaten_aufrufen", ex, ex.Message, True, True, False)
                End Try
            Else
                Kein_Zugriff()
            End If
        End If
    End Sub

    Public Sub BankkontenVerwalten_aufrufen()
        If GInt_ZugangsBerechtigungs_Code_Nr <= GCInt_User_Max Then
            If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).STAMMDATEN Then
                Try
                    Bankkonten_Verwalten_Form.MdiParent = Hauptmenue_MDIForm
                    Bankkonten_Verwalten_Form.WindowState = FormWindowState.Maximized
                    Bankkonten_Verwalten_Form.Show()
                    Vordergrund(Bankkonten_Verwalten_Form, VordergrundArt.BringToFront)
                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "BankkontenVerwalten_aufrufen", ex, ex.Message, True, True, False)
                End Try
            Else
                Kein_Zugriff()
            End If
        End If
    End Sub

End Module
