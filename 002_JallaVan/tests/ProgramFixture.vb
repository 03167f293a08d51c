Imports System.Collections.Specialized
Imports System.Configuration
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms

''' <summary>
''' Starts the back-end stand-in on 127.0.0.1:9311, points the program there, and starts the
''' program itself through modAntenna.Main on its own UI thread, once for all tests of the
''' "program" collection.
''' </summary>
Public Class ProgramFixture
    Public ReadOnly Feed As New Backend.FeedServer(9311)
    Public ReadOnly Data As New Backend.BackendData(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "backend.txt"))

    Public Sub New()
        Data.Address = "http://127.0.0.1:9311"
        ' A web service proxy puts Mono's web configuration system in place, which reads the test
        ' host's config; the program's ServerAddress setting is given the stand-in there.
        Dim proxy As New WebProxyClass()
        Dim settings As NameValueCollection = ConfigurationManager.AppSettings
        GetType(NameObjectCollectionBase).GetProperty("IsReadOnly", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(settings, False)
        settings("ServerAddress") = Data.Address
        Dim soap As New Backend.SoapServer(Data, Feed)
        Dim ui As New Thread(AddressOf modAntenna.Main)
        ui.SetApartmentState(ApartmentState.STA)
        ui.IsBackground = True
        ui.Start()
        WaitFor(Function() fAntenna IsNot Nothing AndAlso fAntenna.IsHandleCreated AndAlso OnUi(Function() fAntenna.Text.Contains(" -v")))
    End Sub

    ''' <summary>Runs f on the program's UI thread and returns its value.</summary>
    Public Shared Function OnUi(Of T)(f As Func(Of T)) As T
        Return CType(fAntenna.Invoke(f), T)
    End Function

    Public Shared Sub WaitFor(condition As Func(Of Boolean), Optional seconds As Integer = 20)
        Dim deadline As Date = Now.AddSeconds(seconds)
        Do Until condition()
            If Now > deadline Then Throw New TimeoutException("the program did not get there")
            Thread.Sleep(100)
        Loop
    End Sub
End Class

<System.Web.Services.WebServiceBinding>
Friend Class WebProxyClass
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
End Class

<CollectionDefinition("program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of ProgramFixture)
End Class
