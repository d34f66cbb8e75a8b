Module Steuern_Modul
#Region "Grund-Information Steuern - Datenbank & Dateien"
    Public GBoo_SteuernDatenbank_geprueft As Boolean = False
    Public GBoo_Datenbank_geoeffnet_Steuern As Boolean = False
    Public GBoo_Datenbank_SteuernMDB_erstellen As Boolean
    Public GBoo_Datenbank_SteuernSQL_erstellen As Boolean
    Public GBoo_SteuernDatenbank_beiStart_geprueft_Datenfelder1 As Boolean
    Public GBoo_SteuernDatenbank_beiStart_geprueft_Indizierung As Boolean
    Public GInt_Steuern_Datenfelder_Anzahl As Integer
    ' -----------------------------------------------------
    ' Steuer - Konstanten
    ' - wenn mehr als 255, dann muss die Redim-Anweisung auch erweitert werden
    Public Const CInt_Steuern_Datenfelder_maxAnzahl As Integer = 255
    '------------------------------------------------------
    'Steuern-Definitionen
    Public GStr_Steuern_Datenfelder_Name(CInt_Steuern_Datenfelder_maxAnzahl) As String
#End Region

#Region "Steuern"
    ''' <summary>
    ''' Writes STEUERN.ART in the current year's data folder. The layout is a "STEUERN3" header
    ''' line, the account count and the entry count, then six lines per entry in the order KONTO,
    ''' SATZ, TEXT1, TEXT2, TEXT3, MWST. The file is positional, so adding, dropping or reordering a
    ''' line shifts every value after it. Output mode replaces the whole file.
    ''' </summary>
    Public Sub Steuern_save()
        Dim LInt_SteuernArtenFreieDatei As Integer
        Dim I As Integer

        OKON()
        LInt_SteuernArtenFreieDatei = FreeFile()

        Try
            FileClose(LInt_SteuernArtenFreieDatei)
            FileOpen(LInt_SteuernArtenFreieDatei, FIMANParameter.GStr_Datenpfad_Buchungsjahr & "STEUERN.ART", OpenMode.Output)
            ' The whole file stays locked while the entries are written.
            Lock(LInt_SteuernArtenFreieDatei)
            PrintLine(LInt_SteuernArtenFreieDatei, "STEUERN3")
            PrintLine(LInt_SteuernArtenFreieDatei, FIMANKontenplan.GInt_T_KoAnz(FIMANKontenplan.GInt_Konten_Arten_Gruppe))
            ' Str puts a leading space before a non-negative number, so this line is written as "
            ' 12". The loop below always writes entries 1 to 12, so the count and the loop bound
            ' must stay equal.
            PrintLine(LInt_SteuernArtenFreieDatei, Str(12))

            For I = 1 To 12
                PrintLine(LInt_SteuernArtenFreieDatei,
                           FIMANSteuer.GT_STEUERN(I).KONTO)
                PrintLine(LInt_SteuernArtenFreieDatei,
                           FIMANSteuer.GT_STEUERN(I).SATZ.ToString())
                PrintLine(LInt_SteuernArtenFreieDatei,
                           FIMANSteuer.GT_STEUERN(I).TEXT1)
                PrintLine(LInt_SteuernArtenFreieDatei,
                           FIMANSteuer.GT_STEUERN(I).TEXT2)
                PrintLine(LInt_SteuernArtenFreieDatei,
                           FIMANSteuer.GT_STEUERN(I).TEXT3)
                PrintLine(LInt_SteuernArtenFreieDatei,
                           FIMANSteuer.GT_STEUERN(I).MWST.ToString())
            Next I
            Unlock(LInt_SteuernArtenFreieDatei)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Steuern_save", ex, ex.Message, True, True, False)
        End Try

        ' Runs after both the normal and the error path, so the file number is released even when
        ' writing fails.
        FileClose(LInt_SteuernArtenFreieDatei)
        OKOFF()
    End Sub
#End Region


