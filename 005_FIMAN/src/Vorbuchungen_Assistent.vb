''' <summary>
''' Assistant for a new simple template (Vorbuchung): name, Soll and Haben account, amount and
''' text. Shown modally by Vorbuchungen_Verwalten, which reloads its list afterwards.
''' </summary>
Public Class Vorbuchungen_Assistent
    Inherits System.Windows.Forms.Form

    Friend WithEvents TxtBezeichnung As New TextBox
    Friend WithEvents CboKontoSoll As New ComboBox
    Friend WithEvents CboKontoHaben As New ComboBox
    Friend WithEvents TxtBetrag As New TextBox
    Friend WithEvents TxtText1 As New TextBox
    Friend WithEvents BtnSpeichern As New Button
    Friend WithEvents BtnAbbrechen As New Button

    Public Sub New()
        Text = "Vorbuchungen-Assistent"
        FormBorderStyle = FormBorderStyle.FixedDialog
        ClientSize = New Size(420, 250)
        Dim LInt_Y As Integer = 10
        For Each LFeld As KeyValuePair(Of String, Control) In {New KeyValuePair(Of String, Control)("Bezeichnung", TxtBezeichnung),
                                                               New KeyValuePair(Of String, Control)("Sollkonto", CboKontoSoll),
                                                               New KeyValuePair(Of String, Control)("Habenkonto", CboKontoHaben),
                                                               New KeyValuePair(Of String, Control)("Betrag", TxtBetrag),
                                                               New KeyValuePair(Of String, Control)("Text", TxtText1)}
            Controls.Add(New Label With {.Text = LFeld.Key, .Location = New Point(10, LInt_Y + 3), .AutoSize = True})
            LFeld.Value.Location = New Point(120, LInt_Y)
            LFeld.Value.Width = 280
            Controls.Add(LFeld.Value)
            LInt_Y += 32
        Next
        BtnSpeichern.Text = "Speichern"
        BtnSpeichern.Location = New Point(120, LInt_Y + 10)
        BtnAbbrechen.Text = "Abbrechen"
        BtnAbbrechen.Location = New Point(240, LInt_Y + 10)
        BtnAbbrechen.DialogResult = DialogResult.Cancel
        Controls.Add(BtnSpeichern)
        Controls.Add(BtnAbbrechen)
        AcceptButton = BtnSpeichern
        CancelButton = BtnAbbrechen
    End Sub

    Private Sub Vorbuchungen_Assistent_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CboKontoSoll.Items.Clear()
        CboKontoHaben.Items.Clear()
        KontoDB = KontenplanDatenbank_laden(KontoDB, GStr_BuchungsJahr, "", FIMANDatenbank.GSQLServer)
        If IsNothing(KontoDB) Then Exit Sub
        For LInt_Klasse As Integer = 0 To GCInt_Max_Klasse
            For LInt_Zeile As Integer = 0 To GCInt_Max_Zeile
                If Not IsNothing(KontoDB(LInt_Zeile, LInt_Klasse)) AndAlso KontoDB(LInt_Zeile, LInt_Klasse).Konto_belegt = 1 Then
                    CboKontoSoll.Items.Add(Kontoanzeige(LInt_Zeile, LInt_Klasse))
                    CboKontoHaben.Items.Add(Kontoanzeige(LInt_Zeile, LInt_Klasse))
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Saves the template as Vorbuchungen_Verwalten does; name and both accounts are required.
    ''' </summary>
    Private Sub BtnSpeichern_Click(sender As Object, e As EventArgs) Handles BtnSpeichern.Click
        If Trim(TxtBezeichnung.Text) = "" Or Trim(CboKontoSoll.Text) = "" Or Trim(CboKontoHaben.Text) = "" Then
            Agenten_Speak("Vorbuchung", "Bitte Bezeichnung, Soll- und Habenkonto angeben.", True, True)
            Exit Sub
        End If
        Vorbuchen_Einzel_hinzufuegen(0, CboKontoSoll.Text, CboKontoHaben.Text, "", "", TxtBezeichnung.Text, ConvertToDouble(TxtBetrag.Text), TxtText1.Text, "", "", Now,
                                     0, 0, 0, Konstanten.WaehrungListe(Help.Waehrung_Nr), 0, 0, 0, 0, False, "")
        DialogResult = DialogResult.OK
        Close()
    End Sub

End Class
