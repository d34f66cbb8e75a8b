Imports FIMANHost
Imports FIMANFassade
Imports FIMANHelper
Imports FIMAN_Bankleitzahlen
Imports HBCINet.Net2003
Imports HBCINet.Net.Shared5.DataStore
Imports DDBACSWIFT
Imports CalendarLibrary
Imports System.Collections.Generic
Imports ObteNix.ListBoxItem
Imports FIMANKonstante
Imports System.ServiceModel
Imports FIMAN_PrintListViewVB

Partial Public Class Überweisungen_Formular
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This runs on every activation. It rebuilds the main menu from the current view and then
    ''' shows the module name.
    ''' </summary>
    Private Sub Überweisungen_Formular_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Überweisungen_Formular_SetMode()
        Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(SpracheRessource.strBanking, Modul.Banking, True, pForm, tp)

    End Sub

    ''' <summary>Anzeige eines Moduls anstelle die Ansicht einer Überschrift</summary>
    ''' <param name="LFor_Auswahl">Aufzurufendes Modul</param>
    ''' <remarks>Zum Modul Banking</remarks>
    Public Sub Modul_Anzeige(ByVal LFor_Auswahl As Formular, ByVal LSQLServer As SQLDatenbank)
        ' This must be stored before the menu is rebuilt, because Überweisungen_Formular_SetMode
        ' picks the editing buttons from MFor_ModulAnzeige.
        MFor_ModulAnzeige = LFor_Auswahl

        Fenster_ausschalten()
        ' Each case only brings up its own view. The main menu is rebuilt once, after the Select,
        ' for whichever view was chosen.
        Select Case LFor_Auswahl
            Case Formular.Ueberweisungsauftrag
                PanUeberweisung.Visible = True
                PanUeberweisung.BringToFront()

                Ueberweisungen_List(MStr_Sortierung)

            Case Formular.Uebersicht
                PanUebersicht.Visible = True
                PanUebersicht.BringToFront()

            Case Formular.DTA
                Modul_Anzeige7_DTA.Visible = True 'Modul anzeigen
                Modul_Anzeige7_DTA.BringToFront() 'Modul in den Vordergrund bringen

                Aufrufen_Überweisungen_DTA(LvProtokoll)

            Case Formular.Kontoauszug
                PanKontoauszug.Visible = True
                Dim LStr_Monat As String
                ' The format is the four-digit year, a space, "M" and the two-digit month, so
                ' month 7 gives "... M07". It uses the local clock.
                LStr_Monat = Format$(Now, "yyyy") & " M" & _
                                    Format$(Now, "MM")
                cboMonat.Text = LStr_Monat


                Monat_auswählen(LSQLServer)

                PanKontoauszug.BringToFront() 'Modul in den Vordergrund bringen

            Case Formular.AnAbmelden
                PanVerbindungAufbauen.Visible = True 'Modul anzeigen
                PanVerbindungAufbauen.BringToFront() 'Modul in den Vordergrund bringen

                Kennwort_HBCI_abfragen()


            Case Formular.UeberweisungenAusfuehren
                PanDurchzufUeberweisungen.Visible = True 'Modul anzeigen
                PanDurchzufUeberweisungen.BringToFront() 'Modul in den Vordergrund bringen
                ÜberweisungsÜbersichtHBCI_auflisten(CbKontonummer.Text)

            ' This view and the depot statement view show their panels inside their own methods.
            Case Formular.LetzterAuszug : LetzterKontoauszugAuswahl_anzeigen()
            Case Formular.Datenbank
                Überweisungen_Datenbanken_öffnen(False, True, LSQLServer, LvProtokoll, False)

            Case Formular.Depotauszug
                DepotauszugAuswahl_anzeigen()

            Case Formular.AssistentAufrufen
                PanAssistent.Visible = True
                PanAssistent.BringToFront()
        End Select

        Überweisungen_Formular_SetMode()
    End Sub

    ''' <summary>Anzeige der Auswahl der vorhandenen Depotauszüge.</summary>
    ''' <remarks>Zum Modul Banking</remarks>
    Private Sub DepotauszugAuswahl_anzeigen()

        'Depotkonto aus Kontenplan suchen
        Dim LStr_Depotkonto As String = ""
        Dim LKon_Depot As New FIMANKontenplan
        ' The depot account is looked up from the bank account selected in CboBankkonten, in the
        ' current booking year.
        LKon_Depot = FIBU_Modul.HBCIKonto_inKontenplan_suchen(FIMANParameter.GStr_BuchungsJahr,
                                                              Helper.Trim(CboBankkonten.Text),
                                                              FIMANDatenbank.GSQLServer)
        ' If there is no number or the number is empty, LStr_Depotkonto stays "" and the list is
        ' read with it as it is.
        If Not IsNothing(LKon_Depot.Nummer) Then
            If Not LKon_Depot.Nummer = "" Then LStr_Depotkonto = LKon_Depot.Nummer
        End If

        'Ermitteln der anzuzeigenden Auszüge
        Dim LLis_Auszüge As List(Of FIMANHbciAuszug)
        LLis_Auszüge = FIMANHbciAuszug.ReadListe(3, LStr_Depotkonto, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)

        'vorhandene Auszüge in Auswahlliste übertragen
        CbDatumDepotauszug.Items.Clear()
        If LLis_Auszüge.Count > 0 Then
            For Each LAusz_Auszug As FIMANHbciAuszug In LLis_Auszüge
                ' The displayed text is the statement date in the current culture's short format.
                ' The statement number NR is carried as the item value, so entries with the same
                ' date can still be told apart.
                CbDatumDepotauszug.Items.Add(New ObteNix.ListBoxItem(LAusz_Auszug.Datum.ToShortDateString, LAusz_Auszug.NR))
            Next
        End If

        ' The panel is shown even when no depot statements exist.
        PanDepotauszug.Visible = True
        PanDepotauszug.BringToFront()

    End Sub

    ''' <summary>Anzeige der Auswahl der vorhandenen Kontoauszüge.</summary>
    ''' <remarks>Zum Modul Banking</remarks>
    Private Sub LetzterKontoauszugAuswahl_anzeigen()

        'Ermitteln der anzuzeigenden Auszüge
        Dim LLis_Auszüge As List(Of FIMANHbciAuszug)
        ' The account number comes from the label's text, not from a combo box.
        LLis_Auszüge = FIMANHbciAuszug.ReadListe(1, LblKontonummerLetzterAuszug.Text, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)

        'vorhandene Auszüge in Auswahlliste übertragen
        CboDatumslisteKontoauszug.Items.Clear()
        If LLis_Auszüge.Count > 0 Then
            For Each LAusz_Auszug As FIMANHbciAuszug In LLis_Auszüge
                CboDatumslisteKontoauszug.Items.Add(New ObteNix.ListBoxItem(LAusz_Auszug.Datum.ToShortDateString, LAusz_Auszug.NR))
            Next
        End If

        PanLetzterKontoauszug.Visible = True
        PanLetzterKontoauszug.BringToFront()

    End Sub

    ''' <summary>Modulspezifische Ansicht für die Überschriften Datei, Editieren, Aktionen, Extras und Fenster schalten</summary>
    ''' <remarks>Zum Modul Banking</remarks>
    Public Sub Überweisungen_Formular_SetMode()
        ' A new FIMANAnsicht is built on every call. Any flag not set below keeps the default of a
        ' fresh object, not the value from a previous call.
        Dim LAns_Ansicht As New FIMANAnsicht
        LAns_Ansicht.Titel = SpracheRessource.strBanking

        LAns_Ansicht.TabStart = True 'Modulübersicht

        LAns_Ansicht.GroupModul = True  'Modul beenden
        LAns_Ansicht.TextExit = SpracheRessource.strModulBeenden

        LAns_Ansicht.GroupAktionen = True 'Überweisung etc.


        LAns_Ansicht.GroupAktion1 = True
        LAns_Ansicht.GroupAktion2 = True
        LAns_Ansicht.GroupAktion3 = True
        LAns_Ansicht.GroupAktion4 = True

        LAns_Ansicht.GroupAktion7 = True
        LAns_Ansicht.GroupAktion8 = True
        LAns_Ansicht.GroupAktion9 = True
        LAns_Ansicht.GroupAktion10 = True
        LAns_Ansicht.TextAktion1 = "Übersicht"
        LAns_Ansicht.TextAktion2 = "Überweisungsauftrag"
        LAns_Ansicht.TextAktion3 = "DTA (per Diskette)"
        LAns_Ansicht.TextAktion4 = "Kontoauszug"
        LAns_Ansicht.Assistent = True
        ' Actions 5 and 6, and their texts, are set only when the HBCI menus are enabled.
        ' Otherwise they stay as a new FIMANAnsicht has them.
        If FIMANParameter.GBoo_Menues_anzeigen_HBCI = True Then
            LAns_Ansicht.GroupAktion5 = True
            LAns_Ansicht.GroupAktion6 = True

            LAns_Ansicht.TextAktion5 = "An- und Abmelden"
            LAns_Ansicht.TextAktion6 = "Überweisungen ausführen"
        End If

        LAns_Ansicht.TextAktion7 = "letzter Auszug"
        LAns_Ansicht.TextAktion8 = "Datenbank"
        LAns_Ansicht.TextAktion9 = "Depotauszug"
        LAns_Ansicht.TextAktion10 = "Assistent aufrufen"

        ' Only the transfer order view turns on the editing group. The account statement and depot
        ' statement views turn on Aktualisieren. If the value matches no case, GroupEditieren is
        ' left as a new FIMANAnsicht has it.
        Select Case MFor_ModulAnzeige
            Case Überweisungen_Formular.Formular.Uebersicht
                LAns_Ansicht.GroupEditieren = False

            Case Überweisungen_Formular.Formular.Ueberweisungsauftrag
                LAns_Ansicht.TextNeu = "Überw.beginnen"
                LAns_Ansicht.TextHinzufuegen = "Überw.hinzufügen"
                LAns_Ansicht.TextAendern = "Überw.ändern"
                LAns_Ansicht.TextLoeschen = "Überw.löschen"

                LAns_Ansicht.GroupEditieren = True
                LAns_Ansicht.GroupEditierenNeu = True
                LAns_Ansicht.GroupEditierenHinzufuegen = True
                ' Change and delete are offered only in change mode. Starting and adding a
                ' transfer are always available in this view.
                If Not MBoo_AenderungsModus Then
                    LAns_Ansicht.GroupEditierenAendern = False
                    LAns_Ansicht.GroupEditierenLoeschen = False
                Else
                    LAns_Ansicht.GroupEditierenAendern = True
                    LAns_Ansicht.GroupEditierenLoeschen = True
                End If

            Case Überweisungen_Formular.Formular.DTA
                LAns_Ansicht.GroupEditieren = False

            Case Überweisungen_Formular.Formular.Kontoauszug
                LAns_Ansicht.GroupAktualisieren = True
                LAns_Ansicht.GroupEditieren = False

            Case Überweisungen_Formular.Formular.AnAbmelden
                LAns_Ansicht.GroupEditieren = False

            Case Überweisungen_Formular.Formular.UeberweisungenAusfuehren
                LAns_Ansicht.GroupEditieren = False

            Case Überweisungen_Formular.Formular.LetzterAuszug
                LAns_Ansicht.GroupEditieren = False

            Case Überweisungen_Formular.Formular.Datenbank
                LAns_Ansicht.GroupEditieren = False

            Case Überweisungen_Formular.Formular.Depotauszug
                LAns_Ansicht.GroupAktualisieren = True
                LAns_Ansicht.GroupEditieren = False

            Case Überweisungen_Formular.Formular.AssistentAufrufen
                LAns_Ansicht.GroupEditieren = False
        End Select
        'Ansicht übertragen
        Hauptmenue_MDIForm.SetMode(LAns_Ansicht)

    End Sub

    Private Sub Überweisungen_Formular_ContextMenuStripChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ContextMenuStripChanged

    End Sub

    ''' <summary>Bei Schließen des Überweisungsmodules die Anzeige zurücksetzen, Spaltenbreiten und Banking-Parameter sichern
    ''' Zum Modul Banking</summary>
    Private Sub Überweisungen_Formular_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The display flag is reset first, before the saving steps below.
        GBoo_Überweisungen_Formular_Anzeige = False

        ' The key strings are what the saved values are filed under. Renaming one, even to correct
        ' the "Uebereisungen" spelling, stores the widths under a new key, and the widths saved
        ' earlier are no longer used.
        Helper.SplittingSave("BankingUebersicht", "SplitterDistanz1", SplitContainer1.SplitterDistance)

        Helper.SpaltenBreite_speichern_Tabelle("UebereisungenListe", LvUeberweisungen)
        Helper.SpaltenBreite_speichern_Tabelle("UebereisungenAusstehende", LvAusstehendeUeberweisungen)
        Helper.SpaltenBreite_speichern_Tabelle("UebereisungenDurchzufuehrende", LvDurchzufuehrendeUeberweisungen)
        Helper.SpaltenBreite_speichern_Tabelle("UebereisungenKontoauszug", LvKontoauszug)
        Helper.SpaltenBreite_speichern_Tabelle("UebereisungenKontouebersicht", LvKontouebersicht)
        Helper.SpaltenBreite_speichern_Tabelle("UebereisungenAusstehendeUeberweisungen", LwAusstehendeUeberweisungen)

        'HBCI Parameter sichern
        FIMANUeberweisung.GBoo_HBCI_Monitor_anzeigen = sevMonitor.Checked
        ' This runs after GBoo_HBCI_Monitor_anzeigen has been taken from sevMonitor, so any save
        ' of that flag here uses the checkbox state at closing.
        FIMANParameter.Parameter_Speichern_Banking(Hauptmenue_MDIForm.NotifyIcon1)
        HBCI_Geschaeftsvorfaelle_Optionen_Speichern()
    End Sub


End Class