#Region "Lohnsteuer"
    ''' <summary>
    ''' MDou_Result is the one return slot of every helper Sub here: MathMin, MathMax, Uptab05,
    ''' up5_6, Mst5_6, mvsp, minijob and Freibetraege. Each call overwrites it, so a caller must
    ''' copy it into a local before calling the next helper. All these fields are module-wide, so
    ''' two calculations must not run at the same time.
    ''' </summary>
    Private MDou_Result As Double
    Private MDou_vfb As Double
    ''' <summary>
    ''' Index 0 holds the wage tax, 1 the solidarity surcharge and 2 the church tax.
    ''' </summary>
    Private MDou_stresult(3) As Double
    ''' <summary>
    ''' The four social-insurance shares, in the order Sozberech writes them. The "1" arrays keep
    ''' the pass without the one-off payment. The "diff" arrays keep the extra amount the one-off
    ''' payment causes.
    ''' </summary>
    Private MDou_sozresult(3) As Double
    Private MDou_stresult1(3) As Double
    Private MDou_sozresult1(3) As Double
    Private MDou_stresultdiff(3) As Double
    Private MDou_sozresultdiff(3) As Double
    ''' <summary>
    ''' Returns the wage tax for one pay period. The whole calculation runs twice, once on the
    ''' regular wage and once with the one-off payment added, and the full difference is charged to
    ''' this period. Solidarity surcharge, church tax and social shares stay in the private result
    ''' arrays; only the wage tax is returned.
    ''' </summary>
    Public Function LohnSteuer_Betrag(ByVal LInt_SteuerKlasse As Integer, ByVal LDou_SteuerLohn As Double,
                                        ByVal LStr_Berechnungsjahr As String, ByVal LBoo_LohnsteuerTabelle As Boolean,
                                        ByVal LDou_Kinderfreibetrag As Double, ByVal LDou_Kirchensteuer As Double, ByVal LDou_Krankenversicherung As Double,
                                        ByVal LBoo_Ostdeutschland As Boolean, ByVal LBoo_Alter As Boolean, ByVal LDou_LohnsteuerFreibetrag As Double,
                                        ByVal LDou_Versorgungsbezug As Double, ByVal LInt_AnzahlMonate_Versorgungsbezug As Integer, ByVal LDou_Sonderzahlung_Versorgungsbezüge As Double,
                                        ByVal LDou_EinmalZahlung As Double, ByVal LBoo_MiniJob As Boolean, ByVal LBoo_Sachsen As Boolean, ByVal LBoo_kinderlos As Boolean,
                                        ByVal LInt_Lohnzahlungszeitraum As Integer) As Double
        Dim sozresult As Double = LDou_Krankenversicherung
        Dim LInt_Splitting As Integer
        Dim LDou_LohnzahlungszeitraumDouble As Double
        Dim LDou_EinmalZahlung2 As Double
        Dim LDou_StuerLohnEntgeldLohnZeitraum As Double
        Dim LInt_Lohnzahlungszeitraum_Faktor As Integer

        ' Codes 2, 3 and 4 select factors 12, 51 and 360; every other code uses 1. The factor
        ' scales the entered amounts before the tariff runs and divides the results back at the
        ' end. It is never 0, so those divisions are defined.
        If LInt_Lohnzahlungszeitraum = 2 Then
            LInt_Lohnzahlungszeitraum_Faktor = 12                 ' Jahreszahlung
        ElseIf LInt_Lohnzahlungszeitraum = 3 Then
            LInt_Lohnzahlungszeitraum_Faktor = 51                 ' Wochenzahlung
        ElseIf LInt_Lohnzahlungszeitraum = 4 Then
            LInt_Lohnzahlungszeitraum_Faktor = 360                ' Tageszahlung
        Else
            LInt_Lohnzahlungszeitraum_Faktor = 1                  ' Monatszahlung
        End If

        ' With class 3, Steuerberechnung taxes half the amount per share and multiplies the tax
        ' back by 2.
        If LInt_SteuerKlasse = 3 Then                             ' Ehegatten-Splitting
            LInt_Splitting = 2
        Else
            LInt_Splitting = 1
        End If
        ' Example: 500 per week with code 3 gives 500 × 51 = 25,500.
        LDou_LohnzahlungszeitraumDouble = LDou_SteuerLohn * LInt_Lohnzahlungszeitraum_Faktor
        ' Keeps the scaled wage without the one-off payment. The mini-job branch below needs this
        ' value after the other variables have been reused.
        LDou_EinmalZahlung2 = LDou_LohnzahlungszeitraumDouble
        ' This is the gross value before allowances. Sozberech and mvsp get this value, not the
        ' reduced one.
        LDou_StuerLohnEntgeldLohnZeitraum = LDou_LohnzahlungszeitraumDouble

        sozresult = LDou_Krankenversicherung
        ' Pension payments get the same scaling, then the special pension payment is added
        ' unscaled. Only the local copy changes.
        LDou_Versorgungsbezug = CDbl(LDou_Versorgungsbezug * LInt_Lohnzahlungszeitraum_Faktor) + LDou_Sonderzahlung_Versorgungsbezüge
        Freibetraege(LDou_LohnzahlungszeitraumDouble, LInt_Lohnzahlungszeitraum_Faktor, LBoo_Alter, LDou_Versorgungsbezug, LInt_AnzahlMonate_Versorgungsbezug, LDou_LohnsteuerFreibetrag, LInt_SteuerKlasse)
        ' Read at once, because the next helper call overwrites MDou_Result.
        LDou_LohnzahlungszeitraumDouble = MDou_Result

        Steuerberechnung(LDou_LohnzahlungszeitraumDouble, LInt_Splitting, LBoo_LohnsteuerTabelle, LInt_SteuerKlasse, LDou_Kinderfreibetrag,
                         LDou_StuerLohnEntgeldLohnZeitraum, LBoo_Ostdeutschland, LDou_Krankenversicherung, LDou_Kirchensteuer,
                         LInt_Lohnzahlungszeitraum_Faktor, LInt_AnzahlMonate_Versorgungsbezug, LDou_Versorgungsbezug, LDou_LohnsteuerFreibetrag, LBoo_Sachsen, LBoo_kinderlos)

        ' Saves the first pass, because the second Steuerberechnung call overwrites MDou_stresult
        ' and MDou_sozresult.
        For n As Integer = 0 To 3
            MDou_stresult1(n) = MDou_stresult(n)
            MDou_sozresult1(n) = MDou_sozresult(n)
        Next

        ' Berechnung mit Einmalzahlung
        LDou_LohnzahlungszeitraumDouble = LDou_StuerLohnEntgeldLohnZeitraum + LDou_EinmalZahlung
        LDou_StuerLohnEntgeldLohnZeitraum = LDou_LohnzahlungszeitraumDouble

        Freibetraege(LDou_LohnzahlungszeitraumDouble, LInt_Lohnzahlungszeitraum_Faktor, LBoo_Alter, LDou_Versorgungsbezug, LInt_AnzahlMonate_Versorgungsbezug, LDou_LohnsteuerFreibetrag, LInt_SteuerKlasse)
        LDou_LohnzahlungszeitraumDouble = MDou_Result
        Steuerberechnung(LDou_LohnzahlungszeitraumDouble, LInt_Splitting, LBoo_LohnsteuerTabelle, LInt_SteuerKlasse, LDou_Kinderfreibetrag,
                         LDou_StuerLohnEntgeldLohnZeitraum, LBoo_Ostdeutschland, LDou_Krankenversicherung, LDou_Kirchensteuer,
                         LInt_Lohnzahlungszeitraum_Faktor, LInt_AnzahlMonate_Versorgungsbezug, LDou_Versorgungsbezug, LDou_LohnsteuerFreibetrag, LBoo_Sachsen, LBoo_kinderlos)

        ' The difference between the two passes is the tax and social share caused by the one-off
        ' payment alone.
        For n As Integer = 0 To 3
            MDou_stresultdiff(n) = MDou_stresult(n) - MDou_stresult1(n)
            MDou_sozresultdiff(n) = MDou_sozresult(n) - MDou_sozresult1(n)
        Next

        ' The regular annual tax is divided back to one period, the whole one-off difference is
        ' added, and the sum is cut to cents. For wage tax both parts are first cut to whole
        ' euros. Example: 3000.75 with factor 12 and a difference of 150.90 gives 3000 / 12 + 150
        ' = 400.00. Int rounds toward minus infinity, so a negative difference rounds down.
        MDou_stresult(0) = Int((Int(MDou_stresult1(0)) / LInt_Lohnzahlungszeitraum_Faktor + Int(MDou_stresultdiff(0))) * 100) / 100
        MDou_stresult(1) = Int((MDou_stresult1(1) / LInt_Lohnzahlungszeitraum_Faktor + MDou_stresultdiff(1)) * 100) / 100
        MDou_stresult(2) = Int((MDou_stresult1(2) / LInt_Lohnzahlungszeitraum_Faktor + MDou_stresultdiff(2)) * 100) / 100
        ' Social shares are split the same way but are not rounded.
        For n As Integer = 0 To 3
            MDou_sozresult(n) = MDou_sozresult1(n) / LInt_Lohnzahlungszeitraum_Faktor + MDou_sozresultdiff(n)
        Next
        ' Runs only when the flag is set and the annual gross including the one-off payment is
        ' below 9600. The social shares are then recomputed from the mini-job base of the wage
        ' without the one-off payment and divided by the factor. These values replace the two-pass
        ' values.
        If LBoo_MiniJob = True And LDou_StuerLohnEntgeldLohnZeitraum < 9600 Then
            minijob(LDou_EinmalZahlung2, LInt_SteuerKlasse)
            LDou_StuerLohnEntgeldLohnZeitraum = MDou_Result
            Sozberech(LDou_StuerLohnEntgeldLohnZeitraum, LBoo_Ostdeutschland, sozresult, LBoo_Sachsen, LBoo_kinderlos)
            For n As Integer = 0 To 3
                MDou_sozresult(n) = MDou_sozresult(n) / LInt_Lohnzahlungszeitraum_Faktor
            Next
        End If
        Return MDou_stresult(0)
    End Function
#End Region


