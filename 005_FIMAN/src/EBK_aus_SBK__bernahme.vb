''' <summary>
''' Wizard panels shown one at a time by toggling Visible: Picture3 start, Picture4 client and year,
''' Picture1 review of the loaded balances, and Picture2 finish and post.
''' </summary>
Public Class EBK_aus_SBK_Übernahme
    Private MInt_Anzeige As Integer
    Const CInt_Jahr_Max As Integer = 50
    Private MInt_NR As Integer
    Private SAVE As Integer
    Private MInt_aendern As Integer
    Private MStr_Jahre(CInt_Jahr_Max) As String
    Private MInt_Jahr_Anzahl As Integer
    Private MBoo_Berechnung_laeuft As Boolean = False
    Private Sub EBK_aus_SBK_Übernahme_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Texte_anzeigen_EBK_aus_SBK_Übernahme()
        Opacity = FIMAN.FIMANFarben.Opacity_auslesen
        mandant_list(FIMAN.FIMANMandant.GInt_Mandanten_NR)
        Mandanten_auflisten(FIMAN.FIMANMandant.GInt_Mandanten_NR)
        Text5.Text = ""
        Text5.Text = Format(Now, "yyyy")
    End Sub
    ''' <summary>
    ''' Going back from the review panel returns to the start panel, not to the client panel.
    ''' </summary>
    Private Sub Command3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnZurueck.Click
        Picture1.Visible = False
        Picture3.Visible = True
    End Sub
    Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnWeiter.Click
        Picture1.Visible = False
        Picture2.Visible = True
    End Sub
    Public Sub Texte_anzeigen_EBK_aus_SBK_Übernahme()
        Bezeichnung5.Text = "Beleg"
        Bezeichnung6.Text = "Datum"
    End Sub

    Public Sub Hilfe_Assistent()
        Dim Assistent As New AssistentAllgemein
        Assistent.ModulName = "Assistent für 'EBK aus SBK-Übernahme'"
        Assistent.ModulVerwendung = "'EBK aus SBK-Übernahme' verwenden"
        Assistent.Titel = My.Resources.SpracheRessource.strAufgabeVon + "'EBK aus SBK-Übernahme'"
        Assistent.Info = "Sie können eine Eröffnungsbilanz aus einer bestehenden Schlußbilanz des Vorjahres übernehmen. Dabei werden die Konten übernommen und entsprechend verbucht. Die Schlußbilanz muß bereits bestehen und alle Konten abgeschlossen sein. Eine vorherige Änderung ist nicht möglich, da die Schlußbilanz mit der Eröffnungsbilanz übereinstimmen muß (soll). Sie können eine Eröffnungsbilanz allerdings auch manuell eröffnen, bzw. beginnen."
        Assistent.OfflineHilfe = "OFFLINE_HILFE_Internet_Updates_MDI"
        Assistent.Show()
        HelperModul.Vordergrund(CType(Assistent, Form), HelperModul.VordergrundArt.BringToFront)
        Call HelperModul.Hauptmenue_MDIForm_Refresh()
    End Sub
    ''' <summary>
    ''' Fills List1 with the fixed client slots 1 to 7 of MandantListe.
    ''' </summary>
    Private Sub Mandanten_auflisten(ByVal Index As Integer)
        Dim LStr_Jahr As String = ""
        Dim LInt_I As Integer
        List1.Items.Clear()
        For LInt_I = 1 To 7
            Call List1.Items.Add(FIMAN.FIMANMandant.MandantListe(LInt_I).MANDANTEN_NAME)
        Next LInt_I
        Call jahr_exist(LStr_Jahr, FIMAN.FIMANMandant.MandantListe(FIMAN.FIMANMandant.GInt_Mandanten_NR).MANDANTEN_NAME)
    End Sub
    Private Sub mandant_list(ByVal LInt_Aendern As Integer)
        Dim LStr_Mandanten_name As String
        Dim LStr_Mandanten_pfad As String
        Dim LStr_Bemerkung As String
        LStr_Mandanten_name = Trim(FIMAN.FIMANMandant.MandantListe(LInt_Aendern).MANDANTEN_NAME)
        LStr_Mandanten_pfad = Trim(FIMAN.FIMANMandant.MandantListe(LInt_Aendern).MANDANTEN_PFAD)
        LStr_Bemerkung = FIMAN.FIMANMandant.MandantListe(LInt_Aendern).MANDANTEN_ZUSATZINFO
        Text6.Text = LStr_Mandanten_name
        Text4.Text = LStr_Mandanten_pfad
        Text3.Text = LStr_Bemerkung
    End Sub
    ''' <summary>
    ''' Lists, in List2, the year directories that exist under p1\p2. The search goes from
    ''' GInt_MAX_Buchungs_Jahre down to 0 and stops adding after CInt_Jahr_Max entries.
    ''' </summary>
    Private Sub jahr_exist(ByVal p1 As String, ByVal p2 As String)
        Dim LStr_Jahr As String
        Dim LStr_pfad As String
        Dim LInt_I As Integer
        Dim LStr_Mandant As String
        ' Both parts get a trailing backslash, so "C:\Daten" and "Firma" give "C:\Daten\Firma\".
        If Helper.RightS(p1, 1) <> "\" Then
            LStr_pfad = p1 & "\"
        Else
            LStr_pfad = p1
        End If
        If Helper.RightS(p2, 1) <> "\" Then
            LStr_Mandant = p2 & "\"
        Else
            LStr_Mandant = p2
        End If
        LStr_pfad = LStr_pfad + LStr_Mandant
        List2.Items.Clear()
        MInt_Jahr_Anzahl = 0
        For LInt_I = FIMANMandant.GInt_MAX_Buchungs_Jahre To 0 Step -1
            LStr_Jahr = Dir(LStr_pfad & FIMANMandant.FStr_Jahr(LInt_I), vbDirectory)
            ' Dir returns the matching directory name, or nothing, and the comparison ignores
            ' case.
            If UCase(LStr_Jahr) = UCase(FIMANMandant.FStr_Jahr(LInt_I)) Then
                If MInt_Jahr_Anzahl < CInt_Jahr_Max Then
                    Call List2.Items.Add(FIMANMandant.FStr_Jahr(LInt_I))
                    MInt_Jahr_Anzahl = MInt_Jahr_Anzahl + 1
                    ' MStr_Jahre is filled from index 1, so with CInt_Jahr_Max = 50 it uses
                    ' indices 1 to 50 and slot 0 stays unused.
                    MStr_Jahre(MInt_Jahr_Anzahl) = FIMANMandant.FStr_Jahr(LInt_I)
                End If
            End If
        Next LInt_I
    End Sub

    Private Sub Command5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnZurueckEBK.Click
        Picture2.Visible = False
        Picture1.Visible = True
    End Sub
    ''' <summary>
    ''' Posts one opening entry per balance-sheet row, pairing each account with the EBK system
    ''' account. It relies on SBK_EBK_buchen having filled T_SBK_BILANZ and set GInt_Ebk_Anz_aktiv
    ''' and GInt_Ebk_Anz_passiv, so it must not run before BtnWeiterMandant.
    ''' </summary>
    Private Sub Command4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFertig.Click
        Dim p As Integer
        Dim LStr_Beleg_nr As String
        Dim LStr_Sollkonto As String
        Dim LStr_Habenkonto As String

        Dim LDbl_Betrag As Double = 0
        MBoo_Berechnung_laeuft = True
        OKON()
        LStr_Beleg_nr = Text1.Text
        ' The date is stored in the shared FIBU_Modul field as day.month.four-digit year, and
        ' JournalZeile reads it from there for every entry.
        FIBU_Modul.GStr_Datum = Format(Text2.Value, "dd.MM.yyyy")
        Dim LStr_Kurs_EBK As String
        ' Every opening entry uses the currency of Help.Waehrung_Nr.
        LStr_Kurs_EBK = Konstanten.WaehrungListe(Help.Waehrung_Nr)

        For p = 0 To FIBU_Modul.GInt_Ebk_Anz_aktiv
            If FIBU_Modul.T_SBK_BILANZ(p, 0).Index = 0 Then
                LStr_Habenkonto = HelperModul.LeftS(LTrim(FIBU_Modul.T_SBK_BILANZ(p, 0).Nummer), 15)
                LStr_Sollkonto = FIMANKontenplan.KontoDB(FIBU_Modul.GInt_Koordinaten_SystemKonto_EBK_Zeile, FIBU_Modul.GInt_Koordinaten_SystemKonto_EBK_Klasse).Nummer
                ' The amount is one whole side, not a net balance. Soll 500 and haben 200 post
                ' 500. Soll 200 and haben 500 give -500. Ties take the soll value. Soll 0 and
                ' haben 0 give 0, and no entry is posted.
                If FIBU_Modul.T_SBK_BILANZ(p, 0).soll >= FIBU_Modul.T_SBK_BILANZ(p, 0).haben Then
                    LDbl_Betrag = FIBU_Modul.T_SBK_BILANZ(p, 0).soll
                ElseIf FIBU_Modul.T_SBK_BILANZ(p, 0).haben > FIBU_Modul.T_SBK_BILANZ(p, 0).soll Then
                    LDbl_Betrag = FIBU_Modul.T_SBK_BILANZ(p, 0).haben * (-1)
                End If
                ' The document type records the account pair: "EBK :account/EBK account" for
                ' assets, and the reverse order for liabilities.
                Dim LStr_Beleg_Art As String = "EBK :" & LStr_Habenkonto & "/" & FIMANKontenplan.KontoDB(FIBU_Modul.GInt_Koordinaten_SystemKonto_EBK_Zeile, FIBU_Modul.GInt_Koordinaten_SystemKonto_EBK_Klasse).Nummer
                Dim LStr_Beleg_Infotext1 As String = ""
                Dim LStr_Beleg_Infotext2 As String = ""
                ' The lookup key is the account number padded with spaces and cut to 15
                ' characters, so "1200" is searched as "1200" followed by 11 spaces.
                Dim LStr_Konto_suchen As String = HelperModul.LeftS((LStr_Habenkonto & "                                                         "), 15)
                Dim LInt_Status As Integer = 0
                ' Kontopruefen leaves its result in GInt_Konto_Suche_Zeile/Klasse. They must be
                ' copied straight away, because the next lookup overwrites them. Here a missing
                ' asset account skips the row without a message.
                If FIBU_Modul.Kontopruefen(FIMANParameter.GStr_BuchungsJahr, LStr_Konto_suchen) = False Then
                    Continue For
                Else
                    FIBU_Modul.GInt_BuchenKoordinaten_ox1 = FIMANParameter.GInt_Konto_Suche_Zeile
                    FIBU_Modul.GInt_BuchenKoordinaten_oy1 = FIMANParameter.GInt_Konto_Suche_Klasse
                    LInt_Status = 1
                End If

                LStr_Konto_suchen = HelperModul.LeftS((LStr_Sollkonto & "                                                         "), 15)
                LInt_Status = 0
                ' A missing EBK system account is reported once for every row, and the row is
                ' skipped.
                If FIBU_Modul.Kontopruefen(FIMANParameter.GStr_BuchungsJahr, LStr_Konto_suchen) = False Then
                    MsgBox("Dieses Konto gibt es nicht !", MsgBoxStyle.Critical, "Fehler")
                    Continue For
                Else
                    FIBU_Modul.GInt_BuchenKoordinaten_ox2 = FIMANParameter.GInt_Konto_Suche_Zeile
                    FIBU_Modul.GInt_BuchenKoordinaten_oy2 = FIMANParameter.GInt_Konto_Suche_Klasse
                    Dim LStr_Hilfe_01 As String = ""
                    Dim LStr_Hilfe_02 As String = ""
                    LInt_Status = 1
                    Dim LInt_Ust_Typ As Integer = 0
                    Dim LBoo_Bruttoerfassung As Boolean = False
                    Dim LStr_Korrekturcode As String = ""
                    If LDbl_Betrag > 0 Then
                        Dim LJou_Dummy As New FIMANJournal
                        Dim LInt_Formel_Nr As Integer = 0
                        Dim LInt_Option_nr As Integer = 12
                        LJou_Dummy = JournalZeile(FIMANParameter.GStr_BuchungsJahr, 0, 0, LStr_Beleg_nr, FIBU_Modul.GStr_Datum, LStr_Habenkonto, LStr_Sollkonto, LStr_Hilfe_01, LStr_Hilfe_02, LDbl_Betrag, LStr_Beleg_Art, LStr_Beleg_Infotext1, LStr_Beleg_Infotext2, False, False, 0, 0, 0, 0, LInt_Formel_Nr, LInt_Option_nr, LStr_Habenkonto, "", "", "", "", "", "", "",
                                                LStr_Sollkonto, "", "", "", "", "", "", "", LDbl_Betrag, 0, 0, 0, 0, 0, 0, 0, LDbl_Betrag, 0, 0, 0, 0, 0, 0, 0, LJou_Dummy, LStr_Kurs_EBK, LInt_Ust_Typ, LBoo_Bruttoerfassung, LStr_Korrekturcode)
                        ' For a positive amount the balance-sheet account comes first, both in the
                        ' JournalZeile account pair and in the (Klasse, Zeile) coordinates given
                        ' to BUCHEN. The negative branch swaps both and posts the absolute value.
                        ' The liability loop below keeps the same rule.
                        BUCHEN(FIMANParameter.GStr_BuchungsJahr, 1, FIBU_Global.GT_BuchungsArt(1, FIMANSprache.GInt_Sprache).Code, LInt_Formel_Nr, LInt_Option_nr, True, False, FIBU_Modul.GInt_BuchenKoordinaten_oy1, FIBU_Modul.GInt_BuchenKoordinaten_ox1, FIBU_Modul.GInt_BuchenKoordinaten_oy2, FIBU_Modul.GInt_BuchenKoordinaten_ox2, LDbl_Betrag, LJou_Dummy)
                        Info_Zeile(LStr_Habenkonto & "/" & LStr_Sollkonto & " : " & Str(LDbl_Betrag), "", "", False)
                    ElseIf LDbl_Betrag < 0 Then
                        Dim LJou_Dummy As New FIMANJournal
                        Dim LInt_Formel_Nr As Integer = 0
                        Dim LInt_Option_nr As Integer = 12
                        LJou_Dummy = JournalZeile(FIMANParameter.GStr_BuchungsJahr, 0, 0, LStr_Beleg_nr, FIBU_Modul.GStr_Datum, LStr_Sollkonto, LStr_Habenkonto, LStr_Hilfe_01, LStr_Hilfe_02, Math.Abs(LDbl_Betrag), LStr_Beleg_Art, LStr_Beleg_Infotext1, LStr_Beleg_Infotext2, False, False, 0, 0, 0, 0, LInt_Formel_Nr, LInt_Option_nr, LStr_Habenkonto, "", "", "", "", "", "", "",
                                                LStr_Sollkonto, "", "", "", "", "", "", "", Math.Abs(LDbl_Betrag), 0, 0, 0, 0, 0, 0, 0, Math.Abs(LDbl_Betrag), 0, 0, 0, 0, 0, 0, 0, LJou_Dummy, LStr_Kurs_EBK, LInt_Ust_Typ, LBoo_Bruttoerfassung, LStr_Korrekturcode)
                        BUCHEN(FIMANParameter.GStr_BuchungsJahr, 1, FIBU_Global.GT_BuchungsArt(1, FIMANSprache.GInt_Sprache).Code, LInt_Formel_Nr, LInt_Option_nr, True, False, FIBU_Modul.GInt_BuchenKoordinaten_oy2, FIBU_Modul.GInt_BuchenKoordinaten_ox2, FIBU_Modul.GInt_BuchenKoordinaten_oy1, FIBU_Modul.GInt_BuchenKoordinaten_ox1, Math.Abs(LDbl_Betrag), LJou_Dummy)
                        Info_Zeile(LStr_Sollkonto & "/" & LStr_Habenkonto & " : " & Str(LDbl_Betrag), "", "", False)
                    End If
                End If
            End If
        Next p
        For p = 0 To FIBU_Modul.GInt_Ebk_Anz_passiv
            If FIBU_Modul.T_SBK_BILANZ(p, 1).Index = 0 Then
                LStr_Sollkonto = HelperModul.LeftS(LTrim(FIBU_Modul.T_SBK_BILANZ(p, 1).Nummer), 15)
                LStr_Habenkonto = FIMANKontenplan.KontoDB(FIBU_Modul.GInt_Koordinaten_SystemKonto_EBK_Zeile, FIBU_Modul.GInt_Koordinaten_SystemKonto_EBK_Klasse).Nummer
                If FIBU_Modul.T_SBK_BILANZ(p, 1).soll >= FIBU_Modul.T_SBK_BILANZ(p, 1).haben Then
                    LDbl_Betrag = FIBU_Modul.T_SBK_BILANZ(p, 1).soll
                ElseIf FIBU_Modul.T_SBK_BILANZ(p, 1).haben > FIBU_Modul.T_SBK_BILANZ(p, 1).soll Then
                    LDbl_Betrag = FIBU_Modul.T_SBK_BILANZ(p, 1).haben * (-1)
                End If
                Dim LStr_Beleg_Art As String = "EBK :" & FIMANKontenplan.KontoDB(FIBU_Modul.GInt_Koordinaten_SystemKonto_EBK_Zeile, FIBU_Modul.GInt_Koordinaten_SystemKonto_EBK_Klasse).Nummer & "/" & LStr_Sollkonto
                Dim LStr_Beleg_Infotext1 As String = ""
                Dim LStr_Beleg_Infotext2 As String = ""
                Dim LStr_Konto_suchen As String = HelperModul.LeftS((LStr_Habenkonto & "                                                         "), 15)
                Dim LInt_Status As Integer = 0
                ' On the liability side the first lookup is the EBK system account, so ox1/oy1
                ' hold its position and ox2/oy2 hold the liability account. This is the reverse of
                ' the asset loop.
                If FIBU_Modul.Kontopruefen(FIMANParameter.GStr_BuchungsJahr, LStr_Konto_suchen) = False Then
                    MsgBox("Dieses Konto gibt es nicht !", MsgBoxStyle.Critical, "Fehler")
                    Continue For
                Else
                    FIBU_Modul.GInt_BuchenKoordinaten_ox1 = FIMANParameter.GInt_Konto_Suche_Zeile
                    FIBU_Modul.GInt_BuchenKoordinaten_oy1 = FIMANParameter.GInt_Konto_Suche_Klasse
                    LInt_Status = 1
                End If

                LStr_Konto_suchen = HelperModul.LeftS((LStr_Sollkonto & "                                                         "), 15)
                LInt_Status = 0
                ' A missing liability account skips the row without a message.
                If FIBU_Modul.Kontopruefen(FIMANParameter.GStr_BuchungsJahr, LStr_Konto_suchen) = False Then
                    Continue For
                Else
                    FIBU_Modul.GInt_BuchenKoordinaten_ox2 = FIMANParameter.GInt_Konto_Suche_Zeile
                    FIBU_Modul.GInt_BuchenKoordinaten_oy2 = FIMANParameter.GInt_Konto_Suche_Klasse
                    LInt_Status = 1
                    Dim LInt_Ust_Typ As Integer = 0
                    Dim LBoo_Bruttoerfassung As Boolean = False
                    Dim LStr_Korrekturcode As String = ""
                    Dim LStr_Hilfe_01 As String = ""
                    Dim LStr_Hilfe_02 As String = ""
                    ' A positive amount puts the liability account's coordinates (oy2, ox2) first
                    ' in BUCHEN.
                    If LDbl_Betrag > 0 Then
                        Dim LJou_Dummy As New FIMANJournal
                        Dim LInt_Formel_Nr As Integer = 0
                        Dim LInt_Option_nr As Integer = 12
                        LJou_Dummy = JournalZeile(FIMANParameter.GStr_BuchungsJahr, 0, 0, LStr_Beleg_nr, FIBU_Modul.GStr_Datum, LStr_Sollkonto, LStr_Habenkonto, LStr_Hilfe_01, LStr_Hilfe_02, LDbl_Betrag, LStr_Beleg_Art, LStr_Beleg_Infotext1, LStr_Beleg_Infotext2, False, False, 0, 0, 0, 0, LInt_Formel_Nr, LInt_Option_nr, LStr_Habenkonto, "", "", "", "", "", "", "",
                                                LStr_Sollkonto, "", "", "", "", "", "", "", LDbl_Betrag, 0, 0, 0, 0, 0, 0, 0, LDbl_Betrag, 0, 0, 0, 0, 0, 0, 0, LJou_Dummy, LStr_Kurs_EBK, LInt_Ust_Typ, LBoo_Bruttoerfassung, LStr_Korrekturcode)
                        BUCHEN(FIMANParameter.GStr_BuchungsJahr, 1, FIBU_Global.GT_BuchungsArt(1, FIMANSprache.GInt_Sprache).Code, LInt_Formel_Nr, LInt_Option_nr, True, False, FIBU_Modul.GInt_BuchenKoordinaten_oy2, FIBU_Modul.GInt_BuchenKoordinaten_ox2, FIBU_Modul.GInt_BuchenKoordinaten_oy1, FIBU_Modul.GInt_BuchenKoordinaten_ox1, LDbl_Betrag, LJou_Dummy)
                        Info_Zeile(LStr_Habenkonto & "/" & LStr_Sollkonto & " : " & Str(LDbl_Betrag), "", "", False)
                    ElseIf LDbl_Betrag < 0 Then
                        Dim LJou_Dummy As New FIMANJournal
                        Dim LInt_Formel_Nr As Integer = 0
                        Dim LInt_Option_nr As Integer = 12
                        LJou_Dummy = JournalZeile(FIMANParameter.GStr_BuchungsJahr, 0, 0, LStr_Beleg_nr, FIBU_Modul.GStr_Datum, LStr_Habenkonto, LStr_Sollkonto, LStr_Hilfe_01, LStr_Hilfe_02, Math.Abs(LDbl_Betrag), LStr_Beleg_Art, LStr_Beleg_Infotext1, LStr_Beleg_Infotext2, False, False, 0, 0, 0, 0, LInt_Formel_Nr, LInt_Option_nr, LStr_Habenkonto, "", "", "", "", "", "", "",
                                                LStr_Sollkonto, "", "", "", "", "", "", "", Math.Abs(LDbl_Betrag), 0, 0, 0, 0, 0, 0, 0, Math.Abs(LDbl_Betrag), 0, 0, 0, 0, 0, 0, 0, LJou_Dummy, LStr_Kurs_EBK, LInt_Ust_Typ, LBoo_Bruttoerfassung, LStr_Korrekturcode)
                        BUCHEN(FIMANParameter.GStr_BuchungsJahr, 1, FIBU_Global.GT_BuchungsArt(1, FIMANSprache.GInt_Sprache).Code, LInt_Formel_Nr, LInt_Option_nr, True, False, FIBU_Modul.GInt_BuchenKoordinaten_oy1, FIBU_Modul.GInt_BuchenKoordinaten_ox1, FIBU_Modul.GInt_BuchenKoordinaten_oy2, FIBU_Modul.GInt_BuchenKoordinaten_ox2, Math.Abs(LDbl_Betrag), LJou_Dummy)
                        Info_Zeile(LStr_Sollkonto & "/" & LStr_Habenkonto & " : " & Str(LDbl_Betrag), "", "", False)
                    End If
                End If
            End If
        Next p
        GInt_AbSchluss = 0
        FIMAN.FIMANParameter.GBoo_Sbk_aus_Ebk_bilden = False
        ' The year is saved with the flag cleared, so the save does not run in the SBK-to-EBK
        ' mode.
        Call BuchungsJahr_speichernDB(FIMANParameter.GStr_BuchungsJahr, True, FIMAN.FIMANDatenbank.GSQLServer)
        ' As the opening balance screen does when it closes the EBK: the new year's chart, stored
        ' from the old year's, takes the sums of the new year's bookings.
        Call SaldenListe_berechnen(FIMANParameter.GStr_BuchungsJahr, FIMAN.FIMANDatenbank.GSQLServer)
        FIMAN.FIMANParameter.GBoo_Sbk_aus_Ebk_bilden = False
        MsgBox("Die Eröffnungsbilanz wurde aus der SBK übernommen und abgeschlossen !", MsgBoxStyle.Information, "EBK")
        MsgBox("Aus Sicherheitsgründen, müssen Sie die Zugriffscodes neu aktivieren ...", MsgBoxStyle.Information, "EBK")
        ' Only code numbers up to 10 are checked; for higher numbers neither branch runs.
        If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then
            If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).CODEWORT = True Then 'Codewort
                Call FIMAN.KI.Chat_Eingabe("top secret")
            Else
                Call Kein_Zugriff()
            End If
        End If
        OKOFF()
        MBoo_Berechnung_laeuft = False
        If MBoo_Berechnung_laeuft = False Then
            Me.Close()
        Else
            Agenten_Speak("EBK aus SBK übernehmen", "Es läuft noch eine Berechnung. Bitte auf das Berechnungsende warten.", True, True, 0)
        End If
    End Sub
    Private Sub Command11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command11.Click
        ' Sets the year field to the current year, within the 1900 to 3000 range of Text5.
        Text5.Value = CType(ConvertToInteger(Format(Now, "yyyy")), Integer)
    End Sub
    Private Sub List1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles List1.Click
        Dim LStr_pfad As String
        ' MandantListe is 1-based, so list entry i is client i + 1. The global client number is
        ' set as well, and BtnWeiterMandant uses it for INI_Mandant_suche.
        MInt_aendern = List1.SelectedIndex + 1
        FIMANMandant.GInt_Mandanten_NR = List1.SelectedIndex + 1
        Call mandant_list(MInt_aendern)
        ' The year list uses the stored client path. A path chosen through befehl4 changes only
        ' Text4, which BtnWeiterMandant reads.
        LStr_pfad = Helper.Trim(FIMAN.FIMANMandant.MandantListe(MInt_aendern).MANDANTEN_PFAD)
        Call jahr_exist(LStr_pfad, FIMAN.FIMANMandant.MandantListe(MInt_aendern).MANDANTEN_NAME)
        Label4.Text = FIMAN.FIMANMandant.MandantListe(MInt_aendern).MANDANTEN_NAME
        Text5.Text = ""
        List2.Enabled = True
    End Sub
    Private Sub befehl4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles befehl4.Click
        Call Info_Zeile("INFO", "Pfade festlegen", "", False)
        Einstellungen_Pfadauswahl.ShowDialog()
        Text4.Text = Einstellungen_Pfadauswahl.Pfadname
    End Sub
    Private Sub Command7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnZurueckMandant.Click
        Picture4.Visible = False
        Picture3.Visible = True
    End Sub
    ''' <summary>
    ''' Moves on to the review panel and loads the selected client year.
    ''' </summary>
    Private Sub Command6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnWeiterMandant.Click
        Dim LStr_pfad As String
        Dim LStr_button As String
        Dim LStr_name As String
        Dim LStr_jahr As String

        Picture4.Visible = False
        Picture1.Visible = True

        LStr_pfad = Text4.Text
        LStr_name = Text6.Text
        LStr_jahr = Text5.Text


        ' The path gets a trailing backslash and the name loses one, so path & name has exactly
        ' one separator. For example "C:\Daten" and "Firma\" become "C:\Daten\Firma".
        If Helper.RightS(LStr_pfad, 1) <> "\" Then
            LStr_pfad = LStr_pfad & "\"
        End If

        If Helper.RightS(LStr_name, 1) = "\" Then
            LStr_name = HelperModul.LeftS(LStr_name, Len(LStr_name) - 1)
        End If

        ' Datenpfad_ermitteln receives "path,name,year" as one comma-separated string.
        LStr_button = Trim(LStr_pfad) & "," & Trim(LStr_name) & "," & Trim(LStr_jahr)
        ' The flag stays set while the data is loaded and is cleared again in btnFertig around
        ' saving the year.
        FIMAN.FIMANParameter.GBoo_Sbk_aus_Ebk_bilden = True
        FIMAN.FIMANMandant.GMandant.INI_Mandant = Konstante.INI_Mandant_suche(FIMAN.FIMANMandant.GInt_Mandanten_NR)
        If Datenpfad_ermitteln(LStr_button, False, LvProtokoll) Then
            Datei_laden(FIMANParameter.GStr_BuchungsJahr, FIMANMandant.GMandant.Datenpfad, Helper.Trim(LStr_pfad) & Helper.Trim(LStr_name), FIMAN.FIMANDatenbank.GSQLServer, LvProtokoll, True)
        End If
        ' Loading makes the next year and fills the lists through SBK_EBK_buchen. Where the year
        ' was not made, the wizard goes back to the client page and books nothing.
        If Not FIMANMandant.GBoo_Mandanten_geladen Then
            FIMAN.FIMANParameter.GBoo_Sbk_aus_Ebk_bilden = False
            Picture1.Visible = False
            Picture4.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Loads the closing balance from the old data path and then points the year data path at the
    ''' new one. This order matters, because SBK_Load must still read the previous year. It fills
    ''' Gitter0 with assets (side 0) and Gitter1 with liabilities (side 1).
    ''' </summary>
    Public Sub SBK_EBK_buchen()
        Dim LInt_Anz As Integer
        Dim LInt_Hilfe As Integer
        Dim LStr_Spalte As String
        OKON()
        SBK_Modul.SBK_Load(FIBU_Modul.GStr_Alt_Datenpfad)
        FIMAN.FIMANParameter.GStr_Datenpfad_Buchungsjahr = FIBU_Modul.GStr_Neu_Datenpfad
        LInt_Anz = SBK_Modul.SBK_ermitteln(0)
        Dim Summen As New FIBU_Modul.TYPE_DEF_TAGESWERTE
        Summen.SOLL = 0
        Summen.HABEN = 0

        ' The count is stored globally as the upper bound for the posting loop in btnFertig.
        FIBU_Modul.GInt_Ebk_Anz_aktiv = LInt_Anz
        For LInt_Hilfe = 1 To LInt_Anz
            Dim Eintrag As New ListViewItem(FIBU_Modul.T_SBK_BILANZ(LInt_Hilfe, 0).Nummer)
            ' Rows whose Index is not 0 are still listed, but only with their number: they get no
            ' amount columns and add nothing to the totals.
            If FIBU_Modul.T_SBK_BILANZ(LInt_Hilfe, 0).Index = 0 Then
                ' Both sides always go into the totals, while the row shows only the larger side.
                ' Soll 500 and haben 200 show 500 in the soll column and add 500 and 200 to the
                ' totals.
                If FIBU_Modul.T_SBK_BILANZ(LInt_Hilfe, 0).soll >= FIBU_Modul.T_SBK_BILANZ(LInt_Hilfe, 0).haben Then
                    Summen.SOLL = Summen.SOLL + Math.Abs(FIBU_Modul.T_SBK_BILANZ(LInt_Hilfe, 0).soll)
                    Summen.HABEN = Summen.HABEN + Math.Abs(FIBU_Modul.T_SBK_BILANZ(LInt_Hilfe, 0).haben)

                    LStr_Spalte = Helper.Zahlformat((Math.Abs(FIBU_Modul.T_SBK_BILANZ(LInt_Hilfe, 0).soll)), ZAHLFORMAT_ART.EURO, False, True, 2)
                    Eintrag.SubItems.Add(LStr_Spalte)
                    Eintrag.SubItems.Add("")
                Else
                    Summen.SOLL = Summen.SOLL + Math.Abs(FIBU_Modul.T_SBK_BILANZ(LInt_Hilfe, 0).soll)
                    Summen.HABEN = Summen.HABEN + Math.Abs(FIBU_Modul.T_SBK_BILANZ(LInt_Hilfe, 0).haben)
                    Eintrag.SubItems.Add("")
                    LStr_Spalte = Helper.Zahlformat(Math.Abs(FIBU_Modul.T_SBK_BILANZ(LInt_Hilfe, 0).haben), ZAHLFORMAT_ART.EURO, False, True, 2)
                    Eintrag.SubItems.Add(LStr_Spalte)
                End If

            End If
            Gitter0.Items.Add(Eintrag)
        Next LInt_Hilfe
        bezeichnung7.Text = Helper.Zahlformat(Summen.SOLL, ZAHLFORMAT_ART.EURO, False, True, 2)
        Bezeichnung3.Text = Helper.Zahlformat(Summen.HABEN, ZAHLFORMAT_ART.EURO, False, True, 2)
        LInt_Anz = SBK_Modul.SBK_ermitteln(1)
        FIBU_Modul.GInt_Ebk_Anz_passiv = LInt_Anz
        Summen.SOLL = 0
        Summen.HABEN = 0

        For LInt_Hilfe = 1 To LInt_Anz
            Dim Eintrag As New ListViewItem(FIBU_Modul.T_SBK_BILANZ(LInt_Hilfe, 1).Nummer)
            If FIBU_Modul.T_SBK_BILANZ(LInt_Hilfe, 1).Index = 0 Then
                ' Ties go to the soll column. The ElseIf covers every other case, so each row with
                ' Index 0 gets exactly two subitems.
                If FIBU_Modul.T_SBK_BILANZ(LInt_Hilfe, 1).soll >= FIBU_Modul.T_SBK_BILANZ(LInt_Hilfe, 1).haben Then
                    Summen.SOLL = Summen.SOLL + Math.Abs(FIBU_Modul.T_SBK_BILANZ(LInt_Hilfe, 1).soll)
                    Summen.HABEN = Summen.HABEN + Math.Abs(FIBU_Modul.T_SBK_BILANZ(LInt_Hilfe, 1).haben)
                    LStr_Spalte = Helper.Zahlformat(Math.Abs(FIBU_Modul.T_SBK_BILANZ(LInt_Hilfe, 1).soll), ZAHLFORMAT_ART.EURO, False, True, 2)
                    Eintrag.SubItems.Add(LStr_Spalte)
                    Eintrag.SubItems.Add("")
                ElseIf FIBU_Modul.T_SBK_BILANZ(LInt_Hilfe, 1).soll < FIBU_Modul.T_SBK_BILANZ(LInt_Hilfe, 1).haben Then
                    Summen.SOLL = Summen.SOLL + Math.Abs(FIBU_Modul.T_SBK_BILANZ(LInt_Hilfe, 1).soll)
                    Summen.HABEN = Summen.HABEN + Math.Abs(FIBU_Modul.T_SBK_BILANZ(LInt_Hilfe, 1).haben)
                    Eintrag.SubItems.Add("")
                    LStr_Spalte = Helper.Zahlformat(Math.Abs(FIBU_Modul.T_SBK_BILANZ(LInt_Hilfe, 1).haben), ZAHLFORMAT_ART.EURO, False, True, 2)
                    Eintrag.SubItems.Add(LStr_Spalte)
                End If
            End If
            Gitter1.Items.Add(Eintrag)
        Next LInt_Hilfe
        bezeichnung8.Text = Helper.Zahlformat(Summen.SOLL, ZAHLFORMAT_ART.EURO, False, True, 2)
        Bezeichnung4.Text = Helper.Zahlformat(Summen.HABEN, ZAHLFORMAT_ART.EURO, False, True, 2)
        OKOFF()
    End Sub

    ''' <summary>
    ''' Allows moving forward only when no directory named after the year that follows, the year the
    ''' wizard makes, exists under path\client yet. If it exists, only the back button is enabled.
    ''' </summary>
    Private Sub Text5_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text5.ValueChanged
        'Eingabeprüfung
        'Endung \ abschneiden von Mandantenpfad und Mandantenname
        Dim LStr_mandant As String
        Dim LStr_jahr As String
        Dim LStr_pfad As String
        LStr_mandant = Text6.Text
        LStr_pfad = Text4.Text
        ' Str puts a leading space before non-negative numbers, so Str(2025) is " 2025". The Trim
        ' is needed for the directory name comparison.
        LStr_jahr = Helper.Trim(Str(Text5.Value + 1))
        If Helper.RightS(LStr_pfad, 1) <> "\" Then
            LStr_pfad = LStr_pfad & "\"
        End If
        If Helper.RightS(LStr_mandant, 1) = "\" Then
            LStr_mandant = HelperModul.LeftS(LStr_mandant, Len(LStr_mandant) - 1)
        End If
        'eine \ anhängen an Mandantenpfad und Mandantenname und mit dem Jahr verknüpfen
        If UCase(Dir(LStr_pfad & LStr_mandant & "\" & Trim(LStr_jahr), vbDirectory)) = UCase((Trim(LStr_jahr))) Then
            BtnZurueckMandant.Enabled = True
            BtnWeiterMandant.Enabled = False
        Else
            BtnZurueckMandant.Enabled = False
            BtnWeiterMandant.Enabled = True
        End If
    End Sub

    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStart.Click
        Picture3.Visible = False
        Picture4.Visible = True
    End Sub
    Public Sub Offline_Hilfe_anzeigen()
        Call Onlinehilfe_anzeigen("ONLINE_HILFE_EBK_Assistent")

    End Sub
    ''' <summary>
    ''' List2 entry i corresponds to MStr_Jahre(i + 1), because jahr_exist fills that array from
    ''' index 1.
    ''' </summary>
    Private Sub List2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles List2.Click
        Text5.Value = Val(MStr_Jahre(List2.SelectedIndex + 1))
        ' NumericUpDown raises ValueChanged and shows the value only when it actually changes. The
        ' year is written into the box, which List1_Click empties and BtnWeiterMandant reads, and
        ' the explicit call refreshes the button state when the same year is picked again.
        Text5.Text = MStr_Jahre(List2.SelectedIndex + 1)
        Text5_ValueChanged(sender, e)
    End Sub

    Private Sub BtnAssistent_Click(sender As Object, e As EventArgs) Handles BtnAssistent.Click
        Hilfe_Assistent()
    End Sub
End Class
