Imports System.IO
Imports System.Windows.Forms
Imports FIMAN

' The program keeps its current client and database in shared fields: test classes run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' A new client (Mandant) in a temporary folder, made through the program's own routines: registered
' and created as the client assistant does it, its SQL Server Compact database created and stored as
' the database wizard does it, its booking year 2024 created by Jahr_Anlegen2 as Mandanten Auswahl's
' Anlegen does it (profile kept, system accounts entered) and its opening balance closed on the
' opening balance screen. Test classes share one per class (IClassFixture).
Public Class TestMandant
    Implements IDisposable

    Public ReadOnly Verzeichnis As String
    Public ReadOnly Server As SQLDatenbank
    Public ReadOnly Mandant As FIMANMandant

    Public Sub New()
        Verzeichnis = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()) & "/"
        Directory.CreateDirectory(Verzeichnis)
        Mandant = New FIMANMandant With {.Name = "Test", .Datenpfad = Verzeichnis, .Boot_EigeneDateien = Verzeichnis, .ProgrammName = "FIMANTest", .ProgrammNameZusatz = ""}
        FIMANMandant.GMandant = Mandant
        ' as the program's start sets them
        FIBU_Global.Main_Grundwerte_Festlegung_Programm()
        HelperModul.Monate_festlegen()
        Zugriffe_Modul.User_Grundanlage()

        FIMANMandant.GInt_Mandanten_NR = 1
        FIMANMandant.MandantListe(1) = New Mandant_Stamm With {.MANDANTEN_NAME = "Test", .MANDANTEN_PFAD = Verzeichnis}
        FIMANMandant.Mandant_speichern(FIMANMandant.MandantListe(1), 1)
        FIMANMandant.Mandant_Anlegen(1)
        FIMANMandant.GStr_Mandant_Name = "Test"

        Server = New SQLDatenbank With {.SQLDatenbankFormat = DatenbankFormat.SQLCompact_5, .Zugriffsart = ENUM_DB.SQLCompact, .DateiPfad = Verzeichnis & "Test/", .Dateiname = "FIMAN"}
        FIMANDatenbank.GSQLServer = Server
        FIMAN_DB.FiBu_DatenbankAnlegen_Compact(Server.DateiPfad, "FIMAN")
        FIMANParameter.Parameter_Datenbanken_speichern(Server, Nothing)

        FIMANMandant.GStr_Mandanten_Anlegen_Jahr = "2024"
        Dim Uhr As New Timer With {.Interval = 200}
        AddHandler Uhr.Tick, AddressOf Dialog_beantworten
        Uhr.Start()
        ' The system accounts are entered once their screen is shown: its Load fills the boxes from the
        ' chart after a pause for the info line (DoEvents), in which a tick could enter them too early.
        AddHandler FIMAN.My.MyProject.Forms.Systemkonten_festlegen.Shown, Sub(S, E) CType(S, Form).Tag = "gezeigt"
        FIBU_Modul.Jahr_Anlegen2("2024", True, New ListView, True)
        FIMAN.My.MyProject.Forms.Eröffnungsbilanz_Buchen.EBK_abschließen_Ribbon()
        Uhr.Stop()
    End Sub

    ' Answers the dialogs of a new year as a user does: the profile is kept, the system accounts are
    ' entered and saved (OK, then "Ja"), and every question is answered "Ja".
    Private Shared Sub Dialog_beantworten(sender As Object, e As EventArgs)
        For Each Fo As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not Fo.Modal Then Continue For
            If Fo.GetType().Name = "MessageBoxForm" Then
                Fo.DialogResult = DialogResult.Yes
            ElseIf TypeOf Fo Is Systemkonten_festlegen AndAlso "gezeigt".Equals(Fo.Tag) Then
                Fo.Tag = "eingetragen"
                Dim S = CType(Fo, Systemkonten_festlegen)
                S.Text4.Text = "9000" : S.Text5.Text = "EBK" : S.Text20.Text = "0" : S.Text16.Text = "9"
                S.Text3.Text = "9100" : S.Text6.Text = "GuV" : S.Text19.Text = "1" : S.Text15.Text = "9"
                S.Text2.Text = "0800" : S.Text7.Text = "Eigenkapital" : S.Text18.Text = "0" : S.Text14.Text = "0"
                S.Text1.Text = "9800" : S.Text8.Text = "SBK" : S.Text17.Text = "2" : S.Text13.Text = "9"
                S.BeginInvoke(Sub()
                                  S.btnOK.PerformClick()
                                  S.Close()
                              End Sub)
            ElseIf TypeOf Fo IsNot Systemkonten_festlegen Then
                Fo.Close()
            End If
        Next
    End Sub

    ' Runs Aktion with the first currency set to DM (factor 1,95583), as a client kept in DM has it,
    ' and sets the currencies back after it.
    Public Shared Sub In_DM(Aktion As Action)
        Dim Namen = CType(FIMANWaehrung.GStr_Währung_Name.Clone(), String())
        Dim Faktoren = FENROLOR.Konstanten.EuroFaktor
        FIMANWaehrung.GStr_Währung_Name(0) = "DM"
        FENROLOR.Konstanten.EuroFaktor = FENROLOR.Konstanten.Euro_Faktor()
        Try
            Aktion()
        Finally
            FIMANWaehrung.GStr_Währung_Name = Namen
            FENROLOR.Konstanten.EuroFaktor = Faktoren
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            Directory.Delete(Verzeichnis, True)
        Catch
        End Try
    End Sub

End Class