#Region "Einkommenssteuer"
    ''' <summary>
    ''' Newest year first, so index 0 selects 2024. Each text must match a Case label in
    ''' EinkommensSteuer_Betrag and the other year-based functions, which compare strings.
    ''' </summary>
    Public Sub EinkommensSteuer_Jahre(CboJahr As ComboBox)
        CboJahr.Items.Clear()
        CboJahr.Items.Add("2024")
        CboJahr.Items.Add("2023")
        CboJahr.Items.Add("2022")
        CboJahr.Items.Add("2021")
        CboJahr.Items.Add("2020")
        CboJahr.Items.Add("2019")
        CboJahr.Items.Add("2018")
        CboJahr.Items.Add("2017")
        CboJahr.Items.Add("2016")
        CboJahr.Items.Add("2015")
        CboJahr.Items.Add("2014")
        CboJahr.Items.Add("2013")
        CboJahr.Items.Add("2012")
        CboJahr.Items.Add("2011")
        CboJahr.Items.Add("2010")
        CboJahr.Items.Add("2009")
        CboJahr.Items.Add("2008")
        CboJahr.Items.Add("2007")
        CboJahr.Items.Add("2006")
        CboJahr.Items.Add("2005")
        CboJahr.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' The names must match the Case labels in Kirchensteuer_Betrag exactly. A name without a label
    ''' gets rate 0.
    ''' </summary>
    Public Sub Bundeslaender(CboBundesland As ComboBox)
        CboBundesland.Items.Clear()
        CboBundesland.Items.Add("Baden-Württemberg") ' 8%
        CboBundesland.Items.Add("Bayern") '         , 8%
        CboBundesland.Items.Add("Berlin") '         , 9%
        CboBundesland.Items.Add("Brandenburg") '       9%
        CboBundesland.Items.Add("Bremen") '         , 9%
        CboBundesland.Items.Add("Hamburg") '        , 9%
        CboBundesland.Items.Add("Hessen") '         , 9%
        CboBundesland.Items.Add("Mecklenburg-Vorpommern") '   9%
        CboBundesland.Items.Add("Niedersachsen") '  , 9%
        CboBundesland.Items.Add("Nordrhein-Westfalen") ' 9%
        CboBundesland.Items.Add("Rheinland-Pfalz") ', 9%
        CboBundesland.Items.Add("Saarland") '       , 9%
        CboBundesland.Items.Add("Sachsen") '        , 9%
        CboBundesland.Items.Add("Sachsen-Anhalt") ', 9%
        CboBundesland.Items.Add("Schleswig-Holstein") '9%
        CboBundesland.Items.Add("Thüringen") '      , 9%

        CboBundesland.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' "keine" is the exact value Kirchensteuer_Betrag checks to skip church tax. Any other entry
    ''' is taxed.
    ''' </summary>
    Public Sub Religion(CboReligion As ComboBox)
        CboReligion.Items.Clear()
        CboReligion.Items.Add("keine")
        CboReligion.Items.Add("röm.katholisch")
        CboReligion.Items.Add("evangelisch")

        CboReligion.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Annual income tax from the tariff of the given year. The zone is picked by
    ''' LDou_ZuVersteuerndesEinkommen, while each formula is evaluated on LDou_Einkommen. The result
    ''' is not rounded and is divided by LDou_Splitting at the end.
    ''' </summary>
    Public Function EinkommensSteuer_Betrag(ByVal LDou_Splitting As Integer, ByVal LDou_ZuVersteuerndesEinkommen As Double, ByVal LDou_Einkommen As Double, ByVal LStr_Berechnungsjahr As String) As Double
        Dim LDou_Einkommensteuer As Double
        Dim LDou_Einkommensteuer1 As Double
        Dim LDou_Einkommensteuer2 As Double
        Dim LDou_Progressionszone1 As Double
        Dim LDou_Progressionszone2 As Double
        Dim LDou_Einkommensteuer12 As Double
        Dim LDou_Einkommensteuer3 As Double
        Dim LDou_Einkommensteuer4 As Double
        Dim LDou_Progressionszone3 As Double
        Dim LDou_Progressionszone4 As Double
        Dim LDou_Progressionszone5 As Double
        Dim LDou_Einkommensteuer34 As Double
        Dim LDou_Einkommensteuer5 As Double
        Dim LDou_Steuer1 As Double
        Dim LDou_Einkommensteuer6 As Double
        Dim LDou_Einkommensteuer56 As Double
        Dim LDou_Steuer2 As Double
        Dim LDou_Einkommensteuer7 As Double
        EinkommensSteuer_Betrag = 0.0

        ' A year without a Case leaves every bound and rate at 0. Every branch below then yields
        ' 0, so the result is 0.
        Select Case LStr_Berechnungsjahr
            Case "2005", "2006", "2007", "2008", "2009"
                LDou_Einkommensteuer = 7835.0 ' Grundfreibetrag
                LDou_Einkommensteuer1 = LDou_Einkommensteuer + 1.0
                LDou_Einkommensteuer2 = 13470.0
                LDou_Progressionszone1 = 939.68
                LDou_Progressionszone2 = 1400.0
                LDou_Einkommensteuer12 = LDou_Einkommensteuer2 + 1.0
                LDou_Einkommensteuer3 = 52551.0
                LDou_Einkommensteuer4 = 13139.0
                LDou_Progressionszone3 = 228.74
                LDou_Progressionszone4 = 2397.0
                LDou_Progressionszone5 = 1007.0
                LDou_Einkommensteuer34 = LDou_Einkommensteuer3 + 1.0
                LDou_Einkommensteuer5 = 250400.0 ' Spitzensteuersatz
                LDou_Steuer1 = 0.42
                LDou_Einkommensteuer6 = 8064.0
                LDou_Einkommensteuer56 = LDou_Einkommensteuer5 + 1.0
                LDou_Steuer2 = 0.45
                LDou_Einkommensteuer7 = 15576.0
            Case "2010", "2011"
                LDou_Einkommensteuer = 8005.0 ' Grundfreibetrag 2010/2011
                LDou_Einkommensteuer1 = LDou_Einkommensteuer + 1.0
                LDou_Einkommensteuer2 = 13470.0
                LDou_Progressionszone1 = 912.17
                LDou_Progressionszone2 = 1400.0
                LDou_Einkommensteuer12 = LDou_Einkommensteuer2 + 1.0
                LDou_Einkommensteuer3 = 52881.0
                LDou_Einkommensteuer4 = 13469.0
                LDou_Progressionszone3 = 228.74
                LDou_Progressionszone4 = 2397.0
                LDou_Progressionszone5 = 1038.0
                LDou_Einkommensteuer34 = LDou_Einkommensteuer3 + 1.0
                LDou_Einkommensteuer5 = 250730.0 ' Spitzensteuersatz 2010/2011
                LDou_Steuer1 = 0.42
                LDou_Einkommensteuer6 = 8172.0
                LDou_Einkommensteuer56 = LDou_Einkommensteuer5 + 1.0
                LDou_Steuer2 = 0.45
                LDou_Einkommensteuer7 = 15694.0
            Case "2012"
                LDou_Einkommensteuer = 8005.0 ' Grundfreibetrag 2012
                LDou_Einkommensteuer1 = LDou_Einkommensteuer + 1.0
                LDou_Einkommensteuer2 = 13470.0
                LDou_Progressionszone1 = 912.17
                LDou_Progressionszone2 = 1400.0
                LDou_Einkommensteuer12 = LDou_Einkommensteuer2 + 1.0
                LDou_Einkommensteuer3 = 52881.0
                LDou_Einkommensteuer4 = 13469.0
                LDou_Progressionszone3 = 228.74
                LDou_Progressionszone4 = 2397.0
                LDou_Progressionszone5 = 1038.0
                LDou_Einkommensteuer34 = LDou_Einkommensteuer3 + 1.0
                LDou_Einkommensteuer5 = 250730.0 ' Spitzensteuersatz 2012
                LDou_Steuer1 = 0.42
                LDou_Einkommensteuer6 = 8172.0
                LDou_Einkommensteuer56 = LDou_Einkommensteuer5 + 1.0
                LDou_Steuer2 = 0.45
                LDou_Einkommensteuer7 = 15694.0
            Case "2013"
                LDou_Einkommensteuer = 8005.0 ' Grundfreibetrag 2013
                LDou_Einkommensteuer1 = LDou_Einkommensteuer + 1.0
                LDou_Einkommensteuer2 = 13470.0
                LDou_Progressionszone1 = 912.17
                LDou_Progressionszone2 = 1400.0
                LDou_Einkommensteuer12 = LDou_Einkommensteuer2 + 1.0
                LDou_Einkommensteuer3 = 52881.0
                LDou_Einkommensteuer4 = 13469.0
                LDou_Progressionszone3 = 228.74
                LDou_Progressionszone4 = 2397.0
                LDou_Progressionszone5 = 1038.0
                LDou_Einkommensteuer34 = LDou_Einkommensteuer3 + 1.0
                LDou_Einkommensteuer5 = 250730.0 ' Spitzensteuersatz 2013
                LDou_Steuer1 = 0.42
                LDou_Einkommensteuer6 = 8172.0
                LDou_Einkommensteuer56 = LDou_Einkommensteuer5 + 1.0
                LDou_Steuer2 = 0.45
                LDou_Einkommensteuer7 = 15694.0
            Case "2014"
                LDou_Einkommensteuer = 8354.0 ' Grundfreibetrag 2014
                LDou_Einkommensteuer1 = 8355.0
                LDou_Einkommensteuer2 = 13469.0
                LDou_Progressionszone1 = 974.58
                LDou_Progressionszone2 = 1400.0
                LDou_Einkommensteuer12 = 13470.0
                LDou_Einkommensteuer3 = 52881.0 ' Progression 2014
                LDou_Einkommensteuer4 = 13469.0 ' Progression 2014
                LDou_Progressionszone3 = 228.74
                LDou_Progressionszone4 = 2397.0
                LDou_Progressionszone5 = 971.0
                LDou_Einkommensteuer34 = 52882.0
                LDou_Einkommensteuer5 = 250730.0 ' Spitzensteuersatz 2014
                LDou_Steuer1 = 0.42
                LDou_Einkommensteuer6 = 8239.0 ' Spitzensteuersatz 2014
                LDou_Einkommensteuer56 = 250731.0
                LDou_Steuer2 = 0.45
                LDou_Einkommensteuer7 = 15761.0 ' Spitzensteuersatz 2014
            Case "2015"
                LDou_Einkommensteuer = 8472.0 ' Grundfreibetrag 2015
                LDou_Einkommensteuer1 = 8473.0
                LDou_Einkommensteuer2 = 13469.0
                LDou_Progressionszone1 = 997.6
                LDou_Progressionszone2 = 1400.0
                LDou_Einkommensteuer12 = 13470.0
                LDou_Einkommensteuer3 = 52881.0 ' Progression 2015
                LDou_Einkommensteuer4 = 13469.0 ' Progression 2015
                LDou_Progressionszone3 = 228.74
                LDou_Progressionszone4 = 2397.0
                LDou_Progressionszone5 = 948.68
                LDou_Einkommensteuer34 = 52882.0
                LDou_Einkommensteuer5 = 250730.0 ' Spitzensteuersatz 2015
                LDou_Steuer1 = 0.42
                LDou_Einkommensteuer6 = 8261.29 ' Spitzensteuersatz 2015
                LDou_Einkommensteuer56 = 250731.0
                LDou_Steuer2 = 0.45
                LDou_Einkommensteuer7 = 15783.19 ' Spitzensteuersatz 2015
            Case "2016"
                LDou_Einkommensteuer = 8652.0 ' Grundfreibetrag 2016
                LDou_Einkommensteuer1 = 8653.0
                LDou_Einkommensteuer2 = 13669.0
                LDou_Progressionszone1 = 993.62
                LDou_Progressionszone2 = 1400.0
                LDou_Einkommensteuer12 = 13670.0
                LDou_Einkommensteuer3 = 53665.0 ' Progression 2016
                LDou_Einkommensteuer4 = 13669.0 ' Progression 2016
                LDou_Progressionszone3 = 225.4
                LDou_Progressionszone4 = 2397.0
                LDou_Progressionszone5 = 952.48
                LDou_Einkommensteuer34 = 53666.0
                LDou_Einkommensteuer5 = 254446.0 ' Spitzensteuersatz 2016
                LDou_Steuer1 = 0.42
                LDou_Einkommensteuer6 = 8394.14 ' Spitzensteuersatz 2016
                LDou_Einkommensteuer56 = 254447.0
                LDou_Steuer2 = 0.45
                LDou_Einkommensteuer7 = 16027.52 ' Spitzensteuersatz 2016
            Case "2017"
                LDou_Einkommensteuer = 8820.0 ' Grundfreibetrag 2017
                LDou_Einkommensteuer1 = 8821.0
                LDou_Einkommensteuer2 = 13769.0 ' Progression 2017
                LDou_Progressionszone1 = 1007.27
                LDou_Progressionszone2 = 1400.0
                LDou_Einkommensteuer12 = 13770.0
                LDou_Einkommensteuer3 = 54057.0 ' Progression 2017
                LDou_Einkommensteuer4 = 13769.0 ' Progression 2017
                LDou_Progressionszone3 = 223.76
                LDou_Progressionszone4 = 2397.0
                LDou_Progressionszone5 = 939.57
                LDou_Einkommensteuer34 = 54058.0
                LDou_Einkommensteuer5 = 256303.0 ' Spitzensteuersatz 2017
                LDou_Steuer1 = 0.42
                LDou_Einkommensteuer6 = 8475.44 ' Spitzensteuersatz 2017
                LDou_Einkommensteuer56 = 256304.0
                LDou_Steuer2 = 0.45
                LDou_Einkommensteuer7 = 16164.53 ' Spitzensteuersatz 2017
            Case "2018"
                LDou_Einkommensteuer = 9000.0 ' Grundfreibetrag 2018
                LDou_Einkommensteuer1 = 9001.0
                LDou_Einkommensteuer2 = 13996.0 ' Progression 2018
                LDou_Progressionszone1 = 997.8
                LDou_Progressionszone2 = 1400.0
                LDou_Einkommensteuer12 = 13997.0
                LDou_Einkommensteuer3 = 54949.0 ' Progression 2018
                LDou_Einkommensteuer4 = 13996.0 ' Progression 2018
                LDou_Progressionszone3 = 220.13
                LDou_Progressionszone4 = 2397.0
                LDou_Progressionszone5 = 948.49
                LDou_Einkommensteuer34 = 54950.0
                LDou_Einkommensteuer5 = 260532.0 ' Spitzensteuersatz 2018
                LDou_Steuer1 = 0.42
                LDou_Einkommensteuer6 = 8621.75 ' Spitzensteuersatz 2018
                LDou_Einkommensteuer56 = 260533.0
                LDou_Steuer2 = 0.45
                LDou_Einkommensteuer7 = 16437.7 ' Spitzensteuersatz 2018
            Case "2019"
                LDou_Einkommensteuer = 9168.0 ' Grundfreibetrag 2019
                LDou_Einkommensteuer1 = 9169.0
                LDou_Einkommensteuer2 = 14254.0 ' Progression 2019
                LDou_Progressionszone1 = 980.14
                LDou_Progressionszone2 = 1400.0
                LDou_Einkommensteuer12 = 14255.0
                LDou_Einkommensteuer3 = 55960.0 ' Progression 2019
                LDou_Einkommensteuer4 = 14254.0 ' Progression 2019
                LDou_Progressionszone3 = 216.16
                LDou_Progressionszone4 = 2397.0
                LDou_Progressionszone5 = 965.58
                LDou_Einkommensteuer34 = 55961.0
                LDou_Einkommensteuer5 = 265326.0 ' Spitzensteuersatz 2019
                LDou_Steuer1 = 0.42
                LDou_Einkommensteuer6 = 8780.9 ' Spitzensteuersatz 2019
                LDou_Einkommensteuer56 = 265327.0
                LDou_Steuer2 = 0.45
                LDou_Einkommensteuer7 = 16740.68 ' Spitzensteuersatz 2019
            Case "2020"
                LDou_Einkommensteuer = 9408.0 ' Grundfreibetrag 2020
                LDou_Einkommensteuer1 = 9409.0
                LDou_Einkommensteuer2 = 14532.0 ' Progression 2020
                LDou_Progressionszone1 = 972.87
                LDou_Progressionszone2 = 1400.0
                LDou_Einkommensteuer12 = 14533.0
                LDou_Einkommensteuer3 = 57051.0 ' Progression 2020
                LDou_Einkommensteuer4 = 14532.0 ' Progression 2020
                LDou_Progressionszone3 = 212.02
                LDou_Progressionszone4 = 2397.0
                LDou_Progressionszone5 = 972.79
                LDou_Einkommensteuer34 = 57052.0
                LDou_Einkommensteuer5 = 270500.0 ' Spitzensteuersatz 2020
                LDou_Steuer1 = 0.42
                LDou_Einkommensteuer6 = 8963.74 ' Spitzensteuersatz 2020
                LDou_Einkommensteuer56 = 270501.0
                LDou_Steuer2 = 0.45
                LDou_Einkommensteuer7 = 17078.74 ' Spitzensteuersatz 2020
            Case "2021"
                LDou_Einkommensteuer = 9744.0 ' Grundfreibetrag 2021
                LDou_Einkommensteuer1 = 9745.0
                LDou_Einkommensteuer2 = 14753.0 ' Progression 2021
                LDou_Progressionszone1 = 995.21
                LDou_Progressionszone2 = 1400.0
                LDou_Einkommensteuer12 = 14754.0
                LDou_Einkommensteuer3 = 57918.0 ' Progression 2021
                LDou_Einkommensteuer4 = 14753.0 ' Progression 2021
                LDou_Progressionszone3 = 208.85
                LDou_Progressionszone4 = 2397.0
                LDou_Progressionszone5 = 950.96
                LDou_Einkommensteuer34 = 57919.0
                LDou_Einkommensteuer5 = 274612.0 ' Spitzensteuersatz 2021
                LDou_Steuer1 = 0.42
                LDou_Einkommensteuer6 = 9136.63 ' Spitzensteuersatz 2021
                LDou_Einkommensteuer56 = 274613.0
                LDou_Steuer2 = 0.45
                LDou_Einkommensteuer7 = 17374.99 ' Spitzensteuersatz 2021
            Case "2022"
                LDou_Einkommensteuer = 10347.0 ' Grundfreibetrag 2022
                LDou_Einkommensteuer1 = 10348.0
                LDou_Einkommensteuer2 = 14926.0 ' Progression 2022
                LDou_Progressionszone1 = 1088.67
                LDou_Progressionszone2 = 1400.0
                LDou_Einkommensteuer12 = 14927.0
                LDou_Einkommensteuer3 = 58596.0 ' Progression 2022
                LDou_Einkommensteuer4 = 14926.0 ' Progression 2022
                LDou_Progressionszone3 = 206.43
                LDou_Progressionszone4 = 2397.0
                LDou_Progressionszone5 = 869.32
                LDou_Einkommensteuer34 = 58597.0
                LDou_Einkommensteuer5 = 277825.0 ' Spitzensteuersatz 2022
                LDou_Steuer1 = 0.42
                LDou_Einkommensteuer6 = 9336.45 ' Spitzensteuersatz 2022
                LDou_Einkommensteuer56 = 277826.0
                LDou_Steuer2 = 0.45
                LDou_Einkommensteuer7 = 17671.2 ' Spitzensteuersatz 2022
            Case "2023"
                LDou_Einkommensteuer = 10908.0 ' Grundfreibetrag 2023
                LDou_Einkommensteuer1 = 10909.0
                LDou_Einkommensteuer2 = 15999.0 ' Progression 2023
                LDou_Progressionszone1 = 979.18
                LDou_Progressionszone2 = 1400.0
                LDou_Einkommensteuer12 = 16000.0
                LDou_Einkommensteuer3 = 62809.0 ' Progression 2023
                LDou_Einkommensteuer4 = 15999.0 ' Progression 2023
                LDou_Progressionszone3 = 192.59
                LDou_Progressionszone4 = 2397.0
                LDou_Progressionszone5 = 966.53
                LDou_Einkommensteuer34 = 62810.0
                LDou_Einkommensteuer5 = 277825.0 ' Spitzensteuersatz 2023
                LDou_Steuer1 = 0.42
                LDou_Einkommensteuer6 = 9972.98 ' Spitzensteuersatz 2023
                LDou_Einkommensteuer56 = 277826.0
                LDou_Steuer2 = 0.45
                LDou_Einkommensteuer7 = 18307.73 ' Spitzensteuersatz 2023
            Case "2024"
                LDou_Einkommensteuer = 11604.0 ' Grundfreibetrag 2024
                LDou_Einkommensteuer1 = 11605.0
                LDou_Einkommensteuer2 = 17005.0 ' Progression 2024
                LDou_Progressionszone1 = 922.98
                LDou_Progressionszone2 = 1400.0
                LDou_Einkommensteuer12 = 17006.0
                LDou_Einkommensteuer3 = 66760.0 ' Progression 2024
                LDou_Einkommensteuer4 = 17005.0 ' Progression 2024
                LDou_Progressionszone3 = 181.19
                LDou_Progressionszone4 = 2397.0
                LDou_Progressionszone5 = 1025.38
                LDou_Einkommensteuer34 = 66761.0
                LDou_Einkommensteuer5 = 277825.0 ' Spitzensteuersatz 2024
                LDou_Steuer1 = 0.42
                LDou_Einkommensteuer6 = 10602.13 ' Spitzensteuersatz 2024
                LDou_Einkommensteuer56 = 277826.0
                LDou_Steuer2 = 0.45
                LDou_Einkommensteuer7 = 18936.88 ' Spitzensteuersatz 2024
        End Select

        ' Bounds are whole euros joined by +1. A fractional value between one upper bound and the
        ' next lower bound, for example 11604.50 in 2024, matches no branch and leaves 0.
        If LDou_ZuVersteuerndesEinkommen < LDou_Einkommensteuer Then
            ' Grundfreibetrag
            EinkommensSteuer_Betrag = 0
        ElseIf LDou_ZuVersteuerndesEinkommen >= LDou_Einkommensteuer1 AndAlso LDou_ZuVersteuerndesEinkommen <= LDou_Einkommensteuer2 Then
            ' 1. Progressionszone
            Dim LDou_y As Double = (LDou_Einkommen - LDou_Einkommensteuer) / 10000
            ' 2024 example: 15,000 gives y = 0.3396 and (922.98 × 0.3396 + 1400) × 0.3396 ≈
            ' 581.89.
            EinkommensSteuer_Betrag = (LDou_Progressionszone1 * LDou_y + LDou_Progressionszone2) * LDou_y
        ElseIf LDou_ZuVersteuerndesEinkommen >= LDou_Einkommensteuer12 AndAlso LDou_ZuVersteuerndesEinkommen <= LDou_Einkommensteuer3 Then
            ' 2. Progressionszone
            Dim LDou_z As Double = (LDou_Einkommen - LDou_Einkommensteuer4) / 10000
            EinkommensSteuer_Betrag = (LDou_Progressionszone3 * LDou_z + LDou_Progressionszone4) * LDou_z + LDou_Progressionszone5
        ElseIf LDou_ZuVersteuerndesEinkommen >= LDou_Einkommensteuer34 AndAlso LDou_ZuVersteuerndesEinkommen <= LDou_Einkommensteuer5 Then
            ' Spitzensteuersatz 42 %
            EinkommensSteuer_Betrag = LDou_Steuer1 * LDou_Einkommen - LDou_Einkommensteuer6
        ElseIf LDou_ZuVersteuerndesEinkommen >= LDou_Einkommensteuer56 Then
            ' Spitzensteuersatz 45 %
            EinkommensSteuer_Betrag = LDou_Steuer2 * LDou_Einkommen - LDou_Einkommensteuer7
        End If

        ' A value of 1 leaves the amount unchanged. A value of 0 gives Infinity, or NaN when the
        ' amount is 0.
        EinkommensSteuer_Betrag /= LDou_Splitting
    End Function

    ''' <summary>
    ''' Up to 2020 the surcharge is 5.5 % of the whole amount. From 2021 it is 5.5 % of the part
    ''' above the allowance. Example for 2024, type 1: (20,000 − 18,130) × 0.055 = 102.85. The
    ''' difference is floored at 0, so an amount below the allowance gives 0. Any
    ''' other year returns 0.
    ''' </summary>
    Public Function Solidaritaetszuschlag_Betrag(ByVal LDou_Einkommen As Double, ByVal LStr_Berechnungsjahr As String, ByVal LInt_Art As Integer) As Double
        'Einkommen = Zu versteuerndes Einkommen 
        Solidaritaetszuschlag_Betrag = 0
        Const LDou_Solidaritaetszuschlaginprozent As Double = 0.055
        Dim LDou_SoliFreibetrag As Double

        LDou_SoliFreibetrag = Solidaritaetszuschlag_Freibetrag(LStr_Berechnungsjahr, LInt_Art)

        Select Case LStr_Berechnungsjahr
            Case "2005", "2006", "2007", "2008", "2009", "2010", "2011", "2012", "2013", "2014", "2015", "2016", "2017", "2018", "2019", "2020"
                Solidaritaetszuschlag_Betrag = LDou_Einkommen * LDou_Solidaritaetszuschlaginprozent
            Case "2021", "2022", "2023", "2024"
                Solidaritaetszuschlag_Betrag = Math.Max(LDou_Einkommen - LDou_SoliFreibetrag, 0) * LDou_Solidaritaetszuschlaginprozent
        End Select

    End Function

    ''' <summary>
    ''' Type 2 is exactly twice type 1 in every listed year. Any other type or year returns 0.
    ''' </summary>
    Public Function Solidaritaetszuschlag_Freibetrag(ByVal LStr_Berechnungsjahr As String, ByVal LInt_Art As Integer) As Double
        Solidaritaetszuschlag_Freibetrag = 0
        Select Case LInt_Art
            Case 1

                Select Case LStr_Berechnungsjahr
                    Case "2021"
                        Solidaritaetszuschlag_Freibetrag = 16956
                    Case "2022"
                        Solidaritaetszuschlag_Freibetrag = 16956
                    Case "2023"
                        Solidaritaetszuschlag_Freibetrag = 17543
                    Case "2024"
                        Solidaritaetszuschlag_Freibetrag = 18130
                    Case Else
                        Solidaritaetszuschlag_Freibetrag = 0 'neutral setzen
                End Select

            Case 2

                Select Case LStr_Berechnungsjahr
                    Case "2021"
                        Solidaritaetszuschlag_Freibetrag = 33912
                    Case "2022"
                        Solidaritaetszuschlag_Freibetrag = 33912
                    Case "2023"
                        Solidaritaetszuschlag_Freibetrag = 35086
                    Case "2024"
                        Solidaritaetszuschlag_Freibetrag = 36260
                    Case Else
                        Solidaritaetszuschlag_Freibetrag = 0 'neutral setzen
                End Select

        End Select

    End Function

    ''' <summary>
    ''' For 2005 to 2022, the tax is 25 % of the whole capital gains when LDou_Einkommen is at most
    ''' 9000 and the gains reach 802. The limit works as a cliff: 801.99 gives 0, while 802 gives
    ''' 200.50.
    ''' </summary>
    Public Function Kapitalertragssteuer_Betrag(ByVal LDou_Kapitalertraege As Double, ByVal LDou_Einkommen As Double, LStr_Berechnungsjahr As String) As Double
        Dim LDou_KapESt_Freigrenze As Double
        Kapitalertragssteuer_Betrag = 0.0
        Dim LDou_KESt_Satz As Double = 1
        Dim LDou_Kessfreigrenze As Double = 801
        Select Case LStr_Berechnungsjahr    'Kapitalertragsteuer: Steuersatz sowie die Freibeträge
            Case "2005", "2006", "2007", "2008", "2009", "2010", "2011", "2012", "2013", "2014", "2015", "2016", "2017", "2018", "2019", "2020", "2021", "2022"
                LDou_KESt_Satz = 0.25
                LDou_Kessfreigrenze = 802
                LDou_KapESt_Freigrenze = 9000
        End Select
        If LDou_KapESt_Freigrenze >= LDou_Einkommen Then
            If LDou_Kapitalertraege >= LDou_Kessfreigrenze Then
                Kapitalertragssteuer_Betrag = LDou_Kapitalertraege * LDou_KESt_Satz
            End If
        End If
    End Function
    ''' <summary>
    ''' A flat 25 % of the gains for the listed years, with no allowance or income test. Any other
    ''' year returns 0.
    ''' </summary>
    Public Function Kapitalertragssteuer_Betrag(ByVal LDou_Kapitalertraege As Double, LStr_Berechnungsjahr As String) As Double
        Kapitalertragssteuer_Betrag = 0.0
        Dim LDou_KESt_Satz As Double = 1

        Select Case LStr_Berechnungsjahr
            Case "2005", "2006", "2007", "2008", "2009", "2010", "2011", "2012", "2013", "2014", "2015", "2016", "2017", "2018", "2019", "2020", "2021", "2022", "2023", "2024"
                LDou_KESt_Satz = 0.25
                Kapitalertragssteuer_Betrag = LDou_Kapitalertraege * LDou_KESt_Satz
        End Select
    End Function

    Public Function Kapitalertragssteuer32d_Betrag(ByVal LDou_Kapitalertraege As Double, ByVal LDou_Einkommen As Double, LStr_Berechnungsjahr As String) As Double
    End Function

#End Region

#Region "Kirchensteuer"
    ''' <summary>
    ''' The rate is in percent: 8 for Baden-Württemberg and Bayern, 9 elsewhere. A state text
    ''' without a label leaves 0. Names are compared exactly. Example: 2,000 × 9 / 100 = 180.
    ''' </summary>
    Public Function Kirchensteuer_Betrag(ByVal LDou_Einkommen As Double, ByVal LStr_Bundesland As String, ByVal LStr_Religion As String) As Double
        Kirchensteuer_Betrag = 0
        Dim LDou_ksp As Double = 0

        If LStr_Religion <> "keine" Then
            Select Case LStr_Bundesland
                Case "Baden-Württemberg"
                    LDou_ksp = 8.0
                Case "Bayern"
                    LDou_ksp = 8.0
                Case "Berlin"
                    LDou_ksp = 9.0
                Case "Brandenburg"
                    LDou_ksp = 9.0
                Case "Bremen"
                    LDou_ksp = 9.0
                Case "Hamburg"
                    LDou_ksp = 9.0
                Case "Hessen"
                    LDou_ksp = 9.0
                Case "Mecklenburg-Vorpommern"
                    LDou_ksp = 9.0
                Case "Niedersachsen"
                    LDou_ksp = 9.0
                Case "Nordrhein-Westfalen"
                    LDou_ksp = 9.0
                Case "Rheinland-Pfalz"
                    LDou_ksp = 9.0
                Case "Saarland"
                    LDou_ksp = 9.0
                Case "Sachsen"
                    LDou_ksp = 9.0
                Case "Sachsen-Anhalt"
                    LDou_ksp = 9.0
                Case "Schleswig-Holstein"
                    LDou_ksp = 9.0
                Case "Thüringen"
                    LDou_ksp = 9.0
            End Select
            Kirchensteuer_Betrag = LDou_Einkommen * LDou_ksp / 100
        End If
    End Function
#End Region

#Region "ESt"
    ''' <summary>
    ''' Classes below 5 use the basic tariff, and 5 and above use the class 5/6 routine. The tax is
    ''' left in MDou_Result.
    ''' </summary>
    Public Sub ESt(ByVal LDou_X As Double, ByVal LInt_stkl As Integer)
        If LInt_stkl < 5 Then
            Uptab05(LDou_X)
        Else
            Mst5_6(LDou_X)
        End If
    End Sub
#End Region


#Region "Uptab05"
    ''' <summary>
    ''' A single fixed tariff that takes no year. The ranges overlap for 12739 &lt; X &lt; 12740,
    ''' where the first branch wins. X at or below 7664 gives 0. The result is cut to whole euros.
    ''' Example: X = 10,000 gives y = 0.2336 and a tax of 398.
    ''' </summary>
    Public Sub Uptab05(ByVal LDou_X As Double)
        '--------------------------------------------------------------------------------
        ' Einkommensteuertarif
        ' WENN  7664 < X < 12740 ==> ST = (883.74*y + 1500)*y
        ' WENN 12739 < X < 52152 ==> ST = (228.74*z + 2397)*z + 989
        ' WENN X > 52151         ==> ST = 0.42*X - 7914
        ' mit:
        ' y = (X - 7664) / 10000
        ' z = (X - 12739) / 10000
        '--------------------------------------------------------------------------------
        Dim LDou_y As Double = (LDou_X - 7664) / 10000
        Dim LDou_z As Double = (LDou_X - 12739) / 10000

        MDou_Result = 0
        If LDou_X > 7664 And LDou_X < 12740 Then
            MDou_Result = (883.74 * LDou_y + 1500.0) * LDou_y
        ElseIf LDou_X > 12739 And LDou_X < 52152 Then
            MDou_Result = (228.74 * LDou_z + 2397.0) * LDou_z + 989.0
        ElseIf LDou_X > 52151 Then
            MDou_Result = 0.42 * LDou_X - 7914.0
        End If

        MDou_Result = Int(MDou_Result)
    End Sub
