' Chooses the importer for a data file by reading its first line with text and testing it against
' an ordered chain of known header lines and marker words. Automatik_Erkennung runs the whole
' path: INI settings into module fields, the file name from the caller or a dialog, optional
' currency questions, an existence test, OKON, a short read of the first line, Text_Pruefung, then
' the chain. Some importers learn the layout from an argument. Others learn it only from module
' fields such as MInt_Format and MInt_Art_DIT, which a branch sets just before the call. A first
' line shaped like a date makes the file be read again, and the header below it is matched in a
' second chain that passes that date on.
Imports System.IO
Imports FIMANFassade.Konstanten

Partial Module Internet_Kurs_Modul

    ''' <summary>
    ''' Finds out where a price or master-data file comes from by looking at its first line with
    ''' text, then hands the file to one importer. The ElseIf chain runs in order and the first
    ''' match wins. A substring or prefix test (InStr, IndexOf, Left, LeftS) placed above an exact
    ''' header test therefore takes every line that contains it. A new header must go above any such
    ''' test that would also match it. An empty LStr_DateiName opens a file dialog. LStr_Kennung is
    ''' only written to the protocol by a few branches and passed to Import_Yahoo_History. A line
    ''' that matches nothing is offered to Automatik_Erkennungsliste_Pruefung before it is logged,
    ''' shown and mailed.
    ''' </summary>
    Public Sub Automatik_Erkennung(LStr_Kennung As [String], LStr_DateiName As [String], LBoo_Währungs_Check As Boolean, Protokoll As FIMANProtokoll, LInt_ImportFenster As ImportFenster, LBoo_Protokoll_sichern As Boolean, LBoo_Kurse_ueberschreiben As Boolean, LvGitter_ImportListe As ListView, LBoo_UebernahmeInStammdaten As Boolean, LSQLServer As SQLDatenbank)
        ' Only ever switched on here. A False argument leaves the global as it was before the
        ' call.
        If LBoo_UebernahmeInStammdaten Then
            ' No path in this method sets the flag back to False. Once a call with True has run,
            ' later calls with False find it still switched on unless other code clears it.
            GBoo_Import_NeuAnlage_alle = True
        End If

        ' Holds the first line with text. In the date-line branch it then holds the header below
        ' the date, and at the end of that loop the sentinel. Every recognition test reads this
        ' variable.
        Dim LStr_Zeile As String
        Dim LDat_Datum As System.DateTime

        ' Pass counter for the loop in the date-line branch. An Integer local starts at 0, and
        ' that branch also sets it to 0 before its loop begins.
        Dim LInt_Zeilen_Zaehler As Integer
        ' Starting empty makes the blank-line loop read at least one line.
        LStr_Zeile = String.Empty

        ' Settings are read from the INI on every call, so a changed setting takes effect on the
        ' next import. MInt_Format starts from the configured value, and any branch that hands
        ' over to Import_Methode2 overwrites it.
        MStr_M2TZ = INIFile.Auslesen("Aktien", "M2TZ", ";", 1)
        Dim MStr_M2DAT = INIFile.Auslesen("Aktien", "M2DAT", 3, 1).ToString()
        ' Read into the module field that Import_Methode2 depends on. Branches that call other
        ' importers leave this INI value in the field as read.
        MInt_Format = INIFile.Auslesen("Aktien", "M2FOR", 0, 1)
        ' GMandant.Datenpfad is passed to Auslesen along with the key. In this method the stored
        ' result is used only to build the dialog's start folder.
        MStr_Import_Pfad_allgemein = Datum_Wandler(INIFile.Auslesen("Aktien", "Import_Pfad_allgemein", GMandant.Datenpfad, 1))

        Dim LDat_Datum_allgemein As Date = Now
        ' Start folder of the file dialog. It plays no part when the caller passes a file name.
        Dim strImportPfad_allgemein As [String] = Datum_Wandler(MStr_Import_Pfad_allgemein)
        Dim strImportDateiname As [String] = Datum_Wandler(MStr_File)
        ' No name was passed, so the user picks the file. Cancelling ends the method before
        ' anything is read.
        If LStr_DateiName = "" Then
            ' Created only when no file name was passed. The settings below allow one file of any
            ' type to be chosen.
            Dim dialog As New OpenFileDialog()
            Dim result As DialogResult
            With dialog
                .Title = "Import-Datei laden ..."
                .InitialDirectory = strImportPfad_allgemein
                .Filter = "Alle Dateien|*.*"
                .Multiselect = False
                .SupportMultiDottedExtensions = True
            End With
            ' ShowDialog is modal, so recognition does not continue until the user has closed the
            ' dialog.
            result = dialog.ShowDialog()
            ' Only OK continues. Cancel, or closing the window, takes the Else path.
            If result = DialogResult.OK Then
                ' The chosen path replaces the empty parameter value. From here the protocol
                ' texts, the importers that take LStr_DateiName and the fallback check all see the
                ' chosen file.
                LStr_DateiName = dialog.FileName
                ' A chosen path goes through Datum_Wandler just like a passed one, so both cases
                ' reach the reader and the existence test in the same converted form.
                strImportDateiname = Datum_Wandler(LStr_DateiName)
            Else
                LStr_DateiName = ""
                strImportDateiname = ""
                Exit Sub
            End If
        Else
            ' The converted form is what gets opened and tested for existence. The unconverted
            ' form stays in LStr_DateiName for the importers that receive it.
            strImportDateiname = Datum_Wandler(LStr_DateiName)
        End If

        ' An empty name after Datum_Wandler skips reading and recognition. Only OKOFF runs.
        If strImportDateiname <> "" Then
            ' Progress for this file is set to 0 before the currency questions. The display
            ' therefore already names the file even when the user then answers No and the method
            ' leaves.
            Prozent_Anzeige(LInt_ImportFenster, strImportDateiname, 0, Protokoll)
            ' MStr_File keeps the converted name after the call. The existence test and the
            ' not-found message below use it.
            MStr_File = strImportDateiname
            ' Asked before the file is read. Answering No to either question leaves without
            ' importing, before OKON is called.
            If LBoo_Währungs_Check Then
                ' The currency shown is GStr_Währung_Name at index Waehrung_Nr. Any answer other
                ' than Yes goes to the Else branch and leaves the method.
                If MsgBox("Ist die Währung " & GStr_Währung_Name(Waehrung_Nr) & " korrekt ?", MsgBoxStyle.YesNo, "Währungsprüfung") = MsgBoxResult.Yes Then
                    ' Waehrung_Nr indexes GStr_Währung_Name, and the import default is compared
                    ' against it plus one. So index 0 matches a default of 1. Only a currency
                    ' other than the default triggers the second question.
                    If Waehrung_Nr + 1 <> GInt_Währung_Vorgabe_import_aktienkurse Then
                        ' Only an explicit Yes continues with a currency other than the default.
                        ' Example: with Waehrung_Nr 2 and a default of 1, 2 + 1 = 3 differs from
                        ' 1, so this question is asked. With Waehrung_Nr 0 the sum equals the
                        ' default and the question is skipped.
                        If Not MsgBox("Sind Sie sicher, doch die Währung " & GStr_Währung_Name(Waehrung_Nr) & " zu nehmen ?", MsgBoxStyle.YesNo, "Währungsprüfung") = MsgBoxResult.Yes Then
                            Exit Sub
                        End If
                    End If
                Else
                    Exit Sub
                End If
            End If
            ' A False result is reported as a missing file. OKON is only reached once the file has
            ' passed this test.
            If Disk_Test2(MStr_File, True) Then
                ' The Catch below handles exceptions raised while reading or importing. Such an
                ' exception therefore does not skip the OKOFF call at the end of the method.
                OKON()

                ' Declared outside the Try and set to Nothing so that the Finally block can tell
                ' whether the reader was ever created.
                Dim Datei As StreamReader = Nothing
                Try
                    ' The file is decoded with Encoding.Default, which on .NET Framework is the
                    ' system ANSI code page, not the encoding the file was written in. This is why
                    ' many headers below appear in several spellings: with umlauts, with question
                    ' marks in their place, or with other character sequences. Each spelling is
                    ' its own branch. Removing one stops that variant of the file from being
                    ' recognised.
                    Datei = New StreamReader(strImportDateiname, System.Text.Encoding.Default)
                    ' Leading blank lines are skipped, so the first line with text decides the
                    ' format. Double quotes are removed from that line before any of the
                    ' comparisons below. LStr_Zeile starts as String.Empty, so this loop body runs
                    ' at least once. If the file ends before a line with text, ReadLine returns
                    ' Nothing and the Replace call throws. That exception and any other read error
                    ' end in the Catch below.
                    While Helper.Trim(LStr_Zeile) = ""
                        ' Replace removes every double quote in the line, not only those around
                        ' fields. A header written with quoted fields therefore reaches the chain
                        ' in unquoted form.
                        LStr_Zeile = Datei.ReadLine.Replace("""", "")
                    End While

                    ' Only the first line is needed here. The reader is closed before any importer
                    ' runs, and every importer below is given only the file name.
                    Datei.Close()
                    ' With the global abort flag set, recognition and import are skipped after the
                    ' first line has been read. OKOFF still runs.
                    If Not GBoo_Berechnungs_Abbruch Then

                        ' Every comparison from here on sees the line as Text_Pruefung returned
                        ' it, after quote removal.
                        LStr_Zeile = Text_Pruefung(LStr_Zeile)

                        ' InStr is one-based and returns 0 when the text is missing, so "> 1"
                        ' needs the marker to start after the first character. A marker found
                        ' after a two-character prefix gives 3 and matches. A line that begins
                        ' with the marker gives 1 and falls through to the tests below.
                        If InStr(1, LStr_Zeile, "ACID Denzer GmbH") > 1 Then
                            ' Most recognised branches follow one pattern: one protocol line with
                            ' the gesture icon naming the source and the file, then the importer
                            ' call. The unrecognised paths use the exclamation icon instead, which
                            ' tells the two outcomes apart in the protocol.
                            Hauptprotokoll_anzeigen("Erkennung:Acid Denzer", Protokoll, "ACID-Denzer erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            ' Import_Methode2 is given no format argument. Each branch that calls
                            ' it therefore sets MInt_Format just before the call, replacing the
                            ' value read from the INI above.
                            MInt_Format = 1
                            ' Every Import_Methode2 call in this method passes an empty string as
                            ' its second argument. Only the MInt_Format value set just before each
                            ' call differs between those branches.
                            Import_Methode2(strImportDateiname, "", Protokoll, LInt_ImportFenster, LBoo_Protokoll_sichern, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf InStr(LStr_Zeile, "<?xml version=") > 0 Then
                            ' An XML declaration anywhere in the line wins over every exact header
                            ' below.
                            Import_MethodeXML(strImportDateiname, Protokoll, LInt_ImportFenster, LBoo_Protokoll_sichern, LBoo_Kurse_ueberschreiben, LSQLServer)

                        ElseIf LStr_Zeile = "WPK;Datum;Name;Open;High;Low;Last;Volume" Then
                            ' The header must match character for character, with no trailing
                            ' separator. The header that adds a currency column is tested next and
                            ' goes to a different importer.
                            Hauptprotokoll_anzeigen("Erkennung:Stockquote", Protokoll, "Stockquote-CSV erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            ' Assigning Nothing to a Date gives DateTime.MinValue. LDat_Datum is
                            ' only set to a real value in the file-name branch and the date-line
                            ' branch. Every other importer receives DateTime.MinValue, whether or
                            ' not its branch resets it.
                            LDat_Datum = Nothing
                            ' Some importers get LStr_DateiName, the name as passed or picked.
                            ' Others, including every Import_Methode2 call, get
                            ' strImportDateiname, the name after Datum_Wandler. Keep each call's
                            ' argument when editing a branch.
                            Import_StockQuoteCSV(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                                 LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "WPK;Datum;Name;Open;High;Low;Last;Volume;Währung" Then
                            ' This is the header above plus one currency column. Both tests demand
                            ' full equality, so neither branch can take the other's file, and
                            ' their order does not matter.
                            Hauptprotokoll_anzeigen("Erkennung:Stockquote", Protokoll, "Stockquote-CSV erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_StockQuoteCSV_Waehrung(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                                 LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "WPK" + Chr(9) + "Datum" + Chr(9) + "Name" + Chr(9) + "Open" + Chr(9) + "High" + Chr(9) + "Low" + Chr(9) + "Last" + Chr(9) + "Volume" Then
                            ' The names must be separated by tab characters, not blanks. The line
                            ' has already passed through Text_Pruefung, so this branch matches
                            ' only if the tabs are still present in what that call returned.
                            Hauptprotokoll_anzeigen("Erkennung:Stockquote", Protokoll, "Stockquote-TAB/AKTIENKURSE.NET erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            ' Chr(9) is the tab character, so this is the tab-separated form of
                            ' the semicolon headers above. It uses Import_Methode2 with format 5.
                            MInt_Format = 5
                            ' The assignment is not undone after the importer returns. MInt_Format
                            ' keeps 5 until another branch sets it or the next call of this method
                            ' reads the INI again.
                            Import_Methode2(strImportDateiname, "", Protokoll, LInt_ImportFenster, LBoo_Protokoll_sichern, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "Von: Webmaster Public [wwwpublic@danet.deka.de]" Then
                            ' Exact comparison with a one-line mail header. Other first lines that
                            ' contain the shorter domain fragment tested further down reach the
                            ' same importer through that substring branch.
                            Hauptprotokoll_anzeigen("Erkennung:Deka", Protokoll, "Deka erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            ' This importer takes no date argument. Like the other calls without
                            ' LDat_Datum, it has to work without the date that other branches pass
                            ' on.
                            Import_Deka(LStr_DateiName, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LeftS(LStr_Zeile, 146) = "ISIN" + ";" + "Fondsname" + ";" + "Abrechnungsdatum" + ";" + "Datum_Vortag" + ";" + "Ruecknahmepreis" + ";" + "Ruecknahmepreis_VT" + ";" + "Ausgabepreis" + ";" + "Zwischengewinn" + ";" + "Aktiengewinn" + ";" + "Immobiliengewinn" + ";" + "Waehrung" Then
                            ' The literal is exactly 146 characters long: "ISIN;" is 5,
                            ' "Fondsname;" brings it to 15, and so on up to "Waehrung", which ends
                            ' at 146. Only the start of the line must agree, so extra columns
                            ' after the currency are accepted. Any change to the literal needs the
                            ' count changed with it.
                            Hauptprotokoll_anzeigen("Erkennung:Deka", Protokoll, "Deka erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            Import_Deka_CSV(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                            LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LeftS(LStr_Zeile, 179) = "ISIN" + ";" + "Fondsname" + ";" + "Abrechnungsdatum" + ";" + "Datum_Vortag" + ";" + "Ruecknahmepreis" + ";" + "Ruecknahmepreis_VT" + ";" + "Ausgabepreis" + ";" + "Zwischengewinn" + ";" + "Aktiengewinn" + ";" + "Aktiengewinn (Betriebsvermoegen)" + ";" + "Immobiliengewinn" + ";" + "Waehrung" Then
                            ' 179 characters: the shared 121 up to "Aktiengewinn;", then 33 for
                            ' the longer gain column with its separator, 17 for
                            ' "Immobiliengewinn;" and 8 for "Waehrung". From character 122 on it
                            ' differs from the 146-character literal above, so the order of these
                            ' two branches does not matter.
                            Hauptprotokoll_anzeigen("Erkennung:Deka", Protokoll, "Deka erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            ' This call and the next two pass identical arguments to one importer.
                            ' Unlike the numbered calls further down, nothing in the call tells it
                            ' which of the three layouts was found.
                            Import_Deka_CSV2013_12(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                            LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LeftS(LStr_Zeile, 169) = "ISIN" + ";" + "Fondsname" + ";" + "Abrechnungsdatum" + ";" + "Datum_Vortag" + ";" + "Ruecknahmepreis" + ";" + "Ruecknahmepreis_VT" + ";" + "Ausgabepreis" + ";" + "Zwischengewinn" + ";" + "Aktiengewinn EStG" + ";" + "Aktiengewinn KStG" + ";" + "Immobiliengewinn" + ";" + "Waehrung" Then
                            ' 169 characters: the shared 108 up to "Zwischengewinn;", two
                            ' 18-character gain columns with separators, then "Immobiliengewinn;"
                            ' and "Waehrung".
                            Hauptprotokoll_anzeigen("Erkennung:Deka", Protokoll, "Deka erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            ' All three prefix literals share their first 108 characters. This one
                            ' leaves the common text at character 121, where it has a blank after
                            ' Aktiengewinn instead of a semicolon, so it cannot match a line that
                            ' either branch above would take.
                            Import_Deka_CSV2013_12(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                            LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "ISIN" + ";" + "Fondsname" + ";" + "Abrechnungsdatum" + ";" + "Datum_Vortag" + ";" + "Ruecknahmepreis" + ";" + "Ruecknahmepreis_VT" + ";" + "Ausgabepreis" + ";" + "ADDI" + ";" + "Waehrung" + ";" Then
                            ' Exact comparison, including the trailing semicolon. This layout and
                            ' the two above go to the same importer.
                            Hauptprotokoll_anzeigen("Erkennung:Deka", Protokoll, "Deka erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            Import_Deka_CSV2013_12(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                            LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "Fondsname;ISIN;WKN;Preisdatum;Rücknahmepreis in Euro" Then
                            ' Exact five-column header. It is the only layout sent to this
                            ' importer. The longer layouts below go to a separate CSV importer.
                            Hauptprotokoll_anzeigen("Erkennung:DWS", Protokoll, "DWS erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_DWS(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                            LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "Name;ISIN;WKN;Kategorie;Unterkategorie;Währung;NAV;Ausgabepreis;Rücknahmepreis;Anlegerprofil;Wertentwicklung (3 Monate);Themen;Region/Land;Anlagepolitik;Morningstar Gesamtrating™;FERI Fonds Rating;Volatilität (1 Jahr);Sharpe-Ratio (3 Jahre);Kostenpauschale;Fondsvermögen (in Mio.);Auflegungsdatum;Wichtige Hinweise" Then
                            ' Matched only when every column name is present exactly, including
                            ' the umlauts and the trademark sign after the rating column. The
                            ' longer layouts below go to this importer as well.
                            Hauptprotokoll_anzeigen("Erkennung:DWS", Protokoll, "DWS-CSV erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            Import_DWS_CSV(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                                                    LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile.Replace("""", "") = "Fondsname;ISIN;WKN;Währung;Auflegungs Datum;Preisdatum;Fondsvolumen;Ausgabepreis;Rücknahmepreis;Ausgabepreis in Euro;Rücknahmepreis in Euro;Ausgabeaufschlag;Akkumulierte Erträge;Aktiengewinn;Reinvestitionspreis;Umlaufende Anteile;Zwischengewinn;Ausgabepreis Hoch 1 Jahr;Ausgabepreis Tief 1 Jahr;Rücknahmepreis Jahreshoch;Rücknahmepreis Jahreshoch Datum;Rücknahmepreis Tief 1 Jahr;Rücknahmepreis Jahrestief Datum;Wertentwicklung 1 Monat;Wertentwicklung 3 Monate;Wertentwicklung 6 Monate;Wertentwicklung 2 Monate;Wertentwicklung 9 Monate;Wertentwicklung lfd. Jahr;Wertentwicklung lfd. Jahr Euro;Wertentwicklung 1 Jahr;Wertentwicklung 2 Jahre;Wertentwicklung 3 Jahre;Wertentwicklung 5 Jahre;Wertentwicklung 7 Jahre;Wertentwicklung 10 Jahre;Wertentwicklung 12 Jahre;Wertentwicklung 15 Jahre;Wertentwicklung 20 Jahre;Wertentwicklung 25 Jahre;Wertentwicklung 30 Jahre;Wertentwicklung 35 Jahre;Wertentwicklung seit Auflegung;Wertentwicklung 3 Jahre annualisiert;Wertentwicklung 5 Jahre annualisiert;Wertentwicklung 7 Jahre annualisiert;Wertentwicklung 10 Jahre annualisiert;Wertentwicklung 12 Jahre annualisiert;Wertentwicklung 15 Jahre annualisiert;Wertentwicklung 20 Jahre annualisiert;Wertentwicklung 25 Jahre annualisiert;Wertentwicklung 30 Jahre annualisiert;Wertentwicklung 35 Jahre annualisiert;Wertentwicklung seit Auflegung annualisiert;Wertentwicklung Jahr-1;Wertentwicklung Jahr-2;Wertentwicklung Jahr-3;Wertentwicklung Jahr-4;Wertentwicklung Jahr-5;Wertentwicklung Jahr-6;Wertentwicklung Jahr-7;Wertentwicklung Jahr-8;Wertentwicklung Jahr-9;Wertentwicklung Jahr-10;Ausschüttung - Ausschüttungstag / Zuflusstag;Ausschüttung - Ausschüttungsdatum;Ausschüttung - Währung;Ausschüttung - Thesaurierung;Ausschüttung - Ertragsscheinnummer;Ausschüttung - Gesamtausschüttung / Thesaurierung;Ausschüttung - Ruecknahmepreis;Ausschüttung - Steuerpflichtiger Betrag bei PV;Ausschüttung- Steuerpflichtige Erträge bei BV (KS);Ausschüttung - BVI Faktor Einzel;Ausschüttung - BVI Faktor Gesamt;Ausschüttung - Gesamte Ausschüttung;Wertentwicklung 3 Monate in Euro;Wertentwicklung 6 Monate in Euro;Wertentwicklung 1 Jahr in Euro;Wertentwicklung 3 Jahre in Euro;Wertentwicklung 5 Jahre in Euro;Wertentwicklung 3 Jahre annualisiert in Euro;Wertentwicklung 10 Jahre annualisiert in Euro;Wertentwicklung 1 Monat in Euro;Wertentwicklung 10 Jahre in Euro;Wertentwicklung 20 Jahre in Euro;Wertentwicklung 20 Jahre annualisiert in Euro;Wertentwicklung seit Auflegung in Euro;Wertentwicklung 2 Monate in Euro;Wertentwicklung 9 Monate in Euro;Wertentwicklung 2 Jahre in Euro;Wertentwicklung 12 Jahre in Euro;Wertentwicklung 15 Jahre in Euro;Wertentwicklung 25 Jahre in Euro;Wertentwicklung 30 Jahre in Euro;Wertentwicklung 35 Jahre in Euro;Wertentwicklung seit Aufl. annualisiert in Euro;Wertentwicklung 3 Jahre annualisiert in Euro;Wertentwicklung 12 Jahre annualisiert in Euro;Wertentwicklung 15 Jahre annualisiert in Euro;Wertentwicklung 25 Jahre annualisiert in Euro;Wertentwicklung 30 Jahre annualisiert in Euro;Wertentwicklung 35 Jahre annualisiert in Euro;Wertentwicklung Jahr-1 in Euro;Wertentwicklung Jahr-2 in Euro;Wertentwicklung Jahr-3 in Euro;Wertentwicklung Jahr-4 in Euro;Wertentwicklung Jahr-5 in Euro;Wertentwicklung Jahr-6 in Euro;Wertentwicklung Jahr-7 in Euro;Wertentwicklung Jahr-8 in Euro;Wertentwicklung Jahr-9 in Euro;Wertentwicklung Jahr-10 in Euro;Wertentwicklung 7 Jahre in Euro;Wertentwicklung 7 Jahre annualisiert in Euro;Kennzahlen Stichtag;Volatilität 1 Jahr täglich;Volatilität 3 Jahre;Alpha 3 Jahre;Beta 3 Jahre;Sharpe 3 Jahre;Information Ratio 3 Jahre;Correlation 3 Jahre;Tracking Error 3 Jahre;Value At Risk (95%);Value at Risk (99%);Veränderung zum Vortag;TIS;TIS CH;Forderungsanteil;Forderungsklasse;Immobiliengewinn;Anteilwert;Gesamt(teil-)fondsvermögen;TargetRate;TargetRate Datum;SinglePricing;Ausgabeaufschlag Brutto/Netto;Verwässerungsausgleich;Garantie Datum;Garantie Betrag;Ertragsausgleichsverfahren;Aktiengewinn KSTG" Then
                            ' Exact comparison over the full column list after quotes are removed.
                            ' One added, removed or renamed column sends the line further down the
                            ' chain.
                            Hauptprotokoll_anzeigen("Erkennung:DWS", Protokoll, "DWS-CSV ab 01.06.2015  erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            Import_DWS_CSV(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                                                    LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile.Replace("""", "") = "Fondsname;ISIN;WKN;Währung;Auflegungs Datum;Preisdatum;Fondsvolumen;Ausgabepreis;Rücknahmepreis;Ausgabepreis in Euro;Rücknahmepreis in Euro;Ausgabeaufschlag;Akkumulierte Erträge;Aktiengewinn;Reinvestitionspreis;Umlaufende Anteile;Zwischengewinn;Ausgabepreis Hoch 1 Jahr;Ausgabepreis Tief 1 Jahr;Rücknahmepreis Jahreshoch;Rücknahmepreis Jahreshoch Datum;Rücknahmepreis Tief 1 Jahr;Rücknahmepreis Jahrestief Datum;Wertentwicklung 1 Monat;Wertentwicklung 3 Monate;Wertentwicklung 6 Monate;Wertentwicklung 2 Monate;Wertentwicklung 9 Monate;Wertentwicklung lfd. Jahr;Wertentwicklung lfd. Jahr Euro;Wertentwicklung 1 Jahr;Wertentwicklung 2 Jahre;Wertentwicklung 3 Jahre;Wertentwicklung 5 Jahre;Wertentwicklung 7 Jahre;Wertentwicklung 10 Jahre;Wertentwicklung 12 Jahre;Wertentwicklung 15 Jahre;Wertentwicklung 20 Jahre;Wertentwicklung 25 Jahre;Wertentwicklung 30 Jahre;Wertentwicklung 35 Jahre;Wertentwicklung seit Auflegung;Wertentwicklung 3 Jahre annualisiert;Wertentwicklung 5 Jahre annualisiert;Wertentwicklung 7 Jahre annualisiert;Wertentwicklung 10 Jahre annualisiert;Wertentwicklung 12 Jahre annualisiert;Wertentwicklung 15 Jahre annualisiert;Wertentwicklung 20 Jahre annualisiert;Wertentwicklung 25 Jahre annualisiert;Wertentwicklung 30 Jahre annualisiert;Wertentwicklung 35 Jahre annualisiert;Wertentwicklung seit Auflegung annualisiert;Wertentwicklung Jahr-1;Wertentwicklung Jahr-2;Wertentwicklung Jahr-3;Wertentwicklung Jahr-4;Wertentwicklung Jahr-5;Wertentwicklung Jahr-6;Wertentwicklung Jahr-7;Wertentwicklung Jahr-8;Wertentwicklung Jahr-9;Wertentwicklung Jahr-10;Ausschüttung - Ausschüttungstag / Zuflusstag;Ausschüttung - Ausschüttungsdatum;Ausschüttung - Währung;Ausschüttung - Thesaurierung;Ausschüttung - Ertragsscheinnummer;Ausschüttung - Gesamtausschüttung / Thesaurierung;Ausschüttung - Ruecknahmepreis;Ausschüttung - Steuerpflichtiger Betrag bei PV;Ausschüttung- Steuerpflichtige Erträge bei BV (KS);Ausschüttung - BVI Faktor Einzel;Ausschüttung - BVI Faktor Gesamt;Ausschüttung - Gesamte Ausschüttung;Wertentwicklung 3 Monate in Euro;Wertentwicklung 6 Monate in Euro;Wertentwicklung 1 Jahr in Euro;Wertentwicklung 3 Jahre in Euro;Wertentwicklung 5 Jahre in Euro;Wertentwicklung 3 Jahre annualisiert in Euro;Wertentwicklung 10 Jahre annualisiert in Euro;Wertentwicklung 1 Monat in Euro;Wertentwicklung 10 Jahre in Euro;Wertentwicklung 20 Jahre in Euro;Wertentwicklung 20 Jahre annualisiert in Euro;Wertentwicklung seit Auflegung in Euro;Wertentwicklung 2 Monate in Euro;Wertentwicklung 9 Monate in Euro;Wertentwicklung 2 Jahre in Euro;Wertentwicklung 12 Jahre in Euro;Wertentwicklung 15 Jahre in Euro;Wertentwicklung 25 Jahre in Euro;Wertentwicklung 30 Jahre in Euro;Wertentwicklung 35 Jahre in Euro;Wertentwicklung seit Aufl. annualisiert in Euro;Wertentwicklung 3 Jahre annualisiert in Euro;Wertentwicklung 12 Jahre annualisiert in Euro;Wertentwicklung 15 Jahre annualisiert in Euro;Wertentwicklung 25 Jahre annualisiert in Euro;Wertentwicklung 30 Jahre annualisiert in Euro;Wertentwicklung 35 Jahre annualisiert in Euro;Wertentwicklung Jahr-1 in Euro;Wertentwicklung Jahr-2 in Euro;Wertentwicklung Jahr-3 in Euro;Wertentwicklung Jahr-4 in Euro;Wertentwicklung Jahr-5 in Euro;Wertentwicklung Jahr-6 in Euro;Wertentwicklung Jahr-7 in Euro;Wertentwicklung Jahr-8 in Euro;Wertentwicklung Jahr-9 in Euro;Wertentwicklung Jahr-10 in Euro;Wertentwicklung 7 Jahre in Euro;Wertentwicklung 7 Jahre annualisiert in Euro;Kennzahlen Stichtag;Volatilität 1 Jahr täglich;Volatilität 3 Jahre;Alpha 3 Jahre;Beta 3 Jahre;Sharpe 3 Jahre;Information Ratio 3 Jahre;Correlation 3 Jahre;Tracking Error 3 Jahre;Value At Risk (95%);Value at Risk (99%);Veränderung zum Vortag;TIS;TIS CH;Forderungsanteil;Forderungsklasse;Immobiliengewinn;Anteilwert;Gesamt(teil-)fondsvermögen;TargetRate;TargetRate Datum;SinglePricing;Ausgabeaufschlag Brutto/Netto;Verwässerungsausgleich;Garantie Datum;Garantie Betrag;Ertragsausgleichsverfahren;Aktiengewinn KSTG" Then
                            Hauptprotokoll_anzeigen("Erkennung:DWS", Protokoll, "DWS-CSV ab 26.08.2019 erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            Import_DWS_CSV(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                                                    LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile.Replace("""", "") = "Fondsname;ISIN;WKN;W?hrung;Auflegungs Datum;Preisdatum;Fondsvolumen;Ausgabepreis;R?cknahmepreis;Ausgabepreis in Euro;R?cknahmepreis in Euro;Ausgabeaufschlag;Akkumulierte Ertr?ge;Aktiengewinn;Reinvestitionspreis;Umlaufende Anteile;Zwischengewinn;Ausgabepreis Hoch 1 Jahr;Ausgabepreis Tief 1 Jahr;R?cknahmepreis Jahreshoch;R?cknahmepreis Jahreshoch Datum;R?cknahmepreis Tief 1 Jahr;R?cknahmepreis Jahrestief Datum;Wertentwicklung 1 Monat;Wertentwicklung 3 Monate;Wertentwicklung 6 Monate;Wertentwicklung 2 Monate;Wertentwicklung 9 Monate;Wertentwicklung lfd. Jahr;Wertentwicklung lfd. Jahr Euro;Wertentwicklung 1 Jahr;Wertentwicklung 2 Jahre;Wertentwicklung 3 Jahre;Wertentwicklung 5 Jahre;Wertentwicklung 7 Jahre;Wertentwicklung 10 Jahre;Wertentwicklung 12 Jahre;Wertentwicklung 15 Jahre;Wertentwicklung 20 Jahre;Wertentwicklung 25 Jahre;Wertentwicklung 30 Jahre;Wertentwicklung 35 Jahre;Wertentwicklung seit Auflegung;Wertentwicklung 3 Jahre annualisiert;Wertentwicklung 5 Jahre annualisiert;Wertentwicklung 7 Jahre annualisiert;Wertentwicklung 10 Jahre annualisiert;Wertentwicklung 12 Jahre annualisiert;Wertentwicklung 15 Jahre annualisiert;Wertentwicklung 20 Jahre annualisiert;Wertentwicklung 25 Jahre annualisiert;Wertentwicklung 30 Jahre annualisiert;Wertentwicklung 35 Jahre annualisiert;Wertentwicklung seit Auflegung annualisiert;Wertentwicklung Jahr-1;Wertentwicklung Jahr-2;Wertentwicklung Jahr-3;Wertentwicklung Jahr-4;Wertentwicklung Jahr-5;Wertentwicklung Jahr-6;Wertentwicklung Jahr-7;Wertentwicklung Jahr-8;Wertentwicklung Jahr-9;Wertentwicklung Jahr-10;Aussch?ttung - Aussch?ttungstag / Zuflusstag;Aussch?ttung - Aussch?ttungsdatum;Aussch?ttung - W?hrung;Aussch?ttung - Thesaurierung;Aussch?ttung - Ertragsscheinnummer;Aussch?ttung - Gesamtaussch?ttung / Thesaurierung;Aussch?ttung - Ruecknahmepreis;Aussch?ttung - Steuerpflichtiger Betrag bei PV;Aussch?ttung- Steuerpflichtige Ertr?ge bei BV (KS);Aussch?ttung - BVI Faktor Einzel;Aussch?ttung - BVI Faktor Gesamt;Aussch?ttung - Gesamte Aussch?ttung;Wertentwicklung 3 Monate in Euro;Wertentwicklung 6 Monate in Euro;Wertentwicklung 1 Jahr in Euro;Wertentwicklung 3 Jahre in Euro;Wertentwicklung 5 Jahre in Euro;Wertentwicklung 3 Jahre annualisiert in Euro;Wertentwicklung 10 Jahre annualisiert in Euro;Wertentwicklung 1 Monat in Euro;Wertentwicklung 10 Jahre in Euro;Wertentwicklung 20 Jahre in Euro;Wertentwicklung 20 Jahre annualisiert in Euro;Wertentwicklung seit Auflegung in Euro;Wertentwicklung 2 Monate in Euro;Wertentwicklung 9 Monate in Euro;Wertentwicklung 2 Jahre in Euro;Wertentwicklung 12 Jahre in Euro;Wertentwicklung 15 Jahre in Euro;Wertentwicklung 25 Jahre in Euro;Wertentwicklung 30 Jahre in Euro;Wertentwicklung 35 Jahre in Euro;Wertentwicklung seit Aufl. annualisiert in Euro;Wertentwicklung 3 Jahre annualisiert in Euro;Wertentwicklung 12 Jahre annualisiert in Euro;Wertentwicklung 15 Jahre annualisiert in Euro;Wertentwicklung 25 Jahre annualisiert in Euro;Wertentwicklung 30 Jahre annualisiert in Euro;Wertentwicklung 35 Jahre annualisiert in Euro;Wertentwicklung Jahr-1 in Euro;Wertentwicklung Jahr-2 in Euro;Wertentwicklung Jahr-3 in Euro;Wertentwicklung Jahr-4 in Euro;Wertentwicklung Jahr-5 in Euro;Wertentwicklung Jahr-6 in Euro;Wertentwicklung Jahr-7 in Euro;Wertentwicklung Jahr-8 in Euro;Wertentwicklung Jahr-9 in Euro;Wertentwicklung Jahr-10 in Euro;Wertentwicklung 7 Jahre in Euro;Wertentwicklung 7 Jahre annualisiert in Euro;Kennzahlen Stichtag;Volatilit?t 1 Jahr t?glich;Volatilit?t 3 Jahre;Alpha 3 Jahre;Beta 3 Jahre;Sharpe 3 Jahre;Information Ratio 3 Jahre;Correlation 3 Jahre;Tracking Error 3 Jahre;Value At Risk (95%);Value at Risk (99%);Ver?nderung zum Vortag;TIS;TIS CH;Forderungsanteil;Forderungsklasse;Immobiliengewinn;Anteilwert;Gesamt(teil-)fondsverm?gen;TargetRate;TargetRate Datum;SinglePricing;Ausgabeaufschlag Brutto/Netto;Verw?sserungsausgleich;Garantie Datum;Garantie Betrag;Ertragsausgleichsverfahren;Aktiengewinn KSTG" Then
                            ' Question marks stand where the previous spelling has umlauts.
                            Hauptprotokoll_anzeigen("Erkennung:DWS", Protokoll, "DWS-CSV ab 26.08.2019 erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            Import_DWS_CSV(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                                                    LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf HTML_Wandler(LStr_Zeile) = """Fondsname"",""ISIN"",""WKN"",""Preis"",""Währung"",""Stand"",""Veränderung"",""seit"",""Zwischengewinn""" Then
                            ' HTML_Wandler converts only a temporary copy for this test.
                            ' LStr_Zeile itself is not changed, so later branches still compare
                            ' the unconverted line.
                            Hauptprotokoll_anzeigen("Erkennung:Fidelity", Protokoll, "Fidelity erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            ' The number before LSQLServer is the only thing that tells
                            ' Import_Fidelity which of these headers was found. The values 1 to 6
                            ' follow the order of the branches, and two spellings of one layout
                            ' share a number (5 twice, 6 twice).
                            Import_Fidelity(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                         LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, 1, LSQLServer)

                        ElseIf LStr_Zeile = """Fondsname"",""ISIN"",""WKN"",""Preis"",""WÃ¤hrung"",""Stand"",""VerÃ¤nderung"",""seit"",""Zwischengewinn""" Then
                            ' Compared without HTML_Wandler. The literal carries other character
                            ' sequences where the branch above has umlauts, and it passes 2
                            ' instead of 1.
                            Hauptprotokoll_anzeigen("Erkennung:Fidelity", Protokoll, "Fidelity erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_Fidelity(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                         LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, 2, LSQLServer)

                        ElseIf HTML_Wandler(LStr_Zeile) = """Fondsname"",""ISIN"",""WKN"",""Gesellschaft"",""Preis"",""Währung"",""Stand"",""Veränderung"",""seit"",""Zwischengewinn""" Then
                            ' Adds a column after WKN compared with the first two headers, and
                            ' passes 3. Exact equality keeps it apart from the shorter header.
                            Hauptprotokoll_anzeigen("Erkennung:Fidelity", Protokoll, "Fidelity erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_Fidelity(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                         LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, 3, LSQLServer)

                        ElseIf HTML_Wandler(LStr_Zeile) = """Fondsname"",""ISIN"",""WKN"",""Gesellschaft"",""Preis"",""Währung"",""Stand"",""Veränderung"",""seit"",""Zwischengewinn"",""Aktiengewinn"",""Immobiliengewinn"",""Akk. / thes. Ertrag"",""Stand Ertrag""" Then
                            ' Four more columns than layout 3, passed as 4. Because every one of
                            ' these tests is exact, a shorter header never also matches a longer
                            ' one.
                            Hauptprotokoll_anzeigen("Erkennung:Fidelity", Protokoll, "Fidelity erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_Fidelity(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                         LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, 4, LSQLServer)

                        ElseIf HTML_Wandler(LStr_Zeile) = """Fondsname"",""ISIN"",""WKN"",""Gesellschaft"",""Preis"",""Währung"",""Stand"",""Veränderung"",""seit"",""Zwischengewinn"",""Aktiengewinn (EstG)"",""Aktiengewinn (KStG)"",""Immobiliengewinn"",""Akk. / thes. Ertrag"",""Stand Ertrag""" Then
                            ' Splits the equity-gain column in two. The next branch holds the same
                            ' header without quotes and with the other spelling, and both pass 5.
                            Hauptprotokoll_anzeigen("Erkennung:Fidelity", Protokoll, "Fidelity ab August 2013 erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_Fidelity(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                         LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, 5, LSQLServer)

                        ElseIf LStr_Zeile = "Fondsname,ISIN,WKN,Gesellschaft,Preis,WÃ¤hrung,Stand,VerÃ¤nderung,seit,Zwischengewinn,Aktiengewinn (EstG),Aktiengewinn (KStG),Immobiliengewinn,Akk. / thes. Ertrag,Stand Ertrag" Then
                            Hauptprotokoll_anzeigen("Erkennung:Fidelity", Protokoll, "Fidelity ab August 2013 erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_Fidelity(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                         LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, 5, LSQLServer)

                        ElseIf LStr_Zeile = ";;;;;;;;Kumulative Performance (%);" Then
                            ' Exact match on the separators and the single text column. The
                            ' variant with three more trailing semicolons is tested next and gets
                            ' the same number.
                            Hauptprotokoll_anzeigen("Erkennung:Fidelity", Protokoll, "Fidelity ab August 2019 erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_Fidelity(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                         LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, 6, LSQLServer)

                        ElseIf LStr_Zeile = ";;;;;;;;Kumulative Performance (%);;;" Then
                            Hauptprotokoll_anzeigen("Erkennung:Fidelity", Protokoll, "Fidelity ab August 2019 erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_Fidelity(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                         LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, 6, LSQLServer)

                        ElseIf Left(LStr_Zeile, 123) = "Fondsname;WPKN;Ausgabepreis;Rücknahmepreis;Rücknahmepreis Vortag;Zwischengewinn;Akk. th. Ertrag;TIS;Immobilien-Aktiengewinn" Then
                            ' The count 123 equals the length of the literal, so this is a prefix
                            ' test. The same header is tested again inside the date-line loop for
                            ' files whose first line is a date.
                            Hauptprotokoll_anzeigen("Erkennung:Union", Protokoll, "Union erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            ' No earlier step on this path assigns LDat_Datum. A file that starts
                            ' with this header passes the default date, while the same header
                            ' found below a date line passes the date read from the file.
                            Import_UnionWPKN(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                                                LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "Fondsname;ISIN;Datum;Ausgabepreis;R?cknahmepreis;R?cknahmepreis Vortag; Akk. th. Ertrag" Then
                            ' Exact comparison in the question-mark spelling. The umlaut spelling,
                            ' and lines with extra trailing columns, are accepted only in the
                            ' date-line loop, where the same header is a prefix test.
                            Hauptprotokoll_anzeigen("Erkennung:Union", Protokoll, "Union ab 01.09.2022 erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            Import_UnionISIN(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                                                LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
                            LInt_Zeilen_Zaehler = 101

                        ElseIf InStr(LStr_Zeile, "@deka.de") > 0 Then
                            ' A substring test. Any first line containing this text goes here,
                            ' even one written out in full further down the chain. Both inner
                            ' paths call the same importer.
                            Hauptprotokoll_anzeigen("Erkennung:Deka", Protokoll, "Deka erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            If InStr(LStr_Zeile, "abo@deka.de") > 0 Then
                                LInt_Zeilen_Zaehler = 0
                                Import_Deka(LStr_DateiName, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                            LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
                            Else
                                Import_Deka(LStr_DateiName, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                            LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
                            End If
                        ElseIf LStr_Zeile = "Anbei erhalten Sie die aktuellen Preise der Fonds, die Sie bei der DekaBank abonniert haben: Die Angaben sind ohne Gewähr." Then
                            ' A full notification sentence, compared exactly. Any line containing
                            ' the domain fragment tested just above was already taken there, so
                            ' this branch only receives lines without it.
                            Hauptprotokoll_anzeigen("Erkennung:Deka", Protokoll, "Deka (ab 18.01.2008) erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            Import_Deka(LStr_DateiName, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                        LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf InStr(LStr_Zeile, "Publikumsfonds von Invesco") > 0 Then
                            Hauptprotokoll_anzeigen("Erkennung:Invesco", Protokoll, "Invesco (ab 01.08.2019) erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            ' In this branch the date comes from the file name, not from the
                            ' content. The last 12 characters are used as YYYYMMDD followed by a
                            ' four-character extension, for example "YYYYMMDD.csv".
                            Dim j As String = Helper.RightS(LStr_DateiName, 12)
                            ' Rearranged to DD.MM.YYYY for ConvertToDate: characters 6-7 are the
                            ' day, 4-5 the month and 0-3 the year. If j has fewer than 8
                            ' characters, Substring throws and the Catch below reports it.
                            Dim k As String = j.Substring(6, 2) + "." + j.Substring(4, 2) + "." + j.Substring(0, 4)
                            ' This is the only branch besides the date-line branch that gives
                            ' LDat_Datum a real value.
                            LDat_Datum = Helper.ConvertToDate(k)
                            ' A name whose extension is not four characters long shifts the
                            ' window. Example: with .xlsx the last 12 characters start one digit
                            ' into the year, so characters 0-3 hold three year digits and the
                            ' first month digit, and ConvertToDate gets a wrong string.
                            Import_Invesco(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                        LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = ";;;;;;;;;;;;;;" Then
                            ' Separator-only first lines are told apart only by their exact
                            ' length. Each count belongs to one importer, and a line with one
                            ' separator more or fewer falls through.
                            Hauptprotokoll_anzeigen("Erkennung:Lyxor", Protokoll, "Lyxor (ab 24.12.2021) erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            ' This line and the one in the next branch differ by one separator and
                            ' call the same importer, which takes no date. The separator-only
                            ' lines further down are shorter and go to another importer. Exact
                            ' equality means these tests cannot overlap.
                            Import_Lyxor(LStr_DateiName, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                        LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = ";;;;;;;;;;;;;;;" Then
                            Hauptprotokoll_anzeigen("Erkennung:Lyxor", Protokoll, "Lyxor (ab 24.12.2021) erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            Import_Lyxor(LStr_DateiName, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                        LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf InStr(LStr_Zeile, "WisdomTree;;;;;;;;;") > 0 Then
                            ' Substring test. The marker followed by its separators may stand
                            ' anywhere in the line, so a first line with extra cells before it
                            ' still matches.
                            Hauptprotokoll_anzeigen("Erkennung:Wisdomtree", Protokoll, "Wisdomtree (ab 24.12.2021) erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            Import_Wisdomtree(LStr_DateiName, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                        LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf InStr(LStr_Zeile, "Diese datei wurde am ") > 0 Then
                            ' Substring test on a fragment of a sentence. Any first line that
                            ' merely contains these words somewhere, and was not taken above, is
                            ' sent to this importer.
                            Hauptprotokoll_anzeigen("Erkennung:Vanguard", Protokoll, "Vanguard (ab 24.12.2021) erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            Import_Vanguard(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                        LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "Fund Name;ISIN;Category;As of date;NAV;Currency;YTD;3M;Morningstar Rating;Morningstar Sustainability Rating;Fact Sheet;Flat fee;Management fee" Then
                            ' Exact English header. A change in any column name, their order or a
                            ' trailing separator makes the line fall through to the later tests.
                            Hauptprotokoll_anzeigen("Erkennung:UBS", Protokoll, "UBS (ab 14.10.2022) erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            Import_UBS(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                        LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "Morgan Stanley Investment Management;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;;" Then
                            ' Exact comparison, including every trailing separator.
                            Hauptprotokoll_anzeigen("Erkennung:MorganStanley", Protokoll, "MorganStanley (ab 14.10.2022) erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            Import_MorganStanley(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                        LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf Mid(LStr_Zeile, 3, 1) = "." And Mid(LStr_Zeile, 6, 1) = "." Then
                            ' Reached when characters 3 and 6 of the first line are dots (Mid is
                            ' one-based), as in a line starting DD.MM. The whole line is converted
                            ' to a date. The format itself is decided by the line after it, and
                            ' this date goes to whichever importer matches that line.
                            LDat_Datum = ConvertToDate(LStr_Zeile)
                            ' Cleared so the first pass of the loop compares the header line, not
                            ' the date line.
                            LStr_Zeile = ""
                            LInt_Zeilen_Zaehler = 0

                            ' A second reader on the same file, separate from Datei. It is closed
                            ' right after the header line has been read, before any importer runs.
                            Dim Datei2 As StreamReader = Nothing
                            ' The file is opened a second time because the first reader is already
                            ' closed. This pass throws away the date line and reads the header
                            ' that follows it.
                            Datei2 = New StreamReader(strImportDateiname, System.Text.Encoding.Default)
                            LStr_Zeile = Datei2.ReadLine 'Erste Zeile muss Datum sein
                            ' If the file holds nothing after the first line, this returns
                            ' Nothing, and the skip loop below leaves it as Nothing.
                            LStr_Zeile = Datei2.ReadLine

                            ' Blank lines between the date and the header are skipped. At end of
                            ' file ReadLine returns Nothing, which also ends this loop.
                            While LStr_Zeile IsNot Nothing AndAlso LStr_Zeile = ""
                                LStr_Zeile = Datei2.ReadLine
                            End While

                            ' Closed before matching, because every importer below receives only
                            ' the file name.
                            Datei2.Close()

                            ' The loop runs until the counter has passed 100. The body never
                            ' reads another line.
                            While LInt_Zeilen_Zaehler <= 100

                                ' Counts passes of the loop. Only a value above 100 ends it.
                                LInt_Zeilen_Zaehler = LInt_Zeilen_Zaehler + 1

                                ' This header line comes straight from Datei2. Unlike the first
                                ' line, it has not had its quotes removed and has not gone through
                                ' Text_Pruefung, so it is compared exactly as read.
                                If Left(LStr_Zeile, 63) = "Fondsname,WKN,Ausgabepreis,Rücknahmepreis,Rücknahmepreis Vortag" Then

                                    ' 63 is the exact length of this literal, so any
                                    ' comma-separated header that begins with these five columns
                                    ' matches. It is tested first in the loop.
                                    Hauptprotokoll_anzeigen("Erkennung:Union", Protokoll, "Union erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                                    ' This importer is reached only through the date-line branch.
                                    ' It receives the unconverted name together with the date
                                    ' taken from the first line.
                                    Import_UnionWKN(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                    LBoo_UebernahmeInStammdaten, LSQLServer)
                                    LInt_Zeilen_Zaehler = 101

                                ElseIf Left(LStr_Zeile, 123) = "Fondsname;WPKN;Ausgabepreis;Rücknahmepreis;Rücknahmepreis Vortag;Zwischengewinn;Akk. th. Ertrag;TIS;Immobilien-Aktiengewinn" Then
                                    ' Checked before the longer layouts below. Their first 123
                                    ' characters differ from this literal after "TIS;", so none of
                                    ' them is taken here.
                                    Hauptprotokoll_anzeigen("Erkennung:Union", Protokoll, "Union erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                                    Import_UnionWPKN(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                    LBoo_UebernahmeInStammdaten, LSQLServer)
                                    LInt_Zeilen_Zaehler = 101

                                ElseIf Left(LStr_Zeile, 137) = "Fondsname;WPKN;Ausgabepreis;Rücknahmepreis;Rücknahmepreis Vortag;Zwischengewinn;Akk. th. Ertrag;TIS;Immobiligewinn in %;Aktiongewinn in %" Then
                                    ' The counts equal each literal's length: 137 and 139 here,
                                    ' 177 for the next two. Each is therefore a prefix test. The
                                    ' two 177-character variants differ only in how the umlauts
                                    ' are spelled.
                                    Hauptprotokoll_anzeigen("Erkennung:Union", Protokoll, "Union ab 19.07.2010 erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                                    Import_UnionWPKN(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                    LBoo_UebernahmeInStammdaten, LSQLServer)
                                    LInt_Zeilen_Zaehler = 101

                                ElseIf Left(LStr_Zeile, 139) = "Fondsname;WPKN;Ausgabepreis;Rücknahmepreis;Rücknahmepreis Vortag;Zwischengewinn;Akk. th. Ertrag;TIS;Immobiliengewinn in %;Aktiengewinn in %" Then
                                    ' The same layout as the branch above, with both gain columns
                                    ' written out in full. It is two characters longer (139
                                    ' against 137) and goes to the same importer.
                                    Hauptprotokoll_anzeigen("Erkennung:Union", Protokoll, "Union ab 19.07.2010 erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                                    Import_UnionWPKN(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                    LBoo_UebernahmeInStammdaten, LSQLServer)
                                    LInt_Zeilen_Zaehler = 101

                                ElseIf Left(LStr_Zeile, 177) = "Fondsname;WPKN;Ausgabepreis;Rücknahmepreis;Rücknahmepreis Vortag;Zwischengewinn (Ertragsausgleich wurde durchgeführt);Akk. th. Ertrag;TIS;Immobiliengewinn in %;Aktiengewinn in %" Then
                                    ' Compared with the 139 layout, this one adds a parenthesised
                                    ' note to the interim-gain column. The two share only their
                                    ' first 79 characters, so they cannot both match one line.
                                    Hauptprotokoll_anzeigen("Erkennung:Union", Protokoll, "Union ab 22.07.2011 erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                                    Import_UnionWPKN(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                    LBoo_UebernahmeInStammdaten, LSQLServer)
                                    LInt_Zeilen_Zaehler = 101

                                ElseIf Left(LStr_Zeile, 177) = "Fondsname;WPKN;Ausgabepreis;R?cknahmepreis;R?cknahmepreis Vortag;Zwischengewinn (Ertragsausgleich wurde durchgef?hrt);Akk. th. Ertrag;TIS;Immobiliengewinn in %;Aktiengewinn in %" Then
                                    ' Question-mark spelling of the layout above. Each question
                                    ' mark replaces one umlaut, so the length stays 177 and the
                                    ' same Left count works.
                                    Hauptprotokoll_anzeigen("Erkennung:Union", Protokoll, "Union ab 22.07.2011 erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                                    Import_UnionWPKN(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                    LBoo_UebernahmeInStammdaten, LSQLServer)
                                    LInt_Zeilen_Zaehler = 101

                                ElseIf Left(LStr_Zeile, 87) = "Fondsname;ISIN;Datum;Ausgabepreis;R?cknahmepreis;R?cknahmepreis Vortag; Akk. th. Ertrag" Then
                                    ' 87 characters, ending with " Akk. th. Ertrag". The next
                                    ' branch is the same header with umlauts instead of question
                                    ' marks.
                                    Hauptprotokoll_anzeigen("Erkennung:Union", Protokoll, "Union ab 01.09.2022 erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                                    ' Here the full 87-character literal is a prefix test, so
                                    ' trailing columns are accepted. The first-line branch for the
                                    ' same header above requires an exact match.
                                    Import_UnionISIN(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                                                LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
                                    LInt_Zeilen_Zaehler = 101

                                ElseIf Left(LStr_Zeile, 87) = "Fondsname;ISIN;Datum;Ausgabepreis;Rücknahmepreis;Rücknahmepreis Vortag; Akk. th. Ertrag" Then
                                    ' Umlaut spelling of the header above. Both literals are 87
                                    ' characters long, because an umlaut and a question mark each
                                    ' count as one character.
                                    Hauptprotokoll_anzeigen("Erkennung:Union", Protokoll, "Union ab 01.09.2022 erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                                    Import_UnionISIN(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                                                LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
                                    LInt_Zeilen_Zaehler = 101

                                ElseIf Left(LStr_Zeile, 133) = "Fondsname,WKN,Währung,Ausgabepreis,Rücknahmepreis,Rücknahmepreis Vortag,Stand Ausgabe/Rücknahme,Stand Rücknahme,Zwischengewinn,Ertrag" Then
                                    Hauptprotokoll_anzeigen("Erkennung:DIT", Protokoll, "DIT erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                                    ' Import_DIT takes no layout argument and reads MInt_Art_DIT.
                                    ' Set it to 0 for this header without an ISIN column, and to 1
                                    ' for the three below that have one.
                                    MInt_Art_DIT = 0
                                    ' This importer gets strImportDateiname, the converted name,
                                    ' as the Import_Methode2 calls do. The other importers in this
                                    ' loop get the unconverted LStr_DateiName.
                                    Import_DIT(strImportDateiname, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
                                    LInt_Zeilen_Zaehler = 101

                                ElseIf Left(LStr_Zeile, 123) = "Fondsname,WKN,ISIN,Währung,Ausgabepreis,Rücknahmepreis,Rücknahmepreis Vortag,Stand Ausgabe/Rücknahme,Stand Rücknahme,Ertrag" Then
                                    ' 123 characters in both this and the next branch. They share
                                    ' the text up to "Stand Rücknahme," and differ only in the
                                    ' last six characters.
                                    Hauptprotokoll_anzeigen("Erkennung:DIT", Protokoll, "Allianz/DIT erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                                    MInt_Art_DIT = 1
                                    Import_DIT(strImportDateiname, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
                                    LInt_Zeilen_Zaehler = 101

                                ElseIf Left(LStr_Zeile, 123) = "Fondsname,WKN,ISIN,Währung,Ausgabepreis,Rücknahmepreis,Rücknahmepreis Vortag,Stand Ausgabe/Rücknahme,Stand Rücknahme,Zwisch" Then
                                    ' The literal stops inside a column name. Any header whose
                                    ' column after the second Stand column begins with these six
                                    ' letters matches, whatever follows them.
                                    Hauptprotokoll_anzeigen("Erkennung:Allianz", Protokoll, "Allianz/DIT erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                                    MInt_Art_DIT = 1
                                    Import_DIT(strImportDateiname, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
                                    LInt_Zeilen_Zaehler = 101

                                ElseIf Left(LStr_Zeile, 56) = "Fondsname,WKN,ISIN,Whrg,AP,RP,RPV,Stand,Vortag,ZG,InvStG" Then
                                    ' 56-character abbreviated header. It needs the same
                                    ' MInt_Art_DIT value of 1 as the two layouts above that have
                                    ' an ISIN column.
                                    Hauptprotokoll_anzeigen("Erkennung:Allianz", Protokoll, "Allianz/DIT erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                                    MInt_Art_DIT = 1
                                    Import_DIT(strImportDateiname, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
                                    LInt_Zeilen_Zaehler = 101

                                ElseIf Left(LStr_Zeile, 151) = "Fondsname;WKN;ISIN;Basiswährung;Ausgabepreis;Rücknahmepreis;Rücknahmepreis Vortag;Stand Ausgabe/Rücknahme;Stand Rücknahme;Zwischengewinn;Ertrag gemäß §" Then
                                    ' 151 characters, ending right after the section sign.
                                    ' Anything after it on the line is ignored.
                                    Hauptprotokoll_anzeigen("Erkennung:Allianz", Protokoll, "Allianz erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                                    ' This layout has a WKN column. None of the other layouts sent
                                    ' to this importer has one, so none of them can match a line
                                    ' taken here.
                                    Import_Allianz(1, LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                                LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
                                    LInt_Zeilen_Zaehler = 101

                                ElseIf Left(LStr_Zeile, 176) = "Fondsname;ISIN;Basiswährung;Ausgabepreis;Rücknahmepreis;Rücknahmepreis Vortag;Stand Ausgabe/Rücknahme;Stand Rücknahme;Zwischengewinn;Ertrag gemäß § 5 Abs. 1 S. 1 Nr. 4 InvStG ;" Then
                                    ' 176 is the full length of this literal, which ends with a
                                    ' blank and a semicolon. The two 176-character layouts below
                                    ' leave this text at the column after the first Stand column,
                                    ' which reads Stand Rücknahme Vortag there.
                                    Hauptprotokoll_anzeigen("Erkennung:Allianz", Protokoll, "Allianz (ab 12.11.2014) erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                                    ' The first argument is the only thing that tells
                                    ' Import_Allianz which layout was found. Both spellings of
                                    ' layout 3 pass 3.
                                    Import_Allianz(2, LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                                LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
                                    LInt_Zeilen_Zaehler = 101

                                ElseIf Left(LStr_Zeile, 176) = "Fondsname;ISIN;Basiswährung;Ausgabepreis;Rücknahmepreis;Rücknahmepreis Vortag;Stand Ausgabe/Rücknahme;Stand Rücknahme Vortag;Zwischengewinn;Ertrag gemäß § 5 Abs. 1 S. 1 Nr. 4 I" Then
                                    Hauptprotokoll_anzeigen("Erkennung:Allianz", Protokoll, "Allianz (ab 27.05.2015) erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                                    Import_Allianz(3, LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                                LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
                                    LInt_Zeilen_Zaehler = 101

                                ElseIf Left(HTML_Wandler(LStr_Zeile), 176) = "Fondsname;ISIN;Basiswährung;Ausgabepreis;Rücknahmepreis;Rücknahmepreis Vortag;Stand Ausgabe/Rücknahme;Stand Rücknahme Vortag;Zwischengewinn;Ertrag gemäß Â§ 5 Abs. 1 S. 1 Nr. 4 " Then
                                    ' Tested on the HTML_Wandler copy. The literal carries an
                                    ' extra character before the section sign and is cut one
                                    ' character earlier than the branch above, so its length still
                                    ' comes to 176.
                                    Hauptprotokoll_anzeigen("Erkennung:Allianz", Protokoll, "Allianz (ab 27.05.2015) erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                                    Import_Allianz(3, LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                                LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
                                    LInt_Zeilen_Zaehler = 101

                                ElseIf Left(HTML_Wandler(LStr_Zeile), 176) = "Fondsname;ISIN;Basiswährung;Ausgabepreis;Rücknahmepreis;Stand Ausgabe/Rücknahme;1 Jahr;5 Jahre p.a.;10 Jahre p.a.;seit Auflegung p.a.;Stand Wertentwicklung" Then
                                    ' Left returns the whole string when it is shorter than the
                                    ' count. This literal has 155 characters, fewer than 176. The
                                    ' test therefore only matches when the whole converted line
                                    ' equals the literal, not when it merely starts with it.
                                    Hauptprotokoll_anzeigen("Erkennung:Allianz", Protokoll, "Allianz (ab 15.05.2018) erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                                    Import_Allianz(4, LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                                LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
                                    LInt_Zeilen_Zaehler = 101

                                ElseIf Left(HTML_Wandler(LStr_Zeile), 176) = "5 Jahre p.a.;Fondsname;ISIN;Basiswährung;Ausgabepreis;Rücknahmepreis;Stand Ausgabe/Rücknahme;1 Jahr;10 Jahre p.a.;seit Auflegung p.a.;Stand Wertentwicklung" Then
                                    ' Same 155 characters as the previous layout, with "5 Jahre
                                    ' p.a." moved to the front. It is an exact match for the same
                                    ' reason.
                                    Hauptprotokoll_anzeigen("Erkennung:Allianz", Protokoll, "Allianz (ab 20.05.2019) erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                                    Import_Allianz(5, LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                                LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
                                    LInt_Zeilen_Zaehler = 101

                                Else
                                    ' Blank lines are not logged as unknown formats.
                                    If Helper.Trim(LStr_Zeile) <> "" Then
                                        ' Only the logged warning is skipped for a blank line. The
                                        ' protocol messages and the mail below are still produced
                                        ' for it.
                                        FIMANLogging.WriteErrorLog("WARNING", "Automatik_Erkennung", "-> Das folgende Format konnte nicht erkannt werden:" + LStr_Zeile)
                                    End If
                                    Hauptprotokoll_anzeigen("Erkennungautomatisch", Protokoll, "->  Ich konnte leider kein Autoformat erkennen.", AgentenSpeakIcons.agsIConAusrufezeichen)
                                    Hauptprotokoll_anzeigen("Erkennungautomatisch", Protokoll, "->  Bitte führen Sie einen manuellen Import durch.", AgentenSpeakIcons.agsIConAusrufezeichen)
                                    ' This mail carries the line, the file and the time. Unlike
                                    ' the mail in the outer Else, it does not include the line's
                                    ' length, and Automatik_Erkennungsliste_Pruefung is not
                                    ' consulted first.
                                    Mail_versenden_allgemein(Konstanten.Programmname() + "-Datenimport-Fehler " + Format(Now(), "dd.MM.yyyy  HH:mm"), "Die Datei konnte nicht importiert werden " + Help.NewLine() + "Zeile :" + LStr_Zeile + Help.NewLine() + "Datei :" + strImportDateiname + Help.NewLine() + Format(Now(), "dd.MM.yyyy HH:mm") + "  " + GStr_Mandant_Name + ":" + GStr_BenachtigungsMailtext)
                                    ' Ends the loop after the failure report, so an unknown header
                                    ' below a date line is reported only once.
                                    LInt_Zeilen_Zaehler = 101
                                End If
                                ' Every recognised branch sets the counter to 101, which ends the
                                ' loop, so each import runs exactly once. The line is then
                                ' overwritten with the sentinel.
                                If LInt_Zeilen_Zaehler > 100 Then
                                    LStr_Zeile = "Fondsname,WKN,Ausgabepreis,Rücknahmepreis"
                                End If


                            End While

                        ElseIf Left(HTML_Wandler(LStr_Zeile), 33) = "Kurs & Wertentwicklung;;;;;;;;;;;" Then
                            ' 33 characters: 22 for "Kurs & Wertentwicklung" and 11 separators.
                            ' The line is compared after HTML_Wandler.
                            Hauptprotokoll_anzeigen("Erkennung:Allianz-Homepage", Protokoll, "Allianz (ab 09.11.2020) erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            ' The test compares the HTML_Wandler copy, but the importer gets the
                            ' unconverted file name and no date.
                            Import_AllianzHomepage(LStr_DateiName, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                                   LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
                            LInt_Zeilen_Zaehler = 101


                        ElseIf LStr_Zeile = ";;;;;;;;;;;" Then
                            ' This line and the two separator-only lines below are all shorter
                            ' than the separator lines tested earlier. Every one of these tests is
                            ' exact, so each length reaches only its own branch.
                            Hauptprotokoll_anzeigen("Erkennung:Allianz-Homepage", Protokoll, "Allianz (ab 22.06.2021) erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            Import_AllianzHomepage(LStr_DateiName, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                                   LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
                            LInt_Zeilen_Zaehler = 101

                        ElseIf LStr_Zeile = ";;;;;;;" Then
                            Hauptprotokoll_anzeigen("Erkennung:Allianz-Homepage", Protokoll, "Allianz (ab 25.11.2021) erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            Import_AllianzHomepage(LStr_DateiName, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                                   LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
                            LInt_Zeilen_Zaehler = 102

                        ElseIf LStr_Zeile = ";;;;;;" Then
                            Hauptprotokoll_anzeigen("Erkennung:Allianz-Homepage", Protokoll, "Allianz (ab 25.11.2021) erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            Import_AllianzHomepage(LStr_DateiName, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                                    LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
                            LInt_Zeilen_Zaehler = 102

                        ElseIf LeftS(LStr_Zeile, 29) = "Aktuelle Fondspreise der ADIG" Then
                            ' Prefix test over the 29 characters of the literal, so any text after
                            ' it on the same line is ignored.
                            Hauptprotokoll_anzeigen("Erkennung:Adig", Protokoll, "Adig ab April 2000 erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            MInt_Format = 4
                            Import_Methode2(strImportDateiname, "", Protokoll, LInt_ImportFenster, LBoo_Protokoll_sichern, LBoo_Kurse_ueberschreiben,
                                     LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "WKN;Fondsname;Waehrung;Datum;Ausgabe-Preis;Ruecknahme-Preis" Then
                            ' The protocol tag matches the prefix branch above, but the format
                            ' differs: 4 there and 12 here.
                            Hauptprotokoll_anzeigen("Erkennung:Adig", Protokoll, "ComInvest-Watchlist ab Januar 2007 erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            MInt_Format = 12
                            Import_Methode2(strImportDateiname, "", Protokoll, LInt_ImportFenster, LBoo_Protokoll_sichern, LBoo_Kurse_ueberschreiben,
                                     LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LeftS(LStr_Zeile, 108) = "Fondsname;ISIN;WKN;Währung;Fondsprofil;Stand;Ausgabepreis;Rücknahmepreis;Differenz zum Vortag;Zwischengewinn" Then
                            ' 108 characters, ending with "Zwischengewinn". Columns after it are
                            ' allowed.
                            Hauptprotokoll_anzeigen("Erkennung:ComInvest", Protokoll, "ComInvest-Website ab April 2008 erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            MInt_Format = 14
                            Import_Methode2(strImportDateiname, "", Protokoll, LInt_ImportFenster, LBoo_Protokoll_sichern, LBoo_Kurse_ueberschreiben,
                                     LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = """ISIN"";""Valoren-Nr."";""Fondsname"";""Datum"";""Währung"";""Ausgabepreis"";""Rücknahmepreis""" Then
                            ' This branch and the seven below call one importer without any layout
                            ' number, unlike the numbered calls further up.
                            Hauptprotokoll_anzeigen("Erkennung:Pioneer", Protokoll, "Pioneer-Website ab April 2008 erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            Import_PioneerWeb(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                     LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = """ISIN"";""Valoren-Nr."";""Fondsname"";""Datum"";""Währung"";""Ausgabepreis"";""Rücknahmepreis"";""Veränderung Vortag %"";""Performance laufendes Jahr %"";""Zwischengewinn inklusive Ertragsausgleich"";""Aktiengewinn %"";""Immobiliengewinn %"";""ATE"";""ATE Währung"";""ATE Datum""" Then
                            ' The header above with eight more quoted columns. Exact matching
                            ' keeps the two apart.
                            Hauptprotokoll_anzeigen("Erkennung:Pioneer", Protokoll, "Pioneer-Website ab April 2008 erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            Import_PioneerWeb(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                     LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = """ISIN"";""Valoren-Nr."";""Fondsname"";""Datum"";""WÃ¤hrung"";""Ausgabepreis"";""RÃ¼cknahmepreis"";""VerÃ¤nderung Vortag %"";""Performance laufendes Jahr %"";""Zwischengewinn inklusive Ertragsausgleich"";""Aktiengewinn %"";""Immobiliengewinn %"";""ATE"";""ATE WÃ¤hrung"";""ATE Datum""" Then
                            Hauptprotokoll_anzeigen("Erkennung:Pioneer", Protokoll, "Pioneer-Website ab April 2008 erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            Import_PioneerWeb(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                     LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = """ISIN"";""Valoren-Nr."";""Fondsname"";""Datum"";""WÃ¤hrung"";""Ausgabepreis"";""RÃ¼cknahmepreis"";""VerÃ¤nderung Vortag %"";""Performance laufendes Jahr %"";""Zwischengewinn inklusive Ertragsausgleich"";""Aktiengewinn %"";""AktiengewinnKstg %"";""Immobiliengewinn %"";""ATE"";""ATE WÃ¤hrung"";""ATE Datum""" Then
                            ' Adds one more tax column to the header above, which has the same
                            ' spelling.
                            Hauptprotokoll_anzeigen("Erkennung:Pioneer", Protokoll, "Pioneer-Website ab August 2013 erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            Import_PioneerWeb(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                     LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = """ISIN"";""WKN"";""Fondsname"";""Datum"";""Währung"";""Ausgabepreis"";""Rücknahmepreis"";""Differenz Vortag"";""Performance lfd. Jahr"";""Zwischengewinn"";""Aktiengewinn"";""Aktiengewinn KStG"";""ATE"";""ATE Datum""" Then
                            Hauptprotokoll_anzeigen("Erkennung:Pioneer", Protokoll, "Pioneer-Website ab Februar 2016 erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            Import_PioneerWeb(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                     LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "ISIN;WKN;Fondsname;Datum;Währung;Ausgabepreis;Rücknahmepreis;Differenz Vortag;Performance lfd. Jahr;Zwischengewinn;Aktiengewinn;Aktiengewinn KStG;ATE;ATE Datum" Then
                            ' The same columns as the quoted header above, separated only by
                            ' semicolons, without quotes.
                            Hauptprotokoll_anzeigen("Erkennung:Pioneer", Protokoll, "Pioneer-Website ab Februar 2016 erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            Import_PioneerWeb(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                     LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = """ISIN"";""WKN"";""Fondsname"";""Datum"";""Währung"";""Ausgabepreis"";""Rücknahmepreis"";""Differenz Vortag"";""Performance lfd. Jahr""" Then
                            Hauptprotokoll_anzeigen("Erkennung:Pioneer", Protokoll, "Pioneer-Website ab Februar 2018 erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            Import_PioneerWeb(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                     LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "ISIN;WKN;Fondsname;Datum;Währung;Ausgabepreis;Rücknahmepreis;Differenz Vortag;Performance lfd. Jahr" Then
                            Hauptprotokoll_anzeigen("Erkennung:Pioneer", Protokoll, "Pioneer-Website ab Februar 2018 erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            Import_PioneerWeb(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                     LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "Fondsname;ISIN;WKN;Date;Währung;Ausgabe- preis;Rücknahme- " Then
                            ' The literal ends in a hyphen followed by a blank, and the test is
                            ' exact. The line must keep that trailing blank to match here.
                            Hauptprotokoll_anzeigen("Erkennung:Pioneer", Protokoll, "Amundi-Kurse ab Juli 2019 erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            ' This call and the six calls that follow go to the same importer
                            ' without any layout number.
                            Import_Amundi(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                     LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "Fondsname;ISIN;WKN;Date;W?hrung;Ausgabe- preis;R?cknahme- " Then
                            Hauptprotokoll_anzeigen("Erkennung:Pioneer", Protokoll, "Amundi-Kurse ab Juli 2019 erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            Import_Amundi(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                     LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "Fondsname | ISIN - WKN;ISIN;Anteil-" Then
                            Hauptprotokoll_anzeigen("Erkennung:Amundi", Protokoll, "Amundi-Kurse ab Januar 2020 erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            Import_Amundi(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                     LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "tip.field.share_label;tip.field.isin;tip.field.class_type;tip.field.currency;tip.field.net_asset_value_date;tip.field.net_asset_value;tip.field.subscription_price;tip.field.net_asset_value_change;tip.field.comparment_net_assets;tip.field.risk_profile_srri;tip.field.performance_ytd;tip.field.performance_date;tip.field.performance_1_year;tip.field.performance_date;tip.field.performance_3_years;tip.field.performance_date;tip.field.performance_5_years;tip.field.performance_date;tip.field.sales_charge;tip.field.direct_management_fees;tip.field.frais_depositaire;tip.field.mt_comm_perf;tip.field.current_fees;tip.field.fees_date;tip.field.morningstar_rating;tip.field.document_type_monthly_factsheet;tip.field.document_type_kiid;tip.field.document_type_prospectus;tip.field.document_type_annual_report;tip.field.document_type_periodic_report" Then
                            ' A header made of field keys instead of display names. It must match
                            ' in full, including the repeated performance_date keys.
                            Hauptprotokoll_anzeigen("Erkennung:Amundi", Protokoll, "Amundi-Kurse ab November 2020 erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            Import_Amundi(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                     LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "Nom du fonds;Code ISIN;Classe;Devise;Date de la valeur liquidative;Valeur Liquidative (VL);tip.field.subscription_price;% Variation;Actifs gérés (millions);SRRI;Début d'année;Date des performances;1 an;Date des performances;3 ans;Date des performances;5 ans;Date des performances;tip.field.sales_charge;Commission de gestion;tip.field.frais_depositaire;tip.field.mt_comm_perf;Frais courants;tip.field.fees_date;Classification SFDR;Morningstar;Reporting mensuel;KIID;Prospectus;Rapport annuel;Rapport semi annuel;;" Then
                            Hauptprotokoll_anzeigen("Erkennung:Amundi", Protokoll, "Amundi-Kurse ab März 2022 erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            Import_Amundi(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                     LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "Nom du fonds;Code ISIN;tip.field.wkn;Classe;Devise;Date de la valeur liquidative;Valeur Liquidative (VL);tip.field.subscription_price;% Variation;Actifs gérés (millions);SRRI;Début d'année;Date des performances;1 an;Date des performances;3 ans;Date des performances;5 ans;Date des performances;tip.field.sales_charge;Commission de gestion;tip.field.frais_depositaire;tip.field.mt_comm_perf;Frais courants;tip.field.fees_date;Classification SFDR;Morningstar;Reporting mensuel;KIID;Prospectus;Rapport annuel;Rapport semi annuel;;" Then
                            ' Differs from the header above only by an added WKN key after the
                            ' ISIN column.
                            Hauptprotokoll_anzeigen("Erkennung:Amundi", Protokoll, "Amundi-Kurse ab Juli 2022 erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            Import_Amundi(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                     LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "Fondsname | ISIN - WKN;ISIN;WKN;Anteil-" Then
                            ' The short header further up with a WKN column inserted before the
                            ' share-class fragment.
                            Hauptprotokoll_anzeigen("Erkennung:Amundi", Protokoll, "Amundi-Kurse ab Juli 2022 erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            Import_Amundi(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                     LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile.IndexOf("Name;ISIN;NAV currency;NAV;AUM Fund M") = 0 Then
                            ' IndexOf returning 0 means the line starts with this text. A later
                            ' position or -1 does not match. The next branch's prefix does not
                            ' begin with this one, so the two can be tested in either order.
                            Hauptprotokoll_anzeigen("Erkennung:AmundiETF", Protokoll, "Amundi-ETF-Kurse ab August 2023 erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            Import_AmundiETF(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                     LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile.IndexOf("Name;ISIN;NAV currency;NAV;NAV EUR;AUM Fund M") = 0 Then
                            ' The same start as the prefix above up to NAV;, then an extra
                            ' converted NAV column. IndexOf = 0 again requires the text at the
                            ' very start of the line.
                            Hauptprotokoll_anzeigen("Erkennung:AmundiETF", Protokoll, "Amundi-ETF-Kurse ab Juli 2023 erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            Import_AmundiETF(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                     LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "Fondsname;ISIN;Anteilsklasse;NAV-Währung;Stil Absicherung;Anteilstyp;Auflegungsdatum des Fonds;Datum Kurs;NAV;Tägliche Veränderung;Täglich;Seit Monatsbeginn;Seit Quartalsbeginn;Seit Jahresbeginn" Then
                            Hauptprotokoll_anzeigen("Erkennung:Pimco", Protokoll, "Pimco-Kurse ab Oktober 2022 erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            Import_Pimco(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                     LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "KURSDATEN24" Then
                            ' Single marker words, compared exactly from here on. A marker in
                            ' another letter case falls through, which is why the branch further
                            ' down lists three accepted spellings of its marker.
                            Hauptprotokoll_anzeigen("Erkennung:Kursdaten24", Protokoll, "Kursdaten24 erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            MInt_Format = 6
                            Import_Methode2(strImportDateiname, "", Protokoll, LInt_ImportFenster, LBoo_Protokoll_sichern, LBoo_Kurse_ueberschreiben,
                                     LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "FIMAN_STAMMDATENPFLEGE" Then
                            ' Marker files name their layout in the first line. MInt_Format values
                            ' 7 and 71 to 74 are set for Import_Methode2 according to the marker's
                            ' version.
                            Hauptprotokoll_anzeigen("Erkennung:Pflege", Protokoll, "Stammdaten-Pflege wird durchgeführt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            MInt_Format = 7
                            Import_Methode2(strImportDateiname, "", Protokoll, LInt_ImportFenster, LBoo_Protokoll_sichern,
                                           LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "FIMAN_STAMMDATENPFLEGE_V2" Then
                            Hauptprotokoll_anzeigen("Erkennung:Pflege", Protokoll, "Pflege der Stammdaten wird durchgeführt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            MInt_Format = 71
                            Import_Methode2(strImportDateiname, "", Protokoll, LInt_ImportFenster, LBoo_Protokoll_sichern,
                                           LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "FIMAN_STAMMDATENPFLEGE_V3" Then
                            Hauptprotokoll_anzeigen("Erkennung:Pflege", Protokoll, "Pflege der Stammdaten wird durchgeführt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            MInt_Format = 72
                            Import_Methode2(strImportDateiname, "", Protokoll, LInt_ImportFenster, LBoo_Protokoll_sichern,
                                           LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "FIMAN_STAMMDATENPFLEGE_V4" Then
                            Hauptprotokoll_anzeigen("Erkennung:Pflege", Protokoll, "Pflege der Stammdaten wird durchgeführt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            MInt_Format = 73
                            Import_Methode2(strImportDateiname, "", Protokoll, LInt_ImportFenster, LBoo_Protokoll_sichern, LBoo_Kurse_ueberschreiben,
                                     LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "FIMAN_STAMMDATENPFLEGE_V5" Then
                            Hauptprotokoll_anzeigen("Erkennung:Pflege", Protokoll, "Pflege der Stammdaten wird durchgeführt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            MInt_Format = 74
                            Import_Methode2(strImportDateiname, "", Protokoll, LInt_ImportFenster, LBoo_Protokoll_sichern, LBoo_Kurse_ueberschreiben,
                                     LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "FIMAN_NEUANLAGE_ISIN_V1" Then
                            Hauptprotokoll_anzeigen("Erkennung:Pflege", Protokoll, "Pflege der Stammdaten wird durchgeführt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            ' Gets the converted name and no date. This marker, the WKN marker
                            ' below and the KGV marker leave MInt_Format unchanged.
                            Import_FIMAN_ISIN(strImportDateiname, Protokoll, LInt_ImportFenster, LBoo_Protokoll_sichern,
                                           LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "FIMAN_NEUANLAGE_WKN_V1" Then
                            Hauptprotokoll_anzeigen("Erkennung:Pflege", Protokoll, "Pflege der Stammdaten wird durchgeführt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            Import_FIMAN_WKN(strImportDateiname, Protokoll, LInt_ImportFenster, LBoo_Protokoll_sichern,
                                           LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)


                        ElseIf LStr_Zeile = "FIMAN_KGV_V1" Then
                            Hauptprotokoll_anzeigen("Erkennung:Pflege", Protokoll, "Pflege der Stammdaten wird durchgeführt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            Import_KGV(strImportDateiname, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                     LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "FIMAN_LINKPFLEGE_V1" Then
                            Hauptprotokoll_anzeigen("Erkennung:Pflege", Protokoll, "Pflege der Stammdaten wird durchgeführt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            ' Set before Import_Links. Like Import_Methode2, that importer takes
                            ' an empty second argument and has no format parameter.
                            MInt_Format = 81
                            Import_Links(strImportDateiname, "", Protokoll, LInt_ImportFenster, LBoo_Protokoll_sichern,
                                     LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "FIMAN_VERBINDUNGEN" Then
                            Hauptprotokoll_anzeigen("Erkennung:Pflege", Protokoll, "Aktienverbindungen werden gepflegt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            ' The same argument pattern as the Import_Links call, but MInt_Format
                            ' is not changed before it.
                            Import_AktienVerbindungen(strImportDateiname, "", Protokoll, LInt_ImportFenster, LBoo_Protokoll_sichern,
                                     LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)


                        ElseIf LStr_Zeile = "FIMAN_SEGMENTPFLEGE" Then
                            Hauptprotokoll_anzeigen("Erkennung:Pflege", Protokoll, "FIMAN-Marktsegment-Pflege erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            ' Takes fewer arguments than the other importers: the protocol-save
                            ' flag, the overwrite flag and the list view are not passed.
                            Import_Methode_FIMAN_SEGMENTPFLEGE(strImportDateiname, "", Protokoll, LInt_ImportFenster,
                                                               LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "FinanzNachrichtenDe2014" Then
                            Hauptprotokoll_anzeigen("Erkennung:FinanzNachrichten.de", Protokoll, "Pflege von Finanznachrichten wird durchgeführt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            Import_FinanzNachrichtenDe(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                     LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "Superfund2014" Then
                            Hauptprotokoll_anzeigen("Erkennung:Superfund", Protokoll, "Pflege von Superfund wird durchgeführt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            Import_Superfund(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                     LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)


                        ElseIf LStr_Zeile = "<TICKER>,<DTYYMMDD>,<NAME>,<OPEN>,<HIGH>,<LOW>,<CLOSE>,<VOLUME>" Then
                            ' Exact test on angle-bracket column names. The header without NAME
                            ' further down is compared exactly as well, so the order of the two
                            ' does not decide between them.
                            Hauptprotokoll_anzeigen("Erkennung:Rieth", Protokoll, "Stocks3-CSV erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            MInt_Format = 8
                            Import_Methode2(strImportDateiname, "", Protokoll, LInt_ImportFenster, LBoo_Protokoll_sichern, LBoo_Kurse_ueberschreiben,
                                             LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "stocks3" Or LStr_Zeile = "STOCKS3" Or LStr_Zeile = "Stocks3-CSV" Then
                            Hauptprotokoll_anzeigen("Erkennung:Stocks3", Protokoll, "Stocks3-CSV erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            ' These markers use the same format 8 as the header with a NAME column
                            ' above. The header without NAME, below, uses 9.
                            MInt_Format = 8
                            Import_Methode2(strImportDateiname, "", Protokoll, LInt_ImportFenster, LBoo_Protokoll_sichern, LBoo_Kurse_ueberschreiben,
                                             LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "<TICKER>,<DTYYMMDD>,<OPEN>,<HIGH>,<LOW>,<CLOSE>,<VOLUME>" Then
                            Hauptprotokoll_anzeigen("Erkennung:Rieth", Protokoll, "Stocks3-CSV erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            MInt_Format = 9
                            Import_Methode2(strImportDateiname, "", Protokoll, LInt_ImportFenster, LBoo_Protokoll_sichern, LBoo_Kurse_ueberschreiben,
                                             LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "<TICKER>,<DTYYYYMMDD>,<TIME>,<OPEN>,<HIGH>,<LOW>,<CLOSE>" Then
                            Hauptprotokoll_anzeigen("Erkennung:Metastock", Protokoll, "MetaStock-TDTOHLC erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            ' Import_Methode_Metastock also receives its layout only through
                            ' MInt_Format: 1011 here and 1012 for the header with PER and OPENINT.
                            MInt_Format = 1011
                            Import_Methode_Metastock(strImportDateiname, "", Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                     LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "<TICKER>,<PER>,<DTYYYYMMDD>,<TIME>,<OPEN>,<HIGH>,<LOW>,<CLOSE>,<VOL>,<OPENINT>" Then
                            Hauptprotokoll_anzeigen("Erkennung:Metastock", Protokoll, "MetaStock-TDTOHLC erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            MInt_Format = 1012
                            Import_Methode_Metastock(strImportDateiname, "", Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                     LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "Date,Open,High,Low,Close,Volume,Adj Close" Then
                            ' From here through the next few branches the protocol shows
                            ' LStr_Kennung instead of the file name. Import_Yahoo_History is the
                            ' only importer that receives it.
                            Hauptprotokoll_anzeigen("Erkennung:Yahoo", Protokoll, "Yahoo-History-CSV erkannt: " + LStr_Kennung, AgentenSpeakIcons.agsIConGestures)
                            ' The unconverted LStr_DateiName is passed, with LStr_Kennung placed
                            ' in front of it as the first argument.
                            MInt_Format = 13
                            Import_Yahoo_History(LStr_Kennung, LStr_DateiName, Protokoll, LInt_ImportFenster, LBoo_Protokoll_sichern, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "Datum;Name;WKN;Aktuell;+/-;+/-%;Erster;Hoch;Tief;Bid;Ask;Vortag;Zeit;" Then
                            Hauptprotokoll_anzeigen("Erkennung:Stocks4", Protokoll, "Stocks4-Format-CSV erkannt: " + LStr_Kennung, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_Stocks4(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "Datum;Name;ISIN;Aktuell;+/-;+/-%;Erster;Hoch;Tief;Umsatz;Bid;Ask;Vortag;Zeit;Börse" Then
                            Hauptprotokoll_anzeigen("Erkennung:Boerse.de", Protokoll, "Boerse.de erkannt: " + LStr_Kennung, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_Aktien_BoerseDe(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "Datum;Name;ISIN;Aktuell;+/-;+/-%;Erster;Hoch;Tief;Umsatz;Bid;Ask;Vortag;Zeit;BÃ¶rse" Then
                            ' The same header with other character sequences in place of the
                            ' umlaut. It goes to the same importer as the branch above.
                            Hauptprotokoll_anzeigen("Erkennung:Boerse.de", Protokoll, "Boerse.de erkannt: " + LStr_Kennung, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_Aktien_BoerseDe(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "Datum;Name;ISIN;Aktuell;+/-;+/-%;Erster;Hoch;Tief;Umsatz;Bid;Ask;Vortag;Zeit;Waehrung;Börse" Then
                            ' Adds a currency column before the exchange column and goes to a
                            ' second importer. Exact matching keeps it apart from the shorter
                            ' header above.
                            Hauptprotokoll_anzeigen("Erkennung:Boerse.de", Protokoll, "Boerse.de erkannt: " + LStr_Kennung, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_Aktien_BoerseDe2(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                                    LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "Datum;Name;ISIN;Aktuell;+/-;+/-%;Erster;Hoch;Tief;Umsatz;Bid;Ask;Vortag;Zeit;Waehrung;BÃ¶rse" Then
                            Hauptprotokoll_anzeigen("Erkennung:Boerse.de", Protokoll, "Boerse.de erkannt: " + LStr_Kennung, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_Aktien_BoerseDe2(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                                    LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)


                        ElseIf LStr_Zeile = "WKN;Name;Kurs;Veränderung;Eröffnung;Höchstkurs;Tiefstkurs;Umsatz;Uhrzeit;Datum;" Then
                            Hauptprotokoll_anzeigen("Erkennung:CortalConsors", Protokoll, "CortalConsors erkannt: " + LStr_Kennung, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_CortalConsors(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                                    LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "WKN;Name;Kurs;Veränderung;Eröffnung;Höchstkurs;Tiefstkurs;Umsatz;Waehrung;Uhrzeit;Datum;" Then
                            ' Adds a currency column before the time column and goes to its own
                            ' importer. The next branch tests another spelling of the same header.
                            Hauptprotokoll_anzeigen("Erkennung:CortalConsors", Protokoll, "CortalConsors erkannt: " + LStr_Kennung, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_CortalConsorsWaehrung(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                                    LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
                        ElseIf LStr_Zeile = "WKN;Name;Kurs;VerÃ¤nderung;ErÃ¶ffnung;HÃ¶chstkurs;Tiefstkurs;Umsatz;Waehrung;Uhrzeit;Datum;" Then
                            LDat_Datum = Nothing
                            Import_CortalConsorsWaehrung(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                                    LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "Unternehmen;ISIN;Kuerzel;Kurs;Veränderung in %;Veränderung seit 01.01.;52-Wochen Hoch;52-Wochen Tief;Datum;" Then
                            Hauptprotokoll_anzeigen("Erkennung:Kurse.de", Protokoll, "Kurse.de erkannt: " + LStr_Kennung, AgentenSpeakIcons.agsIConGestures)
                            Import_KurseDe(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                                    LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf InStr(1, LStr_Zeile, "NORDINVEST") > 1 Or InStr(1, LStr_Zeile, "nordinvest") > 0 Then
                            ' The upper-case marker must start after the first character, because
                            ' InStr returns 1 at the start. The lower-case marker may be anywhere
                            ' in the line.
                            Hauptprotokoll_anzeigen("Erkennung:Nordinvest", Protokoll, "NORDINVEST erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            ' Example: a line that starts with the upper-case marker gives 1 and
                            ' fails the first test. One character in front of it gives 2 and
                            ' matches. The lower-case marker at position 1 still matches, because
                            ' its test is "> 0".
                            LDat_Datum = Nothing
                            ' Gets the converted name, as the Import_Methode2 calls do.
                            Import_NORDINVEST(strImportDateiname, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                               LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "Fondsname, Anteilsklasse, Anlageklasse, NAV, Währung, Veränderung zum Vortag %, Veränderung zum Vortag, ISIN Assetklasse,," Then
                            ' Comma-and-blank separated header ending in two commas. The next
                            ' branch is the same header with a leading character sequence and
                            ' another spelling of the umlauts.
                            Hauptprotokoll_anzeigen("Erkennung:Blackrock", Protokoll, "Blackrock erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_Blackrock(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                               LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "ï»¿Fondsname, Anteilsklasse, Anlageklasse, NAV, WÃ¤hrung, VerÃ¤nderung zum Vortag %, VerÃ¤nderung zum Vortag, ISIN Assetklasse,," Then
                            Hauptprotokoll_anzeigen("Erkennung:Blackrock", Protokoll, "Blackrock erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_Blackrock(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                               LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "Name der Anteilklasse;ISIN;Ertrags- verwendung;Ticker;NAV;NAV per;Geldkurs;Per;Briefkurs;Per;Währung;AUM (M);UCITS;Domizil;Laufende Fondskosten;Anlageklasse;Sub Asset Class;Region;Standort;Anteilsklasse;Market;Strategy;Investment Style;Auflagedatum;Diskrete Rendite;;;;;;;;;Annualisiert;;;;;;;;;Kumulativ;;;;;;;;;;Kalenderjahr;;;;;;;;;Merkmale;;;;" Then
                            ' This branch and the next three call one importer. They differ in the
                            ' spelling of the currency column and in a Risk Indicator column
                            ' before the return columns.
                            Hauptprotokoll_anzeigen("Erkennung:Blackrock", Protokoll, "Blackrock 2019 erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_Blackrock(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                               LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "Name der Anteilklasse;ISIN;Ertrags- verwendung;Ticker;NAV;NAV per;Geldkurs;Per;Briefkurs;Per;W?hrung;AUM (M);UCITS;Domizil;Laufende Fondskosten;Anlageklasse;Sub Asset Class;Region;Standort;Anteilsklasse;Market;Strategy;Investment Style;Auflagedatum;Diskrete Rendite;;;;;;;;;Annualisiert;;;;;;;;;Kumulativ;;;;;;;;;;Kalenderjahr;;;;;;;;;Merkmale;;;;" Then
                            Hauptprotokoll_anzeigen("Erkennung:Blackrock", Protokoll, "Blackrock 2019 erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_Blackrock(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                               LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "Name der Anteilklasse;ISIN;Ertrags- verwendung;Ticker;NAV;NAV per;Geldkurs;Per;Briefkurs;Per;Währung;AUM (M);UCITS;Domizil;Laufende Fondskosten;Anlageklasse;Sub Asset Class;Region;Standort;Anteilsklasse;Market;Strategy;Investment Style;Auflagedatum;Risk Indicator;Diskrete Rendite;;;;;;;;;Annualisiert;;;;;;;;;Kumulativ;;;;;;;;;;Kalenderjahr;;;;;;;;;Merkmale;;;;" Then
                            Hauptprotokoll_anzeigen("Erkennung:Blackrock", Protokoll, "Blackrock 2019 erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_Blackrock(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                               LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "Name der Anteilklasse;ISIN;Ertrags- verwendung;Ticker;NAV;NAV per;Geldkurs;Per;Briefkurs;Per;W?hrung;AUM (M);UCITS;Domizil;Laufende Fondskosten;Anlageklasse;Sub Asset Class;Region;Standort;Anteilsklasse;Market;Strategy;Investment Style;Auflagedatum;Risk Indicator;Diskrete Rendite;;;;;;;;;Annualisiert;;;;;;;;;Kumulativ;;;;;;;;;;Kalenderjahr;;;;;;;;;Merkmale;;;;" Then
                            Hauptprotokoll_anzeigen("Erkennung:Blackrock", Protokoll, "Blackrock 2019 erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_Blackrock(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                               LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "Ticker;Name der Anteilklasse;Fondstyp;ISIN;Fondsvermögen;UCITS;Domizil;TER (%);Laufende Gebühren (%);Auflagedatum;Anlageklasse;Unteranlageklasse;Region;Währung;Markt;Strategie;Standort;Anteils- klasse;Anteile im Umlauf;für ISA zugelassen;Produktstruktur;Produktmethodik;Emittent;Ertrags- verwendung;Referenzindex;NAV;Per;Benchmark-Wert;für SIPP verfügbar;UK-Distributor /Reporting-Status;Risk Indicator;Geldkurs;Per;Briefkurs;Per;AUM (M);UCITS;Art;Diskrete Rendite;;;;;;Annualisiert;;;;;;;Kumulativ;;;;;;;Merkmale;;;;;;Kalenderjahr;;;;;;Merkmale;;;;;;" Then
                            ' The headers from here to the first trimmed test all call one
                            ' importer. They differ in the fund-type column, the umlaut spellings,
                            ' the currency and fund-size column names, and trailing separators.
                            Hauptprotokoll_anzeigen("Erkennung:iShares", Protokoll, "iShares erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_iShares(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                               LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "Ticker;Name der Anteilklasse;Fondstyp;ISIN;Fondsverm?gen;UCITS;Domizil;TER (%);Laufende Geb?hren (%);Auflagedatum;Anlageklasse;Unteranlageklasse;Region;W?hrung;Markt;Strategie;Standort;Anteils- klasse;Anteile im Umlauf;f?r ISA zugelassen;Produktstruktur;Produktmethodik;Emittent;Ertrags- verwendung;Referenzindex;NAV;Per;Benchmark-Wert;f?r SIPP verf?gbar;UK-Distributor /Reporting-Status;Risk Indicator;Geldkurs;Per;Briefkurs;Per;AUM (M);UCITS;Art;Diskrete Rendite;;;;;;Annualisiert;;;;;;;Kumulativ;;;;;;;Merkmale;;;;;;Kalenderjahr;;;;;;Merkmale;;;;;;" Then
                            Hauptprotokoll_anzeigen("Erkennung:iShares", Protokoll, "iShares erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_iShares(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                               LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "Ticker;Name der Anteilklasse;ISIN;Fondsverm?gen;UCITS;Domizil;TER (%);Laufende Geb?hren (%);Auflagedatum;Anlageklasse;Unteranlageklasse;Region;W?hrung;Markt;Strategie;Standort;Anteils- klasse;Anteile im Umlauf;f?r ISA zugelassen;Produktstruktur;Produktmethodik;Emittent;Ertrags- verwendung;Referenzindex;NAV;Per;Benchmark-Wert;f?r SIPP verf?gbar;UK-Distributor /Reporting-Status;Risk Indicator;Geldkurs;Per;Briefkurs;Per;AUM (M);UCITS;Art;Diskrete Rendite;;;;;;Annualisiert;;;;;;;Kumulativ;;;;;;;Merkmale;;;;;;Kalenderjahr;;;;;;Merkmale;;;;;;" Then
                            ' Lacks the fund-type column after the class name that the two headers
                            ' above have.
                            Hauptprotokoll_anzeigen("Erkennung:iShares", Protokoll, "iShares erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_iShares(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                               LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "Ticker;Name der Anteilklasse;ISIN;Fondsvermögen;UCITS;Domizil;TER (%);Laufende Gebühren (%);Auflagedatum;Anlageklasse;Unteranlageklasse;Region;Währung;Markt;Strategie;Standort;Anteils- klasse;Anteile im Umlauf;für ISA zugelassen;Produktstruktur;Produktmethodik;Emittent;Ertrags- verwendung;Referenzindex;NAV;Per;Benchmark-Wert;für SIPP verfügbar;UK-Distributor /Reporting-Status;Risk Indicator;Geldkurs;Per;Briefkurs;Per;AUM (M);UCITS;Art;Diskrete Rendite;;;;;;Annualisiert;;;;;;;Kumulativ;;;;;;;Merkmale;;;;;;Kalenderjahr;;;;;;Merkmale;;;;;;" Then
                            Hauptprotokoll_anzeigen("Erkennung:iShares", Protokoll, "iShares erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_iShares(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                               LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "Ticker;Name der Anteilklasse;ISIN;Fondsverm?gen;UCITS;Domizil;TER (%);Laufende Geb?hren (%);Auflagedatum;Anlageklasse;Unteranlageklasse;Region;W?hrung;Markt;Strategie;Standort;Anteils- klasse;Anteile im Umlauf;f?r ISA zugelassen;Produktmethodik;Emittent;Ertrags- verwendung;Referenzindex;NAV;Per;Benchmark-Wert;f?r SIPP verf?gbar;UK-Distributor /Reporting-Status;Risk Indicator;Geldkurs;Per;Briefkurs;Per;AUM (M);UCITS;Art;Diskrete Rendite;;;;;;Annualisiert;;;;;;;Kumulativ;;;;;;;Merkmale;;;;;;Kalenderjahr;;;;;;Merkmale;;;;;;" Then
                            ' Compared with the header above, the Produktstruktur column is
                            ' missing.
                            Hauptprotokoll_anzeigen("Erkennung:iShares", Protokoll, "iShares erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_iShares(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                               LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "Ticker;Name der Anteilklasse;ISIN;Fondsvermögen;UCITS;Domizil;TER (%);Laufende Gebühren (%);Auflagedatum;Anlageklasse;Unteranlageklasse;Region;Währung der Anteilsklasse;Markt;Strategie;Standort;Anteils- klasse;Anteile im Umlauf;für ISA zugelassen;Produktmethodik;Emittent;Ertrags- verwendung;Referenzindex;NAV;Per;Benchmark-Wert;für SIPP verfügbar;UK-Distributor /Reporting-Status;Risk Indicator;Geldkurs;Per;Briefkurs;Per;AUM (Mio.);UCITS;Anlageansatz;Diskrete Rendite;;;;;;Annualisiert;;;;;;;Kumulativ;;;;;;;Merkmale;;;;;;Kalenderjahr;;;;;;Merkmale;;;;;;" Then
                            ' Uses the longer currency and fund-size column names and Anlageansatz
                            ' where the earlier headers have Art.
                            Hauptprotokoll_anzeigen("Erkennung:iShares", Protokoll, "iShares erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_iShares(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                               LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "Ticker;Name der Anteilklasse;ISIN;Fondsverm?gen;UCITS;Domizil;TER (%);Laufende Geb?hren (%);Auflagedatum;Anlageklasse;Unteranlageklasse;Region;W?hrung der Anteilsklasse;Markt;Strategie;Standort;Anteils- klasse;Anteile im Umlauf;f?r ISA zugelassen;Produktmethodik;Emittent;Ertrags- verwendung;Referenzindex;NAV;Per;Benchmark-Wert;f?r SIPP verf?gbar;UK-Distributor /Reporting-Status;Risk Indicator;Geldkurs;Per;Briefkurs;Per;AUM (Mio.);UCITS;Anlageansatz;Diskrete Rendite;;;;;;Annualisiert;;;;;;;Kumulativ;;;;;;;Merkmale;;;;;;Kalenderjahr;;;;;;Merkmale;;;;;;" Then
                            Hauptprotokoll_anzeigen("Erkennung:iShares", Protokoll, "iShares erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_iShares(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                               LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "Ticker;Name der Anteilklasse;ISIN;Fondsvermögen;UCITS;Domizil;TER (%);Laufende Geb?hren (%);Auflagedatum;Anlageklasse;Unteranlageklasse;Region;W?hrung;Markt;Strategie;Standort;Anteils- klasse;Anteile im Umlauf;für ISA zugelassen;Produktmethodik;Emittent;Ertrags- verwendung;Referenzindex;NAV;Per;Benchmark-Wert;f?r SIPP verf?gbar;UK-Distributor /Reporting-Status;Risk Indicator;Geldkurs;Per;Briefkurs;Per;AUM (M);UCITS;Anlageansatz;Diskrete Rendite;;;;;;Annualisiert;;;;;;;Kumulativ;;;;;;;Merkmale;;;;;;Kalenderjahr;;;;;;Merkmale;;;;;;" Then
                            Hauptprotokoll_anzeigen("Erkennung:iShares", Protokoll, "iShares erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_iShares(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                               LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "Ticker;Name der Anteilklasse;ISIN;Fondsvermögen;UCITS;Domizil;TER (%);Laufende Geb?hren (%);Auflagedatum;Anlageklasse;Unteranlageklasse;Region;W?hrung;Markt;Strategie;Standort;Anteils- klasse;Anteile im Umlauf;für ISA zugelassen;Produktmethodik;Emittent;Ertrags- verwendung;Referenzindex;NAV;Per;Benchmark-Wert;f?r SIPP verf?gbar;UK-Distributor /Reporting-Status;Risk Indicator;Geldkurs;Per;Briefkurs;Per;AUM (M);UCITS;Anlageansatz;Diskrete Rendite;;;;;;Annualisiert;;;;;;;Kumulativ;;;;;;;Merkmale;;;;;;Kalenderjahr;;;;;;Merkmale;;;;;;" Then
                            Hauptprotokoll_anzeigen("Erkennung:iShares", Protokoll, "iShares erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_iShares(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                               LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "Ticker;Name der Anteilklasse;ISIN;Fondsvermögen;UCITS;Domizil;TER (%);Laufende Gebühren (%);Auflagedatum;Anlageklasse;Unteranlageklasse;Region;Währung der Anteilsklasse;Markt;Strategie;Standort;Anteils- klasse;Anteile im Umlauf;für ISA zugelassen;Produktmethodik;Emittent;Ertrags- verwendung;Referenzindex;NAV;Per;Benchmark-Wert;für SIPP verfügbar;UK-Distributor /Reporting-Status;Risk Indicator;Geldkurs;Per;Briefkurs;Per;AUM (Mio.);UCITS;Anlageansatz;Diskrete Rendite;;;;;;Annualisiert;;;;;;;Kumulativ;;;;;;;Merkmale;;;;;;Kalenderjahr;;;;;;Merkmale;;;;;;;Nachhaltigkeitsmerkmale (MSCI);;;" Then
                            ' Adds a further column group, with trailing separators, after the
                            ' last Merkmale block.
                            Hauptprotokoll_anzeigen("Erkennung:iShares", Protokoll, "iShares (ab 09.09.2020) erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_iShares(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                               LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "Ticker;Name der Anteilklasse;ISIN;Fondsverm?gen;UCITS;Domizil;TER (%);Laufende Geb?hren (%);Auflagedatum;Anlageklasse;Unteranlageklasse;Region;W?hrung der Anteilsklasse;Markt;Strategie;Standort;Anteils- klasse;Anteile im Umlauf;f?r ISA zugelassen;Produktmethodik;Emittent;Ertrags- verwendung;Referenzindex;NAV;Per;Benchmark-Wert;für SIPP verf?gbar;UK-Distributor /Reporting-Status;Risk Indicator;Geldkurs;Per;Briefkurs;Per;AUM (Mio.);UCITS;Anlageansatz;Diskrete Rendite;;;;;;Annualisiert;;;;;;;Kumulativ;;;;;;;Merkmale;;;;;;Kalenderjahr;;;;;;Merkmale;;;;;;;Nachhaltigkeitsmerkmale (MSCI);;;" Then
                            ' Mixes spellings: the SIPP column keeps its umlaut in für while the
                            ' other columns use question marks. Exact matching needs precisely
                            ' this mix.
                            Hauptprotokoll_anzeigen("Erkennung:iShares", Protokoll, "iShares (ab 09.09.2020) erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_iShares(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                               LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "Ticker;Name der Anteilklasse;ISIN;Fondsverm?gen;UCITS;Domizil;TER (%);Laufende Geb?hren (%);Auflagedatum;Anlageklasse;Unteranlageklasse;Region;W?hrung der Anteilsklasse;Markt;Strategie;Standort;Anteils- klasse;Anteile im Umlauf;f?r ISA zugelassen;Produktmethodik;Emittent;Ertrags- verwendung;Referenzindex;NAV;Per;Benchmark-Wert;f?r SIPP verf?gbar;UK-Distributor /Reporting-Status;Risk Indicator;Geldkurs;Per;Briefkurs;Per;AUM (Mio.);UCITS;Anlageansatz;Diskrete Rendite;;;;;;Annualisiert;;;;;;;Kumulativ;;;;;;;Merkmale;;;;;;Kalenderjahr;;;;;;Merkmale;;;;;;;Nachhaltigkeitsmerkmale (MSCI);;;" Then
                            Hauptprotokoll_anzeigen("Erkennung:iShares", Protokoll, "iShares (ab 09.09.2020) erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_iShares(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                               LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "Ticker;Name der Anteilklasse;ISIN;Fondsverm?gen;UCITS;Domizil;TER (%);Laufende Geb?hren (%);Auflagedatum;Anlageklasse;Unteranlageklasse;Region;W?hrung der Anteilsklasse;Markt;Strategie;Standort;Anteils- klasse;Anteile im Umlauf;f?r ISA zugelassen;Produktmethodik;Emittent;Ertrags- verwendung;Referenzindex;NAV;Per;Benchmark-Wert;f?r SIPP verf?gbar;UK-Distributor /Reporting-Status;Risk Indicator;Geldkurs;Per;Briefkurs;Per;AUM (Mio.);UCITS;Anlageansatz;Diskrete Rendite;;;;;;Annualisiert;;;;;;;Kumulativ;;;;;;;Merkmale;;;;;;Kalenderjahr;;;;;;Merkmale;;;;;;;Nachhaltigkeitsmerkmale (MSCI);;;;" Then
                            ' The same as the header above except for one more trailing semicolon
                            ' at the end.
                            Hauptprotokoll_anzeigen("Erkennung:iShares", Protokoll, "iShares (ab 09.09.2020) erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_iShares(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                                               LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile.Trim() = ";Ticker;Name des Fonds;Fondstyp;ISIN;Fondsverm?gen;UCITS;Anlageklasse;Unteranlageklasse;Region;" _
                            & "W?hrung der Anteilsklasse;Markt;Strategie;Standort;Anteils- klasse;Anteile im Umlauf;" & "f?r ISA zugelassen;Produktmethodik;" _
                            & "Emittent;Ertrags-" Then
                            ' The pieces joined with & form one literal. The comparison is exact
                            ' after Trim, so the line must end right after "Ertrags-".
                            Hauptprotokoll_anzeigen("Erkennung:iShares", Protokoll, "iShares (ab 14.01.2024) erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            ' Trim removes blanks only at the ends of the line, so the leading
                            ' semicolon before Ticker must still be present.
                            LDat_Datum = Nothing
                            Import_iShares(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                           LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile.Trim() = ";Ticker;Name des Fonds;Fondstyp;ISIN;Fondsvermögen;UCITS;Anlageklasse;Unteranlageklasse;Region;" _
                            & "Währung der Anteilsklasse;Markt;Strategie;Standort;Anteils- klasse;Anteile im Umlauf;" _
                            & "für ISA zugelassen;Produktmethodik;" _
                            & "Emittent;Ertrags- verwendung;Referenzindex;Benchmark-Wert;für SIPP verfügbar;UK-Distributor " _
                            & "/Reporting-Status;Risk Indicator;Briefkurs;Per;Anlageansatz;Eckdaten;Nachhaltigkeitsmerkmale;" _
                            & "Merkmale festverzinslicher Anleihen;Merkmale;Wertentwicklung: diskret;Wertentwicklung: annualisiert;" _
                            & "Wertentwicklung: kumuliert;Wertentwicklung: kalendarisch;Fondspreis;Merkmale" Then
                            ' Only this full header goes to Import_iShares2024_01. The
                            ' question-mark spelling that begins the same way goes to
                            ' Import_iShares above.
                            Hauptprotokoll_anzeigen("Erkennung:iShares", Protokoll, "iShares (ab 14.01.2024) erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_iShares2024_01(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe,
                                           LBoo_UebernahmeInStammdaten, LSQLServer)

                        ElseIf LStr_Zeile = "DownloadYahooDe" Then
                            ' Marker words for downloaded data. Each marker has its own importer,
                            ' and each of these branches resets LDat_Datum before the call.
                            Hauptprotokoll_anzeigen("Erkennung:Yahoo", Protokoll, "download.yahoo.de erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_Yahoo(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                                                LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)


                        ElseIf LStr_Zeile = "Finanzpartner2017" Then
                            Hauptprotokoll_anzeigen("Erkennung:Finanzpartner.de", Protokoll, "Finanzpartner.de erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_FinanzpartnerDe(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                                                LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
                        ElseIf LStr_Zeile = "MSCI2017" Then
                            Hauptprotokoll_anzeigen("Erkennung:MSCI", Protokoll, "MSCI.com erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_MsciCom(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                           LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
                        ElseIf LStr_Zeile = "BoerseFrankfurtDe2017" Then
                            Hauptprotokoll_anzeigen("Erkennung:Boerse-Frankfurt.de", Protokoll, "Boerse-Frankfurt.de erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_BoerseFrankfurtDe2017(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                           LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
                        ElseIf LStr_Zeile = "BoerseFrankfurtDe2022" Then
                            ' Two markers that differ only in their numeric suffix, sent to two
                            ' separate importers.
                            Hauptprotokoll_anzeigen("Erkennung:Boerse-Frankfurt.de", Protokoll, "Boerse-Frankfurt.de erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_BoerseFrankfurtDe2022(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                           LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
                        ElseIf LStr_Zeile = "Leeway2022" Then
                            Hauptprotokoll_anzeigen("Erkennung:Leeway", Protokoll, "Leeway erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_Leeway(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                           LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
                        ElseIf LStr_Zeile = "ArivaDe2017_Indexe" Then
                            Hauptprotokoll_anzeigen("Erkennung:Ariva.de", Protokoll, "Ariva.de (Indexe) erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_ArivaDe_Indexes(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                           LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
                        ElseIf LStr_Zeile = "OnvistaDe2017" Then
                            Hauptprotokoll_anzeigen("Erkennung:Onvista.de", Protokoll, "OnVista.de erkannt: " + strImportDateiname, AgentenSpeakIcons.agsIConGestures)
                            LDat_Datum = Nothing
                            Import_OnvistaDe(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben,
                                           LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer)
                        Else
                            ' First lines that nothing above matched get a second chance through
                            ' Automatik_Erkennungsliste_Pruefung, which receives the line itself.
                            ' A True result means the file was handled there. Only on False is the
                            ' failure logged, shown and mailed.
                            If Not Automatik_Erkennungsliste_Pruefung(LStr_DateiName, LDat_Datum, Protokoll, LInt_ImportFenster, LBoo_Kurse_ueberschreiben, LvGitter_ImportListe, LBoo_UebernahmeInStammdaten, LSQLServer, LStr_Zeile) Then
                                FIMANLogging.WriteErrorLog("WARNING", "Automatik_Erkennung", "-> Das folgende Format konnte nicht erkannt werden:" + LStr_Zeile)

                                Hauptprotokoll_anzeigen("Erkennungautomatisch", Protokoll, "->  Ich konnte leider kein Autoformat erkennen.", AgentenSpeakIcons.agsIConAusrufezeichen)
                                Hauptprotokoll_anzeigen("Erkennungautomatisch", Protokoll, "->  Bitte führen Sie einen manuellen Import durch.", AgentenSpeakIcons.agsIConAusrufezeichen)

                                ' The subject carries the program name and the time of the
                                ' failure.
                                Dim Subject = Konstanten.Programmname() + "-Datenimport-Fehler " + Format(Now(), "dd.MM.yyyy  HH:mm")

                                ' Order of the body: explanation, the unrecognised line, the
                                ' converted file name and its length, then a time stamp with
                                ' GStr_Mandant_Name and GStr_BenachtigungsMailtext. Now() is read
                                ' again here, so this time can differ by a minute from the
                                ' subject's.
                                Dim LStr_Fehler_User = "Die Datei konnte nicht importiert werden " + Help.NewLine()
                                LStr_Fehler_User = LStr_Fehler_User + "Zeile :" + LStr_Zeile + Help.NewLine()
                                ' The converted name is reported, so the mail shows the path that
                                ' was opened.
                                LStr_Fehler_User = LStr_Fehler_User + "Datei :" + strImportDateiname + Help.NewLine()
                                ' The length is sent along with the line because the headers are
                                ' matched exactly. Trailing blanks or separators that the text
                                ' does not show still change the length.
                                LStr_Fehler_User = LStr_Fehler_User + "Länge :" + LStr_Zeile.Length.ToString() + Help.NewLine()

                                LStr_Fehler_User = LStr_Fehler_User + Format(Now(), "dd.MM.yyyy HH:mm") + "  " + GStr_Mandant_Name + ":" + GStr_BenachtigungsMailtext

                                ' Sent only for first lines that neither this chain nor
                                ' Automatik_Erkennungsliste_Pruefung recognised.
                                Mail_versenden_allgemein(Subject, LStr_Fehler_User)
                            Else
                                'OK in Automatik_Erkennungsliste_Pruefung erledigt
                            End If

                        End If
                    End If
                Catch ex As Exception
                    ' One handler covers opening, reading, recognition and every importer. An
                    ' exception in an importer ends here after its branch has already written its
                    ' protocol line.
                    Fehler.Anzeige("ERROR", "AUTOMATIK_ERKENNUNG", ex, ex.Message, True, True, False)
                Finally
                    ' On the normal path Datei was already closed after the first line. Closing a
                    ' StreamReader again has no further effect, so this matters only when an
                    ' exception left the reader open.
                    If Datei IsNot Nothing Then
                        Datei.Close()
                    End If
                End Try
            Else
                ' A missing file is only written to the protocol. Unlike an unrecognised format,
                ' it is neither logged nor mailed.
                Hauptprotokoll_anzeigen("Erkennungautomatisch", Protokoll, "Kann Datei '" & MStr_File & "' nicht finden.", AgentenSpeakIcons.agsIConAusrufezeichen)
            End If
        End If
        ' Runs after a completed, failed or aborted import and after a missing file. The exits for
        ' a cancelled dialog and for the currency questions return before OKON and so also before
        ' this call.
        OKOFF()
    End Sub

End Module
