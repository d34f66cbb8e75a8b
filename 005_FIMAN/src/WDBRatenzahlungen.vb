Public Class WDBRatenzahlungen
    Dim MBoo_Berechnung_laeuft As Boolean = False
    Dim MInt_aendern As Integer = 0

    Dim MInt_RatenzahlungIntervall As Integer = 0

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem Aufruf von InitializeComponent() hinzu.

    End Sub

    Public Sub FarbenFestlegen()

        ' Double buffering reduces flicker when the colours and the list are redrawn.
        DoubleBuffered = True

        FIMANFarben.HintergrundAnpassungControl(Me, FormArt.Normal)
        FIMANFarben.SchriftanpassungenAlle(Me, FormArt.Normal)
        FIMANFarben.TitelAnpassung(lblTitelRatenzahlungen, FormArt.Normal)
        FIMANFarben.ListViewAnpassung(Me.LvRatenzahlungen, True, FormArt.Normal, False, False, FormName.GR)

    End Sub
    Private Sub WDBRatenzahlungen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        HelperModul.OKON()
        ' The flag marks that the list is being built. It is reset after the Try block, so an
        ' exception does not leave it set.
        MBoo_Berechnung_laeuft = True
        Try
            FarbenFestlegen()

            FIBU_Global.Waehrung_Standard_DM_EUR(cboWaehrungRatenzahlungen)
            Auflisten()
            SpaltenBreite_laden()
            Konten_auflisten()
            ' The empty input form is set up last, after the list, the column widths and the
            ' accounts are loaded.
            Ratenzahlung_Neu()
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Wirtschaftsdatenbank_Load", ex, ex.Message, True, True, False)
        End Try
        MBoo_Berechnung_laeuft = False
        HelperModul.OKOFF()
    End Sub

    Private Sub SpaltenBreite_laden()
        Helper.SpaltenBreite_laden_Tabelle("Ratenzahlung", LvRatenzahlungen)
    End Sub
    Public Sub SpaltenBreite_speichern()
        Helper.SpaltenBreite_speichern_Tabelle("Ratenzahlung", LvRatenzahlungen)
    End Sub
    Private Sub Konten_auflisten()

        ' The list is cleared first, so that calling this again does not add the accounts twice.
        cboRatenzahlungKonto.Items.Clear()

        FIMANKontenplan.KontoDB = FIBU_Modul.KontenplanDatenbank_laden(FIMANKontenplan.KontoDB, FIMANParameter.GStr_BuchungsJahr, "", GSQLServer)

        If Not IsNothing(FIMANKontenplan.KontoDB) Then
            Dim KlasseA, ZeileA As Integer
            KlasseA = 0
            'Zeilen
            Do
                ' The progress counts up by account class. Example: class 3 of 0..9 gives 100 * 3
                ' / 9 = 33 percent.
                HelperModul.FortschrittsAnzeige(0 + CInt(100 * KlasseA / 9))
                ZeileA = 0
                ' Every row 0..330 of each class 0..9 is checked. Only accounts marked as used
                ' (Konto_belegt = 1) are added to the selection.
                Do

                    If Not IsNothing(FIMANKontenplan.KontoDB(ZeileA, KlasseA)) Then
                        If FIMANKontenplan.KontoDB(ZeileA, KlasseA).Konto_belegt = 1 Then
                            Me.cboRatenzahlungKonto.Items.Add(FIBU_Modul.Kontoanzeige(ZeileA, KlasseA))
                        End If
                    Else
                        ' An unreadable slot does not stop the loop. It only writes a warning
                        ' line.
                        HelperModul.Info_Zeile("Warning", "Das Konto (Zeile:" & ZeileA.ToString & " / Klasse:" & KlasseA.ToString & " ) kann nicht gelesen werden.", "", False)
                    End If

                    ZeileA += 1
                Loop While ZeileA <= 330

                KlasseA += 1
            Loop While KlasseA <= 9
            HelperModul.FortschrittsAnzeigeOff()
        Else
        End If

    End Sub
    Private Function Intervall_ermitteln() As Integer
        If rbRatenzahlungQuartal.Checked Then Return 1
        If rbRatenzahlungHalbjahr.Checked Then Return 2
        If rbRatenzahlungJahr.Checked Then Return 3
        ' Monat is the fallback when none of the other three buttons is checked.
        Return 0
    End Function
    Public Sub Ratenzahlungen_Aendern()
        Dim lint_nr As Integer = MInt_aendern

        ' Changes need a record number above zero. It comes from the last row shown in
        ' Ratenzahlung_anzeigen.
        If lint_nr > 0 Then
            Try
                Dim DB As New FIMANRatenzahlung
                DB.NR = lint_nr

                DB.Waehrung = cboWaehrungRatenzahlungen.Text
                DB.Objekt = txtRatenzahlungObjekt.Text
                DB.Haendler = txtRatenzahlungHaendler.Text
                DB.Bemerkung = txtRatenzahlungBemerkung.Text

                ' Text that is not numeric, including an empty field, is saved as an amount of 0.
                If Not IsNumeric(txtRatenzahlungBetrag.Text) Then
                    DB.Betrag = 0.0
                Else
                    DB.Betrag = HelperModul.ConvertToDouble(txtRatenzahlungBetrag.Text)
                End If
                DB.Beginn = dtpRatenzahlungBeginn.Value
                DB.Ende = dtpRatenzahlungEnde.Value
                MInt_RatenzahlungIntervall = Intervall_ermitteln()
                DB.Intervall = MInt_RatenzahlungIntervall
                DB.Konto = cboRatenzahlungKonto.Text

                If Not DB.Change(GSQLServer, GMandant) Then
                    Fehler.Anzeige("ERROR", "Wirtschaftsdatenbank_Ratenzahlungen_Aendern", "Der Datensatz konnte nicht geändert werden", True, True, False)
                Else
                    Auflisten()
                    Ratenzahlung_Neu()
                End If
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Wirtschaftsdatenbank_Ratenzahlungen_Aendern", ex, ex.Message, True, True, False)
            End Try
        End If


    End Sub
    Public Sub Ratenzahlungen_Hinzufügen()

        ' A new entry is saved only when Objekt is not empty. Refresh still runs either way.
        If txtRatenzahlungObjekt.Text <> "" Then
            Try
                Dim DB As New FIMANRatenzahlung

                DB.Waehrung = cboWaehrungRatenzahlungen.Text
                DB.Objekt = txtRatenzahlungObjekt.Text
                DB.Haendler = txtRatenzahlungHaendler.Text
                DB.Bemerkung = txtRatenzahlungBemerkung.Text
                If Not IsNumeric(txtRatenzahlungBetrag.Text) Then
                    DB.Betrag = 0.0
                Else
                    DB.Betrag = HelperModul.ConvertToDouble(txtRatenzahlungBetrag.Text)
                End If
                DB.Beginn = dtpRatenzahlungBeginn.Value
                DB.Ende = dtpRatenzahlungEnde.Value
                DB.Konto = cboRatenzahlungKonto.Text
                MInt_RatenzahlungIntervall = Intervall_ermitteln()
                DB.Intervall = MInt_RatenzahlungIntervall

                If Not DB.Add(GSQLServer, GMandant) Then
                    Fehler.Anzeige("ERROR", "Wirtschaftsdatenbank_Ratenzahlungen_Hinzufügen", "Der Datensatz konnte nicht gespeichert werden", True, True, False)
                Else
                    Ratenzahlung_Neu()
                    Auflisten()
                End If
            Catch ex As Exception
                Fehler.Anzeige("ERROR", "Wirtschaftsdatenbank_Ratenzahlungen_Hinzufügen", ex, ex.Message, True, True, False)
            End Try
        End If
        Refresh()
    End Sub
    Public Sub Auflisten()
        Dim lBoo_Ok As Boolean = Liste_fuellen(True, "")
        WirtschaftsDatenbank_Anzeige.WirtschaftsDatenbank_SetMode(False)
    End Sub
    Public Function Liste_fuellen(ByVal LBoo_Auflisten As Boolean, Optional ByVal LStr_SQL As String = "") As Boolean
        Dim mdbfile As String = Helper.QualifyPath(FIMANParameter.GStr_WirtschaftsDB_Pfad) & FIMANParameter.GStr_WirtschaftsDB_Datei & ".MDB"

        If LStr_SQL = "" Then
            LStr_SQL = "Select * from [Ratenzahlung] order by Objekt ASC"
        End If

        Try
            CreateDataTable_Ratenzahlung(LStr_SQL, GSQLServer)
            Return True
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Liste_fuellen_Ratenzahlung", ex, ex.Message, True, True, False)
            Return False
        End Try
    End Function

    Public Sub Ratenzahlung_Loeschen()
        Dim Result As Integer = MsgBox("Wollen Sie diesen Datensatz wirklich löschen ?", MsgBoxStyle.YesNo, "Datensatz löschen")

        ' 6 is MsgBoxResult.Yes, so only a confirmed deletion goes ahead.
        If Result = 6 Then
            Dim lint_nr As Integer = MInt_aendern

            ' MInt_aendern is set only when a list row is shown, so nothing is deleted before a
            ' record has been selected.
            If lint_nr > 0 Then
                Try
                    Dim DB As New FIMANRatenzahlung
                    DB.NR = lint_nr

                    If Not DB.Delete(GSQLServer, GMandant) Then
                        Fehler.Anzeige("ERROR", "Wirtschaftsdatenbank_Ratenzahlung_loeschen", "Der Datensatz konnte nicht gelöscht werden", True, True, False)
                    Else
                        Auflisten()
                        Ratenzahlung_Neu()
                    End If
                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "Wirtschaftsdatenbank_Ratenzahlung_loeschen", ex, ex.Message, True, True, False)
                End Try
            End If
        End If
        txtRatenzahlungObjekt.Focus()
    End Sub
    Public Sub Ratenzahlung_Neu()
        txtRatenzahlungObjekt.Text = ""
        txtRatenzahlungHaendler.Text = ""
        txtRatenzahlungBetrag.Text = ""
        txtRatenzahlungBemerkung.Text = ""
        dtpRatenzahlungBeginn.Value = Now()
        dtpRatenzahlungEnde.Value = Now()
        ' A new entry starts with a monthly interval and today's date for both the start and the
        ' end.
        rbRatenzahlungMonat.Checked = True
        cboWaehrungRatenzahlungen.Text = Konstanten.Waehrung_Standard()

        WirtschaftsDatenbank_Anzeige.WirtschaftsDatenbank_SetMode(False)
    End Sub
    Public Sub Ratenzahlung_anzeigen()


        Try

            If LvRatenzahlungen.SelectedItems.Count > 0 Then
                If Not IsNothing(LvRatenzahlungen.SelectedItems(0).Tag) Then
                    Dim lint_nr As Integer = Helper.Get_Tag(LvRatenzahlungen)
                    MInt_aendern = lint_nr
                    If lint_nr > 0 Then
                        lblNummer.Text = lint_nr.ToString

                        Dim DB As New FIMANRatenzahlung
                        If DB.Read(lint_nr, GSQLServer, GMandant) Then

                            txtRatenzahlungObjekt.Text = DB.Objekt
                            txtRatenzahlungHaendler.Text = DB.Haendler
                            txtRatenzahlungBemerkung.Text = DB.Bemerkung
                            txtRatenzahlungBetrag.Text = Helper.Zahlformat(DB.Betrag, ZAHLFORMAT_ART.Standard, True, False, 2)
                            dtpRatenzahlungBeginn.Value = DB.Beginn
                            ' A Date that was never set equals Nothing (01.01.0001). That is below
                            ' the DateTimePicker minimum and would throw, so today's date is shown
                            ' instead.
                            If DB.Ende <> Nothing Then
                                dtpRatenzahlungEnde.Value = DB.Ende
                            Else
                                dtpRatenzahlungEnde.Value = Now()
                            End If
                            Select Case DB.Intervall
                                Case 0 : rbRatenzahlungMonat.Checked = True
                                Case 1 : rbRatenzahlungQuartal.Checked = True
                                Case 2 : rbRatenzahlungHalbjahr.Checked = True
                                Case 3 : rbRatenzahlungJahr.Checked = True
                            End Select

                            WirtschaftsDatenbank_Anzeige.WirtschaftsDatenbank_SetMode(True)
                        Else
                            Fehler.Anzeige("ERROR", "tlvRatenzahlungen_ClickElement", "Der Datensatz konnte nicht gelesen werden", True, True, False)
                        End If
                    Else
                        ' A selected row without a positive record number, such as the sum row,
                        ' clears the input fields instead of loading a record.
                        Ratenzahlung_Neu()
                        WirtschaftsDatenbank_Anzeige.WirtschaftsDatenbank_SetMode(False)
                    End If
                End If
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Wirtschaftsdatenbank_Ratenzahlungen_Click", ex, ex.Message, True, True, False)
        End Try

    End Sub
    Public Sub CreateDataTable_Ratenzahlung(ByVal LStr_SQL_Text As String, ByVal LSQLServer As SQLDatenbank)
        Dim IlstItem As ListViewItem
        ' The calculation flag stays set while the list is rebuilt and is cleared even after an
        ' error.
        MBoo_Berechnung_laeuft = True
        Try
            LvRatenzahlungen.Items.Clear()
            Dim ldbl_Jahreswert As Double = 0.0
            Dim ldbl_Beitrag_gesamt As Double = 0.0

            Dim FRLT As List(Of FIMANRatenzahlung) = FIMANRatenzahlung.ReadListe(GSQLServer, GMandant)

            If FRLT.Count > 0 Then
                For Each DB As FIMANRatenzahlung In FRLT
                    Dim lstItem As ListViewItem = New ListViewItem(DB.Objekt.ToString)
                    ' Intervall codes are 0 = month, 1 = quarter, 2 = half-year and 3 = year, the
                    ' same mapping used by Intervall_ermitteln and the Select Case in
                    ' Ratenzahlung_anzeigen. Example: a monthly rate of 50.00 gives a yearly total
                    ' of 600.00, and a quarterly rate of 50.00 gives 200.00.
                    If DB.Intervall = 0 Then 'Monat
                        ldbl_Jahreswert = DB.Betrag * 12
                    End If
                    If DB.Intervall = 1 Then 'Quartal
                        ldbl_Jahreswert = DB.Betrag * 4
                    End If
                    If DB.Intervall = 2 Then 'Halbjahr
                        ldbl_Jahreswert = DB.Betrag * 2
                    End If
                    If DB.Intervall = 3 Then 'Jahr
                        ldbl_Jahreswert = DB.Betrag * 1
                    End If
                    lstItem.SubItems.Add(Helper.Zahlformat(ldbl_Jahreswert, ZAHLFORMAT_ART.Standard, True, False, 2))
                    ' The dates use a fixed dd.MM.yyyy format, whatever the current culture.
                    lstItem.SubItems.Add(Format(DB.Beginn, "dd.MM.yyyy"))
                    lstItem.SubItems.Add(Format(DB.Ende, "dd.MM.yyyy"))
                    lstItem.Tag = DB.NR
                    LvRatenzahlungen.Items.Add(lstItem)
                    ldbl_Beitrag_gesamt += ldbl_Jahreswert
                Next

                ' The sum row is added only when at least one record exists, so an empty table
                ' shows no "Summe" line. It is the total of all yearly values, whatever each
                ' record's currency.
                IlstItem = New ListViewItem("Summe")
                IlstItem.SubItems.Add(Helper.Zahlformat(ldbl_Beitrag_gesamt, ZAHLFORMAT_ART.Standard, True, False, 2))
                IlstItem.SubItems.Add("")
                IlstItem.SubItems.Add("")
                ' The sum row gets an empty-string Tag instead of a record number. It therefore
                ' passes the IsNothing check in Ratenzahlung_anzeigen and must not yield a
                ' positive number there.
                IlstItem.Tag = ""
                LvRatenzahlungen.Items.Add(IlstItem)

            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "CreateDataTable_Ratenzahlung", ex, ex.Message, True, True, False)
        End Try
        MBoo_Berechnung_laeuft = False

    End Sub

    Private Sub LvRatenzahlungen_Click(sender As Object, e As EventArgs) Handles LvRatenzahlungen.Click
        Ratenzahlung_anzeigen()
    End Sub
End Class