#End Region


#Region "MST5_6"
    ''' <summary>
    ''' The result is the smaller of two values, left in MDou_Result. The first is the up5_6 value
    ''' at min(X, 25,812) plus 42 % of X above 25,812. The second is the up5_6 value at 9,144 plus
    ''' 42 % of X above 9,144.
    ''' </summary>
    Public Sub Mst5_6(ByVal LDou_X As Double)
        ' Unterprogramm Mst5_6 (Steuerklassen 5 und 6)
        Dim LDou_Wert As Double = LDou_X
        Dim LDou_Uptab1 As Double
        Dim LDou_Uptab2 As Double
        Dim LDou_In44 As Double

        If LDou_Wert > 25812 Then
            LDou_In44 = 25812.0
            up5_6(LDou_In44)
        Else
            LDou_In44 = LDou_Wert
            up5_6(LDou_In44)
        End If

        ' Saved before MathMax, which overwrites MDou_Result.
        LDou_Uptab1 = MDou_Result

        MathMax(0, (LDou_Wert - 25812.0) * 0.42)

        LDou_Uptab1 += MDou_Result

        LDou_In44 = 9144.0
        up5_6(LDou_In44)

        LDou_Uptab2 = MDou_Result

        MathMax(0, (LDou_Wert - 9144.0) * 0.42)

        MathMin(LDou_Uptab1, LDou_Uptab2 + MDou_Result)
    End Sub
#End Region

#Region "up5_6"
    ''' <summary>
    ''' Example with zx = 10,000: tariff(12,500) = 932 and tariff(7,500) = 0, so the result is
    ''' max(1,500, 1,864) = 1,864.
    ''' </summary>
    Public Sub up5_6(ByVal LDou_zx As Double)
        'st = max(int(0.15zx), 2*(uptab(1.25zx) – uptab(0.75zx)))
        Dim LDou_In44 As Double = LDou_zx * 1.25
        Uptab05(LDou_In44)
        Dim LDou_Uptab1 As Double = MDou_Result

        LDou_In44 = LDou_zx * 0.75
        Uptab05(LDou_In44)
        Dim LDou_Uptab2 As Double = MDou_Result

        MathMax(Int(LDou_zx * 0.15), 2 * (LDou_Uptab1 - LDou_Uptab2))
    End Sub
#End Region

#Region "minijob"
    ''' <summary>
    ''' Applies only to an annual gross below 9601 and classes below 6; otherwise the base is 0.
    ''' Above 4800 the base is 2 × p − x, where p = 0.5952 × 4800 + 1.4048 × (x − 4800). Example: x
    ''' = 6000 gives p = 4542.72 and a base of 3085.44.
    ''' </summary>
    Public Sub minijob(ByVal LDou_jzre4brutto As Double, ByVal LInt_stkl As Integer)

        If LDou_jzre4brutto < 9601 And LInt_stkl < 6 Then

            Dim LDou_Primtaetz3 As Double = 0.5952
            Dim LDou_primValue As Double
            LDou_primValue = LDou_Primtaetz3 * 4800.0 + (2 - LDou_Primtaetz3) * (LDou_jzre4brutto - 4800.0)

            If LDou_jzre4brutto > 4800 Then
                Dim LDou_integerC As Double
                LDou_integerC = LDou_jzre4brutto - LDou_primValue
                MDou_Result = LDou_primValue - LDou_integerC
            Else
                MDou_Result = 0
            End If

        Else
            MDou_Result = 0
        End If
    End Sub
