''' <summary>
''' Command assistant: it dispatches typed commands to the program modules, and it watches shares
''' and recurring bookings for changes that it records as activities.
''' </summary>
Module KI
#Region "Deklarationen"
    ''' <summary>
    ''' Row to select after relisting. Nothing in this module changes it, so the first row is always
    ''' reselected.
    ''' </summary>
    Private MInt_Zeile_Aktivitaeten As Integer = 0
    Public GBoo_KI_aktiv As Boolean
#End Region
    Public GInt_KI_Intervall As Integer
#Region "Eingaben"
    ''' <summary>
    ''' Entry point for commands stored with a monitored share or booking. The message text travels
    ''' along so it can be spoken.
    ''' </summary>
    Sub Chat_Eingabe(LStr_Befehl As String, LStr_Text As String) 'Telegramme
        LStr_Befehl = LStr_Befehl.ToLower
        Dim LLvAktivitaeten As ListView = Hauptmenue_MDIForm.LvProtokoll
        Select Case LStr_Befehl
            Case "meldung ausgeben"
                HelperModul.Agenten_Speak("Aktien-KI", LStr_Text, True, True, AgentenSpeakIcons.Information)
            ' The caller has already stored the activity, so this command needs no further action.
            Case "meldung speichern und in liste anzeigen"

            ' Any other stored command is handled as a typed command, and the message text is
            ' dropped.
            Case Else
                Chat_Eingabe(LStr_Befehl)
        End Select

    End Sub
    Function Chat_Eingabe_Filter(LStr_Befehl As String) As Boolean 'Telegramme
        Dim LBoo_Abgehakt As Boolean = False
        ' IndexOf is a substring test, not an equality test. Extra words before or after the
        ' phrase still match.
        If LStr_Befehl.IndexOf("wie ist der kurs von") > -1 Then
            ' Hier Prüfung auf Wertpapier
            LBoo_Abgehakt = True
            Aktien_Modul.Kursanzeige_aufrufen(LStr_Befehl)

        End If

        Return LBoo_Abgehakt
    End Function
