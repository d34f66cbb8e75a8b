Module Mandant_Modul
    Function Datenpfad_ermitteln(LStr_Com As String, LBoo_Suchen As Boolean, LvProtokoll As ListView) As Boolean
        Dim LStr_Jahr As String = ""
        Dim i As Integer
        Dim LInt_Mandant As Integer
        Dim LStr_Eintrag() As String
        Datenpfad_ermitteln = False
        Try
            GStr_Datenpfad_Buchungsjahr = "" ' Leeren, nur wenn er über sile file gegeben wird Kommt es zum Vererben.
            If LStr_Com.IndexOf(",") >= 0 Then
                LStr_Eintrag = LStr_Com.Split(","c)
                If LStr_Eintrag.Length = 3 Then ' Nur wenn Pfad, Mandant und BuchungJahr gleichzeitig eingestellt ist.
                    GStr_Pfad = LStr_Eintrag(0)
                    GStr_Mandant_Name = LStr_Eintrag(1)
                    LStr_Jahr = LStr_Eintrag(2)
                    If LBoo_Suchen Then
                        LInt_Mandant = 9
                        ' Counting down means that with duplicate names the lowest index wins;
                        ' without a match LInt_Mandant stays 9.
                        For i = 7 To 0 Step -1
                            If UCase(GStr_Mandant_Name) = UCase(Trim(MandantListe(i).MANDANTEN_NAME)) Then
                                LInt_Mandant = i
                            End If
                        Next
                        ' 9 marks "not found", so only then is FIBU_Modul.Mandanten called for the
                        ' year.
                        If LInt_Mandant > 8 Then
                            FIBU_Modul.Mandanten(LStr_Jahr, 0, LvProtokoll)
                        End If
                        GMandant.INI_Mandant = Konstante.INI_Mandant_suche(LInt_Mandant)
                    End If
                    Datenpfad_ermitteln = True
                End If
            End If
            ' This runs even when the setting is not three parts; the previous path and client
            ' name are then reused with an empty year, and the result stays False.
            GStr_Pfad = Helper.QualifyPath(GStr_Pfad)
            GStr_Datenpfad_Buchungsjahr = GStr_Pfad & Helper.QualifyPath(GStr_Mandant_Name) & LStr_Jahr
            GMandant.Datenpfad = Helper.QualifyPath(GStr_Pfad & GStr_Mandant_Name)
            For i = 0 To 9
                T_RE_ART(i).pfad = GMandant.Datenpfad
            Next
            For i = 0 To GInt_MAX_Buchungs_Jahre
                ' Without a matching year GInt_Gewähltes_Jahr keeps its previous value.
                If LStr_Jahr = FStr_Jahr(i) Then
                    GInt_Gewähltes_Jahr = i
                End If
            Next
            GStr_BuchungsJahr = LStr_Jahr ' Dieser Wert ist wichtig beim Erstellen von eNach
        Catch ex As Exception
            Fehler.Anzeige("ERROR", "Datenpfad_ermitteln", ex, ex.Message, True, True, False)
        End Try
    End Function
End Module
