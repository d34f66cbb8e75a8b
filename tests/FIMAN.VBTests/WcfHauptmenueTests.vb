Imports System.Reflection
Imports FENROLOR
Imports FIMAN

' WCF host: with "Host_verwenden" on, the main window opens its host at load on the address of the
' settings; a client gets the echo and, once the host timer handed it over, the logged-on user.
Public Class WcfHauptmenueTests
    Implements IClassFixture(Of TestMandant)

    ' A call answered on the window's thread: pump its messages while waiting.
    Private Shared Function Antwort(Of T)(Aufruf As Func(Of T)) As T
        Dim A = Task.Run(Aufruf)
        Do Until A.Wait(10) : Application.DoEvents() : Loop
        Return A.Result
    End Function

    <Fact>
    Public Sub Hauptmenue_beantwortet_WCF_Aufruf()
        Dim L As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        L.Start()
        Dim Adresse = "net.tcp://localhost:" & CType(L.LocalEndpoint, Net.IPEndPoint).Port & "/FIMAN"
        L.Stop()
        ' Stored as the settings page stores them; Load reads them first.
        Dim Profil = INI.INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4
        INI.Write("Allgemein", "Host_verwenden", True, Profil, FIMANMandant.GMandant)
        INI.Write("Allgemein", "Host_Name", Adresse, Profil, FIMANMandant.GMandant)
        FIMANMandant.GStr_Mandant_Name = "Tester"
        Dim Feld = GetType(Hauptmenue_MDIForm).GetField("host", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim Host As Object = Nothing, Fabrik As Object = Nothing
        Try
            Programmfenster.Zeigen()
            Dim H = FIMAN.My.MyProject.Forms.Hauptmenue_MDIForm
            Host = Feld.GetValue(H)
            H.TimerHost.Enabled = True
            Dim Ende = Now.AddSeconds(5)
            Do Until FIMANHost.Transfer.User = "Tester" OrElse Now > Ende : Application.DoEvents() : Loop
            ' ChannelFactory(Of IWcfHost) with NetTcpBinding, from System.ServiceModel (no reference of the tests).
            Dim SM = Feld.FieldType.Assembly
            Fabrik = Activator.CreateInstance(SM.GetType("System.ServiceModel.ChannelFactory`1").MakeGenericType(GetType(FIMANHost.IWcfHost)), SM.CreateInstance("System.ServiceModel.NetTcpBinding"), Adresse)
            Dim Client As FIMANHost.IWcfHost = Fabrik.CreateChannel()
            Assert.Equal("Folgendes wurde eingegeben: Hallo", Antwort(Function() Client.wEcho("Hallo")))
            Assert.Equal("Tester", Antwort(Function() Client.wMandant()))
        Finally
            INI.Write("Allgemein", "Host_verwenden", False, Profil, FIMANMandant.GMandant)
            INI.Write("Allgemein", "Host_Name", "net.tcp://localhost/FIMAN", Profil, FIMANMandant.GMandant)
            ' Mono's net.tcp host and client leave their transaction scopes ambient on the thread that
            ' opened them and complete them at Close: drop them first, as later database calls check it.
            Type.GetType("System.Transactions.Transaction, System.Transactions, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089").GetProperty("Current").SetValue(Nothing, Nothing)
            If Fabrik IsNot Nothing Then Fabrik.Close()
            If Host IsNot Nothing Then Host.Close()
            Programmfenster.Schliessen()
        End Try
    End Sub
End Class
