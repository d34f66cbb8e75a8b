Namespace My.Resources
    
    '''<summary>
    '''  Eine stark typisierte Ressourcenklasse zum Suchen von lokalisierten Zeichenfolgen usw.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class SpracheRessource
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Gibt die zwischengespeicherte ResourceManager-Instanz zurück, die von dieser Klasse verwendet wird.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("FIMAN.SpracheRessource", GetType(SpracheRessource).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Überschreibt die CurrentUICulture-Eigenschaft des aktuellen Threads für alle
        '''  Ressourcenzuordnungen, die diese stark typisierte Ressourcenklasse verwenden.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend Shared ReadOnly Property strAboBetreuung() As String
            Get
                Return ResourceManager.GetString("strAboBetreuung", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strAbrechnungen() As String
            Get
                Return ResourceManager.GetString("strAbrechnungen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strAendern() As String
            Get
                Return ResourceManager.GetString("strAendern", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strAFA() As String
            Get
                Return ResourceManager.GetString("strAFA", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strAFAVerwaltung() As String
            Get
                Return ResourceManager.GetString("strAFAVerwaltung", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strAgentenSpeak1() As String
            Get
                Return ResourceManager.GetString("strAgentenSpeak1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strAgentenSpeak2() As String
            Get
                Return ResourceManager.GetString("strAgentenSpeak2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strAktienkurseExport() As String
            Get
                Return ResourceManager.GetString("strAktienkurseExport", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strAKTIVSeite() As String
            Get
                Return ResourceManager.GetString("strAKTIVSeite", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strAKTIVSeiteDarstellen() As String
            Get
                Return ResourceManager.GetString("strAKTIVSeiteDarstellen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strAktualisieren() As String
            Get
                Return ResourceManager.GetString("strAktualisieren", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strAktualisierenFuerGestern() As String
            Get
                Return ResourceManager.GetString("strAktualisierenFuerGestern", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strAktualisierenFuerHeute() As String
            Get
                Return ResourceManager.GetString("strAktualisierenFuerHeute", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strAktualisierenFuerVorgestern() As String
            Get
                Return ResourceManager.GetString("strAktualisierenFuerVorgestern", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strAlleAuflisten() As String
            Get
                Return ResourceManager.GetString("strAlleAuflisten", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strAlleBerechnen() As String
            Get
                Return ResourceManager.GetString("strAlleBerechnen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strAllgemein() As String
            Get
                Return ResourceManager.GetString("strAllgemein", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strAllgemStammdaten() As String
            Get
                Return ResourceManager.GetString("strAllgemStammdaten", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strAnlagendeckung() As String
            Get
                Return ResourceManager.GetString("strAnlagendeckung", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strAnschaffungskosten() As String
            Get
                Return ResourceManager.GetString("strAnschaffungskosten", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strAnUndAbmeldenHBCI() As String
            Get
                Return ResourceManager.GetString("strAnUndAbmeldenHBCI", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strAssistentAufrufen() As String
            Get
                Return ResourceManager.GetString("strAssistentAufrufen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strAufEinenBlick() As String
            Get
                Return ResourceManager.GetString("strAufEinenBlick", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strAufgabeVon() As String
            Get
                Return ResourceManager.GetString("strAufgabeVon", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strAusgaben() As String
            Get
                Return ResourceManager.GetString("strAusgaben", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strAutomatischImHintergrund() As String
            Get
                Return ResourceManager.GetString("strAutomatischImHintergrund", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strAutomatischImVordergrund() As String
            Get
                Return ResourceManager.GetString("strAutomatischImVordergrund", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strBanking() As String
            Get
                Return ResourceManager.GetString("strBanking", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strBankingDatenbank() As String
            Get
                Return ResourceManager.GetString("strBankingDatenbank", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strBankkontenVerwalten() As String
            Get
                Return ResourceManager.GetString("strBankkontenVerwalten", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strBankverbindungen() As String
            Get
                Return ResourceManager.GetString("strBankverbindungen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strBausparvertraege() As String
            Get
                Return ResourceManager.GetString("strBausparvertraege", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strBerechnen() As String
            Get
                Return ResourceManager.GetString("strBerechnen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strBerechnungDrucken() As String
            Get
                Return ResourceManager.GetString("strBerechnungDrucken", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strBerechnungen() As String
            Get
                Return ResourceManager.GetString("strBerechnungen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strBerechnungLaden() As String
            Get
                Return ResourceManager.GetString("strBerechnungLaden", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strBerechnungSpeichern() As String
            Get
                Return ResourceManager.GetString("strBerechnungSpeichern", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strBerichte() As String
            Get
                Return ResourceManager.GetString("strBerichte", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strBestand() As String
            Get
                Return ResourceManager.GetString("strBestand", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strBewegung() As String
            Get
                Return ResourceManager.GetString("strBewegung", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strBilanzgliederung() As String
            Get
                Return ResourceManager.GetString("strBilanzgliederung", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strBilanzgliederungExport() As String
            Get
                Return ResourceManager.GetString("strBilanzgliederungExport", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strBilanzkennzahlen() As String
            Get
                Return ResourceManager.GetString("strBilanzkennzahlen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strBilanzVerhaeltnisse() As String
            Get
                Return ResourceManager.GetString("strBilanzVerhaeltnisse", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strBoerseHeute() As String
            Get
                Return ResourceManager.GetString("strBoerseHeute", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strBoerseHeuteEinstellungen() As String
            Get
                Return ResourceManager.GetString("strBoerseHeuteEinstellungen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strBoersenGlobus() As String
            Get
                Return ResourceManager.GetString("strBoersenGlobus", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strBoersennewsVerwalten() As String
            Get
                Return ResourceManager.GetString("strBoersennewsVerwalten", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strBörseHeuteEinstellungen() As String
            Get
                Return ResourceManager.GetString("strBörseHeuteEinstellungen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strBuchen() As String
            Get
                Return ResourceManager.GetString("strBuchen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strBuchenAssistent() As String
            Get
                Return ResourceManager.GetString("strBuchenAssistent", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strBuchenModulSchliessen() As String
            Get
                Return ResourceManager.GetString("strBuchenModulSchliessen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strBuchenUndUeberweisen() As String
            Get
                Return ResourceManager.GetString("strBuchenUndUeberweisen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strBuchungsjahrSichern() As String
            Get
                Return ResourceManager.GetString("strBuchungsjahrSichern", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strBudgetGesamtuebersicht() As String
            Get
                Return ResourceManager.GetString("strBudgetGesamtuebersicht", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strBudgetPlanung() As String
            Get
                Return ResourceManager.GetString("strBudgetPlanung", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strBudgetuebersicht() As String
            Get
                Return ResourceManager.GetString("strBudgetuebersicht", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strCashFlow() As String
            Get
                Return ResourceManager.GetString("strCashFlow", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strChart() As String
            Get
                Return ResourceManager.GetString("strChart", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strChartAusdrucken() As String
            Get
                Return ResourceManager.GetString("strChartAusdrucken", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strChartBerechnen() As String
            Get
                Return ResourceManager.GetString("strChartBerechnen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strChartsVerwalten() As String
            Get
                Return ResourceManager.GetString("strChartsVerwalten", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strChartVergleich() As String
            Get
                Return ResourceManager.GetString("strChartVergleich", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strDatenbank() As String
            Get
                Return ResourceManager.GetString("strDatenbank", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strDauerAuftraege() As String
            Get
                Return ResourceManager.GetString("strDauerAuftraege", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strDaueraufträgeFürAktiendepot() As String
            Get
                Return ResourceManager.GetString("strDaueraufträgeFürAktiendepot", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strDauerbuchungen() As String
            Get
                Return ResourceManager.GetString("strDauerbuchungen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strDepotauszug() As String
            Get
                Return ResourceManager.GetString("strDepotauszug", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strDepotuebersicht() As String
            Get
                Return ResourceManager.GetString("strDepotuebersicht", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strDepotverwaltung() As String
            Get
                Return ResourceManager.GetString("strDepotverwaltung", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strDepotWertentwicklung() As String
            Get
                Return ResourceManager.GetString("strDepotWertentwicklung", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strDrucken() As String
            Get
                Return ResourceManager.GetString("strDrucken", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strDTAPerDiskette() As String
            Get
                Return ResourceManager.GetString("strDTAPerDiskette", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strEinfacheZwischenbilanz() As String
            Get
                Return ResourceManager.GetString("strEinfacheZwischenbilanz", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strEinfRentabilität() As String
            Get
                Return ResourceManager.GetString("strEinfRentabilität", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strEinkommensspiegel() As String
            Get
                Return ResourceManager.GetString("strEinkommensspiegel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strEinnahmen() As String
            Get
                Return ResourceManager.GetString("strEinnahmen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strEinstellungen() As String
            Get
                Return ResourceManager.GetString("strEinstellungen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strEntwicklungDesBörsendepots() As String
            Get
                Return ResourceManager.GetString("strEntwicklungDesBörsendepots", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strErfolgskonten() As String
            Get
                Return ResourceManager.GetString("strErfolgskonten", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strEroeffnungsbilanz() As String
            Get
                Return ResourceManager.GetString("strEroeffnungsbilanz", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strExportKontenplan() As String
            Get
                Return ResourceManager.GetString("strExportKontenplan", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strFahrzeugVerwaltung() As String
            Get
                Return ResourceManager.GetString("strFahrzeugVerwaltung", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strFavoritenAuflisten() As String
            Get
                Return ResourceManager.GetString("strFavoritenAuflisten", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strFinanzbuchhaltung() As String
            Get
                Return ResourceManager.GetString("strFinanzbuchhaltung", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strFinanzierung() As String
            Get
                Return ResourceManager.GetString("strFinanzierung", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strFreistellungen() As String
            Get
                Return ResourceManager.GetString("strFreistellungen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strGehaltsspiegel() As String
            Get
                Return ResourceManager.GetString("strGehaltsspiegel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strGesamtgrafik() As String
            Get
                Return ResourceManager.GetString("strGesamtgrafik", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strGesamtuebersicht() As String
            Get
                Return ResourceManager.GetString("strGesamtuebersicht", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strGewinnentwicklung() As String
            Get
                Return ResourceManager.GetString("strGewinnentwicklung", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strGewinnUndVerlustrechnung() As String
            Get
                Return ResourceManager.GetString("strGewinnUndVerlustrechnung", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strGleichsetzen() As String
            Get
                Return ResourceManager.GetString("strGleichsetzen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strGrafik() As String
            Get
                Return ResourceManager.GetString("strGrafik", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strGrafikAnzeigen() As String
            Get
                Return ResourceManager.GetString("strGrafikAnzeigen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strGrafikDarstellen() As String
            Get
                Return ResourceManager.GetString("strGrafikDarstellen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strGrafikDrucken() As String
            Get
                Return ResourceManager.GetString("strGrafikDrucken", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strGuV() As String
            Get
                Return ResourceManager.GetString("strGuV", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strGuVKonto() As String
            Get
                Return ResourceManager.GetString("strGuVKonto", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strGuVSeiteDarstellen() As String
            Get
                Return ResourceManager.GetString("strGuVSeiteDarstellen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strHaushaltsbuch() As String
            Get
                Return ResourceManager.GetString("strHaushaltsbuch", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strHilfe() As String
            Get
                Return ResourceManager.GetString("strHilfe", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strhinzufuegen() As String
            Get
                Return ResourceManager.GetString("strhinzufuegen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strImmobilienVerwaltung() As String
            Get
                Return ResourceManager.GetString("strImmobilienVerwaltung", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strImportVonBoersenkurse() As String
            Get
                Return ResourceManager.GetString("strImportVonBoersenkurse", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strInfo() As String
            Get
                Return ResourceManager.GetString("strInfo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strInfosAnzeigen() As String
            Get
                Return ResourceManager.GetString("strInfosAnzeigen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property String1() As String
            Get
                Return ResourceManager.GetString("String1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strInternet() As String
            Get
                Return ResourceManager.GetString("strInternet", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strInternetDirektUpdate() As String
            Get
                Return ResourceManager.GetString("strInternetDirektUpdate", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strInternetEinstellungen() As String
            Get
                Return ResourceManager.GetString("strInternetEinstellungen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strInternetTV() As String
            Get
                Return ResourceManager.GetString("strInternetTV", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strInternetUpdates() As String
            Get
                Return ResourceManager.GetString("strInternetUpdates", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strInternetWebView() As String
            Get
                Return ResourceManager.GetString("strInternetWebView", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strInventur() As String
            Get
                Return ResourceManager.GetString("strInventur", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strInventurverwaltung() As String
            Get
                Return ResourceManager.GetString("strInventurverwaltung", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strInvestitionsplanung() As String
            Get
                Return ResourceManager.GetString("strInvestitionsplanung", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strJahresabschluss() As String
            Get
                Return ResourceManager.GetString("strJahresabschluss", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strJahresabschlussDurchfuehren() As String
            Get
                Return ResourceManager.GetString("strJahresabschlussDurchfuehren", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strJahresUebersicht() As String
            Get
                Return ResourceManager.GetString("strJahresUebersicht", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strJournal() As String
            Get
                Return ResourceManager.GetString("strJournal", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strKapitalentwicklung() As String
            Get
                Return ResourceManager.GetString("strKapitalentwicklung", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strKassenbuch() As String
            Get
                Return ResourceManager.GetString("strKassenbuch", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strKennzahlenErmitteln() As String
            Get
                Return ResourceManager.GetString("strKennzahlenErmitteln", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strKI() As String
            Get
                Return ResourceManager.GetString("strKI", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strKontenDetail() As String
            Get
                Return ResourceManager.GetString("strKontenDetail", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strKontenDetailListe() As String
            Get
                Return ResourceManager.GetString("strKontenDetailListe", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strKontenInfo() As String
            Get
                Return ResourceManager.GetString("strKontenInfo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strKontenplan() As String
            Get
                Return ResourceManager.GetString("strKontenplan", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strKontenplanDrucken() As String
            Get
                Return ResourceManager.GetString("strKontenplanDrucken", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strKontenplanKurz() As String
            Get
                Return ResourceManager.GetString("strKontenplanKurz", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strKontenvergleich() As String
            Get
                Return ResourceManager.GetString("strKontenvergleich", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strKontoAnlegen() As String
            Get
                Return ResourceManager.GetString("strKontoAnlegen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strKontoAnsehen() As String
            Get
                Return ResourceManager.GetString("strKontoAnsehen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strKontoauszug() As String
            Get
                Return ResourceManager.GetString("strKontoauszug", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strKontoauszugSchliessen() As String
            Get
                Return ResourceManager.GetString("strKontoauszugSchliessen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strKontoKopierenVerschieben() As String
            Get
                Return ResourceManager.GetString("strKontoKopierenVerschieben", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strKontoLoeschen() As String
            Get
                Return ResourceManager.GetString("strKontoLoeschen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strKredite() As String
            Get
                Return ResourceManager.GetString("strKredite", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strKursAbosFestlegen() As String
            Get
                Return ResourceManager.GetString("strKursAbosFestlegen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strKurschartsVerwalten() As String
            Get
                Return ResourceManager.GetString("strKurschartsVerwalten", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strKursFavoriten() As String
            Get
                Return ResourceManager.GetString("strKursFavoriten", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strKursListen() As String
            Get
                Return ResourceManager.GetString("strKursListen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strKurslistenVerwalten() As String
            Get
                Return ResourceManager.GetString("strKurslistenVerwalten", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strKursverwaltung() As String
            Get
                Return ResourceManager.GetString("strKursverwaltung", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strLaden() As String
            Get
                Return ResourceManager.GetString("strLaden", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strLadenSpeichern() As String
            Get
                Return ResourceManager.GetString("strLadenSpeichern", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strLagerVerwaltung() As String
            Get
                Return ResourceManager.GetString("strLagerVerwaltung", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strLetzterAuszug() As String
            Get
                Return ResourceManager.GetString("strLetzterAuszug", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strLiquidität() As String
            Get
                Return ResourceManager.GetString("strLiquidität", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strListeAusdrucken() As String
            Get
                Return ResourceManager.GetString("strListeAusdrucken", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strListeBearbeiten() As String
            Get
                Return ResourceManager.GetString("strListeBearbeiten", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strListeDrucken() As String
            Get
                Return ResourceManager.GetString("strListeDrucken", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strLoeschen() As String
            Get
                Return ResourceManager.GetString("strLoeschen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strLogging() As String
            Get
                Return ResourceManager.GetString("strLogging", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strManuellerImport() As String
            Get
                Return ResourceManager.GetString("strManuellerImport", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strModulBeenden() As String
            Get
                Return ResourceManager.GetString("strModulBeenden", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strMonatlEntwicklung() As String
            Get
                Return ResourceManager.GetString("strMonatlEntwicklung", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strMonatsabschluss() As String
            Get
                Return ResourceManager.GetString("strMonatsabschluss", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strMonatsabschlussGrafik() As String
            Get
                Return ResourceManager.GetString("strMonatsabschlussGrafik", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strMonatsabschlussNachBilanzgliederung() As String
            Get
                Return ResourceManager.GetString("strMonatsabschlussNachBilanzgliederung", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strMonatsauflistung() As String
            Get
                Return ResourceManager.GetString("strMonatsauflistung", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strMonatsSummen() As String
            Get
                Return ResourceManager.GetString("strMonatsSummen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strMonatsuebersicht() As String
            Get
                Return ResourceManager.GetString("strMonatsuebersicht", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strNachrichtenAktualisieren() As String
            Get
                Return ResourceManager.GetString("strNachrichtenAktualisieren", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strNachrichtenMelden() As String
            Get
                Return ResourceManager.GetString("strNachrichtenMelden", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strNeu() As String
            Get
                Return ResourceManager.GetString("strNeu", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strNeuanlage() As String
            Get
                Return ResourceManager.GetString("strNeuanlage", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strNeuesMenueDarstellen() As String
            Get
                Return ResourceManager.GetString("strNeuesMenueDarstellen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strNewsHierzuMelden() As String
            Get
                Return ResourceManager.GetString("strNewsHierzuMelden", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strNewsVerwalten() As String
            Get
                Return ResourceManager.GetString("strNewsVerwalten", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strNurBuchen() As String
            Get
                Return ResourceManager.GetString("strNurBuchen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strOffenePostenDebitoren() As String
            Get
                Return ResourceManager.GetString("strOffenePostenDebitoren", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strOffenePostenKreditoren() As String
            Get
                Return ResourceManager.GetString("strOffenePostenKreditoren", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strOfflineHilfe() As String
            Get
                Return ResourceManager.GetString("strOfflineHilfe", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strOnlineBanking() As String
            Get
                Return ResourceManager.GetString("strOnlineBanking", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strOPD() As String
            Get
                Return ResourceManager.GetString("strOPD", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strOPK() As String
            Get
                Return ResourceManager.GetString("strOPK", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strPASSIVSeite() As String
            Get
                Return ResourceManager.GetString("strPASSIVSeite", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strPASSIVSeiteDarstellen() As String
            Get
                Return ResourceManager.GetString("strPASSIVSeiteDarstellen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strProfiChart() As String
            Get
                Return ResourceManager.GetString("strProfiChart", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strProxyEinstellungen() As String
            Get
                Return ResourceManager.GetString("strProxyEinstellungen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strRentenSimulation() As String
            Get
                Return ResourceManager.GetString("strRentenSimulation", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strRentenUebersicht() As String
            Get
                Return ResourceManager.GetString("strRentenUebersicht", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSaldenliste() As String
            Get
                Return ResourceManager.GetString("strSaldenliste", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSaldenlisteNeuBerechnen() As String
            Get
                Return ResourceManager.GetString("strSaldenlisteNeuBerechnen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSaldenlisteSchliessen() As String
            Get
                Return ResourceManager.GetString("strSaldenlisteSchliessen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSaldensumme() As String
            Get
                Return ResourceManager.GetString("strSaldensumme", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSBKDarstellen() As String
            Get
                Return ResourceManager.GetString("strSBKDarstellen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSBKKonto() As String
            Get
                Return ResourceManager.GetString("strSBKKonto", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSBKProtokoll1() As String
            Get
                Return ResourceManager.GetString("strSBKProtokoll1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSBKProtokoll2() As String
            Get
                Return ResourceManager.GetString("strSBKProtokoll2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSBKProtokoll3() As String
            Get
                Return ResourceManager.GetString("strSBKProtokoll3", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSBKProtokoll4() As String
            Get
                Return ResourceManager.GetString("strSBKProtokoll4", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSBKSicherheitscheck1() As String
            Get
                Return ResourceManager.GetString("strSBKSicherheitscheck1", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSBKSicherheitscheck2() As String
            Get
                Return ResourceManager.GetString("strSBKSicherheitscheck2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSBKSicherheitscheck3() As String
            Get
                Return ResourceManager.GetString("strSBKSicherheitscheck3", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSchlussbilanz() As String
            Get
                Return ResourceManager.GetString("strSchlussbilanz", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSchlussbilanzAktiv() As String
            Get
                Return ResourceManager.GetString("strSchlussbilanzAktiv", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSchlussbilanzGuV() As String
            Get
                Return ResourceManager.GetString("strSchlussbilanzGuV", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSchlussbilanzPassiv() As String
            Get
                Return ResourceManager.GetString("strSchlussbilanzPassiv", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSchlussbilanzWurdeAufgerufen() As String
            Get
                Return ResourceManager.GetString("strSchlussbilanzWurdeAufgerufen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strScriptEditor() As String
            Get
                Return ResourceManager.GetString("strScriptEditor", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSicherungExport() As String
            Get
                Return ResourceManager.GetString("strSicherungExport", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSicherungZwischenspeichern() As String
            Get
                Return ResourceManager.GetString("strSicherungZwischenspeichern", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSonstigeVertraege() As String
            Get
                Return ResourceManager.GetString("strSonstigeVertraege", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSortieren() As String
            Get
                Return ResourceManager.GetString("strSortieren", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSparvertraege() As String
            Get
                Return ResourceManager.GetString("strSparvertraege", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSpeichern() As String
            Get
                Return ResourceManager.GetString("strSpeichern", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strStammdaten() As String
            Get
                Return ResourceManager.GetString("strStammdaten", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strStatistik() As String
            Get
                Return ResourceManager.GetString("strStatistik", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSteuerauswertung() As String
            Get
                Return ResourceManager.GetString("strSteuerauswertung", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSteuersaetzeFestlegen() As String
            Get
                Return ResourceManager.GetString("strSteuersaetzeFestlegen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSuchbegriffEingeben() As String
            Get
                Return ResourceManager.GetString("strSuchbegriffEingeben", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSuchen() As String
            Get
                Return ResourceManager.GetString("strSuchen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSucheWachstumswerte() As String
            Get
                Return ResourceManager.GetString("strSucheWachstumswerte", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strSystemkontenFestlegen() As String
            Get
                Return ResourceManager.GetString("strSystemkontenFestlegen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strTabelle() As String
            Get
                Return ResourceManager.GetString("strTabelle", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strTagesEntwicklungen() As String
            Get
                Return ResourceManager.GetString("strTagesEntwicklungen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strTerminAendern() As String
            Get
                Return ResourceManager.GetString("strTerminAendern", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strTerminDrucken() As String
            Get
                Return ResourceManager.GetString("strTerminDrucken", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strTermine() As String
            Get
                Return ResourceManager.GetString("strTermine", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strTerminHinzufuegen() As String
            Get
                Return ResourceManager.GetString("strTerminHinzufuegen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strTerminLoeschen() As String
            Get
                Return ResourceManager.GetString("strTerminLoeschen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strTerminverwaltung() As String
            Get
                Return ResourceManager.GetString("strTerminverwaltung", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strTippsUndNews() As String
            Get
                Return ResourceManager.GetString("strTippsUndNews", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strUebersicht() As String
            Get
                Return ResourceManager.GetString("strUebersicht", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strUebersichtErfolgskonten() As String
            Get
                Return ResourceManager.GetString("strUebersichtErfolgskonten", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strUebersichtsliste() As String
            Get
                Return ResourceManager.GetString("strUebersichtsliste", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strUeberweisungenAusfuehrenHBCI() As String
            Get
                Return ResourceManager.GetString("strUeberweisungenAusfuehrenHBCI", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strUeberweisungsauftrag() As String
            Get
                Return ResourceManager.GetString("strUeberweisungsauftrag", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strVergleichen() As String
            Get
                Return ResourceManager.GetString("strVergleichen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strVerglErloeseAufw() As String
            Get
                Return ResourceManager.GetString("strVerglErloeseAufw", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strVermoegensspiegel() As String
            Get
                Return ResourceManager.GetString("strVermoegensspiegel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strVersicherungen() As String
            Get
                Return ResourceManager.GetString("strVersicherungen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strVorbuchungen() As String
            Get
                Return ResourceManager.GetString("strVorbuchungen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strVotumHierzuMelden() As String
            Get
                Return ResourceManager.GetString("strVotumHierzuMelden", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strVotumMelden() As String
            Get
                Return ResourceManager.GetString("strVotumMelden", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strWachstumswerte() As String
            Get
                Return ResourceManager.GetString("strWachstumswerte", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strWerteFuerZeitraumLoeschen() As String
            Get
                Return ResourceManager.GetString("strWerteFuerZeitraumLoeschen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strWerteLaden() As String
            Get
                Return ResourceManager.GetString("strWerteLaden", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strWiki() As String
            Get
                Return ResourceManager.GetString("strWiki", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strWirtschaftlichkeit() As String
            Get
                Return ResourceManager.GetString("strWirtschaftlichkeit", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strWirtschaftsdatenbank() As String
            Get
                Return ResourceManager.GetString("strWirtschaftsdatenbank", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strZaehlerablesung() As String
            Get
                Return ResourceManager.GetString("strZaehlerablesung", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strZeitschriften() As String
            Get
                Return ResourceManager.GetString("strZeitschriften", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strZusatztexte() As String
            Get
                Return ResourceManager.GetString("strZusatztexte", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strZwischenbilanz() As String
            Get
                Return ResourceManager.GetString("strZwischenbilanz", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strZwischenbilanzBerechnen() As String
            Get
                Return ResourceManager.GetString("strZwischenbilanzBerechnen", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strEditieren() As String
            Get
                Return ResourceManager.GetString("strEditieren", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strModul() As String
            Get
                Return ResourceManager.GetString("strModul", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property strStartseite() As String
            Get
                Return ResourceManager.GetString("strStartseite", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
