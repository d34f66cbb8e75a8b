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

End Class
