Module Rente
    Public Function SQL_Text_Kategorien(LSQLServer As SQLDatenbank) As String
        Dim LStr_SQL As String = $"CREATE TABLE [RenteKategorien] "
        Select Case LSQLServer.SQLDatenbankFormat
            Case DatenbankFormat.MS_SQL_Server, DatenbankFormat.MS_SQL_CE
                LStr_SQL += "(NR                          INT IDENTITY(1,1) PRIMARY KEY NOT NULL,"
                LStr_SQL += "Reihenfolge                  INT NOT NULL,"
                LStr_SQL += "Name                         NVARCHAR(250) NOT NULL)"
            Case DatenbankFormat.MariaDB
                LStr_SQL += "(NR                          INT IDENTITY(1,1) PRIMARY KEY NOT NULL,"
                LStr_SQL += "Reihenfolge                  INT NOT NULL,"
                LStr_SQL += "Name                         NVARCHAR(250) NOT NULL)"
        End Select

        Return LStr_SQL
    End Function

    ''' <summary>
    ''' Each call adds one category. The Reihenfolge values run from 1 to 6 in the order listed.
    ''' </summary>
    Public Sub KategorienListe_anlegen(LSQLServer As SQLDatenbank)
        Call Kategorie_anlegen(LSQLServer, 1, "Rücklagen")
        Call Kategorie_anlegen(LSQLServer, 2, "Gesundheits- und Risikovorsorge")
        Call Kategorie_anlegen(LSQLServer, 3, "Vermögensabsicherung")
        Call Kategorie_anlegen(LSQLServer, 4, "Altersversorgung")
        Call Kategorie_anlegen(LSQLServer, 5, "Wohneigentum")
        Call Kategorie_anlegen(LSQLServer, 6, "Privater Vermögensaufbau")
    End Sub

    Public Sub Kategorie_anlegen(LSQLServer As SQLDatenbank, intReihenfolge As Integer, strName As String)
        Dim EineKategorie As New FIMANRenteKategorien
        EineKategorie.Reihenfolge = intReihenfolge
        EineKategorie.Name = strName
        ' The category is stored for the current Mandant held in FIMANMandant.GMandant.
        EineKategorie.Add(LSQLServer, FIMANMandant.GMandant)
    End Sub
    Public Sub RentenUebersicht_Auswertung(LAus_Menue_Nummer As Auswahl)
        Select Case LAus_Menue_Nummer
            Case Auswahl.Programmende
                Call My.Forms.RentenUebersicht.ModulBeenden()
            Case Auswahl.Hilfe_Inhalt
                Call My.Forms.RentenUebersicht.Offline_Hilfe_anzeigen()
            Case Auswahl.drucken
                Call My.Forms.RentenUebersicht.drucken()
                FIBU_Global.Noch_Nicht($"Hier gibt es keinen Ausdruck")
            Case Auswahl.aktualis
                Call My.Forms.RentenUebersicht.aktualisieren()
            Case Auswahl.Hilfe_Assistent
                Call My.Forms.RentenUebersicht.Hilfe_Assistent()
        End Select
    End Sub
    Public Sub RentenSimulation_Auswertung(LAus_Menue_Nummer As Auswahl)
        Select Case LAus_Menue_Nummer
            Case Auswahl.Programmende
                Call My.Forms.RentenSimulation.ModulBeenden()
            Case Auswahl.Hilfe_Inhalt
                Call My.Forms.RentenSimulation.Offline_Hilfe_anzeigen()
            Case Auswahl.drucken
                Call My.Forms.RentenSimulation.drucken()
                FIBU_Global.Noch_Nicht($"Hier gibt es keinen Ausdruck")
            Case Auswahl.aktualis
                Call My.Forms.RentenSimulation.aktualisieren()
            Case Auswahl.Hilfe_Assistent
                Call My.Forms.RentenSimulation.Hilfe_Assistent()
            Case Auswahl.Mustereintraege : Call My.Forms.RentenSimulation.Mustereintraege()
            Case Auswahl.NeueEingabe : Call My.Forms.RentenSimulation.Neu()
            Case Auswahl.Aendern : Call My.Forms.RentenSimulation.Aendern()
            Case Auswahl.Loeschen : Call My.Forms.RentenSimulation.Loeschen()
            Case Auswahl.Hinzufuegen : Call My.Forms.RentenSimulation.Hinzufuegen()
        End Select
    End Sub
    Public Function Rentensimulation_Berechnen_Monat(EineRentensimulation As FIMANRentensimulation) As Double
        Dim Entgeltpunkte As Double = EineRentensimulation.Entgeltpunkte
        Dim LDbl_Rentenwert As Double = 0.0
        ' Code 0 takes the West value and code 1 the other regional value. Any other code leaves
        ' the value at 0.0.
        Select Case EineRentensimulation.Rentenwert
            Case 0 : LDbl_Rentenwert = Rentenwert_je_Jahr(EineRentensimulation.Jahr, True)
            Case 1 : LDbl_Rentenwert = Rentenwert_je_Jahr(EineRentensimulation.Jahr, False)
        End Select
        Dim Rentenfaktor As Double = 0.0
        ' Codes 0 and 1 both give the full factor, and code 2 halves the pension.
        Select Case EineRentensimulation.Rentenfaktor
            Case 0 : Rentenfaktor = 1.0
            Case 1 : Rentenfaktor = 1.0
            Case 2 : Rentenfaktor = 0.5
        End Select
        Dim Zugangsfaktor As Double = 0.0
        ' Code 0 means no deduction. Higher codes lower the factor step by step, down to 0.86 at
        ' code 8.
        Select Case EineRentensimulation.Zugangsfaktor
            Case 0 : Zugangsfaktor = 1.0
            Case 1 : Zugangsfaktor = 0.98
            Case 2 : Zugangsfaktor = 0.96
            Case 3 : Zugangsfaktor = 0.95
            Case 4 : Zugangsfaktor = 0.93
            Case 5 : Zugangsfaktor = 0.91
            Case 6 : Zugangsfaktor = 0.89
            Case 7 : Zugangsfaktor = 0.87
            Case 8 : Zugangsfaktor = 0.86
        End Select
        ' Any code not matched in the three Select blocks above leaves its factor at 0.0, so the
        ' result is 0. Example: 30 points × 0.96 × 34.19 × 1.0 ≈ 984.67 per month.
        Dim Value As Double = Entgeltpunkte * Zugangsfaktor * LDbl_Rentenwert * Rentenfaktor

        Return Value
    End Function

    Public Function Rentenwert_je_Jahr(LStr_Jahr As String, LBoo_West As Boolean) As Double
        Rentenwert_je_Jahr = 0.0
        ' The year is matched as text, so it must be exactly four digits with no spaces. An
        ' unlisted year returns 0.0.
        Select Case LStr_Jahr
            Case "2018" : If LBoo_West Then Rentenwert_je_Jahr = 32.02 Else Rentenwert_je_Jahr = 30.69
            Case "2019" : If LBoo_West Then Rentenwert_je_Jahr = 33.05 Else Rentenwert_je_Jahr = 31.89
            Case "2020" : If LBoo_West Then Rentenwert_je_Jahr = 34.19 Else Rentenwert_je_Jahr = 33.23
            Case "2021" : If LBoo_West Then Rentenwert_je_Jahr = 34.19 Else Rentenwert_je_Jahr = 33.23
            Case "2022" : If LBoo_West Then Rentenwert_je_Jahr = 36.02 Else Rentenwert_je_Jahr = 35.52
            ' From 2023 on, one value applies regardless of region, so LBoo_West is ignored.
            Case "2023" : Rentenwert_je_Jahr = 37.6
        End Select
    End Function

    ''' <summary>
    ''' Gives the list row the text, image, font and background of a header row and returns it.
    ''' </summary>
    Public Function ListViewItemFont(itmx As ListViewItem, LStr_Text As String, LInt_ImageIndex As Integer, LStr_Font As String,
                                     LSin_Groesse As Single, LCol_Hintergrund As Color, LFsy_Stil As FontStyle) As ListViewItem
        itmx.Text = LStr_Text
        itmx.ImageIndex = LInt_ImageIndex
        itmx.UseItemStyleForSubItems = True
        itmx.Font = New Font(LStr_Font, LSin_Groesse, LFsy_Stil)
        itmx.BackColor = LCol_Hintergrund
        Return itmx
    End Function
End Module
