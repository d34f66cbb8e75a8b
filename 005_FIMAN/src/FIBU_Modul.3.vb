Partial Module FIBU_Modul


#Region "Module-Variables"

#End Region


#Region "Read/Write Vorlage KOntenplan->Datenbank"

    ''' <summary>
    ''' Datenübernahme aus dem Kontenplan in die Datenbank
    ''' </summary>
    Public Sub KontenplanDatenbank_ausVorlage_uebernehmen(LInt_Zeile As Integer, LInt_Klasse As Integer)
        ' Both arrays must be dimensioned to cover (LInt_Zeile, LInt_Klasse), and that index pair
        ' must address the same account in each. Fields are assigned one by one, so a failure
        ' midway leaves the row partly overwritten. The error is shown and not rethrown, so the
        ' caller cannot tell that the copy stopped.
        Try
            KontoDB(LInt_Zeile, LInt_Klasse).Nummer = KontenPlan(LInt_Zeile, LInt_Klasse).Nummer
            KontoDB(LInt_Zeile, LInt_Klasse).Kurzzeichen = KontenPlan(LInt_Zeile, LInt_Klasse).Kurzzeichen
            KontoDB(LInt_Zeile, LInt_Klasse).Namen1 = KontenPlan(LInt_Zeile, LInt_Klasse).Namen1
            KontoDB(LInt_Zeile, LInt_Klasse).Namen2 = KontenPlan(LInt_Zeile, LInt_Klasse).Namen2
            KontoDB(LInt_Zeile, LInt_Klasse).Namen3 = KontenPlan(LInt_Zeile, LInt_Klasse).Namen3
            KontoDB(LInt_Zeile, LInt_Klasse).Namen4 = KontenPlan(LInt_Zeile, LInt_Klasse).Namen4
            KontoDB(LInt_Zeile, LInt_Klasse).Namen5 = KontenPlan(LInt_Zeile, LInt_Klasse).Namen5
            KontoDB(LInt_Zeile, LInt_Klasse).Namen6 = KontenPlan(LInt_Zeile, LInt_Klasse).Namen6
            KontoDB(LInt_Zeile, LInt_Klasse).Unterkonto = KontenPlan(LInt_Zeile, LInt_Klasse).Unterkonto
            ' The creation stamp is the moment of copying, not the template's own value, so
            ' copying the same row twice gives two different stamps.
            KontoDB(LInt_Zeile, LInt_Klasse).Anlegen = Now
            KontoDB(LInt_Zeile, LInt_Klasse).Klasse = KontenPlan(LInt_Zeile, LInt_Klasse).Klasse
            KontoDB(LInt_Zeile, LInt_Klasse).Konto_belegt = KontenPlan(LInt_Zeile, LInt_Klasse).Konto_belegt

            KontoDB(LInt_Zeile, LInt_Klasse).Kontenart_Gliederung_einfach = KontenPlan(LInt_Zeile, LInt_Klasse).Kontenart_Gliederung_einfach
            KontoDB(LInt_Zeile, LInt_Klasse).Steuerkennung = KontenPlan(LInt_Zeile, LInt_Klasse).Steuerkennung
            KontoDB(LInt_Zeile, LInt_Klasse).Kontenart_Gliederung_komplex = KontenPlan(LInt_Zeile, LInt_Klasse).Kontenart_Gliederung_komplex
            KontoDB(LInt_Zeile, LInt_Klasse).Erloesberichtigung = KontenPlan(LInt_Zeile, LInt_Klasse).Erloesberichtigung

            KontoDB(LInt_Zeile, LInt_Klasse).SKONTO = KontenPlan(LInt_Zeile, LInt_Klasse).SKONTO
            KontoDB(LInt_Zeile, LInt_Klasse).INDEX1 = KontenPlan(LInt_Zeile, LInt_Klasse).INDEX1
            KontoDB(LInt_Zeile, LInt_Klasse).INDEX2 = KontenPlan(LInt_Zeile, LInt_Klasse).INDEX2
            KontoDB(LInt_Zeile, LInt_Klasse).INDEX5 = KontenPlan(LInt_Zeile, LInt_Klasse).INDEX5

            KontoDB(LInt_Zeile, LInt_Klasse).UST_Voranmeldung_Spalte = KontenPlan(LInt_Zeile, LInt_Klasse).UST_Voranmeldung_Spalte
            KontoDB(LInt_Zeile, LInt_Klasse).UST_Voranmeldung_Kennung = KontenPlan(LInt_Zeile, LInt_Klasse).UST_Voranmeldung_Kennung
            KontoDB(LInt_Zeile, LInt_Klasse).UST_Jahresmeldung_Spalte = KontenPlan(LInt_Zeile, LInt_Klasse).UST_Jahresmeldung_Spalte
            KontoDB(LInt_Zeile, LInt_Klasse).UST_Jahresmeldung_Kennung = KontenPlan(LInt_Zeile, LInt_Klasse).UST_Jahresmeldung_Kennung
            KontoDB(LInt_Zeile, LInt_Klasse).Pos_Gliederung = KontenPlan(LInt_Zeile, LInt_Klasse).Pos_Gliederung
            ' The address link is reset to 0 because a template row carries no address; the
            ' reverse copy likewise blanks Adresse.
            KontoDB(LInt_Zeile, LInt_Klasse).ad_ID = 0
            KontoDB(LInt_Zeile, LInt_Klasse).Reserve1 = KontenPlan(LInt_Zeile, LInt_Klasse).Reserve1
            KontoDB(LInt_Zeile, LInt_Klasse).Reserve2 = KontenPlan(LInt_Zeile, LInt_Klasse).Reserve2

            KontoDB(LInt_Zeile, LInt_Klasse).Online = KontenPlan(LInt_Zeile, LInt_Klasse).Online
            KontoDB(LInt_Zeile, LInt_Klasse).Bank = KontenPlan(LInt_Zeile, LInt_Klasse).Bank
            KontoDB(LInt_Zeile, LInt_Klasse).BLZ = KontenPlan(LInt_Zeile, LInt_Klasse).BLZ
            KontoDB(LInt_Zeile, LInt_Klasse).IBAN = KontenPlan(LInt_Zeile, LInt_Klasse).IBAN
            KontoDB(LInt_Zeile, LInt_Klasse).BIC = KontenPlan(LInt_Zeile, LInt_Klasse).BIC
            KontoDB(LInt_Zeile, LInt_Klasse).Kontonummer = KontenPlan(LInt_Zeile, LInt_Klasse).Kontonummer

            ' The banking login fields, including the Kennwort entries, are carried over as they
            ' are, so a copied row holds the same login data as its source.
            KontoDB(LInt_Zeile, LInt_Klasse).BankingPinTan = KontenPlan(LInt_Zeile, LInt_Klasse).BankingPinTan
            KontoDB(LInt_Zeile, LInt_Klasse).BankingPinTan_Text = KontenPlan(LInt_Zeile, LInt_Klasse).BankingPinTan_Text
            KontoDB(LInt_Zeile, LInt_Klasse).BankingPinTan_User = KontenPlan(LInt_Zeile, LInt_Klasse).BankingPinTan_User
            KontoDB(LInt_Zeile, LInt_Klasse).Kennwort = KontenPlan(LInt_Zeile, LInt_Klasse).Kennwort
            KontoDB(LInt_Zeile, LInt_Klasse).BankingHBCI = KontenPlan(LInt_Zeile, LInt_Klasse).BankingHBCI
            KontoDB(LInt_Zeile, LInt_Klasse).BankingHBCI_Text = KontenPlan(LInt_Zeile, LInt_Klasse).BankingHBCI_Text
            KontoDB(LInt_Zeile, LInt_Klasse).BankingHBCI_User = KontenPlan(LInt_Zeile, LInt_Klasse).BankingHBCI_User
            KontoDB(LInt_Zeile, LInt_Klasse).BankingHBCI_Kennwort = KontenPlan(LInt_Zeile, LInt_Klasse).BankingHBCI_Kennwort
            KontoDB(LInt_Zeile, LInt_Klasse).BankingDTA = KontenPlan(LInt_Zeile, LInt_Klasse).BankingDTA
            KontoDB(LInt_Zeile, LInt_Klasse).BankingDTA_Text = KontenPlan(LInt_Zeile, LInt_Klasse).BankingDTA_Text
            KontoDB(LInt_Zeile, LInt_Klasse).BankingDTA_User = KontenPlan(LInt_Zeile, LInt_Klasse).BankingDTA_User
            KontoDB(LInt_Zeile, LInt_Klasse).BankingDTA_Kennwort = KontenPlan(LInt_Zeile, LInt_Klasse).BankingDTA_Kennwort

            'FIMAN 13.8.1 Neues Bankingverfahren nach dem letzten BAnkenfeature
            KontoDB(LInt_Zeile, LInt_Klasse).Kennung4 = KontenPlan(LInt_Zeile, LInt_Klasse).Kennung4
            KontoDB(LInt_Zeile, LInt_Klasse).Kennung4_Text = KontenPlan(LInt_Zeile, LInt_Klasse).Kennung4_Text
            KontoDB(LInt_Zeile, LInt_Klasse).Kennung4_User = KontenPlan(LInt_Zeile, LInt_Klasse).Kennung4_User
            KontoDB(LInt_Zeile, LInt_Klasse).Kennung4_Kennwort = KontenPlan(LInt_Zeile, LInt_Klasse).Kennung4_Kennwort

            KontoDB(LInt_Zeile, LInt_Klasse).Sparkonto = KontenPlan(LInt_Zeile, LInt_Klasse).Sparkonto
            KontoDB(LInt_Zeile, LInt_Klasse).KontoSperre = KontenPlan(LInt_Zeile, LInt_Klasse).KontoSperre

            ' >>>> Anfangsbestände immer = 0 da Daten AUS  dem Vorlagekontenplan kommen

            KontoDB(LInt_Zeile, LInt_Klasse).Summe_Soll = 0
            KontoDB(LInt_Zeile, LInt_Klasse).Summe_Haben = 0

        Catch ex As Exception
            ' The method name is passed so the report shows which copy direction failed.
            Fehler.Anzeige("ERROR", "KontenplanDatenbank_ausVorlage_uebernehmen", ex, ex.Message, True, True, False)

        End Try
    End Sub


    ''' <summary>
    ''' Einlesen Kontenplan aus Vorlage 
    ''' </summary>
    Public Sub KontenplanVorlage_ausDatenbank_uebernehmen(LInt_Zeile As Integer, LInt_Klasse As Integer)
        ' Summe_Soll, Summe_Haben and ad_ID are not copied back, so the template row keeps
        ' whatever it held for them. Every other field mirrors the forward copy, and both lists
        ' must change together when a field is added.
        Try

            KontenPlan(LInt_Zeile, LInt_Klasse).Nummer = KontoDB(LInt_Zeile, LInt_Klasse).Nummer
            KontenPlan(LInt_Zeile, LInt_Klasse).Kurzzeichen = KontoDB(LInt_Zeile, LInt_Klasse).Kurzzeichen
            KontenPlan(LInt_Zeile, LInt_Klasse).Namen1 = KontoDB(LInt_Zeile, LInt_Klasse).Namen1
            KontenPlan(LInt_Zeile, LInt_Klasse).Namen2 = KontoDB(LInt_Zeile, LInt_Klasse).Namen2
            KontenPlan(LInt_Zeile, LInt_Klasse).Namen3 = KontoDB(LInt_Zeile, LInt_Klasse).Namen3
            KontenPlan(LInt_Zeile, LInt_Klasse).Namen4 = KontoDB(LInt_Zeile, LInt_Klasse).Namen4
            KontenPlan(LInt_Zeile, LInt_Klasse).Namen5 = KontoDB(LInt_Zeile, LInt_Klasse).Namen5
            KontenPlan(LInt_Zeile, LInt_Klasse).Namen6 = KontoDB(LInt_Zeile, LInt_Klasse).Namen6
            KontenPlan(LInt_Zeile, LInt_Klasse).Unterkonto = KontoDB(LInt_Zeile, LInt_Klasse).Unterkonto
            ' Taking only the date part drops the time of day, so a stamp taken at 14:35 comes
            ' back as 00:00 of the same day, independent of the current culture.
            KontenPlan(LInt_Zeile, LInt_Klasse).Anlegen = KontoDB(LInt_Zeile, LInt_Klasse).Anlegen.Date
            KontenPlan(LInt_Zeile, LInt_Klasse).Klasse = KontoDB(LInt_Zeile, LInt_Klasse).Klasse
            KontenPlan(LInt_Zeile, LInt_Klasse).Konto_belegt = KontoDB(LInt_Zeile, LInt_Klasse).Konto_belegt

            KontenPlan(LInt_Zeile, LInt_Klasse).Kontenart_Gliederung_einfach = KontoDB(LInt_Zeile, LInt_Klasse).Kontenart_Gliederung_einfach
            KontenPlan(LInt_Zeile, LInt_Klasse).Steuerkennung = KontoDB(LInt_Zeile, LInt_Klasse).Steuerkennung
            KontenPlan(LInt_Zeile, LInt_Klasse).Kontenart_Gliederung_komplex = KontoDB(LInt_Zeile, LInt_Klasse).Kontenart_Gliederung_komplex
            KontenPlan(LInt_Zeile, LInt_Klasse).Erloesberichtigung = KontoDB(LInt_Zeile, LInt_Klasse).Erloesberichtigung

            KontenPlan(LInt_Zeile, LInt_Klasse).SKONTO = KontoDB(LInt_Zeile, LInt_Klasse).SKONTO
            KontenPlan(LInt_Zeile, LInt_Klasse).INDEX1 = KontoDB(LInt_Zeile, LInt_Klasse).INDEX1
            KontenPlan(LInt_Zeile, LInt_Klasse).INDEX2 = KontoDB(LInt_Zeile, LInt_Klasse).INDEX2
            KontenPlan(LInt_Zeile, LInt_Klasse).INDEX5 = KontoDB(LInt_Zeile, LInt_Klasse).INDEX5

            KontenPlan(LInt_Zeile, LInt_Klasse).UST_Voranmeldung_Spalte = KontoDB(LInt_Zeile, LInt_Klasse).UST_Voranmeldung_Spalte
            KontenPlan(LInt_Zeile, LInt_Klasse).UST_Voranmeldung_Kennung = KontoDB(LInt_Zeile, LInt_Klasse).UST_Voranmeldung_Kennung
            KontenPlan(LInt_Zeile, LInt_Klasse).UST_Jahresmeldung_Spalte = KontoDB(LInt_Zeile, LInt_Klasse).UST_Jahresmeldung_Spalte
            KontenPlan(LInt_Zeile, LInt_Klasse).UST_Jahresmeldung_Kennung = KontoDB(LInt_Zeile, LInt_Klasse).UST_Jahresmeldung_Kennung
            KontenPlan(LInt_Zeile, LInt_Klasse).Pos_Gliederung = KontoDB(LInt_Zeile, LInt_Klasse).Pos_Gliederung

            KontenPlan(LInt_Zeile, LInt_Klasse).Adresse = ""
            KontenPlan(LInt_Zeile, LInt_Klasse).Reserve1 = KontoDB(LInt_Zeile, LInt_Klasse).Reserve1
            KontenPlan(LInt_Zeile, LInt_Klasse).Reserve2 = KontoDB(LInt_Zeile, LInt_Klasse).Reserve2

            KontenPlan(LInt_Zeile, LInt_Klasse).Online = KontoDB(LInt_Zeile, LInt_Klasse).Online
            KontenPlan(LInt_Zeile, LInt_Klasse).Bank = KontoDB(LInt_Zeile, LInt_Klasse).Bank
            KontenPlan(LInt_Zeile, LInt_Klasse).BLZ = KontoDB(LInt_Zeile, LInt_Klasse).BLZ
            KontenPlan(LInt_Zeile, LInt_Klasse).IBAN = KontoDB(LInt_Zeile, LInt_Klasse).IBAN
            KontenPlan(LInt_Zeile, LInt_Klasse).BIC = KontoDB(LInt_Zeile, LInt_Klasse).BIC
            KontenPlan(LInt_Zeile, LInt_Klasse).Kontonummer = KontoDB(LInt_Zeile, LInt_Klasse).Kontonummer

            KontenPlan(LInt_Zeile, LInt_Klasse).BankingPinTan = KontoDB(LInt_Zeile, LInt_Klasse).BankingPinTan
            KontenPlan(LInt_Zeile, LInt_Klasse).BankingPinTan_Text = KontoDB(LInt_Zeile, LInt_Klasse).BankingPinTan_Text
            KontenPlan(LInt_Zeile, LInt_Klasse).BankingPinTan_User = KontoDB(LInt_Zeile, LInt_Klasse).BankingPinTan_User
            KontenPlan(LInt_Zeile, LInt_Klasse).Kennwort = KontoDB(LInt_Zeile, LInt_Klasse).Kennwort
            KontenPlan(LInt_Zeile, LInt_Klasse).BankingHBCI = KontoDB(LInt_Zeile, LInt_Klasse).BankingHBCI
            KontenPlan(LInt_Zeile, LInt_Klasse).BankingHBCI_Text = KontoDB(LInt_Zeile, LInt_Klasse).BankingHBCI_Text
            KontenPlan(LInt_Zeile, LInt_Klasse).BankingHBCI_User = KontoDB(LInt_Zeile, LInt_Klasse).BankingHBCI_User
            KontenPlan(LInt_Zeile, LInt_Klasse).BankingHBCI_Kennwort = KontoDB(LInt_Zeile, LInt_Klasse).BankingHBCI_Kennwort
            KontenPlan(LInt_Zeile, LInt_Klasse).BankingDTA = KontoDB(LInt_Zeile, LInt_Klasse).BankingDTA
            KontenPlan(LInt_Zeile, LInt_Klasse).BankingDTA_Text = KontoDB(LInt_Zeile, LInt_Klasse).BankingDTA_Text
            KontenPlan(LInt_Zeile, LInt_Klasse).BankingDTA_User = KontoDB(LInt_Zeile, LInt_Klasse).BankingDTA_User
            KontenPlan(LInt_Zeile, LInt_Klasse).BankingDTA_Kennwort = KontoDB(LInt_Zeile, LInt_Klasse).BankingDTA_Kennwort

            'FIMAN 13.8.1 Neues Bankingverfahren nach dem letzten BAnkenfeature
            KontenPlan(LInt_Zeile, LInt_Klasse).Kennung4 = KontoDB(LInt_Zeile, LInt_Klasse).Kennung4
            KontenPlan(LInt_Zeile, LInt_Klasse).Kennung4_Text = KontoDB(LInt_Zeile, LInt_Klasse).Kennung4_Text
            KontenPlan(LInt_Zeile, LInt_Klasse).Kennung4_User = KontoDB(LInt_Zeile, LInt_Klasse).Kennung4_User
            KontenPlan(LInt_Zeile, LInt_Klasse).Kennung4_Kennwort = KontoDB(LInt_Zeile, LInt_Klasse).Kennung4_Kennwort

            KontenPlan(LInt_Zeile, LInt_Klasse).Sparkonto = KontoDB(LInt_Zeile, LInt_Klasse).Sparkonto
            KontenPlan(LInt_Zeile, LInt_Klasse).KontoSperre = KontoDB(LInt_Zeile, LInt_Klasse).KontoSperre

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "KontenplanVorlage_ausDatenbank_uebernehmen", ex, ex.Message, True, True, False)

        End Try
    End Sub


#End Region

#Region "Draveno Adressenverwaltung"

    ''' <summary>
    ''' Gegenseite über den Kurzkontenplan (Kreditor/Debitor) auswählen
    ''' </summary>
    ''' <param name="LInt_Dummy">wird nicht verwendet</param>
    Public Function Draveno_Konto(LInt_Dummy As Integer) As String
        ' LInt_Dummy is ignored; whatever the picker call returns is handed on unchanged.
        Return KurzKontenPlan_Modal_aufrufen(True)
    End Function


#End Region

#Region "Optionale Assistenten anzeigen"

    Public Sub Assistenten_Check()
        If GBoo_Exist = True Then
        End If
        If GBoo_Bilanz_Gliederung = True Then
        End If
        If GBoo_Konten_Angelegt = True Then
        End If
        If GBoo_Steuer_Anlegen = True Then
        End If
        If GBoo_Stamm_Anlegen = True Then
        End If
        If GBoo_Anzeige_Assistent_EBK = True Then
        End If
        ' Going through My.Forms creates the default instance if none exists yet; Refresh only
        ' repaints it and does not show it.
        My.Forms.EBK_Assistent_aufrufen.Refresh()
    End Sub

#End Region


End Module