#Region "Chat_Eingabe"
    ''' <summary>
    ''' Handles a typed command. Unknown input gets a hint to type "hilfe".
    ''' </summary>
    Sub Chat_Eingabe(LStr_Befehl As String) 'Telegramme
        ' Every Case label is lower case, so input must be lowered first. A Nothing command throws
        ' here.
        LStr_Befehl = LStr_Befehl.ToLower
        Dim LLvAktivitaeten As ListView = Hauptmenue_MDIForm.LvProtokoll
        ' The phrase filter runs before the exact match, so any input that contains the phrase,
        ' anywhere in the text, goes to the price display with the whole lowered text. It never
        ' reaches the list below.
        If Chat_Eingabe_Filter(LStr_Befehl) Then Exit Sub
        Select Case LStr_Befehl
            Case "adressen"
                ' This stores the returned connection in the shared GSQLServer, which later
                ' commands use.
                GSQLServer = Adressen_Modul.Draveno_Datenbank_oeffnen(False, True)
            Case "adressenliste"
                FIBU_Modul.AdressenListe_aufrufen(LLvAktivitaeten, False)

            Case "afa"
                FIBU_Modul.AFA_aufrufen(LLvAktivitaeten, False)
            Case "abschreibung"
                FIBU_Modul.AFA_aufrufen(LLvAktivitaeten, False)

            Case "artikelverwaltung"

            Case "artikel verwaltung"

            Case "artikel"

            Case "auto"
                Fahrzeug_Modul.Fuhrpark_Verwaltung_aufrufen(LLvAktivitaeten, False)
            Case "fahrzeug"
                Fahrzeug_Modul.Fuhrpark_Verwaltung_aufrufen(LLvAktivitaeten, False)
            Case "fahrzeuge"
                Fahrzeug_Modul.Fuhrpark_Verwaltung_aufrufen(LLvAktivitaeten, False)
            Case "fahrrad"
                Fahrzeug_Modul.Fuhrpark_Verwaltung_aufrufen(LLvAktivitaeten, False)
            Case "fahrräder"
                Fahrzeug_Modul.Fuhrpark_Verwaltung_aufrufen(LLvAktivitaeten, False)

            Case "bankkonten"
                Stammdat_Modul.BankkontenVerwalten_aufrufen()

            Case "bilanzgliederung"
                Dim LInt_Art As Integer = 0
                FIBU_Modul.Bilanz_Gliederung_aufrufen(LInt_Art)
            Case "bilanzgliederungexport"
                FIBU_Modul.Bilanz_GliederungExport_aufrufen()
            Case "bilanzkennzahlen"
                FIBU_Modul.BilanzkennZahlen_aufrufen()
            Case "bilanzverhaeltnisse"
                ModulAufrufe.Aufrufen_Grafik_Bilanzverhältnisse()

            Case "boersenglobus"
                Internet_Modul.WeltKarte_aufrufen("")
            Case "boersen globus"
                Internet_Modul.WeltKarte_aufrufen("")
            Case "globus"
                Internet_Modul.WeltKarte_aufrufen("")

            Case "buchen"
                FIBU_Modul.Buchen_aufrufen()
            Case "buchenassistent"
                FIBU_Modul.Aufrufen_Buchen_Einsteiger()

            Case "budget"
                Budget_Modul.Budget_aufrufen(Budget_Anzeige.LvProtokoll, False)
            Case "chartvergleich"
                Aktien_Modul.ChartVergleich_aufrufen()
            Case "darlehensentwicklung"
                FIBU_Modul.DarlehensEntwicklung_aufrufen()

            Case "datenbank"
                Ueberweisungs_Modul.Überweisungen_Datenbanken_öffnen(False, True, GSQLServer, LLvAktivitaeten, False)
            Case "überweisungendatenbank"
                Ueberweisungs_Modul.Überweisung_Datenbank_aufrufen(LLvAktivitaeten)
            Case "dauerauftraege"
                FIBU_Modul.Dauerbuchungen_pruefen()
            Case "dauerbuchen"
                FIBU_Modul.Dauerbuchungen_aufrufen()
            Case "ddbaccheck"
                ModulAufrufe.Aufrufen_DDBAC_Check()
            Case "ddbac"
                ModulAufrufe.Aufrufen_DDBAC_Check()
            Case "ddbackontakte"
                Ueberweisungs_Modul.DDBACKontakte_aufrufen()
            Case "depotverwaltung"
                Aktien_Modul.AktienDepot_Datenbank_aufrufen()
            Case "depot"
                Aktien_Modul.AktienDepot_Datenbank_aufrufen()
            Case "dta"
                Ueberweisungs_Modul.Aufrufen_Überweisungen_DTA(LLvAktivitaeten)
            Case "ebk"
                FIBU_Modul.EBK_Buchen_zeigen()
            Case "einkommenssteuer", "est"
                ModulAufrufe.Aufrufen_MiniEinkommenssteuererklärung(LLvAktivitaeten, False)
            Case "einkommenssteuerberechnung"
                Steuern_Modul.EinkommensSteuerBerechnung_aufrufen()
            Case "einstellungen"
                FIBU_Modul.Einstellungen_Allgemein_aufrufen()
            Case "favoriten"
                Aktien_Modul.KursFavoriten_aufrufen()
            Case "formular", "banking", "onlinebanking"
                Ueberweisungs_Modul.Online_Bankung_aufrufen()

            Case "hbcimonitor", "hbci monitor", "monitor"
                ModulAufrufe.Aufrufen_HBCI_Monitor()
            Case "heute"
                Aktien_Modul.Boerse_heute_aufrufen(GSQLServer, LLvAktivitaeten, False)
            Case "hilfe"
                Chat_Hilfe()
            Case "immobilienverwaltung", "immobilien", "zaehler", "zähler", "abrechnungen"
                Immobilien_Modul.Immobilien_Verwaltung_aufrufen(LLvAktivitaeten, False)
            Case "import"
                Aktien_Modul.Kursverwaltung_Import_aufrufen(LLvAktivitaeten, False)
            Case "internet"
                Internet_Modul.Internet_aufrufen("")
            Case "inventur"
                FIBU_Global.Noch_Nicht_Planung("Sorry, an der Inventur arbeite ich noch")

            Case "journal"
                FIBU_Modul.Journal_aufrufen()

            Case "kassenbuch"
                FIBU_Modul.Kassenbuch_aufrufen()
            Case "ki"
                Aktien_Modul.KI_aufrufen()
            Case "kontenplan"
                FIBU_Modul.Kontenplan_Komplex_aufrufen()
            Case "kurzkontenplan"
                FIBU_Modul.KurzKontenPlan_Modal_aufrufen(False)
            Case "kontenplanexport"
                FIBU_Modul.Kontenplan_Export_erstellen_aufrufen()
            Case "kontenvergleich"
                FIBU_Global.Kontenvergleich_aufrufen()
            Case "kontokorrent"
                FIBU_Modul.Kontokorrent_aufrufen()
            Case "kursverwaltung"
                Aktien_Modul.Kursverwaltung_aufrufen(GSQLServer, LLvAktivitaeten, False)

            Case "lager"
                Lager_Modul.Lager_Verwaltung_aufrufen(LLvAktivitaeten, False)
            Case "lizenz"
                Lizenz_Modul.Lizenz_Assistent_aufrufen(True)
            Case "lizenzhinweis"
                Lizenz_Modul.Lizenzhinweis_anzeigen()

            Case "monatsabschluss"
                FIBU_Modul.Monatsabschluss_aufrufen()
            Case "monatsabschlussgrafik"
                ModulAufrufe.Aufrufen_Monatsabschluß_Grafik_Anzeige(Now.Year.ToString)
            Case "monatsübersicht", "monat"
                FIBU_Modul.Monatsabschluss_aufrufen()

            Case "newsmelden", "news melden"
                Aktien_Modul.News_melden_aufrufen()
            Case "newsverwalten", "news verwalten"
                Aktien_Modul.News_verwalten_aufrufen()
            Case "nummernkreise"
                FIBU_Modul.NummernKreis_aufrufen()

            Case "offlinehilfe"
                Hauptmenue_Steuerung_Modul.Modulaufruf_Offline_Hilfe_anzeigen()
            Case "onlinehilfe"
                HelperModul.Onlinehilfe_aufrufen()
            Case "opd"
                FIBU_Modul.OP_Debitoren_aufrufen()
            Case "opk"
                FIBU_Modul.OP_Kreditoren_aufrufen()

            Case "programmende"
                HelperModul.Programm_Ende(1)
            Case "programminfo", "info"
                FIBU_Modul.ProgrammInfo()
            Case "registrierung"
                ModulAufrufe.Registrierung_Aufrufen(False)
            Case "rentenaufbau"
                FIBU_Modul.Rentenaufbau_aufrufen(LLvAktivitaeten)
            Case "report"
                FIBU_Modul.Report_aufrufen()
            Case "rentensimulation"
                FIBU_Modul.Rentensimulation_aufrufen(LLvAktivitaeten)
            Case "rss", "rssfeeds"
                Aktien_Modul.RSSFeeds_verwalten_aufrufen()

            Case "saldenliste"
                FIBU_Modul.SaldenListe_aufrufen()
            Case "saldensummen"
                ModulAufrufe.Aufrufen_Salden_Summen()
            Case "sbk"
                FIBU_Modul.EndgültigeBilanz_aufrufen()
            Case "schnellupdate"
                FIBU_Modul.SchnellUpdate_aufrufen(LLvAktivitaeten, Hauptmenue_MDIForm.LvImportListe, Hauptmenue_MDIForm.WebBrowser1, Hauptmenue_MDIForm.BtnAbbrechen)
            Case "shareware"
                Lizenz_Modul.Wandeln_ShareWare()
            Case "skontoberechnung", "skonto"
                FIBU_Modul.Skontoberechnung_aufrufen()
            Case "speichern"
                FIBU_Modul.Speichern_aufrufen()
            Case "stammdaten"
                Stammdat_Modul.StammDaten_aufrufen()
            Case "statistik"
                FIBU_Modul.Statistik_aufrufen()
            Case "steuersätze"
                FIBU_Modul.Steuersaetze_aufrufen()
            Case "support"
                ModulAufrufe.Support_Aufrufen()
            Case "systemkonten"
                FIBU_Modul.Abschluß_System_Konten_Click()

            Case "taschenrechner", "rechner"
                ModulAufrufe.TaschenRechner_aufrufen()
            Case "terminverwaltung", "termine"
                Termine_Modul.Termine_aufrufen()
            Case "tip", "tip des tages"
                HelperModul.Tip_des_Tages_aufrufen(0, "")
            Case "top secret", "topsecret"
                FIBU_Modul.Top_Secret()

            Case "umsatzsteuererklärung"
                UMSATZ_S_Modul.UmsatzsteuerErklaerung_aufrufen()
            Case "update"
                Programm_Update_Modul.ProgrammUpdate_aufrufen(False)
            Case "vergleicherfolgskonten"
                FIBU_Global.Erloese_Vergleich_aufrufen()
            Case "vermögensübersicht", "vermögen", "vermögensspiegel", "wie groß ist mein vermögen", "wie hoch ist mein vermögen"
                FIBU_Modul.VermoegensSpiegel_aufrufen()
            Case "vorbuchen"
                FIBU_Modul.Aufrufen_Vorbuchungen_Verwalten()
            Case "wachstumswerte"
                Aktien_Modul.Wachstumswerte_aufrufen()
            Case "wiki"
                FIBU_Modul.Wiki_aufrufen(LLvAktivitaeten)
            ' All of these synonyms open the same database.
            Case "wirtschaftsdatenbank", "wirtschaft", "bausparen", "freistellungen", "freistellung", "versicherungen", "versicherung", "kredite", "kredit", "darlehen", "ratenzahlungen", "ratenzahlung", "sparen", "sparvertag", "sparverträge", "investitionen", "zeitschrift", "zeitschriften", "gehalt", "gehaltsspiegel", "einkommen", "einkommensspiegel", "verträge", "vertraege"
                FIBU_Modul.WirtschaftsDatenbank_aufrufen(LLvAktivitaeten)
            Case "zwischenbilanz"
                FIBU_Modul.Zwischenbilanz_aufrufen()


            '*****************************************************
            ' Interne Aufrufe zum testen
            Case "test"
                Immobilien_Modul.Testform_aufrufen()
            Case "wie geht es dir"
                FIBU_Global.Noch_Nicht_Planung("Sorry, muss erst zum Doc, weiss es noch nicht")
            Case Else
                FIBU_Global.Noch_Nicht_Planung("Sorry, dazu liegen mir aktuell keine Informationen vor. Gebe doch mal 'hilfe' ein, dann erhälst Du weitere Infos.")
                Exit Sub
                '******************************************************
        End Select

    End Sub
#End Region
    ''' <summary>
    ''' Builds the help text from the command list plus closing lines, and shows it through the tip
    ''' window.
    ''' </summary>
    Sub Chat_Hilfe()
        Dim LDic_Liste As Dictionary(Of String, String) = Befehlsliste_ermitteln()
        Dim LStr_Inhalt As String = "Ich kenne aktuell folgende Befehle:" & Help.NewLine()
        For Each LKvp_Befehl As KeyValuePair(Of String, String) In LDic_Liste
            LStr_Inhalt = LStr_Inhalt & LKvp_Befehl.Key & ": " & LKvp_Befehl.Value & Help.NewLine()
        Next
        LStr_Inhalt = LStr_Inhalt & Help.NewLine() & "wie geht es dir: Es wird der Status angezeigt" & Help.NewLine() & "hilfe: Aufruf dieser Hilfe" & Help.NewLine() & Help.NewLine() & "ja, ich weiss, ist noch etwas dürftig. Wird aber ausgebaut." & Help.NewLine()
        HelperModul.Tip_des_Tages_aufrufen(2, LStr_Inhalt)
    End Sub
    Function Befehlsliste_ermitteln() As Dictionary(Of String, String)
        ' Dictionary.Add throws ArgumentException on a repeated key, so every help key must be
        ' unique. The keys are only shown to the user. Dispatch happens in the Select Case of
        ' Chat_Eingabe, so a new command must be added in both places.
        Dim LDic_Liste As New Dictionary(Of String, String)
        LDic_Liste.Add("adressen", "Adressenliste aufrufen")
        LDic_Liste.Add("adressenliste", "Adressenverwaltung aufrufen")
        LDic_Liste.Add("abschreibung", "Abschreibung aufrufen")
        LDic_Liste.Add("artikelverwaltung", "Artikelverwaltung aufrufen")
        LDic_Liste.Add("auto", "Fuhrparkverwaltung aufrufen")
        LDic_Liste.Add("bankkonten", "Überweisungsdatenbank aufrufen")
        LDic_Liste.Add("bilanzgliederung", "Bilanzgliederung anpassen")
        LDic_Liste.Add("bilanzgliederungexport", "Bilanzgliederung exportieren")
        LDic_Liste.Add("bilanzkennzahlen", "Bilanzkennzahlen anzeigen")
        LDic_Liste.Add("bilanzverhaeltnisse", "Bilanzverhältnisse anzeigen")
        LDic_Liste.Add("boersenglobus", "Börsenglobus anzeigen")
        LDic_Liste.Add("buchen", "Buchungen durchführen")
        LDic_Liste.Add("buchenassistent", "Buchungsassistent aufrufen")
        LDic_Liste.Add("budget", "Budgetverwaltung aufrufen")
        LDic_Liste.Add("chartvergleich", "Kurse vergleichen")
        LDic_Liste.Add("darlehensentwicklung", "Darlehensentwicklung aufrufen")
        LDic_Liste.Add("datenbank", "Datenbank aufrufen")
        LDic_Liste.Add("überweisungendatenbank", "Überweisungsdatenbank aufrufen")
        LDic_Liste.Add("dauerauftraege", "Daueraufträge verwalten")
        LDic_Liste.Add("dauerbuchen", "Dauerbuchungen verwalten")
        LDic_Liste.Add("ddbaccheck", "DDBAC aufrufen")
        LDic_Liste.Add("ddbackontakte", "Kontakte für HBCI aufrufen")
        LDic_Liste.Add("depotverwaltung", "Depotverwaltung aufrufen")
        LDic_Liste.Add("dta", "DTA aufrufen")
        LDic_Liste.Add("ebk", "Eröffnungsbilanz aufrufen")
        LDic_Liste.Add("einkommenssteuer", "Einkommenssteuererklärung aufrufen")
        LDic_Liste.Add("einkommenssteuerberechnung", "Einkommenssteuer berechnen")
        LDic_Liste.Add("einstellungen", "Einstellungen aufrufen")
        LDic_Liste.Add("favoriten", "Kursfavoriten aufrufen")
        LDic_Liste.Add("formular", "Onlinebanking aufrufen")
        LDic_Liste.Add("hbcimonitor", "HBCI-Monitor aufrufen")
        LDic_Liste.Add("heute", "Börse-heute aufrufen")
        LDic_Liste.Add("hilfe", "Hilfe aufrufen")
        LDic_Liste.Add("immobilienverwaltung", "Immobilienverwaltung aufrufen")

        LDic_Liste.Add("import", "Kurse importieren")
        LDic_Liste.Add("internet", "Browser aufrufen")
        LDic_Liste.Add("inventur", "Inventur verwalten")

        LDic_Liste.Add("journal", "Journal aufrufen")

        LDic_Liste.Add("kassenbuch", "Kassenbuch aufrufen")
        LDic_Liste.Add("ki", "KI aufrufen")
        LDic_Liste.Add("kontenplan", "Kontenplan aufrufen")
        LDic_Liste.Add("kurzkontenplan", "Kurzkontenplan anzeigen")
        LDic_Liste.Add("kontenplanexport", "Kontenplan exportieren")
        LDic_Liste.Add("kontenvergleich", "Konten vergleichen")
        LDic_Liste.Add("kontokorrent", "Kontokorrent berechnen")
        LDic_Liste.Add("kursverwaltung", "Kursverwaltung aufrufen")

        LDic_Liste.Add("lager", "Lagerverwaltung aufrufen")
        LDic_Liste.Add("lizenz", "Lizenz anzeigen")
        LDic_Liste.Add("lizenzhinweis", "Lizenzhinweis anzeigen")

        LDic_Liste.Add("monatsabschluss", "Monatsabschluss aufrufen")
        LDic_Liste.Add("monatsabschlussgrafik", "Grafik für Monatsabschluss")
        LDic_Liste.Add("monatsübersicht", "Monatsübersicht anzeigen")
        LDic_Liste.Add("meldung ausgeben", "Meldung über Verlauf ausgeben")
        LDic_Liste.Add("meldung speichern und in liste anzeigen", "Meldung nur speichern und in der Aktivitätenliste speichern")
        LDic_Liste.Add("newsmelden", "News melden")
        LDic_Liste.Add("newsverwalten", "News verwalten")
        LDic_Liste.Add("nummernkreise", "Nummernkreise verwalten")

        LDic_Liste.Add("offlinehilfe", "Offlinehilfe aufrufen")
        LDic_Liste.Add("onlinehilfe", "Onlinehilfe aufrufen")
        LDic_Liste.Add("opd", "Debitoren aufrufen")
        LDic_Liste.Add("opk", "Kreditoren aufrufen")

        LDic_Liste.Add("programmende", "Programmende")
        LDic_Liste.Add("programminfo", "Info anzeigen")

        LDic_Liste.Add("registrierung", "Registrierung aufrufen")
        LDic_Liste.Add("rentenaufbau", "Rentenaufbau berechnen")
        LDic_Liste.Add("report", "Report aufrufen")
        LDic_Liste.Add("rentensimulation", "Rentensimulation durchführen")
        LDic_Liste.Add("rss", "RSS-Feeds verwalten")

        LDic_Liste.Add("saldenliste", "Saldenliste aufrufen")
        LDic_Liste.Add("saldensummen", "Saldensummen aufrufen")

        LDic_Liste.Add("sbk", "Schlußbilanz durchführen")
        LDic_Liste.Add("schnellupdate", "schnelles Kurs-Upate durchführen")
        LDic_Liste.Add("shareware", "Wandeln von Shareware in Vollversion")
        LDic_Liste.Add("skontoberechnung", "Skonto berechnen")
        LDic_Liste.Add("speichern", "speichern")
        LDic_Liste.Add("stammdaten", "Stammdaten verwalten")
        LDic_Liste.Add("statistik", "Statistik aufrufen")
        LDic_Liste.Add("steuersätze", "Steuersätze festlegen")
        LDic_Liste.Add("support", "Support anfordern")
        LDic_Liste.Add("systemkonten", "Systemkonten festlegen")

        LDic_Liste.Add("taschenrechner", "Taschenrechner anzeigen")
        LDic_Liste.Add("terminverwaltung", "Termine verwalten")
        LDic_Liste.Add("tip", "Tip des Tages")
        LDic_Liste.Add("top secret", "Topsecret, nicht für alle gedacht")

        LDic_Liste.Add("umsatzsteuererklärung", "Umsatzsteuererklärung durchführen")
        LDic_Liste.Add("update", "Programmupdate durchführen")

        LDic_Liste.Add("vergleicherfolgskonten", "Erfolgskonten vergleichen")
        LDic_Liste.Add("vermögensübersicht", "Vermögensspiegel aufrufen")
        LDic_Liste.Add("wie hoch ist mein vermögen", "Vermögensspiegel aufrufen")
        LDic_Liste.Add("vorbuchen", "Vorbuchungen verwalten")

        LDic_Liste.Add("wachstumswerte", "Wachstumswerte ermitteln")
        LDic_Liste.Add("wie ist der kurs von", "Wie ist der Kurs von {}")
        LDic_Liste.Add("wiki", "WIKI-Datenbank verwalten")
        LDic_Liste.Add("wirtschaftsdatenbank", "Wirtschaftsdatenbank aufrufen")

        LDic_Liste.Add("zwischenBilanz", "Zwischenbilanz aufrufen")

        LDic_Liste.Add("wie geht es dir", "Status abfragen")
        Return LDic_Liste
    End Function
#End Region
#Region "InitKI"
    Sub Aktivitaeten_auflisten(LvAktivitaeten As ListView, LInt_Zeile As Integer)
        Try
            Dim LLst_Aktivitaeten As List(Of FIMANKIAktivitaeten)
            LLst_Aktivitaeten = FIMANKIAktivitaeten.Liste(GSQLServer, GMandant)
            ' The list is cleared before it is refilled, so each call shows exactly the stored
            ' activities, with no duplicates from earlier calls.
            LvAktivitaeten.Items.Clear()
            If LLst_Aktivitaeten.Count > 0 Then
                For Each LProtokoll As FIMANKIAktivitaeten In LLst_Aktivitaeten
                    ' Sub-items are added in column order: number, object, check date, status
                    ' text, info. The ListView columns must follow the same order.
                    Dim lviItem As New ListViewItem(LProtokoll.NR.ToString)
                    lviItem.SubItems.Add(LProtokoll.Objekt)
                    lviItem.SubItems.Add(Format(LProtokoll.Pruefungsdatum, "dd.MM.yyyy"))
                    lviItem.SubItems.Add(Status_ausgeben(LProtokoll.Status))
                    lviItem.SubItems.Add(LProtokoll.Infotext)
                    ' Only new entries get colours. Read and done entries keep the default look.
                    If LProtokoll.Status = 0 Then
                        lviItem.ForeColor = Color.Black
                        If LProtokoll.Entwicklung = 1 Then
                            lviItem.BackColor = Color.LightGreen
                        ElseIf LProtokoll.Entwicklung = 2 Then
                            lviItem.BackColor = Color.Red
                        End If
                    End If
                    ' The activity number in Tag is what Aktivität_gelesen and
                    ' Direkt_aus_KIAktivitaeten_aufrufen read back to find the record.
                    lviItem.Tag = LProtokoll.NR
                    lviItem.ToolTipText = LProtokoll.Infotext
                    lviItem.ToolTipText = LProtokoll.Infotext
                    LvAktivitaeten.Items.Add(lviItem)
                Next
                ' Reselects the remembered row after the reload. An index at or above the item
                ' count throws, and the Catch reports it. The list is only reloaded when there are
                ' entries, so an empty list is never indexed.
                LvAktivitaeten.Items(LInt_Zeile).Selected = True
                LvAktivitaeten.Items(LInt_Zeile).EnsureVisible()


            End If
            LvAktivitaeten.Refresh()
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Aktien_KI:Auflisten", ex, ex.Message, True, True, False)
        End Try
    End Sub
    ''' <summary>
    ''' Maps a stored status to its label. Any value other than 0, 1 or 2 gives an empty string.
    ''' </summary>
    Function Status_ausgeben(LInt_Status As Integer) As String
        Dim LStr_Inhalt As String = ""
        Select Case LInt_Status
            Case 0
                LStr_Inhalt = "neu"
            Case 1
                LStr_Inhalt = "gelesen"
            Case 2
                LStr_Inhalt = "ok"
        End Select
        Return LStr_Inhalt
    End Function
    ''' <summary>
    ''' Checks each monitored recurring booking against its latest journal entry. It writes one
    ''' activity when the last booking lies before the monthly cut-off.
    ''' </summary>
    Sub VorbuchungenKI_pruefen(LvAktivitaeten As ListView)

        ' OKOFF sits outside the Try, so it is paired with OKON even when the check throws.
        HelperModul.OKON()
        Try
            'Prüfen ob noch aktive Einträge vorliegen
            Dim LLst_VorbuchenKI As List(Of FIMANVorbuchenKI) = FIMANVorbuchenKI.Liste(GSQLServer, GMandant)
            If LLst_VorbuchenKI.Count > 0 Then
                Dim LInt_Objekt As Integer = 1
                Dim LInt_Gefunden As Integer = 2
                For Each LVorbuchenKi As FIMANVorbuchenKI In LLst_VorbuchenKI
                    'Alle Vorbuchungen prüfen (DatumLetzteBuchung)
                    Dim LVorbuchung As New FIMANVorbuchen
                    ' Entries whose booking cannot be read are skipped without a message.
                    If LVorbuchung.Read(LVorbuchenKi.Vorbuchen, GSQLServer, GMandant) Then
                        Dim LStrSpalte As String = "joDatum"
                        Dim LStrSortierung As String = "DESC"
                        Dim LInt_Anzahl As Integer = 1

                        ' The search asks for one journal row (LInt_Anzahl = 1), ordered by
                        ' joDatum descending, within the current booking year. The loop below
                        ' therefore only judges the latest booking for this description.
                        Dim LLstJournal As List(Of FIMANJournal) = FIMANJournal.ReadListeSuchbegriff(LVorbuchung.Bezeichnung, LStrSpalte, FIMANParameter.GStr_BuchungsJahr, GSQLServer, GMandant, LStrSortierung, LInt_Anzahl)

                        If LLstJournal.Count > 0 Then
                            Dim LDatLetzteBuchung As Date

                            '1. Buchungsdatum in Aktie übertragen (damit Datum immer aktuell ist)
                            '2. Es können nur Buchungen innerhalb eines Monats gebucht werden

                            Dim LDatHeute As Date = Now
                            ' The cut-off is day TagMonat of the current month and year, moved
                            ' back one month. For example, TagMonat 15 gives day 15 of last month.
                            ' A day beyond the end of the current month is capped at its last
                            ' day.
                            Dim LDatLetztesMonatsJahr As Date = New Date(Now.Year, Now.Month, Math.Min(LVorbuchenKi.TagMonat, Date.DaysInMonth(Now.Year, Now.Month))).AddMonths(-1)
                            For Each LBuchung As FIMANJournal In LLstJournal
                                LDatLetzteBuchung = LBuchung.Datum
                                If LDatLetzteBuchung < LDatLetztesMonatsJahr Then 'Nur Buchungen, die älter als ein Monat waren
                                    If LVorbuchenKi.Pruefungsdatum < LDatLetztesMonatsJahr Then
                                        'Meldung wurde noch nicht überwacht
                                        LVorbuchenKi.DatumLetzteBuchung = LDatLetzteBuchung
                                        LVorbuchenKi.Pruefungsdatum = LDatHeute
                                        If Not LVorbuchenKi.Change(GSQLServer, GMandant) Then
                                            HelperModul.Info_Zeile("ERROR", "Die Prüfung der Vorbuchung konnte nicht gespeichert werden", "", False)
                                        End If
                                        Dim LStrInfotext As String = LVorbuchenKi.Vorbuchen & Space(2) & "Diese Buchung wurde zuletzt am " & Format(LDatLetzteBuchung, "dd.MM.yyyy") & " durchgeführt und sollte wieder durchgeführt werden"
                                        Dim LInt_Status As Integer = 0 'neu
                                        ' Entwicklung 2 shows the overdue booking in red, and
                                        ' Aktivitaet 1 makes the direct call open booking entry.
                                        Aktivitaet_hinzufuegen(LVorbuchenKi.Vorbuchen, LStrInfotext, LVorbuchenKi.Pruefungsdatum, LInt_Status, LVorbuchenKi.Befehl, LInt_Gefunden, 1)
                                    Else
                                        'Prüfung ist bereits durchgeführt
                                    End If
                                Else
                                    ' Keine weitere Meldung mehr bei jüngeren Buchungen
                                    LVorbuchenKi.DatumLetzteBuchung = LDatLetzteBuchung
                                    LVorbuchenKi.Pruefungsdatum = LDatHeute
                                    If Not LVorbuchenKi.Change(GSQLServer, GMandant) Then
                                        HelperModul.Info_Zeile("ERROR", "Die Prüfung der Vorbuchung konnte nicht gespeichert werden", "", False)
                                    End If

                                End If
                            Next

                        Else
                            'Keine Buchung vorhanden
                        End If
                    End If

                Next
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Aktien_KI:VorbuchungenKI_pruefen", ex.Message, True, True, False)
        End Try
        HelperModul.OKOFF()
    End Sub
    ''' <summary>
    ''' Compares each monitored share's latest close with the closes of its three configured
    ''' periods. Each crossing of the rise or fall limit adds one activity, and the list is
    ''' refreshed once at the end.
    ''' </summary>
    Sub AktienkurseKI_pruefen(LvAktivitaeten As ListView)
        'Zeitraum in Tagen: 1,3,5,7,14,30,60
        '1. Noch kein Eintrag in Aktivitäten
        '2. Status 0
        '   Datum prüfen
        Try
            ' OKON is inside the Try and OKOFF after it, so both run even when an exception is
            ' caught.
            HelperModul.OKON()
            Dim LInt_Objekt As Integer = 1
            Dim LInt_Gefunden As Integer = 2
            Dim LDbl_Kurs_Datum As Double = 0.0
            Dim LDbl_Kurs_Close As Double = 0.0
            Dim LDbl_Zeitraum1_Kurs_Datum As Double = 0.0
            Dim LDbl_Zeitraum1_Kurs_Close As Double = 0.0
            Dim LDbl_Zeitraum2_Kurs_Datum As Double = 0.0
            Dim LDbl_Zeitraum2_Kurs_Close As Double = 0.0
            Dim LDbl_Zeitraum3_Kurs_Datum As Double = 0.0
            Dim LDbl_Zeitraum3_Kurs_Close As Double = 0.0
            Dim LLst_AktienKI As List(Of FIMANAktienKI) = FIMANAktienKI.Liste(GSQLServer, GMandant)
            If LLst_AktienKI.Count > 0 Then
                'aktuelles Datum -> Zeitraum in Tagen umwandeln
                Dim LDatHeute As Date = Now
                For Each LAktie As FIMANAktienKI In LLst_AktienKI
                    Dim LKurs_Datum As New FIMANAktienKurs
                    Dim LZeitraum1 As New FIMANAktienKurs
                    Dim LZeitraum2 As New FIMANAktienKurs
                    Dim LZeitraum3 As New FIMANAktienKurs

                    '*************************************************
                    ' Aktie in Kurstabelle suchen und WKN, ISIN übertragen:
                    Dim LLst_Bezeichnung As New FIMANAktienKurs
                    LLst_Bezeichnung.AKTIENFIRMA = Trim(LAktie.Gesellschaft)
                    Dim LAktienkurs As New FIMANAktienName
                    ' Shares without an entry in the name table are skipped, because WKN, ISIN and
                    ' ticker are needed to find their prices.
                    If LAktienkurs.ReadAktie(LAktie.Gesellschaft, GSQLServer, GMandant) Then
                        LLst_Bezeichnung.WKN = Trim(LAktienkurs.WKN)
                        LLst_Bezeichnung.ISIN = Trim(LAktienkurs.ISIN)
                        LLst_Bezeichnung.TICKER = Trim(LAktienkurs.TICKER)
                        LLst_Bezeichnung.Waehrung = Trim(LAktienkurs.WAEHRUNG)
                        ' The number after Now is the look-back in days. 1 fetches the latest
                        ' close, and the period checks below pass the days from Zeitraum_in_Tagen
                        ' in the same place.
                        If LKurs_Datum.ReadIsinWknKuerzelDatum(Helper.Trim(LLst_Bezeichnung.ISIN), Helper.Trim(LLst_Bezeichnung.WKN), Helper.Trim(LLst_Bezeichnung.TICKER), LLst_Bezeichnung.Waehrung, Now, 1, GSQLServer, LAktienkurs.SPLITTINGFAKTOR, LAktienkurs.AKTIENART, GMandant) Then
                            LDbl_Kurs_Datum = LKurs_Datum.DATUM
                            LDbl_Kurs_Close = LKurs_Datum.KursClose
                            If LAktienkurs.AKTIENART <> 8 Then 'Keine Fonds
                                ' Split adjustment: the close is scaled by the split factor stored
                                ' with that quote over the share's current factor. For example, a
                                ' close of 200 at factor 1 with a current factor of 2 gives 200 ×
                                ' 1 / 2 = 100.
                                LDbl_Kurs_Close = LDbl_Kurs_Close * LKurs_Datum.SPLITTINGFAKTOR / LAktienkurs.SPLITTINGFAKTOR
                            Else
                                LDbl_Kurs_Close = LDbl_Kurs_Close
                            End If
                        Else
                            LDbl_Kurs_Datum = 0.0
                            LDbl_Kurs_Close = 0.0
                        End If

                        ' Alerts are only evaluated when a newer price date exists than the last
                        ' check. Pruefungsdatum is saved first, so each price date is judged once.
                        ' If the save fails, no comparison is made at all.
                        If LAktie.Pruefungsdatum < LKurs_Datum.KursDatum Then
                            LAktie.Pruefungsdatum = LKurs_Datum.KursDatum
                            If LAktie.Change(GSQLServer, GMandant) Then
                                ' Zeitraum 1: in Tagen:----------------------------------------------------------------
                                Dim LInt_Status As Integer = 0 'neu
                                Dim LInt_Zeitraum1 As Integer = Zeitraum_in_Tagen(LAktie.Zeitraum1)
                                If LZeitraum1.ReadIsinWknKuerzelDatum(Helper.Trim(LLst_Bezeichnung.ISIN), Helper.Trim(LLst_Bezeichnung.WKN), Helper.Trim(LLst_Bezeichnung.TICKER), LLst_Bezeichnung.Waehrung, Now, LInt_Zeitraum1, GSQLServer, LAktienkurs.SPLITTINGFAKTOR, LAktienkurs.AKTIENART, GMandant) Then
                                    LDbl_Zeitraum1_Kurs_Datum = LZeitraum1.DATUM
                                    LDbl_Zeitraum1_Kurs_Close = LZeitraum1.KursClose
                                    If LAktienkurs.AKTIENART <> 8 Then 'Keine Fonds
                                        LDbl_Zeitraum1_Kurs_Close = LDbl_Zeitraum1_Kurs_Close * LZeitraum1.SPLITTINGFAKTOR / LAktienkurs.SPLITTINGFAKTOR
                                    Else
                                        LDbl_Zeitraum1_Kurs_Close = LDbl_Zeitraum1_Kurs_Close
                                    End If
                                Else
                                    LDbl_Zeitraum1_Kurs_Datum = 0.0
                                    LDbl_Zeitraum1_Kurs_Close = 0.0
                                End If
                                ' When the period read fails, the date stays 0, so the message
                                ' shows the OLE automation base date instead of a real quote date.
                                Dim LStr_Zeitraum1 As String = Format(Date.FromOADate(LDbl_Zeitraum1_Kurs_Datum), "dd.MM.yyyy HH:mm")
                                ' Rise threshold. With a base close of 100 and KursschwankungPlus
                                ' 5, the current close must exceed 100 + 100 × 5 / 100 = 105. A
                                ' rise to 107 is reported as (107 − 100) / 100 × 100 = 7 %.
                                If LDbl_Zeitraum1_Kurs_Close > 0 AndAlso LDbl_Kurs_Close > LDbl_Zeitraum1_Kurs_Close + LDbl_Zeitraum1_Kurs_Close * LAktie.KursschwankungPlus / 100 Then
                                    'Kurs ist gestiegen
                                    Dim LStr_Differenz As String = Helper.Zahlformat((LDbl_Kurs_Close - LDbl_Zeitraum1_Kurs_Close) / LDbl_Zeitraum1_Kurs_Close * 100, ZAHLFORMAT_ART.normal, False, True, 2)
                                    Dim LStr_Infotext As String = LAktie.Gesellschaft & Space(2) & "Zeitraum 1 (" & LStr_Zeitraum1 & "): Der Schlusskurs ist über " & LAktie.KursschwankungPlus.ToString & " Prozent gestiegen (" & LStr_Differenz & " %)"
                                    ' Entwicklung 1 (LInt_Objekt) colours rising entries light
                                    ' green in the list, and Aktivitaet 0 marks the entry as a
                                    ' share price for the direct call.
                                    Aktivitaet_hinzufuegen(LAktie.Gesellschaft, LStr_Infotext, LAktie.Pruefungsdatum, LInt_Status, LAktie.Befehl1, LInt_Objekt, 0)
                                End If
                                ' Fall threshold. With a base close of 100 and KursschwankungMinus
                                ' 5, the current close must drop below 95. The difference is shown
                                ' negative, for example 93 gives −7 %.
                                If LDbl_Kurs_Close < LDbl_Zeitraum1_Kurs_Close - LDbl_Zeitraum1_Kurs_Close * LAktie.KursschwankungMinus / 100 Then
                                    'Kurs ist gefallen
                                    Dim LStr_Differenz As String = Helper.Zahlformat((LDbl_Kurs_Close - LDbl_Zeitraum1_Kurs_Close) / LDbl_Zeitraum1_Kurs_Close * 100, ZAHLFORMAT_ART.normal, False, True, 2)
                                    Dim LStr_Infotext As String = LAktie.Gesellschaft & Space(2) & "Zeitraum 1 (" & LStr_Zeitraum1 & "): Der Schlusskurs ist über " & LAktie.KursschwankungMinus.ToString & " Prozent gefallen (" & LStr_Differenz & " %)"
                                    ' Entwicklung 2 (LInt_Gefunden) colours falling entries red.
                                    Aktivitaet_hinzufuegen(LAktie.Gesellschaft, LStr_Infotext, LAktie.Pruefungsdatum, LInt_Status, LAktie.Befehl1, LInt_Gefunden, 0)
                                End If

                                '2. Zeitraum: in Tagen:----------------------------------------------------------------
                                Dim LInt_Zeitraum2 As Integer = Zeitraum_in_Tagen(LAktie.Zeitraum2)
                                If LZeitraum2.ReadIsinWknKuerzelDatum(Helper.Trim(LLst_Bezeichnung.ISIN), Helper.Trim(LLst_Bezeichnung.WKN), Helper.Trim(LLst_Bezeichnung.TICKER), LLst_Bezeichnung.Waehrung, Now, LInt_Zeitraum2, GSQLServer, LAktienkurs.SPLITTINGFAKTOR, LAktienkurs.AKTIENART, GMandant) Then
                                    LDbl_Zeitraum2_Kurs_Datum = LZeitraum2.DATUM
                                    LDbl_Zeitraum2_Kurs_Close = LZeitraum2.KursClose
                                    If LAktienkurs.AKTIENART <> 8 Then 'Keine Fonds
                                        LDbl_Zeitraum2_Kurs_Close = LDbl_Zeitraum2_Kurs_Close * LZeitraum2.SPLITTINGFAKTOR / LAktienkurs.SPLITTINGFAKTOR
                                    Else
                                        LDbl_Zeitraum2_Kurs_Close = LDbl_Zeitraum2_Kurs_Close
                                    End If
                                Else
                                    LDbl_Zeitraum2_Kurs_Datum = 0.0
                                    LDbl_Zeitraum2_Kurs_Close = 0.0
                                End If
                                Dim LStr_Zeitraum2 As String = Format(Date.FromOADate(LDbl_Zeitraum2_Kurs_Datum), "dd.MM.yyyy HH:mm")
                                If LDbl_Zeitraum2_Kurs_Close > 0 AndAlso LDbl_Kurs_Close > LDbl_Zeitraum2_Kurs_Close + LDbl_Zeitraum2_Kurs_Close * LAktie.KursschwankungPlus / 100 Then
                                    Dim LStr_Differenz As String = Helper.Zahlformat((LDbl_Kurs_Close - LDbl_Zeitraum2_Kurs_Close) / LDbl_Zeitraum2_Kurs_Close * 100, ZAHLFORMAT_ART.normal, False, True, 2)
                                    'Kurs ist gestiegen
                                    Dim LStr_Infotext As String = LAktie.Gesellschaft & Space(2) & "Zeitraum 2 (" & LStr_Zeitraum2 & "): Der Schlusskurs ist über " & LAktie.KursschwankungPlus.ToString & " Prozent gestiegen (" & LStr_Differenz & " %)"
                                    Aktivitaet_hinzufuegen(LAktie.Gesellschaft, LStr_Infotext, LAktie.Pruefungsdatum, LInt_Status, LAktie.Befehl1, LInt_Objekt, 0)
                                End If
                                If LDbl_Kurs_Close < LDbl_Zeitraum2_Kurs_Close - LDbl_Zeitraum2_Kurs_Close * LAktie.KursschwankungMinus / 100 Then
                                    'Kurs ist gefallen
                                    Dim LStr_Differenz As String = Helper.Zahlformat((LDbl_Kurs_Close - LDbl_Zeitraum2_Kurs_Close) / LDbl_Zeitraum2_Kurs_Close * 100, ZAHLFORMAT_ART.normal, False, True, 2)
                                    Dim LStr_Infotext As String = LAktie.Gesellschaft & Space(2) & "Zeitraum 2 (" & LStr_Zeitraum2 & "): Der Schlusskurs ist über " & LAktie.KursschwankungMinus.ToString & " Prozent gefallen (" & LStr_Differenz & " %)"
                                    Aktivitaet_hinzufuegen(LAktie.Gesellschaft, LStr_Infotext, LAktie.Pruefungsdatum, LInt_Status, LAktie.Befehl1, LInt_Gefunden, 0)
                                End If
                                '3. Zeitraum: in Tagen:----------------------------------------------------------------
                                Dim LInt_Zeitraum3 As Integer = Zeitraum_in_Tagen(LAktie.Zeitraum3)
                                If LZeitraum3.ReadIsinWknKuerzelDatum(Helper.Trim(LLst_Bezeichnung.ISIN), Helper.Trim(LLst_Bezeichnung.WKN), Helper.Trim(LLst_Bezeichnung.TICKER), LLst_Bezeichnung.Waehrung, Now, LInt_Zeitraum3, GSQLServer, LAktienkurs.SPLITTINGFAKTOR, LAktienkurs.AKTIENART, GMandant) Then
                                    LDbl_Zeitraum3_Kurs_Datum = LZeitraum3.DATUM
                                    LDbl_Zeitraum3_Kurs_Close = LZeitraum3.KursClose
                                    If LAktienkurs.AKTIENART <> 8 Then 'Keine Fonds
                                        LDbl_Zeitraum3_Kurs_Close = LDbl_Zeitraum3_Kurs_Close * LZeitraum3.SPLITTINGFAKTOR / LAktienkurs.SPLITTINGFAKTOR
                                    Else
                                        LDbl_Zeitraum3_Kurs_Close = LDbl_Zeitraum3_Kurs_Close
                                    End If
                                Else
                                    LDbl_Zeitraum3_Kurs_Datum = 0.0
                                    LDbl_Zeitraum3_Kurs_Close = 0.0
                                End If
                                Dim LStr_Zeitraum3 As String = Format(Date.FromOADate(LDbl_Zeitraum3_Kurs_Datum), "dd.MM.yyyy HH:mm")
                                If LDbl_Zeitraum3_Kurs_Close > 0 AndAlso LDbl_Kurs_Close > LDbl_Zeitraum3_Kurs_Close + LDbl_Zeitraum3_Kurs_Close * LAktie.KursschwankungPlus / 100 Then
                                    Dim LStr_Differenz As String = Helper.Zahlformat((LDbl_Kurs_Close - LDbl_Zeitraum3_Kurs_Close) / LDbl_Zeitraum3_Kurs_Close * 100, ZAHLFORMAT_ART.normal, False, True, 2)
                                    'Kurs ist gestiegen
                                    Dim LStr_Infotext As String = LAktie.Gesellschaft & Space(2) & "Zeitraum 3 (" & LStr_Zeitraum3 & "): Der Schlusskurs ist über " & LAktie.KursschwankungPlus.ToString & " Prozent gestiegen (" & LStr_Differenz & " %)"
                                    Aktivitaet_hinzufuegen(LAktie.Gesellschaft, LStr_Infotext, LAktie.Pruefungsdatum, LInt_Status, LAktie.Befehl1, LInt_Objekt, 0)
                                End If
                                If LDbl_Kurs_Close < LDbl_Zeitraum3_Kurs_Close - LDbl_Zeitraum3_Kurs_Close * LAktie.KursschwankungMinus / 100 Then
                                    'Kurs ist gefallen
                                    Dim LStr_Differenz As String = Helper.Zahlformat((LDbl_Kurs_Close - LDbl_Zeitraum3_Kurs_Close) / LDbl_Zeitraum3_Kurs_Close * 100, ZAHLFORMAT_ART.normal, False, True, 2)
                                    Dim LStr_Infotext As String = LAktie.Gesellschaft & Space(2) & "Zeitraum 3 (" & LStr_Zeitraum3 & "): Der Schlusskurs ist über " & LAktie.KursschwankungMinus.ToString & " Prozent gefallen (" & LStr_Differenz & " %)"
                                    Aktivitaet_hinzufuegen(LAktie.Gesellschaft, LStr_Infotext, LAktie.Pruefungsdatum, LInt_Status, LAktie.Befehl1, LInt_Gefunden, 0)
                                End If
                            Else
                                HelperModul.Info_Zeile("ERROR", "Datumsprüfung für " & LAktie.Gesellschaft & " konnte nicht gespeichert werden.", "", False)
                            End If
                        End If
                    End If
                Next
                'Alle Informationen auflisten
                Aktivitaeten_auflisten(LvAktivitaeten, MInt_Zeile_Aktivitaeten)
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Aktien_KI:Aktienkurse_pruefen", ex.Message, True, True, False)
        End Try
        HelperModul.OKOFF()
    End Sub
    ''' <summary>
    ''' Writes one activity record and then runs the command stored with the monitored object.
    ''' Status 0 marks it new, Entwicklung picks the list colour, and Aktivitaet picks what the
    ''' direct call opens (0 share price, 1 booking).
    ''' </summary>
    Sub Aktivitaet_hinzufuegen(LStr_Gesellschaft As String, LStr_Infotext As String, LDat_Pruefungsdatum As Date, LInt_Status As Integer, LStr_Befehl As String, LInt_Entwicklung As Integer, LInt_Aktivitaet As Integer)
        '0 neu
        '1 gelesen anzeigen (Farbig)
        '2 ok
        Dim LProtokoll As New FIMANKIAktivitaeten
        LProtokoll.Objekt = LStr_Gesellschaft
        LProtokoll.Infotext = LStr_Infotext
        LProtokoll.Pruefungsdatum = LDat_Pruefungsdatum
        LProtokoll.Status = LInt_Status
        LProtokoll.Entwicklung = LInt_Entwicklung
        LProtokoll.Aktivitaet = LInt_Aktivitaet
        If LProtokoll.Add(GSQLServer, GMandant) Then
            'Call Abfrage Aktivität = Kurs, Vorbuchung...
            Call Chat_Eingabe(LStr_Befehl, LStr_Infotext)
        End If
    End Sub
    ''' <summary>
    ''' Maps a stored period index to days, for example index 4 gives 14 days. An index outside 0 to
    ''' 6 gives 0.
    ''' </summary>
    Function Zeitraum_in_Tagen(LInt_Zeitraum_Nummer As Integer) As Integer
        Dim LInd_Tage As Integer = 0
        Select Case LInt_Zeitraum_Nummer

            Case 0
                LInd_Tage = 1
            Case 1
                LInd_Tage = 3
            Case 2
                LInd_Tage = 5
            Case 3
                LInd_Tage = 7
            Case 4
                LInd_Tage = 14
            Case 5
                LInd_Tage = 30
            Case 6
                LInd_Tage = 60

        End Select
        Return LInd_Tage
    End Function
    ''' <summary>
    ''' Loads the on/off flag and the check interval for the current client. It fills the dialog
    ''' controls only when LBoo_AnzeigeOberflaeche is True, and always sets the timer interval.
    ''' </summary>
    Sub AktieKI_Einstellungen_einlesen(chkKIAktivieren As CheckBox, cboKIStundenIntervall As ComboBox, TTimer As Timer, LBoo_AnzeigeOberflaeche As Boolean)
        Try
            ' Monitoring is off when no setting is stored.
            GBoo_KI_aktiv = INI.Read(INI.INI_Mandanten_Namen & "KI", "aktiv", False, INI.INIPROFIL.MANDANT, GMandant)
            ' Defaults to index 11, which is 540 minutes, when the setting is missing.
            Dim LInt_KI_StundenIntervall As Integer = INI.Read(INI.INI_Mandanten_Namen & "KI", "StundenIntervall", 11, INI.INIPROFIL.MANDANT, GMandant)
            If LBoo_AnzeigeOberflaeche Then
                chkKIAktivieren.Checked = GBoo_KI_aktiv
                ' The stored index must exist in the combo box. Otherwise setting it throws, the
                ' Catch is reached, and the timer interval is not set.
                cboKIStundenIntervall.SelectedIndex = LInt_KI_StundenIntervall
            Else
                'Anzeige auf Hauptmenue_MDIForm

            End If

            Dim LInt_Minutenintervall As Integer = 0
            ' Maps the combo box index to minutes. An index outside 0 to 12 leaves 0 minutes.
            Select Case LInt_KI_StundenIntervall
                Case 0
                    LInt_Minutenintervall = 10
                Case 1 '15 Minuten
                    LInt_Minutenintervall = 15
                Case 2 '30 Minuten
                    LInt_Minutenintervall = 30
                Case 3 ' 1 Stunde
                    LInt_Minutenintervall = 60
                Case 4 ' 2 Stunden
                    LInt_Minutenintervall = 120
                Case 5 ' 3 Stunden
                    LInt_Minutenintervall = 180
                Case 6 ' 4 Stunden
                    LInt_Minutenintervall = 240
                Case 7 ' 5 Stunden
                    LInt_Minutenintervall = 300
                Case 8 ' 6 Stunden
                    LInt_Minutenintervall = 360
                Case 9 ' 7 Stunden
                    LInt_Minutenintervall = 420
                Case 10 ' 8 Stunden
                    LInt_Minutenintervall = 480
                Case 11 ' 9 Stunden
                    LInt_Minutenintervall = 540
                Case 12 ' 12 Stunden
                    LInt_Minutenintervall = 720
            End Select
            ' Timer intervals are in milliseconds, so 60000 turns minutes into milliseconds. For
            ' example, the default index 11 gives 540 minutes, which is 60000 × 540 + 1 = 32400001
            ' ms. The + 1 keeps the interval at 1 ms or more when no case matched and the minutes
            ' stayed 0.
            TTimer.Interval = 60000 * LInt_Minutenintervall + 1 'Minuten
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Aktien_KI:Einstellungen_einlesen", ex.Message, True, True, False)
        End Try
    End Sub
    ''' <summary>
    ''' Marks the selected activity as read and returns its row, so the caller can reselect it after
    ''' relisting. Only status 0 moves to 1; read and done entries are left unchanged.
    ''' </summary>
    Function Aktivität_gelesen(LvAktivitaeten As ListView) As Integer
        Dim LInt_Zeile As Integer = 0
        Try
            ' The activity number comes from the Tag set in Aktivitaeten_auflisten.
            Dim LInt_AktivitaetNR As Integer = Helper.Get_Tag(LvAktivitaeten)
            LInt_Zeile = Helper.Get_Zeile(LvAktivitaeten)
            Dim LProtokoll As New FIMANKIAktivitaeten
            LProtokoll.NR = LInt_AktivitaetNR
            If LProtokoll.Read(LInt_AktivitaetNR, GSQLServer, GMandant) Then
                If LProtokoll.Status = 0 Then
                    LProtokoll.Status = 1
                    If Not LProtokoll.ChangeStatus(GSQLServer, GMandant) Then
                        HelperModul.Info_Zeile("ERROR", "Der Status für diese Aktivität kann nicht geändert werden.", "", False)
                    End If
                End If
            Else
                HelperModul.Info_Zeile("ERROR", "Aktivität kann nicht gelesen werden", "", False)
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "KI:Aktivität_gelesen", ex.Message, True, True, False)
        End Try
        Return LInt_Zeile
    End Function
    ''' <summary>
    ''' Opens the module that belongs to the selected activity. Share entries open price management
    ''' searched for the object; booking entries open booking entry.
    ''' </summary>
    Sub Direkt_aus_KIAktivitaeten_aufrufen(LvAktivitaeten As ListView)
        Try
            Dim LInt_AktivitaetNR As Integer = Helper.Get_Tag(LvAktivitaeten)
            Dim LProtokoll As New FIMANKIAktivitaeten
            If LProtokoll.Read(LInt_AktivitaetNR, GSQLServer, GMandant) Then
                ' An empty object name gives nothing to search for, so only a hint is shown.
                If Trim(LProtokoll.Objekt) <> "" Then
                    Select Case LProtokoll.Aktivitaet
                        Case 0 'Kurs
                            HelperModul.Info_Zeile("DEBUG", "--- KI:AKTIEN_Datenbank_oeffnen/Direkt_aus_KIAktivitaeten_aufrufen ---", "", False)

                            FIMANDatenbank.GSQLServer = Aktien_Modul.AKTIEN_Datenbank_oeffnen(False, True, Aktien_Modul.ENU_FORMMODULE.AktienKurse_verwalten4, False)
                            ' The search text is set before the form is opened and searched, so
                            ' the search at 793 finds this activity's object.
                            Aktien_Kurseverwaltung.TxtSuchen.Text = LProtokoll.Objekt
                            KI.Chat_Eingabe("kursverwaltung")
                            Aktien_Kurseverwaltung.Aktie_suchen()
                            Aktien_Kurseverwaltung.auflisten(GSQLServer)
                        Case 1 'Buchung
                            KI.Chat_Eingabe("buchen")
                    End Select
                Else
                    HelperModul.Agenten_Speak("Kursanzeige", "Es wurde noch kein Wert eingegeben", True, True, AgentenSpeakIcons.Stop)
                End If
            Else
                HelperModul.Info_Zeile("ERROR", "Aktivität kann nicht gelesen werden", "", False)
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "KI:Kursverwaltung_aus_KIAktivitaeten_aufrufen", ex.Message, True, True, False)
        End Try

    End Sub
#End Region

End Module
