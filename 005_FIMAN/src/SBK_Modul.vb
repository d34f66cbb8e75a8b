''' <summary>
''' Schlussbilanzkonto (SBK): reads the closing balances of a booking year, sorts them into the
''' asset side (0), the liability side (1) and profit and loss (2) in T_SBK_BILANZ, and posts the
''' closing entries of the year. Used by Schlußbilanz_erstellen and EBK_aus_SBK_Übernahme.
''' </summary>
Module SBK_Modul

    ''' <summary>
    ''' Reads the closing balances of the year that the data path names (its last folder, e.g.
    ''' "...\Firma\2023\" gives 2023; otherwise the current booking year) into
    ''' T_JahresAbschluss_SBK(1..GInt_Jahresabschluss_SBK_Anzahl). An open year gives every
    ''' occupied account with its soll and haben sums. A closed year (the SBK account holds the
    ''' closing entries) gives the closing entries instead: those on the SBK for the balance
    ''' accounts and those on the GuV account for the profit-and-loss accounts.
    ''' </summary>
    Public Sub SBK_Load(ByVal LStr_Pfad As String)
        Dim LStr_Jahr As String = FIMANParameter.GStr_BuchungsJahr
        Dim LStr_Ordner As String = System.IO.Path.GetFileName(Trim(LStr_Pfad & "").TrimEnd("\"c, "/"c))
        If Len(LStr_Ordner) = 4 AndAlso IsNumeric(LStr_Ordner) Then LStr_Jahr = LStr_Ordner

        GInt_Jahresabschluss_SBK_Anzahl = 0
        FIMANKontenplan.KontoDB = KontenplanDatenbank_laden(FIMANKontenplan.KontoDB, LStr_Jahr, "", FIMANDatenbank.GSQLServer)
        If IsNothing(FIMANKontenplan.KontoDB) Then Exit Sub
        Dim LStr_SBK As String = Trim(FIMANKontenplan.KontoDB(GInt_Koordinaten_SBK1, GInt_Koordinaten_SBK2)?.Nummer & "")
        Dim LStr_GuV As String = Trim(FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_GuV_Zeile, GInt_Koordinaten_SystemKonto_GuV_Klasse)?.Nummer & "")
        Dim LLst_SBK As List(Of FIMANKontoauszug) = If(LStr_SBK = "", New List(Of FIMANKontoauszug), FIMANKontoauszug.ReadlisteJahrKonto(LStr_Jahr, LStr_SBK, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant))
        If Not IsNothing(LLst_SBK) AndAlso LLst_SBK.Count > 0 Then
            Dim LLst_GuV As List(Of FIMANKontoauszug) = If(LStr_GuV = "", New List(Of FIMANKontoauszug), FIMANKontoauszug.ReadlisteJahrKonto(LStr_Jahr, LStr_GuV, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant))
            For Each LBuchung As FIMANKontoauszug In LLst_SBK.Concat(If(LLst_GuV, New List(Of FIMANKontoauszug)))
                Dim LStr_Konto As String = Trim(LBuchung.Gegenkonto & "")
                Dim LInt_Seite As Integer = SBK_Seite(LStr_Konto)
                Dim LBoo_SBK As Boolean = LLst_SBK.Contains(LBuchung)
                If LStr_Konto = "" Or LStr_Konto = LStr_SBK Or LStr_Konto = LStr_GuV Or LInt_Seite < 0 Or (LInt_Seite = 2) = LBoo_SBK Then Continue For
                SBK_Merken(LStr_Konto, FIMANKontenplan.KontoDB(FIMANParameter.GInt_Konto_Suche_Zeile, FIMANParameter.GInt_Konto_Suche_Klasse).Kurzzeichen, LBuchung.BetragSEinzelbuchung, LBuchung.BetragHEinzelbuchung)
            Next
            Exit Sub
        End If
        For LInt_Klasse As Integer = 0 To GCInt_Max_Klasse
            For LInt_Zeile As Integer = 0 To GCInt_Max_Zeile
                Dim LKonto As FIMANKontenplan = FIMANKontenplan.KontoDB(LInt_Zeile, LInt_Klasse)
                If IsNothing(LKonto) = False AndAlso LKonto.Konto_belegt > 0 Then
                    SBK_Merken(LKonto.Nummer, LKonto.Kurzzeichen, LKonto.Summe_Soll, LKonto.Summe_Haben)
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Adds soll and haben to the account's entry in T_JahresAbschluss_SBK, or makes a new one.
    ''' </summary>
    Private Sub SBK_Merken(LStr_Konto As String, LStr_Kurzzeichen As String, LDbl_Soll As Double, LDbl_Haben As Double)
        Dim I As Integer = 1
        While I <= GInt_Jahresabschluss_SBK_Anzahl AndAlso Trim(T_JahresAbschluss_SBK(I).Konto) <> Trim(LStr_Konto)
            I += 1
        End While
        If I > GCInt_KontenMax Then Exit Sub
        If I > GInt_Jahresabschluss_SBK_Anzahl Then
            GInt_Jahresabschluss_SBK_Anzahl = I
            T_JahresAbschluss_SBK(I) = New TYPE_DEF_JA_SBK With {.Konto = LStr_Konto, .KURZZEICHEN = LStr_Kurzzeichen}
        End If
        T_JahresAbschluss_SBK(I).soll += LDbl_Soll
        T_JahresAbschluss_SBK(I).haben += LDbl_Haben
    End Sub

    ''' <summary>
    ''' Fills T_SBK_BILANZ(1..n, LInt_NR) with the accounts of one side that carry a balance and
    ''' returns n. 0 = assets and 1 = liabilities (balance accounts, ART3 0/1), 2 = profit and loss
    ''' (ABSCHLUSS_AUF 1). Only the larger side keeps the balance: soll 500 and haben 200 give soll
    ''' 300 and haben 0.
    ''' </summary>
    Public Function SBK_ermitteln(ByVal LInt_NR As Integer) As Integer
        Dim LInt_Anz As Integer = 0
        For LInt_i As Integer = 1 To GInt_Jahresabschluss_SBK_Anzahl
            Dim LInt_Seite As Integer = SBK_Seite(T_JahresAbschluss_SBK(LInt_i).Konto)
            Dim LDbl_Saldo As Double = T_JahresAbschluss_SBK(LInt_i).soll - T_JahresAbschluss_SBK(LInt_i).haben
            If LInt_Seite = LInt_NR AndAlso Math.Round(LDbl_Saldo, 2) <> 0 Then
                LInt_Anz += 1
                T_SBK_BILANZ(LInt_Anz, LInt_NR).Nummer = T_JahresAbschluss_SBK(LInt_i).Konto
                T_SBK_BILANZ(LInt_Anz, LInt_NR).KURZZ = T_JahresAbschluss_SBK(LInt_i).KURZZEICHEN
                T_SBK_BILANZ(LInt_Anz, LInt_NR).soll = Math.Max(LDbl_Saldo, 0)
                T_SBK_BILANZ(LInt_Anz, LInt_NR).haben = Math.Max(-LDbl_Saldo, 0)
                T_SBK_BILANZ(LInt_Anz, LInt_NR).summe = LDbl_Saldo
                T_SBK_BILANZ(LInt_Anz, LInt_NR).TEXT = FIMANKontenplan.KontoDB(FIMANParameter.GInt_Konto_Suche_Zeile, FIMANParameter.GInt_Konto_Suche_Klasse).Namen1
                T_SBK_BILANZ(LInt_Anz, LInt_NR).Index = 0
                T_SBK_BILANZ(LInt_Anz, LInt_NR).BERECH = True
            End If
        Next
        Return LInt_Anz
    End Function

    ''' <summary>
    ''' Side of an account: 0 assets, 1 liabilities, 2 profit and loss, -1 unknown. Leaves the
    ''' account's place in GInt_Konto_Suche_Zeile/Klasse.
    ''' </summary>
    Private Function SBK_Seite(ByVal LStr_Konto As String) As Integer
        If Not Kontopruefen(FIMANParameter.GStr_BuchungsJahr, LStr_Konto) Then Return -1
        Dim LKonto As FIMANKontenplan = FIMANKontenplan.KontoDB(FIMANParameter.GInt_Konto_Suche_Zeile, FIMANParameter.GInt_Konto_Suche_Klasse)
        Dim LInt_Art As Integer = LKonto.Kontenart_Gliederung_einfach
        If FIMANKontenplan.GInt_Konten_Arten_Gruppe <> 0 Then LInt_Art = LKonto.Kontenart_Gliederung_komplex
        Dim LArt = FIMANKontenplan.T_BilanzGliederung_Art(LInt_Art, FIMANKontenplan.GInt_Konten_Arten_Gruppe)
        If LArt.ABSCHLUSS_AUF = 1 Then Return 2
        If LArt.ABSCHLUSS_AUF = 0 AndAlso (LArt.ART3 = 0 Or LArt.ART3 = 1) Then Return LArt.ART3
        Return -1
    End Function

    ''' <summary>
    ''' Closes the year: every profit-and-loss account is closed against LStr_Konto_GuV, every
    ''' balance account against LStr_Konto_SBK, and finally the GuV account's balance through the
    ''' equity account against the SBK. The entries are dated 31.12. of the booking year.
    ''' </summary>
    Public Sub SBK_Abschluss(ByVal LStr_Konto_GuV As String, ByVal LStr_Konto_SBK As String)
        Dim LDbl_GuV As Double = 0
        FIBU_Modul.GStr_Datum = "31.12." & Trim(FIMANParameter.GStr_BuchungsJahr)
        SBK_Load(FIMANParameter.GStr_Datenpfad_Buchungsjahr)
        For LInt_Seite As Integer = 2 To 0 Step -1
            Dim LStr_Gegenkonto As String = If(LInt_Seite = 2, LStr_Konto_GuV, LStr_Konto_SBK)
            For LInt_i As Integer = 1 To SBK_ermitteln(LInt_Seite)
                Dim LStr_Konto As String = Trim(T_SBK_BILANZ(LInt_i, LInt_Seite).Nummer)
                If LStr_Konto = Trim(LStr_Konto_GuV) Or LStr_Konto = Trim(LStr_Konto_SBK) Then Continue For
                Dim LDbl_Saldo As Double = T_SBK_BILANZ(LInt_i, LInt_Seite).summe
                If LInt_Seite = 2 Then LDbl_GuV += LDbl_Saldo
                ' A soll balance is closed by a haben entry on the account, and the other way round.
                If LDbl_Saldo > 0 Then
                    SBK_Buchen(LStr_Gegenkonto, LStr_Konto, LDbl_Saldo)
                Else
                    SBK_Buchen(LStr_Konto, LStr_Gegenkonto, -LDbl_Saldo)
                End If
            Next
        Next
        ' Expenses above income leave a soll balance on the GuV account (a loss). The balance goes
        ' to the equity system account (Eigenkapital) and from there to the SBK; without one it
        ' goes to the SBK directly.
        Dim LStr_Konto_EK As String = ""
        If Not IsNothing(FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_EigenKapital_Zeile, GInt_Koordinaten_SystemKonto_EigenKapital_Klasse)) Then
            LStr_Konto_EK = Trim(FIMANKontenplan.KontoDB(GInt_Koordinaten_SystemKonto_EigenKapital_Zeile, GInt_Koordinaten_SystemKonto_EigenKapital_Klasse).Nummer & "")
        End If
        If LStr_Konto_EK = "" Then LStr_Konto_EK = LStr_Konto_SBK
        If LDbl_GuV > 0 Then
            SBK_Buchen(LStr_Konto_EK, LStr_Konto_GuV, LDbl_GuV)
            If LStr_Konto_EK <> LStr_Konto_SBK Then SBK_Buchen(LStr_Konto_SBK, LStr_Konto_EK, LDbl_GuV)
        ElseIf LDbl_GuV < 0 Then
            SBK_Buchen(LStr_Konto_GuV, LStr_Konto_EK, -LDbl_GuV)
            If LStr_Konto_EK <> LStr_Konto_SBK Then SBK_Buchen(LStr_Konto_EK, LStr_Konto_SBK, -LDbl_GuV)
        End If
    End Sub

    ''' <summary>
    ''' Posts one closing entry soll/haben, as the opening entries of EBK_aus_SBK_Übernahme do.
    ''' </summary>
    Private Sub SBK_Buchen(ByVal LStr_Soll As String, ByVal LStr_Haben As String, ByVal LDbl_Betrag As Double)
        Dim LStr_Jahr As String = FIMANParameter.GStr_BuchungsJahr
        LStr_Soll = HelperModul.LeftS(Trim(LStr_Soll) & Space(15), 15)
        LStr_Haben = HelperModul.LeftS(Trim(LStr_Haben) & Space(15), 15)
        If Math.Round(LDbl_Betrag, 2) = 0 Then Exit Sub
        If Not Kontopruefen(LStr_Jahr, LStr_Soll) Then Exit Sub
        Dim LInt_Zeile1 As Integer = FIMANParameter.GInt_Konto_Suche_Zeile
        Dim LInt_Klasse1 As Integer = FIMANParameter.GInt_Konto_Suche_Klasse
        If Not Kontopruefen(LStr_Jahr, LStr_Haben) Then Exit Sub
        Dim LInt_Zeile2 As Integer = FIMANParameter.GInt_Konto_Suche_Zeile
        Dim LInt_Klasse2 As Integer = FIMANParameter.GInt_Konto_Suche_Klasse
        Dim LStr_Text As String = "SBK :" & Trim(LStr_Soll) & "/" & Trim(LStr_Haben)
        Dim LInt_Formel_Nr As Integer = 0
        Dim LInt_Option_nr As Integer = Buchungsquelle_ART.SBK
        Dim LJou_Dummy As New FIMANJournal
        LJou_Dummy = JournalZeile(LStr_Jahr, 0, 0, "SBK", FIBU_Modul.GStr_Datum, LStr_Soll, LStr_Haben, "", "", LDbl_Betrag, LStr_Text, "", "", False, False, 0, 0, 0, 0, LInt_Formel_Nr, LInt_Option_nr, LStr_Soll, "", "", "", "", "", "", "",
                                  LStr_Haben, "", "", "", "", "", "", "", LDbl_Betrag, 0, 0, 0, 0, 0, 0, 0, LDbl_Betrag, 0, 0, 0, 0, 0, 0, 0, LJou_Dummy, Konstanten.WaehrungListe(Help.Waehrung_Nr), 0, False, "")
        BUCHEN(LStr_Jahr, 1, FIBU_Global.GT_BuchungsArt(2, FIMANSprache.GInt_Sprache).Code, LInt_Formel_Nr, LInt_Option_nr, True, False, LInt_Klasse1, LInt_Zeile1, LInt_Klasse2, LInt_Zeile2, LDbl_Betrag, LJou_Dummy)
    End Sub

End Module
