''' <summary>
''' Collects the bank-transfer procedures and the state they share. Transfers are stored and listed
''' through FIMANUeberweisung. A disk-exchange file is written from them, executed transfers are
''' posted to the journal, HBCI statement settings are kept per contact, and IBANs are checked.
''' Aufrufen_Überweisungen_DTA drives the main path: it writes the A, C and E records, copies each
''' written transfer through Überweisungen_erweitern and marks it executed, then calls
''' Überweisungen_buchen and, if asked, Überweisungen_löschen. T_ÜberweisungsDatenbank is a single
''' shared record buffer that is cleared, filled, normalised and written in that order by separate
''' procedures. The GSI_HBCI_ globals are filled by
''' Überweisungen_HBCI_Kontoauszug_Grunddatei_auslesen and written back by the matching _speichern
''' procedure under the same keys.
''' </summary>
Friend Module Ueberweisungs_Modul

    Public GBoo_Überweisungen_geladen As Boolean

    ''' <summary>
    ''' Name of the disk-exchange file that Aufrufen_Überweisungen_DTA creates in the drive or
    ''' folder held in GStr_DTA_LW.
    ''' </summary>
    Const MCStr_Überweisungs_Datei As String = "DTAUS0"
    ''' <summary>
    ''' Characters that Check_Zeichen keeps unchanged after upper-casing. Space, period, comma and
    ''' the listed symbols belong to the set, so a text such as "MUELLER &amp; CO." passes through
    ''' as it is.
    ''' </summary>
    Const MCStr_OK_Zeichen As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789 .,&-/+*%"
    Const MCStr_Falsch_Zeichen As String = "äöüßÄÖÜ"
    ''' <summary>
    ''' Target drive or folder for the disk-exchange file. It goes through Helper.QualifyPath before
    ''' the file name is appended, and it is shown in the prompt that asks for the disk.
    ''' </summary>
    Public GStr_DTA_LW As String
    ''' <summary>
    ''' Bank name that selects the own bank from FIMANEigeneBank.Liste. It also selects which
    ''' transfers go into the file, by exact string equality with AUFTRAGGEBER_BANK.
    ''' </summary>
    Public GStr_DTA_Bank As String
    ''' <summary>
    ''' In the A record, 0 writes "G" and any other value writes "L".
    ''' </summary>
    Public GInt_Überweisung_Gutschrift As Integer
    ''' <summary>
    ''' In the A record, 0 writes "K" and any other value writes "B".
    ''' </summary>
    Public GInt_Überweisung_Kundendiskette As Integer
    ''' <summary>
    ''' Chooses the five-character payment code written into every C record. Each value from 0 to 9
    ''' maps to its own code; any other value writes no code line at that position.
    ''' </summary>
    Public GInt_Überweisung_ZahlungArt As Integer
    ''' <summary>
    ''' When true, the accompanying slip is printed a second time with ART 1, after the first print
    ''' with ART 0.
    ''' </summary>
    Public GBoo_Überweisung_Zettel_Kopie As Boolean
    Public GBoo_Überweisung_Absender_Kopf As Boolean
    ''' <summary>
    ''' When true, the user is asked to load paper and the control list print is started after the
    ''' slips.
    ''' </summary>
    Public GBoo_Überweisung_KontrolListe As Boolean
    ''' <summary>
    ''' Written into the A record and into every C record: 0 gives a single space and 1 gives "1".
    ''' Other values write no line at that position.
    ''' </summary>
    Public GInt_Währung_DTA_Nummer As Integer
    ''' <summary>
    ''' Posting date in dd.MM form, set by Überweisungen_buchen for each transfer it posts.
    ''' Aufrufen_Überweisungen_DTA passes the value left from the last posting to
    ''' Überweisungen_erweitern, which stamps DATUM from the current day anyway.
    ''' </summary>
    Private MStr_Datum As String

    ''' <summary>
    ''' HBCI account identification code, loaded by Grunddatei_auslesen and saved by
    ''' Grunddatei_speichern. The StringInt values here are used through their Text member, and
    ''' Summe_neu also through Zahl.
    ''' </summary>
    Public GSI_HBCI_AccountIdentificationCode As Helper.StringInt

    ''' <summary>
    ''' HKKAZ state: last statement date, the von/bis range and the old and new totals. All of them
    ''' are read together and saved together under the key prefix HSK.&lt;contact&gt;. or
    ''' HSS.&lt;contact&gt;.
    ''' </summary>
    Public GSI_HBCI_HKKAZ_letzter_Stand_Datum As Helper.StringInt
    Public GSI_HBCI_HKKAZ_Stand_Datum_von As Helper.StringInt
    Public GSI_HBCI_HKKAZ_Stand_Datum_bis As Helper.StringInt
    Public GSI_HBCI_HKKAZ_Summe_alt As Helper.StringInt
    ''' <summary>
    ''' KontoAbfrage returns this value's Zahl, formatted with two decimals, as its result.
    ''' </summary>
    Public GSI_HBCI_HKKAZ_Summe_neu As Helper.StringInt
    ''' <summary>
    ''' Saved as its ToString text and parsed back with ConvertToInteger when loaded.
    ''' </summary>
    Public GInt_HBCI_HKKAZ_letzter_Datensatz_im_Kontoauszug As Integer

    Public GSI_HBCI_HKCAN_Stand_Datum_von As Helper.StringInt
    Public GSI_HBCI_HKCAN_Stand_Datum_bis As Helper.StringInt
    Public GSI_HBCI_HKCAN_letzter_Stand_Datum As Helper.StringInt

    ''' <summary>
    ''' HKKAN counterparts of the HKKAZ dates, stored under the same prefix with keys ending in
    ''' _HKKAN. When loaded, the last date is clamped to three days back in the same way.
    ''' </summary>
    Public GSI_HBCI_HKKAN_letzter_Stand_Datum As Helper.StringInt
    Public GSI_HBCI_HKKAN_Stand_Datum_von As Helper.StringInt
    Public GSI_HBCI_HKKAN_Stand_Datum_bis As Helper.StringInt

    ''' <summary>
    ''' One transfer account as read from the .UEK file. The file holds the fields in declaration
    ''' order, except that IBAN comes last in each block and only appears from format version 2 on.
    ''' </summary>
    Public Structure KONTEN_SATZ
        Public KURZZEICHEN As String
        Public Nummer As String

        Public namen1 As String
        Public namen2 As String
        Public namen3 As String
        Public BANK As String
        Public BLZ As String
        Public IBAN As String

        Public KONTONUMMER As String
        Public KENNUNG2_TEXT As String
        ''' <summary>
        ''' ONLINE and the three KENNUNG values each come from their own line, parsed with
        ''' ConvertToInteger.
        ''' </summary>
        Public ONLINE As Integer
        Public KENNUNG1 As Integer
        Public KENNUNG2 As Integer
        Public KENNUNG3 As Integer
    End Structure

    ''' <summary>
    ''' Upper bound of T_ÜberweisungsKonto. VB bounds are inclusive, so the table has eleven slots,
    ''' 0 to 10. The same constant also caps the access code number in the open procedures before
    ''' T_Code is indexed.
    ''' </summary>
    Public Const CGInt_ÜberweisungsKonto_max As Integer = 10
    Public T_ÜberweisungsKonto(CGInt_ÜberweisungsKonto_max) As KONTEN_SATZ
    ''' <summary>
    ''' Taken from the second line of the .UEK file. The loader's loop runs from 0 up to this value
    ''' inclusive.
    ''' </summary>
    Public GInt_ÜberweisungsKonto_Anzahl As Integer

    ''' <summary>
    ''' Read after überweisungen_DTA_Assistent closes. The disk prompt, the file and all later steps
    ''' of Aufrufen_Überweisungen_DTA happen only while it is true.
    ''' </summary>
    Public GBoo_DTA_durchführen As Boolean
    Public GBoo_Überweisungen_Formular_Anzeige As Boolean
    ''' <summary>
    ''' Checked after the database assistant returns for SQLite and SQL Compact. False ends
    ''' Überweisungen_Datenbanken_öffnen at once with a false result.
    ''' </summary>
    Public GBoo_Datenbank_ÜberweisungenDB_MDB_erstellen As Boolean
    ''' <summary>
    ''' The same check for SQL Server and SQL Server Express.
    ''' </summary>
    Public GBoo_Datenbank_ÜberweisungenDB_SQL_erstellen As Boolean
    ''' <summary>
    ''' Cut lengths for BIC (11) and IBAN (34) when values are copied into T_ÜberweisungsDatenbank.
    ''' </summary>
    Public Const Laenge_BIC As Integer = 11
    Public Const Laenge_IBAN As Integer = 34
    ''' <summary>
    ''' Shared one-record buffer. Ueberweisung_aus_DB_lesen clears it and then reads into it,
    ''' Überweisungen_erweitern fills it, UeberweisungenDatenbank_pruefen normalises it, and
    ''' _schreiben or _aendern persist it. Each step works on what the previous one left, so fields
    ''' a step does not set keep their older values.
    ''' </summary>
    Public T_ÜberweisungsDatenbank As New FIMANÜberweisungen
    '******************************************************************
    '*                                                                *
    '*     DBZugriffs-Prozeduren für die Überweisungs-Datenbank       *
    '*                                                                *
    '******************************************************************


    Public Function DBUeberweisungen_Satz_hinzufügen(
                        ByVal LStr_Auftr_Bank As String,
                        ByVal LStr_Auftr_BLZ As String,
                        ByVal LStr_Auftr_IBAN As String,
                        ByVal LStr_Auftr_BIC As String,
                        ByVal LStr_Datum As String,
                        ByVal LStr_Datum_Ende As String,
                        ByVal LStr_Empf_Name As String,
                        ByVal LStr_Empf_Konto As String,
                        ByVal LStr_Empf_BLZ As String,
                        ByVal LStr_Empf_Bank As String,
                        ByVal LDou_Betrag As Double,
                        ByVal LStr_Verwendungszweck1 As String,
                        ByVal LStr_Verwendungszweck2 As String,
                        ByVal LStr_Verwendungszweck3 As String,
                        ByVal LStr_Verwendungszweck4 As String,
                        ByVal LStr_AG As String,
                        ByVal LStr_Konto As String,
                        ByVal LStr_Dummy As String,
                        ByVal LStr_Beleg As String,
                        ByVal LStr_Soll_Erstellung As String,
                        ByVal LStr_Haben_Erstellung As String,
                        ByVal LStr_Soll_Ausgleich As String,
                        ByVal LStr_Haben_Ausgleich As String,
                        ByVal LBoo_Buchen As Boolean,
                        ByVal Text20 As String,
                        ByVal LStr_BankMethode As String,
                        ByVal LBoo_AUSFUEHREN_DTA As Boolean,
                        ByVal LBoo_AUSFUEHREN_HBCI As Boolean,
                        ByVal LBoo_AUSFUEHREN_PIN As Boolean,
                        ByVal LStr_Währung As String,
                        ByVal LInt_ZeitRhytmus As Integer,
                        ByVal LBoo_Ausführen_Auslandsüberweisung As Boolean,
                        ByVal LStr_IBAN As String,
                        ByVal LStr_BIC As String,
                        ByVal LStr_Zielland As String
                        ) As Boolean


        ' Stays false unless the store hands back a nonzero ID.
        Dim LBoo_Check As Boolean = False

        ' A new object for each call, so no values from an earlier call are carried into the
        ' record.
        Dim LUeba As New FIMANUeberweisung

        'Datensatz aufbauen
        LUeba.AUFTRAGGEBER_BANK = LStr_Auftr_Bank
        LUeba.AUFTRAGGEBER_BLZ = LStr_Auftr_BLZ
        ' DateValue parses the text with the current culture and drops any time part. Text it
        ' cannot parse throws, and with no handler here the exception reaches the caller before
        ' anything is stored.
        LUeba.TERMIN_DATUM = DateValue(LStr_Datum).Date
        ' The end date is parsed the same way, so an unparseable end date also throws before the
        ' record is saved.
        LUeba.TERMIN_DATUM_ENDE = DateValue(LStr_Datum_Ende)
        LUeba.EMPFAENGER_NAME = LStr_Empf_Name
        LUeba.EMPFAENGER_KONTO = LStr_Empf_Konto
        LUeba.EMPFAENGER_BLZ = LStr_Empf_BLZ
        LUeba.EMPFAENGER_BANK = LStr_Empf_Bank
        LUeba.BETRAG = LDou_Betrag
        LUeba.WAEHRUNG = LStr_Währung
        LUeba.VERWENDUNGSZWECK1 = LStr_Verwendungszweck1
        LUeba.VERWENDUNGSZWECK2 = LStr_Verwendungszweck2
        LUeba.VERWENDUNGSZWECK3 = LStr_Verwendungszweck3
        LUeba.VERWENDUNGSZWECK4 = LStr_Verwendungszweck4
        LUeba.AUFTRAGGEBER_NAME = LStr_AG
        LUeba.AUFTRAGGEBER_KONTO = LStr_Konto
        LUeba.ZEIT_RHYMTMUS = 0
        LUeba.BELEG = LStr_Beleg
        LUeba.Konto_Soll_Erstellung = LStr_Soll_Erstellung
        LUeba.Konto_Haben_Erstellung = LStr_Haben_Erstellung
        LUeba.Konto_Soll_Ausgleich = LStr_Soll_Ausgleich
        LUeba.Konto_Haben_Ausgleich = LStr_Haben_Ausgleich
        LUeba.BUCHEN = LBoo_Buchen
        ' New records start as not executed (0). The disk-exchange run sets 1, and
        ' Überweisungen_buchen only posts records whose value is 1.
        LUeba.UEBERWEISUNG_DURCHGEFUEHRT = 0 ' = False
        LUeba.BANKMETHODE = LStr_BankMethode
        LUeba.AUSFUEHREN_HBCI = LBoo_AUSFUEHREN_HBCI
        LUeba.AUSFUEHREN_DTA = LBoo_AUSFUEHREN_DTA
        LUeba.AUSFUEHREN_PIN = LBoo_AUSFUEHREN_PIN
        LUeba.ZEIT_RHYMTMUS = LInt_ZeitRhytmus
        ' The foreign-transfer flag goes into AUSFUEHREN_SEPA. The IBAN, BIC and target country
        ' that follow belong to the recipient, while the Auftr_ values below belong to the
        ' ordering account.
        LUeba.AUSFUEHREN_SEPA = LBoo_Ausführen_Auslandsüberweisung
        LUeba.EMPFAENGER_IBAN = LStr_IBAN
        LUeba.EMPFAENGER_BIC = LStr_BIC
        LUeba.EMPFAENGER_Zielland = LStr_Zielland
        LUeba.AUFTRAGGEBER_IBAN = LStr_Auftr_IBAN
        LUeba.AUFTRAGGEBER_BIC = LStr_Auftr_BIC


        ' DauerHinzufuegen receives the shared SQL server settings and the current mandant. Its
        ' result is taken as the new record's ID, with 0 treated as not stored.
        Dim LInt_ID As Integer = LUeba.DauerHinzufuegen(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
        If LInt_ID = 0 Then
            'Fehler !
        Else
            LBoo_Check = True
        End If

        DBUeberweisungen_Satz_hinzufügen = LBoo_Check

    End Function

    ''' <summary>
    ''' Opens the transfer form as a maximised MDI child. This needs the banking licence and an
    ''' access code that grants transfers. Without the licence nothing happens. A code number above
    ''' CGInt_ÜberweisungsKonto_max skips the T_Code lookup and shows neither the form nor the
    ''' no-access message.
    ''' </summary>
    Public Sub Online_Bankung_aufrufen()

        If GBoo_Lizenz_Banking Then
            If GInt_ZugangsBerechtigungs_Code_Nr <= CGInt_ÜberweisungsKonto_max Then
                If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).ÜBERWEISUNGEN Then

                    Try
                        Überweisungen_Formular.MdiParent = Hauptmenue_MDIForm
                        Überweisungen_Formular.WindowState = FormWindowState.Maximized
                        Überweisungen_Formular.Show()
                    Catch LExc_err As Exception
                        ' An exception while showing the form is reported through Fehler.Anzeige
                        ' and goes no further.
                        Fehler.Anzeige("ERROR", "Online_Bankung_aufrufen", LExc_err, LExc_err.Message, True, True, False)
                    End Try
                Else
                    Kein_Zugriff()
                End If
            End If
        Else
        End If
    End Sub

    ''' <summary>
    ''' Applies the same licence and access checks as Online_Bankung_aufrufen. It then opens the
    ''' transfer database non-modally with display on and new-setup mode off, passing LvFehler
    ''' through unchanged.
    ''' </summary>
    Public Sub Überweisung_Datenbank_aufrufen(ByVal LvFehler As ListView)

        If GBoo_Lizenz_Banking Then
            If GInt_ZugangsBerechtigungs_Code_Nr <= CGInt_ÜberweisungsKonto_max Then
                If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).ÜBERWEISUNGEN Then

                    Try
                        Überweisungen_Datenbanken_öffnen(False, True, FIMANDatenbank.GSQLServer, LvFehler, False)
                    Catch LExc_err As Exception
                        Fehler.Anzeige("ERROR", "Überweisung_Datenbank_aufrufen", LExc_err, LExc_err.Message, True, True, False)
                    End Try
                Else
                    Kein_Zugriff()
                End If
            End If
        Else
        End If
    End Sub

    ''' <summary>
    ''' Routes a ribbon choice to the database form. Choices without a case are ignored, and the
    ''' print choice only shows a not-available note.
    ''' </summary>
    Public Sub Banking_DB_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)

        Select Case LAus_Menue_Nummer
            Case Auswahl.Beenden : Überweisungs_Datenbank.Menue_beenden()
            Case Auswahl.Hinzufuegen : Überweisungs_Datenbank.MenuHinzufuegen()
            Case Auswahl.Aendern : Überweisungs_Datenbank.MenuAendern()
            Case Auswahl.Loeschen : Überweisungs_Datenbank.MenuLoeschen()
            Case Auswahl.Neu : Überweisungs_Datenbank.MenuNeu()
            Case Auswahl.Ueberweisung_durchfuehren : Überweisungs_Datenbank.MenuUeberweisungDurchfuehren()
            Case Auswahl.Drucken : Noch_Nicht("Hier gibt es keinen Ausdruck")
            Case Auswahl.Hilfe : Überweisungs_Datenbank.Hilfe_Assistent(False)

        End Select
    End Sub

    ''' <summary>
    ''' Routes ribbon choices for the transfer form. The view choices all go through Modul_Anzeige,
    ''' which receives a Formular value and the shared SQL server settings.
    ''' </summary>
    Public Sub Banking_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)

        Select Case LAus_Menue_Nummer
            Case Auswahl.Beenden : Überweisungen_Formular.Modul_beenden()
            Case Auswahl.Neu : Überweisungen_Formular.Ueberweisung_neu()
            Case Auswahl.Hinzufuegen : Überweisungen_Formular.Ueberweisung_hinzufuegen()
            Case Auswahl.Aendern : Überweisungen_Formular.Ueberweisung_aendern()
            Case Auswahl.Loeschen : Überweisungen_Formular.Ueberweisung_loeschen()
            Case Auswahl.Uebersicht : Überweisungen_Formular.Modul_Anzeige(Überweisungen_Formular.Formular.Uebersicht, FIMANDatenbank.GSQLServer)
            Case Auswahl.Formular : Überweisungen_Formular.Modul_Anzeige(Überweisungen_Formular.Formular.Ueberweisungsauftrag, FIMANDatenbank.GSQLServer)
            Case Auswahl.DTA : Überweisungen_Formular.Modul_Anzeige(Überweisungen_Formular.Formular.DTA, FIMANDatenbank.GSQLServer)
            Case Auswahl.Kontoauszug : Überweisungen_Formular.Modul_Anzeige(Überweisungen_Formular.Formular.Kontoauszug, FIMANDatenbank.GSQLServer)
            Case Auswahl.Anmeldung : Überweisungen_Formular.Modul_Anzeige(Überweisungen_Formular.Formular.AnAbmelden, FIMANDatenbank.GSQLServer)
            Case Auswahl.Ueberweisungen_ausfuehren : Überweisungen_Formular.Modul_Anzeige(Überweisungen_Formular.Formular.UeberweisungenAusfuehren, FIMANDatenbank.GSQLServer)
            Case Auswahl.Letzter_Auszug : Überweisungen_Formular.Modul_Anzeige(Überweisungen_Formular.Formular.LetzterAuszug, FIMANDatenbank.GSQLServer)
            Case Auswahl.Datenbank : Überweisungen_Formular.Modul_Anzeige(Überweisungen_Formular.Formular.Datenbank, FIMANDatenbank.GSQLServer)
            Case Auswahl.Depotauszug : Überweisungen_Formular.Modul_Anzeige(Überweisungen_Formular.Formular.Depotauszug, FIMANDatenbank.GSQLServer)
            Case Auswahl.Assistent : Überweisungen_Formular.Modul_Anzeige(Überweisungen_Formular.Formular.AssistentAufrufen, FIMANDatenbank.GSQLServer)
            Case Auswahl.Drucken : Noch_Nicht("Banking kann nicht gedruckt werden")
            Case Auswahl.Hilfe : Überweisungen_Formular.Hilfe_Assistent()
            Case Auswahl.Aktualisieren : Überweisungen_Formular.Aktualisieren()
        End Select
    End Sub

    '****************************************************************************************************************
    '                                      Daten-Management-Prozeduren
    '****************************************************************************************************************

    Public Sub Überweisungs_Konten_laden()

        Dim LStr_Versions_Pfad As String
        Dim LInt_Konto As Integer
        Dim LStr_Text As String
        Dim LStr_Versionen_Text As String
        Dim LStr_Lese_Zeile As String
        ' Runs only for the FIMAN_BOERSE_2004 program version, and only when Helper.Disk_Test
        ' returns true for the .UEK file. Otherwise the account table keeps its earlier contents.
        If GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.FIMAN_BOERSE_2004 Then

            If Helper.Disk_Test(FIMANParameter.GStr_Überweisungen_Pfad, FIMANParameter.GStr_Überweisungen_Datei & ".UEK", False, Hauptmenue_MDIForm.NotifyIcon1) Then

                ' The path is built from the qualified folder and the file name; the .UEK
                ' extension is added when the file is opened.
                LStr_Versions_Pfad = Helper.QualifyPath(FIMANParameter.GStr_Überweisungen_Pfad)
                LStr_Versions_Pfad = LStr_Versions_Pfad & FIMANParameter.GStr_Überweisungen_Datei

                Dim REAMD_Datei As System.IO.StreamReader
                REAMD_Datei = New System.IO.StreamReader(LStr_Versions_Pfad & ".UEK", System.Text.Encoding.Default)

                ' The first line is a version header compared as a string. A header sorting below
                ' ÜBERWEISUNGENKONTEN1 skips all account lines. ÜBERWEISUNGENKONTEN2 or higher
                ' adds one IBAN line to every account block.
                LStr_Versionen_Text = REAMD_Datei.ReadLine()
                'WIN-95-Programm-Version Header
                If LStr_Versionen_Text < "ÜBERWEISUNGENKONTEN1" Then
                Else

                    'Anzahl an Versions-Konfigurationsdateien

                    LStr_Text = REAMD_Datei.ReadLine

                    'von Visual-Basic-Datei lesen :
                    GInt_ÜberweisungsKonto_Anzahl = ConvertToInteger(LStr_Text)

                    ' Inclusive loop: a stored count of 2 reads three blocks into slots 0, 1 and
                    ' 2. Each block is thirteen lines, or fourteen with the IBAN line. Slots only
                    ' exist up to CGInt_ÜberweisungsKonto_max, so the stored count must not exceed
                    ' 10.
                    For LInt_Konto = 0 To GInt_ÜberweisungsKonto_Anzahl

                        T_ÜberweisungsKonto(LInt_Konto).KURZZEICHEN = REAMD_Datei.ReadLine()
                        T_ÜberweisungsKonto(LInt_Konto).Nummer = REAMD_Datei.ReadLine()

                        T_ÜberweisungsKonto(LInt_Konto).namen1 = REAMD_Datei.ReadLine()
                        T_ÜberweisungsKonto(LInt_Konto).namen2 = REAMD_Datei.ReadLine()
                        T_ÜberweisungsKonto(LInt_Konto).namen3 = REAMD_Datei.ReadLine()
                        T_ÜberweisungsKonto(LInt_Konto).BANK = REAMD_Datei.ReadLine()
                        T_ÜberweisungsKonto(LInt_Konto).BLZ = REAMD_Datei.ReadLine()
                        T_ÜberweisungsKonto(LInt_Konto).KONTONUMMER = REAMD_Datei.ReadLine()
                        T_ÜberweisungsKonto(LInt_Konto).KENNUNG2_TEXT = REAMD_Datei.ReadLine()

                        LStr_Lese_Zeile = REAMD_Datei.ReadLine()
                        T_ÜberweisungsKonto(LInt_Konto).ONLINE = ConvertToInteger(LStr_Lese_Zeile)

                        LStr_Lese_Zeile = REAMD_Datei.ReadLine()
                        T_ÜberweisungsKonto(LInt_Konto).KENNUNG1 = ConvertToInteger(LStr_Lese_Zeile)

                        LStr_Lese_Zeile = REAMD_Datei.ReadLine()
                        T_ÜberweisungsKonto(LInt_Konto).KENNUNG2 = ConvertToInteger(LStr_Lese_Zeile)

                        LStr_Lese_Zeile = REAMD_Datei.ReadLine()
                        T_ÜberweisungsKonto(LInt_Konto).KENNUNG3 = ConvertToInteger(LStr_Lese_Zeile)
                        ' Tested for each account, so in a version-2 file every block must end
                        ' with its IBAN line, or all later fields shift by one line.
                        If LStr_Versionen_Text >= "ÜBERWEISUNGENKONTEN2" Then

                            'Erweiterung um IBAN

                            T_ÜberweisungsKonto(LInt_Konto).IBAN = REAMD_Datei.ReadLine()

                        End If

                    Next LInt_Konto


                End If
                ' Closed on the normal path, including when the header is too old and no accounts
                ' were read.
                REAMD_Datei.Close()

            End If


        End If


    End Sub

    Public Sub Para_Ueberweisung_Load()
        'Versionsdaten wieder laden
        Dim LStr_INI As String

        If FIMANMandant.GStr_Mandant_Name <> "" Then
            LStr_INI = "Mandant-" & FIMANMandant.GStr_Mandant_Name & "-"
        Else
            LStr_INI = ""

        End If

    End Sub
    Public Sub Para_Ueberweisung_Save()
        '******************************************************************
        '*                                                                *
        '*                  Uberweisungen    Parameter speichern              *
        '*                                                                *
        '******************************************************************
        Dim LStr_INI As String


        If FIMANMandant.GStr_Mandant_Name <> "" Then
            LStr_INI = "Mandant-" & FIMANMandant.GStr_Mandant_Name & "-"
        Else
            LStr_INI = ""

        End If
    End Sub

    ''' <summary>
    ''' Writes the HBCI state globals to the settings store, one key each. The prefix is
    ''' HSK.&lt;contact&gt;. for DateiArt 1 and HSS.&lt;contact&gt;. for DateiArt 2; with contact
    ''' 1200 and DateiArt 1 the date key becomes HSK.1200.HBCI_Stand_Datum. Any other DateiArt
    ''' writes the bare key names. The names must match those in Grunddatei_auslesen, or the values
    ''' come back as defaults.
    ''' </summary>
    Public Sub Überweisungen_HBCI_Kontoauszug_Grunddatei_speichern(ByVal LInt_DateiArt As Integer, ByVal LStr_Kontakt As String)

        Dim LStr_Kontakt_Text As String = ""

        Info_Zeile("INFO", "Die Grunddaten werden nun gesichert.", "", False)

        If LInt_DateiArt = 1 Then
            LStr_Kontakt_Text = "HSK." & LStr_Kontakt & "."
        ElseIf LInt_DateiArt = 2 Then
            LStr_Kontakt_Text = "HSS." & LStr_Kontakt & "."
        End If

        Try
            ' Each call passes key, description, server settings, value text and mandant. The
            ' first write that throws ends the block through the Catch, so the values after it are
            ' not saved.
            FIMANSettings.SettingSchreiben(LStr_Kontakt_Text & "HBCI_AccountIDCode", "HBCI AccountIdentificationsCode", FIMANDatenbank.GSQLServer, GSI_HBCI_AccountIdentificationCode.Text, FIMANMandant.GMandant)

            FIMANSettings.SettingSchreiben(LStr_Kontakt_Text & "HBCI_Stand_Datum", "HBCI letzter Datums-Stand", FIMANDatenbank.GSQLServer, GSI_HBCI_HKKAZ_letzter_Stand_Datum.Text, FIMANMandant.GMandant)
            FIMANSettings.SettingSchreiben(LStr_Kontakt_Text & "HBCI_Stand_Datum_von", "HBCI Stand Datum von", FIMANDatenbank.GSQLServer, GSI_HBCI_HKKAZ_Stand_Datum_von.Text, FIMANMandant.GMandant)
            FIMANSettings.SettingSchreiben(LStr_Kontakt_Text & "HBCI_Stand_Datum_bis", "HBCI Stand Datum bis", FIMANDatenbank.GSQLServer, GSI_HBCI_HKKAZ_Stand_Datum_bis.Text, FIMANMandant.GMandant)
            FIMANSettings.SettingSchreiben(LStr_Kontakt_Text & "HBCI_Summe_alt", "HBCI Summe alt", FIMANDatenbank.GSQLServer, GSI_HBCI_HKKAZ_Summe_alt.Text, FIMANMandant.GMandant)
            FIMANSettings.SettingSchreiben(LStr_Kontakt_Text & "HBCI_Summe_neu", "HBCI Summe neu", FIMANDatenbank.GSQLServer, GSI_HBCI_HKKAZ_Summe_neu.Text, FIMANMandant.GMandant)
            ' The integer is stored as text and turned back into a number with ConvertToInteger
            ' when loaded.
            FIMANSettings.SettingSchreiben(LStr_Kontakt_Text & "HBCI_Datensatz_Kontoauszug", "HBCI letzter Datensatz im Kontoauszug", FIMANDatenbank.GSQLServer, GInt_HBCI_HKKAZ_letzter_Datensatz_im_Kontoauszug.ToString, FIMANMandant.GMandant)


            ' The HKKAN keys differ from the HKKAZ keys only by the _HKKAN ending, so both sets
            ' can sit under one contact prefix.
            FIMANSettings.SettingSchreiben(LStr_Kontakt_Text & "HBCI_Stand_Datum_HKKAN", "HBCI letzter Datums-Stand_HKKAN", FIMANDatenbank.GSQLServer, GSI_HBCI_HKKAN_letzter_Stand_Datum.Text, FIMANMandant.GMandant)
            FIMANSettings.SettingSchreiben(LStr_Kontakt_Text & "HBCI_Stand_Datum_von_HKKAN", "HBCI Stand Datum von_HKKAN", FIMANDatenbank.GSQLServer, GSI_HBCI_HKKAN_Stand_Datum_von.Text, FIMANMandant.GMandant)
            FIMANSettings.SettingSchreiben(LStr_Kontakt_Text & "HBCI_Stand_Datum_bis_HKKAN", "HBCI Stand Datum bis_HKKAN", FIMANDatenbank.GSQLServer, GSI_HBCI_HKKAN_Stand_Datum_bis.Text, FIMANMandant.GMandant)

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Überweisungen_HBCI_Kontoauszug_Grunddatei_speichern", ex, ex.Message, True, True, False)
        End Try


    End Sub

    ''' <summary>
    ''' Writes the old and new balance and their dates to a text file, one number per line,
    ''' replacing earlier contents. The file name is the mandant data path, then the contact, then
    ''' .HSK for DateiArt 1 or .HSS for DateiArt 2. Str writes a period as the decimal separator and
    ''' a leading space for values that are not negative, so 1234.5 appears as " 1234.5".
    ''' </summary>
    Public Sub Überweisungen_HBCI_Kontoauszug_Summen_speichern(ByVal LInt_DateiArt As Integer, ByVal LStr_Kontakt As String, ByVal LStr_CurrencyCode As String, ByVal LStr_OriginalCurrencyCode As String, ByVal LDou_alter_Kontostand_Summe As Double, ByVal LDou_alter_Kontostand_Datum As Double, ByVal LDou_neuer_Kontostand_Summe As Double, ByVal LDou_neuer_Kontostand_Datum As Double)

        ' The number from FreeFile is closed again in Finally, so it is released even when a write
        ' throws.
        Dim LInt_File As Integer = FreeFile()

        Try
            Dim LStr_Kontakt_Text As String = ""

            If LInt_DateiArt = 1 Then
                LStr_Kontakt_Text = ".HSK"
            ElseIf LInt_DateiArt = 2 Then
                LStr_Kontakt_Text = ".HSS"
            End If

            FileClose(LInt_File)
            ' The contact is appended straight to Datenpfad, so that path must already end with a
            ' separator. OpenMode.Output creates the file or empties an existing one.
            FileOpen(LInt_File, FIMANMandant.GMandant.Datenpfad & LStr_Kontakt & LStr_Kontakt_Text, OpenMode.Output, OpenAccess.Write)
            ' Lock without a record range covers the whole file until Unlock.
            Lock(LInt_File)

            ' The dates arrive as Double values, in the same number form that FromOADate reads
            ' elsewhere in this module.
            PrintLine(LInt_File, Str(LDou_alter_Kontostand_Summe))
            PrintLine(LInt_File, Str(LDou_alter_Kontostand_Datum))

            PrintLine(LInt_File, Str(LDou_neuer_Kontostand_Summe))
            PrintLine(LInt_File, Str(LDou_neuer_Kontostand_Datum))

            Unlock(LInt_File)

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Überweisungen_HBCI_Kontoauszug_Summen_speichern", ex, ex.Message, True, True, False)
        Finally
            FileClose(LInt_File)
        End Try


    End Sub

    ''' <summary>
    ''' Stores one bank statement line unless ReadCheck finds it already stored, so fetching an
    ''' overlapping date range again adds no duplicates. Both dates arrive as OLE Automation numbers
    ''' (days with a fractional time) and are converted with Date.FromOADate.
    ''' </summary>
    Public Sub Überweisungen_HBCI_Kontoauszug_AuszugsZeile_speichern(ByVal LStr_Kontonummer As String, ByVal LDou_ValidityDate As Double, ByVal LDou_EntryDate As Double, ByVal LStr_BusinessTransactionText As String, ByVal LDou_Amount As Double, ByVal LStr_CurrencyCode As String, ByVal LStr_OriginalCurrencyCode As String, ByVal LDou_OriginalAmount As Double, ByVal LStr_ÜberweisungsName As String, ByVal LStr_VerwendungsZweck0 As String,
                                                                ByVal LStr_Verwendungszweck1 As String, ByVal LStr_Verwendungszweck2 As String, ByVal LStr_Verwendungszweck3 As String, ByVal LStr_Verwendungszweck4 As String, ByVal LStr_VerwendungsZweck5 As String, ByVal LStr_AccountNumber As String, ByVal LStr_Bankcode As String, ByVal LStr_BusinessTransactionCode As String, ByVal LStr_InstitutionReference As String, ByVal LStr_PrimaNoteNumber As String, ByVal LStr_TextKeySupplement As String, ByVal LStr_TransactionType As String)

        Try


            Dim LStr_AuszugsNummer As String = ""
            Dim LUeba_Kontoauszug As New FIMANBankingKontoauszug
            LUeba_Kontoauszug.KontoNummer = LStr_Kontonummer
            LUeba_Kontoauszug.ValidityDate = Date.FromOADate(LDou_ValidityDate)
            LUeba_Kontoauszug.EntryDate = Date.FromOADate(LDou_EntryDate)
            LUeba_Kontoauszug.BusinessTransactionText = LStr_BusinessTransactionText
            LUeba_Kontoauszug.Amount = LDou_Amount
            LUeba_Kontoauszug.CurrencyCode = LStr_CurrencyCode
            LUeba_Kontoauszug.OriginalCurrencyCode = LStr_OriginalCurrencyCode
            LUeba_Kontoauszug.OriginalAmount = LDou_OriginalAmount

            LStr_VerwendungsZweck0 = Replace(LStr_VerwendungsZweck0, vbLf, " ")
            LStr_VerwendungsZweck0 = Replace(LStr_VerwendungsZweck0, vbCr, " ")
            LUeba_Kontoauszug.VerwendungsZweck0 = LStr_VerwendungsZweck0

            LStr_Verwendungszweck1 = Replace(LStr_Verwendungszweck1, vbLf, " ")
            LStr_Verwendungszweck1 = Replace(LStr_Verwendungszweck1, vbCr, " ")
            LUeba_Kontoauszug.Verwendungszweck1 = LStr_Verwendungszweck1

            LStr_Verwendungszweck2 = Replace(LStr_Verwendungszweck2, vbLf, " ")
            LStr_Verwendungszweck2 = Replace(LStr_Verwendungszweck2, vbCr, " ")
            LUeba_Kontoauszug.Verwendungszweck2 = LStr_Verwendungszweck2

            LUeba_Kontoauszug.Verwendungszweck3 = LStr_Verwendungszweck3
            LUeba_Kontoauszug.Verwendungszweck4 = LStr_Verwendungszweck4
            LUeba_Kontoauszug.VerwendungsZweck5 = LStr_VerwendungsZweck5
            LUeba_Kontoauszug.BusinessTransactionCode = LStr_BusinessTransactionCode
            LUeba_Kontoauszug.InstitutionReference = LStr_InstitutionReference
            LUeba_Kontoauszug.PrimaNoteNumber = LStr_PrimaNoteNumber
            LUeba_Kontoauszug.TextKeySupplement = LStr_TextKeySupplement
            LUeba_Kontoauszug.TransactionType = LStr_TransactionType

            LStr_ÜberweisungsName = Replace(LStr_ÜberweisungsName, vbLf, " ")
            LStr_ÜberweisungsName = Replace(LStr_ÜberweisungsName, vbCr, " ")
            LUeba_Kontoauszug.UeberweisungsName = LStr_ÜberweisungsName

            LUeba_Kontoauszug.AccountNumber = LStr_AccountNumber
            LUeba_Kontoauszug.Bankcode = LStr_Bankcode

            ' From here on, AuszugPruefen_auf_Null's result is the object that is checked and
            ' added.
            LUeba_Kontoauszug = FIMANBankingKontoauszug.AuszugPruefen_auf_Null(LUeba_Kontoauszug)

            ' ReadCheck gets the record both as its target and as its argument. True counts as
            ' already stored and skips Add without a message.
            If LUeba_Kontoauszug.ReadCheck(LUeba_Kontoauszug, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = True Then
                'Satz existert bereits !
            Else
                If LUeba_Kontoauszug.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = True Then
                    'alles ok mit dem Speichern
                Else
                    Fehler.Anzeige("ERROR", "Überweisungen_HBCI_Kontoauszug_AuszugsZeile_speichern", "Der Datensatz kann nicht gespeichert werden:" & LUeba_Kontoauszug.VerwendungsZweck0, True, True, False)
                End If
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Überweisungen_HBCI_Kontoauszug_AuszugsZeile_speichern", ex, ex.Message, True, True, False)
        End Try


    End Sub

    ''' <summary>
    ''' Loads the HBCI state globals with the same keys Grunddatei_speichern uses. Every read is
    ''' given a default built from the current day: 360 days back for the last dates, 90 days back
    ''' to today for the range, and empty totals.
    ''' </summary>
    Public Sub Überweisungen_HBCI_Kontoauszug_Grunddatei_auslesen(ByVal LInt_DateiArt As Integer, ByVal LStr_Kontakt As String)

        Try
            ' The contact is trimmed before it goes into the key, so " 1200 " and "1200" read the
            ' same settings. Grunddatei_speichern does not trim, so callers must pass it trimmed
            ' there for the keys to match.
            LStr_Kontakt = Helper.Trim(LStr_Kontakt)

            Info_Zeile("INFO", "Die Grunddaten werden ermittelt", "", False)

            Dim LStr_Kontakt_Anfang As String = ""

            If LInt_DateiArt = 1 Then
                LStr_Kontakt_Anfang = "HSK." & LStr_Kontakt & "."
            ElseIf LInt_DateiArt = 2 Then
                LStr_Kontakt_Anfang = "HSS." & LStr_Kontakt & "."
            End If

            Dim LSI_AccountIDCode As New Helper.StringInt("", 0)
            ' The result replaces the global object outright rather than being copied into it.
            GSI_HBCI_AccountIdentificationCode = FIMANSettings.SettingAuslesen(LStr_Kontakt_Anfang & "HBCI_AccountIDCode", LSI_AccountIDCode, "HBCI AccountIdentificationsCode", FIMANDatenbank.GSQLServer, True, FIMANMandant.GMandant)

            'Datum muss mind. 3 Tage in der Vergangenheit liegen. deshalb wird das Datum so gesetzt, dass es ungültige Datensätze geben wird. Diese müssen überprüft werden (Betrag).

            Dim LSI_letzter_Stand_Datum As New Helper.StringInt(Format(Now.AddDays(-360), "dd.MM.yyyy"), 0)
            GSI_HBCI_HKKAZ_letzter_Stand_Datum = FIMANSettings.SettingAuslesen(LStr_Kontakt_Anfang & "HBCI_Stand_Datum", LSI_letzter_Stand_Datum, "HBCI letzter Datums-Stand", FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)

            ' Clamp: a stored date later than three days before now is replaced by the date three
            ' days back. A date ten days back stays, and yesterday becomes three days ago.
            ' Unparseable stored text makes DateValue throw; the Catch then reports it, and the
            ' settings after this point are not loaded.
            If DateValue(GSI_HBCI_HKKAZ_letzter_Stand_Datum.Text) > Now.AddDays(-3) Then
                GSI_HBCI_HKKAZ_letzter_Stand_Datum.Text = Now.AddDays(-3).ToShortDateString
            End If

            ' The defaults use dd.MM.yyyy, while the clamped value above uses ToShortDateString
            ' and therefore the current culture's short format.
            Dim LSI_Stand_Datum_von As New Helper.StringInt(Format(Now.AddDays(-90), "dd.MM.yyyy"), 0)
            GSI_HBCI_HKKAZ_Stand_Datum_von = FIMANSettings.SettingAuslesen(LStr_Kontakt_Anfang & "HBCI_Stand_Datum_von", LSI_Stand_Datum_von, "HBCI Stand Datum von", FIMANDatenbank.GSQLServer, True, FIMANMandant.GMandant)

            Dim LSI_Stand_Datum_bis As New Helper.StringInt(Format(Now, "dd.MM.yyyy"), 0)
            GSI_HBCI_HKKAZ_Stand_Datum_bis = FIMANSettings.SettingAuslesen(LStr_Kontakt_Anfang & "HBCI_Stand_Datum_bis", LSI_Stand_Datum_bis, "HBCI Stand Datum bis", FIMANDatenbank.GSQLServer, True, FIMANMandant.GMandant)


            Dim LSI_Summe_alt As New Helper.StringInt("", 0)
            GSI_HBCI_HKKAZ_Summe_alt = FIMANSettings.SettingAuslesen(LStr_Kontakt_Anfang & "HBCI_Summe_alt", LSI_Summe_alt, "HBCI Summe alt", FIMANDatenbank.GSQLServer, True, FIMANMandant.GMandant)

            Dim LSI_Summe_neu As New Helper.StringInt("", 0)
            GSI_HBCI_HKKAZ_Summe_neu = FIMANSettings.SettingAuslesen(LStr_Kontakt_Anfang & "HBCI_Summe_neu", LSI_Summe_neu, "HBCI Summe neu", FIMANDatenbank.GSQLServer, True, FIMANMandant.GMandant)

            Dim LSI_Datensatz_im_Kontoauszug As New Helper.StringInt("", 0)
            ' Reads the stored text and converts it with ConvertToInteger in one step.
            GInt_HBCI_HKKAZ_letzter_Datensatz_im_Kontoauszug = ConvertToInteger(FIMANSettings.SettingAuslesen(LStr_Kontakt_Anfang & "HBCI_Datensatz_Kontoauszug", LSI_Datensatz_im_Kontoauszug, "HBCI letzter Datensatz im Kontoauszug", FIMANDatenbank.GSQLServer, True, FIMANMandant.GMandant).Text)

            'HKKAN

            Dim LSI_letzter_Stand_Datum_HKKAN As New Helper.StringInt(Format(Now.AddDays(-360), "dd.MM.yyyy"), 0)
            GSI_HBCI_HKKAN_letzter_Stand_Datum = FIMANSettings.SettingAuslesen(LStr_Kontakt_Anfang & "HBCI_Stand_Datum_HKKAN", LSI_letzter_Stand_Datum_HKKAN, "HBCI letzter Datums-Stand_HKKAN", FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)

            ' The same three-day clamp for the HKKAN last date.
            If DateValue(GSI_HBCI_HKKAN_letzter_Stand_Datum.Text) > Now.AddDays(-3) Then
                GSI_HBCI_HKKAN_letzter_Stand_Datum.Text = Now.AddDays(-3).ToShortDateString
            End If

            Dim LSI_Stand_Datum_von_HKKAN As New Helper.StringInt(Format(Now.AddDays(-90), "dd.MM.yyyy"), 0)
            GSI_HBCI_HKKAN_Stand_Datum_von = FIMANSettings.SettingAuslesen(LStr_Kontakt_Anfang & "HBCI_Stand_Datum_von_HKKAN", LSI_Stand_Datum_von_HKKAN, "HBCI Stand Datum von_HKKAN", FIMANDatenbank.GSQLServer, True, FIMANMandant.GMandant)

            Dim LSI_Stand_Datum_bis_HKKAN As New Helper.StringInt(Format(Now, "dd.MM.yyyy"), 0)
            GSI_HBCI_HKKAN_Stand_Datum_bis = FIMANSettings.SettingAuslesen(LStr_Kontakt_Anfang & "HBCI_Stand_Datum_bis_HKKAN", LSI_Stand_Datum_bis_HKKAN, "HBCI Stand Datum bis_HKKAN", FIMANDatenbank.GSQLServer, True, FIMANMandant.GMandant)

        Catch ex As Exception
            ' Globals read before the exception keep their new values; the ones after it keep
            ' whatever they held before this call.
            Fehler.Anzeige("ERROR", "Überweisungen_HBCI_Kontoauszug_Grunddatei_auslesen", ex, ex.Message, True, True, False)

        Finally

        End Try


    End Sub
    ''' <summary>
    ''' Upper-cases the text, then replaces every character outside MCStr_OK_Zeichen. Ä, Ö, Ü and ß
    ''' become [, \, ] and ~, and everything else becomes a period. The length never changes, so
    ''' fields padded before the call keep their width; "Müller GmbH" becomes "M]LLER GMBH".
    ''' </summary>
    Public Function Check_Zeichen(ByVal LStr_Text As String) As String

        Dim LInt_i As Integer

        ' Upper-casing first means ä, ö and ü already arrive as Ä, Ö and Ü. ß has no
        ' single-character upper form and stays ß, so its own branch is still reached.
        LStr_Text = UCase(LStr_Text)

        For LInt_i = 1 To Len(LStr_Text)
            ' Mid and InStr count from 1, and InStr gives 0 when the character is not in the
            ' allowed set.
            If InStr(MCStr_OK_Zeichen, Mid(LStr_Text, LInt_i, 1)) = 0 Then
                If InStr("äÄ", Mid(LStr_Text, LInt_i, 1)) > 0 Then
                    'Umlaute werden falsch übertragen
                    Mid(LStr_Text, LInt_i, 1) = "["
                ElseIf InStr("öÖ", Mid(LStr_Text, LInt_i, 1)) > 0 Then
                    Mid(LStr_Text, LInt_i, 1) = "\"
                ElseIf InStr("üÜ", Mid(LStr_Text, LInt_i, 1)) > 0 Then
                    Mid(LStr_Text, LInt_i, 1) = "]"
                ElseIf InStr("ß", Mid(LStr_Text, LInt_i, 1)) > 0 Then
                    Mid(LStr_Text, LInt_i, 1) = "~"
                Else
                    ' Any other character outside the set, such as @, _ or an accented letter,
                    ' becomes a period.
                    Mid(LStr_Text, LInt_i, 1) = "."
                End If
            Else

            End If
        Next LInt_i

        Check_Zeichen = LStr_Text

    End Function


    '****************************************************************************************************************
    '                                      Drucken
    '****************************************************************************************************************


    Public Sub Überweisung_Kontroll_Liste(ByVal LInt_Drucker As Integer, ByVal banken As Integer)

        Noch_Nicht_Planung("Überweisungs-Kontroll-Liste geht noch nicht")

    End Sub

    '****************************************************************************************************************
    '                                      Buchungen
    '****************************************************************************************************************
    Public Sub Überweisungen_buchen(ByVal LStr_Beleg As String, ByVal LStr_Datum As String, ByVal LvFehler As ListView, ByVal LDat_OPTermin As Date, ByVal LBoo_TerminBuchen As Boolean)
        '******************************************************************
        '*                                                                *
        '*              Überweisungsbuchungen durchführen                 *
        '*                                                                *
        '******************************************************************

        Dim LInt_Kontenstring As Integer
        Dim LInt_i As Integer

        'sollen alle alten Überweisungen auch gebucht werden ?
        Dim LOK As Integer
        ' Posting starts only after Yes. The list covers the whole transfer table, so transfers
        ' executed earlier but not yet posted are posted now as well.
        LOK = MsgBox("Sollen alle durchgeführten Überweisungen gebucht werden ? Es werden evtl. auch ältere ungebuchte Überweisungen jetzt gebucht.", MsgBoxStyle.YesNo, "Buchen")

        If LOK = vbYes Then

            Info_Zeile("Prüfe Banken ...", "", "", False)

            Dim LStr_Sortierung As String = Konstanten.UeberweisungSortierung_Standard
            Dim LLis_Überweisung As New List(Of FIMANUeberweisung)

            ' EinzelListe returns every stored transfer in the standard sort order. The checks
            ' below keep only those marked executed and still flagged for posting.
            LLis_Überweisung = FIMANUeberweisung.EinzelListe(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant, LStr_Sortierung)

            If LLis_Überweisung.Count > 0 Then

                For LInt_i = 0 To LLis_Überweisung.Count - 1

                    Dim LUeba_Ueberweisung As New FIMANUeberweisung

                    LUeba_Ueberweisung = LLis_Überweisung(LInt_i)


                    ' UEBERWEISUNG_DURCHGEFUEHRT becomes 1 in the disk-exchange run. BUCHEN is
                    ' cleared once a posting has been saved, so a transfer is not posted twice
                    ' when this runs again.
                    If LUeba_Ueberweisung.UEBERWEISUNG_DURCHGEFUEHRT = 1 Then
                        If LUeba_Ueberweisung.BUCHEN Then


                            '************************************************************************************************************
                            '1. Datensatz in Datei schreiben

                            MStr_Datum = LStr_Datum

                            Dim LStr_Konto_Soll_Erstellung As String = LUeba_Ueberweisung.Konto_Soll_Erstellung
                            Dim LStr_Konto_Haben_Erstellung As String = LUeba_Ueberweisung.Konto_Haben_Erstellung
                            Dim LStr_Konto_Soll_Ausgleich As String = LUeba_Ueberweisung.Konto_Soll_Ausgleich
                            Dim LStr_Konto_Haben_Ausgleich As String = LUeba_Ueberweisung.Konto_Haben_Ausgleich
                            ' Both the account lookups and the journal's main accounts use the
                            ' Erstellung accounts. The Ausgleich accounts are only passed on to
                            ' JournalZeile.
                            Dim LStr_Konto_Soll As String = LUeba_Ueberweisung.Konto_Soll_Erstellung
                            Dim LStr_Konto_Haben As String = LUeba_Ueberweisung.Konto_Haben_Erstellung
                            Dim LDou_Betrag As Double = LUeba_Ueberweisung.BETRAG
                            ' The journal text is the recipient name with the prefix ÜW:, for
                            ' example ÜW:Stadtwerke.
                            Dim LStr_Empfaengername As String = "ÜW:" & LUeba_Ueberweisung.EMPFAENGER_NAME
                            Dim Verw1 As String = LUeba_Ueberweisung.VERWENDUNGSZWECK1
                            Dim Verw2 As String = LUeba_Ueberweisung.VERWENDUNGSZWECK2

                            Dim LBoo_Sepa As Boolean = LUeba_Ueberweisung.AUSFUEHREN_SEPA
                            Dim LStr_Empfaenger_IBAN As String = LUeba_Ueberweisung.EMPFAENGER_IBAN
                            Dim LStr_Empfaenger_BIC As String = LUeba_Ueberweisung.EMPFAENGER_BIC
                            Dim LStr_Empfaenger_Zielland As String = LUeba_Ueberweisung.EMPFAENGER_Zielland
                            Dim LInt_Adresse_Schluessel As Integer = LUeba_Ueberweisung.Adresse_Schluessel

                            Info_Zeile("Buchung: " & LStr_Konto_Soll & "/" & LStr_Konto_Haben & " " & Str(LDou_Betrag) & " " & LStr_Empfaengername, "", "", False)

                            ' Account numbers are padded with spaces and cut to 15 characters
                            ' before lookup, so "1200" is looked up as "1200" followed by eleven
                            ' spaces.
                            Dim LStr_ErstesKonto As String = Left(LStr_Konto_Soll & "                                                         ", 15)

                            ' Right after each successful Kontopruefen call, the code copies the
                            ' search position from GInt_Konto_Suche_Zeile and
                            ' GInt_Konto_Suche_Klasse into the booking coordinates. Copying them
                            ' at once keeps the first account's position from being lost to the
                            ' second lookup.
                            If Kontopruefen(FIMANParameter.GStr_BuchungsJahr, LStr_ErstesKonto) Then
                                GInt_BuchenKoordinaten_ox1 = GInt_Konto_Suche_Zeile
                                GInt_BuchenKoordinaten_oy1 = GInt_Konto_Suche_Klasse

                                LInt_Kontenstring = 1
                            Else
                                ' An account that is not found sets the amount to 0, and the
                                ' counter, so a count left from the transfer before cannot reach 2.
                                LDou_Betrag = 0
                                LInt_Kontenstring = 0
                            End If

                            Dim LStr_ZweitesKonto As String = Left(LStr_Konto_Haben & "                                                         ", 15)
                            ' The counter reaches 2 only when both accounts are found. A missing
                            ' Haben account sets the amount to 0 and leaves the counter at 1.
                            If Kontopruefen(FIMANParameter.GStr_BuchungsJahr, LStr_ZweitesKonto) Then
                                GInt_BuchenKoordinaten_ox2 = GInt_Konto_Suche_Zeile
                                GInt_BuchenKoordinaten_oy2 = GInt_Konto_Suche_Klasse

                                LInt_Kontenstring = LInt_Kontenstring + 1
                            Else
                                LDou_Betrag = 0
                            End If
                            ' With both accounts found, a journal line is built and posted.
                            ' Otherwise a message names the recipient, and the transfer keeps
                            ' BUCHEN set for a later run.
                            If LInt_Kontenstring = 2 Then
                                Dim LStr_Waehrung As String = LUeba_Ueberweisung.WAEHRUNG
                                Dim LJou_Daten As New FIMANJournal
                                Dim LInt_Journalzeile As Integer
                                Dim LInt_Journalseite As Integer
                                LInt_Journalzeile = 0
                                LInt_Journalseite = 6

                                Dim LBoo_Steuerrelevant As Boolean = LUeba_Ueberweisung.Steuerrelevanz
                                Dim LStr_SteuerrelevanzKategorie As String = LUeba_Ueberweisung.SteuerrelevanzKategorie

                                ' The amount is passed three times: as the posting amount and as
                                ' the first value of two groups of eight, whose other seven
                                ' entries are 0. The accounts follow the same layout: the Soll and
                                ' the Haben account each come first, followed by seven empty
                                ' strings.
                                LJou_Daten = JournalZeile(FIMANParameter.GStr_BuchungsJahr, 0, 0, LStr_Beleg, MStr_Datum, LStr_Konto_Soll_Erstellung, LStr_Konto_Haben_Erstellung, LStr_Konto_Soll_Ausgleich, LStr_Konto_Haben_Ausgleich, LDou_Betrag, LStr_Empfaengername, Verw1, Verw2, False, False, 0, 0, 0, 0, LInt_Journalzeile, LInt_Journalseite, LStr_Konto_Soll, "", "", "", "", "", "", "", LStr_Konto_Haben, "", "", "", "", "", "", "", LDou_Betrag, 0, 0, 0, 0, 0, 0, 0, LDou_Betrag, 0, 0, 0, 0, 0, 0, 0, LJou_Daten, LStr_Waehrung, LInt_Adresse_Schluessel, LBoo_Steuerrelevant, LStr_SteuerrelevanzKategorie)
                                ' BUCHEN receives the coordinates saved after the two lookups and
                                ' returns the journal ID. That ID is stored on the transfer and
                                ' used to attach documents.
                                Dim LInt_Jo_id As Integer = BUCHEN(FIMANParameter.GStr_BuchungsJahr, 1, GT_BuchungsArt(GInt_Buchungsart_Ist, FIMANSprache.GInt_Sprache).Code, LInt_Journalzeile, LInt_Journalseite, False, False, GInt_BuchenKoordinaten_oy1, GInt_BuchenKoordinaten_ox1, GInt_BuchenKoordinaten_oy2, GInt_BuchenKoordinaten_ox2, LDou_Betrag, LJou_Daten)

                                Überweisungen_erweitern(LUeba_Ueberweisung.EMPFAENGER_NAME,
                                                        Helper.Trim(LUeba_Ueberweisung.EMPFAENGER_KONTO),
                                                        Helper.Trim(LUeba_Ueberweisung.EMPFAENGER_BLZ),
                                                        Helper.Trim(LUeba_Ueberweisung.EMPFAENGER_BANK),
                                                        Helper.Trim(LUeba_Ueberweisung.AUFTRAGGEBER_BANK),
                                                        Helper.Trim(LUeba_Ueberweisung.AUFTRAGGEBER_BLZ),
                                                        Helper.Trim(LUeba_Ueberweisung.AUFTRAGGEBER_IBAN),
                                                        Helper.Trim(LUeba_Ueberweisung.AUFTRAGGEBER_BIC),
                                                        LStr_Datum,
                                                        LUeba_Ueberweisung.BETRAG,
                                                        LUeba_Ueberweisung.VERWENDUNGSZWECK1,
                                                        LUeba_Ueberweisung.VERWENDUNGSZWECK2,
                                                        LUeba_Ueberweisung.VERWENDUNGSZWECK3,
                                                        LUeba_Ueberweisung.VERWENDUNGSZWECK4,
                                                        LUeba_Ueberweisung.AUFTRAGGEBER_NAME,
                                                        LUeba_Ueberweisung.AUFTRAGGEBER_KONTO,
                                                        LUeba_Ueberweisung.BELEG,
                                                        LUeba_Ueberweisung.Konto_Soll_Erstellung,
                                                        LUeba_Ueberweisung.Konto_Haben_Erstellung,
                                                        LUeba_Ueberweisung.Konto_Soll_Ausgleich,
                                                        LUeba_Ueberweisung.Konto_Haben_Ausgleich,
                                                        LUeba_Ueberweisung.BUCHEN,
                                                        True, LBoo_Sepa,
                                                        LStr_Empfaenger_IBAN,
                                                        LStr_Empfaenger_BIC,
                                                        LStr_Empfaenger_Zielland,
                                                        LvFehler,
                                                        False, LStr_Waehrung)

                                'Journal bereits gebucht
                                LUeba_Ueberweisung.BUCHEN = False
                                ' The journal ID and the cleared BUCHEN flag are saved together by
                                ' EinzelAendern. If that save fails, the record stays flagged and
                                ' would be posted again on the next run.
                                LUeba_Ueberweisung.Jo_ID = LInt_Jo_id

                                If LUeba_Ueberweisung.EinzelAendern(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = False Then
                                    Fehler.Anzeige("ERROR", "Überweisungen_buchen", "Der Datensatz kann nicht gespeichert werden", True, True, False)
                                End If

                                ' Follow-up options and cost distribution run after the transfer
                                ' record has been written back, and they use the same journal data
                                ' and amount.
                                Call NachBuchen_Optionen_durchfuehren(LJou_Daten, LDat_OPTermin, LBoo_TerminBuchen)


                                Dim LKos_Kostenart As Integer = LUeba_Ueberweisung.Kostenart
                                Dim LKos_Kostenstelle As Integer = LUeba_Ueberweisung.Objekt
                                Dim LKos_Ausgabeart As Integer = LUeba_Ueberweisung.Ausgabeart
                                Dim LStr_AUwaehrung As String = LUeba_Ueberweisung.WAEHRUNG
                                ' The dd.MM posting date gets a period and the booking year
                                ' appended, and the result is parsed with Convert.ToDateTime under
                                ' the current culture.
                                Dim LStr_datefelder0 As Date = Convert.ToDateTime(LStr_Datum & "." & FIMANParameter.GStr_BuchungsJahr)
                                Dim LStr_datefelder1 As String = LUeba_Ueberweisung.VERWENDUNGSZWECK1
                                Dim LStr_datefelder2 As String = LUeba_Ueberweisung.VERWENDUNGSZWECK2
                                Dim LStr_datefelder3 As String = LUeba_Ueberweisung.VERWENDUNGSZWECK3
                                Dim LStr_datefelder4 As String = LUeba_Ueberweisung.VERWENDUNGSZWECK4
                                Dim LStr_fremdbeleg1 As String = ""
                                Dim LStr_fremdbeleg2 As String = ""

                                ' Cost distribution uses the cost type, object and expense type
                                ' stored on the transfer, its four purpose lines, the amount, the
                                ' address key and the recipient name.
                                Call Kostenverteilung_buchen(LKos_Kostenart, LKos_Kostenstelle, LKos_Ausgabeart, LStr_AUwaehrung, LStr_datefelder0, LStr_datefelder1, LStr_datefelder2, LStr_datefelder3, LStr_datefelder4, LStr_fremdbeleg1, LStr_fremdbeleg2, LDou_Betrag, LInt_Adresse_Schluessel, LUeba_Ueberweisung.EMPFAENGER_NAME)

                                '****************************************************************************************************
                                'Dokumente speichern
                                Dim LStr_Dokument_Bild1 As String = ""
                                Dim LStr_Dokument_Bild2 As String = ""
                                Dim LStr_Dokument_Text As String = ""

                                ' The Integer journal ID is widened to Long for
                                ' Dokumente_speichern; the image and text arguments are empty
                                ' strings.
                                Dim LLon_JournalID As Long = LInt_Jo_id
                                Call Dokumente_speichern(eQuelle.Buchung, LLon_JournalID, LStr_Dokument_Bild1, LStr_Dokument_Bild2, LStr_Dokument_Text)
                                '***************************************************************************************************


                            Else
                                ' Names the recipient so the user can find the transfer that stays
                                ' unposted.
                                MsgBox("Ich kann hierzu keine Buchung durchführen !" & Chr(13) & LStr_Empfaengername, vbCritical, "Überweisungen buchen")

                            End If


                        End If
                    End If
                Next LInt_i
            End If

        End If

    End Sub
    Public Sub Überweisungen_DTA_drucken(ByVal LInt_Drucker As Integer, ByVal banken As Integer, ByVal ART As Integer)

        Noch_Nicht_Planung("Überweisungen_DTA_drucken geht noch nicht")

    End Sub

    '****************************************************************************************************************
    '                                      Datenverwaltungs-Prozeduren
    '****************************************************************************************************************


    Public Sub Überweisungen_erweitern(ByVal LStr_empf_name As String, ByVal LStr_empf_konto As String, ByVal LStr_empf_blz As String, ByVal LStr_empf_bank As String, ByVal LStr_Auftr_Bank As String, ByVal LStr_Auftr_BLZ As String, ByVal LStr_Auftr_IBAN As String, ByVal LStr_Auftr_BIC As String, ByVal LStr_datum As String, ByVal LDou_Betrag As Double, ByVal LStr_Verw1 As String, ByVal LStr_Verw2 As String, ByVal LStr_Verw3 As String, ByVal LStr_Verw4 As String, ByVal LStr_Auftr_Name As String, ByVal LStr_Konto As String, ByVal LStr_Beleg As String, ByVal LStr_Soll_Erstellung As String, ByVal LStr_Haben_Erstellung As String, ByVal LStr_Soll_Ausgleich As String, ByVal LStr_Haben_Ausgleich As String, ByVal LBoo_BUCHEN As Boolean, ByVal LBoo_DTA As Boolean, ByVal LBoo_Ausfuehren_Auslandsueberweisung As Boolean, ByVal LStr_IBAN As String, ByVal LStr_BIC As String, ByVal LStr_Zielland As String, ByVal LvFehler As ListView, ByVal LBoo_Neuanlage As Boolean, ByVal LStr_Waehrung As String)

        Überweisungen_Datenbanken_öffnen(False, False, FIMANDatenbank.GSQLServer, LvFehler, LBoo_Neuanlage)

        ' Values are cut with LeftS to fixed widths: 27 characters for names, bank names and
        ' purpose lines, 10 for account numbers, 8 for bank codes, 9 for the voucher, 15 for
        ' posting accounts and 20 for the target country. A 30-character recipient name keeps its
        ' first 27 characters.
        T_ÜberweisungsDatenbank.EMPF_NAME = LeftS(LStr_empf_name, 27)
        T_ÜberweisungsDatenbank.EMPF_KONTO = LeftS(LStr_empf_konto, 10)
        T_ÜberweisungsDatenbank.EMPF_BLZ = LeftS(LStr_empf_blz, 8)
        T_ÜberweisungsDatenbank.EMPF_BANK = LeftS(LStr_empf_bank, 27)

        T_ÜberweisungsDatenbank.AUFTR_BANK = LeftS(LStr_Auftr_Bank, 27)
        T_ÜberweisungsDatenbank.AUFTR_BLZ = LeftS(LStr_Auftr_BLZ, 8)

        T_ÜberweisungsDatenbank.AUFTR_IBAN = LeftS(LStr_Auftr_IBAN, Laenge_IBAN)
        T_ÜberweisungsDatenbank.AUFTR_BIC = LeftS(LStr_Auftr_BIC, Laenge_BIC)

        ' DATUM is always the current day as an OLE Automation number, whatever date the caller
        ' passes. DateValue(CStr(Now)) drops the time, so the stored value is a whole number.
        T_ÜberweisungsDatenbank.DATUM = DateValue(CStr(Now)).ToOADate


        ' The amount is copied without rounding or checking.
        T_ÜberweisungsDatenbank.BETRAG = LDou_Betrag

        T_ÜberweisungsDatenbank.VERW1 = LeftS(LStr_Verw1, 27)
        T_ÜberweisungsDatenbank.VERW2 = LeftS(LStr_Verw2, 27)
        T_ÜberweisungsDatenbank.VERW3 = LeftS(LStr_Verw3, 27)
        T_ÜberweisungsDatenbank.VERW4 = LeftS(LStr_Verw4, 27)
        T_ÜberweisungsDatenbank.AUFTR_NAME = LeftS(LStr_Auftr_Name, 27)
        T_ÜberweisungsDatenbank.AUFTR_KONTO = LeftS(LStr_Konto, 10)
        T_ÜberweisungsDatenbank.BELEG = LeftS(LStr_Beleg, 9)

        ' Only the Erstellung accounts are copied. The Ausgleich accounts, NR and the remark
        ' fields keep whatever the buffer last held, because the buffer is not cleared first.
        T_ÜberweisungsDatenbank.Konto_Soll_Erstellung = LeftS(LStr_Soll_Erstellung, 15)
        T_ÜberweisungsDatenbank.Konto_Haben_Erstellung = LeftS(LStr_Haben_Erstellung, 15)

        T_ÜberweisungsDatenbank.AUSFUHREN_BUCHEN = LBoo_BUCHEN
        T_ÜberweisungsDatenbank.AUSFUHREN_DTA = LBoo_DTA
        T_ÜberweisungsDatenbank.AUSFUHREN_SEPA = LBoo_Ausfuehren_Auslandsueberweisung

        T_ÜberweisungsDatenbank.EMPF_IBAN = LeftS(LStr_IBAN, Laenge_IBAN)
        T_ÜberweisungsDatenbank.EMPF_BIC = LeftS(LStr_BIC, Laenge_BIC)
        T_ÜberweisungsDatenbank.ZIELLAND = LeftS(LStr_Zielland, 20)

        T_ÜberweisungsDatenbank.WAEHRUNG = LStr_Waehrung


        ' Turns string fields that are Nothing into empty strings before Add runs.
        UeberweisungenDatenbank_pruefen()

        ' A failed Add only shows a message; the caller receives no result.
        If UeberweisungenDatenbank_schreiben() Then
        Else
            Agenten_Speak("Fehler beim Hinzufügen", "Ein Fehler ist beim Hinzufügen des Stammsatzes aufgetreten. Bitte nochmals probieren.", True, True, AgentenSpeakIcons.Info)
        End If


    End Sub

    ''' <summary>
    ''' Deletes one transfer, depending on its state. With only-executed set the threshold is 1, so
    ''' a record in state 0 is kept and one in state 1 is deleted. Without it the threshold is 0, so
    ''' a record in either state is deleted.
    ''' </summary>
    Public Sub Überweisungen_löschen(ByVal uw As FIMANUeberweisung, ByVal LBoo_nur_gebuchte_löschen As Boolean)

        Dim LInt_ben_count As Integer

        If LBoo_nur_gebuchte_löschen Then
            LInt_ben_count = 1
        Else
            LInt_ben_count = 0
        End If


        'Überweisungen die nicht zu einem Termin werden keine Verbuchung

        If uw.UEBERWEISUNG_DURCHGEFUEHRT < LInt_ben_count Then

        Else

            Dim LUebaDB As FIMANUeberweisung = uw

            If LUebaDB.EinzelLoeschen(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = False Then
                Agenten_Speak("Löschfehler", "Die Überweisung kann nicht gelöscht werden:" & LUebaDB.VERWENDUNGSZWECK1, True, True, AgentenSpeakIcons.Warnung)
            End If

        End If



    End Sub
    ''' <summary>
    ''' Applies the same threshold to every record from EinzelListe. With only-executed set, a table
    ''' whose states are 0, 1, 1 loses the two executed records and keeps the first.
    ''' </summary>
    Public Sub Überweisungen_löschen(ByVal LBoo_nur_gebuchte_löschen As Boolean)


        '**************************************************************************************************************
        '                               alle Überweisungen löschen

        Dim LInt_ben_count As Integer
        Dim LInt_i As Integer

        If LBoo_nur_gebuchte_löschen Then
            LInt_ben_count = 1
        Else
            LInt_ben_count = 0
        End If


        Dim LList_Überweisungen As New List(Of FIMANUeberweisung)
        Dim LStr_Sortierung As String = Konstanten.UeberweisungSortierung_Standard
        LList_Überweisungen = FIMANUeberweisung.EinzelListe(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant, LStr_Sortierung)

        If LList_Überweisungen.Count > 0 Then

            For LInt_i = 0 To LList_Überweisungen.Count - 1

                'Überweisungen die nicht zu einem Termin werden keine Verbuchung

                If LList_Überweisungen(LInt_i).UEBERWEISUNG_DURCHGEFUEHRT < LInt_ben_count Then

                Else

                    Dim LUebaDB As FIMANUeberweisung = LList_Überweisungen(LInt_i)

                    ' Each record is deleted separately, so a failure only affects that record and
                    ' the loop goes on.
                    If LUebaDB.EinzelLoeschen(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = False Then
                        Agenten_Speak("Löschfehler", "Die Überweisung kann nicht gelöscht werden:" & LUebaDB.VERWENDUNGSZWECK1, True, True, AgentenSpeakIcons.Warnung)
                    End If

                End If


            Next LInt_i
        End If


    End Sub
    '****************************************************************************************************************
    '                                      Archiv-Prozeduren
    '****************************************************************************************************************
    Public Sub Parameter_ÜberweisungsDB_laden(Optional LStr_INI As String = "")

        'Datenbanken

        If FIMANMandant.GStr_Mandant_Name <> "" Then
            LStr_INI = "Mandant-" & FIMANMandant.GStr_Mandant_Name & "-"
        Else
            LStr_INI = ""

        End If

    End Sub
    ''' <summary>
    ''' Checks that the transfer database exists for the configured format and runs the setup
    ''' assistant when it does not. For an existing database it runs Datenbank_Check. Only after a
    ''' passing check is the open flag set and the form shown modally, shown as an MDI child, or
    ''' hidden. The result reports whether the database existed when the check started, not whether
    ''' Datenbank_Check passed.
    ''' </summary>
    Public Function Überweisungen_Datenbanken_öffnen(ByVal LStr_Modal As Boolean, ByVal LBoo_Anzeigen As Boolean, ByVal LSQLServer As SQLDatenbank, ByVal LvFehler As ListView, ByVal LBoo_Neuanlage As Boolean) As Boolean

        Dim LBoo_Datenbank_geprüft As Boolean = False
        Dim LStr_Datenbank_Pfad As String = ""
        Dim LBoo_DB_Existent As Boolean = False

        ' Without transfer rights only the no-access message appears, and the result is false.
        If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).ÜBERWEISUNGEN Then

            'jetzt kommen die Prozeduren für unterschiedliche Ansich-Forderungen

            '-----------------------------------------------------------------------------------------------------------------

            'Überweisungen

            If LSQLServer.SQLServerDatabaseName = "" Then LSQLServer.SQLServerDatabaseName = "FIMAN" & FIMANMandant.GStr_Mandant_Name

            ' An empty database name was just replaced on the passed settings object by FIMAN plus
            ' the mandant name, so mandant Muster gives FIMANMuster. A format value of 0 or less
            ' counts as no database.
            If LSQLServer.SQLDatenbankFormat > 0 Then

                Select Case LSQLServer.SQLDatenbankFormat
                    ' For SQLite and Compact, existence means the file is there.
                    Case DatenbankFormat.SQLite, DatenbankFormat.SQLCompact
                        ' For SQLite and SQL Compact, existence means the file at this path is
                        ' present. The same path goes to the assistant if the file is missing.
                        LStr_Datenbank_Pfad = Datenbank_Pfad_pruefen(LSQLServer, True, True)

                        If FileExist(LStr_Datenbank_Pfad) = True Then
                            LBoo_DB_Existent = True
                        Else
                            LBoo_DB_Existent = False
                        End If

                    ' For SQL Server and Express, existence needs a server name and a positive
                    ' SQLServerFIMANgefunden after the search. Any other positive format, Access
                    ' included, matches no case here and counts as missing.
                    Case DatenbankFormat.SQLServer
                        If LSQLServer.SQLServerName = "" Then
                            LBoo_DB_Existent = False
                        Else

                            SQL_Server_FIMAN_DATABASE_suchen(LSQLServer)

                            If ((LSQLServer.SQLServerFIMANgefunden = False)) Then
                                LBoo_DB_Existent = False
                            Else
                                LBoo_DB_Existent = True
                            End If
                        End If
                    Case DatenbankFormat.SQLServerExpress
                        If LSQLServer.SQLServerName = "" Then
                            LBoo_DB_Existent = False
                        Else

                            SQL_Server_FIMAN_DATABASE_suchen(LSQLServer)

                            If ((LSQLServer.SQLServerFIMANgefunden = False)) Then
                                LBoo_DB_Existent = False
                            Else
                                LBoo_DB_Existent = True
                            End If
                        End If
                End Select


            Else
                LBoo_DB_Existent = False
            End If

            ' For a missing database, the assistant gets the transfer file name, the folder and
            ' the path found above, and is shown modally.
            If LBoo_DB_Existent = False Then

                'wenn die Datenbank nicht existiert !!!
                Select Case LSQLServer.SQLDatenbankFormat
                    Case DatenbankFormat.SQLite, DatenbankFormat.SQLCompact : DB_Assistent_suchen.Datenbank_DateiSuche_Name = FIMANParameter.GStr_Überweisungen_Datei
                    Case DatenbankFormat.SQLServer : DB_Assistent_suchen.Datenbank_DateiSuche_Name = FIMANParameter.GStr_Überweisungen_Datei
                    Case DatenbankFormat.SQLServerExpress : DB_Assistent_suchen.Datenbank_DateiSuche_Name = FIMANParameter.GStr_Überweisungen_Datei
                    Case DatenbankFormat.Access : DB_Assistent_suchen.Datenbank_DateiSuche_Name = FIMANParameter.GStr_Überweisungen_Datei
                End Select
                Call Parameter_ÜberweisungsDB_laden()

                DB_Assistent_suchen.Datenbank_DateiSuche_Pfad = FIMANParameter.GStr_Überweisungen_Pfad
                DB_Assistent_suchen.Datenbank_Datei_Name = LStr_Datenbank_Pfad

                DB_Assistent_suchen.Datenbank_Datei_Name_Beschriftung = "ÜberweisungsDatenbank"

                DB_Assistent_suchen.ShowDialog()

                ' The method returns false at once when the assistant is cancelled or the matching
                ' creation flag is off. Otherwise the check flag is still false, so the not-found
                ' message below follows and the result is false.
                If Not DB_Assistent_suchen.abbrechen Then

                    Select Case LSQLServer.SQLDatenbankFormat
                        Case DatenbankFormat.SQLite, DatenbankFormat.SQLCompact : If Not GBoo_Datenbank_ÜberweisungenDB_MDB_erstellen Then Exit Function
                        Case DatenbankFormat.SQLServer : If Not GBoo_Datenbank_ÜberweisungenDB_SQL_erstellen Then Exit Function
                        Case DatenbankFormat.SQLServerExpress : If Not GBoo_Datenbank_ÜberweisungenDB_SQL_erstellen Then Exit Function
                    End Select
                Else
                    Exit Function
                End If
            Else
                'hier muss alles überprüft werden und die Änderungen vorgenommen werden.
                If DB_allg_Modul.Datenbank_Check(LSQLServer, LBoo_Neuanlage) = True Then
                    LBoo_Datenbank_geprüft = True
                Else
                    LBoo_Datenbank_geprüft = False
                End If
            End If


            ' Reached as true only through a passing Datenbank_Check on a database that already
            ' existed.
            If LBoo_Datenbank_geprüft Then

                'Überweisungsdatenbank ist geöffnet

                FIMAN_DB.GBoo_Datenbank_geoeffnet = True




                ' LStr_Modal chooses between ShowDialog, which blocks until the form closes, and a
                ' non-blocking maximised MDI child that is brought to the front. With display off,
                ' the form is hidden instead.
                If LBoo_Anzeigen Then

                    'für die Anzeige im Modal-Mode muß das Formular erst geöffnet sein
                    If LStr_Modal Then

                        ' GBoo_Modale_Ansicht is true only while the modal dialog is open.
                        GBoo_Modale_Ansicht = True
                        Überweisungs_Datenbank.ShowDialog()
                        GBoo_Modale_Ansicht = False

                    Else

                        Überweisungs_Datenbank.MdiParent = Hauptmenue_MDIForm
                        Überweisungs_Datenbank.WindowState = FormWindowState.Maximized
                        Überweisungs_Datenbank.Show()
                        Überweisungs_Datenbank.BringToFront()

                    End If


                ElseIf LBoo_Anzeigen = False Then

                    Überweisungs_Datenbank.Hide()

                End If
            Else

                ' Shown both for a failed check and after the assistant ran without cancel.
                Agenten_Speak("Überweisungs-Datenbank", "Es kann keine Datenbank gefunden werden. Bitte erneut das Modul aufrufen und mit dem Assistenten anlegen lassen.", True, True, AgentenSpeakIcons.Info)
            End If


        Else

            Kein_Zugriff()
        End If


        Überweisungen_Datenbanken_öffnen = LBoo_DB_Existent

    End Function

    ''' <summary>
    ''' Returns Datenbank_Check's result for the given settings and new-setup flag.
    ''' </summary>
    Public Function Ueberweisungen_DatenbankAnlegen_Testen(ByVal LBoo_Export As Boolean, ByVal LBoo_SQLServer_integrierteSicherheit As Boolean, ByVal LSQLServer As SQLDatenbank, ByVal lbFehler As ListBox, ByVal LBoo_Neuanlage As Boolean) As Boolean

        Ueberweisungen_DatenbankAnlegen_Testen = Datenbank_Check(LSQLServer, LBoo_Neuanlage)

    End Function

    ''' <summary>
    ''' Stores raw statement content with its date, kind and account as a FIMANHbciAuszug. Blank or
    ''' whitespace-only content is skipped without a log entry. Add's result is logged as INFO or
    ''' ERROR, and exceptions are shown to the user.
    ''' </summary>
    Public Sub HBCIKontoinformationen_speichern(ByVal LInt_DateiArt As Integer, ByVal LStr_Konto As String, ByVal LStr_Inhalt As String, ByVal LDat_Datum As Date)

        If Helper.Trim(LStr_Inhalt) <> "" Then
            Try
                Dim LHbci_Kontoauszug As New FIMANHbciAuszug

                LHbci_Kontoauszug.Datum = LDat_Datum
                LHbci_Kontoauszug.Inhalt = LStr_Inhalt
                LHbci_Kontoauszug.Art = LInt_DateiArt
                LHbci_Kontoauszug.Konto = LStr_Konto

                If LHbci_Kontoauszug.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) Then
                    WriteErrorLog("INFO", "Datei_Sichern_Überweisungen:Speichern", "Konto " & LStr_Konto & " wurde für " & LDat_Datum.ToShortDateString & " gespeichert.")
                Else
                    WriteErrorLog("ERROR", "Datei_Sichern_Überweisungen:Speichern", "Konto " & LStr_Konto & " wurde für " & LDat_Datum.ToShortDateString & " nicht gespeichert.")
                End If
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Datei_Sichern_Überweisungen", ex, ex.Message, True, True, False)
            End Try
        End If

    End Sub


    ' *************************************************************************
    ' *                                                                       *
    ' *              UeberweisungenDatenbank_lesen                                *
    ' *                                                                       *
    ' *************************************************************************
    Public Sub Ueberweisung_aus_DB_lesen(ByVal LInt_Nr As Integer, ByVal LSQLServer As SQLDatenbank)

        ' The buffer is cleared before reading, so after a failed read it holds cleared values
        ' instead of the previous record.
        UeberweisungenDatenbank_leer()

        Dim LBoo_Ok As Boolean = False

        Try

            LBoo_Ok = T_ÜberweisungsDatenbank.Read(LInt_Nr, LSQLServer, FIMANMandant.GMandant)

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Ueberweisung_aus_DB_lesen", ex, ex.Message, True, True, False)

        End Try

    End Sub


    ' *************************************************************************
    ' *                                                                       *
    ' *              Ueberweisungsdatenbank_leer                                  *
    ' *  Diese Funktion initialisiert die Überweisungsdatenbank               *
    ' *                                                                       *
    ' *************************************************************************
    Public Sub UeberweisungenDatenbank_leer()

        ' NR 0 and DATUM 0 mark a cleared buffer. EMPF_IBAN, EMPF_BIC, ZIELLAND and WAEHRUNG are
        ' not reset here and keep their earlier values until something sets them.
        T_ÜberweisungsDatenbank.NR = 0
        T_ÜberweisungsDatenbank.EMPF_NAME = ""
        T_ÜberweisungsDatenbank.EMPF_KONTO = ""
        T_ÜberweisungsDatenbank.EMPF_BLZ = ""
        T_ÜberweisungsDatenbank.EMPF_BANK = ""
        T_ÜberweisungsDatenbank.AUFTR_BANK = ""
        T_ÜberweisungsDatenbank.AUFTR_BLZ = ""
        T_ÜberweisungsDatenbank.AUFTR_IBAN = ""
        T_ÜberweisungsDatenbank.AUFTR_BIC = ""
        T_ÜberweisungsDatenbank.DATUM = 0
        T_ÜberweisungsDatenbank.BETRAG = 0
        T_ÜberweisungsDatenbank.VERW1 = ""
        T_ÜberweisungsDatenbank.VERW2 = ""
        T_ÜberweisungsDatenbank.VERW3 = ""
        T_ÜberweisungsDatenbank.VERW4 = ""
        T_ÜberweisungsDatenbank.AUFTR_NAME = ""
        T_ÜberweisungsDatenbank.AUFTR_KONTO = ""
        T_ÜberweisungsDatenbank.BELEG = ""
        T_ÜberweisungsDatenbank.Konto_Soll_Erstellung = ""
        T_ÜberweisungsDatenbank.Konto_Haben_Erstellung = ""
        T_ÜberweisungsDatenbank.Konto_Soll_Ausgleich = ""
        T_ÜberweisungsDatenbank.Konto_Haben_Ausgleich = ""
        T_ÜberweisungsDatenbank.AUSFUHREN_BUCHEN = False
        T_ÜberweisungsDatenbank.AUSFUHREN_DTA = False
        T_ÜberweisungsDatenbank.AUSFUHREN_SEPA = False
        T_ÜberweisungsDatenbank.angelegt = 0
        T_ÜberweisungsDatenbank.reserve1 = ""
        T_ÜberweisungsDatenbank.reserve2 = ""
        T_ÜberweisungsDatenbank.BEMERKUNG = ""

    End Sub

    ' *************************************************************************
    ' *                                                                       *
    ' *              Ueberweisungsdatenbank_pruefen                                  *
    ' *  Diese Funktion kontrolliert die Datenbank                           *
    ' *                                                                       *
    ' *************************************************************************
    Public Sub UeberweisungenDatenbank_pruefen()

        ' In VB a string equals vbNullString both when it is Nothing and when it is empty, so each
        ' listed field ends as an empty string in either case; text with content is left alone.
        If T_ÜberweisungsDatenbank.EMPF_NAME = vbNullString Then T_ÜberweisungsDatenbank.EMPF_NAME = ""
        If T_ÜberweisungsDatenbank.EMPF_KONTO = vbNullString Then T_ÜberweisungsDatenbank.EMPF_KONTO = ""
        If T_ÜberweisungsDatenbank.EMPF_BLZ = vbNullString Then T_ÜberweisungsDatenbank.EMPF_BLZ = ""
        If T_ÜberweisungsDatenbank.EMPF_BANK = vbNullString Then T_ÜberweisungsDatenbank.EMPF_BANK = ""
        If T_ÜberweisungsDatenbank.AUFTR_BANK = vbNullString Then T_ÜberweisungsDatenbank.AUFTR_BANK = ""
        If T_ÜberweisungsDatenbank.AUFTR_BLZ = vbNullString Then T_ÜberweisungsDatenbank.AUFTR_BLZ = ""
        If T_ÜberweisungsDatenbank.AUFTR_BIC = vbNullString Then T_ÜberweisungsDatenbank.AUFTR_BIC = ""
        If T_ÜberweisungsDatenbank.AUFTR_IBAN = vbNullString Then T_ÜberweisungsDatenbank.AUFTR_IBAN = ""
        If T_ÜberweisungsDatenbank.VERW1 = vbNullString Then T_ÜberweisungsDatenbank.VERW1 = ""
        If T_ÜberweisungsDatenbank.VERW2 = vbNullString Then T_ÜberweisungsDatenbank.VERW2 = ""
        If T_ÜberweisungsDatenbank.VERW3 = vbNullString Then T_ÜberweisungsDatenbank.VERW3 = ""
        If T_ÜberweisungsDatenbank.VERW4 = vbNullString Then T_ÜberweisungsDatenbank.VERW4 = ""
        If T_ÜberweisungsDatenbank.AUFTR_NAME = vbNullString Then T_ÜberweisungsDatenbank.AUFTR_NAME = ""
        If T_ÜberweisungsDatenbank.AUFTR_KONTO = vbNullString Then T_ÜberweisungsDatenbank.AUFTR_KONTO = ""
        If T_ÜberweisungsDatenbank.BELEG = vbNullString Then T_ÜberweisungsDatenbank.BELEG = ""
        If T_ÜberweisungsDatenbank.Konto_Soll_Erstellung = vbNullString Then T_ÜberweisungsDatenbank.Konto_Soll_Erstellung = ""
        If T_ÜberweisungsDatenbank.Konto_Haben_Erstellung = vbNullString Then T_ÜberweisungsDatenbank.Konto_Haben_Erstellung = ""
        If T_ÜberweisungsDatenbank.Konto_Soll_Ausgleich = vbNullString Then T_ÜberweisungsDatenbank.Konto_Soll_Ausgleich = ""
        If T_ÜberweisungsDatenbank.Konto_Haben_Ausgleich = vbNullString Then T_ÜberweisungsDatenbank.Konto_Haben_Ausgleich = ""
        If T_ÜberweisungsDatenbank.reserve1 = vbNullString Then T_ÜberweisungsDatenbank.reserve1 = ""
        If T_ÜberweisungsDatenbank.reserve2 = vbNullString Then T_ÜberweisungsDatenbank.reserve2 = ""
        If T_ÜberweisungsDatenbank.BEMERKUNG = vbNullString Then T_ÜberweisungsDatenbank.BEMERKUNG = ""
        If T_ÜberweisungsDatenbank.EMPF_IBAN = vbNullString Then T_ÜberweisungsDatenbank.EMPF_IBAN = ""
        If T_ÜberweisungsDatenbank.EMPF_BIC = vbNullString Then T_ÜberweisungsDatenbank.EMPF_BIC = ""
        If T_ÜberweisungsDatenbank.ZIELLAND = vbNullString Then T_ÜberweisungsDatenbank.ZIELLAND = ""

    End Sub


    ' *************************************************************************
    ' *                                                                       *
    ' *              Ueberweisungsdatenbank_schreiben                             *
    ' *                                                                       *
    ' *************************************************************************
    Public Function UeberweisungenDatenbank_schreiben() As Boolean

        ' Adds the buffer as a new record and returns Add's result. An exception gives false and a
        ' message. The status line is cleared in every case.
        Dim LBoo_Ok As Boolean = False

        Try
            LBoo_Ok = T_ÜberweisungsDatenbank.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "UeberweisungenDatenbank_schreiben2", ex, ex.Message, True, True, False)

        End Try

        Info_Zeile("", "", "", False)


        UeberweisungenDatenbank_schreiben = LBoo_Ok

    End Function

    ' *************************************************************************
    ' *                                                                       *
    ' *              Überweisungsdatenbank_ändern                                 *
    ' *                                                                       *
    ' *************************************************************************
    Public Function UeberweisungenDatenbank_aendern() As Boolean

        ' Change runs on the shared buffer, so the buffer must have been read or filled
        ' beforehand. Errors are handled the same way as in _schreiben.
        Dim LBoo_Ok As Boolean = False

        Try
            LBoo_Ok = T_ÜberweisungsDatenbank.Change(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "UeberweisungenDatenbank_aendern", ex, ex.Message, True, True, False)
        End Try

        Info_Zeile("", "", "", False)


        UeberweisungenDatenbank_aendern = LBoo_Ok

    End Function

    ''' <summary>
    ''' Overload shaped like an event handler; it ignores sender and e and forwards the number.
    ''' </summary>
    Public Sub Löschen_UeberweisungenDatenbank(ByVal LInt_Nr As Integer, ByVal sender As Object, ByVal e As System.EventArgs)

        Löschen_UeberweisungenDatenbank(LInt_Nr)

    End Sub

    ''' <summary>
    ''' Deletes the record with the given number through FIMANÜberweisungen.Delete. OKOFF sits
    ''' outside the Try, so it runs after OKON even when Delete throws.
    ''' </summary>
    Public Sub Löschen_UeberweisungenDatenbank(ByVal LInt_Nr As Integer)

        Try
            'Überweisung lesen

            Info_Zeile("INFO", Str(LInt_Nr) & ": lösche Stammdaten", "", False)

            OKON()

            FIMANÜberweisungen.Delete(LInt_Nr, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Löschen_UeberweisungenDatenbank", ex, ex.Message, True, True, False)
        End Try

        OKOFF()

    End Sub

    ''' <summary>
    ''' Runs the disk exchange once the assistant dialog has set GBoo_DTA_durchführen. It finds the
    ''' own bank named GStr_DTA_Bank and writes an A record, one C record for each transfer with
    ''' that ordering bank, and an E record with count and sums. Each written transfer is copied
    ''' through Überweisungen_erweitern and marked executed. The slips are then printed, executed
    ''' transfers are posted, and the user may delete them.
    ''' </summary>
    Public Sub Aufrufen_Überweisungen_DTA(ByVal LvFehler As ListView)

        Dim LInt_Datei As Integer
        Dim LInt_Bank As Integer
        Dim LInt_Personen_Konten_Anzahl As Integer
        Dim LInt_Anzahl As Integer
        Dim LDou_Summe As Double
        Dim LDou_ktoNr_Summe As Double
        Dim LDou_BLZ_Summe As Double

        ' The modal flag is set only while the assistant dialog is open.
        GBoo_Modale_Ansicht = True

        überweisungen_DTA_Assistent.ShowDialog()

        GBoo_Modale_Ansicht = False


        If GBoo_DTA_durchführen Then


            Dim LOK As Integer
            ' Style 64 shows an information icon with only an OK button.
            LOK = MsgBox("Bitte Diskette in Laufwerk " & GStr_DTA_LW & " einlegen und bestätigen !", 64, "Datenträgeraustausch")

            If LOK = vbOK Then

                Info_Zeile("Prüfe Banken ...", "", "", False)

                Dim LLis_Banken As New List(Of FIMANEigeneBank)
                LLis_Banken = FIMANEigeneBank.Liste(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)

                ' Every own bank is compared by name. After the first match, the counter is set to
                ' the list count, which ends the loop, so only one file is written even if bank
                ' names repeat.
                For LInt_Bank = 0 To LLis_Banken.Count - 1

                    If LLis_Banken(LInt_Bank).Bank = GStr_DTA_Bank Then


                        'Datenbankzugriff lesen

                        Info_Zeile("Öffne Datei ...", "", "", False)
                        ' FreeFile gives a file number not in use, and the number is closed once
                        ' more before the file is opened.
                        LInt_Datei = FreeFile()


                        FileClose(LInt_Datei)

                        ' The drive setting is a drive ("A:\") or a folder path. The file DTAUS0 is
                        ' created there. OpenMode.Output empties any existing file.
                        FileOpen(LInt_Datei, Helper.QualifyPath(GStr_DTA_LW) & MCStr_Überweisungs_Datei, OpenMode.Output, OpenAccess.Write)

                        ' The whole file stays locked until the E record is written.
                        Lock(LInt_Datei)

                        'Datensatz A
                        Info_Zeile("Schreibe Datensatz A ...", "", "", False)
                        ' PrintLine adds a line break after every value, so the file holds one
                        ' field per line.
                        PrintLine(LInt_Datei, "0128")
                        PrintLine(LInt_Datei, "A")

                        If GInt_Überweisung_Gutschrift = 0 Then
                            PrintLine(LInt_Datei, "G")
                        Else
                            PrintLine(LInt_Datei, "L")
                        End If


                        If GInt_Überweisung_Kundendiskette = 0 Then
                            PrintLine(LInt_Datei, "K")
                        Else
                            PrintLine(LInt_Datei, "B")
                        End If

                        ' The bank code is left-padded with zeros to 8 characters by taking the
                        ' right 8 of eight zeros plus the trimmed code, so "1234567" becomes
                        ' "01234567". A longer value keeps its last eight characters.
                        ' Check_Zeichen then upper-cases the result and replaces characters
                        ' outside the allowed set.
                        PrintLine(LInt_Datei, Check_Zeichen(Helper.RightS("00000000" & Helper.Trim(LLis_Banken(LInt_Bank).BLZ), 8)))
                        PrintLine(LInt_Datei, "00000000")

                        ' The company name from T_STAMMDATEN is padded with spaces and cut to 27
                        ' characters, so a 30-character name loses its last three.
                        PrintLine(LInt_Datei, Check_Zeichen(LeftS(T_STAMMDATEN.name1 & Space(27), 27)))
                        ' Creation date in ddMMyy form from the current clock.
                        PrintLine(LInt_Datei, Format(Now, "ddMMyy"))
                        PrintLine(LInt_Datei, "    ")

                        ' The account is padded to 10 digits the same way, so "123456" becomes
                        ' "0000123456".
                        PrintLine(LInt_Datei, Check_Zeichen(Helper.RightS("0000000000" & Helper.Trim(LLis_Banken(LInt_Bank).Konto), 10)))
                        PrintLine(LInt_Datei, Space(10))
                        PrintLine(LInt_Datei, Space(8))
                        PrintLine(LInt_Datei, Space(24))

                        If GInt_Währung_DTA_Nummer = 0 Then
                            PrintLine(LInt_Datei, Space(1))
                        ElseIf GInt_Währung_DTA_Nummer = 1 Then
                            PrintLine(LInt_Datei, "1")
                        End If


                        'Datensatz C
                        Info_Zeile("Schreibe Datensatz C ...", "", "", False)


                        Dim LStr_Sortierung As String = Konstanten.UeberweisungSortierung_Standard
                        Dim LLis_Überweisung As New List(Of FIMANUeberweisung)
                        ' The whole table is read. Every transfer of the chosen bank is written,
                        ' whatever its executed state or due date.
                        LLis_Überweisung = FIMANUeberweisung.EinzelListe(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant, LStr_Sortierung)

                        If LLis_Überweisung.Count > 0 Then
                            For LInt_Personen_Konten_Anzahl = 0 To LLis_Überweisung.Count - 1
                                ' Exact string comparison: differences in spelling or spacing
                                ' leave a transfer out of the file.
                                If LLis_Überweisung(LInt_Personen_Konten_Anzahl).AUFTRAGGEBER_BANK = GStr_DTA_Bank Then

                                    Info_Zeile("Bank:" & LLis_Banken(LInt_Bank).Konto, "", "", False)


                                    PrintLine(LInt_Datei, "0216")
                                    PrintLine(LInt_Datei, "C")
                                    PrintLine(LInt_Datei, Check_Zeichen(Helper.RightS("00000000" & Helper.Trim(LLis_Banken(LInt_Bank).BLZ), 8)))
                                    PrintLine(LInt_Datei, Check_Zeichen(Helper.RightS("00000000" & Helper.Trim(LLis_Überweisung(LInt_Personen_Konten_Anzahl).EMPFAENGER_BLZ), 8)))
                                    PrintLine(LInt_Datei, Check_Zeichen(Helper.RightS("0000000000" & Helper.Trim(LLis_Überweisung(LInt_Personen_Konten_Anzahl).EMPFAENGER_KONTO), 10)))
                                    PrintLine(LInt_Datei, "0000000000000")

                                    'hier sind Zahlungsarten eingerichtet.
                                    '04000 Überweisung
                                    '51000 Lastschrift
                                    '05000 Überweisung in fremder Währung
                                    '05005 Überweisung EU-Länder
                                    '05006 Überweisung auf Sperrkonto
                                    '05008 Überweisung aus Deutschland in das Ausland
                                    '05015 Überweisung von Inland
                                    '53000 Lastschrift
                                    '53XXJ Inkasso

                                    '05000 Zahlung via Zahlungsträger
                                    '54XXJ Zahlung via Vertrag

                                    If GInt_Überweisung_ZahlungArt = 0 Then
                                        PrintLine(LInt_Datei, "04000")

                                    End If

                                    If GInt_Überweisung_ZahlungArt = 1 Then
                                        PrintLine(LInt_Datei, "05000")

                                    End If

                                    If GInt_Überweisung_ZahlungArt = 2 Then
                                        PrintLine(LInt_Datei, "05005")

                                    End If

                                    If GInt_Überweisung_ZahlungArt = 3 Then
                                        PrintLine(LInt_Datei, "05006")

                                    End If

                                    If GInt_Überweisung_ZahlungArt = 4 Then
                                        PrintLine(LInt_Datei, "05008")

                                    End If

                                    If GInt_Überweisung_ZahlungArt = 5 Then
                                        PrintLine(LInt_Datei, "05015")

                                    End If

                                    If GInt_Überweisung_ZahlungArt = 6 Then
                                        PrintLine(LInt_Datei, "51000")

                                    End If

                                    If GInt_Überweisung_ZahlungArt = 7 Then
                                        PrintLine(LInt_Datei, "53000")

                                    End If

                                    If GInt_Überweisung_ZahlungArt = 8 Then
                                        PrintLine(LInt_Datei, "54XXJ")

                                    End If
                                    ' Value 9 writes 56000, a code that the list above does not
                                    ' include.
                                    If GInt_Überweisung_ZahlungArt = 9 Then
                                        PrintLine(LInt_Datei, "56000")
                                    End If

                                    PrintLine(LInt_Datei, " ")

                                    ' The amount in cents: BETRAG times 100, turned into text by
                                    ' Str, trimmed and padded to 11 digits, so 25.50 becomes
                                    ' "00000002550".
                                    PrintLine(LInt_Datei, Helper.RightS("00000000000" & Helper.Trim(Str(LLis_Überweisung(LInt_Personen_Konten_Anzahl).BETRAG * 100)), 11))
                                    ' The ordering side repeats the own bank's code and account,
                                    ' not the transfer's AUFTRAGGEBER values.
                                    PrintLine(LInt_Datei, Check_Zeichen(Helper.RightS("00000000" & Helper.Trim(LLis_Banken(LInt_Bank).BLZ), 8)))
                                    PrintLine(LInt_Datei, Check_Zeichen(Helper.RightS("0000000000" & Helper.Trim(LLis_Banken(LInt_Bank).Konto), 10)))
                                    PrintLine(LInt_Datei, "00000000000")
                                    PrintLine(LInt_Datei, "   ")

                                    ' Names and purpose lines are padded with spaces and cut to 27
                                    ' characters before Check_Zeichen.
                                    PrintLine(LInt_Datei, Check_Zeichen(LeftS(LLis_Überweisung(LInt_Personen_Konten_Anzahl).EMPFAENGER_NAME & Space(27), 27)))
                                    PrintLine(LInt_Datei, "        ")
                                    PrintLine(LInt_Datei, Check_Zeichen(LeftS(LLis_Überweisung(LInt_Personen_Konten_Anzahl).AUFTRAGGEBER_NAME & Space(27), 27)))
                                    PrintLine(LInt_Datei, Check_Zeichen(LeftS(LLis_Überweisung(LInt_Personen_Konten_Anzahl).VERWENDUNGSZWECK1 & Space(27), 27)))

                                    If GInt_Währung_DTA_Nummer = 0 Then
                                        PrintLine(LInt_Datei, Space(1))
                                    ElseIf GInt_Währung_DTA_Nummer = 1 Then
                                        PrintLine(LInt_Datei, "1")
                                    End If

                                    PrintLine(LInt_Datei, Space(2))
                                    PrintLine(LInt_Datei, "01")
                                    PrintLine(LInt_Datei, "02")
                                    PrintLine(LInt_Datei, Check_Zeichen(LeftS(LLis_Überweisung(LInt_Personen_Konten_Anzahl).VERWENDUNGSZWECK2 & Space(27), 27)))
                                    'Achtung noch keine Konstanten verwendet !
                                    PrintLine(LInt_Datei, "02")

                                    PrintLine(LInt_Datei, Check_Zeichen(LeftS(LLis_Überweisung(LInt_Personen_Konten_Anzahl).VERWENDUNGSZWECK3 & Space(27), 27)))
                                    PrintLine(LInt_Datei, "           ")

                                    ' Totals for the E record. Recipient accounts and bank codes
                                    ' are added up as numbers through Val, which skips spaces and
                                    ' stops at the first other character, so Val("12 34") is 1234
                                    ' and Val("12A") is 12.
                                    LInt_Anzahl = LInt_Anzahl + 1
                                    LDou_Summe = LDou_Summe + LLis_Überweisung(LInt_Personen_Konten_Anzahl).BETRAG
                                    LDou_ktoNr_Summe = LDou_ktoNr_Summe + Val(LLis_Überweisung(LInt_Personen_Konten_Anzahl).EMPFAENGER_KONTO)
                                    LDou_BLZ_Summe = LDou_BLZ_Summe + Val(LLis_Überweisung(LInt_Personen_Konten_Anzahl).EMPFAENGER_BLZ)

                                    Überweisungen_erweitern(LLis_Überweisung(LInt_Personen_Konten_Anzahl).EMPFAENGER_NAME, Helper.Trim(LLis_Überweisung(LInt_Personen_Konten_Anzahl).EMPFAENGER_KONTO), Helper.Trim(LLis_Überweisung(LInt_Personen_Konten_Anzahl).EMPFAENGER_BLZ), Helper.Trim(LLis_Überweisung(LInt_Personen_Konten_Anzahl).EMPFAENGER_BANK), Helper.Trim(LLis_Banken(LInt_Bank).Bank), Helper.Trim(LLis_Banken(LInt_Bank).BLZ), Helper.Trim(LLis_Banken(LInt_Bank).IBAN), Helper.Trim(LLis_Banken(LInt_Bank).BIC), MStr_Datum, LLis_Überweisung(LInt_Personen_Konten_Anzahl).BETRAG, LLis_Überweisung(LInt_Personen_Konten_Anzahl).VERWENDUNGSZWECK1, LLis_Überweisung(LInt_Personen_Konten_Anzahl).VERWENDUNGSZWECK2, LLis_Überweisung(LInt_Personen_Konten_Anzahl).VERWENDUNGSZWECK3, LLis_Überweisung(LInt_Personen_Konten_Anzahl).VERWENDUNGSZWECK4, LLis_Überweisung(LInt_Personen_Konten_Anzahl).AUFTRAGGEBER_NAME, LLis_Banken(LInt_Bank).Konto, LLis_Überweisung(LInt_Personen_Konten_Anzahl).BELEG, LLis_Überweisung(LInt_Personen_Konten_Anzahl).Konto_Soll_Erstellung, LLis_Überweisung(LInt_Personen_Konten_Anzahl).Konto_Haben_Erstellung, LLis_Überweisung(LInt_Personen_Konten_Anzahl).Konto_Soll_Ausgleich, LLis_Überweisung(LInt_Personen_Konten_Anzahl).Konto_Haben_Ausgleich, LLis_Überweisung(LInt_Personen_Konten_Anzahl).BUCHEN, True, LLis_Überweisung(LInt_Personen_Konten_Anzahl).AUSFUEHREN_SEPA, LLis_Überweisung(LInt_Personen_Konten_Anzahl).EMPFAENGER_IBAN, LLis_Überweisung(LInt_Personen_Konten_Anzahl).EMPFAENGER_BIC, LLis_Überweisung(LInt_Personen_Konten_Anzahl).EMPFAENGER_Zielland, LvFehler, False, Helper.Trim(LLis_Überweisung(LInt_Personen_Konten_Anzahl).WAEHRUNG))


                                    'Die Überweisung als DTA-Ausgeführt kennzeichnen
                                    LLis_Überweisung(LInt_Personen_Konten_Anzahl).UEBERWEISUNG_DURCHGEFUEHRT = 1

                                    ' The list entry is the same object that was just marked, so
                                    ' EinzelAendern stores the executed state. That state is what
                                    ' Überweisungen_buchen later selects on.
                                    Dim LUeba_geaendert As New FIMANUeberweisung
                                    LUeba_geaendert = LLis_Überweisung(LInt_Personen_Konten_Anzahl)

                                    If LUeba_geaendert.EinzelAendern(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = False Then
                                        Agenten_Speak("Änderungsfehler", "Die Überweisung kann nicht gespeichert werden:" & LUeba_geaendert.VERWENDUNGSZWECK1, True, True, AgentenSpeakIcons.Warnung)

                                    Else


                                    End If

                                Else

                                End If

                            Next LInt_Personen_Konten_Anzahl

                        End If
                        Überweisungs_Datenbank.Close()



                        Info_Zeile("Datensatz E", "", "", False)
                        PrintLine(LInt_Datei, "0128")
                        PrintLine(LInt_Datei, "E")
                        PrintLine(LInt_Datei, "     ")
                        ' The count is padded to 7 digits, the total in cents to 13, and the
                        ' account and bank code sums to 17 each. Transfers of 10.00 and 5.50 give
                        ' 0000002 and 0000000001550.
                        PrintLine(LInt_Datei, Check_Zeichen(Helper.RightS("0000000" & Helper.Trim(Str(LInt_Anzahl)), 7)))
                        PrintLine(LInt_Datei, Check_Zeichen(Helper.RightS("0000000000000" & Helper.Trim(Str(LDou_Summe * 100)), 13)))
                        PrintLine(LInt_Datei, Check_Zeichen(Helper.RightS("00000000000000000" & Helper.Trim(Str(LDou_ktoNr_Summe)), 17)))
                        PrintLine(LInt_Datei, Check_Zeichen(Helper.RightS("00000000000000000" & Helper.Trim(Str(LDou_BLZ_Summe)), 17)))
                        PrintLine(LInt_Datei, "0000000000000")
                        PrintLine(LInt_Datei, "                                                   ")

                        ' The lock is released before the file number is closed.
                        Unlock(LInt_Datei)
                        FileClose(LInt_Datei)


                        ' The total is shown formatted with two decimals together with the number
                        ' of C records.
                        Agenten_Speak("DTA", "Die Überweisungen wurden übertragen ..." & Chr(13) & "Summe:" & Helper.Zahlformat(LDou_Summe, ZAHLFORMAT_ART.Komma1, True, False, 2) & Chr(13) & "Anzahl:" & Str(LInt_Anzahl), True, True, AgentenSpeakIcons.Info)


                        MsgBox("Jetzt muß nur noch der Begleitzettel für Ihre Bank ausgedruckt werden. Bitte stellen Sie Ihren Drucker für einen Ausdruck ein !", 64, "Bericht drucken")

                        Überweisungen_DTA_drucken(Drucker_Wahl("Ausdruck des Überweisungs-Begleitzettels ..."), LInt_Bank, 0)

                        ' The copy is printed with ART 1 after the first slip was printed with ART
                        ' 0.
                        If GBoo_Überweisung_Zettel_Kopie Then
                            Überweisungen_DTA_drucken(Drucker_Wahl("Ausdruck des Überweisungs-Begleitzettels (Kopie) ..."), LInt_Bank, 1)

                        End If


                        'hier ist alles abgewickelt
                        If GBoo_Überweisung_KontrolListe Then
                            MsgBox("Bitte Papier für die Kontrolliste einlegen und anpassen !", 16, "Kontrolliste")
                            Überweisung_Kontroll_Liste(Drucker_Wahl("Ausdruck der Überweisungs-Kontrolliste ..."), LInt_Bank)

                        End If

                        Dim LStr_Datum As String
                        ' The posting date is today's dd.MM; Überweisungen_buchen appends the
                        ' booking year when it builds the cost distribution date.
                        LStr_Datum = Format(Now, "dd.MM")

                        ' Voucher and due date for posting come from the first entry of the
                        ' transfer list, so the list must hold at least one entry here.
                        ' Überweisungen_buchen still asks for confirmation before posting
                        ' anything.
                        Dim LBoo_TerminBuchen As Boolean = False
                        Überweisungen_buchen(LLis_Überweisung(0).BELEG, LStr_Datum, LvFehler, LLis_Überweisung(0).TERMIN_DATUM, LBoo_TerminBuchen)

                        ' The deletion call passes true, so only transfers marked executed are
                        ' removed.
                        LOK = MsgBox("Sollen alle Überweisungen gelöscht werden ?", MsgBoxStyle.YesNo, "Überweisungen")

                        If LOK = vbYes Then
                            Überweisungen_löschen(True)
                        End If

                        ' Setting the counter to Count ends the bank loop after this bank.
                        LInt_Bank = LLis_Banken.Count
                    End If

                Next LInt_Bank


            End If

            ' Runs whenever the assistant allowed the run, also when the disk prompt was not
            ' confirmed or no bank matched.
            DRUCKEN_Modul.Okoff_Drucker()

        End If

    End Sub

    ' *************************************************************************
    ' *                                                                       *
    ' *              IBAN_pruefen                                 *
    ' *                                                                       *
    ' *************************************************************************

    Public Sub IBAN_pruefen(ByVal txtIBAN As ComboBox, ByVal frm As FormArt)

        ' For a valid IBAN, Tablet_TextBox is applied and the text turns green. For an invalid one
        ' the text turns white on red.
        If IBANOK(txtIBAN.Text) Then
            Tablet_TextBox(txtIBAN, frm)
            txtIBAN.ForeColor = Color.Green
        Else
            txtIBAN.ForeColor = Color.White
            txtIBAN.BackColor = Color.Red
        End If
    End Sub
    ''' <summary>
    ''' TextBox overload with the same colours; it passes 1000 as an extra argument to
    ''' Tablet_TextBox.
    ''' </summary>
    Public Sub IBAN_pruefen(ByVal txtIBAN As TextBox, ByVal frm As FormArt)

        If IBANOK(txtIBAN.Text) Then
            Tablet_TextBox(txtIBAN, frm, 1000)
            txtIBAN.ForeColor = Color.Green
        Else
            txtIBAN.ForeColor = Color.White
            txtIBAN.BackColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Validates an IBAN by its check digits. The first four characters move to the end, letters
    ''' become two-digit numbers, and the result must leave remainder 1 when divided by 97.
    ''' </summary>
    Public Function IBANOK(ByVal IBAN As String) As Boolean

        'IBAN-Prüfungen: country and check digits go to the end, letters become 10 to 35, and the
        'number taken modulo 97 must leave 1 (ISO 13616).
        Dim LStr_IBAN As String = Replace(UCase(Trim(IBAN)), " ", "")
        ' After spaces are removed and the text is upper-cased, fewer than five characters are
        ' rejected before any rearranging.
        If Len(LStr_IBAN) < 5 Then Return False
        Dim LStr_Zahl As String = ""
        ' Mid from position 5 takes everything after the country and check digits, and Mid(1, 4)
        ' appends those four characters behind it.
        For Each LChr_Zeichen As Char In Mid(LStr_IBAN, 5) & Mid(LStr_IBAN, 1, 4)
            If LChr_Zeichen >= "0"c And LChr_Zeichen <= "9"c Then
                LStr_Zahl &= LChr_Zeichen
            ElseIf LChr_Zeichen >= "A"c And LChr_Zeichen <= "Z"c Then
                ' Asc minus 55 maps A to 10 and Z to 35, so the country DE becomes 1314.
                LStr_Zahl &= CStr(Asc(LChr_Zeichen) - 55)
            Else
                ' Any other character, such as a hyphen or an umlaut, rejects the IBAN.
                Return False
            End If
        Next
        ' The digit string can run past 30 digits, beyond the range of Long, so the remainder is
        ' computed piece by piece in ModuloBig.
        Return ModuloBig(LStr_Zahl, 97) = 1

    End Function

    ''' <summary>
    ''' Returns the remainder of a decimal digit string by long division. It widens the current
    ''' chunk one digit at a time until the value, with the previous remainder in front, reaches the
    ''' divisor. Then it keeps the new remainder and starts the next chunk after that digit. For
    ''' "1000" and 97, the chunk 100 gives remainder 3; the leftover "0" then gives 30, which is
    ''' returned. The quotient digits are collected but not returned.
    ''' </summary>
    Public Function ModuloBig(ByVal ZahlString As String, ByVal Divisor As Long) As Long

        Dim Dividend, i, Quotient, Rest As Long
        Dim Quotientstring As String
        Dim Restzahl As Long


        Quotientstring = ""
        Dividend = 1
        i = 1

        While Not i > Len(ZahlString)
            ' The remainder is joined in front as text. While it is 0, the prefix is a leading
            ' zero and does not change the value.
            Restzahl = CLng(Val(Rest & Mid(ZahlString, Dividend, i - Dividend + 1)))

            ' A chunk of digits can be longer than the divisor, yet the value stays below the
            ' divisor times ten, so it fits in Long.
            If Restzahl >= Divisor Then
                Quotient = Int(Restzahl / Divisor)
                Rest = Restzahl - (Quotient * Divisor)
                Quotientstring = Quotientstring & CStr(Quotient)
                Dividend = i + 1
                i = Dividend
            Else
                If Quotientstring <> "" Then
                    Quotientstring = Quotientstring & "0"
                End If
                i = i + 1
            End If
        End While

        ' Digits left after the last full chunk are joined to the remainder. Their value is below
        ' the divisor, so the result is the final remainder.
        If Dividend <= Len(ZahlString) Then
            Rest = CLng(Val(Rest & Mid(ZahlString, Dividend)))
        End If

        ModuloBig = Rest


    End Function
    ' *************************************************************************
    ' *                                                                       *
    ' *              KontoAbfrage                                 *
    ' *                                                                       *
    ' *************************************************************************

    Public Function KontoAbfrage(ByVal LvAusstehendeUeberweisungen As ListView, ByVal LInt_DateiArt As Integer, ByVal LStr_Sortierung As String) As String
        'Die Kontobewegungen werden nur von der Datenbank gelesen ! Es wird nichts gerechnet !

        Try

            ' Only with the FIBU menus enabled does it reload the HBCI settings for the found
            ' contact and refill the list. The result is formatted from GSI_HBCI_HKKAZ_Summe_neu
            ' in every case, so without those menus it returns whatever the global held before.
            If GBoo_Menues_anzeigen_FIBU Then

                'Hier erfolgt das Einlesen von der Datenbank (momentan von der Überweisungs-Datenbank)

                Dim LStr_Kontakt As String
                LStr_Kontakt = Kontakt_ermitteln()

                Überweisungen_HBCI_Kontoauszug_Grunddatei_auslesen(LInt_DateiArt, LStr_Kontakt)

                ' The list is cleared before the transfers are read, so a failure afterwards
                ' leaves it empty.
                LvAusstehendeUeberweisungen.Items.Clear()

                Dim LLis_Überweisung As New List(Of FIMANUeberweisung)
                LLis_Überweisung = FIMANUeberweisung.EinzelListe(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant, LStr_Sortierung)

                If LLis_Überweisung.Count > 0 Then

                    For LInt_i As Integer = 0 To LLis_Überweisung.Count - 1
                        ' Only transfers with a nonzero amount are listed, each with its NR in Tag
                        ' so later handlers can find the record.
                        If LLis_Überweisung(LInt_i).BETRAG <> 0 Then

                            ' A due date stored without a time part, as
                            ' DBUeberweisungen_Satz_hinzufügen does, is already earlier than Now
                            ' during that day, so transfers due today are listed.
                            If LLis_Überweisung(LInt_i).TERMIN_DATUM < Now Then

                                Dim LLvi_Datensatz As New ListViewItem(LLis_Überweisung(LInt_i).EMPFAENGER_NAME)
                                LLvi_Datensatz.SubItems.Add(Helper.Zahlformat((LLis_Überweisung(LInt_i).BETRAG), ZAHLFORMAT_ART.Komma1, True, False, 2))
                                LLvi_Datensatz.SubItems.Add(Format(LLis_Überweisung(LInt_i).TERMIN_DATUM, "dd.MM.yyyy"))
                                LLvi_Datensatz.Tag = LLis_Überweisung(LInt_i).NR
                                LvAusstehendeUeberweisungen.Items.Add(LLvi_Datensatz)

                            End If
                        End If

                    Next LInt_i

                End If

            Else
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "KontoAbfrage", ex, ex.Message, True, True, False)
        End Try

        ' Zahl is converted with CDbl and formatted with two decimals.
        KontoAbfrage = Helper.Zahlformat(CDbl(GSI_HBCI_HKKAZ_Summe_neu.Zahl), ZAHLFORMAT_ART.Komma2, True, False, 2)


    End Function

    ''' <summary>
    ''' Scans the chart of accounts over classes 0 to 9 and rows 0 to 330. It returns the trimmed
    ''' number of the last occupied account that has a bank code above 0, HBCI switched on and
    ''' non-blank HBCI text, or an empty string when none qualifies. Progress steps through 0, 11,
    ''' 22 and so on up to 100, one step per class.
    ''' </summary>
    Public Function Kontakt_ermitteln() As String

        Dim LStr_Kontakt As String = ""
        For LInt_J As Integer = 0 To 9

            FortschrittsAnzeige(0 + CInt(100 * LInt_J / 9))

            For LInt_i As Integer = 0 To 330

                ' An exception for one slot is shown, and the scan continues with the next slot.
                Try

                    If FIMANKontenplan.KontoDB(LInt_i, LInt_J).Konto_belegt = CSho_KONTOBELEGT Then
                        ' Val must give more than 0, so blank bank codes and codes that do not
                        ' start with digits are skipped.
                        If Val(FIMANKontenplan.KontoDB(LInt_i, LInt_J).BLZ) > 0 Then
                            If FIMANKontenplan.KontoDB(LInt_i, LInt_J).BankingHBCI Then
                                If Helper.Trim(FIMANKontenplan.KontoDB(LInt_i, LInt_J).BankingHBCI_Text) <> "" Then
                                    ' Later matches overwrite earlier ones, so the last qualifying
                                    ' account in scan order wins.
                                    LStr_Kontakt = FIMANKontenplan.KontoDB(LInt_i, LInt_J).Nummer.Trim
                                End If
                            End If

                        End If
                    End If
                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "KontoAbfrage", ex, ex.Message, True, True, False)

                End Try
            Next LInt_i

        Next
        Kontakt_ermitteln = LStr_Kontakt
    End Function

    ''' <summary>
    ''' Calls GetBanking and then opens the banking component's contacts control panel through
    ''' IBACBanking4. CType throws an InvalidCastException if Banking does not implement that
    ''' interface.
    ''' </summary>
    Public Sub DDBACKontakte_aufrufen()

        HBCINet.BAC.GetBanking()

        CType(HBCINet.BAC.Banking, BankingApplicationComponents.IBACBanking4).RunContactsCPL()

    End Sub

End Module
