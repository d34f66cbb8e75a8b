Imports System.Windows: Imports System.Windows.Forms
Imports FIMANFassade.FIMANStartmenue20Zeilen
Imports System.Drawing: Imports System.IO: Imports System.Net
Imports FIMAN.FIMANFassade: Imports CalendarLibrary
Imports Microsoft.Win32


Public Class Auf_einen_Blick
    Dim tp As New TabPage(My.Resources.SpracheRessource.strAufEinenBlick)
    Dim pForm As Hauptmenue_MDIForm

    Private Sub Auf_einen_Blick_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Call SetMode()
    End Sub

    Sub SetMode()
        Dim LAns As New FIMANAnsicht
        With LAns
            .Titel = "Auf einen Blick"
            .TabStart = True
            .GroupHilfe = True
            .GroupEditieren = True
            .GroupEditierenAendern = True
            .GroupEditierenHinzufuegen = False
            .GroupEditierenLoeschen = False
            .GroupEditierenLoeschen = False
            .GroupEditierenNeu = False
            .Assistent = True
            .TextAendern = "Notiz ändern"
            .TextHilfe = "Hilfe"
            .TextAssistent = "Assistent"
            .GroupAssistent = True
        End With
        Hauptmenue_MDIForm.SetMode(LAns)
        ' Registers the page under tp and pForm, which Load has filled through TabSteuerung.
        Hauptmenue_MDIForm.HauptMenue_Name_Anzeige(My.Resources.SpracheRessource.strAufEinenBlick, Modul.AufEinenBlick, True, pForm, tp)
    End Sub

    Public Sub FarbenFestlegen()
        ' Double buffering reduces flicker when the lists are refilled by the timers.
        Me.DoubleBuffered = True
        'Hintergrundfarbe anpassen
        FIMANFarben.HintergrundAnpassungForm(Me, 0)
        'Schriftanpassungen aller Objekte
        FIMANFarben.SchriftanpassungenAlle(Me, 0)
        'Lv anpassen
        FIMANFarben.ListViewAnpassung(LvAktivitaeten, True, 0, False, False, FormName.AufEinenBlick)
        FIMANFarben.ListViewAnpassung(LvTermine, True, 0, False, False, FormName.AufEinenBlick)
        FIMANFarben.ListViewAnpassung(LvLetzteBuchungen, True, 0, False, False, FormName.AufEinenBlick)
        FIMANFarben.ListViewAnpassung(LvUeberweisungen, True, 0, False, False, FormName.AufEinenBlick)
        FIMANFarben.ListViewAnpassung(LvDepot, True, 0, False, False, FormName.AufEinenBlick)
        FIMANFarben.ListViewAnpassung(LvKIAktivitaeten, True, 0, False, False, FormName.AufEinenBlick)
        'Titel anpassen
        FIMANFarben.TitelAnpassung(LbLTitel, 0)
        ' All panels are drawn without a border.
        Dim boda As BorderStyle = BorderStyle.None
        'Panels anpassen
        FIMANFarben.PanelAnpassung(PanAktien, 0, boda)
        FIMANFarben.PanelAnpassung(PanBanking, 0, boda)
        FIMANFarben.PanelAnpassung(PanFibu, 0, boda)
        FIMANFarben.PanelAnpassung(PanHeute, 0, boda)
        FIMANFarben.PanelAnpassung(PanNotizen, 0, boda)
    End Sub


    ''' <summary>
    ''' Widths are saved when closing starts and again in FormClosed.
    ''' </summary>
    Private Sub Auf_einen_Blick_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Call Spalten_speichern()
    End Sub


    Private Sub Auf_einen_Blick_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' pForm must be set here in Load because SetMode passes it on, and Activated, which
            ' calls SetMode, fires after Load.
            pForm = TabSteuerung(pForm, Me, tp)

            ' These keys must match the ones in Spalten_speichern, or saved widths are never found
            ' again. LvTermine and LvAktivitaeten keep their designer widths.
            Call SpaltenBreite_laden_Tabelle("AufEinenBlick_Depot", LvDepot)
            Call SpaltenBreite_laden_Tabelle("AufEinenBlick_KIAktivitaeten", LvKIAktivitaeten)
            Call SpaltenBreite_laden_Tabelle("AufEinenBlick_Buchungen", LvLetzteBuchungen)
            Call SpaltenBreite_laden_Tabelle("AufEinenBlick_Ueberweisungen", LvUeberweisungen)

            'Aktionen löschen
            Call Aktivitaeten_Zuruecksetzen()

            'Notizen anzeigen
            Dim LStr As New Helper.StringInt
            ' Default returned when no note is stored yet: number 0 and empty text.
            LStr.Zahl = 0 : LStr.Text = ""
            Dim i_LStr_notizen As New Helper.StringInt
            i_LStr_notizen = FIMANSettings.SettingAuslesen("Notiz", LStr, "Notizen für die Seite 'Auf einen Blick'", FIMANDatenbank.GSQLServer, True, FIMANMandant.GMandant)
            metNotizen.Text = i_LStr_notizen.Text

            Call AktienKI_Timer_setzen()

        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Auf_einen_Blick/Load", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' The CheckBox and ComboBox only fill the parameters of the call. They are never added to the
    ''' form, and only TimerKI is used from it.
    ''' </summary>
    Sub AktienKI_Timer_setzen()
        Dim LCheck_Box As New CheckBox
        Dim LCombobox As New ComboBox
        Call AktieKI_Einstellungen_einlesen(LCheck_Box, LCombobox, TimerKI, False)
    End Sub

    Sub Aktivitaeten_Zuruecksetzen()
        'Aktionen löschen
        LvAktivitaeten.Items.Clear()
    End Sub

    Private Const WM_NCLBUTTONDOWN As Integer = &HA1
    Private Const HTCAPTION As Integer = 2

    Private Declare Function ReleaseCapture Lib "user32" Alias _
        "ReleaseCapture" () As Int32

    Private Declare Function SendMessage Lib "user32" Alias _
        "SendMessageA" (ByVal hwnd As Int32, ByVal wMsg As Int32, _
        ByVal wParam As Int32, ByVal lParam As Int32) As Int32

    Sub Hilfe_Assistent()
        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Auf_einen_Blick")
        Dim LForm_Assistent As New AssistentAllgemein
        Dim LStr_Modul As String
        LStr_Modul = "Auf einen Blick"
        LForm_Assistent.ModulName = "Assistent für '" & LStr_Modul & "'"
        LForm_Assistent.ModulVerwendung = "'" & LStr_Modul & "' verwenden"
        LForm_Assistent.Titel = My.Resources.SpracheRessource.strAufgabeVon & "'" & LStr_Modul & "'"
        LForm_Assistent.Info = "In 'Auf einen Blick' werden wichtige Aktionen angezeigt, " &
            "z. B. ausstehende Termine, die letzten Buchungen, wichtige Notizen. Das ist die Startseite nach der Mandantenauswahl."
        LForm_Assistent.OfflineHilfe = "OFFLINE_HILFE_Auf_einen_Blick"
        LForm_Assistent.Show()
        Vordergrund(LForm_Assistent, VordergrundArt.BringToFront)
    End Sub

    Private MInt_Aufgaben_Anzahl, MInt_BankKonten_Anzahl, MInt_Ueberweisungen_Anzahl,
        MInt_Aktien_Vermoegen_Anzahl, MInt_Zeile_Aktivitaeten As Integer

    Function Aktien_Vermoegen_hinzufuegen(ByVal LStr_Aktie As String, ByVal LStr_Betrag As String, ByVal LStr_Differenz As String) As String
        Aktien_Vermoegen_hinzufuegen = ""
        MInt_Aktien_Vermoegen_Anzahl = MInt_Aktien_Vermoegen_Anzahl + 1
        ' The counter is raised before the check, so only the first two calls after a reset return
        ' HTML and every later call returns an empty string. KIAktivitaeten_anzeigen and
        ' Aktien_Vermoegen_anzeigen reset it to 0.
        If MInt_Aktien_Vermoegen_Anzahl < 3 Then
            Aktien_Vermoegen_hinzufuegen = "<div style=" & Chr(34) & "font-size: 12px; color: black;" & Chr(34) & ">" & LStr_Aktie & _
                "</div>"
            Aktien_Vermoegen_hinzufuegen = Aktien_Vermoegen_hinzufuegen & "<div style=" & Chr(34) & "font-size: 10px; " &
                "color: black; text-align: right;" & Chr(34) & ">" & LStr_Betrag & "    " & LStr_Differenz & "</div>"
        End If
    End Function

    Sub KIAktivitaeten_anzeigen(ByVal LInt_Zeile As Integer)
        Try
            MInt_Aktien_Vermoegen_Anzahl = 0
            If GBoo_Menues_anzeigen_AKTIEN = True Then
                ' Flag 3 controls PanAktien for both the depot list and the AI list. Both methods
                ' use the same conditions, so they agree on visibility.
                If GBoo_AufEinenBlick_SchnellAnsicht_FensterAnzeige(3) = True Then
                    Info_Zeile("INFO", "AktienKI-Aktivitäten darstellen", "", False)
                    PanAktien.Visible = True
                    Call Aktivitaeten_auflisten(LvKIAktivitaeten, MInt_Zeile_Aktivitaeten)
                Else
                    PanAktien.Visible = False
                End If
            Else
                PanAktien.Visible = False
            End If

        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Auf_einen_Blick/Aktien_Vermoegen_anzeigen", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Sub Aktien_Vermoegen_anzeigen()
        Try
            MInt_Aktien_Vermoegen_Anzahl = 0
            ' Flag 3 of the quick view decides whether PanAktien is shown. When the share menus
            ' are off, the panel stays hidden.
            If GBoo_Menues_anzeigen_AKTIEN = True Then
                If GBoo_AufEinenBlick_SchnellAnsicht_FensterAnzeige(3) = True Then
                    Info_Zeile("INFO", "Aktien/Fonds-Vermögen darstellen", "", False)
                    PanAktien.Visible = True
                    Call Aktienart_Bestimmen()
                    Call Bestände_Laden()
                    Dim LInt_Aktien_Anzahl, LInt_Zeilenzähler As Integer
                    LInt_Zeilenzähler = -1
                    LvDepot.Items.Clear()
                    Dim GInt_Depot_Zeiger As Integer
                    ' Only depot index 0 is walked here, so every row belongs to the main depot.
                    For GInt_Depot_Zeiger = 0 To 0
                        LInt_Zeilenzähler = LInt_Zeilenzähler + 1
                        Dim LStr_Depot As String = ""
                        If GInt_Depot_Zeiger = 0 Then
                            LStr_Depot = "Hauptdepot"
                        Else
                            LStr_Depot = "Depot " & Str(GInt_Depot_Zeiger)
                        End If
                        Dim LVi2 As New ListViewItem(LStr_Depot)
                        ' Each depot has eleven share slots, 0 to 10. A slot with a purchase value
                        ' of 0 is treated as empty and skipped.
                        For LInt_Aktien_Anzahl = 0 To 10
                            If GDou_Aktien_Bestand_Kauf(LInt_Aktien_Anzahl, GInt_Depot_Zeiger) <> 0 Then
                                LInt_Zeilenzähler = LInt_Zeilenzähler + 1
                                Dim LStr_Aktie As String = GStr_Aktien_Art(LInt_Aktien_Anzahl)
                                Dim LStr_Betrag As String = Zahlformat(GDou_Aktien_Bestand_VerKauf(LInt_Aktien_Anzahl, GInt_Depot_Zeiger), 0, False, True, 2)
                                ' Percentage gain of the holding over its purchase value, e.g.
                                ' bought for 200 and now worth 250 gives (250 - 200) / 200 * 100 =
                                ' 25 "%". The check on the line above keeps the divisor from being
                                ' zero.
                                Dim LStr_Differnz As String = Zahlformat((GDou_Aktien_Bestand_VerKauf(LInt_Aktien_Anzahl,
                                GInt_Depot_Zeiger) - GDou_Aktien_Bestand_Kauf(LInt_Aktien_Anzahl, GInt_Depot_Zeiger)) /
                                GDou_Aktien_Bestand_Kauf(LInt_Aktien_Anzahl, GInt_Depot_Zeiger) * 100, 0, False, False, 2) & "%"
                                Dim LVi As New ListViewItem(LStr_Aktie)
                                LVi.SubItems.Add(LStr_Betrag)
                                LVi.SubItems.Add(LStr_Differnz)
                                ' The Tag keeps the slot index so a row can be traced back to its
                                ' position in the holdings arrays.
                                LVi.Tag = LInt_Aktien_Anzahl
                                LVi.ToolTipText = LStr_Aktie
                                LvDepot.Items.Add(LVi)
                            End If
                        Next LInt_Aktien_Anzahl

                    Next GInt_Depot_Zeiger
                Else
                    PanAktien.Visible = False
                End If
            Else
                PanAktien.Visible = False
            End If

        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Auf_einen_Blick/Aktien_Vermoegen_anzeigen", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Function BankKonten_hinzufuegen(ByVal LStr_BankKonto As String, ByVal LStr_Betrag As String) As String
        BankKonten_hinzufuegen = ""
        Try
            MInt_BankKonten_Anzahl = MInt_BankKonten_Anzahl + 1
            If MInt_BankKonten_Anzahl < 3 Then
                BankKonten_hinzufuegen = "<div style=" & Chr(34) & "font-size: 12px; color: black;" & Chr(34) & ">" & LStr_BankKonto &
                    "</div>"
                BankKonten_hinzufuegen = BankKonten_hinzufuegen & "<div style=" & Chr(34) & "font-size: 10px; " &
                    "color: black; text-align: right" & Chr(34) & ">" & LStr_Betrag & "</div>"
            End If

        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Auf_einen_Blick/Bankkonten_hinzufuegen", ex, ex.Message, True, True, False)
        End Try
    End Function

    Function Ueberweisungen_hinzufuegen(ByVal LStr_Ueberweisung As String, ByVal LStr_Betrag As String) As String
        Ueberweisungen_hinzufuegen = ""
        MInt_Ueberweisungen_Anzahl = MInt_Ueberweisungen_Anzahl + 1
        ' Same limit as for shares: the first two transfers after Ueberweisungen_auflisten resets
        ' the counter return HTML, the rest return an empty string.
        If MInt_Ueberweisungen_Anzahl < 3 Then
            Ueberweisungen_hinzufuegen = "<div style=" & Chr(34) & "font-size: 12px; color: black;" & Chr(34) & ">" & _
                LStr_Ueberweisung & "</div>"
            Ueberweisungen_hinzufuegen = Ueberweisungen_hinzufuegen & "<div style=" & Chr(34) & "font-size: 10px; " &
                "color: black; text-align: right" & Chr(34) & ">" & LStr_Betrag & "</div>"
        End If
    End Function

    Sub Ueberweisungen_auflisten()
        MInt_Ueberweisungen_Anzahl = 0
        Try
            If GBoo_Menues_anzeigen_HBCI = True Then
                ' Flag 4 of the quick view, the banking menus and the transfer right in T_Code
                ' must all allow the panel, or it is hidden.
                If GBoo_AufEinenBlick_SchnellAnsicht_FensterAnzeige(4) = True Then
                    ' T_Code is only indexed for access codes up to 10. A higher code hides the
                    ' banking panel instead of reading the array.
                    If GInt_ZugangsBerechtigungs_Code_Nr <= 10 Then
                        If T_Code(GInt_ZugangsBerechtigungs_Code_Nr).ÜBERWEISUNGEN Then
                            Info_Zeile("Info", "Überweisungen auflisten", "", False)
                            PanBanking.Visible = True
                            Call KontoAbfrage(LvUeberweisungen, 1, Konstanten.UeberweisungSortierung_Standard())
                        Else
                            PanBanking.Visible = False
                        End If
                    Else
                    PanBanking.Visible = False
                    End If
                Else
                    PanBanking.Visible = False
                End If
            Else
                PanBanking.Visible = False
            End If
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Ueberweisungen_auflisten", ex, ex.Message, True, True, False)
        End Try
    End Sub

    ''' <summary>
    ''' Ticks every 1000 ms, so the date label rolls over at midnight without a full refresh.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles TimerUhrzeit.Tick
        Try
            LblDatumHeute.Text = Format(Now, "dd.MM.yyyy")
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "UeberweisungenAuflisten_Ticker", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Sub KI_aktualisieren()
        Call AktienkurseKI_pruefen(LvAktivitaeten)
        Call VorbuchungenKI_pruefen(LvAktivitaeten)
    End Sub

    Sub New()
        InitializeComponent()
        ' Must follow InitializeComponent because it styles the controls created there.
        Call FarbenFestlegen()
    End Sub
    Sub Auf_einen_Blick_Update(ByVal LInt_index As Integer, ByVal LBoo_Menue_Anzeige_aendern As Boolean,
                               ByVal LBoo_Werte_aktualisieren As Boolean,
                                  ByVal LInt_Menue_von As Integer, ByVal LInt_Menue_bis As Integer,
                                  ByVal LSQLServer As SQLDatenbank)
        Try
            Dim LBoo_Ausführen As Boolean
            ' The two Börse editions refresh the banner only once clients are loaded and a value
            ' update is requested. All other editions refresh it unless GInt_AbSchluss is 2.
            If GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.FIMAN_BOERSE_2004 Or _
                GEnu_PROGRAMM_VERSION = ENUM_PROGRAMM_VERSION.FIMAN_BOERSE_LIGHT_2005 Then
                If GBoo_Mandanten_geladen = True And LBoo_Werte_aktualisieren = True Then
                    LBoo_Ausführen = True
                End If
            Else
                If GInt_AbSchluss <> 2 Then
                    LBoo_Ausführen = True
                End If
            End If
            If LBoo_Ausführen = True Then

                If Disk_Test2(BootPfad() & "klWerbung.htm", True) Then
                    ' The trial banner appears only when klWerbung.htm exists in the boot path and
                    ' fewer than 30 trial days remain.
                    If GDou_Demo_Restzeit < 30 Then
                        brwWerbeBanner.Navigate(BootPfad() & "klWerbung.htm") : Werbung_darstellen.Visible = True
                        ' Int cuts off the fraction and Str puts a leading space before positive
                        ' numbers, e.g. 12.7 remaining days gives "Restliche Testzeit:  12 Tage".
                        ToolTip1.SetToolTip(Werbung_darstellen, "Restliche Testzeit: " & Str(Int(GDou_Demo_Restzeit)) & " Tage")
                    Else
                        Werbung_darstellen.Visible = False
                    End If
                Else
                    Werbung_darstellen.Visible = False
                End If
            End If
            ' Runs whether or not the banner branch ran. It checks GInt_AbSchluss again itself.
            Call Auf_einen_Blick_Berechnungen_durchführen(LInt_index, LBoo_Menue_Anzeige_aendern, LBoo_Werte_aktualisieren, LSQLServer)
            Letzter_FTP_Sync()
            Letzte_Aktualisierung_Kurse()
            Letzte_Aktualisierung_Nachrichten()
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Auf_einen_Blick:Auf_einen_Blick_Update", ex, ex.Message, True, True, False)
        End Try
    End Sub
    Sub Auf_einen_Blick_Berechnungen_durchführen(ByVal LInt_index As Integer, ByVal LBoo_Menue_Anzeige_aendern As Boolean,
                               ByVal LBoo_Werte_aktualisieren As Boolean, ByVal LSQLServer As SQLDatenbank)
        ' When GInt_AbSchluss is 2, neither the bookings nor the depot are reloaded.
        If GInt_AbSchluss <> 2 Then
            If LBoo_Werte_aktualisieren = True Then
                'Letzte Buchungen
                Call Letzte_Buchungen_anzeigen(GStr_BuchungsJahr, LSQLServer)
                'Depot
                Call Auf_Einen_Blick_Depot_Auflisten()
            End If
        End If
    End Sub

    Function ProgrammUpdateInfos_AufEinenBlick() As String
        ProgrammUpdateInfos_AufEinenBlick = ""
        Try
            Dim LStr_Info As String
            Dim LFIMAN_Programm As New FIMANProgramm
            LFIMAN_Programm = ProgrammVersion_auslesen()
            ' This compares strings character by character, not numbers. The order is only right
            ' while both versions keep the same dotted layout with equally padded fields.
            If LFIMAN_Programm.Version > "24.04.22.2061" Then
                LStr_Info = "Eine neuere Version steht zum Download zur Verfügung."
                Aktivitaeten_Anzeige(LStr_Info, 3)
            End If
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "ProgrammUpdateInfos_AufEinenBlick", ex, ex.Message, True, True, False)
        End Try
    End Function

    Sub Aktivitaeten_Anzeige(ByVal LStr_Text As String, ByVal LEnu_Icon_Nummer As AgentenSpeakIcons)
        Dim LStr_Info As String
        LStr_Info = LStr_Text
        Dim LVi As New ListViewItem(LStr_Info)
        ' Icon codes map to colours: 0 and 2 green, 3 orange, 1 and any other value red.
        Select Case LEnu_Icon_Nummer
            Case 0
                LVi.ForeColor = Color.Green
            Case 2
                LVi.ForeColor = Color.Green
            Case 3
                LVi.ForeColor = Color.Orange
            Case 1
                LVi.ForeColor = Color.Red
            Case Else
                LVi.ForeColor = Color.Red
        End Select
        LVi.ToolTipText = LStr_Info
        LvAktivitaeten.Items.Add(LVi)
    End Sub

    Sub BoerseHeute_anzeigen()
        If GBoo_Menues_anzeigen_AKTIEN = True Then
            If GBoo_AufEinenBlick_SchnellAnsicht_FensterAnzeige(15) = True Then
                PanHeute.Visible = True
            Else
                PanHeute.Visible = False
            End If
        Else
            PanHeute.Visible = False
        End If
    End Sub

    Sub Termine_anzeigen()
        Try
            If GBoo_Menues_anzeigen_FIBU = True Then
                ' Flag 23 of the quick view controls the appointment list. When it is off, the
                ' list keeps its previous content.
                If GBoo_AufEinenBlick_SchnellAnsicht_FensterAnzeige(23) = True Then
                    Info_Zeile("INFO", "Termine darstellen", "", False)
                    TerminAnzeige.List1.Items.Clear()
                    Dim LL_Termin As New List(Of FIMANTermin) : LL_Termin = New List(Of FIMANTermin)
                    LL_Termin = FIMANTermin.Liste(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
                    Dim dblZeitcode As Double
                    LvTermine.Items.Clear()
                    If LL_Termin.Count > 0 Then
                        For Each LL_Item In LL_Termin
                            Dim LStr_Tag As String = Format(LL_Item.Erinnerungs_Datum, "dd.MM.yyyy")
                            Dim LStr_Uhrzeit As String = Format(LL_Item.Erinnerungs_Uhrzeit, "HH:mm")
                            ' Only appointments with a reminder set are listed. An empty result
                            ' leaves LvTermine cleared.
                            If LL_Item.Termin_Erinnerung = True Then
                                Dim LDou_jetzt_code As Double = Now.ToOADate
                                Dim LDou_jetzt_code1 As Double = LDou_jetzt_code + dblZeitcode
                                Dim LStr_Info As String
                                LStr_Info = LStr_Tag & ":" & LL_Item.Termin_Text1 & "/" & LL_Item.Termin_Text2
                                Dim LVi As New ListViewItem(LStr_Info)
                                ' The appointment number stored here is read back by
                                ' LvTermine_DoubleClick through Get_Tag to load the entry.
                                LVi.Tag = LL_Item.NR
                                ' The comparison uses Now including the time of day, so an entry
                                ' whose date holds no time turns red on its own day once midnight
                                ' has passed.
                                If LL_Item.Erinnerungs_Datum >= Now Then
                                    LVi.ForeColor = Color.Green
                                Else
                                    LVi.ForeColor = Color.Red
                                End If
                                LVi.ToolTipText = LStr_Info
                                LvTermine.Items.Add(LVi)
                            End If
                        Next
                    End If

                End If
            End If
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Letzte_Buchungen_anzeigen", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Sub Letzte_Buchungen_anzeigen(ByVal LStr_aktuelles_Jahr As String, ByVal LSQLServer As SQLDatenbank)
        Try
            If GBoo_Menues_anzeigen_FIBU = True Then
                ' Flag 2 of the quick view and the Fibu menus both have to be on for the bookings
                ' panel to show.
                If GBoo_AufEinenBlick_SchnellAnsicht_FensterAnzeige(2) = True Then
                    Info_Zeile("INFO", "letzte Buchungen darstellen", "", False)
                    PanFibu.Visible = True
                    Call Lastbuchen_List(LStr_aktuelles_Jahr, LvLetzteBuchungen, LSQLServer)
                Else
                    PanFibu.Visible = False
                End If
            Else
                PanFibu.Visible = False
            End If
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Letzte_Buchungen_anzeigen", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Sub Letzter_FTP_Sync()
        Try
            If GBoo_AufEinenBlick_SchnellAnsicht_FensterAnzeige(24) = True Then
                Dim LStr_Info As String = ""
                ' The value is shown after the colon as stored. With no stored value the line
                ' reads just "letzter FTP-Sync:".
                Dim LStr_start_Datetime As String = FIMANSettings.SettingAuslesen("FTP-Sync", "", FIMANDatenbank.GSQLServer, False)
                Dim LStr_Info_Kurzform As String = "letzter FTP-Sync"
                Aktivitaeten_Anzeige(LStr_Info_Kurzform & ":" & LStr_start_Datetime, 2)
                PanHeute.Visible = True
            Else
                PanHeute.Visible = False
            End If
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Auf_einen_Blick:Letzter_FTP_Sync", ex, ex.Message, True, True, False)
        End Try
    End Sub
    Sub Letzte_Aktualisierung_Kurse()
        If GBoo_AufEinenBlick_SchnellAnsicht_FensterAnzeige(24) = True Then
            Dim LStr_Info As String = ""
            Dim LStr_start_Datetime As String = FIMANSettings.SettingAuslesen("AktualisierungKurse", "", FIMANDatenbank.GSQLServer, False)
            Dim LStr_Info_Kurzform As String = "letzter Kursimport"
            Aktivitaeten_Anzeige(LStr_Info_Kurzform & ":" & LStr_start_Datetime, 2)
            PanHeute.Visible = True
        Else
            PanHeute.Visible = False
        End If
    End Sub
    Sub Letzte_Aktualisierung_Nachrichten()
        If GBoo_AufEinenBlick_SchnellAnsicht_FensterAnzeige(24) = True Then
            Dim LStr_Info As String = ""
            Dim LStr_start_Datetime As String = FIMANSettings.SettingAuslesen("AktualisierungNachrichten", "", FIMANDatenbank.GSQLServer, False)
            Dim LStr_Info_Kurzform As String = "letzter Nachrichtenimport"
            Aktivitaeten_Anzeige(LStr_Info_Kurzform & ":" & LStr_start_Datetime, 2)
            PanHeute.Visible = True
        Else
            PanHeute.Visible = False
        End If
    End Sub

    Sub Auf_Einen_Blick_Depot_Auflisten()
        If GBoo_Menues_anzeigen_AKTIEN = True Then
            Info_Zeile("INFO", "Depot darstellen", "", False)
            Call Aktienart_Bestimmen()
            Call Bestände_Laden()
            Dim LInt_Aktien_Anzahl, LInt_Zeilenzähler As Integer
            LInt_Zeilenzähler = -1
            Dim LInt_Depot_Zeiger As Integer
            ' Walks depots 0 to 4 and slots 0 to 10, so the holdings arrays must have at least 11
            ' by 5 entries.
            For LInt_Depot_Zeiger = 0 To 4
                LInt_Zeilenzähler = LInt_Zeilenzähler + 1
                For LInt_Aktien_Anzahl = 0 To 10
                    If GDou_Aktien_Bestand_Kauf(LInt_Aktien_Anzahl, LInt_Depot_Zeiger) <> 0 Then
                        LInt_Zeilenzähler = LInt_Zeilenzähler + 1
                    End If
                Next LInt_Aktien_Anzahl
            Next LInt_Depot_Zeiger

        Else

        End If
    End Sub

    Private Sub ALT_MiniFenster_Mandant1_DoubleClick(sender As Object, e As EventArgs)
        Call Chat_Eingabe("stammdaten")
    End Sub


    Private Sub Button7_Click(sender As Object, e As EventArgs)
        Call Chat_Eingabe("monatsabschluss")
    End Sub

    Sub Offline_Hilfe_anzeigen()
        Call Onlinehilfe_anzeigen("ONLINE_HILFE_Auf_einen_Blick")
    End Sub

    Private Sub lnkUeberweisungen_MouseClick(sender As Object, e As MouseEventArgs)
    End Sub

    Private Sub lnkUeberweisungen_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
    End Sub

    Private Sub lnkUeberweisungen_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub lnkBuchungen_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        Call Chat_Eingabe("buchen")
    End Sub

    Private Sub lnkBuchungen_MouseDown(sender As Object, e As MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Right Then
        Else

        End If
    End Sub


    Private Sub lnkGewinne_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        Call Chat_Eingabe("monatsabschluss")
    End Sub

    Private Sub lnkVerluste_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        Monatsabschluss_aufrufen()
    End Sub

    Private Sub lnkNachrichten_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        Call Chat_Eingabe("newsverwalten")
    End Sub

    Private Sub lnkBankkonten_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        Call Chat_Eingabe("kontenplan")
    End Sub

    Private Sub lnkKassenkonten_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        Call Chat_Eingabe("kassenbuch")
    End Sub

    Private Sub lnkTopWerte_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        ' ShowDialog blocks, so Menue_Update runs only after the settings dialog closes.
        Einstellungen_TopWerte.ShowDialog() : Call Menue_Update()
    End Sub

    Private Sub lnkGlobus_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        Call WeltKarte_aufrufen("")
    End Sub

    Private Sub lnkAufgaben_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        Call Chat_Eingabe("terminverwaltung")
    End Sub

    Private Sub lnkTopChart_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        Call Chat_Eingabe("einstellungen")
    End Sub

    Private Sub lnkAktienvermoegen_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        Call Chat_Eingabe("depotverwaltung")
    End Sub


    Private Sub lnkKalender_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        Call Chat_Eingabe("terminverwaltung")
    End Sub

    Private Sub metBankkonten_DoubleClick(sender As Object, e As EventArgs)
        Call Chat_Eingabe("bankkonten")
    End Sub

    Private Sub metTopWerte_DoubleClick(sender As Object, e As EventArgs)
        Call Chat_Eingabe("kursverwaltung")
    End Sub

    Private Sub metNews_DoubleClick(sender As Object, e As EventArgs)
        Call Chat_Eingabe("newsverwalten")
    End Sub

    Private Sub metUeberweisungen_DoubleClick(sender As Object, e As EventArgs)
        Call Chat_Eingabe("banking")
    End Sub

    Private Sub metSaldenliste_DoubleClick(sender As Object, e As EventArgs)
        Call Chat_Eingabe("saldenliste")
    End Sub

    Private Sub metLetzteBuchung_DoubleClick(sender As Object, e As EventArgs)
        Call Chat_Eingabe("buchen")
    End Sub

    Private Sub metKassenkonto_DoubleClick(sender As Object, e As EventArgs)
        Call Chat_Eingabe("kassenbuch")
    End Sub

    Private Sub metBoerseHeute_DoubleClick(sender As Object, e As EventArgs)
        Call Chat_Eingabe("heute")
    End Sub

    Private Sub metAktien_DoubleClick(sender As Object, e As EventArgs)
        Call Chat_Eingabe("depotverwaltung")
    End Sub

    Private Sub metWeltkarte_DoubleClick(sender As Object, e As EventArgs)
        Call WeltKarte_aufrufen("")
    End Sub

    Private Sub metOnlineBanking_DoubleClick(sender As Object, e As EventArgs)
        Call Chat_Eingabe("banking")
    End Sub


    Private Sub panTileContainer_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub metAktien_Click(sender As Object, e As EventArgs)

    End Sub

    Sub Aktualisieren()
        Try
            Call OKON()
            Call Ueberweisungen_auflisten()
            Call Aktien_Vermoegen_anzeigen()
            Call KIAktivitaeten_anzeigen(MInt_Zeile_Aktivitaeten)
            Call BoerseHeute_anzeigen()
            Call Letzte_Buchungen_anzeigen(GStr_BuchungsJahr, FIMANDatenbank.GSQLServer)
            Call Termine_anzeigen()
            'Aktionen löschen
            Call Aktivitaeten_Zuruecksetzen()
            ' The function always returns an empty string. Its only effect is the orange line it
            ' may add to LvAktivitaeten.
            Call ProgrammUpdateInfos_AufEinenBlick()
            ' Three calls here set PanHeute.Visible from flag 24 and overwrite what
            ' BoerseHeute_anzeigen set from flag 15. The last call,
            ' Letzte_Aktualisierung_Nachrichten, decides the final state.
            Call Letzter_FTP_Sync()
            Call Letzte_Aktualisierung_Kurse()
            Call Letzte_Aktualisierung_Nachrichten()
            ' If an earlier call throws, the handler below catches it and OKOFF is not reached.
            Call OKOFF()
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Auf_einen_Blick:Aktualisieren", ex, ex.Message, True, True, False)
        End Try
    End Sub
    Private Sub MetTermine_DoubleClick(sender As Object, e As EventArgs)
        Call Chat_Eingabe("terminverwaltung")
    End Sub

    Private Sub Auf_einen_Blick_KeyPress(sender As Object,
        e As KeyPressEventArgs) Handles Me.KeyPress
        ' Column widths are saved on every key press, not only when the form closes.
        Call Spalten_speichern()
    End Sub


    ''' <summary>
    ''' Runs the full refresh every 100,000 ms, i.e. every 100 seconds.
    ''' </summary>
    Private Sub TimerAktivitaeten_Tick(sender As Object, e As EventArgs) Handles TimerAktivitaeten.Tick
        Try
            Call Aktualisieren()
        Catch ex As Exception
            Call Fehler.Anzeige("ERROR", "Auf_einen_Blick:TimerAktivitaeten_Tick", ex, ex.Message, True, True, False)
        End Try
    End Sub

    Private Sub LvLetzteBuchungen_DoubleClick(sender As Object, e As EventArgs) Handles LvLetzteBuchungen.DoubleClick
        Chat_Eingabe("journal")
    End Sub

    Private Sub LbAktivitaeten_DoubleClick(sender As Object, e As EventArgs)
        Call Agenten_Speak("Aktivitäten", "Anzeige der letzten Aktivitäten", True, True, 2)
    End Sub


    Private Sub LvDepot_DoubleClick(sender As Object, e As EventArgs) Handles LvDepot.DoubleClick
        Call Chat_Eingabe("depotverwaltung")
    End Sub

    Private Sub LvUeberweisungen_DoubleClick(sender As Object, e As EventArgs) Handles LvUeberweisungen.DoubleClick
        Call Chat_Eingabe("banking")
    End Sub

    Private Sub LvTermine_DoubleClick(sender As Object, e As EventArgs) Handles LvTermine.DoubleClick
        Dim LInt_Anzahl As Integer
        ' The Tag holds the appointment NR. If Read finds no record, nothing opens.
        LInt_Anzahl = Get_Tag(LvTermine)
        Dim LL_Item As New FIMANTermin
        Dim LBoo_DB As Boolean = LL_Item.Read(LInt_Anzahl, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)
        If LBoo_DB = True Then
            Call Termine_Modul.Termin_anzeigen(LInt_Anzahl, LL_Item.Termin_Datum, LL_Item.Erinnerungs_Datum, LL_Item.Erinnerungs_Uhrzeit,
                                           LL_Item.Termin_Text1, LL_Item.Termin_Text2, LL_Item.Termin_Art)
        End If
    End Sub

    Private Sub PanFibu_Resize(sender As Object, e As EventArgs) Handles PanFibu.Resize
    End Sub

    Private Sub PanBanking_Resize(sender As Object, e As EventArgs) Handles PanBanking.Resize
    End Sub

    Private Sub PanAktien_Resize(sender As Object, e As EventArgs) Handles PanAktien.Resize
    End Sub

    Private Sub PanAktivitaeten_Resize(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' TimerKI writes into LvKIAktivitaeten, while KI_aktualisieren runs the same checks into
    ''' LvAktivitaeten. Its interval of 1,000,000,000 ms is about 11.6 days.
    ''' </summary>
    Private Sub TimerKI_Tick(sender As Object, e As EventArgs) Handles TimerKI.Tick
        Call AktienkurseKI_pruefen(LvKIAktivitaeten)
        Call VorbuchungenKI_pruefen(LvKIAktivitaeten)
    End Sub

    Private Sub LvAktienKIAktivitaeten_Click(sender As Object, e As EventArgs) Handles LvKIAktivitaeten.Click
        ' Remembers the row marked as read so the delayed refresh on TimerKI_Klick can use it.
        MInt_Zeile_Aktivitaeten = Aktivität_gelesen(LvKIAktivitaeten)
        Call KIAktivitaeten_bald_aktualisieren()
    End Sub

    Private Sub LvAktienKIAktivitaeten_DoubleClick(sender As Object, e As EventArgs) Handles LvKIAktivitaeten.DoubleClick
        Call Direkt_aus_KIAktivitaeten_aufrufen(LvKIAktivitaeten)
        Call KIAktivitaeten_bald_aktualisieren()
    End Sub


    Private Sub Auf_einen_Blick_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Call Spalten_speichern()
    End Sub

    Sub Spalten_speichern()
        Call SpaltenBreite_speichern_Tabelle("AufEinenBlick_Depot", LvDepot)
        Call SpaltenBreite_speichern_Tabelle("AufEinenBlick_KIAktivitaeten", LvKIAktivitaeten)
        Call SpaltenBreite_speichern_Tabelle("AufEinenBlick_Buchungen", LvLetzteBuchungen)
        Call SpaltenBreite_speichern_Tabelle("AufEinenBlick_Ueberweisungen", LvUeberweisungen)
    End Sub

    Private Sub LvKIAktivitaeten_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LvKIAktivitaeten.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Setting Enabled to True while the timer already runs does not restart it, so a burst of
    ''' clicks refreshes once, about 3 seconds after the first click.
    ''' </summary>
    Sub KIAktivitaeten_bald_aktualisieren()
        TimerKI_Klick.Enabled = True
    End Sub


    ''' <summary>
    ''' The timer switches itself off on its first tick, which makes TimerKI_Klick a one-shot delay.
    ''' </summary>
    Private Sub TimerKI_Klick_Tick(sender As Object, e As EventArgs) Handles TimerKI_Klick.Tick
        Call KIAktivitaeten_anzeigen(MInt_Zeile_Aktivitaeten)
        TimerKI_Klick.Enabled = False
    End Sub


End Class
