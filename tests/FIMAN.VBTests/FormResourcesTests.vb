Imports System.Reflection
Imports System.Resources

' Every form of the program is built from its designer, which reads the form's resources (.resx):
' none may fail for a missing resource.
Public Class FormResourcesTests

    Public Shared Function Formulare() As IEnumerable(Of Object())
        Return From Typ In GetType(FIMAN.Hauptmenue_MDIForm).Assembly.GetTypes()
               Where GetType(Form).IsAssignableFrom(Typ) AndAlso Not Typ.IsAbstract AndAlso
                     Not Typ.ContainsGenericParameters AndAlso Typ.GetConstructor(Type.EmptyTypes) IsNot Nothing
               Order By Typ.FullName
               Select New Object() {Typ.FullName}
    End Function

    <Theory>
    <MemberData(NameOf(Formulare))>
    Public Sub FormularOeffnetMitSeinenRessourcen(Name As String)
        Dim Typ As Type = GetType(FIMAN.Hauptmenue_MDIForm).Assembly.GetType(Name, True)
        Try
            CType(Activator.CreateInstance(Typ), Form).Dispose()
        Catch ex As Exception
            Dim Fehler As Exception = ex
            While Fehler IsNot Nothing
                Assert.False(TypeOf Fehler Is MissingManifestResourceException, Name & ": " & Fehler.Message)
                Fehler = Fehler.InnerException
            End While
        End Try
    End Sub

    ' Tab pages named for what they hold show that as their caption (without one Mono drew their
    ' headers 6 px high and blank), and Monatwahl's options the month, quarter or year they choose.
    <Fact>
    Public Sub SeitenUndMonatswahlZeigenIhreBeschriftung()
        For Each Formular As Form In {New Aktien_Kurseverwaltung, New Buchen_Eingabe, New Monatsabschluß_Übersicht}
            Dim Offen As New Stack(Of Control)({Formular})
            While Offen.Count > 0
                Dim C = Offen.Pop()
                If TypeOf C Is TabPage Then Assert.False(C.Text = "" OrElse C.Text.StartsWith("Pag "), Formular.Name & "." & C.Name & ": " & C.Text)
                For Each K As Control In C.Controls : Offen.Push(K) : Next
            End While
            Formular.Dispose()
        Next
        HelperModul.Monate_festlegen()
        Using Wahl As New Monatwahl_Anzeige
            For Monat = 1 To 12
                Dim Knopf = CType(Wahl.Controls.Find("RadioButton" & Monat, True)(0), RadioButton)
                Knopf.Checked = True
                Assert.Equal(FIMANParameter.GStrF_Monate(FIBU_Modul.GInt_Monat), Knopf.Text)
            Next
            Assert.Equal({"Jahr", "1. Quartal", "4. Quartal"}, {Wahl.RadioButton0.Text, Wahl.RadioButton13.Text, Wahl.RadioButton16.Text})
        End Using
    End Sub

End Class
