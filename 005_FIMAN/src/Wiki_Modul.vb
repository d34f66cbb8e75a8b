Imports System.Windows.Forms

Module Wiki_Modul

    ''' <summary>
    ''' Choices not listed here are ignored.
    ''' </summary>
    Public Sub Wiki_Ribbon_Auswertung(ByVal LAus_Menue_Nummer As Auswahl)
        Select Case LAus_Menue_Nummer
            Case Auswahl.WikiBeenden
                Wiki.ModulBeenden()
            Case Auswahl.InternetEinstellungen
                Internet_Updates_MDI.InternetEinstellungen()
            Case Auswahl.Hilfe
                Wiki.Hilfe()
            Case Auswahl.Drucken
                FIBU_Global.Noch_Nicht("Hier gibt es keinen Ausdruck")
            Case Auswahl.Hilfe_Assistent
                Wiki.Hilfe_Assistent()
            Case Auswahl.Aktualisieren
                Wiki.Auflisten()
            Case Auswahl.Wiki_Neu
                Wiki.Neu()
            Case Auswahl.Wiki_Hinzufügen
                Wiki.Hinzufuegen()
            Case Auswahl.Wiki_Ändern
                Wiki.Aendern()
            Case Auswahl.Wiki_Löschen
                Wiki.Loeschen()

        End Select
    End Sub


    Public Sub WikiOnline_change(ByVal webBrowser1 As System.Windows.Forms.WebBrowser, ByVal Wiki As FIMANWiki)
        Call Internet_Pfade_laden()
        If FIMANMandant.GHomepage.WikiAendern = "" Then FIMANMandant.GHomepage.WikiAendern = Konstante.WikiAendern()
        ' VB's Or evaluates both sides, and a Nothing string compares equal to "", so a missing
        ' value is rejected like an empty one.
        If Wiki.Bezeichnung = "" Or Wiki.Kategorie = "" Then
            Agenten_Speak("Mindesteingabe", "Alle Felder müssen ausgefüllt werden.", True, True, AgentenSpeakIcons.Fehler)
            Exit Sub
        End If
        ' The UID is written into txtUID and is the only field that ties the change to an existing
        ' online entry, so nothing is sent without it.
        If Wiki.UID = "" Then
            Agenten_Speak("Erkennung", "ERROR: UID,Der Wert kann nicht eindeutig identifiert werden. Daher ist keine Online-Änderung möglich:" & Wiki.Bezeichnung, True, True, AgentenSpeakIcons.Fehler)
            Exit Sub
        End If
        Try
            'zu bearbeitende Seite aufrufen 
            webBrowser1.Navigate(New System.Uri(FIMANMandant.GHomepage.WikiAendern))
            'Seite bis zur Navigation höher priorisieren 
            While webBrowser1.ReadyState <> WebBrowserReadyState.Complete AndAlso webBrowser1.ReadyState <> WebBrowserReadyState.Uninitialized
                ' The loop ends at Complete, or at once where no browser engine loads the page (it
                ' stays Uninitialized); Application_DoEvents runs on each pass while the thread sleeps.
                System.Threading.Thread.Sleep(1000)
                Application_DoEvents()
            End While
            'Daten in das Formular eintragen
            webBrowser1.Document.All("txtBezeichnung").SetAttribute("value", Help.HTML_Online_Wandler(Wiki.Bezeichnung))
            webBrowser1.Document.All("txtInfo").SetAttribute("value", Help.HTML_Online_Wandler(Wiki.Info))
            webBrowser1.Document.All("txtQuelle").SetAttribute("value", Wiki.Quelle)
            webBrowser1.Document.All("txtKategorie").SetAttribute("value", Help.HTML_Online_Wandler(Wiki.Kategorie))
            webBrowser1.Document.All("txtUID").SetAttribute("value", Wiki.UID)
            ' Day and month are zero-padded, e.g. day 5 of month 3 becomes "05.03.".
            webBrowser1.Document.All("txtDatum").SetAttribute("value", Format(Wiki.Datum, "dd.MM.yyyy"))
            'Formular absenden
            webBrowser1.Document.Forms(0).InvokeMember("submit")

            Agenten_Speak("Nachrichten", "INFO: Wiki wurde versucht online zu ändern:" & Wiki.Bezeichnung, True, False, AgentenSpeakIcons.Info) 'Das reicht vorerst 

        Catch ex As Exception
            Fehler.Anzeige("Wiki online aendern", "WikiOnline_aendern", ex, ex.Message, True, True, False)
        End Try
    End Sub


    Public Sub WikiOnline_add(ByVal webBrowser1 As System.Windows.Forms.WebBrowser, ByVal clsWiki As FIMANWiki)
        Dim clsWikiOnline As FIMANWikiOnline = New FIMANWikiOnline
        ' The form is filled from clsWikiOnline, not clsWiki, so it carries whatever AddWeb left
        ' there. The portal is only contacted after AddWeb returns True.
        If clsWikiOnline.AddWeb(FIMANDatenbank.GSQLServer, clsWiki) Then
            Info_Zeile("INFO", "Wiki wurde ergänzt und wird nun ins Portal übertragen", "", False)

            Call Internet_Pfade_laden()
            If FIMANMandant.GHomepage.WikiMelden = "" Then FIMANMandant.GHomepage.WikiMelden = Konstante.WikiMelden()
            ' This check runs after AddWeb has already succeeded, so exiting here skips only the
            ' portal transfer.
            If clsWikiOnline.Bezeichnung = "" Or clsWikiOnline.Kategorie = "" Or clsWikiOnline.UID = "" Then
                Agenten_Speak("Mindesteingabe", "Alle Felder müssen ausgefüllt werden.", True, True, AgentenSpeakIcons.Fehler)
                Exit Sub
            End If
            Try
                'zu bearbeitende Seite aufrufen 
                webBrowser1.Navigate(New System.Uri(FIMANMandant.GHomepage.WikiMelden))
                'Seite bis zur Navigation höher priorisieren 
                While webBrowser1.ReadyState <> WebBrowserReadyState.Complete AndAlso webBrowser1.ReadyState <> WebBrowserReadyState.Uninitialized
                    System.Threading.Thread.Sleep(500)
                    Application_DoEvents()
                End While
                'Daten in das Formular eintragen
                webBrowser1.Document.All("txtBezeichnung").SetAttribute("value", Help.HTML_Online_Wandler(clsWikiOnline.Bezeichnung))
                webBrowser1.Document.All("txtQuelle").SetAttribute("value", clsWikiOnline.Quelle)
                webBrowser1.Document.All("txtKategorie").SetAttribute("value", Help.HTML_Online_Wandler(clsWikiOnline.Kategorie))
                webBrowser1.Document.All("txtDatum").SetAttribute("value", Format(clsWikiOnline.Datum, "dd.MM.yyyy"))
                webBrowser1.Document.All("txtInfo").SetAttribute("value", Help.HTML_Online_Wandler(clsWikiOnline.Info))
                webBrowser1.Document.All("txtUID").SetAttribute("value", clsWikiOnline.UID)
                'Formular absenden
                webBrowser1.Document.Forms(0).InvokeMember("submit")
                Info_Zeile("INFO", "Wiki wurde gesendet", "", False)

            Catch ex As Exception
                ' Every exception here, including a missing form field, is reported as a wrong
                ' URL.
                MessageBox.Show("falsche Url.", "Wiki online speichern", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try
        End If
    End Sub


End Module
