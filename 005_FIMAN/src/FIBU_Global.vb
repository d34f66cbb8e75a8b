Imports System.Deployment.Application

''' <summary>
''' Startup values and lookup tables for the bookkeeping part. Each tab page, outline table and
''' category list here is a module-level global. Every form reads them, so the fill order below
''' matters more than any single value.
''' </summary>
Module FIBU_Global

    Public GInt_Menue_Auswahl_StartAssistent As Integer
    ''' <summary>
    ''' Declared with upper bound 5, so it holds six tab pages, indices 0 to 5.
    ''' </summary>
    Public GTB_RibbonTab(5) As TabPage
    Public GBoo_Neu_Start As Boolean
    ''' <summary>
    ''' The first index is the booking type, 0 to 10. The second is the language: 0 holds the German
    ''' text and 1 the English text. Main_Grundwerte_Festlegung_Programm fills only types 0 to 3.
    ''' Types 4 to 10 stay as default structures whose TEXT and Code are Nothing until something
    ''' else sets them.
    ''' </summary>
    Public GT_BuchungsArt(10, 1) As TYPE_DEF_BUCH_ART
    ''' <summary>
    ''' Main_Grundwerte_Festlegung_Programm sets this to 0. Menue_Update treats 0, 1 and 2 alike
    ''' when a client is loaded. Any other value skips the panel bar and the overview refresh there.
    ''' </summary>
    Public GInt_AbSchluss As Integer
    Public GInt_Journal_gebucht_Anzahl As Integer ' Anzahl der EBK-Konten schon gebucht

    Public Const tu As Boolean = True
    Public Const Nein As Boolean = False
    Public Const MonateProJahr As Integer = 12
    Public Const GCInt_Max_Zeile As Integer = Konstanten.GCInt_Plan_Max_Zeilen
    Public Const GCInt_Max_Klasse As Integer = Konstanten.GCInt_Plan_Max_Klassen
    Public Const MeineVersion_FIBU As String = CStr_Version
    Public GStr_Lizenz(1) As String
    Public GBoo_ts_demo As Boolean
    Public GBoo_Administrator_Zugriff As Boolean

    ''' <summary>
    ''' No explicit values are given, so the members are 0, 1 and 2 in declaration order. Reordering
    ''' them changes the numbers behind any value already stored or compared as an integer.
    ''' </summary>
    Public Enum JahresAbschlussStatus
        EBKja__SBKnein
        EBKja__SBKja
        EBKneinSBKnein
    End Enum

    ''' <summary>
    ''' Opens the start assistant and pushes it above the main window. Any exception goes to the
    ''' common error display instead of out to the caller.
    ''' </summary>
    Public Sub StartAssistent_aufrufen()

        Try

            StartAssistent.Show()
            StartAssistent.TopMost = True
            StartAssistent.Refresh()

            ' Brings the assistant to the front once more after it has been painted. The main form
            ' refresh that follows cannot then cover it.
            Vordergrund(StartAssistent, VordergrundArt.Show)

            Hauptmenue_MDIForm_Refresh()

        Catch ex As Exception
            ' Every catch in this module reports through Fehler.Anzeige with its own method name,
            ' so the shown message tells which step failed. The method returns normally
            ' afterwards, and the caller cannot tell that it failed.
            Fehler.Anzeige("ERROR", "StartAssistent_aufrufen", ex, ex.Message, True, True, False)
        End Try

    End Sub

    ''' <summary>
    ''' Basic values of a booking year before its stored values are read: full chart size (rows
    ''' 0 to 330, classes 0 to 9), nothing closed, no system accounts and no key figures yet.
    ''' </summary>
    Public Sub Main_Grundwerte_Festlegung_FIBU()
        GInt_FIMAN_Anzahl_Konten = GCInt_Max_Zeile
        GInt_FIMAN_Anzahl_Klasse = GCInt_Max_Klasse
        GInt_AbSchluss = 0
        GStr_SystemKonto_EBK = ""
        GStr_SystemKonto_GUV = ""
        GStr_SystemKonto_EigenKapital = ""
        GStr_SystemKonto_SBK = ""
        GDou_BILANZKENNZAHL_neuer_Gewinn = 0
        GDou_BILANZKENNZAHL_neues_Kapital = 0
        GDou_BILANZKENNZAHL_altes_Kapital = 0
    End Sub

    ''' <summary>
    ''' Sets the program-wide start values before a client is loaded. If any step throws, the
    ''' remaining assignments are skipped and the globals keep whatever they held before.
    ''' </summary>
    Public Sub Main_Grundwerte_Festlegung_Programm()

        Dim LInt_X As Integer

        Try

            ' Fonts are loaded first, before any later step that shows text.
            Call Schrift_Laden()

            ' The program starts in this demo state. Licence handling elsewhere may change it
            ' afterwards.
            GEnu_Demo = ENUM_DEMO_STATUS.STATUS2DEMO

            ' The EBK assistant stays off and the start assistant on until the client settings say
            ' otherwise.
            GBoo_Anzeige_Assistent_EBK = False
            GBoo_Anzeige_Assistent_Start = True
            GBoo_Assistent_Aktien = True

            ' Administrator access always starts as False. It has to be granted later, never
            ' assumed at startup.
            GBoo_ts_demo = False
            GBoo_Administrator_Zugriff = False

            GInt_Menues_Ribbon_Menue_ArtDarstellung = 0  ' 0 ==> Grafik, 1 ==> Text, 2 ==> keine

            ' Index 0 is the single-use licence text and index 1 the multiple-use text. Code that
            ' indexes GStr_Lizenz with a licence number relies on this order.
            GStr_Lizenz(0) = "erste (einfache) Nutzung"
            GStr_Lizenz(1) = "zweite (mehrfache) Nutzung"

            ' This is the same variable Menue_Update tests. It also allows 2 there, beyond the two
            ' states named in this comment.
            GInt_AbSchluss = 0  ' 0 ==> nichts erstellt; 1 ==> EBK erstellt

            ' TimeValue returns a Date whose date part is the first day of year 1, so only the
            ' time of day 07:00 carries meaning. Combine it with a real date before comparing it
            ' with booking dates.
            GDat_Standard_Uhrzeit = TimeValue("07:00")

            ' The loop bound is inclusive. FStr_Jahr therefore needs an upper bound of at least
            ' GInt_MAX_Buchungs_Jahre, or the last pass throws and the booking types below are
            ' never set.
            For LInt_X = 0 To GInt_MAX_Buchungs_Jahre
                ' Str puts a leading space in front of positive numbers and LTrim strips it. For
                ' example, LInt_X = 0 gives "1990" and LInt_X = 35 gives "2025". The array index
                ' is therefore the year minus 1990.
                FStr_Jahr(LInt_X) = LTrim(Str(1990 + LInt_X))
            Next LInt_X

            ' Each booking type gets a German text in column 0 and an English text in column 1.
            ' Both columns carry the same Code, so code lookups work whichever language is shown.
            GT_BuchungsArt(0, 0).TEXT = "Normal (Saldenl.+Monatsabs.)"
            GT_BuchungsArt(0, 1).TEXT = "normal (Saldenl.+Monatsabs.)"
            ' The codes are kept as five-character strings and compared as text. "00001" and "1"
            ' are different codes here.
            GT_BuchungsArt(0, 0).Code = "00000"
            GT_BuchungsArt(0, 1).Code = "00000"

            GT_BuchungsArt(1, 0).TEXT = "Eröffnungsbilanz"
            GT_BuchungsArt(1, 1).TEXT = "beginn of bilance"
            GT_BuchungsArt(1, 0).Code = "00001"
            GT_BuchungsArt(1, 1).Code = "00001"

            GT_BuchungsArt(2, 0).TEXT = "Schlußbilanz"
            GT_BuchungsArt(2, 1).TEXT = "end of bilance"
            GT_BuchungsArt(2, 0).Code = "00010"
            GT_BuchungsArt(2, 1).Code = "00010"

            GT_BuchungsArt(3, 0).TEXT = "nach Schlußbilanz"
            GT_BuchungsArt(3, 1).TEXT = "after end of bilance"
            GT_BuchungsArt(3, 0).Code = "00100"
            GT_BuchungsArt(3, 1).Code = "00100"

            ' Only kontenarten3 runs here. It sets the commercial row count and the open-item
            ' categories, but not the outline rows themselves. Those come from kontenarten1,
            ' kontenarten2 and kontenarten22 through KontenArten_Privat or KontenArten_Gewerblich.
            kontenarten3()

        Catch ex As Exception
            ' An exception in any step above lands here. Later assignments in the Try block are
            ' not carried out.
            Fehler.Anzeige("ERROR", "Main_Grundwerte_Festlegung_Programm", ex, ex.Message, True, True, False)
        End Try

    End Sub

    ''' <summary>
    ''' After a ClickOnce install or update, this puts a copy of the Start-menu shortcut on the
    ''' desktop. Outside ClickOnce it does nothing.
    ''' </summary>
    Public Sub CheckForShortcut()

        Try

            ' Nach Updates das Vorhandensein eines Shortcuts auf dem Desktop prüfen

            If ApplicationDeployment.IsNetworkDeployed Then

                ' CurrentDeployment throws when the program was not started through ClickOnce. The
                ' IsNetworkDeployed test above guards this line.
                Dim ad As ApplicationDeployment = ApplicationDeployment.CurrentDeployment

                ' IsFirstRun is True only on the first start after an install or update. Every
                ' later start skips the copy, so a desktop shortcut the user deletes stays deleted
                ' until the next update.
                If ad.IsFirstRun Then

                    Dim asm As Reflection.Assembly = Reflection.Assembly.GetExecutingAssembly()
                    Dim ascompany As String = String.Empty
                    Dim asdescription As String = String.Empty

                    ' The company and description attributes of the executing assembly form the
                    ' Start-menu folder and file name that ClickOnce uses for the shortcut. Both
                    ' are read rather than hard-coded, so a renamed product still finds its own
                    ' shortcut.
                    If Attribute.IsDefined(asm, GetType(Reflection.AssemblyCompanyAttribute)) Then
                        Dim aCompany As Reflection.AssemblyCompanyAttribute = CType(Attribute.GetCustomAttribute(asm, GetType(Reflection.AssemblyCompanyAttribute)), Reflection.AssemblyCompanyAttribute)
                        ascompany = aCompany.Company
                    End If

                    If Attribute.IsDefined(asm, GetType(Reflection.AssemblyDescriptionAttribute)) Then
                        Dim ADescription As Reflection.AssemblyDescriptionAttribute = CType(Attribute.GetCustomAttribute(asm, GetType(Reflection.AssemblyDescriptionAttribute)), Reflection.AssemblyDescriptionAttribute)
                        asdescription = ADescription.Description
                    End If

                    ' Both values are needed because both appear in the source path. If either
                    ' attribute is missing or empty, no copy is tried at all.
                    If ascompany <> String.Empty AndAlso asdescription <> String.Empty Then

                        Dim shortcutName As String = String.Empty
                        ' Example: with the description "Haushaltsbuch", this becomes the Desktop
                        ' folder plus "\Haushaltsbuch.appref-ms".
                        shortcutName = Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\" & asdescription & ".appref-ms"
                        Dim startMenu As String = String.Empty
                        ' The source lies in a folder named after the company under the user's
                        ' Start-menu Programs folder, and its file name is the description.
                        startMenu = Environment.GetFolderPath(Environment.SpecialFolder.Programs) & "\" & ascompany & "\" & asdescription & ".appref-ms"
                        System.IO.File.Copy(startMenu, shortcutName, True)

                    End If

                End If

            End If


        Catch ex As Exception
            Fehler.Anzeige("ERROR", "CheckForShortcut", ex, ex.Message, True, True, False)
        End Try

    End Sub

    ''' <summary>
    ''' Shows or hides ribbon tabs, panels, tool bar and panel bar. It follows the licence flags,
    ''' whether the program has started, and whether a client is loaded. It also refreshes the
    ''' overview figures and the status bar.
    ''' </summary>
    Public Sub Menue_Update()

        Dim LInt_Menue_Reset As Integer

        Try

            LInt_Menue_Reset = 0

            ' The caption is set first, from the current usage setting, before any tab visibility
            ' changes.
            Hauptmenue_MDIForm.Beschriftung(GInt_Menues_anzeigen_FIBU_Nutzung)

            Info_Zeile("INFO", "Menue-Struktur anpassen", "", False)

            If GBoo_Menues_anzeigen_Anlagen Then
                Hauptmenue_MDIForm.RibbonTab_sichtbar(Hauptmenue_MDIForm.rtAnlagenverwaltung, True)
            Else
                Hauptmenue_MDIForm.RibbonTab_sichtbar(Hauptmenue_MDIForm.rtAnlagenverwaltung, False)
            End If

            If GBoo_Menues_anzeigen_HBCI Then
                Hauptmenue_MDIForm.RibbonTab_sichtbar(Hauptmenue_MDIForm.rtOnlineBanking, True)
            Else
                Hauptmenue_MDIForm.RibbonTab_sichtbar(Hauptmenue_MDIForm.rtOnlineBanking, False)
            End If


            If GBoo_Menues_anzeigen_AKTIEN Then
                Hauptmenue_MDIForm.RibbonTab_sichtbar(Hauptmenue_MDIForm.rtBoerse, True)
            Else
                Hauptmenue_MDIForm.RibbonTab_sichtbar(Hauptmenue_MDIForm.rtBoerse, False)
            End If


            If GBoo_Menues_anzeigen_FIBU Then
                Hauptmenue_MDIForm.RibbonTab_sichtbar(Hauptmenue_MDIForm.rtHaushaltsbuch, True)
            Else
                Hauptmenue_MDIForm.RibbonTab_sichtbar(Hauptmenue_MDIForm.rtHaushaltsbuch, False)
            End If


            ' Before startup has finished, only the Start and Help tabs stay visible, and all
            ' panels of the Start tab are hidden. This runs after the licence block above and
            ' overrides its result.
            If GBoo_ProgrammGeStartet = False Then

                ' Noch kein Mandant geladen

                Try

                    ' The panel bar and tool bar are hidden because no client data exists yet for
                    ' them to show.
                    Hauptmenue_MDIForm.PanLeiste_sichtbar(False)
                    Hauptmenue_MDIForm.ToolBar_Anzeige(False)
                    Hauptmenue_MDIForm.RibbonTab_sichtbar(Hauptmenue_MDIForm.rtStart, True)
                    Hauptmenue_MDIForm.RibbonPanel_sichtbar(Hauptmenue_MDIForm.rpEditieren, False)
                    Hauptmenue_MDIForm.RibbonPanel_sichtbar(Hauptmenue_MDIForm.rpModul, False)
                    Hauptmenue_MDIForm.RibbonPanel_sichtbar(Hauptmenue_MDIForm.rpAktualisieren, False)
                    Hauptmenue_MDIForm.RibbonPanel_sichtbar(Hauptmenue_MDIForm.rpAusgabe, False)
                    Hauptmenue_MDIForm.RibbonPanel_sichtbar(Hauptmenue_MDIForm.rpAktionen, False)
                    Hauptmenue_MDIForm.RibbonTab_sichtbar(Hauptmenue_MDIForm.rtAnlagenverwaltung, False)
                    Hauptmenue_MDIForm.RibbonTab_sichtbar(Hauptmenue_MDIForm.rtBoerse, False)
                    Hauptmenue_MDIForm.RibbonTab_sichtbar(Hauptmenue_MDIForm.rtExtras, False)
                    Hauptmenue_MDIForm.RibbonTab_sichtbar(Hauptmenue_MDIForm.rtHaushaltsbuch, False)
                    ' Help is the one tab besides Start that stays available before a client is
                    ' loaded.
                    Hauptmenue_MDIForm.RibbonTab_sichtbar(Hauptmenue_MDIForm.rtHilfe, True)
                    Hauptmenue_MDIForm.RibbonTab_sichtbar(Hauptmenue_MDIForm.rtOnlineBanking, False)
                    Hauptmenue_MDIForm.RibbonPanel_sichtbar(Hauptmenue_MDIForm.rpEditieren, False)
                    Hauptmenue_MDIForm.RibbonPanel_sichtbar(Hauptmenue_MDIForm.rpModul, False)
                    Hauptmenue_MDIForm.RibbonPanel_sichtbar(Hauptmenue_MDIForm.rpAktualisieren, False)
                    Hauptmenue_MDIForm.RibbonPanel_sichtbar(Hauptmenue_MDIForm.rpAusgabe, False)
                    Hauptmenue_MDIForm.RibbonPanel_sichtbar(Hauptmenue_MDIForm.rpAktionen, False)

                Catch ex As Exception
                    Fehler.Anzeige("ERROR", "FIBU_Global:Menue_Update", ex, ex.Message, True, True, False)
                End Try

            Else

                ' This branch runs only after startup. It then splits on whether a client was
                ' actually loaded.
                If GBoo_Mandanten_geladen Then

                    '  Mandant ist geladen

                    Try

                        ' The tool bar follows the user's setting only here, once a client is
                        ' loaded. In every other path it is hidden.
                        Hauptmenue_MDIForm.ToolBar_Anzeige(GBoo_Toolbars_Anzeige)

                        ' The booking year is shown in the status area only when the bookkeeping
                        ' menus are licensed.
                        If GBoo_Menues_anzeigen_FIBU Then
                            Buchungsjahr_anzeigen()
                        End If

                        ' Closing states 0, 1 and 2 all show the panel bar and refresh the
                        ' overview. Any other value leaves both untouched.
                        If GInt_AbSchluss = 0 Or GInt_AbSchluss = 2 Or GInt_AbSchluss = 1 Then

                            Hauptmenue_MDIForm.ToolBar_Anzeige(GBoo_Toolbars_Anzeige)

                            Hauptmenue_MDIForm.PanLeiste_sichtbar(True)

                            ' The overview window refresh can be switched off. The extra household
                            ' figures on the next line are still calculated in every case.
                            If GBoo_auf_einen_Blick_unterdrücken = False Then
                                If GBoo_Mandanten_geladen Then
                                    Auf_einen_Blick.Aktualisieren()
                                End If
                            End If

                            ' Haushaltsbuchzahlen auf einen Blick (extra)

                            Auf_einen_Blick.Auf_einen_Blick_Berechnungen_durchführen(0, False, True, GSQLServer)

                        End If


                        ' The last FTP sync time is shown for every loaded client, whatever the
                        ' closing state.
                        Auf_einen_Blick.Letzter_FTP_Sync()

                        Hauptmenue_MDIForm.RibbonTab_sichtbar(Hauptmenue_MDIForm.rtExtras, True)
                        Hauptmenue_MDIForm.RibbonTab_sichtbar(Hauptmenue_MDIForm.rtHilfe, True)

                    Catch ex As Exception
                        ' This is a separate handler with its own name suffix. A failure in the
                        ' overview calculations is then reported apart from failures in the other
                        ' two branches.
                        Fehler.Anzeige("ERROR", "FIBU_Global:Menue_Update2", ex, ex.Message, True, True, False)
                    End Try


                ElseIf Not GBoo_Mandanten_geladen Then

                    ' Es ist kein Mandant geladen

                    Try

                        ' The program has started but no client is loaded. Tool bar, panel bar and
                        ' Extras are hidden so nothing can run against missing client data.
                        Hauptmenue_MDIForm.ToolBar_Anzeige(False)
                        Hauptmenue_MDIForm.PanLeiste_sichtbar(False)
                        Hauptmenue_MDIForm.RibbonTab_sichtbar(Hauptmenue_MDIForm.rtExtras, False)
                        Hauptmenue_MDIForm.RibbonTab_sichtbar(Hauptmenue_MDIForm.rtHilfe, True)
                        ' The start screen is shown here so the user has somewhere to go next,
                        ' since the remaining menus are hidden.
                        StartBildschirm.Show()

                        ' The info text tells the user to restart, because this method does not
                        ' load a client itself.
                        Info_Zeile("Info", "Es ist kein Benutzer geladen. Bitte führen Sie einen Neustart aus !", "", False)

                    Catch ex As Exception
                        Fehler.Anzeige("ERROR", "FIBU_Global:Menue_Update3", ex, ex.Message, True, True, False)
                    End Try

                End If

                ' The main form is repainted only in the started path. Before startup it is left
                ' to its own painting.
                Hauptmenue_MDIForm.Refresh()

            End If

            ' The status bar is refreshed in every path unless an exception escaped one of the
            ' earlier steps.
            StatusLeiste_beschriften()

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Menue_Update", ex, ex.Message, True, True, False)
        End Try

        Info_Zeile("", "", "", False)

    End Sub

    ''' <summary>
    ''' Copies the current booking year string into the status strip field. It does no checking or
    ''' formatting.
    ''' </summary>
    Public Sub Buchungsjahr_anzeigen()

        Hauptmenue_MDIForm.tssJahr.Text = GStr_BuchungsJahr

    End Sub

    ''' <summary>
    ''' Marks an unfinished function with a plain message box.
    ''' </summary>
    Public Sub Noch_Nicht()

        MsgBox("Diese Funktion ist noch nicht integriert")

    End Sub


    ''' <summary>
    ''' This overload shows the caller's text through the agent with the title
    ''' "Programmierbaustelle" instead of a message box.
    ''' </summary>
    Public Sub Noch_Nicht(ByVal LStr_InfoText As String)

        Agenten_Speak("Programmierbaustelle", LStr_InfoText, True, True, AgentenSpeakIcons.Information)

    End Sub

    ''' <summary>
    ''' Same as Noch_Nicht with text, but titled for planned features.
    ''' </summary>
    Public Sub Noch_Nicht_Planung(ByVal LStr_InfoText As String)

        Agenten_Speak("Zukunftsplanung", LStr_InfoText, True, True, AgentenSpeakIcons.Information)

    End Sub

    ''' <summary>
    ''' Builds both outline tables and copies both of them into T_BilanzGliederung_Art. The same
    ''' steps run in KontenArten_Gewerblich, so the choice of method does not limit which column is
    ''' filled.
    ''' </summary>
    Public Sub KontenArten_Privat()

        Dim LInt_X As Integer

        ' The order counts. The first three calls fill the outline rows. kontenarten3 must run
        ' before the second copy loop because it sets GInt_T_KoAnz(1).
        kontenarten1()
        kontenarten2()
        kontenarten22()
        kontenarten3()

        ' GInt_T_KoAnz holds the last used index, not a row count, so the loop runs 0 To 35 for
        ' the 36 private rows. Adding rows means raising the count in kontenarten1 as well, or the
        ' new rows are never copied.
        For LInt_X = 0 To GInt_T_KoAnz(0)
            T_BilanzGliederung_Art(LInt_X, 0) = T_BilanzGliederung_Original(LInt_X, 0)
        Next LInt_X
        ' Column 1 is the commercial outline. Its bound 88 comes from kontenarten3, not from
        ' kontenarten2 or kontenarten22.
        For LInt_X = 0 To GInt_T_KoAnz(1)
            T_BilanzGliederung_Art(LInt_X, 1) = T_BilanzGliederung_Original(LInt_X, 1)
        Next LInt_X

    End Sub

    ''' <summary>
    ''' Same steps as KontenArten_Privat. Both columns are built and copied here as well.
    ''' </summary>
    Public Sub KontenArten_Gewerblich()

        Dim LInt_X As Integer

        ' This order matches KontenArten_Privat. kontenarten3 has to come before the copy loop
        ' that reads GInt_T_KoAnz(1).
        kontenarten1()
        kontenarten2()
        kontenarten22()
        kontenarten3()

        For LInt_X = 0 To GInt_T_KoAnz(0)
            T_BilanzGliederung_Art(LInt_X, 0) = T_BilanzGliederung_Original(LInt_X, 0)
        Next LInt_X
        For LInt_X = 0 To GInt_T_KoAnz(1)
            T_BilanzGliederung_Art(LInt_X, 1) = T_BilanzGliederung_Original(LInt_X, 1)
        Next LInt_X


    End Sub

    ''' <summary>
    ''' Fills column 0 of T_BilanzGliederung_Original, the private outline. Rows 0 to 13 are AKTIV,
    ''' 14 to 20 PASSIV, 21 to 32 GuV, and 33 to 35 the other rows. A row's position is its
    ''' identity, so inserting a row shifts every later index.
    ''' </summary>
    Public Sub kontenarten1()

        '   Privat-EBK / Bilanz

        T_BilanzGliederung_Original(0, 0).TEXT = "(1) AKTIV                               "
        ' ABSCHLUSS_AUF in the rows shown takes these values: 0 for balance rows closed onto the
        ' EBK, 1 for GuV rows, 2 for the sub-account row and 3 for the system row.
        T_BilanzGliederung_Original(0, 0).ABSCHLUSS_AUF = 0  ' 0 ==> EBK
        ' ART2 always holds one of the TYP codes that kontenarten3 puts into Offene_Posten. A code
        ' changed there has to be changed in the matching ART2 strings of both outlines.
        T_BilanzGliederung_Original(0, 0).ART2 = "00001"         ' 0 ==> nicht buchen
        ' ART3 sets the side of the row: 0 for AKTIV, 1 for PASSIV, 2 for GuV. The other rows at
        ' the end of this table use 3.
        T_BilanzGliederung_Original(0, 0).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(0, 0).INFO = "Gliederung für alle AKTIV-Konten                                                                                                                                "
        ' KOMMENTAR rises with heading rank: 4 for the numbered sections (1) to (4), 2 for the
        ' Roman-numeral groups and 1 for the lowest entries. Keep this order when adding rows at a
        ' given level.
        T_BilanzGliederung_Original(0, 0).KOMMENTAR = 4
        T_BilanzGliederung_Original(0, 0).BERECHNUNG = 0
        T_BilanzGliederung_Original(0, 0).INDEX1 = 0
        ' In the private outline POS_KONTENPLAN stays 0 for every row.
        T_BilanzGliederung_Original(0, 0).POS_KONTENPLAN = 0
        ' In this table BERECH1 is False on the section and group headings and True on most
        ' entries beneath them.
        T_BilanzGliederung_Original(0, 0).BERECH1 = False

        T_BilanzGliederung_Original(1, 0).TEXT = "I. Bestandskonto                        "
        T_BilanzGliederung_Original(1, 0).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(1, 0).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(1, 0).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        ' Rows 1 to 3 share the same INFO text. Blank INFO entries elsewhere are runs of spaces,
        ' not empty strings, so a test for an empty string will not find them.
        T_BilanzGliederung_Original(1, 0).INFO = "Bestandskonten geben das Vermögen in Anlagen und Umlaufvermögen (AKTIV) wieder, bzw. auf welche Konten das Fremdkapital verteilt ist (PASSIV)                   "
        T_BilanzGliederung_Original(1, 0).KOMMENTAR = 2
        T_BilanzGliederung_Original(1, 0).BERECHNUNG = 0
        T_BilanzGliederung_Original(1, 0).INDEX1 = 0
        T_BilanzGliederung_Original(1, 0).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(1, 0).BERECH1 = False

        T_BilanzGliederung_Original(2, 0).TEXT = "1. Immobilien                           "
        T_BilanzGliederung_Original(2, 0).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(2, 0).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(2, 0).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(2, 0).INFO = "Bestandskonten geben das Vermögen in Anlagen und Umlaufvermögen (AKTIV) wieder, bzw. auf welche Konten das Fremdkapital verteilt ist (PASSIV)                   "
        T_BilanzGliederung_Original(2, 0).KOMMENTAR = 1
        T_BilanzGliederung_Original(2, 0).BERECHNUNG = 0
        T_BilanzGliederung_Original(2, 0).INDEX1 = 0
        T_BilanzGliederung_Original(2, 0).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(2, 0).BERECH1 = True

        T_BilanzGliederung_Original(3, 0).TEXT = "2. Fahrzeuge                            "
        T_BilanzGliederung_Original(3, 0).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(3, 0).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(3, 0).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(3, 0).INFO = "Bestandskonten geben das Vermögen in Anlagen und Umlaufvermögen (AKTIV) wieder, bzw. auf welche Konten das Fremdkapital verteilt ist (PASSIV)                   "
        T_BilanzGliederung_Original(3, 0).KOMMENTAR = 1
        T_BilanzGliederung_Original(3, 0).BERECHNUNG = 0
        T_BilanzGliederung_Original(3, 0).INDEX1 = 0
        T_BilanzGliederung_Original(3, 0).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(3, 0).BERECH1 = True

        T_BilanzGliederung_Original(4, 0).TEXT = "3. Sonstige Bestandkonten               "
        T_BilanzGliederung_Original(4, 0).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(4, 0).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(4, 0).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(4, 0).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(4, 0).KOMMENTAR = 1
        T_BilanzGliederung_Original(4, 0).BERECHNUNG = 0
        T_BilanzGliederung_Original(4, 0).INDEX1 = 0
        T_BilanzGliederung_Original(4, 0).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(4, 0).BERECH1 = True

        '**************************************************************************************************

        T_BilanzGliederung_Original(5, 0).TEXT = "II. Forderungen                         "
        T_BilanzGliederung_Original(5, 0).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        ' "00010" is the short-term debtor category in Offene_Posten. The group heading and its
        ' short-term child at row 7 carry the same code.
        T_BilanzGliederung_Original(5, 0).ART2 = "00010"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(5, 0).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(5, 0).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(5, 0).KOMMENTAR = 2
        T_BilanzGliederung_Original(5, 0).BERECHNUNG = 0
        T_BilanzGliederung_Original(5, 0).INDEX1 = 0
        T_BilanzGliederung_Original(5, 0).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(5, 0).BERECH1 = False

        T_BilanzGliederung_Original(6, 0).TEXT = "1. langfr. Forderungen                          "
        T_BilanzGliederung_Original(6, 0).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        ' Long-term receivables use "00011", the long-term debtor category. This keeps them apart
        ' from short-term receivables in open-item evaluations.
        T_BilanzGliederung_Original(6, 0).ART2 = "00011"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(6, 0).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(6, 0).INFO = "langfr. Ford. sind eine Sonderform der Bestandskonten und wurden nur wegen der versch. betriebswirtschaftlichen Berechnungen getrennt (OP).                     "
        T_BilanzGliederung_Original(6, 0).KOMMENTAR = 1
        T_BilanzGliederung_Original(6, 0).BERECHNUNG = 0
        T_BilanzGliederung_Original(6, 0).INDEX1 = 0
        T_BilanzGliederung_Original(6, 0).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(6, 0).BERECH1 = True

        T_BilanzGliederung_Original(7, 0).TEXT = "2. kurzfr. Forderungen                          "
        T_BilanzGliederung_Original(7, 0).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(7, 0).ART2 = "00010"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(7, 0).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(7, 0).INFO = "kurzfr. Ford. sind eine Sonderform der Bestandskonten und wurden nur wegen der versch. betriebswirtschaftlichen Berechnungen getrennt (OP).                     "
        T_BilanzGliederung_Original(7, 0).KOMMENTAR = 1
        T_BilanzGliederung_Original(7, 0).BERECHNUNG = 0
        T_BilanzGliederung_Original(7, 0).INDEX1 = 0
        T_BilanzGliederung_Original(7, 0).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(7, 0).BERECH1 = True

        '**************************************************************************************************

        T_BilanzGliederung_Original(8, 0).TEXT = "III. Bankguthaben                       "
        T_BilanzGliederung_Original(8, 0).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        ' "01001" is the Bank category. The group heading and all three child rows share it.
        T_BilanzGliederung_Original(8, 0).ART2 = "01001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(8, 0).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(8, 0).INFO = "Bankguthaben-Konten sind eine Sonderform der Bestandskonten und wurden nur wegen der versch. betriebswirtschaftlichen Berechnungen getrennt.                    "
        T_BilanzGliederung_Original(8, 0).KOMMENTAR = 2
        T_BilanzGliederung_Original(8, 0).BERECHNUNG = 0
        T_BilanzGliederung_Original(8, 0).INDEX1 = 0
        T_BilanzGliederung_Original(8, 0).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(8, 0).BERECH1 = False

        T_BilanzGliederung_Original(9, 0).TEXT = "1. Wertpapiere                          "
        T_BilanzGliederung_Original(9, 0).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(9, 0).ART2 = "01001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(9, 0).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(9, 0).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(9, 0).KOMMENTAR = 1
        T_BilanzGliederung_Original(9, 0).BERECHNUNG = 0
        T_BilanzGliederung_Original(9, 0).INDEX1 = 0
        T_BilanzGliederung_Original(9, 0).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(9, 0).BERECH1 = True

        T_BilanzGliederung_Original(10, 0).TEXT = "2. Sparbücher                           "
        T_BilanzGliederung_Original(10, 0).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(10, 0).ART2 = "01001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(10, 0).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(10, 0).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(10, 0).KOMMENTAR = 1
        T_BilanzGliederung_Original(10, 0).BERECHNUNG = 0
        T_BilanzGliederung_Original(10, 0).INDEX1 = 0
        T_BilanzGliederung_Original(10, 0).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(10, 0).BERECH1 = True

        T_BilanzGliederung_Original(11, 0).TEXT = "3. Girokonten                           "
        T_BilanzGliederung_Original(11, 0).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(11, 0).ART2 = "01001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(11, 0).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(11, 0).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(11, 0).KOMMENTAR = 1
        T_BilanzGliederung_Original(11, 0).BERECHNUNG = 0
        T_BilanzGliederung_Original(11, 0).INDEX1 = 0
        T_BilanzGliederung_Original(11, 0).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(11, 0).BERECH1 = True

        '**************************************************************************************************

        T_BilanzGliederung_Original(12, 0).TEXT = "IV. Kassenkonten                        "
        T_BilanzGliederung_Original(12, 0).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        ' "01000" is the Kasse category, shared by the heading and the cash row below.
        T_BilanzGliederung_Original(12, 0).ART2 = "01000"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(12, 0).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(12, 0).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(12, 0).KOMMENTAR = 2
        T_BilanzGliederung_Original(12, 0).BERECHNUNG = 0
        T_BilanzGliederung_Original(12, 0).INDEX1 = 0
        T_BilanzGliederung_Original(12, 0).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(12, 0).BERECH1 = False

        T_BilanzGliederung_Original(13, 0).TEXT = "1. Bargeld                              "
        T_BilanzGliederung_Original(13, 0).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(13, 0).ART2 = "01000"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(13, 0).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(13, 0).INFO = "Bargeld-Konten sind eine Sonderform der Bestandskonten und wurden nur wegen der versch. betriebswirtschaftlichen Berechnungen getrennt.                         "
        T_BilanzGliederung_Original(13, 0).KOMMENTAR = 1
        T_BilanzGliederung_Original(13, 0).BERECHNUNG = 0
        T_BilanzGliederung_Original(13, 0).INDEX1 = 0
        T_BilanzGliederung_Original(13, 0).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(13, 0).BERECH1 = True

        '**************************************************************************************************************************************************
        '-----------------------------------------------------------------------------------------------------------------------------------------------------------------------------
        '**************************************************************************************************************************************************

        T_BilanzGliederung_Original(14, 0).TEXT = "(2) PASSIV                              "
        ' The PASSIV section starts at index 14. Its rows carry ART3 = 1 but are still closed onto
        ' the EBK, like the AKTIV rows.
        T_BilanzGliederung_Original(14, 0).ABSCHLUSS_AUF = 0  ' 0 ==> EBK 1 ==> GUV
        T_BilanzGliederung_Original(14, 0).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(14, 0).ART3 = 1           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(14, 0).INFO = "Gliederung für alle PASSIV-Konten                                                                                                                               "
        T_BilanzGliederung_Original(14, 0).KOMMENTAR = 4
        T_BilanzGliederung_Original(14, 0).BERECHNUNG = 0
        T_BilanzGliederung_Original(14, 0).INDEX1 = 0
        T_BilanzGliederung_Original(14, 0).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(14, 0).BERECH1 = False

        T_BilanzGliederung_Original(15, 0).TEXT = "I. Kapitalkonten                        "
        T_BilanzGliederung_Original(15, 0).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(15, 0).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(15, 0).ART3 = 1           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(15, 0).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(15, 0).KOMMENTAR = 2
        T_BilanzGliederung_Original(15, 0).BERECHNUNG = 0
        T_BilanzGliederung_Original(15, 0).INDEX1 = 0
        T_BilanzGliederung_Original(15, 0).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(15, 0).BERECH1 = False


        T_BilanzGliederung_Original(16, 0).TEXT = "1. Kapital                              "
        T_BilanzGliederung_Original(16, 0).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(16, 0).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(16, 0).ART3 = 1           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(16, 0).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(16, 0).KOMMENTAR = 1
        T_BilanzGliederung_Original(16, 0).BERECHNUNG = 0
        T_BilanzGliederung_Original(16, 0).INDEX1 = 0
        T_BilanzGliederung_Original(16, 0).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(16, 0).BERECH1 = True


        '**************************************************************************************************************************

        T_BilanzGliederung_Original(17, 0).TEXT = "2. Fremdkapital                         "
        T_BilanzGliederung_Original(17, 0).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(17, 0).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(17, 0).ART3 = 1           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(17, 0).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(17, 0).KOMMENTAR = 1
        T_BilanzGliederung_Original(17, 0).BERECHNUNG = 0
        T_BilanzGliederung_Original(17, 0).INDEX1 = 0
        T_BilanzGliederung_Original(17, 0).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(17, 0).BERECH1 = True

        '****************************************************************************************************************************

        T_BilanzGliederung_Original(18, 0).TEXT = "II. Verbindlichkeiten                   "
        T_BilanzGliederung_Original(18, 0).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(18, 0).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(18, 0).ART3 = 1           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(18, 0).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(18, 0).KOMMENTAR = 2
        T_BilanzGliederung_Original(18, 0).BERECHNUNG = 0
        T_BilanzGliederung_Original(18, 0).INDEX1 = 0
        T_BilanzGliederung_Original(18, 0).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(18, 0).BERECH1 = False

        T_BilanzGliederung_Original(19, 0).TEXT = "1. langfr. Verbindlichkeiten                    "
        T_BilanzGliederung_Original(19, 0).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        ' "00101" is the long-term creditor category and row 20 uses "00100" for short-term
        ' creditors. This mirrors the debtor split on the AKTIV side.
        T_BilanzGliederung_Original(19, 0).ART2 = "00101"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(19, 0).ART3 = 1           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(19, 0).INFO = "langfr. Verb. sind eine Sonderform der Bestandskonten und wurden nur wegen der versch. betriebswirtschaftlichen Berechnungen getrennt (OP).                     "
        T_BilanzGliederung_Original(19, 0).KOMMENTAR = 1
        T_BilanzGliederung_Original(19, 0).BERECHNUNG = 0
        T_BilanzGliederung_Original(19, 0).INDEX1 = 0
        T_BilanzGliederung_Original(19, 0).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(19, 0).BERECH1 = True

        '**************************************************************************************************************************

        T_BilanzGliederung_Original(20, 0).TEXT = "2. kurzfr. Verbindlichkeiten                    "
        T_BilanzGliederung_Original(20, 0).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(20, 0).ART2 = "00100"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(20, 0).ART3 = 1           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(20, 0).INFO = "kurzfr. Verb. sind eine Sonderform der Bestandskonten und wurden nur wegen der versch. betriebswirtschaftlichen Berechnungen getrennt (OP).                     "
        T_BilanzGliederung_Original(20, 0).KOMMENTAR = 1
        T_BilanzGliederung_Original(20, 0).BERECHNUNG = 0
        T_BilanzGliederung_Original(20, 0).INDEX1 = 0
        T_BilanzGliederung_Original(20, 0).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(20, 0).BERECH1 = True

        '**************************************************************************************************************************************************
        '-----------------------------------------------------------------------------------------------------------------------------------------------------------------------------
        '**************************************************************************************************************************************************

        T_BilanzGliederung_Original(21, 0).TEXT = "(3) GuV                                 "
        ' From index 21 on, the rows are GuV rows. ABSCHLUSS_AUF switches to 1 and ART3 to 2
        ' together, and both must change whenever a row moves between balance and GuV.
        T_BilanzGliederung_Original(21, 0).ABSCHLUSS_AUF = 1  ' 1 ==> GUV
        T_BilanzGliederung_Original(21, 0).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(21, 0).ART3 = 2           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(21, 0).INFO = "Gliederung für alle GUV-Konten                                                                                                                                  "
        T_BilanzGliederung_Original(21, 0).KOMMENTAR = 4
        T_BilanzGliederung_Original(21, 0).BERECHNUNG = 0
        T_BilanzGliederung_Original(21, 0).INDEX1 = 0
        T_BilanzGliederung_Original(21, 0).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(21, 0).BERECH1 = False

        T_BilanzGliederung_Original(22, 0).TEXT = "I. Erträge                              "
        T_BilanzGliederung_Original(22, 0).ABSCHLUSS_AUF = 1  ' 1 ==> GUV
        ' "01010" is the Umsatzerlöse category in Offene_Posten, used here for the private income
        ' rows.
        T_BilanzGliederung_Original(22, 0).ART2 = "01010"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(22, 0).ART3 = 2           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(22, 0).INFO = "Erfolgskonten zeigen, woher die Erlöse kommen.                                                                                                                  "
        T_BilanzGliederung_Original(22, 0).KOMMENTAR = 2
        T_BilanzGliederung_Original(22, 0).BERECHNUNG = 0
        T_BilanzGliederung_Original(22, 0).INDEX1 = 0
        T_BilanzGliederung_Original(22, 0).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(22, 0).BERECH1 = True

        '*************************************************************************************************************************

        T_BilanzGliederung_Original(23, 0).TEXT = "1. Lohn/Gehalt                          "
        T_BilanzGliederung_Original(23, 0).ABSCHLUSS_AUF = 1  ' 1 ==> GUV
        T_BilanzGliederung_Original(23, 0).ART2 = "01010"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(23, 0).ART3 = 2           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(23, 0).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(23, 0).KOMMENTAR = 1
        T_BilanzGliederung_Original(23, 0).BERECHNUNG = 0
        T_BilanzGliederung_Original(23, 0).INDEX1 = 0
        T_BilanzGliederung_Original(23, 0).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(23, 0).BERECH1 = True

        T_BilanzGliederung_Original(24, 0).TEXT = "2. sonstige Erträge                     "
        T_BilanzGliederung_Original(24, 0).ABSCHLUSS_AUF = 1  ' 1 ==> GUV
        T_BilanzGliederung_Original(24, 0).ART2 = "01010"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(24, 0).ART3 = 2           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(24, 0).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(24, 0).KOMMENTAR = 1
        T_BilanzGliederung_Original(24, 0).BERECHNUNG = 0
        T_BilanzGliederung_Original(24, 0).INDEX1 = 0
        T_BilanzGliederung_Original(24, 0).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(24, 0).BERECH1 = True

        '*************************************************************************************************************************

        T_BilanzGliederung_Original(25, 0).TEXT = "II. Aufwendungen                        "
        T_BilanzGliederung_Original(25, 0).ABSCHLUSS_AUF = 1  ' 1 ==> GUV
        ' The expense heading uses "01011", the Materialeinsatz category. Most child rows below
        ' use "01100" instead.
        T_BilanzGliederung_Original(25, 0).ART2 = "01011"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(25, 0).ART3 = 2           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(25, 0).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(25, 0).KOMMENTAR = 2
        T_BilanzGliederung_Original(25, 0).BERECHNUNG = 0
        T_BilanzGliederung_Original(25, 0).INDEX1 = 0
        T_BilanzGliederung_Original(25, 0).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(25, 0).BERECH1 = False

        T_BilanzGliederung_Original(26, 0).TEXT = "1. Aufw. für Wohnung                    "
        T_BilanzGliederung_Original(26, 0).ABSCHLUSS_AUF = 1  ' 1 ==> GUV
        T_BilanzGliederung_Original(26, 0).ART2 = "01100"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(26, 0).ART3 = 2           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(26, 0).INFO = "Wohnungseinrichtung, Möbel, etc.                                                                                                                                "
        T_BilanzGliederung_Original(26, 0).KOMMENTAR = 1
        T_BilanzGliederung_Original(26, 0).BERECHNUNG = 0
        T_BilanzGliederung_Original(26, 0).INDEX1 = 0
        T_BilanzGliederung_Original(26, 0).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(26, 0).BERECH1 = True

        T_BilanzGliederung_Original(27, 0).TEXT = "2. Aufw. für Arbeit                     "
        T_BilanzGliederung_Original(27, 0).ABSCHLUSS_AUF = 1  ' 1 ==> GUV
        T_BilanzGliederung_Original(27, 0).ART2 = "01100"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(27, 0).ART3 = 2           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(27, 0).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(27, 0).KOMMENTAR = 1
        T_BilanzGliederung_Original(27, 0).BERECHNUNG = 0
        T_BilanzGliederung_Original(27, 0).INDEX1 = 0
        T_BilanzGliederung_Original(27, 0).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(27, 0).BERECH1 = True

        T_BilanzGliederung_Original(28, 0).TEXT = "3. Aufw. für Computer/Musik             "
        T_BilanzGliederung_Original(28, 0).ABSCHLUSS_AUF = 1  ' 1 ==> GUV
        T_BilanzGliederung_Original(28, 0).ART2 = "01011"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(28, 0).ART3 = 2           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(28, 0).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(28, 0).KOMMENTAR = 1
        T_BilanzGliederung_Original(28, 0).BERECHNUNG = 0
        T_BilanzGliederung_Original(28, 0).INDEX1 = 0
        T_BilanzGliederung_Original(28, 0).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(28, 0).BERECH1 = True

        T_BilanzGliederung_Original(29, 0).TEXT = "4. Aufw. für Vergnügen                  "
        T_BilanzGliederung_Original(29, 0).ABSCHLUSS_AUF = 1  ' 1 ==> GUV
        T_BilanzGliederung_Original(29, 0).ART2 = "01100"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(29, 0).ART3 = 2           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(29, 0).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(29, 0).KOMMENTAR = 1
        T_BilanzGliederung_Original(29, 0).BERECHNUNG = 0
        T_BilanzGliederung_Original(29, 0).INDEX1 = 0
        T_BilanzGliederung_Original(29, 0).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(29, 0).BERECH1 = True

        T_BilanzGliederung_Original(30, 0).TEXT = "5. Aufw. für Versicherungen             "
        T_BilanzGliederung_Original(30, 0).ABSCHLUSS_AUF = 1  ' 1 ==> GUV
        T_BilanzGliederung_Original(30, 0).ART2 = "01100"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(30, 0).ART3 = 2           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(30, 0).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(30, 0).KOMMENTAR = 1
        T_BilanzGliederung_Original(30, 0).BERECHNUNG = 0
        T_BilanzGliederung_Original(30, 0).INDEX1 = 0
        T_BilanzGliederung_Original(30, 0).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(30, 0).BERECH1 = True

        T_BilanzGliederung_Original(31, 0).TEXT = "6. Aufw. für tägliches Überleben        "
        T_BilanzGliederung_Original(31, 0).ABSCHLUSS_AUF = 1  ' 1 ==> GUV
        T_BilanzGliederung_Original(31, 0).ART2 = "01100"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(31, 0).ART3 = 2           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(31, 0).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(31, 0).KOMMENTAR = 1
        T_BilanzGliederung_Original(31, 0).BERECHNUNG = 0
        T_BilanzGliederung_Original(31, 0).INDEX1 = 0
        T_BilanzGliederung_Original(31, 0).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(31, 0).BERECH1 = True

        T_BilanzGliederung_Original(32, 0).TEXT = "7. sonst. Aufwendungen                  "
        T_BilanzGliederung_Original(32, 0).ABSCHLUSS_AUF = 1  ' 1 ==> GUV
        ' "01111" is the category named so.betr.Aufwend. in Offene_Posten.
        T_BilanzGliederung_Original(32, 0).ART2 = "01111"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(32, 0).ART3 = 2           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(32, 0).INFO = "Erfolgskonten zeigen, woher die Aufwendungen kommen.                                                                                                            "
        T_BilanzGliederung_Original(32, 0).KOMMENTAR = 1
        T_BilanzGliederung_Original(32, 0).BERECHNUNG = 0
        T_BilanzGliederung_Original(32, 0).INDEX1 = 0
        T_BilanzGliederung_Original(32, 0).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(32, 0).BERECH1 = True

        '**************************************************************************************************************************************************
        '-----------------------------------------------------------------------------------------------------------------------------------------------------------------------------
        '**************************************************************************************************************************************************

        T_BilanzGliederung_Original(33, 0).TEXT = "(4) Sonstige                            "
        ' The last section holds the rows that are not ordinary accounts. ART3 = 3 sets them apart
        ' from AKTIV, PASSIV and GuV.
        T_BilanzGliederung_Original(33, 0).ABSCHLUSS_AUF = 1  ' 1 ==> GUV
        T_BilanzGliederung_Original(33, 0).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(33, 0).ART3 = 3           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(33, 0).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(33, 0).KOMMENTAR = 4
        T_BilanzGliederung_Original(33, 0).BERECHNUNG = 0
        T_BilanzGliederung_Original(33, 0).INDEX1 = 0
        T_BilanzGliederung_Original(33, 0).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(33, 0).BERECH1 = False

        T_BilanzGliederung_Original(34, 0).TEXT = "1. System                               "
        ' The value 3 gives system rows their own closing kind. Per the INFO text, they are not
        ' closed onto another account.
        T_BilanzGliederung_Original(34, 0).ABSCHLUSS_AUF = 3  ' 0 ==> EBK
        T_BilanzGliederung_Original(34, 0).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(34, 0).ART3 = 3           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(34, 0).INFO = "SYSTEM-Konten werden nicht auf ein anderes Konto abgeschlossen (EBK).                                                                                           "
        T_BilanzGliederung_Original(34, 0).KOMMENTAR = 1
        T_BilanzGliederung_Original(34, 0).BERECHNUNG = 0
        T_BilanzGliederung_Original(34, 0).INDEX1 = 0
        T_BilanzGliederung_Original(34, 0).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(34, 0).BERECH1 = False

        T_BilanzGliederung_Original(35, 0).TEXT = "2. Unterkonto                           "
        ' Sub-account rows get 2. Per the INFO text, they are closed onto their parent account and
        ' exist only for clarity.
        T_BilanzGliederung_Original(35, 0).ABSCHLUSS_AUF = 2  ' 2 ==> keine Buchung
        T_BilanzGliederung_Original(35, 0).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(35, 0).ART3 = 3           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(35, 0).INFO = "Unterkonten werden auf Überkonten abgeschlossen und werden nur wegen der Übersichtlichkeit angelegt.                                                            "
        T_BilanzGliederung_Original(35, 0).KOMMENTAR = 1
        T_BilanzGliederung_Original(35, 0).BERECHNUNG = 0
        T_BilanzGliederung_Original(35, 0).INDEX1 = 0
        T_BilanzGliederung_Original(35, 0).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(35, 0).BERECH1 = False


        ' This is the last index of column 0, not the row count: 36 rows, 0 to 35. It must match
        ' the last row filled above, because KontenArten_Privat and KontenArten_Gewerblich loop up
        ' to it inclusively.
        GInt_T_KoAnz(0) = 35

        ' This is one below the last index: 34 here against 35 above. In column 1 the pair is 87
        ' against 88.
        T_Nichtkonten_Arten(0) = 34

    End Sub

    ''' <summary>
    ''' Fills column 1, the commercial outline, from row 0 up to row 69. kontenarten22 continues at
    ''' row 70, so both must run for the table to be complete.
    ''' </summary>
    Public Sub kontenarten2()

        ' Rows 0 to 37 are AKTIV, 38 to 62 PASSIV, from 63 on GuV, and 87 to 88 the other rows.
        ' Letter groups (A., B., C.) get KOMMENTAR 3, between the section level 4 and the
        ' Roman-numeral level 2.
        T_BilanzGliederung_Original(0, 1).TEXT = "(1) AKTIV                               "
        T_BilanzGliederung_Original(0, 1).ABSCHLUSS_AUF = 0  ' 0 ==> EBK
        T_BilanzGliederung_Original(0, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(0, 1).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(0, 1).INFO = "Vermögenswerte in der Bilanz                                                                                                                                    "
        T_BilanzGliederung_Original(0, 1).KOMMENTAR = 4
        T_BilanzGliederung_Original(0, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(0, 1).INDEX1 = 0
        T_BilanzGliederung_Original(0, 1).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(0, 1).BERECH1 = False

        '*********************************************************************************************************************************************

        T_BilanzGliederung_Original(1, 1).TEXT = "A. Anlagevermögen                       "
        T_BilanzGliederung_Original(1, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(1, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(1, 1).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(1, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(1, 1).KOMMENTAR = 3
        T_BilanzGliederung_Original(1, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(1, 1).INDEX1 = 0
        T_BilanzGliederung_Original(1, 1).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(1, 1).BERECH1 = False

        '*********************************************************************************************************************************************

        T_BilanzGliederung_Original(2, 1).TEXT = "I. Immaterielle Vermögensgegenstände    "
        T_BilanzGliederung_Original(2, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(2, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(2, 1).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(2, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(2, 1).KOMMENTAR = 2
        T_BilanzGliederung_Original(2, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(2, 1).INDEX1 = 0
        ' In this table a non-zero POS_KONTENPLAN always equals the row's own index: 2 here, 3 for
        ' row 3, and so on. Inserting a row means renumbering these values along with the indices.
        T_BilanzGliederung_Original(2, 1).POS_KONTENPLAN = 2
        T_BilanzGliederung_Original(2, 1).BERECH1 = False

        '*********************************************************************************************************************************************
        T_BilanzGliederung_Original(3, 1).TEXT = "1. Konzessionen,                        "
        T_BilanzGliederung_Original(3, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(3, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(3, 1).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(3, 1).INFO = "gewerbliche Schutzrechte und ähnliche Rechte und Werte sowie Lizenzen an solchen Rechten und Werten;                                                            "
        T_BilanzGliederung_Original(3, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(3, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(3, 1).INDEX1 = 0
        T_BilanzGliederung_Original(3, 1).POS_KONTENPLAN = 3
        T_BilanzGliederung_Original(3, 1).BERECH1 = True

        T_BilanzGliederung_Original(4, 1).TEXT = "2. Geschäfts- oder Firmenwert           "
        T_BilanzGliederung_Original(4, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(4, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(4, 1).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(4, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(4, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(4, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(4, 1).INDEX1 = 0
        T_BilanzGliederung_Original(4, 1).POS_KONTENPLAN = 4
        T_BilanzGliederung_Original(4, 1).BERECH1 = True

        T_BilanzGliederung_Original(5, 1).TEXT = "3. geleistete Anzahlungen               "
        T_BilanzGliederung_Original(5, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(5, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(5, 1).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(5, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(5, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(5, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(5, 1).INDEX1 = 0
        T_BilanzGliederung_Original(5, 1).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(5, 1).BERECH1 = True

        '*********************************************************************************************************************************************

        T_BilanzGliederung_Original(6, 1).TEXT = "II. Sachanlagen                         "
        T_BilanzGliederung_Original(6, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(6, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(6, 1).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(6, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(6, 1).KOMMENTAR = 2
        T_BilanzGliederung_Original(6, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(6, 1).INDEX1 = 0
        T_BilanzGliederung_Original(6, 1).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(6, 1).BERECH1 = False

        T_BilanzGliederung_Original(7, 1).TEXT = "1. Grundstücke,                         "
        T_BilanzGliederung_Original(7, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(7, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(7, 1).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(7, 1).INFO = "grundstücksgleiche Rechte und Bauten einschließlich der Bauten auf fremden Grundstücken                                                                         "
        T_BilanzGliederung_Original(7, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(7, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(7, 1).INDEX1 = 0
        T_BilanzGliederung_Original(7, 1).POS_KONTENPLAN = 7
        T_BilanzGliederung_Original(7, 1).BERECH1 = True

        T_BilanzGliederung_Original(8, 1).TEXT = "2. technische Anlagen und Maschinen     "
        T_BilanzGliederung_Original(8, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(8, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(8, 1).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(8, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(8, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(8, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(8, 1).INDEX1 = 0
        T_BilanzGliederung_Original(8, 1).POS_KONTENPLAN = 8
        T_BilanzGliederung_Original(8, 1).BERECH1 = True

        T_BilanzGliederung_Original(9, 1).TEXT = "3. andere Anlagen,                      "
        T_BilanzGliederung_Original(9, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(9, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(9, 1).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(9, 1).INFO = "Betriebs- und Geschäftsausstattung                                                                                                                              "
        T_BilanzGliederung_Original(9, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(9, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(9, 1).INDEX1 = 0
        T_BilanzGliederung_Original(9, 1).POS_KONTENPLAN = 9
        T_BilanzGliederung_Original(9, 1).BERECH1 = True

        T_BilanzGliederung_Original(10, 1).TEXT = "4. geleistete Anzahlungen,              "
        T_BilanzGliederung_Original(10, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(10, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(10, 1).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(10, 1).INFO = "und Anlagen im Bau                                                                                                                                              "
        T_BilanzGliederung_Original(10, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(10, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(10, 1).INDEX1 = 0
        T_BilanzGliederung_Original(10, 1).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(10, 1).BERECH1 = True

        '*********************************************************************************************************************************************

        T_BilanzGliederung_Original(11, 1).TEXT = "III. AV-Finanzanlagen                   "
        T_BilanzGliederung_Original(11, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(11, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(11, 1).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(11, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(11, 1).KOMMENTAR = 2
        T_BilanzGliederung_Original(11, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(11, 1).INDEX1 = 0
        T_BilanzGliederung_Original(11, 1).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(11, 1).BERECH1 = False

        T_BilanzGliederung_Original(12, 1).TEXT = "1. Anteile an verbundenen Unternehmen   "
        T_BilanzGliederung_Original(12, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(12, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(12, 1).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(12, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(12, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(12, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(12, 1).INDEX1 = 0
        T_BilanzGliederung_Original(12, 1).POS_KONTENPLAN = 12
        T_BilanzGliederung_Original(12, 1).BERECH1 = True

        ' TEXT is cut at 40 characters, as this title shows. Longer names continue in INFO, as in
        ' rows 3, 7 and 10.
        T_BilanzGliederung_Original(13, 1).TEXT = "2. Ausleihungen an verbundene Unternehme"
        T_BilanzGliederung_Original(13, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(13, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(13, 1).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(13, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(13, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(13, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(13, 1).INDEX1 = 0
        T_BilanzGliederung_Original(13, 1).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(13, 1).BERECH1 = True

        T_BilanzGliederung_Original(14, 1).TEXT = "3. Beteiligungen                        "
        T_BilanzGliederung_Original(14, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(14, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(14, 1).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(14, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(14, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(14, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(14, 1).INDEX1 = 0
        T_BilanzGliederung_Original(14, 1).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(14, 1).BERECH1 = True

        T_BilanzGliederung_Original(15, 1).TEXT = "4. Ausleihungen an Unternehmen;         "
        T_BilanzGliederung_Original(15, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(15, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(15, 1).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(15, 1).INFO = " mit denen ein Beteiligungsverhältnis besteht;                                                                                                                  "
        T_BilanzGliederung_Original(15, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(15, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(15, 1).INDEX1 = 0
        T_BilanzGliederung_Original(15, 1).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(15, 1).BERECH1 = True

        T_BilanzGliederung_Original(16, 1).TEXT = "5. Wertpapiere des Anlagevermögens      "
        T_BilanzGliederung_Original(16, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(16, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(16, 1).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(16, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(16, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(16, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(16, 1).INDEX1 = 0
        T_BilanzGliederung_Original(16, 1).POS_KONTENPLAN = 16
        T_BilanzGliederung_Original(16, 1).BERECH1 = True

        T_BilanzGliederung_Original(17, 1).TEXT = "6. sonstige Ausleihungen                "
        T_BilanzGliederung_Original(17, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(17, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(17, 1).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(17, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(17, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(17, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(17, 1).INDEX1 = 0
        T_BilanzGliederung_Original(17, 1).POS_KONTENPLAN = 17
        T_BilanzGliederung_Original(17, 1).BERECH1 = True

        '*********************************************************************************************************************************************

        T_BilanzGliederung_Original(18, 1).TEXT = "B. Umlaufvermögen                       "
        T_BilanzGliederung_Original(18, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(18, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(18, 1).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(18, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(18, 1).KOMMENTAR = 3
        T_BilanzGliederung_Original(18, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(18, 1).INDEX1 = 0
        T_BilanzGliederung_Original(18, 1).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(18, 1).BERECH1 = False

        '*********************************************************************************************************************************************

        T_BilanzGliederung_Original(19, 1).TEXT = "I. Vorräte                              "
        T_BilanzGliederung_Original(19, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(19, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(19, 1).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(19, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(19, 1).KOMMENTAR = 2
        T_BilanzGliederung_Original(19, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(19, 1).INDEX1 = 0
        T_BilanzGliederung_Original(19, 1).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(19, 1).BERECH1 = False

        T_BilanzGliederung_Original(20, 1).TEXT = "1. Roh-, Hilfs- und Betriebsstoffe      "
        T_BilanzGliederung_Original(20, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(20, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(20, 1).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(20, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(20, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(20, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(20, 1).INDEX1 = 0
        T_BilanzGliederung_Original(20, 1).POS_KONTENPLAN = 20
        T_BilanzGliederung_Original(20, 1).BERECH1 = True

        T_BilanzGliederung_Original(21, 1).TEXT = "2. unfertige Erzeugnisse, unfertige Leis"
        T_BilanzGliederung_Original(21, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(21, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(21, 1).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(21, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(21, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(21, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(21, 1).INDEX1 = 0
        T_BilanzGliederung_Original(21, 1).POS_KONTENPLAN = 21
        T_BilanzGliederung_Original(21, 1).BERECH1 = True

        T_BilanzGliederung_Original(22, 1).TEXT = "3. fertige Erzeugnisse und Waren        "
        T_BilanzGliederung_Original(22, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(22, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(22, 1).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(22, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(22, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(22, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(22, 1).INDEX1 = 0
        T_BilanzGliederung_Original(22, 1).POS_KONTENPLAN = 22
        T_BilanzGliederung_Original(22, 1).BERECH1 = True

        T_BilanzGliederung_Original(23, 1).TEXT = "4. geleistete Anzahlungen               "
        T_BilanzGliederung_Original(23, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(23, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(23, 1).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(23, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(23, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(23, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(23, 1).INDEX1 = 0
        T_BilanzGliederung_Original(23, 1).POS_KONTENPLAN = 23
        T_BilanzGliederung_Original(23, 1).BERECH1 = True

        '*********************************************************************************************************************************************

        T_BilanzGliederung_Original(24, 1).TEXT = "II. Forderungen und sonstige Vermögensge"
        T_BilanzGliederung_Original(24, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(24, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(24, 1).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(24, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(24, 1).KOMMENTAR = 2
        T_BilanzGliederung_Original(24, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(24, 1).INDEX1 = 0
        T_BilanzGliederung_Original(24, 1).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(24, 1).BERECH1 = False

        T_BilanzGliederung_Original(25, 1).TEXT = "1. Forderungen aus Lieferungen und Leist"
        T_BilanzGliederung_Original(25, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        ' Commercial receivables use the same open-item codes as the private ones: "00010"
        ' short-term, "00011" for the rows below.
        T_BilanzGliederung_Original(25, 1).ART2 = "00010"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(25, 1).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(25, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(25, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(25, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(25, 1).INDEX1 = 0
        T_BilanzGliederung_Original(25, 1).POS_KONTENPLAN = 25
        T_BilanzGliederung_Original(25, 1).BERECH1 = True

        T_BilanzGliederung_Original(26, 1).TEXT = "2. Forderungen gegen verbundene Unterneh"
        T_BilanzGliederung_Original(26, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(26, 1).ART2 = "00011"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(26, 1).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(26, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(26, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(26, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(26, 1).INDEX1 = 0
        T_BilanzGliederung_Original(26, 1).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(26, 1).BERECH1 = True

        T_BilanzGliederung_Original(27, 1).TEXT = "3. Forderungen gegen Unternehmen        "
        T_BilanzGliederung_Original(27, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(27, 1).ART2 = "00011"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(27, 1).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(27, 1).INFO = "... mit denen ein Beteiligungsverhältnis besteht                                                                                                                "
        T_BilanzGliederung_Original(27, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(27, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(27, 1).INDEX1 = 0
        T_BilanzGliederung_Original(27, 1).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(27, 1).BERECH1 = True

        T_BilanzGliederung_Original(28, 1).TEXT = "4. sonstige Vermögensgegenstände        "
        T_BilanzGliederung_Original(28, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(28, 1).ART2 = "00011"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(28, 1).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(28, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(28, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(28, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(28, 1).INDEX1 = 0
        T_BilanzGliederung_Original(28, 1).POS_KONTENPLAN = 28
        T_BilanzGliederung_Original(28, 1).BERECH1 = True

        '*********************************************************************************************************************************************

        T_BilanzGliederung_Original(29, 1).TEXT = "III. Wertpapiere                        "
        T_BilanzGliederung_Original(29, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(29, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(29, 1).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(29, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(29, 1).KOMMENTAR = 2
        T_BilanzGliederung_Original(29, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(29, 1).INDEX1 = 0
        T_BilanzGliederung_Original(29, 1).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(29, 1).BERECH1 = False

        T_BilanzGliederung_Original(30, 1).TEXT = "1. Anteile an verbundenen Unternehmen   "
        T_BilanzGliederung_Original(30, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(30, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(30, 1).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(30, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(30, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(30, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(30, 1).INDEX1 = 0
        T_BilanzGliederung_Original(30, 1).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(30, 1).BERECH1 = True

        T_BilanzGliederung_Original(31, 1).TEXT = "2. eigene Anteile                       "
        T_BilanzGliederung_Original(31, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(31, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(31, 1).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(31, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(31, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(31, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(31, 1).INDEX1 = 0
        T_BilanzGliederung_Original(31, 1).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(31, 1).BERECH1 = True

        T_BilanzGliederung_Original(32, 1).TEXT = "3. sonstige Wertpapiere                 "
        T_BilanzGliederung_Original(32, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(32, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(32, 1).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(32, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(32, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(32, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(32, 1).INDEX1 = 0
        T_BilanzGliederung_Original(32, 1).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(32, 1).BERECH1 = True

        '*********************************************************************************************************************************************

        T_BilanzGliederung_Original(33, 1).TEXT = "IV. Kasse, Bank                         "
        T_BilanzGliederung_Original(33, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(33, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(33, 1).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(33, 1).INFO = "Schecks, Kassenbestand, Bundesbank- Postgiroguthaben, Guthaben bei Kreditinstituten                                                                             "
        T_BilanzGliederung_Original(33, 1).KOMMENTAR = 2
        T_BilanzGliederung_Original(33, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(33, 1).INDEX1 = 0
        T_BilanzGliederung_Original(33, 1).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(33, 1).BERECH1 = False

        T_BilanzGliederung_Original(34, 1).TEXT = "1. Wertpapiere                          "
        T_BilanzGliederung_Original(34, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        ' Bank-type rows in the commercial outline reuse "01001". Cash at row 36 reuses "01000",
        ' the same codes as the private outline.
        T_BilanzGliederung_Original(34, 1).ART2 = "01001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(34, 1).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(34, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(34, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(34, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(34, 1).INDEX1 = 0
        T_BilanzGliederung_Original(34, 1).POS_KONTENPLAN = 34
        T_BilanzGliederung_Original(34, 1).BERECH1 = True

        T_BilanzGliederung_Original(35, 1).TEXT = "2. Bank                                 "
        T_BilanzGliederung_Original(35, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(35, 1).ART2 = "01001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(35, 1).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(35, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(35, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(35, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(35, 1).INDEX1 = 0
        T_BilanzGliederung_Original(35, 1).POS_KONTENPLAN = 35
        T_BilanzGliederung_Original(35, 1).BERECH1 = True

        T_BilanzGliederung_Original(36, 1).TEXT = "3. Kasse                                "
        T_BilanzGliederung_Original(36, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(36, 1).ART2 = "01000"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(36, 1).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(36, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(36, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(36, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(36, 1).INDEX1 = 0
        T_BilanzGliederung_Original(36, 1).POS_KONTENPLAN = 36
        T_BilanzGliederung_Original(36, 1).BERECH1 = True

        '*********************************************************************************************************************************************

        T_BilanzGliederung_Original(37, 1).TEXT = "C. Rechnungsabgrenzungsposten           "
        T_BilanzGliederung_Original(37, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(37, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(37, 1).ART3 = 0           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(37, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(37, 1).KOMMENTAR = 3
        T_BilanzGliederung_Original(37, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(37, 1).INDEX1 = 0
        T_BilanzGliederung_Original(37, 1).POS_KONTENPLAN = 37
        T_BilanzGliederung_Original(37, 1).BERECH1 = False

        '**************************************************************************************************************************************************
        '-----------------------------------------------------------------------------------------------------------------------------------------------------------------------------
        '**************************************************************************************************************************************************

        T_BilanzGliederung_Original(38, 1).TEXT = "(2) PASSIV                              "
        ' The PASSIV section of the commercial outline starts at index 38, with ART3 = 1.
        T_BilanzGliederung_Original(38, 1).ABSCHLUSS_AUF = 0  ' 0 ==> EBK
        T_BilanzGliederung_Original(38, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(38, 1).ART3 = 1           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(38, 1).INFO = "Herkunft des Kapitals                                                                                                                                           "
        T_BilanzGliederung_Original(38, 1).KOMMENTAR = 4
        T_BilanzGliederung_Original(38, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(38, 1).INDEX1 = 0
        T_BilanzGliederung_Original(38, 1).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(38, 1).BERECH1 = False


        T_BilanzGliederung_Original(39, 1).TEXT = "A. Eigenkapital                         "
        T_BilanzGliederung_Original(39, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(39, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(39, 1).ART3 = 1           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(39, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(39, 1).KOMMENTAR = 3
        T_BilanzGliederung_Original(39, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(39, 1).INDEX1 = 0
        T_BilanzGliederung_Original(39, 1).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(39, 1).BERECH1 = False

        T_BilanzGliederung_Original(40, 1).TEXT = "I. Gekennzeichnetes Kapital             "
        T_BilanzGliederung_Original(40, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(40, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(40, 1).ART3 = 1           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(40, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(40, 1).KOMMENTAR = 2
        T_BilanzGliederung_Original(40, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(40, 1).INDEX1 = 0
        T_BilanzGliederung_Original(40, 1).POS_KONTENPLAN = 40
        T_BilanzGliederung_Original(40, 1).BERECH1 = False

        T_BilanzGliederung_Original(41, 1).TEXT = "II. Kapitalrücklage                     "
        T_BilanzGliederung_Original(41, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(41, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(41, 1).ART3 = 1           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(41, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(41, 1).KOMMENTAR = 2
        T_BilanzGliederung_Original(41, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(41, 1).INDEX1 = 0
        T_BilanzGliederung_Original(41, 1).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(41, 1).BERECH1 = False

        T_BilanzGliederung_Original(42, 1).TEXT = "III. Gewinnrücklagen                    "
        T_BilanzGliederung_Original(42, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(42, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(42, 1).ART3 = 1           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(42, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(42, 1).KOMMENTAR = 2
        T_BilanzGliederung_Original(42, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(42, 1).INDEX1 = 0
        T_BilanzGliederung_Original(42, 1).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(42, 1).BERECH1 = False

        T_BilanzGliederung_Original(43, 1).TEXT = "1. gesetzliche Rücklage                 "
        T_BilanzGliederung_Original(43, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(43, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(43, 1).ART3 = 1           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(43, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(43, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(43, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(43, 1).INDEX1 = 0
        T_BilanzGliederung_Original(43, 1).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(43, 1).BERECH1 = True

        T_BilanzGliederung_Original(44, 1).TEXT = "2. Rücklage für eigene Anteile          "
        T_BilanzGliederung_Original(44, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(44, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(44, 1).ART3 = 1           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(44, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(44, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(44, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(44, 1).INDEX1 = 0
        T_BilanzGliederung_Original(44, 1).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(44, 1).BERECH1 = True

        T_BilanzGliederung_Original(45, 1).TEXT = "3. satzungsmäßige Rücklagen             "
        T_BilanzGliederung_Original(45, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(45, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(45, 1).ART3 = 1           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(45, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(45, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(45, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(45, 1).INDEX1 = 0
        T_BilanzGliederung_Original(45, 1).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(45, 1).BERECH1 = True

        T_BilanzGliederung_Original(46, 1).TEXT = "4. andere Gewinnrücklagen               "
        T_BilanzGliederung_Original(46, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(46, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(46, 1).ART3 = 1           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(46, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(46, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(46, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(46, 1).INDEX1 = 0
        T_BilanzGliederung_Original(46, 1).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(46, 1).BERECH1 = True

        T_BilanzGliederung_Original(47, 1).TEXT = "IV. Gewinnvortrag/Verlustvortrag        "
        T_BilanzGliederung_Original(47, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(47, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(47, 1).ART3 = 1           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(47, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(47, 1).KOMMENTAR = 2
        T_BilanzGliederung_Original(47, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(47, 1).INDEX1 = 0
        T_BilanzGliederung_Original(47, 1).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(47, 1).BERECH1 = False

        T_BilanzGliederung_Original(48, 1).TEXT = "V. Jahresüberschuß/Jahresfehlbetrag     "
        T_BilanzGliederung_Original(48, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(48, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(48, 1).ART3 = 1           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(48, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(48, 1).KOMMENTAR = 2
        T_BilanzGliederung_Original(48, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(48, 1).INDEX1 = 0
        T_BilanzGliederung_Original(48, 1).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(48, 1).BERECH1 = False

        T_BilanzGliederung_Original(49, 1).TEXT = "B. Rückstellungen                       "
        T_BilanzGliederung_Original(49, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(49, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(49, 1).ART3 = 1           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(49, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(49, 1).KOMMENTAR = 3
        T_BilanzGliederung_Original(49, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(49, 1).INDEX1 = 0
        T_BilanzGliederung_Original(49, 1).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(49, 1).BERECH1 = False

        T_BilanzGliederung_Original(50, 1).TEXT = "1. Rückstellungen f. Pensionen          "
        T_BilanzGliederung_Original(50, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(50, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(50, 1).ART3 = 1           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(50, 1).INFO = "... und ähnliche Verpflichtungen                                                                                                                                "
        T_BilanzGliederung_Original(50, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(50, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(50, 1).INDEX1 = 0
        T_BilanzGliederung_Original(50, 1).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(50, 1).BERECH1 = True

        T_BilanzGliederung_Original(51, 1).TEXT = "2. Steuerrückstellungen                 "
        T_BilanzGliederung_Original(51, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(51, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(51, 1).ART3 = 1           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(51, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(51, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(51, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(51, 1).INDEX1 = 0
        T_BilanzGliederung_Original(51, 1).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(51, 1).BERECH1 = True

        T_BilanzGliederung_Original(52, 1).TEXT = "3. sonstige Rückstellungen              "
        T_BilanzGliederung_Original(52, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(52, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(52, 1).ART3 = 1           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(52, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(52, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(52, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(52, 1).INDEX1 = 0
        T_BilanzGliederung_Original(52, 1).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(52, 1).BERECH1 = True

        '*********************************************************************************************************************************************

        T_BilanzGliederung_Original(53, 1).TEXT = "C. Verbindlichkeiten                    "
        T_BilanzGliederung_Original(53, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(53, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(53, 1).ART3 = 1           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(53, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(53, 1).KOMMENTAR = 3
        T_BilanzGliederung_Original(53, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(53, 1).INDEX1 = 0
        T_BilanzGliederung_Original(53, 1).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(53, 1).BERECH1 = True

        T_BilanzGliederung_Original(54, 1).TEXT = "1. Anleihen,                            "
        T_BilanzGliederung_Original(54, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        ' Bonds and bank liabilities use the long-term creditor code "00101". The following
        ' liability rows use the short-term code "00100".
        T_BilanzGliederung_Original(54, 1).ART2 = "00101"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(54, 1).ART3 = 1           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(54, 1).INFO = "davon konvertibel                                                                                                                                               "
        T_BilanzGliederung_Original(54, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(54, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(54, 1).INDEX1 = 0
        T_BilanzGliederung_Original(54, 1).POS_KONTENPLAN = 54
        T_BilanzGliederung_Original(54, 1).BERECH1 = True

        T_BilanzGliederung_Original(55, 1).TEXT = "2. Verbindlichkeiten gegenüber          "
        T_BilanzGliederung_Original(55, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(55, 1).ART2 = "00101"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(55, 1).ART3 = 1           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(55, 1).INFO = "Kreditinstituten                                                                                                                                                "
        T_BilanzGliederung_Original(55, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(55, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(55, 1).INDEX1 = 0
        T_BilanzGliederung_Original(55, 1).POS_KONTENPLAN = 55
        T_BilanzGliederung_Original(55, 1).BERECH1 = True

        T_BilanzGliederung_Original(56, 1).TEXT = "3. erhaltene Anzahlungen                "
        T_BilanzGliederung_Original(56, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(56, 1).ART2 = "00100"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(56, 1).ART3 = 1           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(56, 1).INFO = "auf Bestellungen                                                                                                                                                "
        T_BilanzGliederung_Original(56, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(56, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(56, 1).INDEX1 = 0
        T_BilanzGliederung_Original(56, 1).POS_KONTENPLAN = 56
        T_BilanzGliederung_Original(56, 1).BERECH1 = True

        T_BilanzGliederung_Original(57, 1).TEXT = "4. Verbindlichkeiten aus Lieferungen    "
        T_BilanzGliederung_Original(57, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(57, 1).ART2 = "00100"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(57, 1).ART3 = 1           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(57, 1).INFO = "und Leistungen                                                                                                                                                  "
        T_BilanzGliederung_Original(57, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(57, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(57, 1).INDEX1 = 0
        T_BilanzGliederung_Original(57, 1).POS_KONTENPLAN = 57
        T_BilanzGliederung_Original(57, 1).BERECH1 = True

        T_BilanzGliederung_Original(58, 1).TEXT = "5. Verbindlichkeiten aus der Annahme    "
        T_BilanzGliederung_Original(58, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(58, 1).ART2 = "00100"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(58, 1).ART3 = 1           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(58, 1).INFO = "gezogener Wechsel und der Ausstellung eigener Wechsel                                                                                                           "
        T_BilanzGliederung_Original(58, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(58, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(58, 1).INDEX1 = 0
        T_BilanzGliederung_Original(58, 1).POS_KONTENPLAN = 58
        T_BilanzGliederung_Original(58, 1).BERECH1 = True

        T_BilanzGliederung_Original(59, 1).TEXT = "6. Verbindlichkeiten gegenüber verbunden"
        T_BilanzGliederung_Original(59, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(59, 1).ART2 = "00100"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(59, 1).ART3 = 1           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(59, 1).INFO = "Verbindlichkeiten gegenüber verbunden                                                                                                                           "
        T_BilanzGliederung_Original(59, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(59, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(59, 1).INDEX1 = 0
        T_BilanzGliederung_Original(59, 1).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(59, 1).BERECH1 = True

        T_BilanzGliederung_Original(60, 1).TEXT = "7. Verbindlichkeiten                    "
        T_BilanzGliederung_Original(60, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(60, 1).ART2 = "00100"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(60, 1).ART3 = 1           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(60, 1).INFO = "gegenüber Unternehmen, mit denen ein Beteiligungsverhältnis besteht                                                                                             "
        T_BilanzGliederung_Original(60, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(60, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(60, 1).INDEX1 = 0
        T_BilanzGliederung_Original(60, 1).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(60, 1).BERECH1 = True

        T_BilanzGliederung_Original(61, 1).TEXT = "8. sonstige Verbindlichkeiten,          "
        T_BilanzGliederung_Original(61, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(61, 1).ART2 = "00100"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(61, 1).ART3 = 1           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(61, 1).INFO = "davon aus Steuern, davon im Rahmen der sozialen Sicherheit                                                                                                      "
        T_BilanzGliederung_Original(61, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(61, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(61, 1).INDEX1 = 0
        T_BilanzGliederung_Original(61, 1).POS_KONTENPLAN = 61
        T_BilanzGliederung_Original(61, 1).BERECH1 = True

        '*********************************************************************************************************************************************

        T_BilanzGliederung_Original(62, 1).TEXT = "D. Rechnungsabgrenzungsposten           "
        T_BilanzGliederung_Original(62, 1).ABSCHLUSS_AUF = 0  ' 1 ==> GUV
        T_BilanzGliederung_Original(62, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(62, 1).ART3 = 1           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(62, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(62, 1).KOMMENTAR = 3
        T_BilanzGliederung_Original(62, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(62, 1).INDEX1 = 0
        T_BilanzGliederung_Original(62, 1).POS_KONTENPLAN = 62
        T_BilanzGliederung_Original(62, 1).BERECH1 = False

        '**************************************************************************************************************************************************
        '-----------------------------------------------------------------------------------------------------------------------------------------------------------------------------
        '**************************************************************************************************************************************************

        T_BilanzGliederung_Original(63, 1).TEXT = "(3) GUV                                 "
        ' The commercial GuV starts at index 63. ABSCHLUSS_AUF and ART3 switch together, as in the
        ' private outline.
        T_BilanzGliederung_Original(63, 1).ABSCHLUSS_AUF = 1  ' 1 ==> GUV
        T_BilanzGliederung_Original(63, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(63, 1).ART3 = 2           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(63, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(63, 1).KOMMENTAR = 4
        T_BilanzGliederung_Original(63, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(63, 1).INDEX1 = 0
        T_BilanzGliederung_Original(63, 1).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(63, 1).BERECH1 = False

        T_BilanzGliederung_Original(64, 1).TEXT = "1. Umsatzerlöse                         "
        T_BilanzGliederung_Original(64, 1).ABSCHLUSS_AUF = 1  ' 1 ==> GUV
        T_BilanzGliederung_Original(64, 1).ART2 = "01010"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(64, 1).ART3 = 2           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(64, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(64, 1).KOMMENTAR = 2
        T_BilanzGliederung_Original(64, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(64, 1).INDEX1 = 0
        T_BilanzGliederung_Original(64, 1).POS_KONTENPLAN = 64
        T_BilanzGliederung_Original(64, 1).BERECH1 = True

        T_BilanzGliederung_Original(65, 1).TEXT = "2. Erhöhung oder Verminderung des Bestan"
        T_BilanzGliederung_Original(65, 1).ABSCHLUSS_AUF = 1  ' 1 ==> GUV
        T_BilanzGliederung_Original(65, 1).ART2 = "01010"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(65, 1).ART3 = 2           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(65, 1).INFO = "an fertigen und unfertigen Erzeugnissen (Bestandsveränderungen)                                                                                                 "
        T_BilanzGliederung_Original(65, 1).KOMMENTAR = 2
        T_BilanzGliederung_Original(65, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(65, 1).INDEX1 = 0
        T_BilanzGliederung_Original(65, 1).POS_KONTENPLAN = 65
        T_BilanzGliederung_Original(65, 1).BERECH1 = True

        T_BilanzGliederung_Original(66, 1).TEXT = "3. andere aktivierte Eigenleistungen    "
        T_BilanzGliederung_Original(66, 1).ABSCHLUSS_AUF = 1  ' 1 ==> GUV
        T_BilanzGliederung_Original(66, 1).ART2 = "01010"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(66, 1).ART3 = 2           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(66, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(66, 1).KOMMENTAR = 2
        T_BilanzGliederung_Original(66, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(66, 1).INDEX1 = 0
        T_BilanzGliederung_Original(66, 1).POS_KONTENPLAN = 66
        T_BilanzGliederung_Original(66, 1).BERECH1 = True

        T_BilanzGliederung_Original(67, 1).TEXT = "4. sonstige betriebliche Erträge        "
        T_BilanzGliederung_Original(67, 1).ABSCHLUSS_AUF = 1  ' 1 ==> GUV
        T_BilanzGliederung_Original(67, 1).ART2 = "01011"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(67, 1).ART3 = 2           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(67, 1).INFO = "sonstige betriebliche Erträge                                                                                                                                   "
        T_BilanzGliederung_Original(67, 1).KOMMENTAR = 2
        T_BilanzGliederung_Original(67, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(67, 1).INDEX1 = 0
        T_BilanzGliederung_Original(67, 1).POS_KONTENPLAN = 67
        T_BilanzGliederung_Original(67, 1).BERECH1 = True

        T_BilanzGliederung_Original(68, 1).TEXT = "5. Materialaufwand                      "
        T_BilanzGliederung_Original(68, 1).ABSCHLUSS_AUF = 1  ' 1 ==> GUV
        T_BilanzGliederung_Original(68, 1).ART2 = "01011"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(68, 1).ART3 = 2           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(68, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(68, 1).KOMMENTAR = 2
        T_BilanzGliederung_Original(68, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(68, 1).INDEX1 = 0
        T_BilanzGliederung_Original(68, 1).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(68, 1).BERECH1 = True

        T_BilanzGliederung_Original(69, 1).TEXT = "a) MA: Aufwendungen für Roh-, Hilfs-    "
        T_BilanzGliederung_Original(69, 1).ABSCHLUSS_AUF = 1  ' 1 ==> GUV
        T_BilanzGliederung_Original(69, 1).ART2 = "01011"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(69, 1).ART3 = 2           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(69, 1).INFO = "und Betriebsstoffe und für bezogene Waren                                                                                                                       "
        T_BilanzGliederung_Original(69, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(69, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(69, 1).INDEX1 = 0
        T_BilanzGliederung_Original(69, 1).POS_KONTENPLAN = 69
        ' This is the last row kontenarten2 fills. Row 70 onward is set in kontenarten22.
        T_BilanzGliederung_Original(69, 1).BERECH1 = True

    End Sub

    ''' <summary>
    ''' Continues column 1 from row 70 to row 88. It has to run after kontenarten2, since
    ''' KontenArten_Privat and KontenArten_Gewerblich copy rows 0 to GInt_T_KoAnz(1) as one block.
    ''' </summary>
    Public Sub kontenarten22()

        T_BilanzGliederung_Original(70, 1).TEXT = "b) MA:Aufwendungen für bezog. Leistungen"
        T_BilanzGliederung_Original(70, 1).ABSCHLUSS_AUF = 1  ' 1 ==> GUV
        T_BilanzGliederung_Original(70, 1).ART2 = "01011"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(70, 1).ART3 = 2           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(70, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(70, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(70, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(70, 1).INDEX1 = 0
        T_BilanzGliederung_Original(70, 1).POS_KONTENPLAN = 70
        T_BilanzGliederung_Original(70, 1).BERECH1 = True

        T_BilanzGliederung_Original(71, 1).TEXT = "6. Personalaufwand                      "
        T_BilanzGliederung_Original(71, 1).ABSCHLUSS_AUF = 1  ' 1 ==> GUV
        T_BilanzGliederung_Original(71, 1).ART2 = "01100"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(71, 1).ART3 = 2           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(71, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(71, 1).KOMMENTAR = 2
        T_BilanzGliederung_Original(71, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(71, 1).INDEX1 = 0
        T_BilanzGliederung_Original(71, 1).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(71, 1).BERECH1 = True

        T_BilanzGliederung_Original(72, 1).TEXT = "a) PA: Löhne und Gehälter               "
        T_BilanzGliederung_Original(72, 1).ABSCHLUSS_AUF = 1  ' 1 ==> GUV
        T_BilanzGliederung_Original(72, 1).ART2 = "01100"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(72, 1).ART3 = 2           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(72, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(72, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(72, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(72, 1).INDEX1 = 0
        T_BilanzGliederung_Original(72, 1).POS_KONTENPLAN = 72
        T_BilanzGliederung_Original(72, 1).BERECH1 = True

        T_BilanzGliederung_Original(73, 1).TEXT = "b) PA: soziale Abgaben und Aufwendungen "
        T_BilanzGliederung_Original(73, 1).ABSCHLUSS_AUF = 1  ' 1 ==> GUV
        T_BilanzGliederung_Original(73, 1).ART2 = "01100"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(73, 1).ART3 = 2           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(73, 1).INFO = "für Altersversorgung und für Unterstützung, davon für Altersversorgung                                                                                          "
        T_BilanzGliederung_Original(73, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(73, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(73, 1).INDEX1 = 0
        T_BilanzGliederung_Original(73, 1).POS_KONTENPLAN = 73
        T_BilanzGliederung_Original(73, 1).BERECH1 = True

        T_BilanzGliederung_Original(74, 1).TEXT = "7. Abschreibungen                       "
        T_BilanzGliederung_Original(74, 1).ABSCHLUSS_AUF = 1  ' 1 ==> GUV
        ' Depreciation rows use "01101", the AFA category in Offene_Posten.
        T_BilanzGliederung_Original(74, 1).ART2 = "01101"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(74, 1).ART3 = 2           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(74, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(74, 1).KOMMENTAR = 2
        T_BilanzGliederung_Original(74, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(74, 1).INDEX1 = 0
        T_BilanzGliederung_Original(74, 1).POS_KONTENPLAN = 0
        T_BilanzGliederung_Original(74, 1).BERECH1 = True

        T_BilanzGliederung_Original(75, 1).TEXT = "a) auf immaterielle Vermögensgegenstände"
        T_BilanzGliederung_Original(75, 1).ABSCHLUSS_AUF = 1  ' 1 ==> GUV
        T_BilanzGliederung_Original(75, 1).ART2 = "01101"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(75, 1).ART3 = 2           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(75, 1).INFO = "des Anlagevermögens und Sachanlagen, sowie auf aktivierte Aufwendungen für die Ingangsetzung u. Erw. des Geschäftsbetriebes                                     "
        T_BilanzGliederung_Original(75, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(75, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(75, 1).INDEX1 = 0
        T_BilanzGliederung_Original(75, 1).POS_KONTENPLAN = 75
        T_BilanzGliederung_Original(75, 1).BERECH1 = True

        T_BilanzGliederung_Original(76, 1).TEXT = "b) auf Vermögensgegenstände d. UV,      "
        T_BilanzGliederung_Original(76, 1).ABSCHLUSS_AUF = 1  ' 1 ==> GUV
        T_BilanzGliederung_Original(76, 1).ART2 = "01101"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(76, 1).ART3 = 2           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(76, 1).INFO = "soweit diese die in der Kapitalgesellschaft üblichen Abschreibungen überschreiten                                                                               "
        T_BilanzGliederung_Original(76, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(76, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(76, 1).INDEX1 = 0
        T_BilanzGliederung_Original(76, 1).POS_KONTENPLAN = 76
        T_BilanzGliederung_Original(76, 1).BERECH1 = True

        T_BilanzGliederung_Original(77, 1).TEXT = "8. sonstige betriebliche Aufwendungen   "
        T_BilanzGliederung_Original(77, 1).ABSCHLUSS_AUF = 1  ' 1 ==> GUV
        T_BilanzGliederung_Original(77, 1).ART2 = "01111"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(77, 1).ART3 = 2           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(77, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(77, 1).KOMMENTAR = 2
        T_BilanzGliederung_Original(77, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(77, 1).INDEX1 = 0
        T_BilanzGliederung_Original(77, 1).POS_KONTENPLAN = 77
        T_BilanzGliederung_Original(77, 1).BERECH1 = True

        T_BilanzGliederung_Original(78, 1).TEXT = "9. Erträge aus Beteiligungen,           "
        T_BilanzGliederung_Original(78, 1).ABSCHLUSS_AUF = 1  ' 1 ==> GUV
        T_BilanzGliederung_Original(78, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(78, 1).ART3 = 2           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(78, 1).INFO = "davon aus verbundenen Unternehmen                                                                                                                               "
        T_BilanzGliederung_Original(78, 1).KOMMENTAR = 2
        T_BilanzGliederung_Original(78, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(78, 1).INDEX1 = 0
        T_BilanzGliederung_Original(78, 1).POS_KONTENPLAN = 78
        T_BilanzGliederung_Original(78, 1).BERECH1 = True

        T_BilanzGliederung_Original(79, 1).TEXT = "10. Erträge aus anderen Wertpapieren    "
        T_BilanzGliederung_Original(79, 1).ABSCHLUSS_AUF = 1  ' 1 ==> GUV
        T_BilanzGliederung_Original(79, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(79, 1).ART3 = 2           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(79, 1).INFO = "und Ausleihungen des Finanzanlagevermögens                                                                                                                      "
        T_BilanzGliederung_Original(79, 1).KOMMENTAR = 2
        T_BilanzGliederung_Original(79, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(79, 1).INDEX1 = 0
        T_BilanzGliederung_Original(79, 1).POS_KONTENPLAN = 79
        T_BilanzGliederung_Original(79, 1).BERECH1 = True

        T_BilanzGliederung_Original(80, 1).TEXT = "11. sonstige Zinsen und ähnliche Erträge"
        T_BilanzGliederung_Original(80, 1).ABSCHLUSS_AUF = 1  ' 1 ==> GUV
        T_BilanzGliederung_Original(80, 1).ART2 = "10000"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(80, 1).ART3 = 2           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(80, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(80, 1).KOMMENTAR = 2
        T_BilanzGliederung_Original(80, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(80, 1).INDEX1 = 0
        T_BilanzGliederung_Original(80, 1).POS_KONTENPLAN = 80
        T_BilanzGliederung_Original(80, 1).BERECH1 = True

        T_BilanzGliederung_Original(81, 1).TEXT = "12. Abschreibungen auf Finanzanlagen    "
        T_BilanzGliederung_Original(81, 1).ABSCHLUSS_AUF = 1  ' 1 ==> GUV
        T_BilanzGliederung_Original(81, 1).ART2 = "01101"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(81, 1).ART3 = 2           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(81, 1).INFO = "und auf Wertpapiere des Umlaufvermögens                                                                                                                         "
        T_BilanzGliederung_Original(81, 1).KOMMENTAR = 2
        T_BilanzGliederung_Original(81, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(81, 1).INDEX1 = 0
        T_BilanzGliederung_Original(81, 1).POS_KONTENPLAN = 81
        T_BilanzGliederung_Original(81, 1).BERECH1 = True

        T_BilanzGliederung_Original(82, 1).TEXT = "13. Zinsen und ähnliche Aufwendungen    "
        T_BilanzGliederung_Original(82, 1).ABSCHLUSS_AUF = 1  ' 1 ==> GUV
        T_BilanzGliederung_Original(82, 1).ART2 = "01101"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(82, 1).ART3 = 2           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(82, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(82, 1).KOMMENTAR = 2
        T_BilanzGliederung_Original(82, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(82, 1).INDEX1 = 0
        T_BilanzGliederung_Original(82, 1).POS_KONTENPLAN = 82
        T_BilanzGliederung_Original(82, 1).BERECH1 = True

        '14. Ergebnis der Geschäftstätigkeit
        T_BilanzGliederung_Original(83, 1).TEXT = "15. außerordentliche Erträge            "
        ' The printed number lives only in TEXT. Items 14 and 17 have no row, so index 83 carries
        ' item 15 and index 85 carries item 18.
        T_BilanzGliederung_Original(83, 1).ABSCHLUSS_AUF = 1  ' 1 ==> GUV
        T_BilanzGliederung_Original(83, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(83, 1).ART3 = 2           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(83, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(83, 1).KOMMENTAR = 2
        T_BilanzGliederung_Original(83, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(83, 1).INDEX1 = 0
        T_BilanzGliederung_Original(83, 1).POS_KONTENPLAN = 83
        T_BilanzGliederung_Original(83, 1).BERECH1 = True

        T_BilanzGliederung_Original(84, 1).TEXT = "16. außerordentliche Aufwendungen       "
        T_BilanzGliederung_Original(84, 1).ABSCHLUSS_AUF = 1  ' 1 ==> GUV
        T_BilanzGliederung_Original(84, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(84, 1).ART3 = 2           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(84, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(84, 1).KOMMENTAR = 2
        T_BilanzGliederung_Original(84, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(84, 1).INDEX1 = 0
        T_BilanzGliederung_Original(84, 1).POS_KONTENPLAN = 84
        T_BilanzGliederung_Original(84, 1).BERECH1 = True

        '17. Ausserordentliches Ergebnis
        T_BilanzGliederung_Original(85, 1).TEXT = "18. Steuern vom Einkommen und vom Ertrag"
        T_BilanzGliederung_Original(85, 1).ABSCHLUSS_AUF = 1  ' 1 ==> GUV
        T_BilanzGliederung_Original(85, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(85, 1).ART3 = 2           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(85, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(85, 1).KOMMENTAR = 2
        T_BilanzGliederung_Original(85, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(85, 1).INDEX1 = 0
        T_BilanzGliederung_Original(85, 1).POS_KONTENPLAN = 85
        T_BilanzGliederung_Original(85, 1).BERECH1 = True

        T_BilanzGliederung_Original(86, 1).TEXT = "19. sonstige Steuern                    "
        T_BilanzGliederung_Original(86, 1).ABSCHLUSS_AUF = 1  ' 1 ==> GUV
        T_BilanzGliederung_Original(86, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(86, 1).ART3 = 2           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(86, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(86, 1).KOMMENTAR = 2
        T_BilanzGliederung_Original(86, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(86, 1).INDEX1 = 0
        T_BilanzGliederung_Original(86, 1).POS_KONTENPLAN = 86
        T_BilanzGliederung_Original(86, 1).BERECH1 = True

        '**************************************************************************************************************************************************
        '-----------------------------------------------------------------------------------------------------------------------------------------------------------------------------
        '**************************************************************************************************************************************************

        T_BilanzGliederung_Original(87, 1).TEXT = "(4) Sonstige                            "
        ' The other-rows section of the commercial outline starts at index 87. This heading is
        ' followed only by the system row at 88, which is the value kontenarten3 sets as the last
        ' index.
        T_BilanzGliederung_Original(87, 1).ABSCHLUSS_AUF = 1  ' 1 ==> GUV
        T_BilanzGliederung_Original(87, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(87, 1).ART3 = 3           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(87, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(87, 1).KOMMENTAR = 4
        T_BilanzGliederung_Original(87, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(87, 1).INDEX1 = 0
        T_BilanzGliederung_Original(87, 1).POS_KONTENPLAN = 87
        T_BilanzGliederung_Original(87, 1).BERECH1 = False

        T_BilanzGliederung_Original(88, 1).TEXT = "1. System                               "
        ' As in the private outline, system rows get closing kind 3.
        T_BilanzGliederung_Original(88, 1).ABSCHLUSS_AUF = 3  ' 0 ==> EBK
        T_BilanzGliederung_Original(88, 1).ART2 = "00001"         ' 0 ==> nicht buchen
        T_BilanzGliederung_Original(88, 1).ART3 = 3           ' wenn aktiv, dann 0, 1 wenn passiv,  2 bei guv
        T_BilanzGliederung_Original(88, 1).INFO = "                                                                                                                                                                "
        T_BilanzGliederung_Original(88, 1).KOMMENTAR = 1
        T_BilanzGliederung_Original(88, 1).BERECHNUNG = 0
        T_BilanzGliederung_Original(88, 1).INDEX1 = 0
        T_BilanzGliederung_Original(88, 1).POS_KONTENPLAN = 88
        T_BilanzGliederung_Original(88, 1).BERECH1 = False

    End Sub

    ''' <summary>
    ''' Empties the account slot at LInt_NR and LInt_Klasse in memory, then saves that slot for the
    ''' current booking year. The slot itself stays in KontoDB with reset fields.
    ''' </summary>
    Public Sub konto_loeschen(ByVal LInt_NR As Integer, ByVal LInt_Klasse As Integer, ByVal LSQLServer As SQLDatenbank)

        KontoDB(LInt_NR, LInt_Klasse).Klasse = 0
        KontoDB(LInt_NR, LInt_Klasse).Nummer = ""
        KontoDB(LInt_NR, LInt_Klasse).Kurzzeichen = ""
        KontoDB(LInt_NR, LInt_Klasse).Namen1 = ""
        KontoDB(LInt_NR, LInt_Klasse).Namen2 = ""
        KontoDB(LInt_NR, LInt_Klasse).Namen3 = ""
        KontoDB(LInt_NR, LInt_Klasse).Unterkonto = ""
        ' The cleared slot gets the current time as its creation time, not an empty date.
        KontoDB(LInt_NR, LInt_Klasse).Anlegen = Now()
        ' The used flag is reset to 0, so the slot counts as never booked after clearing.
        KontoDB(LInt_NR, LInt_Klasse).Konto_belegt = 0      ' 1 ==> Konto wurde schon bebucht
        KontoDB(LInt_NR, LInt_Klasse).Steuerkennung = False
        ' The save uses GStr_BuchungsJahr, so the slot is cleared only in the currently selected
        ' booking year.
        Call KontenplanDatenbank_speichern(GStr_BuchungsJahr, LInt_NR, LInt_Klasse, LSQLServer)

    End Sub

    ''' <summary>
    ''' Sets the commercial outline's last index and the open-item categories.
    ''' Main_Grundwerte_Festlegung_Programm calls it alone at startup, and the outline builders call
    ''' it again.
    ''' </summary>
    Public Sub kontenarten3()

        Try
            ' This is the last index of column 1 (rows 0 to 88), matching the last row
            ' kontenarten22 fills.
            GInt_T_KoAnz(1) = 88
            T_Nichtkonten_Arten(1) = 87   ' so viele Nichtkonten gibt es

            ' Indices 0 to 14 are filled, so Offene_Posten needs an upper bound of at least 14.
            ' The TYP strings here are the codes the ART2 fields of both outlines refer to.
            Offene_Posten(0).NAME = "flexibel/normal"
            Offene_Posten(0).TYP = "00001"
            Offene_Posten(1).NAME = "kurzfr. Debitoren"
            Offene_Posten(1).TYP = "00010"
            Offene_Posten(2).NAME = "langfr. Debitoren"
            Offene_Posten(2).TYP = "00011"
            Offene_Posten(3).NAME = "kurzfr. Kreditoren"
            Offene_Posten(3).TYP = "00100"
            Offene_Posten(4).NAME = "langfr. Kreditoren"
            Offene_Posten(4).TYP = "00101"
            Offene_Posten(5).NAME = "Kasse"
            Offene_Posten(5).TYP = "01000"
            Offene_Posten(6).NAME = "Bank"
            Offene_Posten(6).TYP = "01001"
            Offene_Posten(7).NAME = "Umsatzerlöse"
            Offene_Posten(7).TYP = "01010"
            Offene_Posten(8).NAME = "Materialeinsatz"
            Offene_Posten(8).TYP = "01011"
            Offene_Posten(9).NAME = "Personalkosten"
            Offene_Posten(9).TYP = "01100"
            Offene_Posten(10).NAME = "AFA"
            Offene_Posten(10).TYP = "01101"
            Offene_Posten(11).NAME = "so.betr.Aufwend."
            Offene_Posten(11).TYP = "01111"
            Offene_Posten(12).NAME = "Zinsaufwendungen"
            Offene_Posten(12).TYP = "10000"
            Offene_Posten(13).NAME = "Gewinn/Verlust"
            Offene_Posten(13).TYP = "10001"
            Offene_Posten(14).NAME = "Wertpapiere"
            Offene_Posten(14).TYP = "10010"

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "kontenarten3", ex, ex.Message, True, True, False)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the income comparison chart as a maximised MDI child. Three conditions must hold: the
    ''' household-book licence, an access code number of 10 or less, and the graphics right for that
    ''' code.
    ''' </summary>
    Public Sub Erloese_Vergleich_aufrufen()

        Try

            ' Without the household-book licence nothing happens, and no access message is shown.
            If GBoo_Lizenz_Haushaltsbuch Then

                ' Only code numbers up to 10 are looked up in T_Code. A higher number leaves the
                ' method silently, without calling Kein_Zugriff.
                If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then

                    ' The GRAFIKEN right of the user's access code decides between opening the
                    ' chart and the no-access message.
                    If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).GRAFIKEN Then
                        ' MdiParent is set before Show, so the form opens inside the main window
                        ' instead of as a separate top-level window.
                        Grafik_Erfolgskonten.MdiParent = Hauptmenue_MDIForm
                        Grafik_Erfolgskonten.WindowState = FormWindowState.Maximized
                        Grafik_Erfolgskonten.Show()
                        Vordergrund(Grafik_Erfolgskonten, VordergrundArt.BringToFront)
                        Hauptmenue_MDIForm_Refresh()

                    Else
                        ' Kein_Zugriff is reached only when the code number is valid but lacks the
                        ' graphics right.
                        Kein_Zugriff()
                    End If

                End If

            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Erloese_Vergleich_aufrufen", ex, ex.Message, True, True, False)
        End Try

    End Sub

    ''' <summary>
    ''' Same checks as Erloese_Vergleich_aufrufen, but the form is the account comparison and the
    ''' right tested is AUSWERTUNGEN.
    ''' </summary>
    Public Sub Kontenvergleich_aufrufen()

        Try

            If GBoo_Lizenz_Haushaltsbuch Then

                If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then

                    ' The AUSWERTUNGEN right decides here, where the chart screen tests GRAFIKEN.
                    If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).AUSWERTUNGEN Then
                        Kontenvergleich.MdiParent = Hauptmenue_MDIForm
                        Kontenvergleich.WindowState = FormWindowState.Maximized
                        Kontenvergleich.Show()
                        Vordergrund(Kontenvergleich, VordergrundArt.BringToFront)
                        Hauptmenue_MDIForm_Refresh()

                    Else
                        Kein_Zugriff()
                    End If

                End If

            End If

        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Kontenvergleich_aufrufen", ex, ex.Message, True, True, False)
        End Try

    End Sub

    Public Sub PanelAbrunden(Form As Object, x As Integer, Y As Integer, ByVal width As Integer, height As Integer, radius As Integer)
        Dim pth As New System.Drawing.Drawing2D.GraphicsPath()
        ' The outline runs clockwise from the top-left corner. Each straight edge leaves out
        ' radius at both ends to make room for the corner.
        pth.AddLine(x + radius, Y, x + width - radius, Y)
        ' AddArc takes a bounding box of radius by radius, so the drawn curve has a radius of
        ' radius / 2. For example, radius 20 gives corners curved with a 10-pixel radius. The
        ' angles 270, 0, 90 and 180 start the four corners at top-right, bottom-right, bottom-left
        ' and top-left.
        pth.AddArc(x + width - radius, Y, radius, radius, 270, 90)
        pth.AddLine(x + width, Y + radius, x + width, Y + height - radius)
        pth.AddArc(x + width - radius, Y + height - radius, radius, radius, 0, 90)
        pth.AddLine(x + width - radius, Y + height, x + radius, Y + height)
        pth.AddArc(x, Y + height - radius, radius, radius, 90, 90)
        pth.AddLine(x, Y + height - radius, x, Y + radius)
        pth.AddArc(x, Y, radius, radius, 180, 90)
        pth.CloseFigure()
        ' The Region is built from the path before the path is disposed on the next line. Keep
        ' that order.
        Form.region = New Region(pth)
        pth.Dispose()
    End Sub

    ''' <summary>
    ''' Fills a currency box with a blank entry followed by EUR, USD, INX and IDX, and preselects
    ''' EUR. Any items already in the box are removed first.
    ''' </summary>
    Public Sub Waehrung_Standard(ByVal cboWaehrung As ComboBox)

        cboWaehrung.Items.Clear()
        ' The blank first entry lets the user choose no currency. It also puts EUR at index 1.
        cboWaehrung.Items.Add("")
        cboWaehrung.Items.Add("EUR")
        cboWaehrung.Items.Add("USD")
        cboWaehrung.Items.Add("INX")
        cboWaehrung.Items.Add("IDX")
        ' Index 1 selects "EUR" only because the blank entry sits at index 0. Reordering the items
        ' changes the default.
        cboWaehrung.SelectedIndex = 1

    End Sub

    ''' <summary>
    ''' Offers only DM and EUR and preselects EUR, at index 1 after DM.
    ''' </summary>
    Public Sub Waehrung_Standard_DM_EUR(ByVal cboWaehrung As ComboBox)

        cboWaehrung.Items.Clear()
        cboWaehrung.Items.Add("DM")
        cboWaehrung.Items.Add("EUR")
        cboWaehrung.SelectedIndex = 1

    End Sub

    ''' <summary>
    ''' One booking type entry: its display text and its five-character code.
    ''' </summary>
    Public Structure TYPE_DEF_BUCH_ART
        ''' <summary>
        ''' VBFixedString affects only file reads and writes through the Visual Basic runtime file
        ''' functions. In memory the strings keep whatever length is assigned to them.
        ''' </summary>
        <VBFixedString(20)> Public TEXT As String

        <VBFixedString(5)> Public Code As String
    End Structure


End Module
