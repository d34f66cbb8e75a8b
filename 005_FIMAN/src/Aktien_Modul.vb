Imports FIMANAktie
Imports FIMANDatenbank
Imports FIMANHelper
Imports FIMANKonstante

Partial Module Aktien_Modul
    Public Const CInt_Max_AktienDepot As Integer = 5000  'Maximum an Aktien je AktienKunde

    Public GInt_Berechnungen_Vergleich_DB_Vortag As Integer

    Public GCInt_AktienStamm_MAX As Integer = 36500

    Public GBoo_Aktien_Anzeige As Boolean = False

    Public Const GCInt_Max_Kurse As Integer = 36500

    Public GCInt_NewsAnbieter_Max As Integer = 50
    Public GInt_NewsAnbieter_Anzahl As Integer


    Public GBoo_Aktie_anlegen As Boolean
    Public Const CInt_Intraday_Anzeige_Max As Integer = 350
    Public Const CInt_Intraday_Anzeige_Grafik_Max As Integer = 2
    Public GInt_Intraday_Anzeige_Anzahl As Integer
    Public Const CInt_Max_Methode3 As Integer = 10
    Public Const CInt_Max_Aktien_Arten As Integer = 10

    ''' <summary>
    ''' Visual Basic array bounds are inclusive. This array, like the two holdings arrays below, has
    ''' 12 rows, 0 to 11.
    ''' </summary>
    Public T_Koordinaten_Methode3(CInt_Max_Methode3 + 1) As TYPE_DEF_Koordinaten_Methode3
    ''' <summary>
    ''' Bestände_Laden indexes the first dimension by security type (0 to CInt_Max_Aktien_Arten),
    ''' but its size comes from CInt_Max_Methode3 + 1. CInt_Max_Aktien_Arten must stay at most
    ''' CInt_Max_Methode3 + 1. The second dimension holds depots 0 to CInt_Max_Depots.
    ''' </summary>
    Public GDou_Aktien_Bestand_Kauf(CInt_Max_Methode3 + 1, CInt_Max_Depots) As Double
    Public GDou_Aktien_Bestand_VerKauf(CInt_Max_Methode3 + 1, CInt_Max_Depots) As Double
    ''' <summary>
    ''' Indices 0 to 10 are the security type numbers filled in by Aktienart_Bestimmen.
    ''' </summary>
    Public GStr_Aktien_Art(CInt_Max_Aktien_Arten) As String

    ''' <summary>
    ''' It may be declared after the arrays that use it, because constants are resolved regardless
    ''' of order. Changing it resizes both holdings arrays and the outer loop in Bestände_Laden.
    ''' </summary>
    Public Const CInt_Max_Depots As Integer = 4
    'Intraday Kurse Abfrage -----------------------------------------------------
    Public GInt_IntradayNews_Maximum_Anzeige As Integer = 3

    'Für die Anzeige der eigenen Aktiendepots  ---------
    'Wie viele Spalten werden angezeigt (altenfavoriten.Grid)
    Public Const GCInt_Depotverwaltung_Spalten_Maxium As Integer = 20
    'Ob eine Spalte (altenfavoriten.Grid) angezeigt wird
    Public GFBoo_Depotverwaltung_Spalten_Anzeige(GCInt_Depotverwaltung_Spalten_Maxium) As Boolean
    Public GBoo_Import_NeuAnlage As Boolean
    'dauerhaftes Merken
    Public GBoo_Import_NeuAnlage_alle As Boolean

    'Kursdaten eines ausgewählten Handels Eintrages
    Public Const CInt_Kurslisten_Inhalt_MAX As Integer = 500
    Public Const CInt_Kurslisten_NeueWerte_MAX As Integer = 20
    Public GInt_Kurslisten_Inhalt_Anzahl As Integer
    'News

    Public GT_AktienKategorien As New FIMANAktienKategorien
    Public GT_AktienNews_Daten As New FIMANNews
    Public GT_AktienInfo_Daten As New FIMANAktienInfo
    Public GT_AktienKGV_Daten As New FIMANAktienKGV

    ''' <summary>
    ''' The bound is read only once, when the module is initialised. GCInt_NewsAnbieter_Max is a
    ''' variable, not a constant, so changing it later does not resize this array of entries 0 to
    ''' 50.
    ''' </summary>
    Public GT_NewsAnbieter(GCInt_NewsAnbieter_Max) As TYPE_DEF_NEWS_ANBIETER

    Public Const CInt_IntradayKurslisten_Max As Integer = 50
    Public GStr_IntradayKurslisten_ÜbergabeName As String

    Public Const CInt_IntradayKursCharts_Max As Integer = 50
    Public GStr_IntradayKursCharts_ÜbergabeName As String
    Public GInt_IntradayKursCharts_DauerTage As Integer
    Public GBoo_IntradayNewsSeite_Anzeigen As Boolean

    Public GInt_autom_Update_aufEinenBlick_Zeit As Integer
    Public GBoo_autom_Update_aufEinenBlick_allgemein As Boolean
    Public GBoo_autom_Update_aufEinenBlick_Depotverwaltung As Boolean
    Public GBoo_autom_Update_aufEinenBlick_Nachrichten As Boolean
    Public GBoo_autom_Update_aufEinenBlick_Chart As Boolean


    Public GBoo_autom_Update_KursFavoriten_allgemein As Boolean

    Public GBoo_autom_Update_KursFavoriten_Kurslisten As Boolean
    Public GBoo_autom_Update_KursFavoriten_Nachrichten As Boolean
    Public GBoo_autom_Update_KursFavoriten_Charts As Boolean

    Public GBoo_DarstellungNews As Boolean 'True=nach Aktiengruppe, False=nach Datum

    Public GBoo_Update_aus_Internet As Boolean

    Public Const CInt_Aktien_DauerSparen_Max As Integer = 20
    Public GInt_Aktien_DauerSparen_Anzahl As Integer
    ''' <summary>
    ''' Holds 22 entries, 0 to CInt_Aktien_DauerSparen_Max + 1.
    ''' </summary>
    Public T_Aktien_DauerSparen(CInt_Aktien_DauerSparen_Max + 1) As TYPE_DEF_DAUER_SPAREN

    Public Const CInt_Aktien_Märkte_Max As Integer = 100

    Private MStr_File As String
    Private MStr_File_Name As String
    Private MStr_Text As String
    Private MInt_Format As Integer
    Public Const GCInt_Durchschnitts_Zeiträume_Maximum As Integer = 4
    Public GFInt_Aktien_Zeiträume(12) As Integer
    ''' <summary>
    ''' Holds five entries, 0 to GCInt_Durchschnitts_Zeiträume_Maximum.
    ''' </summary>
    Public GFInt_Durchschnitts_Zeiträume(GCInt_Durchschnitts_Zeiträume_Maximum) As Integer

    Private MStr_Pfad_Anzeige1 As String 'Pfad aus dem die Aktieninfodateien geholt werden.
    Private MInt_Zeit_Zähler As Integer 'kurzfristiger Zeitzähler in TimerControl
    Private MDou_Beginn_Zeit As Double
    Private MStr_AlterName As String
    Private MStr_NeuerName As String
    Private MInt_Datums_Art2 As Integer
    Private MStr_M2TZ As String
    Private MStr_Import_Pfad_allgemein As String
    Private MInt_Art_DIT As Integer
    Private MInt_Art_Union As Integer
    Public Const GCInt_News_Kategorien_Maxium As Integer = 100
    Public GFStr_News_Kategorien_Texte(GCInt_News_Kategorien_Maxium) As String
    Public GInt_News_Kategorien_Anzahl As Integer
    ''' <summary>
    ''' Holds 256 entries, 0 to 255.
    ''' </summary>
    Public GInt_AktienNews_Datenfelder_Name(255) As Integer
    Public GInt_AktienNews_Datenfelder_Anzahl As Integer


    Public GDou_Aktien_Chart_DatumStart As Double
    Public GStr_Aktien_Chart_Name As String
    Public GStr_Aktien_Chart_Nummer As String
    Public GInt_Aktien_Chart_Art As Integer
    Public GDou_Datum_von As Double
    Public GDou_Datum_bis As Double

    Public GBoo_Daten_sind_geladen As Boolean

    'Aktienarten 30.10.2005
    Public Const GCInt_Aktie_Spekulations_Arten_max As Integer = 7
    ''' <summary>
    ''' Holds eight entries, 0 to GCInt_Aktie_Spekulations_Arten_max.
    ''' </summary>
    Public GT_Aktie_Spekulations_Arten(GCInt_Aktie_Spekulations_Arten_max) As String

    Public GDat_Heute As Date

    Public Const Laenge_News_WKN As Integer = 250
    Public Const Laenge_News_ISIN As Integer = 250
    Public Const Laenge_News_Titel As Integer = 80

    Public Sub Parameter_AktienDB_Check_speichern()
        Dim LStr_Gruppe As String = ""
        ' Without a client name, the settings go to the plain "Aktien" group. With a name such as
        ' "A", they go to "Mandant-A-Aktien", which is the same prefix Bestände_Laden uses for the
        ' holdings.
        If GStr_Mandant_Name = "" Then
            LStr_Gruppe = ""
        Else
            LStr_Gruppe = "Mandant-" & GStr_Mandant_Name & "-"
        End If
        ' Both flags are written under the same client-prefixed "Aktien" group that holds the
        ' depot holdings.
        Dim I As Integer = Schreiben(LStr_Gruppe & "Aktien", "AktienDatenbank_beiStart_geprueft_Datenfelder1", GBoo_AktienDatenbank_beiStart_geprueft_Datenfelder1, 4)
        I = Schreiben(LStr_Gruppe & "Aktien", "AktienDatenbank_beiStart_geprueft_Indizierung", GBoo_AktienDatenbank_beiStart_geprueft_Indizierung, 4)

    End Sub
    ''' <summary>
    ''' Each slot from 0 to 10 is written exactly once, so the order of the assignments does not
    ''' matter. The index is the same type number used as the first index of the holdings arrays.
    ''' </summary>
    Public Sub Aktienart_Bestimmen()
        GStr_Aktien_Art(0) = "Aktie"
        GStr_Aktien_Art(1) = "Fonds"
        GStr_Aktien_Art(2) = "Optionen"
        GStr_Aktien_Art(3) = "Anleihen"
        GStr_Aktien_Art(4) = "Devisen"
        GStr_Aktien_Art(5) = "Metalle"
        GStr_Aktien_Art(6) = "Münzen"
        GStr_Aktien_Art(7) = "Sonstige"
        GStr_Aktien_Art(8) = "Statistik (DOW J.,DAX,...)"
        GStr_Aktien_Art(10) = "Future"
        GStr_Aktien_Art(9) = "Zertifikat"
    End Sub

    Public Sub Bestände_Laden()
        Dim LInt_I As Integer
        Dim LInt_S As Integer
        Dim LStr_Mandant As String

        If GStr_Mandant_Name = "" Then
            LStr_Mandant = ""
        Else
            LStr_Mandant = "Mandant-" & GStr_Mandant_Name & "-"
        End If

        ' There are 5 depots and 11 types, giving 55 pairs, and each pair is read twice, once for
        ' purchases and once for sales.
        For LInt_I = 0 To CInt_Max_Depots
            For LInt_S = 0 To CInt_Max_Aktien_Arten
                ' The key puts the depot first and the type second. For example, depot 2 and type
                ' 3 give "Kauf_Art2_3".
                GDou_Aktien_Bestand_Kauf(LInt_S, LInt_I) = Auslesen(LStr_Mandant & "Aktien", "Kauf_Art" & Helper.Trim(LInt_I.ToString) & "_" & Helper.Trim(LInt_S.ToString), 0, 1)
                GDou_Aktien_Bestand_VerKauf(LInt_S, LInt_I) = Auslesen(LStr_Mandant & "Aktien", "Verkauf_Art" & Helper.Trim(LInt_I.ToString) & "_" & Helper.Trim(LInt_S.ToString), 0, 1)
            Next
        Next


    End Sub

    Public Sub Kursverwaltung_Import_aufrufen(LvProtokoll As ListView, LBoo_Neuanlage As Boolean)
        ' Every launcher first needs the stock licence. Without it, the launcher returns without
        ' opening anything and without any message.
        If GBoo_Lizenz_Börse Then
            ' Code numbers above 10 also return silently. Kein_Zugriff is shown only when the
            ' right itself is missing.
            If Not GInt_ZugangsBerechtigungs_Code_Nr > 10 Then
                If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).AKTIENKURSE Then
                    Info_Zeile("DEBUG", "--- Aktien_Modul:AKTIEN_Datenbank_oeffnen/Kursverwaltung_Import_aufrufen ---")
                    ' The opened connection is kept in the module-wide GSQLServer, which the
                    ' intraday loaders read.
                    GSQLServer = AKTIEN_Datenbank_oeffnen(False, False, ENU_FORMMODULE.AktienKurse_verwalten4, LBoo_Neuanlage) 'für Mandant GMandant
                    ' The form is shown first and then brought to the front, and the main window
                    ' is refreshed last so it reflects the newly opened form.
                    Aktien_Import.Show()
                    Vordergrund(Aktien_Import, VordergrundArt.BringToFront)
                    Hauptmenue_MDIForm_Refresh()
                Else
                    Kein_Zugriff()
                End If
            End If
        End If
    End Sub


    Public Sub News_verwalten_aufrufen()
        If GBoo_Lizenz_Börse Then
            If Not GInt_ZugangsBerechtigungs_Code_Nr > 10 Then
                If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).AKTIENKURSE Then
                    Try
                        ' The parent and window state are set before Show, so the form opens
                        ' maximized inside the main window.
                        AktienNews_verwalten.MdiParent = Hauptmenue_MDIForm
                        AktienNews_verwalten.WindowState = System.Windows.Forms.FormWindowState.Maximized
                        AktienNews_verwalten.Show()
                    Catch ex As Exception
                        Anzeige("ERROR", "News_verwalten_aufrufen", ex, ex.Message, True)
                    End Try

                Else
                    Kein_Zugriff()
                End If
            End If
        End If
    End Sub


    Public Sub RSSFeeds_verwalten_aufrufen()
        If GBoo_Lizenz_Börse Then
            If Not GInt_ZugangsBerechtigungs_Code_Nr > 10 Then
                If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).AKTIENKURSE Then
                    Try
                        RSS_verwalten.Show()
                    Catch ex As Exception
                        Anzeige("ERROR", "News_verwalten_aufrufen", ex, ex.Message, True)
                    End Try
                Else
                    Kein_Zugriff()
                End If
            End If
        End If
    End Sub

    Public Sub Boerse_heute_aufrufen(LSQLServer As SQLDatenbank, LvFehler As ListView, LBoo_Neuanlage As Boolean)
        If GBoo_Lizenz_Börse Then
            If Not GInt_ZugangsBerechtigungs_Code_Nr > 10 Then
                ' This screen needs the AKTIENÜBERSICHT right instead of AKTIENKURSE.
                If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).AKTIENÜBERSICHT Then
                    Info_Zeile("DEBUG", "--- Aktien_Modul:AKTIEN_Datenbank_oeffnen/Boerse_heute_aufrufen ---")
                    LSQLServer = AKTIEN_Datenbank_oeffnen(False, True, ENU_FORMMODULE.AktienKurse_EinzelAbfrage, LBoo_Neuanlage)
                Else
                    Kein_Zugriff()
                End If
            End If
        End If
    End Sub
    Public Sub KI_aufrufen()
        If GBoo_Lizenz_Börse Then
            If Not GInt_ZugangsBerechtigungs_Code_Nr > 10 Then
                If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).AKTIENKURSE Then
                    Try
                        Aktien_KI.MdiParent = Hauptmenue_MDIForm
                        Aktien_KI.WindowState = System.Windows.Forms.FormWindowState.Maximized
                        Aktien_KI.Show()
                        Vordergrund(Aktien_KI, VordergrundArt.BringToFront)
                        Hauptmenue_MDIForm_Refresh()
                    Catch ex As Exception
                        Anzeige("ERROR", "KI_aufrufen", ex, ex.Message, True)
                    End Try
                Else
                    Kein_Zugriff()
                End If
            End If
        End If
    End Sub

    Public Sub Wachstumswerte_aufrufen()
        If GBoo_Lizenz_Börse Then
            If Not GInt_ZugangsBerechtigungs_Code_Nr > 10 Then
                If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).AKTIENKURSE Then
                    Try
                        'Muss sein, sonst steht beim zweiten Aufruf die alte Höhe/Breite drin
                        Aktien_Wachstumswerte_suchen.MdiParent = Hauptmenue_MDIForm
                        Aktien_Wachstumswerte_suchen.WindowState = System.Windows.Forms.FormWindowState.Maximized
                        Aktien_Wachstumswerte_suchen.Show()
                        Vordergrund(Aktien_Wachstumswerte_suchen, VordergrundArt.BringToFront)
                    Catch ex As Exception
                        Anzeige("ERROR", "Wachstumswerte_aufrufen", ex, ex.Message, True)
                    End Try
                Else
                    Kein_Zugriff()
                End If
            End If
        End If
    End Sub

    Public Sub News_melden_aufrufen()
        Try
            News_melden_Form.Show()
            News_melden_Form.BringToFront()
        Catch ex As Exception
            Anzeige("ERROR", "News_melden_aufrufen", ex, ex.Message, True)
        End Try
    End Sub
    Public Sub Votum_melden_aufrufen()
        Try
            Votum_melden_Form.Show()
            Vordergrund(Votum_melden_Form, VordergrundArt.BringToFront)
        Catch ex As Exception
            Anzeige("ERROR", "Votum_melden_aufrufen", ex, ex.Message, True)
        End Try
    End Sub
    Public Sub Kursverwaltung_aufrufen(LSQLServer As SQLDatenbank, LvFehler As ListView, LBoo_Neuanlage As Boolean)
        If GBoo_Lizenz_Börse Then
            If Not GInt_ZugangsBerechtigungs_Code_Nr > 10 Then
                If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).AKTIENKURSE Then
                    Try
                        Info_Zeile("DEBUG", "--- Aktien_Modul:AKTIEN_Datenbank_oeffnen/Kursverwaltung_aufrufen ---")
                        LSQLServer = AKTIEN_Datenbank_oeffnen(False, True, ENU_FORMMODULE.AktienKurse_verwalten4, LBoo_Neuanlage) 'für Mandant GMandant
                    Catch ex As Exception
                        Anzeige("ERROR", "Aktien_Modul:Kursverwaltung_aufrufen", ex, ex.Message, True)
                    End Try
                Else
                    Kein_Zugriff()
                End If
            End If
        End If
    End Sub
    Public Sub KursFavoriten_aufrufen()

        If GBoo_Lizenz_Börse Then
            If Not GInt_ZugangsBerechtigungs_Code_Nr > 10 Then
                If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).AKTIENKURSE Then
                    Try
                        Fenster_darstellen(Aktien_Intraday_Menue, GBoo_FensterMDIDarstellung_Kursfavoriten)
                    Catch ex As Exception
                        Anzeige("ERROR", "KursFavoriten_aufrufen", ex, ex.Message, True)
                    End Try
                Else
                    Kein_Zugriff()
                End If
            End If
        End If
    End Sub
    Public Sub Intraday_TagesKurse_leer()
        GT_Boerse_heute_Abfrage.KURSCLOSE = 0
        GT_Boerse_heute_Abfrage.KURSOPEN = 0
        GT_Boerse_heute_Abfrage.KURSHIGH = 0
        GT_Boerse_heute_Abfrage.KURSLOW = 0
        GT_Boerse_heute_Abfrage.UMSATZ = 0
        ' Now keeps the current time of day, not only the date.
        GT_Boerse_heute_Abfrage.DATUM = Now
        GT_Boerse_heute_Abfrage.NR_AKTIE = 0
        GT_Boerse_heute_Abfrage.AKTIE = ""
        GT_Boerse_heute_Abfrage.WKN = ""
        GT_Boerse_heute_Abfrage.ISIN = ""
        ' Set to 1, not 0, so the cleared record carries a neutral splitting factor.
        GT_Boerse_heute_Abfrage.SPLITTINGFAKTOR = 1
    End Sub
    Public Sub Intraday_TagesKurse_pruefen()

        ' Empty names are replaced by "?", so none of the three name fields of the query record
        ' stays blank.
        If GT_Boerse_heute_Abfrage.AKTIE = "" Then
            GT_Boerse_heute_Abfrage.AKTIE = "?"
        End If
        If GT_Boerse_heute_Abfrage.WKN = "" Then
            GT_Boerse_heute_Abfrage.WKN = "?"
        End If
        If GT_Boerse_heute_Abfrage.ISIN = "" Then
            GT_Boerse_heute_Abfrage.ISIN = "?"
        End If

    End Sub
    ''' <summary>
    ''' Returns what FIMANIntraday.Read reports for this security and date. If Read throws, the
    ''' error is shown and the result is False.
    ''' </summary>
    Public Function Intraday_TagesKurse_nicht_vorhanden(LSQLServer As SQLDatenbank, LInt_Nr_Aktie As Integer, ByVal LDat_Datum As Date) As Boolean
        Dim LStr_SQL As String = ""
        Dim LBoo_Ergebnis As Boolean = False
        Try
            Dim GT_Intraday As New FIMANIntraday
            LBoo_Ergebnis = GT_Intraday.Read(LInt_Nr_Aktie, LDat_Datum, LSQLServer, GMandant)
        Catch ex As Exception
            Anzeige("ERROR", "Intraday_TagesKurse_nicht_vorhanden2:" & LStr_SQL, ex.Message, True)
        End Try
        Intraday_TagesKurse_nicht_vorhanden = LBoo_Ergebnis

    End Function
    Public Function Intraday_TagesKurse_Schreiben(LSQLServer As SQLDatenbank, LKla_IntradayKurse_Favoriten_Inhalt As KursWert) As Boolean
        Dim LStr_SQL As String = ""
        Dim LBoo_Ergebnis As Boolean = False
        ' A row is added only when the lookup returns False, and a lookup that threw also returns
        ' False. Any other result counts as success without writing anything.
        If Not Intraday_TagesKurse_nicht_vorhanden(LSQLServer, LKla_IntradayKurse_Favoriten_Inhalt.NR_AKTIE, LKla_IntradayKurse_Favoriten_Inhalt.DATUM) Then
            Intraday_TagesKurse_pruefen()
            LBoo_Ergebnis = LKla_IntradayKurse_Favoriten_Inhalt.Add(LSQLServer, GMandant)
        Else
            LBoo_Ergebnis = True
        End If

        ' dieser MsgBox rief immer sofort Timer_Intraday_MsgBox_Intraday_Close_Kurs_Tick auf.
        ' Deshalb keine MsgBox mehr, sondern Versuche das ganze mit einem OK-Button, wobei Timer_Intraday ausgeschaltet wird.
        OKOFF()
        Intraday_TagesKurse_Schreiben = LBoo_Ergebnis

    End Function

    Public Function Intraday_TagesKurse_Laden(LSQLServer As SQLDatenbank, clsAktie As FIMANAktienKurs, LDat_Datum_von As Date, LDat_Datum_bis As Date) As List(Of FIMANAktienKurs)
        ' The first entry is a placeholder with close 0 and date 0. Real prices therefore start at
        ' index 1, and the list is never empty, even when nothing was found.
        Dim List As New List(Of FIMANAktienKurs)
        Dim LtKla As New FIMANAktienKurs
        LtKla.KursCloseBereinigt = 0
        LtKla.DATUM = 0
        List.Add(LtKla)
        Dim clsIntraday As List(Of FIMANIntraday) = FIMANIntraday.ReadListe(ConvertToInteger(clsAktie.NR), clsAktie.AKTIENFIRMA, clsAktie.ISIN, clsAktie.WKN, LDat_Datum_von, LDat_Datum_bis, GSQLServer, GMandant)

        If clsIntraday.Count > 0 Then
            For Each intr As FIMANIntraday In clsIntraday
                Dim clsKurs As New FIMANAktienKurs

                ' Rounds to two decimals, with halves going up. For example, 12.3456 becomes
                ' Int(1235.06) / 100 = 12.35. Int floors, so -1.234 gives Int(-122.9) = -123,
                ' which is -1.23.
                clsKurs.KursCloseBereinigt = Int(intr.KURSCLOSE * 100 + 0.5) / 100
                ' The date is stored as an OLE Automation date: a Double counting days, with the
                ' time of day as the fraction.
                clsKurs.DATUM = intr.DATUM.ToOADate()
                List.Add(clsKurs)
            Next
        End If

        Intraday_TagesKurse_Laden = List
    End Function

    Public Function Intraday_TagesKurse_Laden(LSQLServer As SQLDatenbank, LInt_AktienNr As Integer) As List(Of FIMANAktienKurs)
        Dim List As New List(Of FIMANAktienKurs)
        Dim LtKla As New FIMANAktienKurs
        LtKla.KursCloseBereinigt = 0
        LtKla.DATUM = 0
        List.Add(LtKla)
        ' This overload has no date range, so all stored closing prices of the security are read.
        ' Open, high, low and turnover are copied as well.
        Dim clsIntraday As List(Of FIMANIntraday) = FIMANIntraday.ReadListeNrAktieKursclose(LInt_AktienNr, GSQLServer, GMandant)

        If clsIntraday.Count > 0 Then
            For Each intr As FIMANIntraday In clsIntraday
                Dim clsKurs As New FIMANAktienKurs

                clsKurs.KursCloseBereinigt = Int(intr.KURSCLOSE * 100 + 0.5) / 100
                clsKurs.DATUM = intr.DATUM.ToOADate()
                clsKurs.AKTIENFIRMA = intr.AKTIE
                clsKurs.NR_Aktien = intr.NR_AKTIE
                clsKurs.KursClose = intr.KURSCLOSE
                clsKurs.KursOpen = intr.KURSOPEN
                clsKurs.KursHigh = intr.KURSHIGH
                clsKurs.KursLow = intr.KURSLOW
                clsKurs.Umsatz = intr.UMSATZ
                clsKurs.DATUM = intr.DATUM.ToOADate()
                List.Add(clsKurs)
            Next
        End If

        Intraday_TagesKurse_Laden = List
    End Function


    ''' <summary>
    ''' This overload adds no placeholder entry, unlike the other two. Real prices start at index 0,
    ''' and the list can be empty.
    ''' </summary>
    Public Function Intraday_TagesKurse_Laden(LSQLServer As SQLDatenbank, LInt_AktienNr As Integer, LDat_DatumVon As Date, LDat_DatumBis As Date) As List(Of FIMANAktienKurs)
        Dim List As New List(Of FIMANAktienKurs)
        Dim clsIntraday As List(Of FIMANIntraday) = FIMANIntraday.ReadListeNrAktie(LInt_AktienNr, LDat_DatumVon, LDat_DatumBis, GSQLServer, GMandant)

        If clsIntraday.Count > 0 Then
            For Each intr As FIMANIntraday In clsIntraday
                Dim clsKurs As New FIMANAktienKurs

                clsKurs.KursCloseBereinigt = Int(intr.KURSCLOSE * 100 + 0.5) / 100
                clsKurs.DATUM = intr.DATUM.ToOADate()
                List.Add(clsKurs)
            Next
        End If

        Intraday_TagesKurse_Laden = List
    End Function

    Public Sub AktienDepot_Datenbank_aufrufen()
        If GBoo_Lizenz_Börse Then
            If Not GInt_ZugangsBerechtigungs_Code_Nr > 10 Then
                ' The depot screen needs the AUSWERTUNGEN right, not AKTIENKURSE.
                If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).AUSWERTUNGEN Then
                    Try
                        Fenster_darstellen(Aktien_Depot, GBoo_FensterMDIDarstellung_Depotverwaltung)
                    Catch ex As Exception
                        Anzeige("ERROR", "AktienDepot_Datenbank_aufrufen", ex, ex.Message, True)
                    End Try

                Else
                    Kein_Zugriff()
                End If
            End If
        End If
    End Sub

    Public Sub Aktien_Kursliste_aufrufen()
        If GBoo_Lizenz_Börse Then
            If Not GInt_ZugangsBerechtigungs_Code_Nr > 10 Then
                ' The price list also needs AUSWERTUNGEN rather than AKTIENKURSE.
                If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).AUSWERTUNGEN Then
                    Try
                        Aktien_Kursliste.MdiParent = Hauptmenue_MDIForm
                        Aktien_Kursliste.WindowState = System.Windows.Forms.FormWindowState.Maximized
                        Aktien_Kursliste.Show()
                    Catch ex As Exception
                        Anzeige("ERROR", "Aktien_Kursliste_aufrufen", ex, ex.Message, True)
                    End Try

                Else
                    Kein_Zugriff()
                End If
            End If
        End If
    End Sub

    Public Sub ChartVergleich_aufrufen()
        If GBoo_Lizenz_Börse Then
            If Not GInt_ZugangsBerechtigungs_Code_Nr > 10 Then
                If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).AKTIENKURSE Then
                    Try
                        Fenster_darstellen(AktienKurse_Doppel_Charts, GBoo_FensterMDIDarstellung_Kursvergleich)
                    Catch ex As Exception
                        Anzeige("ERROR", "ChartVergleich_aufrufen", ex, ex.Message, True)
                    End Try
                Else
                    Kein_Zugriff()
                End If
            End If
        End If
    End Sub
End Module