#End Region

#Region "mvsp"
    ''' <summary>
    ''' Computes the annual deduction applied before the tariff. It is a capped share of the wage,
    ''' raised to the rounded-up svpr + pvz when that is larger, plus a fixed amount per class.
    ''' LInt_kztab scales the caps for splitting.
    ''' </summary>
    Public Sub mvsp(ByVal LDou_jzre4 As Double, ByVal LDou_jzre4brutto As Double, ByVal LInt_kztab As Integer, ByVal LBoo_LohnsteuerTabelle As Boolean, ByVal LInt_stkl As Integer, ByVal zkf As Double, ByVal LInt_re4lzz As Integer,
            ByVal LDou_Versorgungsbezuege As Double)
        Dim LDou_izrogehau As Double
        Dim LDou_vswguvehn As Double
        Dim LDou_vswguba As Double
        Dim LDou_vsw As Double
        Dim LDou_pvz As Double
        Dim LDou_svpr2 As Double
        Dim LDou_svpr As Double
        Dim LDou_stkl As Double
        Dim LDou_zkf As Double = zkf
        Dim LDou_svs As Double
        Dim LDou_Regionalkorrektur() As Double = {3068.0, 1334.0, 667.0, 1134.0}

        ' Starts at 20 % of the wage; each branch below can only lower it.
        LDou_izrogehau = 0.2 * LDou_jzre4

        ' Without the table flag there are three tiers, each capped per splitting share at 3068,
        ' 1334 and 667. The third tier is limited to half of what remains. The sum never exceeds
        ' the 20 % start.
        If Not LBoo_LohnsteuerTabelle Then
            MathMax(0, LInt_kztab * LDou_Regionalkorrektur(0) - 0.16 * LDou_jzre4)
            LDou_vswguvehn = MDou_Result
            MathMin(LInt_kztab * LDou_Regionalkorrektur(1), LDou_izrogehau - LDou_vswguvehn)
            LDou_vswguba = MDou_Result
            MathMin(LInt_kztab * LDou_Regionalkorrektur(2), (LDou_izrogehau - LDou_vswguvehn - LDou_vswguba) / 2)
            LDou_vsw = MDou_Result
            MathMin(LDou_izrogehau, LDou_vswguvehn + LDou_vswguba + LDou_vsw)
            LDou_izrogehau = MDou_Result
        Else
            ' With the table flag the amount is min(20 % of wage, 1134 × LInt_kztab).
            MathMin(LDou_izrogehau, LDou_Regionalkorrektur(3) * LInt_kztab)
            LDou_izrogehau = MDou_Result
        End If

        LDou_izrogehau = Int(LDou_izrogehau)

        If LDou_izrogehau > 0 Then
            If LDou_jzre4 * 0.11 < 1500 * LInt_kztab Then
                LDou_pvz = LDou_jzre4 * 0.11
            Else
                LDou_pvz = 1500 * LInt_kztab
            End If
            MathMin(62400.0, LDou_jzre4)
            LDou_svpr2 = MDou_Result
            LDou_svpr = LDou_svpr2 * 1.95 / 100

            If LBoo_LohnsteuerTabelle Then
                LDou_svpr = 0
            End If

            ' Example with the table flag, wage 30,000 and kztab 1: min(6,000, 1,134) = 1,134, pvz
            ' = min(3,300, 1,500) = 1,500 and svpr = 0. Since 1,500 > 1,134, the amount becomes
            ' 1,500. Adding 0.99 rounds a fractional sum up, except for fractions below 0.01.
            If Int(LDou_svpr + LDou_pvz) > LDou_izrogehau Then
                LDou_izrogehau = Int(LDou_svpr + LDou_pvz + 0.99)
            End If
        Else
            LDou_pvz = 0
            LDou_svpr = 0
            LDou_izrogehau = 0
        End If

        ' LInt_stkl indexes a 7-element table, so classes must be 0 to 6; any other value throws
        ' IndexOutOfRangeException. The first table applies when the pension amount times
        ' LInt_re4lzz reaches the gross.
        If LDou_Versorgungsbezuege * LInt_re4lzz >= LDou_jzre4brutto Then
            Dim aaa() As Double = {0.0, 36.0, 1344.0, 72.0, 36.0, 0.0, 0.0}
            LDou_stkl = aaa(LInt_stkl)
        Else
            Dim aaa() As Double = {0.0, 956.0, 2264.0, 992.0, 956.0, 920.0, 0.0}
            LDou_stkl = aaa(LInt_stkl)
        End If

        If LInt_stkl < 4 Then
            LDou_svs = LDou_zkf * 5808 / LInt_kztab
        Else
            LDou_svs = LDou_zkf * 2904
        End If

        MDou_Result = LDou_izrogehau + LDou_stkl + LDou_svs * LInt_kztab
        ' Classes 5 and 6 get only the class amount, which drops the capped share computed above.
        If LInt_stkl > 4 Then
            MDou_Result = LDou_stkl
        End If
    End Sub

#End Region

#Region "Sozberech"
    ''' <summary>
    ''' Computes halves of four shares. Indexes 0 (19.5 %) and 3 (6.5 %) use the gross capped at
    ''' 52,800 (east) or 62,400. Index 1 (the LDou_kv rate) and index 2 (the extra rate) use the
    ''' gross capped at 42,300. LDou_kv is a fraction such as 0.146. Example, west, 50,000, kv
    ''' 0.146: 4,875, 3,087.90, 359.55 and 1,625.
    ''' </summary>
    Public Sub Sozberech(ByVal LDou_jzre4brutto As Double, ByVal LBoo_ost As Boolean, ByVal LDou_kv As Double, ByVal LBoo_Sachsen As Boolean, ByVal LBoo_kinderlos As Boolean)
        Dim LDou_rvbeitr As Double
        Dim LDou_rvbbg As Double
        Dim LDou_rvzge As Double
        Dim LDou_avpr As Double
        Dim LDou_avzge As Double
        Dim LDou_pvz_kinderlos As Double

        MathMin(42300, LDou_jzre4brutto)

        LDou_rvbeitr = MDou_Result

        If LBoo_ost Then
            LDou_rvbbg = 52800
        Else
            LDou_rvbbg = 62400
        End If
        MathMin(LDou_rvbbg, LDou_jzre4brutto)

        LDou_rvzge = MDou_Result

        LDou_avpr = 0.195
        LDou_avzge = 0.065
        ' The Sachsen flag below replaces this rate, so it must come before the kinderlos
        ' addition, which adds to it. With both flags the rate is 0.032.
        LDou_pvz_kinderlos = 0.017

        '---------------------------------------------------------------
        If LBoo_Sachsen Then
            LDou_pvz_kinderlos = 0.017 + 0.01
        End If
        If LBoo_kinderlos Then
            LDou_pvz_kinderlos = LDou_pvz_kinderlos + 0.005
        End If
        '---------------------------------------------------------------
        If LDou_kv = 0 Then
            ' Without a health rate no extra rate is charged either, whatever the flags.
            LDou_pvz_kinderlos = 0
        End If
        '-------------------------------------------------------------------
        MDou_sozresult(0) = LDou_rvzge * LDou_avpr / 2
        MDou_sozresult(1) = LDou_rvbeitr * LDou_kv / 2
        MDou_sozresult(2) = LDou_rvbeitr * LDou_pvz_kinderlos / 2
        MDou_sozresult(3) = LDou_rvzge * LDou_avzge / 2
    End Sub

#End Region


#Region "Steuerberechnung"
    ''' <summary>
    ''' Runs the annual pipeline on the scaled wage in this order: deduction via mvsp, pension
    ''' deductions, tariff per splitting share, then surcharge and church tax. Social shares follow
    ''' unless the table flag is set. Results land in MDou_stresult and MDou_sozresult.
    ''' </summary>
    Public Sub Steuerberechnung(ByVal LDou_jzre4 As Double, ByVal LInt_kztab As Integer, ByVal LBoo_LohnsteuerTabelle As Boolean, ByVal LInt_stkl As Integer, ByVal LDou_Kinderfreibetrag As Double, ByVal LDou_jzre4brutto As Double,
                                ByVal LBoo_Ostdeutschland As Boolean, ByVal LDou_Krankenversicherung As Double, ByVal LDou_Kirchensteuer As Double, ByVal LInt_re4lzz As Integer,
                                ByVal LInt_AnzahlMonate_Versorgungsbezug As Integer, ByVal LDou_Versorgungsbezug As Double, ByVal LDou_LohnsteuerFreibetrag As Double, ByVal LBoo_Sachsen As Boolean, ByVal LBoo_kinderlos As Boolean)

        ' mvsp is called twice, once with 0 and once with the child allowance. Each result is
        ' copied at once because the next call overwrites MDou_Result. The first result feeds the
        ' wage tax; the second feeds the surcharge and church tax.
        mvsp(LDou_jzre4, LDou_jzre4brutto, LInt_kztab, LBoo_LohnsteuerTabelle, LInt_stkl, 0, LInt_re4lzz, LDou_Versorgungsbezug)
        Dim zre2 As Double = MDou_Result
        mvsp(LDou_jzre4, LDou_jzre4brutto, LInt_kztab, LBoo_LohnsteuerTabelle, LInt_stkl, LDou_Kinderfreibetrag, LInt_re4lzz, LDou_Versorgungsbezug)
        Dim jparke7 As Double = MDou_Result

        Dim idamper As Double = 0
        Dim zvbez As Double = 0

        ' The pension deduction is 75 per pension month. It is capped at what remains of the
        ' pension after MDou_vfb and the flat 102, which applies to classes below 6.
        If LDou_Versorgungsbezug > 0 Then
            If LInt_stkl < 6 Then
                zvbez = 102
            End If
            idamper = 75 * LInt_AnzahlMonate_Versorgungsbezug
            If LDou_Versorgungsbezug - MDou_vfb - zvbez < idamper Then
                idamper = LDou_Versorgungsbezug - MDou_vfb - zvbez
            End If
        End If
        ' The allowance is cut to cents before it is subtracted.
        LDou_LohnsteuerFreibetrag = Int(LDou_LohnsteuerFreibetrag * 100) / 100

        ' The taxable amount is computed per splitting share, cut to whole euros, and the tax is
        ' multiplied back. Example: 40,000 less a 5,000 deduction with kztab 2 taxes 17,500 and
        ' doubles the result.
        Dim zx5 As Double = Int((LDou_jzre4 - zre2 - idamper - zvbez - LDou_LohnsteuerFreibetrag) / LInt_kztab)
        ESt(zx5, LInt_stkl)
        Dim lstjahrtxt As Double = Int(MDou_Result * 100 * LInt_kztab) / 100

        MDou_stresult(0) = lstjahrtxt

        zx5 = Int((LDou_jzre4 - jparke7 - idamper - zvbez - LDou_LohnsteuerFreibetrag) / LInt_kztab)
        ESt(zx5, LInt_stkl)
        Dim lstjahrpark As Double = Int(MDou_Result) * LInt_kztab

        ' The surcharge is the smaller of 5.5 % of the tax and 20 % of the tax above 972 per
        ' share. It is never below 0 and is cut to cents. Examples with kztab 1: a tax of 5,000
        ' gives 275, 1,000 gives 5.60 and 900 gives 0.
        MathMin(0.055 * lstjahrpark, (lstjahrpark - 972 * LInt_kztab) * 0.2)
        MathMax(MDou_Result, 0)

        Dim soli1 As Double = Int(MDou_Result * 100) / 100
        MDou_stresult(1) = soli1
        ' LDou_Kirchensteuer is a percentage, so a tax of 5,000 at 9 gives 450.00, cut to cents.
        Dim solcheck As Double = Int(lstjahrpark * LDou_Kirchensteuer) / 100
        MDou_stresult(2) = solcheck

        If Not LBoo_LohnsteuerTabelle Then
            Sozberech(LDou_jzre4brutto, LBoo_Ostdeutschland, LDou_Krankenversicherung, LBoo_Sachsen, LBoo_kinderlos)
        Else
            MDou_sozresult(0) = 0
            MDou_sozresult(1) = 0
            MDou_sozresult(2) = 0
            MDou_sozresult(3) = 0
        End If

    End Sub
