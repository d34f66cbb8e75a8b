Imports System.Deployment.Application
Imports System.Xml

Module Programm_Update_Modul
    Dim appDeployment As ApplicationDeployment

    '''<summary>
    '''Prüfung der ClickOnce Installations-Ebene (Alt / aktuell)
    '''</summary>
    Public Function ClickOnce_Installation() As Boolean
        Return True
    End Function


    ''' <summary>
    ''' aktuelle Version des Programms auslesen (internet als xml-Datei)
    ''' </summary>
    ''' <returns>FIMANClickOnce_Version</returns>
    ''' <remarks>2014-09-13 aktuelle Version des Programms auslesen (internet als xml-Datei)</remarks>
    Public Function ProgrammVersion_auslesen() As FIMANProgramm

        Dim LFProgramm As New FIMANProgramm

        ' Version starts empty, so a failed download or a missing version element returns an empty
        ' Version.
        LFProgramm.Version = ""

        'Eigenes Verlaufsanzeige-Objekt erzeugen, 
        ' dass nicht die Statusanzeige des Programmes 
        '(weiß er selbst, ob er aktuell ist) überschreibt
        Dim LCl_Verlaufsanzeige As Help.Verlaufsanzeige
        LCl_Verlaufsanzeige.PanelName = Hauptmenue_MDIForm.panVerlaufsanzeige
        LCl_Verlaufsanzeige.sichtbar = False

        'UserProtokoll schreiben=true
        Dim LCls_Protokoll As New FIMANProtokoll
        LCls_Protokoll.Protokoll_Art = FIMANProtokoll.Art.User
        LCls_Protokoll.LBoo_Fenster_nach_vorne_bringen = True
        LCls_Protokoll.PanVerlaufsanzeige = LCl_Verlaufsanzeige
        LCls_Protokoll.LvProtokoll = Protokoll_DummyLV()

        Dim LstrTextInhalt As String

        Try
            LstrTextInhalt = iNetReadFile("https://updates.example/net48/fiman.xml", LCls_Protokoll)

            ' Only content that starts with an XML declaration is saved and parsed. Anything else
            ' is reported and nothing is written.
            If LeftS(LstrTextInhalt, 5) = "<?xml" Then
                Datei_speichern(FIMANMandant.GMandant.Boot_EigeneDateien, "fiman.xml", LstrTextInhalt, 0, 0, "", Now.ToOADate(), False)

                Try
                    If My.Computer.FileSystem.FileExists(Helper.QualifyPath(FIMANMandant.GMandant.Boot_EigeneDateien) & "fiman.xml") Then
                        ' With no resolver, the reader loads no external DTDs or entities from the
                        ' file.
                        Using LClo_XMLReader As XmlReader = New XmlTextReader(Helper.QualifyPath(FIMANMandant.GMandant.Boot_EigeneDateien) & "fiman.xml") With {.XmlResolver = Nothing}

                        Do While (LClo_XMLReader.Read())
                            Select Case LClo_XMLReader.NodeType
                                Case XmlNodeType.Element ' The node is an element.
                                    'Wert auslesen und überspringen
                                    If LClo_XMLReader.Name = "title" Then LFProgramm.Title = LClo_XMLReader.ReadString()
                                    ' ReadString moves the reader past the element's text. If a
                                    ' name occurs more than once, the last value wins.
                                    If LClo_XMLReader.Name = "version" Then LFProgramm.Version = LClo_XMLReader.ReadString()
                                    If LClo_XMLReader.Name = "url" Then LFProgramm.URL = LClo_XMLReader.ReadString()
                                    If LClo_XMLReader.Name = "exe" Then LFProgramm.EXE = LClo_XMLReader.ReadString()
                                    If LClo_XMLReader.Name = "changelog" Then LFProgramm.Changelog = LClo_XMLReader.ReadString()

                            End Select
                        Loop

                        End Using
                    Else
                        Info_Zeile("ERROR", "Die Datei " & Helper.QualifyPath(FIMANMandant.GMandant.Boot_EigeneDateien) & "fiman.xml ist nicht vorhanden.", "", False)
                    End If
                Catch ex As Exception
                    FIMANLogging.WriteErrorLog("ERROR", "Programm_Update_Modul:ProgrammVersion_auslesen", ex)
                End Try

            Else
                Info_Zeile("ERROR", "Die folgende Datei kann nicht geladen werden: https://updates.example/net48/fiman.xml", "", False)
            End If

        Catch ex As Exception
            ' A missing connection string is shown to the user as a database message instead of
            ' being written to the error log.
            If InStr(ex.ToString, "The ConnectionString property has not been initialized") > 0 Then
                Info_Zeile("ERROR", "Die Verbindung zur Datenbank konnte nicht aufgebaut werden.", "", False)
            Else
                FIMANLogging.WriteErrorLog("ERROR", "Programm_Update_Modul:ProgrammVersion_auslesen", ex)
            End If
        End Try

        Return LFProgramm
    End Function

    Public Sub ProgrammUpdateInfos()
        Try
            Dim LFProgramm As New FIMANProgramm
            LFProgramm = ProgrammVersion_auslesen()

            ' Überprüfung der Programm-Version
            If LFProgramm.Version > "24.04.22.2061" Then
                StartBildschirm.lblUpdate.Visible = True

                Agenten_Speak("Programm-Update", "Eine neuere Version steht zum Download zur Verfügung.", True, True, AgentenSpeakIcons.Information)
                Info_Zeile("INFO", "Eine neuere Version steht zum Download zur Verfügung.", "", False)
            End If
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "ProgrammUpdateInfos", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Public Sub ProgrammUpdate_aufrufen(ByVal LBoo_Vordergrund As Boolean)
        Programm_Update_Form.Show()
        ' The window only comes to the front when the caller asks for it.
        If LBoo_Vordergrund = True Then
            Vordergrund(Programm_Update_Form, HelperModul.VordergrundArt.BringToFront)
        End If
    End Sub
End Module
