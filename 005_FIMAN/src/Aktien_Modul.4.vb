Imports FIMAN_Bankleitzahlen
Imports System.Web
Imports System.Data.SqlClient
Imports HBCINet.Bankparam
Imports HBCINet.FinTS
Imports HBCINet.LocalBanks
Imports HBCINet.PinTan
Imports HBCINet.Swift
Imports HBCINet.MT940
Imports System.Security.Cryptography

Partial Module Aktien_Modul
    ''' <summary>
    ''' Returns the closing price of one share, adjusted for splits as requested. Returns 0 when the
    ''' name is blank, no master record is found, or no price row is found, so a 0 result cannot be
    ''' told apart from a stored price of 0. FIMANParameter.GDou_AktienKurs_Datum is set only when a
    ''' price row is found; otherwise it keeps the date from an earlier call.
    ''' </summary>
    Public Function AktienKurse_auslesen_Datum(
                                               ByVal LStr_AKTIENFIRMA As String,
                                               ByVal LLon_AKTIENFIRMA As Long,
                                               ByVal LDou_Datum As Double,
                                               ByVal LBoo_Splitting_berücksichtigen As Boolean,
                                               ByVal LBoo_Währung_berücksichtigen As Boolean,
                                               ByVal LBoo_Warten_zulassen As Boolean,
                                               ByVal LSQLServer As SQLDatenbank) As Double

        Dim lInt_Aktienart As Integer
        Dim lDou_Aktie_Splitting_Factor As Double
        Dim lDou_Kurs_Splitting_Factor As Double
        Dim lDou_Kurs As Double
        Dim lclsAktienKurse As FIMANAktienKurs
        Dim lclsAktienname As FIMANAktienName
        Dim lDou_Aktienkurse As Double = 0
        Dim lBoo_Gefunden As Boolean

        If Helper.Trim(LStr_AKTIENFIRMA) <> "" Then
            ' Waits before the lookup only when the caller allows it.
            If LBoo_Warten_zulassen = True Then HelperModul.Wait(1)

            lclsAktienname = New FIMANAktienName
            lclsAktienname = Aktienname_readAktie(LStr_AKTIENFIRMA, LSQLServer)
            If lclsAktienname IsNot Nothing Then

                lInt_Aktienart = HelperModul.ConvertToInteger(lclsAktienname.AKTIENART)
                lDou_Aktie_Splitting_Factor = lclsAktienname.SPLITTINGFAKTOR
                ' A stored factor of 0 is treated as 1. This keeps the division below from
                ' dividing by zero, and an unset factor leaves the price as stored.
                If lDou_Aktie_Splitting_Factor = 0 Then lDou_Aktie_Splitting_Factor = 1

                lclsAktienKurse = New FIMANAktienKurs
                lBoo_Gefunden = lclsAktienKurse.ReadAktienfirmaIsinWknKuerzel(LStr_AKTIENFIRMA, LLon_AKTIENFIRMA, lclsAktienname.ISIN, lclsAktienname.WKN, lclsAktienname.TICKER, LSQLServer, lclsAktienname.SPLITTINGFAKTOR, lclsAktienname.AKTIENART, FIMANMandant.GMandant)
                If lBoo_Gefunden = True Then
                    lDou_Kurs_Splitting_Factor = lclsAktienKurse.SPLITTINGFAKTOR
                    ' Same rule for the factor on the price row: 0 counts as 1.
                    If lDou_Kurs_Splitting_Factor = 0 Then lDou_Kurs_Splitting_Factor = 1

                    lDou_Kurs = lclsAktienKurse.KursClose

                    If lInt_Aktienart <> 8 Then
                        If LBoo_Splitting_berücksichtigen = True Then
                            If LBoo_Währung_berücksichtigen = True Then
                                ' Example: KursClose 100, row factor 2, master factor 4 gives 100
                                ' * 2 / 4 = 50. A factor of 1 on both sides leaves the price
                                ' unchanged.
                                lDou_Aktienkurse = lDou_Kurs * lDou_Kurs_Splitting_Factor / lDou_Aktie_Splitting_Factor
                            Else
                                lDou_Aktienkurse = lDou_Kurs * lDou_Kurs_Splitting_Factor / lDou_Aktie_Splitting_Factor
                            End If
                        Else
                            If LBoo_Währung_berücksichtigen = True Then
                                lDou_Aktienkurse = lDou_Kurs
                            Else
                                lDou_Aktienkurse = lDou_Kurs
                            End If
                        End If
                    Else
                        ' For Aktienart 8 only the row's factor is applied and the master factor
                        ' is ignored. With KursClose 100 and row factor 2 the result is 200.
                        If LBoo_Splitting_berücksichtigen = True Then
                            lDou_Aktienkurse = lDou_Kurs * lDou_Kurs_Splitting_Factor
                        Else
                            lDou_Aktienkurse = lDou_Kurs
                        End If
                    End If

                    FIMANParameter.GDou_AktienKurs_Datum = lclsAktienKurse.DATUM
                End If
            End If
        End If
        Return lDou_Aktienkurse
    End Function
    ''' <summary>
    ''' Wraps the name in a new price object and picks the search mode from LLon_KursNummer.
    ''' </summary>
    Public Function AktienKurse_auslesen(
                                               ByVal LStr_KursName As String,
                                               ByVal LLon_KursNummer As Long,
                                               ByVal LInt_AnzahlWerte As Integer,
                                               ByVal LBoo_Splitting_berücksichtigen As Boolean,
                                               ByVal LBoo_Währung_berücksichtigen As Boolean,
                                               ByVal LBoo_Warten_zulassen As Boolean,
                                               ByVal LSQLServer As SQLDatenbank) As Double
        Dim lclsAktienKurse As New FIMANAktienKurs
        Dim lSuchmuster As Suchmuster

        lclsAktienKurse.AKTIENFIRMA = LStr_KursName
        ' A positive number selects the search by price number. Zero or a negative number falls
        ' back to an exact name search.
        If LLon_KursNummer > 0 Then
            lSuchmuster = Suchmuster.KURSNUMMER
        Else
            lSuchmuster = Suchmuster.EXACT
        End If

        Return AktienKurse_auslesen(lSuchmuster,
                                lclsAktienKurse,
                                LLon_KursNummer,
                                LInt_AnzahlWerte,
                                LBoo_Splitting_berücksichtigen,
                                LBoo_Währung_berücksichtigen,
                                LBoo_Warten_zulassen,
                                LSQLServer)
    End Function
    ''' <summary>
    ''' Reads prices for the share named in clsAktieKurse.AKTIENFIRMA using the given search mode.
    ''' The split and zero rules are the same as in AktienKurse_auslesen_Datum. clsAktieKurse is
    ''' filled by the reads and keeps the last row found.
    ''' </summary>
    Public Function AktienKurse_auslesen(
                                               ByVal LSuchmuster As Suchmuster,
                                               ByVal clsAktieKurse As FIMANAktienKurs,
                                               ByVal LLon_KursNummer As Long,
                                               ByVal LInt_AnzahlWerte As Integer,
                                               ByVal LBoo_Splitting_berücksichtigen As Boolean,
                                               ByVal LBoo_Währung_berücksichtigen As Boolean,
                                               ByVal LBoo_Warten_zulassen As Boolean,
                                               ByVal LSQLServer As SQLDatenbank) As Double

        Dim lInt_Aktienart As Integer
        Dim lInt_Count As Integer
        Dim lDou_Aktie_Splitting_Factor As Double
        Dim lDou_Kurs_Splitting_Factor As Double = 1
        Dim lDou_Kurs As Double
        Dim lclsAktienname As FIMANAktienName
        Dim lDou_Aktienkurse As Double = 0
        Dim lBoo_Gefunden As Boolean
        Dim lDou_Info As Double

        If Helper.Trim(clsAktieKurse.AKTIENFIRMA) <> "" Then
            If LBoo_Warten_zulassen = True Then HelperModul.Wait(1)

            lclsAktienname = New FIMANAktienName
            lclsAktienname = Aktienname_readAktie(clsAktieKurse.AKTIENFIRMA, LSQLServer)
            If lclsAktienname IsNot Nothing Then
                lInt_Aktienart = HelperModul.ConvertToInteger(lclsAktienname.AKTIENART)
                lDou_Aktie_Splitting_Factor = lclsAktienname.SPLITTINGFAKTOR
                If lDou_Aktie_Splitting_Factor = 0 Then lDou_Aktie_Splitting_Factor = 1

                ' Values above 1 read price rows. 0 and 1 take the value stored on the master
                ' record instead. A negative count matches no branch and returns 0.
                If LInt_AnzahlWerte > 1 Then
                    ' Runs LInt_AnzahlWerte + 1 reads. Each found row overwrites lDou_Aktienkurse,
                    ' so the value from the last successful read is returned.
                    For lInt_Count = 0 To LInt_AnzahlWerte
                        lBoo_Gefunden = False
                        Select Case LSuchmuster
                            Case Suchmuster.EXACT
                                ' Every search mode looks up rows by the name and number from the
                                ' master record, not by the values first placed on clsAktieKurse.
                                lBoo_Gefunden = clsAktieKurse.ReadAktienfirma(lclsAktienname.AKTIE, LSQLServer, lclsAktienname.SPLITTINGFAKTOR, lclsAktienname.AKTIENART, FIMANMandant.GMandant)
                            Case Suchmuster.KURSNUMMER
                                lBoo_Gefunden = clsAktieKurse.ReadAktienfirmaNr(lclsAktienname.AKTIE, lclsAktienname.NR, LSQLServer, lclsAktienname.SPLITTINGFAKTOR, lclsAktienname.AKTIENART, FIMANMandant.GMandant)
                            Case Suchmuster.ISIN_WKN_TICKER_AKTIE
                                lBoo_Gefunden = clsAktieKurse.ReadAktienfirmaIsinWknKuerzel(lclsAktienname.AKTIE, lclsAktienname.NR, lclsAktienname.ISIN, lclsAktienname.WKN, lclsAktienname.TICKER, LSQLServer, lclsAktienname.SPLITTINGFAKTOR, lclsAktienname.AKTIENART, FIMANMandant.GMandant)
                        End Select

                        If lBoo_Gefunden = True Then
                            lDou_Kurs_Splitting_Factor = clsAktieKurse.SPLITTINGFAKTOR
                            If lDou_Kurs_Splitting_Factor = 0 Then lDou_Kurs_Splitting_Factor = 1

                            lDou_Kurs = clsAktieKurse.KursClose

                            If lInt_Aktienart <> 8 Then
                                If LBoo_Splitting_berücksichtigen = True Then
                                    If LBoo_Währung_berücksichtigen = True Then
                                        lDou_Aktienkurse = lDou_Kurs * lDou_Kurs_Splitting_Factor / lDou_Aktie_Splitting_Factor
                                    Else
                                        lDou_Aktienkurse = lDou_Kurs * lDou_Kurs_Splitting_Factor / lDou_Aktie_Splitting_Factor
                                    End If
                                Else
                                    If LBoo_Währung_berücksichtigen = True Then
                                        lDou_Aktienkurse = lDou_Kurs
                                    Else
                                        lDou_Aktienkurse = lDou_Kurs
                                    End If
                                End If
                            Else
                                If LBoo_Splitting_berücksichtigen = True Then
                                    lDou_Aktienkurse = lDou_Kurs * lDou_Kurs_Splitting_Factor
                                Else
                                    lDou_Aktienkurse = lDou_Kurs
                                End If
                            End If
                            ' Only the last pass records the date. If that last read finds
                            ' nothing, the global date keeps whatever value it had before.
                            If lInt_Count = LInt_AnzahlWerte Then
                                FIMANParameter.GDou_AktienKurs_Datum = clsAktieKurse.DATUM
                            End If
                        End If
                    Next
                ElseIf LInt_AnzahlWerte = 0 Then
                    ' The value stored on the master record is used here, and no price row is
                    ' read. lDou_Kurs_Splitting_Factor is not set in this branch, so it keeps its
                    ' initial value.
                    lDou_Info = lclsAktienname.KURSWERT
                    If lInt_Aktienart <> 8 Then
                        If LBoo_Splitting_berücksichtigen = True Then
                            If LBoo_Währung_berücksichtigen = True Then
                                lDou_Aktienkurse = lDou_Info * lDou_Kurs_Splitting_Factor / lDou_Aktie_Splitting_Factor
                            Else
                                lDou_Aktienkurse = lDou_Info * lDou_Kurs_Splitting_Factor / lDou_Aktie_Splitting_Factor
                            End If
                        Else
                            If LBoo_Währung_berücksichtigen = True Then
                                lDou_Aktienkurse = lDou_Info
                            Else
                                lDou_Aktienkurse = lDou_Info
                            End If
                        End If
                    Else
                        If LBoo_Splitting_berücksichtigen = True Then
                            lDou_Aktienkurse = lDou_Info * lDou_Kurs_Splitting_Factor
                        Else
                            lDou_Aktienkurse = lDou_Info
                        End If
                    End If

                    FIMANParameter.GDou_AktienKurs_Datum = lclsAktienname.KURSDATUM
                ElseIf LInt_AnzahlWerte = 1 Then
                    ' Same as the branch for 0, but it takes the second stored value and its date,
                    ' KURSWERT2 and KURSDATUM2.
                    lDou_Info = lclsAktienname.KURSWERT2
                    If lInt_Aktienart <> 8 Then
                        If LBoo_Splitting_berücksichtigen = True Then
                            If LBoo_Währung_berücksichtigen = True Then
                                lDou_Aktienkurse = lDou_Info * lDou_Kurs_Splitting_Factor / lDou_Aktie_Splitting_Factor
                            Else
                                lDou_Aktienkurse = lDou_Info * lDou_Kurs_Splitting_Factor / lDou_Aktie_Splitting_Factor
                            End If
                        Else
                            If LBoo_Währung_berücksichtigen = True Then
                                lDou_Aktienkurse = lDou_Info
                            Else
                                lDou_Aktienkurse = lDou_Info
                            End If
                        End If
                    Else
                        If LBoo_Splitting_berücksichtigen = True Then
                            lDou_Aktienkurse = lDou_Info * lDou_Kurs_Splitting_Factor
                        Else
                            lDou_Aktienkurse = lDou_Info
                        End If
                    End If

                    FIMANParameter.GDou_AktienKurs_Datum = lclsAktienname.KURSDATUM2
                End If

            End If
        End If
        Return lDou_Aktienkurse
    End Function
    Public Function AktienStamm_Kennungen_laden(ByVal LSQLServer As SQLDatenbank) As List(Of FIMANAktienName)
        Dim lListe As New List(Of FIMANAktienName)

        Try
            Info_Zeile("INFO", "laden aller Kursnamen", "", False)

            ' An empty filter loads all share names for the current client.
            lListe = FIMANAktienName.ReadListe("", LSQLServer, FIMANMandant.GMandant)

        Catch ex As Exception
            ' If the read throws, the error is shown and the empty list created above is returned,
            ' never Nothing.
            Fehler.Anzeige("ERROR", "AktienStamm_Kennungen_laden2", ex, ex.Message, True, True, False)
        End Try

        Return lListe
    End Function
    Public Function AktienKategorien_Auswahl(ByVal LStr_Aktiename_Kurse As String,
                                             ByVal LSQLServer As SQLDatenbank) As Boolean
        Dim lBoo_Gefunden As Boolean = False

        Try
            ' Fills the shared GT_AktienKategorien with the category found for this name. The
            ' result is False if nothing is found or the read throws.
            lBoo_Gefunden = GT_AktienKategorien.ReadName(LStr_Aktiename_Kurse, LSQLServer, FIMANMandant.GMandant)

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AktienKategorien_Auswahl2", ex, ex.Message, True, True, False)
        End Try

        Return lBoo_Gefunden
    End Function
    Public Function AktienStamm_Auswahl(ByVal clsAktie As FIMANAktienKurs,
                                        ByVal LSQLServer As SQLDatenbank) As FIMANAktienName
        Dim lclsAktienstamm As New FIMANAktienName

        lclsAktienstamm = Aktienname_readAktie(clsAktie.AKTIENFIRMA, clsAktie.WKN, clsAktie.ISIN, LSQLServer)

        Return lclsAktienstamm
    End Function
    Public Function AktienStamm_Auswahl(ByVal Aktie As KursWert,
                                        ByVal LSQLServer As SQLDatenbank) As FIMANAktienName
        Dim lclsAktienstamm As New FIMANAktienName

        lclsAktienstamm.AKTIE = Aktie.AKTIE
        lclsAktienstamm.NR = Aktie.NR_AKTIE
        lclsAktienstamm.ISIN = Aktie.ISIN
        lclsAktienstamm.WKN = Aktie.WKN
        lclsAktienstamm.TICKER = Aktie.TICKER

        ' The result of ReadNr is ignored. If no record matches NR, the object is still returned
        ' with the identifiers copied from Aktie above.
        If lclsAktienstamm.ReadNr(lclsAktienstamm.NR, LSQLServer, FIMANMandant.GMandant) = False Then
        End If

        Return lclsAktienstamm
    End Function
    ''' <summary>
    ''' Looks up a master record by its exact name. A failed search writes an ERROR info line naming
    ''' the share. An exception is shown through Fehler.Anzeige and does not propagate.
    ''' </summary>
    Public Function Aktienname_readAktie(ByVal LStr_Aktienname As String,
                                         ByVal LSQLServer As SQLDatenbank) As FIMANAktienName
        Dim lclsAktienstamm As New FIMANAktienName

        Try
            If lclsAktienstamm.ReadAktie(LStr_Aktienname, LSQLServer, FIMANMandant.GMandant) = True Then

            Else
                Info_Zeile("ERROR", "Die Suche nach " & LStr_Aktienname & " war nicht erfolgreich", "", False)
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AktienStamm_Auswahl2", ex, ex.Message, True, True, False)
        End Try

        If IsNothing(lclsAktienstamm) = False Then
            If IsNothing(lclsAktienstamm.AKTIE) OrElse Helper.Trim(lclsAktienstamm.AKTIE) = "" Then
                lclsAktienstamm = Nothing
            End If
        End If
        Return lclsAktienstamm
    End Function
    ''' <summary>
    ''' Looks up a master record by name, WKN and ISIN together. Failures are reported the same way
    ''' as in the lookup by name alone.
    ''' </summary>
    Public Function Aktienname_readAktie(ByVal LStr_Aktienname As String,
                                         ByVal LStr_WKN As String,
                                         ByVal LStr_ISIN As String,
                                         ByVal LSQLServer As SQLDatenbank) As FIMANAktienName
        Dim lclsAktienstamm As New FIMANAktienName

        Try
            If lclsAktienstamm.ReadAktieWknIsin(LStr_Aktienname, LStr_WKN, LStr_ISIN, LSQLServer, FIMANMandant.GMandant) = True Then

            Else
                Info_Zeile("ERROR", "Die Suche nach " & LStr_Aktienname & " war nicht erfolgreich", "", False)
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AktienStamm_Auswahl2", ex, ex.Message, True, True, False)
        End Try

        If IsNothing(lclsAktienstamm) = False Then
            If IsNothing(lclsAktienstamm.AKTIE) OrElse Helper.Trim(lclsAktienstamm.AKTIE) = "" Then
                lclsAktienstamm = Nothing
            End If
        End If
        Return lclsAktienstamm
    End Function
    Public Function Aktienname_readAktieISIN(ByVal LStr_Aktienname As String,
                                         ByVal LStr_ISIN As String,
                                         ByVal LSQLServer As SQLDatenbank) As FIMANAktienName
        Dim lclsAktienstamm As New FIMANAktienName

        Try
            If lclsAktienstamm.ReadAktieIsin(LStr_Aktienname, LStr_ISIN, LSQLServer, FIMANMandant.GMandant) = True Then

            Else
                Info_Zeile("ERROR", "Die Suche nach " & LStr_Aktienname & " war nicht erfolgreich", "", False)
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AktienStamm_Auswahl2", ex, ex.Message, True, True, False)
        End Try

        If IsNothing(lclsAktienstamm) = False Then
            If IsNothing(lclsAktienstamm.AKTIE) OrElse Helper.Trim(lclsAktienstamm.AKTIE) = "" Then
                lclsAktienstamm = Nothing
            End If
        End If
        Return lclsAktienstamm
    End Function
    Public Function Aktienname_readAktieWKN(ByVal LStr_Aktienname As String,
                                         ByVal LStr_WKN As String,
                                         ByVal LSQLServer As SQLDatenbank) As FIMANAktienName
        Dim lclsAktienstamm As New FIMANAktienName

        Try
            If lclsAktienstamm.ReadAktieWKN(LStr_Aktienname, LStr_WKN, LSQLServer, FIMANMandant.GMandant) = True Then

            Else
                Info_Zeile("ERROR", "Die Suche nach " & LStr_Aktienname & " war nicht erfolgreich", "", False)
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AktienStamm_Auswahl2", ex, ex.Message, True, True, False)
        End Try

        If IsNothing(lclsAktienstamm) = False Then
            If IsNothing(lclsAktienstamm.AKTIE) OrElse Helper.Trim(lclsAktienstamm.AKTIE) = "" Then
                lclsAktienstamm = Nothing
            End If
        End If
        Return lclsAktienstamm
    End Function
    ''' <summary>
    ''' Unlike the lookups by name, these lookups write no info line when nothing is found. The
    ''' search text returns Nothing when no security was read (AKTIE Nothing) or its name is blank,
    ''' as its callers test.
    ''' </summary>
    Public Function Aktienname_readSuchtext(ByVal LStr_Suchname As String,
                                ByVal LSQLServer As SQLDatenbank) As FIMANAktienName
        Dim lclsAktienstamm As New FIMANAktienName

        Try
            If lclsAktienstamm.ReadSuchtext(LStr_Suchname, LSQLServer, FIMANMandant.GMandant) = True Then

            Else
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AktienStamm_Auswahl2", ex, ex.Message, True, True, False)
        End Try

        If IsNothing(lclsAktienstamm) = True Then
        Else
            If IsNothing(lclsAktienstamm.AKTIE) Then
                lclsAktienstamm = Nothing
            Else
                If Helper.Trim(lclsAktienstamm.AKTIE) = "" Then
                    lclsAktienstamm = Nothing
                End If
            End If
        End If
        Return lclsAktienstamm
    End Function
    Public Function Aktienname_readISIN(ByVal LStr_ISIN As String,
                                ByVal LSQLServer As SQLDatenbank) As FIMANAktienName
        Dim lclsAktienstamm As New FIMANAktienName

        Try
            If lclsAktienstamm.ReadISIN(LStr_ISIN, LSQLServer, FIMANMandant.GMandant) = True Then

            Else
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AktienStamm_Auswahl2", ex, ex.Message, True, True, False)
        End Try

        If IsNothing(lclsAktienstamm) = True Then
        Else
            If IsNothing(lclsAktienstamm.AKTIE) Then
            Else
                If Helper.Trim(lclsAktienstamm.AKTIE) = "" Then
                    lclsAktienstamm = Nothing
                End If
            End If
        End If
        Return lclsAktienstamm
    End Function
    Public Function Aktienname_readWKN(ByVal LStr_WKN As String,
                                ByVal LSQLServer As SQLDatenbank) As FIMANAktienName
        Dim lclsAktienstamm As New FIMANAktienName

        Try
            If lclsAktienstamm.ReadWKN(LStr_WKN, LSQLServer, FIMANMandant.GMandant) = True Then

            Else
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AktienStamm_Auswahl2", ex, ex.Message, True, True, False)
        End Try

        If IsNothing(lclsAktienstamm) = True Then
        Else
            If IsNothing(lclsAktienstamm.AKTIE) Then
                lclsAktienstamm = Nothing
            Else
                If Helper.Trim(lclsAktienstamm.AKTIE) = "" Then
                    lclsAktienstamm = Nothing
                End If
            End If
        End If
        Return lclsAktienstamm
    End Function
    Public Function Aktienname_readKENNNR(ByVal LStr_Suchname As String,
                                              ByVal LSQLServer As SQLDatenbank) As FIMANAktienName
        Dim lclsAktienstamm As New FIMANAktienName

        Try
            If lclsAktienstamm.ReadKENNNR(LStr_Suchname, LSQLServer, FIMANMandant.GMandant) = True Then

            Else
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AktienStamm_Auswahl2", ex, ex.Message, True, True, False)
        End Try

        If IsNothing(lclsAktienstamm) = True Then
        Else
            If IsNothing(lclsAktienstamm.AKTIE) Then
            Else
                If Helper.Trim(lclsAktienstamm.AKTIE) = "" Then
                    lclsAktienstamm = Nothing
                End If
            End If
        End If
        Return lclsAktienstamm
    End Function
    ''' <summary>
    ''' Finds a master record by source database and the content stored for it. The blank-name rule
    ''' is the same as in the lookups above.
    ''' </summary>
    Public Function Aktienname_readQUELLDB(ByVal LStr_Quell_DB As String,
                                        ByVal LStr_Quell_DB_Inhalt As String,
                                         ByVal LSQLServer As SQLDatenbank) As FIMANAktienName
        Dim lclsAktienstamm As New FIMANAktienName

        Try
            If lclsAktienstamm.readQuellDB(LStr_Quell_DB, LStr_Quell_DB_Inhalt, LSQLServer, FIMANMandant.GMandant) = True Then

            Else
            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AktienStamm_Auswahl2", ex, ex.Message, True, True, False)
        End Try

        If IsNothing(lclsAktienstamm) = True Then
        Else
            If IsNothing(lclsAktienstamm.AKTIE) Then
            Else
                If Helper.Trim(lclsAktienstamm.AKTIE) = "" Then
                    lclsAktienstamm = Nothing
                End If
            End If
        End If
        Return lclsAktienstamm
    End Function
    ''' <summary>
    ''' Prepares GT_AktienInfo_Daten for saving. The share name is trimmed and cut to 40 characters.
    ''' In VB, a comparison with vbNullString is also true for "", so any Info or Ersatz field that
    ''' is Nothing ends up as "".
    ''' </summary>
    Public Sub AktienInfo_pruefen()
        GT_AktienInfo_Daten.Aktienfirma = HelperModul.LeftS(Helper.Trim(GT_AktienInfo_Daten.Aktienfirma), 40)
        If GT_AktienInfo_Daten.Info = vbNullString Then
            GT_AktienInfo_Daten.Info = ""
        End If
        If GT_AktienInfo_Daten.Ersatz1 = vbNullString Then
            GT_AktienInfo_Daten.Ersatz1 = ""
        End If
        If GT_AktienInfo_Daten.Ersatz2 = vbNullString Then
            GT_AktienInfo_Daten.Ersatz2 = ""
        End If
    End Sub
    ''' <summary>
    ''' Same preparation for GT_AktienKGV_Daten. The name is trimmed and cut to 40 characters, and
    ''' each listed text field is changed from Nothing to "".
    ''' </summary>
    Public Sub AktienKGV_pruefen()
        GT_AktienKGV_Daten.AKTIENFIRMA = HelperModul.LeftS(Helper.Trim(GT_AktienKGV_Daten.AKTIENFIRMA), 40)
        If GT_AktienKGV_Daten.ZEITRAUM = vbNullString Then
            GT_AktienKGV_Daten.ZEITRAUM = ""
        End If
        If GT_AktienKGV_Daten.RESERVE3 = vbNullString Then
            GT_AktienKGV_Daten.RESERVE3 = ""
        End If
        If GT_AktienKGV_Daten.RESERVE4 = vbNullString Then
            GT_AktienKGV_Daten.RESERVE4 = ""
        End If
        If GT_AktienKGV_Daten.INFOS = vbNullString Then
            GT_AktienKGV_Daten.INFOS = ""
        End If
        If GT_AktienKGV_Daten.WKN = vbNullString Then
            GT_AktienKGV_Daten.WKN = ""
        End If
        If GT_AktienKGV_Daten.KUERZEL = vbNullString Then
            GT_AktienKGV_Daten.KUERZEL = ""
        End If
        If GT_AktienKGV_Daten.ISIN = vbNullString Then
            GT_AktienKGV_Daten.ISIN = ""
        End If
        If GT_AktienKGV_Daten.PROVIDER = vbNullString Then
            GT_AktienKGV_Daten.PROVIDER = ""
        End If
    End Sub
    ''' <summary>
    ''' Saves GT_AktienInfo_Daten as it stands, because AktienInfo_pruefen is not called here. An
    ''' empty info line is written after the save.
    ''' </summary>
    Public Function AktienNotizen_aendern(ByVal LSQLServer As SQLDatenbank) As Boolean
        Dim lBoo_OK As Boolean

        lBoo_OK = GT_AktienInfo_Daten.Change(LSQLServer, FIMANMandant.GMandant)
        Info_Zeile("", "", "", False)

        Return lBoo_OK
    End Function
    Public Function AktienKGV_aendern(ByVal LSQLServer As SQLDatenbank) As Boolean
        Dim lBoo_OK As Boolean

        ' The fields are checked before change is called, so the trimmed values are the ones that
        ' get saved.
        AktienKGV_pruefen()
        lBoo_OK = GT_AktienKGV_Daten.change(LSQLServer, FIMANMandant.GMandant)
        Info_Zeile("", "", "", False)

        Return lBoo_OK
    End Function
    ''' <summary>
    ''' Updates one column, chosen by name, on the record with LAktienName.NR. Empty content returns
    ''' False and nothing is written. An exception is shown and False is returned.
    ''' </summary>
    Public Function AktienStamm_aendern_nachFelder(ByVal LAktienName As FIMANAktienName,
                                                   ByVal LStr_SpaltenName As String,
                                                   ByVal LStr_SpaltenInhalt As String,
                                                   ByVal LInt_SpaltenLaenge As Integer,
                                                   ByVal LSQLServer As SQLDatenbank) As Boolean
        Dim lboo_OK As Boolean = False
        Try
            If LStr_SpaltenInhalt <> "" Then
                lboo_OK = LAktienName.ChangeSpaltenname(LStr_SpaltenName, LStr_SpaltenInhalt, LAktienName.NR, LSQLServer, FIMANMandant.GMandant)
            Else
                lboo_OK = False
            End If

            Info_Zeile("", "", "", False)

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AktienStamm_aendern_nachFelder2", ex, ex.Message, True, True, False)
            lboo_OK = False
        End Try

        Return lboo_OK

    End Function
    Public Function AktienStamm_aendern(ByVal AktienName As FIMANAktienName,
                                            ByVal LSQLServer As SQLDatenbank) As Boolean
        Dim LBoo_OK As Boolean

        ' The object returned by AktienStamm_pruefen is the one that gets saved, so the
        ' reassignment must stay ahead of ChangeAktie.
        AktienName = AktienStamm_pruefen(AktienName)

        LBoo_OK = AktienName.ChangeAktie(LSQLServer, FIMANMandant.GMandant)
        Info_Zeile("", "", "", False)

        Return LBoo_OK
    End Function
    Public Function AktienVerknuepfungen_aendern(ByVal Verknuepfung As FIMANAktienVerknuepfungen,
                                        ByVal LSQLServer As SQLDatenbank) As Boolean
        Dim LBoo_OK As Boolean

        ' The fields are length-checked before the save, so ChangeVerknuepfung receives the
        ' limited values.
        Verknuepfung = AktienVerknuepfungen_pruefen(Verknuepfung)

        LBoo_OK = Verknuepfung.ChangeVerknuepfung(LSQLServer, FIMANMandant.GMandant)
        Info_Zeile("", "", "", False)

        Return LBoo_OK
    End Function
    ''' <summary>
    ''' Limits each link field to its length: remarks 255, names 240, ISIN, WKN and ticker 40, and
    ''' UID 50. If a check throws, the fields after it stay unchecked and the object is returned
    ''' partly checked.
    ''' </summary>
    Public Function AktienVerknuepfungen_pruefen(ByVal Verknuepfung As FIMANAktienVerknuepfungen) As FIMANAktienVerknuepfungen

        Try
            Verknuepfung.Bemerkungen = FIMANDatenbank.LaengenPrüfung(Verknuepfung.Bemerkungen, 255)
            Verknuepfung.HAUPT_ISIN = FIMANDatenbank.LaengenPrüfung(Verknuepfung.HAUPT_ISIN, 40)
            Verknuepfung.HAUPT_NAME = FIMANDatenbank.LaengenPrüfung(Verknuepfung.HAUPT_NAME, 240)
            Verknuepfung.HAUPT_TICKER = FIMANDatenbank.LaengenPrüfung(Verknuepfung.HAUPT_TICKER, 40)
            Verknuepfung.HAUPT_WKN = FIMANDatenbank.LaengenPrüfung(Verknuepfung.HAUPT_WKN, 40)
            Verknuepfung.TOCHTER_ISIN = FIMANDatenbank.LaengenPrüfung(Verknuepfung.TOCHTER_ISIN, 40)
            Verknuepfung.TOCHTER_NAME = FIMANDatenbank.LaengenPrüfung(Verknuepfung.TOCHTER_NAME, 240)
            Verknuepfung.TOCHTER_TICKER = FIMANDatenbank.LaengenPrüfung(Verknuepfung.TOCHTER_TICKER, 40)
            Verknuepfung.TOCHTER_WKN = FIMANDatenbank.LaengenPrüfung(Verknuepfung.TOCHTER_WKN, 40)
            Verknuepfung.UID = FIMANDatenbank.LaengenPrüfung(Verknuepfung.UID, 50)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AktienVerknuepfung_pruefen", ex, ex.Message, True, True, False)
        End Try
        Return Verknuepfung
    End Function
    Public Sub VerknuepfungenOnline_aendern(ByVal webBrowser1 As System.Windows.Forms.WebBrowser,
                                       ByVal Verknuepfung As FIMANAktienVerknuepfungen)
        FIBU_Global.Noch_Nicht_Planung("VerknuepfungenOnline_aendern geht noch nicht")
    End Sub

    Public Function AktienDividende_aendern(ByVal Dividende As FIMANAktienDividende,
                                            ByVal LSQLServer As SQLDatenbank) As Boolean
        Dim LBoo_OK As Boolean = False

        ' The fields are length-checked before ChangeDividende is called, so the saved record
        ' keeps within the limits below.
        Dividende = AktienDividende_pruefen(Dividende)

        LBoo_OK = Dividende.ChangeDividende(LSQLServer, FIMANMandant.GMandant)
        Info_Zeile("", "", "", False)

        Return LBoo_OK
    End Function
    Public Function Wiki_aendern(ByVal Wiki As FIMANWiki,
                                            ByVal LSQLServer As SQLDatenbank) As Boolean
        Dim LBoo_OK As Boolean = False

        ' The object returned by Wiki_pruefen is the one that gets saved.
        Wiki = Wiki_pruefen(Wiki)

        LBoo_OK = Wiki.ChangeWiki(LSQLServer, FIMANMandant.GMandant)
        Info_Zeile("", "", "", False)

        Return LBoo_OK
    End Function
    ''' <summary>
    ''' Limits for the dividend fields. Most text fields are limited to 250, the link to 255, the
    ''' UID to 50 and the currency to 3. If a check throws, the fields after it stay unchecked.
    ''' </summary>
    Public Function AktienDividende_pruefen(ByVal Dividende As FIMANAktienDividende) As FIMANAktienDividende

        Try
            Dividende.AktienFirma = FIMANDatenbank.LaengenPrüfung(Dividende.AktienFirma, 250)
            Dividende.Info = FIMANDatenbank.LaengenPrüfung(Dividende.Info, 250)
            Dividende.ISIN = FIMANDatenbank.LaengenPrüfung(Dividende.ISIN, 250)
            Dividende.WKN = FIMANDatenbank.LaengenPrüfung(Dividende.WKN, 250)
            Dividende.TICKER = FIMANDatenbank.LaengenPrüfung(Dividende.TICKER, 250)
            Dividende.Waehrung = FIMANDatenbank.LaengenPrüfung(Dividende.Waehrung, 3)
            Dividende.PROVIDER = FIMANDatenbank.LaengenPrüfung(Dividende.PROVIDER, 250)
            Dividende.Link = FIMANDatenbank.LaengenPrüfung(Dividende.Link, 255)
            Dividende.UID = FIMANDatenbank.LaengenPrüfung(Dividende.UID, 50)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AktienDividende_pruefen", ex, ex.Message, True, True, False)
        End Try
        Return Dividende
    End Function
    ''' <summary>
    ''' Limits for a wiki entry: the description and source 255, the text 50000, the category 40 and
    ''' the UID 50. An exception leaves the fields after it unchecked.
    ''' </summary>
    Public Function Wiki_pruefen(ByVal Wiki As FIMANWiki) As FIMANWiki

        Try
            Wiki.Bezeichnung = FIMANDatenbank.LaengenPrüfung(Wiki.Bezeichnung, 255)
            Wiki.Info = FIMANDatenbank.LaengenPrüfung(Wiki.Info, 50000)
            Wiki.Kategorie = FIMANDatenbank.LaengenPrüfung(Wiki.Kategorie, 40)
            Wiki.Quelle = FIMANDatenbank.LaengenPrüfung(Wiki.Quelle, 255)
            Wiki.UID = FIMANDatenbank.LaengenPrüfung(Wiki.UID, 50)
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "AktienDividende_pruefen", ex, ex.Message, True, True, False)
        End Try
        Return Wiki
    End Function
End Module