#End Region

#Region "MathHelfer"
    ''' <summary>
    ''' Ties return the second value. The result only goes to MDou_Result.
    ''' </summary>
    Public Sub MathMax(ByVal LDou_value1 As Double, ByVal LDou_value2 As Double)
        If LDou_value1 > LDou_value2 Then
            MDou_Result = LDou_value1
        Else
            MDou_Result = LDou_value2
        End If

    End Sub
    Public Sub MathMin(ByVal LDou_value1 As Double, ByVal LDou_value2 As Double)
        If LDou_value1 < LDou_value2 Then
            MDou_Result = LDou_value1
        Else
            MDou_Result = LDou_value2
        End If

    End Sub
#End Region

#Region "Freibeträge"
    ' -----------------------------------------------------------------
    ' ----------------- Pauschbeträge/Freibeträge -------------------
    Public Sub Freibetraege(ByVal LDou_jzre4 As Double, ByVal LInt_re4lzz As Integer, ByVal LBoo_alt As Boolean, ByVal LDou_vbez As Double, ByVal LInt_AnzahlMonate_Versorgungsbezug As Integer, ByVal LDou_LohnsteuerFreibetrag As Double, ByVal LInt_stkl As Integer)
        Dim LInt_Altersentlastungsbetrag As Integer = 0
        Dim LDou_Versorgungsbezug_Jahr As Double
        Dim LDou_Versorgungsfreibetrag As Double = 0

        If LDou_vbez > 0 Then
            LDou_Versorgungsbezug_Jahr = LDou_vbez * LInt_re4lzz

            MathMin(0.4 * LDou_Versorgungsbezug_Jahr, 3000)
            LDou_Versorgungsfreibetrag = MDou_Result

        End If

        If LBoo_alt Then

            ' The age relief is 40 % of the wage without pension, at most 1,900. The pension part
            ' is 0 when there is no pension. CInt rounds to the nearest integer, and .5 to even.
            ' Example: 30,000 with no pension gives 1,900 and a result of 28,100.
            MathMin(0.4 * (LDou_jzre4 - LDou_Versorgungsbezug_Jahr), 1900)
            LInt_Altersentlastungsbetrag = CInt(MDou_Result)
        End If

        MDou_Result = LDou_jzre4 - LInt_Altersentlastungsbetrag - LDou_Versorgungsfreibetrag
    End Sub

#End Region

#Region "Programmteil Berechnung"
    Public Sub EinkommensSteuerBerechnung_aufrufen()
        EinkommensSteuer_Berechnung.Show()
        Vordergrund(EinkommensSteuer_Berechnung, HelperModul.VordergrundArt.BringToFront)       ' Anzeige im Vordergrund
        Hauptmenue_MDIForm_Refresh()
    End Sub

#End Region


#Region "Userfors: Einkommenssteuertexte"
    ''' <summary>
    ''' Reads Steuer\Steuerarten.csv relative to the current working directory. Every line is read
    ''' as a record. Quotes are stripped before splitting on ";", so a quoted semicolon still
    ''' splits. A line with fewer than four fields throws, and the catch returns the rows read so
    ''' far. A missing file gives an empty list.
    ''' </summary>
    Public Function Einkommenssteuertexte() As List(Of FIMANSteuerarten)
        Dim LLis_Steuerarten As New List(Of FIMANSteuerarten)
        Dim SR As System.IO.StreamReader = Nothing

        Try
            Dim LStr_datei As String = System.IO.Path.Combine("Steuer", "Steuerarten.csv")

            If My.Computer.FileSystem.FileExists(LStr_datei) Then
                ' The shipped file is UTF-8, read as such whatever the system's code page or locale.
                SR = New System.IO.StreamReader(LStr_datei, System.Text.Encoding.UTF8)

                Dim LStr_Zeile As String = String.Empty

                While Not SR.EndOfStream()
                    LStr_Zeile = SR.ReadLine().Replace(Chr(34), "")
                    Dim LArr_Zeile() As String = LStr_Zeile.Split(";"c)
                    Dim LStr_SteuerArten As New FIMANSteuerarten
                    LStr_SteuerArten.Steuertext = Help.HTML_Wandler(LArr_Zeile(0)).Trim()
                    LStr_SteuerArten.Steuerpflichtiger = Help.ConvertToBoolean(Help.HTML_Wandler(LArr_Zeile(1)))
                    LStr_SteuerArten.Ehegatte = Help.ConvertToBoolean(Help.HTML_Wandler(LArr_Zeile(2)))
                    LStr_SteuerArten.Art = Helper.ConvertToInteger(Help.HTML_Wandler(LArr_Zeile(3)))
                    LLis_Steuerarten.Add(LStr_SteuerArten)
                End While
            Else
                Info_Zeile("ERROR", "Die Datei Steuerarten.csv fehlt und daher können keine Steuerarten erkannt werden.", "", False)
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Steuern_Modul:Einkommenssteuertexte", ex, ex.Message, True, True, False)
        Finally
            If SR IsNot Nothing Then SR.Close()
        End Try

        Return LLis_Steuerarten

    End Function
#End Region

End Module
