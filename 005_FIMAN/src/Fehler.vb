''' <summary>
''' Error display of the program: the VB callers name only status, routine, exception and text;
''' the tool name and the tray icon of the main form are added here and the report goes to FIMANFehler.
''' </summary>
Public Module Fehler

    Public Sub Anzeige(ByVal LStr_ErrorStatus As String, ByVal LStr_ProcedurName As String, ByVal ex As Exception, ByVal LStr_Text As String,
                       Optional ByVal LBoo_Weiter_Ansicht As Boolean = True, Optional ByVal LBoo_Assistenten_unbedingt_anzeigen As Boolean = True,
                       Optional ByVal LBoo_separate_Box As Boolean = False)
        FIMANFehler.Anzeige(Hauptmenue_MDIForm.NotifyIcon1, Konstanten.Programmname(), LStr_ErrorStatus, LStr_ProcedurName, ex, LStr_Text,
                            LBoo_Weiter_Ansicht, LBoo_Assistenten_unbedingt_anzeigen, LBoo_separate_Box)
    End Sub

    Public Sub Anzeige(ByVal LStr_Titel As String, ByVal LStr_ProcedurName As String, ByVal LStr_Text As String,
                       Optional ByVal LBoo_Weiter_Ansicht As Boolean = True, Optional ByVal LBoo_Assistenten_unbedingt_anzeigen As Boolean = True,
                       Optional ByVal LBoo_separate_Box As Boolean = False)
        FIMANFehler.Anzeige(Hauptmenue_MDIForm.NotifyIcon1, Konstanten.Programmname(), LStr_Titel, LStr_ProcedurName, LStr_Text,
                            LBoo_Weiter_Ansicht, LBoo_Assistenten_unbedingt_anzeigen, LBoo_separate_Box)
    End Sub

    ''' <summary>Shown when the settings allow no stock values to be displayed (maximum number 0).</summary>
    Public Sub Meldung_keineDarstellung_Aktienwerte()
        Anzeige("INFO", "Aktienwerte", "Die Anzahl der darzustellenden Aktienwerte ist 0; bitte in den Einstellungen festlegen.", True, True, False)
    End Sub

End Module
