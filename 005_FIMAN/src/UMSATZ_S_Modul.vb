Option Explicit On
Option Strict Off

''' <summary>
''' Layout tables and header fields for the annual VAT return and the advance VAT return, filled
''' from UST_JM.cfg and UST_VA.cfg in the boot path.
''' </summary>
Module UMSATZ_S_Modul
	
	
	''' <summary>
	''' Each table has a Dimensionierung bound and a smaller Max bound. The loaders reset only the
	''' rows from 0 to Max. Rows above Max keep whatever an earlier load left in them.
	''' </summary>
	Public Const CInt_Max_UmsatzSteuer_Jahresmeldung_Dimensionierung As Integer = 150
	Public Const CInt_Max_UmsatzSteuer_Jahresmeldung As Integer = 49
	Public Const CInt_Max_UmsatzSteuer_Voranmeldung_Dimensionierung As Integer = 50
	Public Const CInt_Max_UmsatzSteuer_Voranmeldung As Integer = 36
	
	''' <summary>
	''' One row of the form. It comes from one fixed-width line of the configuration file.
	''' </summary>
	Public Structure UMSATZ_STEUER_ERKLÄRUNG
		Dim TEXT As String
		Dim NUMMER1 As String
		Dim NUMMER2 As String
		Dim Spalte1 As Double
		Dim SPALTE2 As Double
		Dim AUSF As Integer
		Dim EING1 As Boolean
		Dim EING2 As Boolean
		Dim INDEX3 As Integer
        Dim INDEX4 As Integer
		Dim Seite As Integer
		Dim X1_DRUCKER As Double
		Dim X2_DRUCKER As Double
		Dim Y_DRUCKER As Double
		Dim ART As Integer
		Dim SUMME_VON As Integer
		Dim SUMME_BIS As Integer
		Dim X1_BILDSCHIRM As Double
        Dim X2_BILDSCHIRM As Double
		Dim Y_BILDSCHIRM As Double
	End Structure
	
	''' <summary>
	''' VB array bounds are inclusive, so this table has 151 rows (0 to 150) and the advance table
	''' has 51.
	''' </summary>
	Public T_UmsatzSteuer_Jahresmeldung(CInt_Max_UmsatzSteuer_Jahresmeldung_Dimensionierung) As UMSATZ_STEUER_ERKLÄRUNG
    Public T_UmsatzSteuer_Voranmeldung(CInt_Max_UmsatzSteuer_Voranmeldung_Dimensionierung) As UMSATZ_STEUER_ERKLÄRUNG
	
    Public GStr_UmsatzSteuer_Jahresmeldung_Steuernummer As String
    Public GStr_UmsatzSteuer_Jahresmeldung_Finanzamt_Name As String
    Public GStr_UmsatzSteuer_Jahresmeldung_Finanzamt_Straße As String
    Public GStr_UmsatzSteuer_Jahresmeldung_Finanzamt_Ort As String
    Public GStr_UmsatzSteuer_Jahresmeldung_Unternehmen_Name1 As String
    Public GStr_UmsatzSteuer_Jahresmeldung_Unternehmen_Name2 As String
    Public GStr_UmsatzSteuer_Jahresmeldung_Unternehmen_Straße As String
    Public GStr_UmsatzSteuer_Jahresmeldung_Unternehmen_Ort As String
    Public GStr_UmsatzSteuer_Jahresmeldung_Berichtigung As String
    Public GStr_UmsatzSteuer_Jahresmeldung_Euro As String
    Public GStr_UmsatzSteuer_Jahresmeldung_Verrechnung As String
	
    Public GDou_Druck_UST_Jahresmeldung_Rand_links As Double
    Public GDou_Druck_UST_Jahresmeldung_Rand_rechts As Double
    Public GDou_Druck_UST_Jahresmeldung_Rand_oben As Double
    Public GDou_Druck_UST_Jahresmeldung_Rand_unten As Double


    Public GStr_UmsatzSteuer_Voranmeldung_Steuernummer As String
    Public GStr_UmsatzSteuer_Voranmeldung_Finanzamt_Name As String
    Public GStr_UmsatzSteuer_Voranmeldung_Finanzamt_Straße As String
    Public GStr_UmsatzSteuer_Voranmeldung_Finanzamt_Ort As String
    Public GStr_UmsatzSteuer_Voranmeldung_Unternehmen_Name1 As String
    Public GStr_UmsatzSteuer_Voranmeldung_Unternehmen_Name2 As String
    Public GStr_UmsatzSteuer_Voranmeldung_Unternehmen_Straße As String
    Public GStr_UmsatzSteuer_Voranmeldung_Unternehmen_Ort As String
    Public GInt_UmsatzSteuer_Voranmeldung_Monat As Integer
    Public GInt_UmsatzSteuer_Voranmeldung_Quartal As Integer
    Public GStr_UmsatzSteuer_Voranmeldung_Berichtigung As String
    Public GStr_UmsatzSteuer_Voranmeldung_Euro As String
    Public GStr_UmsatzSteuer_Voranmeldung_Verrechnung As String
    Public GStr_UmsatzSteuer_Voranmeldung_Einzugsermächtigung As String
    Public GStr_UmsatzSteuer_Voranmeldung_Helfer1 As String
	Public GStr_UmsatzSteuer_Voranmeldung_Helfer2 As String
    Public GStr_UmsatzSteuer_Voranmeldung_Helfer3 As String
    Public GDou_Druck_UST_Voranmeldung_Rand_links As Double
    Public GDou_Druck_UST_Voranmeldung_Rand_rechts As Double
    Public GDou_Druck_UST_Voranmeldung_Rand_oben As Double
    Public GDou_Druck_UST_Voranmeldung_Rand_unten As Double


    ''' <summary>
    ''' These flags become True only after a loader has run to its end. The missing-file path leaves
    ''' them False.
    ''' </summary>
    Public GBoo_UST_Jahresmeldung_Text_eingelesen As Boolean = False
	Public GBoo_UST_Voranmeldung_Text_eingelesen As Boolean = False
	
	''' <summary>
	''' 101 entries each, indexes 0 to 100.
	''' </summary>
	Public GStr_LandNummer(100) As String
	Public GStr_FaNummer(100) As String
	
    Public Sub Umsatz_Steuer_Beschriftung() ' ist nur für Druck erforderlich
        Dim LStr_Zeile As String
        Dim LInt_Positions_Nummer As Integer
        Dim LInt_Help As Integer
        Dim geöffnet As Integer
        Dim free As Integer
        LInt_Help = 0
        ' Rows not listed in the file keep these defaults, for example printer columns 12 and 16.5
        ' with no text.
        For LInt_Positions_Nummer = 0 To CInt_Max_UmsatzSteuer_Jahresmeldung
            T_UmsatzSteuer_Jahresmeldung(LInt_Positions_Nummer).TEXT = ""
            T_UmsatzSteuer_Jahresmeldung(LInt_Positions_Nummer).EING1 = False
            T_UmsatzSteuer_Jahresmeldung(LInt_Positions_Nummer).EING2 = False
            T_UmsatzSteuer_Jahresmeldung(LInt_Positions_Nummer).ART = 0
            T_UmsatzSteuer_Jahresmeldung(LInt_Positions_Nummer).SUMME_VON = 0
            T_UmsatzSteuer_Jahresmeldung(LInt_Positions_Nummer).SUMME_BIS = 0
            T_UmsatzSteuer_Jahresmeldung(LInt_Positions_Nummer).X1_DRUCKER = 12
            T_UmsatzSteuer_Jahresmeldung(LInt_Positions_Nummer).X2_DRUCKER = 16.5
            T_UmsatzSteuer_Jahresmeldung(LInt_Positions_Nummer).NUMMER1 = ""
            T_UmsatzSteuer_Jahresmeldung(LInt_Positions_Nummer).NUMMER2 = ""
        Next LInt_Positions_Nummer
        ' On a missing file the table keeps the defaults set above, a message is shown and the
        ' flag stays False.
        If Disk_Test2(BootPfad() & "UST_JM.cfg", True) = True Then
            geöffnet = FreeFile()
            FileClose(geöffnet)
            FileOpen(geöffnet, BootPfad() & "UST_JM.cfg", OpenMode.Input, OpenAccess.Read, OpenShare.Default)
            ' The lock on the file is held until the FileClose below.
            FileSystem.Lock(geöffnet)
            LStr_Zeile = LineInput(geöffnet)
            ' The header is tested with >= and not =, so a first line with text after the header
            ' is still accepted. If the test fails, no rows are read, but the flag below is still
            ' set to True.
            If LStr_Zeile >= "Umsatzsteuer-Jahresmeldung-Stammdaten" Then
                Do While EOF(geöffnet) = False
                    LStr_Zeile = LineInput(geöffnet)
                    ' Blank lines are skipped. Every other line must carry a position number in
                    ' columns 1 to 5 between 0 and the Dimensionierung bound, because it indexes
                    ' the array directly. A later line with the same number overwrites the earlier
                    ' one.
                    If Trim(LStr_Zeile) <> "" Then
                        free = ConvertToInteger(Trim(Mid(LStr_Zeile, 1, 5)))
                        ' Mid counts from 1. Each field is followed by one separator column: text
                        ' 7-94, numbers 96-102 and 104-110, columns 112-118 and 120-126, and so on
                        ' up to the screen Y at 261-272. A line shorter than 272 characters yields
                        ' empty strings for the missing fields.
                        T_UmsatzSteuer_Jahresmeldung(free).TEXT = Mid(LStr_Zeile, 7, 88)
                        T_UmsatzSteuer_Jahresmeldung(free).NUMMER1 = Mid(LStr_Zeile, 96, 7)
                        T_UmsatzSteuer_Jahresmeldung(free).NUMMER2 = Mid(LStr_Zeile, 104, 7)
                        ' Val reads only a period as decimal separator, whatever the German locale
                        ' says. The file must hold 16.5, not 16,5.
                        T_UmsatzSteuer_Jahresmeldung(free).Spalte1 = Val(Mid(LStr_Zeile, 112, 7))
                        T_UmsatzSteuer_Jahresmeldung(free).SPALTE2 = Val(Mid(LStr_Zeile, 120, 7))
                        T_UmsatzSteuer_Jahresmeldung(free).AUSF = ConvertToInteger(Mid(LStr_Zeile, 128, 10))
                        LInt_Help = ConvertToInteger(Mid(LStr_Zeile, 139, 8))
                        ' Only the value 1 marks the field as an input. Any other value, or an
                        ' empty one, gives False.
                        If LInt_Help = 1 Then
                            T_UmsatzSteuer_Jahresmeldung(free).EING1 = True
                        Else
                            T_UmsatzSteuer_Jahresmeldung(free).EING1 = False
                        End If
                        LInt_Help = ConvertToInteger(Mid(LStr_Zeile, 148, 8))
                        If LInt_Help = 1 Then
                            T_UmsatzSteuer_Jahresmeldung(free).EING2 = True
                        Else
                            T_UmsatzSteuer_Jahresmeldung(free).EING2 = False
                        End If
                        T_UmsatzSteuer_Jahresmeldung(free).INDEX3 = ConvertToInteger(Mid(LStr_Zeile, 157, 6))                        'is nur für DBF mit TXT
                        T_UmsatzSteuer_Jahresmeldung(free).INDEX4 = ConvertToInteger(Mid(LStr_Zeile, 164, 6))                       'Position der Datei für Listenindex
                        T_UmsatzSteuer_Jahresmeldung(free).Seite = ConvertToInteger(Mid(LStr_Zeile, 171, 5))                      'Seite
                        T_UmsatzSteuer_Jahresmeldung(free).X1_DRUCKER = Val(Mid(LStr_Zeile, 177, 10))
                        T_UmsatzSteuer_Jahresmeldung(free).X2_DRUCKER = Val(Mid(LStr_Zeile, 188, 10))
                        T_UmsatzSteuer_Jahresmeldung(free).Y_DRUCKER = Val(Mid(LStr_Zeile, 199, 9))
                        T_UmsatzSteuer_Jahresmeldung(free).ART = ConvertToInteger(Mid(LStr_Zeile, 209, 3))
                        T_UmsatzSteuer_Jahresmeldung(free).SUMME_VON = ConvertToInteger(Mid(LStr_Zeile, 213, 9))
                        T_UmsatzSteuer_Jahresmeldung(free).SUMME_BIS = ConvertToInteger(Mid(LStr_Zeile, 223, 9))
                        T_UmsatzSteuer_Jahresmeldung(free).X1_BILDSCHIRM = Val(Mid(LStr_Zeile, 233, 13))
                        T_UmsatzSteuer_Jahresmeldung(free).X2_BILDSCHIRM = Val(Mid(LStr_Zeile, 247, 13))
                        T_UmsatzSteuer_Jahresmeldung(free).Y_BILDSCHIRM = Val(Mid(LStr_Zeile, 261, 12))
                    End If
                Loop
            End If
            FileClose(geöffnet)
        Else
            Agenten_Speak("fehlende Datei", "Die Umsatzsteuer-Jahresmeldung-Initialisierungsdatei UST_JM.cfg ist nicht vorhanden !", True, True, 0)
            GBoo_UST_Jahresmeldung_Text_eingelesen = False
            Exit Sub '19/04/06
        End If
        GBoo_UST_Jahresmeldung_Text_eingelesen = True
    End Sub


    ''' <summary>
    ''' Same file layout and rules as the annual loader, applied to UST_VA.cfg and the smaller
    ''' table.
    ''' </summary>
    Public Sub UmsatzSteuerVoranmeldung_Beschriftung()
        Dim LInt_Positions_Nummer As Integer
        Dim LStr_Zeile As String
        Dim LInt_Help As Integer
        Dim geöffnet As Integer
        Dim free As Integer
        LInt_Help = 0
        For LInt_Positions_Nummer = 0 To CInt_Max_UmsatzSteuer_Voranmeldung
            T_UmsatzSteuer_Voranmeldung(LInt_Positions_Nummer).TEXT = ""
            T_UmsatzSteuer_Voranmeldung(LInt_Positions_Nummer).EING1 = False
            T_UmsatzSteuer_Voranmeldung(LInt_Positions_Nummer).EING2 = False
            T_UmsatzSteuer_Voranmeldung(LInt_Positions_Nummer).ART = 0
            T_UmsatzSteuer_Voranmeldung(LInt_Positions_Nummer).SUMME_VON = 0
            T_UmsatzSteuer_Voranmeldung(LInt_Positions_Nummer).SUMME_BIS = 0
            T_UmsatzSteuer_Voranmeldung(LInt_Positions_Nummer).X1_DRUCKER = 12
            T_UmsatzSteuer_Voranmeldung(LInt_Positions_Nummer).X2_DRUCKER = 16.5
            T_UmsatzSteuer_Voranmeldung(LInt_Positions_Nummer).NUMMER1 = ""
            T_UmsatzSteuer_Voranmeldung(LInt_Positions_Nummer).NUMMER2 = ""
        Next LInt_Positions_Nummer
        If Disk_Test2(BootPfad() & "UST_VA.cfg", True) = True Then
            geöffnet = FreeFile()
            FileClose(geöffnet)
            FileOpen(geöffnet, BootPfad() & "UST_VA.cfg", OpenMode.Input, OpenAccess.Read, OpenShare.Default)
            FileSystem.Lock(geöffnet)
            LStr_Zeile = LineInput(geöffnet)
            If LStr_Zeile >= "Umsatzsteuer-Voranmeldung-Stammdaten" Then
                Do While EOF(geöffnet) = False
                    LStr_Zeile = LineInput(geöffnet)
                    If Trim(LStr_Zeile) <> "" Then
                        free = ConvertToInteger(Trim(Mid(LStr_Zeile, 1, 5)))
                        T_UmsatzSteuer_Voranmeldung(free).TEXT = Mid(LStr_Zeile, 7, 88)
                        T_UmsatzSteuer_Voranmeldung(free).NUMMER1 = Mid(LStr_Zeile, 96, 7)
                        T_UmsatzSteuer_Voranmeldung(free).NUMMER2 = Mid(LStr_Zeile, 104, 7)
                        T_UmsatzSteuer_Voranmeldung(free).Spalte1 = Val(Mid(LStr_Zeile, 112, 7))
                        T_UmsatzSteuer_Voranmeldung(free).SPALTE2 = Val(Mid(LStr_Zeile, 120, 7))
                        T_UmsatzSteuer_Voranmeldung(free).AUSF = ConvertToInteger(Mid(LStr_Zeile, 128, 10))
                        LInt_Help = ConvertToInteger(Mid(LStr_Zeile, 139, 8))
                        If LInt_Help = 1 Then
                            T_UmsatzSteuer_Voranmeldung(free).EING1 = True
                        Else
                            T_UmsatzSteuer_Voranmeldung(free).EING1 = False
                        End If
                        LInt_Help = ConvertToInteger(Mid(LStr_Zeile, 148, 8))
                        If LInt_Help = 1 Then
                            T_UmsatzSteuer_Voranmeldung(free).EING2 = True
                        Else
                            T_UmsatzSteuer_Voranmeldung(free).EING2 = False
                        End If
                        T_UmsatzSteuer_Voranmeldung(free).INDEX3 = ConvertToInteger(Mid(LStr_Zeile, 157, 6))                      'is nur für DBF mit TXT
                        T_UmsatzSteuer_Voranmeldung(free).INDEX4 = ConvertToInteger(Mid(LStr_Zeile, 164, 6))                      'Position der Datei für Listenindex
                        T_UmsatzSteuer_Voranmeldung(free).Seite = ConvertToInteger(Mid(LStr_Zeile, 171, 5))                       'Seite
                        T_UmsatzSteuer_Voranmeldung(free).X1_DRUCKER = Val(Mid(LStr_Zeile, 177, 10))
                        T_UmsatzSteuer_Voranmeldung(free).X2_DRUCKER = Val(Mid(LStr_Zeile, 188, 10))
                        T_UmsatzSteuer_Voranmeldung(free).Y_DRUCKER = Val(Mid(LStr_Zeile, 199, 9))
                        T_UmsatzSteuer_Voranmeldung(free).ART = ConvertToInteger(Mid(LStr_Zeile, 209, 3))
                        T_UmsatzSteuer_Voranmeldung(free).SUMME_VON = ConvertToInteger(Mid(LStr_Zeile, 213, 9))
                        T_UmsatzSteuer_Voranmeldung(free).SUMME_BIS = ConvertToInteger(Mid(LStr_Zeile, 223, 9))
                        T_UmsatzSteuer_Voranmeldung(free).X1_BILDSCHIRM = Val(Mid(LStr_Zeile, 233, 13))
                        T_UmsatzSteuer_Voranmeldung(free).X2_BILDSCHIRM = Val(Mid(LStr_Zeile, 247, 13))
                        T_UmsatzSteuer_Voranmeldung(free).Y_BILDSCHIRM = Val(Mid(LStr_Zeile, 261, 12))
                    End If
                Loop
            End If
            FileClose(geöffnet)
        Else
            Agenten_Speak("fehlende Datei", "Die Umsatzsteuer-Voranmeldung-Initialisierungsdatei UST_VA.cfg ist nicht vorhanden !", True, True, 0)
            GBoo_UST_Voranmeldung_Text_eingelesen = False
            Exit Sub '19/04/06
        End If
        ' Only the advance loader clears its header fields. It does so only after a successful
        ' read. The Verrechnung, Einzugsermächtigung and Helfer fields are not reset here.
        GStr_UmsatzSteuer_Voranmeldung_Steuernummer = ""
        GStr_UmsatzSteuer_Voranmeldung_Finanzamt_Name = ""
        GStr_UmsatzSteuer_Voranmeldung_Finanzamt_Straße = ""
        GStr_UmsatzSteuer_Voranmeldung_Finanzamt_Ort = ""
        GStr_UmsatzSteuer_Voranmeldung_Unternehmen_Name1 = ""
        GStr_UmsatzSteuer_Voranmeldung_Unternehmen_Name2 = ""
        GStr_UmsatzSteuer_Voranmeldung_Unternehmen_Straße = ""
        GStr_UmsatzSteuer_Voranmeldung_Unternehmen_Ort = ""
        GInt_UmsatzSteuer_Voranmeldung_Monat = 0
        GInt_UmsatzSteuer_Voranmeldung_Quartal = 0
        GStr_UmsatzSteuer_Voranmeldung_Berichtigung = ""
        ' The Euro field starts as "1" and not empty.
        GStr_UmsatzSteuer_Voranmeldung_Euro = "1"
        GBoo_UST_Voranmeldung_Text_eingelesen = True
    End Sub

    ''' <summary>
    ''' Cases 0 to 6 are placeholders. Only 19 gives a message, and any other value does nothing.
    ''' </summary>
    Public Sub Umsatzsteuer_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl) '06-09-2008
        Select Case LAus_Menue_Nummer
            Case 0
                'Frei
            Case 1
                'Frei
            Case 2
                'Frei
            Case 3
                'Frei
            Case 4
                'Frei
            Case 5
                'Frei
            Case 6
                'Frei
            Case 19
                Noch_Nicht("Hier gibt es keinen Ausdruck")
        End Select
    End Sub

    ''' <summary>
    ''' Same case layout as the annual return handler.
    ''' </summary>
    Public Sub UST_Voranmeldung_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl) '06-09-2008
        Select Case LAus_Menue_Nummer
            Case 0
                'Frei
            Case 1
                'Frei
            Case 2
                'Frei
            Case 3
                'Frei
            Case 4
                'Frei
            Case 5
                'Frei
            Case 6
                'Frei
            Case 19
                Noch_Nicht("Hier gibt es keinen Ausdruck")
        End Select
    End Sub

    ''' <summary>
    ''' All three checks must pass to reach the message. Without the licence flag, or with a code
    ''' number above 10, nothing is shown at all. Only a failed right check for the code's
    ''' STEUERSÄTZE leads to the no-access message.
    ''' </summary>
    Public Sub UmsatzsteuerErklaerung_aufrufen()
        If GBoo_Lizenz_Haushaltsbuch = True Then
            If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then
                If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).STEUERSÄTZE = True Then
                    Noch_Nicht("Umsatzsteuer-Erklärung gibt es noch nicht")
                Else
                    Kein_Zugriff()
                End If
            End If
        End If
    End Sub
End Module
