Imports FIMANHelper
Imports FIMANDatenbank
Imports FIMANFassade
Imports FIMANKonstante
Imports FIMANMandant
Imports FIMANTypen
Imports FIMANAktien0

Public Class AktienKurse_Export

    ''' <summary>
    ''' Default export target, made from the user's document folder. The Load handler shows it in
    ''' TextBox1.
    ''' </summary>
    Dim MStr_DateiName As String = FIMANMandant.GMandant.Boot_EigeneDateien & "Export.txt"
    ''' <summary>
    ''' True while Command1_Click is exporting. Command2 checks it and will not close the form until
    ''' it is cleared.
    ''' </summary>
    Dim MBoo_Berechnung_laeuft As Boolean = False


    Private Sub Command2_Click(sender As System.Object, e As System.EventArgs) Handles Command2.Click
        If Not MBoo_Berechnung_laeuft Then
            Me.Close()
        Else
            Agenten_Speak("Export", "Es läuft noch eine Berechnung. Bitte auf das Berechnungsende warten.", True, True, AgentenSpeakIcons.Keine)
        End If

    End Sub


    Private Sub Command1_Click(sender As System.Object, e As System.EventArgs) Handles Command1.Click
        Dim MBoo_wkn As Boolean
        Dim MStr_Zeile As String
        Dim MStr_AktienName As String

        Dim MDbl_Zaehler As Double
        Dim MDbl_AktienartRec As Double

        Dim MStr_Text As String = ""
        Dim MLng_Datei As Integer

        Dim MStr_Pfadname_komplett As String = TextBox1.Text

        Dim MBoo_AktieExportieren As Boolean
        Dim MBoo_FondExportieren As Boolean
        Dim MBoo_OptionExportieren As Boolean
        Dim MBoo_AnleiheExportieren As Boolean
        Dim MBoo_DevisenExportieren As Boolean
        Dim MBoo_MetallExportieren As Boolean
        Dim MBoo_MuenzenExportieren As Boolean
        Dim MBoo_SonstigeExportieren As Boolean
        Dim MBoo_StatistikExportieren As Boolean
        Dim MBoo_Statistikwerteliste As New List(Of FIMANAktienName)


        ' The flag is set and both buttons are disabled before any file work. They are restored
        ' after the Try block, which also runs after an error because Catch does not rethrow.
        MBoo_Berechnung_laeuft = True
        Command1.Enabled = False
        Command2.Enabled = False

        MBoo_wkn = CheckBox9.Checked

        MBoo_AktieExportieren = chkAktienArtAktie.Checked
        MBoo_FondExportieren = chkAktienArtFonds.Checked
        MBoo_OptionExportieren = chkAktienArtOptionen.Checked
        MBoo_AnleiheExportieren = chkAktienArtAnleihen.Checked
        MBoo_DevisenExportieren = chkAktienArtDevisen.Checked
        MBoo_MetallExportieren = chkAktienArtMetalle.Checked
        MBoo_MuenzenExportieren = chkAktienArtMuenzen.Checked
        MBoo_SonstigeExportieren = chkAktienArtSonstige.Checked
        MBoo_StatistikExportieren = chkAktienArtStatistik.Checked

        MDbl_Zaehler = 0

        MLng_Datei = FreeFile()
        FileClose(MLng_Datei)

        Try

            ' Output mode creates the file or truncates an existing one, so each run replaces the
            ' previous export.
            FileOpen(MLng_Datei, MStr_Pfadname_komplett, OpenMode.Output, OpenAccess.Write)

            ' If this returns Nothing, the file is still created but stays empty, without even the
            ' header line.
            MBoo_Statistikwerteliste = Aktien_Modul.AktienStamm_Kennungen_laden(FIMANDatenbank.GSQLServer)

            If MBoo_Statistikwerteliste IsNot Nothing Then
                ListBox1.Visible = True


                Dim maxwert = MBoo_Statistikwerteliste.Count
                Dim i As Integer

                ' The header has ten columns. Each data line below writes the same ten fields in
                ' this order.
                PrintLine(MLng_Datei, "WKN;Datum;Name;Ticker;ISIN;Markt;Kurs;Split;Umsatz;leer")

                For i = 0 To maxwert - 1
                    Dim mbootemp As Boolean = False
                    ' AKTIENART codes 0 to 8 match the nine type checkboxes in the order shown. A
                    ' record with any other code is never exported.
                    Select Case MBoo_Statistikwerteliste(i).AKTIENART
                        Case 0
                            If MBoo_AktieExportieren Then
                                mbootemp = True
                            End If
                        Case 1
                            If MBoo_FondExportieren Then
                                mbootemp = True
                            End If
                        Case 2
                            If MBoo_OptionExportieren Then
                                mbootemp = True
                            End If
                        Case 3
                            If MBoo_AnleiheExportieren Then
                                mbootemp = True
                            End If
                        Case 4
                            If MBoo_DevisenExportieren Then
                                mbootemp = True
                            End If
                        Case 5
                            If MBoo_MetallExportieren Then
                                mbootemp = True
                            End If
                        Case 6
                            If MBoo_MuenzenExportieren Then
                                mbootemp = True
                            End If
                        Case 7
                            If MBoo_SonstigeExportieren Then
                                mbootemp = True
                            End If
                        Case 8
                            If MBoo_StatistikExportieren Then
                                mbootemp = True
                            End If
                    End Select
                    If mbootemp = True Then
                        MStr_AktienName = Trim(MBoo_Statistikwerteliste(i).AKTIE)
                        MDbl_AktienartRec = MBoo_Statistikwerteliste(i).AKTIENART
                        MStr_Zeile = Helper.Trim(MBoo_Statistikwerteliste(i).WKN) & ";"
                        MStr_Zeile = MStr_Zeile & CStr(MBoo_Statistikwerteliste(i).KURSDATUM) & ";"
                        MStr_Zeile = MStr_Zeile & Helper.Trim(MBoo_Statistikwerteliste(i).AKTIE) & ";"
                        MStr_Zeile = MStr_Zeile & Helper.Trim(MBoo_Statistikwerteliste(i).TICKER) & ";"
                        MStr_Zeile = MStr_Zeile & Helper.Trim(MBoo_Statistikwerteliste(i).ISIN) & ";"
                        MStr_Zeile = MStr_Zeile & Helper.Trim(MBoo_Statistikwerteliste(i).SEGMENT) & ";"
                        ' Price and split factor are formatted with 4 decimal places.
                        MStr_Zeile = MStr_Zeile & Zahlformat(MBoo_Statistikwerteliste(i).KURSWERT, ZAHLFORMAT_ART.WAEHRUNG_AUS_BETRAG, True, True, 4) & ";"
                        MStr_Zeile = MStr_Zeile & Zahlformat(MBoo_Statistikwerteliste(i).SPLITTINGFAKTOR, ZAHLFORMAT_ART.WAEHRUNG_AUS_BETRAG, True, False, 4) & ";"
                        ' This adds an empty Umsatz column. The last column, "leer", is always
                        ' written as 0.
                        MStr_Zeile = MStr_Zeile & ";"

                        MStr_Zeile = MStr_Zeile & "0"
                        PrintLine(MLng_Datei, MStr_Zeile)
                        ' Only lines actually written are counted, so list numbering starts at 1
                        ' and skips filtered records.
                        MDbl_Zaehler = MDbl_Zaehler + 1.0


                        ListBox1.Items.Add("Wert-Nr. " & MDbl_Zaehler.ToString & ": " & MStr_AktienName & Space(1) & MStr_Text)
                        ' Selecting the newest item keeps it scrolled into view while the export
                        ' runs.
                        ListBox1.SelectedIndex = ListBox1.Items.Count - 1

                    End If

                Next i
            End If

            FileClose(MLng_Datei)
        Catch ex As Exception
            ' The error is shown and not rethrown, so the code below still runs.
            Fehler.Anzeige("ERROR", "KURSE_Exportieren", ex.Message, True, True, False)
        End Try

        ' The closing list entry appears only when the global detailed-protocol flag is set. The
        ' info line below is always written.
        If GBoo_Internet_ausführliches_Protokoll Then
            ListBox1.Items.Add("Der Export ist beendet.")
            ListBox1.SelectedIndex = ListBox1.Items.Count - 1
        End If

        Info_Zeile("INFO", "WKN/ISIN/Ticker-Export ist beendet", "", True)

        Command1.Enabled = True
        Command2.Enabled = True
        MBoo_Berechnung_laeuft = False
    End Sub


    Private Sub Button7_Click(sender As System.Object, e As System.EventArgs) Handles Button7.Click
        Einstellungen_Pfadauswahl.ShowDialog()

        If Einstellungen_Pfadauswahl.Pfadname <> "" Then TextBox1.Text = Einstellungen_Pfadauswahl.Pfadname & IO.Path.GetFileName(MStr_DateiName)
        Info_Zeile("INFO", "Pfade festlegen:" & Einstellungen_Pfadauswahl.Pfadname, "", False)
    End Sub


    ''' <summary>
    ''' The constructor calls this after InitializeComponent, because it restyles controls that must
    ''' already exist.
    ''' </summary>
    Public Sub FarbenFestlegen()
        Me.DoubleBuffered = True

        Me.Opacity = Opacity_auslesen()


        HintergrundAnpassungForm(Me, FormArt.Meldung_Speziell)
        ' The captions and the type choices take the window's text colour: white as designed, they can't be
        ' read on its white.
        SchriftanpassungenLabel(Me, FormArt.Meldung_Speziell)
        For Each Wahl In {chkAktienArtAktie, chkAktienArtAnleihen, chkAktienArtDevisen, chkAktienArtFonds, chkAktienArtMetalle, chkAktienArtMuenzen, chkAktienArtOptionen, chkAktienArtSonstige, chkAktienArtStatistik}
            LabelAnpassung(Wahl, FormArt.Meldung_Speziell)
        Next

        TitelAnpassung(lblTitel, FormArt.Meldung_Speziell)

        Tablet_TextBox(TextBox1, FormArt.Meldung_Speziell, 1000)
        ListBoxAnpassung(ListBox1, False, FormArt.Meldung_Speziell, BorderStyle.None, FormName.Keine)

        Schriftanpassung(chkAktienArtAktie)
        Schriftanpassung(chkAktienArtAnleihen)
        Schriftanpassung(chkAktienArtDevisen)
        Schriftanpassung(chkAktienArtFonds)
        Schriftanpassung(chkAktienArtMetalle)
        Schriftanpassung(chkAktienArtMuenzen)
        Schriftanpassung(chkAktienArtOptionen)
        Schriftanpassung(chkAktienArtSonstige)
        Schriftanpassung(chkAktienArtStatistik)

        ButtonAnpassung(Command1, FormArt.Meldung_Speziell, False)
        ButtonAnpassung(Command2, FormArt.Meldung_Speziell, False)
    End Sub


    Private Sub AktienKurse_Export_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = MStr_DateiName

        Me.Text = Jahresanzeige(My.Resources.SpracheRessource.strAktienkurseExport)
    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        FarbenFestlegen()
    End Sub
End Class
