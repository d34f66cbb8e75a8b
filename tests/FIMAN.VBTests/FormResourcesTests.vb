Imports System.Reflection
Imports System.Runtime.ExceptionServices

' Every form of the program is built from its designer, which reads the form's resources (.resx):
' each one must open and close without a missing resource.
Public Class FormResourcesTests

    Public Shared Function Formulare() As IEnumerable(Of Object())
        Return From Typ In Assembly.Load("FIMAN").GetTypes()
               Where GetType(Form).IsAssignableFrom(Typ) AndAlso Not Typ.IsAbstract AndAlso
                     Not Typ.ContainsGenericParameters AndAlso Typ.GetConstructor(Type.EmptyTypes) IsNot Nothing
               Order By Typ.FullName
               Select New Object() {Typ.FullName}
    End Function

    <Theory>
    <MemberData(NameOf(Formulare))>
    Public Sub FormularOeffnetMitSeinenRessourcen(Name As String)
        Dim Typ As Type = Assembly.Load("FIMAN").GetType(Name, True)
        Dim Formular As Form
        Try
            Formular = CType(Activator.CreateInstance(Typ), Form)
        Catch ex As TargetInvocationException
            ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
        End Try
        Formular.Dispose()
    End Sub

End Class
