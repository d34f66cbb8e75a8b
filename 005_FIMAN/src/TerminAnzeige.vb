Imports ObteNix

''' <summary>
''' Reminder dialog for one Termin. Set Termine_Index before the form is shown, because Load reads
''' that number once and makes it the current Termin.
''' </summary>
Public Class TerminAnzeige

    Dim MInt_Termin_Option As Integer
    Dim MInt_Termin_Nummer As Integer


    Private mTermine_Index As Integer
    Public Property Termine_Index() As Integer
        Get
            Return mTermine_Index
        End Get
        Set(ByVal Value As Integer)
            mTermine_Index = Value
        End Set
    End Property

    Private mTermin_Datum As Date
    Public Property Termin_Datum() As Date
        Get
            Return mTermin_Datum
        End Get
        Set(ByVal Value As Date)
            mTermin_Datum = Value
        End Set
    End Property

    Private mErinnerungs_Datum As Date
    Public Property Erinnerungs_Datum() As Date
        Get
            Return mErinnerungs_Datum
        End Get
        Set(ByVal Value As Date)
            mErinnerungs_Datum = Value
        End Set
    End Property

    Private mErinnerungs_Uhrzeit As Date
    Public Property Erinnerungs_Uhrzeit() As Date
        Get
            Return mErinnerungs_Uhrzeit
        End Get
        Set(ByVal Value As Date)
            mErinnerungs_Uhrzeit = Value
        End Set
    End Property

    Private mTermin_Art As Integer
    Public Property Termin_Art() As Integer

        Get
            Return mTermin_Art
        End Get
        Set(ByVal Value As Integer)
            mTermin_Art = Value
        End Set
    End Property

    Private mTermin_Text1 As String
    Public Property Termin_Text1() As String

        Get
            Return mTermin_Text1
        End Get
        Set(ByVal Value As String)
            mTermin_Text1 = Value
        End Set
    End Property

    Private mTermin_Text2 As String
    Public Property Termin_Text2() As String

        Get
            Return mTermin_Text2
        End Get
        Set(ByVal Value As String)
            mTermin_Text2 = Value
        End Set
    End Property

    Private Sub Option10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option10.CheckedChanged
        MInt_Termin_Option = 0
    End Sub

    Private Sub Option11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option11.CheckedChanged

        MInt_Termin_Option = 1

    End Sub

    Private Sub List1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1.Click
        Dim ListItem As ObteNix.ListBoxItem
        If List1.SelectedIndex < 0 Then
            Exit Sub
        End If
        ListItem = List1.Items(List1.SelectedIndex)
        ' The clicked entry becomes the current Termin for the single dismiss and snooze buttons.
        MInt_Termin_Nummer = ListItem.ItemID


        Dim termin As FIMANTermin = New FIMANTermin()
        If (termin.Read(MInt_Termin_Nummer, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)) Then
            ' Unlike Load, this shows the appointment's own date and time, not its reminder time.
            Label6.Text = Microsoft.VisualBasic.Format(termin.Termin_Datum, "dd.MM.yyyy")
            Label7.Text = Microsoft.VisualBasic.Format(termin.Termin_Datum, "HH:mm")
            Label2.Text = termin.Termin_Text1
            Label3.Text = termin.Termin_Text2
        End If

    End Sub


    Private Sub roCommand1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlleNichtErinnern.Click

        Dim ListItem As ObteNix.ListBoxItem
        Dim _i As Integer

        ' With an empty list the loop does nothing, but the list is still reloaded. A failed save
        ' shows an error and the loop goes on with the next entry.
        For _i = 0 To List1.Items.Count - 1
            ListItem = List1.Items(_i)
            MInt_Termin_Nummer = ListItem.ItemID

            Dim terminost As FIMANTermin
            terminost = New FIMANTermin()
            terminost.NR = MInt_Termin_Nummer
            terminost.Termin_Erinnerung = False
            If (terminost.ErinnerungAendern(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = False) Then
                Fehler.Anzeige("Fehler beim Speichern", "roCommand1_Click", "Daten können nicht gespeichert werden.", True, False, False)
            End If
        Next _i
        TermineListen()
    End Sub
    Private Sub Command1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNichtErinnern.Click
        Dim termin As FIMANTermin
        termin = New FIMANTermin()

        termin.NR = MInt_Termin_Nummer
        termin.Termin_Erinnerung = False

        If (termin.ErinnerungAendern(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = False) Then
            Fehler.Anzeige("Fehler beim Speichern", "Command1_Click", "Daten können nicht gespeichert werden.", True, False, False)
        End If
        TermineListen()
        Me.Close()
    End Sub

    Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnErinnern.Click

        Dim terminneu As FIMANTermin
        terminneu = New FIMANTermin()
        terminneu.NR = MInt_Termin_Nummer


        ' With no selection (-1), neither reminder field is set, but the reminder flag is still
        ' saved as True.
        Select Case Combo1.SelectedIndex

            Case 0 '10 Minuten
                ' Date and time both come from the same moment, so the reminder is due in 10
                ' minutes also past midnight. The day options set only the reminder date.
                terminneu.Erinnerungs_Uhrzeit = Now.AddMinutes(10)
                terminneu.Erinnerungs_Datum = terminneu.Erinnerungs_Uhrzeit

            Case 1 '1 Tag
                terminneu.Erinnerungs_Datum = Now.AddDays(1)

            Case 2 ' 3 Tage
                terminneu.Erinnerungs_Datum = Now.AddDays(3)

            Case 3 '1 Woche 
                terminneu.Erinnerungs_Datum = Now.AddDays(7)

        End Select
        terminneu.Termin_Erinnerung = True
        terminneu.BildschirmAnsicht = False
        If (terminneu.TerminAendern(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant) = False) Then
            Fehler.Anzeige("Fehler beim Speichern", "Command2_Click", "Daten können nicht gespeichert werden.", True, False, False)
        End If
        Me.Close()

    End Sub
    Public Sub FarbenFestlegen()
        Me.DoubleBuffered = True
        Me.Opacity = FIMANFarben.Opacity_auslesen()
        FIMANFarben.Schriftanpassung(List1, FormName.Termin_Anzeige)
        FIMANFarben.HintergrundAnpassungForm(Me, FormArt.Termin_Anzeige)
        FIMANFarben.SchriftanpassungenAlle(Me, FormArt.Termin_Anzeige)
        FIMANFarben.ListBoxAnpassung(List1, True, FormArt.Termin_Anzeige, BorderStyle.None, FormName.Termin_Anzeige)
        FIMANFarben.ButtonAnpassung(btnAlleNichtErinnern, FormArt.Termin_Anzeige, False)
        FIMANFarben.ButtonAnpassung(btnErinnern, FormArt.Termin_Anzeige, False)
        FIMANFarben.ButtonAnpassung(btnNichtErinnern, FormArt.Termin_Anzeige, False)

    End Sub
    Private Sub TerminAnzeige_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        OKON()
        ' From here on, MInt_Termin_Nummer is the Termin that btnNichtErinnern and btnErinnern
        ' change, until a list click replaces it.
        MInt_Termin_Nummer = mTermine_Index
        Texte_anzeigen_Termine_Anzeige()
        ' The order of these entries must match the Select Case in Command2_Click: 0 is 10
        ' minutes, 1 is 1 day, 2 is 3 days, 3 is 1 week.
        Combo1.Items.Add("10 Minuten")
        Combo1.Items.Add(" 1 Tag")
        Combo1.Items.Add(" 3 Tage")
        Combo1.Items.Add(" 1 Woche")
        Combo1.SelectedIndex = 0

        Dim termin As FIMANTermin
        termin = New FIMANTermin()
        If (termin.Read(MInt_Termin_Nummer, FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)) Then
            Label6.Text = Microsoft.VisualBasic.Format(termin.Erinnerungs_Datum, "dd.MM.yyyy")
            Label7.Text = Microsoft.VisualBasic.Format(termin.Erinnerungs_Uhrzeit, "HH:mm")
            Label2.Text = termin.Termin_Text1
            Label3.Text = termin.Termin_Text2


            Option11.Checked = True

        Else
            Fehler.Anzeige("Fehler beim Lesen", "TerminAnzeige_Load", "Daten können nicht gelesen werden.", True, False, False)
        End If
        HelpProvider1.SetHelpKeyword(Me, "OFFLINE_HILFE_Terminplanung")

        OKOFF()
    End Sub
    Public Sub Texte_anzeigen_Termine_Anzeige()
        Label4.Text = "Tag"
        Label5.Text = "Zeit"
        Option10.Text = "Wieder benachrichtigen in"
        Option11.Text = "Nicht mehr benachrichtigen"

    End Sub

    Public Sub TermineListen()
        ' Clearing first stops entries from being repeated when this is called again after a
        ' dismiss.
        List1.Items.Clear()

        Dim ListItemText As String
        Dim Vergleichsdatum As String
        Dim Vergleichszeit As String
        Dim Vergleichsdatum_Zeit As Double

        Dim j As Integer

        Dim aktdatum As Double
        Dim akturzeit As Double


        Dim derzeitWert As Double

        Dim Liste As List(Of FIMANTermin)

        Liste = New List(Of FIMANTermin)()

        Liste = FIMANTermin.Liste(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant)

        For j = 0 To Liste.Count - 1

            ' Date and time come from two separate fields. Only the day of one and the hours and
            ' minutes of the other are used, so seconds are dropped.
            Vergleichsdatum = Microsoft.VisualBasic.Format(Liste(j).Erinnerungs_Datum, "dd.MM.yyyy")
            Vergleichszeit = Microsoft.VisualBasic.Format(Liste(j).Erinnerungs_Uhrzeit, "HH:mm")


            ' Die Darstellung der Erinnerungszeit
            ' Datum in Double:
            Vergleichsdatum_Zeit = DateValue(Vergleichsdatum).ToOADate + TimeValue(Vergleichszeit).ToOADate


            ' Für folgenden Vergleich:
            '
            '   Aktuelldatum + Aktuellzeit < Erinnerungsdatum + Erinnerungszeit
            '
            ' Ist "Aktuelldatum + Aktuellzeit" in Doubleformat zu wandeln:
            '   aktdatum + akturzeit = derzeitWert


            akturzeit = TimeValue(Now).ToOADate
            aktdatum = DateValue(Now).ToOADate
            ' In OADate form, the whole part is the day and the fraction is the time, e.g. 45000 +
            ' 0.5 is noon of day 45000.
            derzeitWert = aktdatum + akturzeit


            ' Vergleich
            ' Wenn "Vergleichsdatum_Zeit" < "derzeitWert"
            ' Dann liegt "Vergleichsdatum_Zeit" vor dem "derzeitWert"

            '"Vergleichsdatum_Zeit" darf nicht (=) kleiner sein wie "derzeitWert", weil es sollte auch gleich die Darstellung der 
            'Erinnerung bei "Anmeldung mit Erinnerung" 
            ' Es Fkt einwandfrei - es sollte auch nicht eine Darstelung der überfälligen Termine verursacht werden, 
            'die Darstellung sollte nur am Bildschirm und nicht in der Liste ersichtlich sein !


            If Int(derzeitWert) > Int(Vergleichsdatum_Zeit) Then

                ' Reached only when the reminder day is before today. Int drops the time part, so
                ' with 45000.75 now and 45000.25 as the reminder, both give 45000 and a reminder
                ' due earlier today is not listed.
                If Liste(j).Termin_Erinnerung Then


                    'Nun ist auch die Zeit der Erinnerung vor der aktuellen Zeit

                    ' Termin Anzeige nur:   
                    '   -   Lieferant   (mögliche Abstimmungen bzw. Saldenabstimmungen)
                    '   -   U.Warenwert  (mögliche UW für Anzahlung)
                    '   -   Kunden       ( je nach Terminvorgabe z.B Mahnung)


                    If (Liste(j).Termin_Art = 0 Or
                        Liste(j).Termin_Art = 2 Or
                        Liste(j).Termin_Art = 3) Then
                        ' Str gives j a leading blank (3 becomes " 3"). j counts all loaded
                        ' Termine, not only the listed ones, so the numbers in the list can have
                        ' gaps. Text1 is padded before it is cut to 30 characters, so Text2 starts
                        ' in the same column.
                        ListItemText = Str(j) & LeftS(Liste(j).Termin_Text1 + Space(30), 30) & Liste(j).Termin_Text2
                        ' NR is kept as ItemID so List1_Click and the dismiss-all loop can find
                        ' the Termin again.
                        List1.Items.Add(New ObteNix.ListBoxItem(ListItemText, Liste(j).NR))
                    End If
                End If
            End If
        Next j

    End Sub
    Public Sub Offline_Hilfe_anzeigen()
        Onlinehilfe_anzeigen("ONLINE_HILFE_Terminplanung")
    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Must come after InitializeComponent, since it changes the controls created there.
        FarbenFestlegen()

    End Sub

End Class
