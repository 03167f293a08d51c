Imports System.Collections.Generic
Imports System.Collections.Specialized
Imports System.Configuration
Imports System.Reflection
Imports System.Linq
Imports System.Threading
Imports System.Windows.Forms

''' <summary>
''' Starts the back-end stand-in on 127.0.0.1:9311, points the program there, and starts the
''' program itself through modAntenna.Main on its own UI thread, once for all tests of the
''' "program" collection.
''' </summary>
Public Class ProgramFixture
    Implements IDisposable

    Public ReadOnly Feed As New Backend.FeedServer(9311)
    Public ReadOnly Soap As Backend.SoapServer
    Public ReadOnly Data As New Backend.BackendData(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "backend.txt"))

    Public Sub New()
        Data.Address = "http://127.0.0.1:9311"
        ' A web service proxy puts Mono's web configuration system in place, which reads the test
        ' host's config; the program's ServerAddress setting is given the stand-in there.
        Dim proxy As New WebProxyClass()
        Dim settings As NameValueCollection = ConfigurationManager.AppSettings
        GetType(NameObjectCollectionBase).GetProperty("IsReadOnly", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(settings, False)
        settings("ServerAddress") = Data.Address
        Soap = New Backend.SoapServer(Data, Feed)
        ' Each run starts with the default display and trading settings, and no symbol's history loaded before.
        For Each saved As String In {"Display.cfg", "LastData.txt", "LastTrade.txt"}
            IO.File.Delete(IO.Path.Combine(Application.StartupPath, saved))
        Next
        Start()
    End Sub

    ''' <summary>The program's UI thread; it ends when the main window closes.</summary>
    Public Shared UiThread As Thread

    Public Sub Start()
        fAntenna = Nothing
        UiThread = New Thread(AddressOf modAntenna.Main)
        UiThread.SetApartmentState(ApartmentState.STA)
        UiThread.IsBackground = True
        UiThread.Start()
        WaitFor(Function() fAntenna IsNot Nothing AndAlso fAntenna.IsHandleCreated AndAlso OnUi(Function() fAntenna.Text.Contains(" -v")))
    End Sub

    ''' <summary>Ends the program as Program > Exit does, before the test host ends, and
    ''' finalizes its windows while Mono's GDI+ is still up (its shutdown at exit comes first).</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If UiThread.IsAlive Then
            Click(fAntenna.menuExit)
            UiThread.Join(20000)
        End If
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub

    ''' <summary>Queues a click on the UI thread without waiting, for what opens a dialog; a user
    ''' can click only an enabled item.</summary>
    Public Shared Sub Click(item As MenuItem)
        Assert.True(item.Enabled, item.Text & " is disabled")
        Using ExecutionContext.SuppressFlow()
            fAntenna.BeginInvoke(New Action(AddressOf item.PerformClick))
        End Using
    End Sub

    Public Shared Sub Click(button As Button)
        Using ExecutionContext.SuppressFlow()
            button.BeginInvoke(New Action(AddressOf button.PerformClick))
        End Using
    End Sub

    ''' <summary>Presses the button with that text on the message box the program shows, and
    ''' returns the message.</summary>
    Public Shared Function Answer(buttonText As String) As String
        Dim box As Form = Nothing
        WaitFor(Function()
                    box = MessageBoxShown()
                    Return box IsNot Nothing
                End Function)
        ' Called on the box itself: over a modal dialog, calls to the main window wait.
        Using ExecutionContext.SuppressFlow()
            box.Invoke(New Action(AddressOf box.Controls.OfType(Of Button).First(Function(c) c.Text = buttonText).PerformClick))
        End Using
        WaitFor(Function() Not box.Visible)
        ' The box's text, which Mono's message box keeps in a field of its own.
        Return CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
    End Function

    ''' <summary>Presses the button on the message box the program shows at this moment, if any.</summary>
    Public Shared Sub AnswerIfShown(buttonText As String)
        If MessageBoxShown() IsNot Nothing Then Answer(buttonText)
    End Sub

    Private Shared Function MessageBoxShown() As Form
        Try
            Return Application.OpenForms.Cast(Of Form).ToArray().LastOrDefault(Function(f) f.Visible AndAlso f.GetType().Name = "MessageBoxForm")
        Catch ex As InvalidOperationException
            Return Nothing
        End Try
    End Function

    ''' <summary>Server > Connect, logging in with the given user.</summary>
    Public Shared Sub Connect(user As String, password As String)
        Click(fAntenna.menuCon)
        WaitFor(Function() OnUi(Function() fJALTALIXLogin.Visible))
        OnUi(Function()
                 fJALTALIXLogin.txtAcct.Text = user
                 fJALTALIXLogin.txtPwd.Text = password
                 fJALTALIXLogin.cmdLogin.PerformClick()
                 Return True
             End Function)
        ' Connect's handler ends by starting the heartbeat.
        WaitFor(Function() HBOn)
    End Sub

    ''' <summary>Server > Disconnect, answering its question and its notices (Disconnect FATS's
    ''' first when FATS is on).</summary>
    Public Shared Sub Disconnect()
        Dim fats As Boolean = FATSLogOn
        Click(fAntenna.menuDiscon)
        Answer("Yes")
        If fats Then Answer("OK")
        Answer("OK")
    End Sub

    ''' <summary>Add Symbol on the grid's context menu, confirming the symbol typed, until its
    ''' history is loaded.</summary>
    Public Shared Sub AddSymbol(symbol As String)
        Click(fAntenna.menuAddSym)
        WaitFor(Function() OnUi(Function() fAddSymbol.Visible))
        OnUi(Function()
                 fAddSymbol.txtSymbol.Text = symbol
                 fAddSymbol.cmdConfirm.PerformClick()
                 Return True
             End Function)
        CloseHisFin()
    End Sub

    ''' <summary>The history load ends with frmHisFin on the load's thread; it is closed as its OK does.</summary>
    Public Shared Sub CloseHisFin()
        WaitFor(Function() fHisFin IsNot Nothing AndAlso fHisFin.IsHandleCreated)
        fHisFin.BeginInvoke(New Action(AddressOf fHisFin.Close))
        WaitFor(Function() fHisFin Is Nothing)
    End Sub

    ''' <summary>One feed record from field id, value pairs.</summary>
    Public Shared Function Fields(ParamArray pairs As String()) As List(Of KeyValuePair(Of String, String))
        Dim list As New List(Of KeyValuePair(Of String, String))
        For i As Integer = 0 To pairs.Length - 1 Step 2
            list.Add(New KeyValuePair(Of String, String)(pairs(i), pairs(i + 1)))
        Next
        Return list
    End Function

    ''' <summary>Runs f on the program's UI thread and returns its value.</summary>
    Public Shared Function OnUi(Of T)(f As Func(Of T)) As T
        ' Without the caller's context the call runs in the culture Main gave the UI thread, as a
        ' user's click there does.
        Using ExecutionContext.SuppressFlow()
            Return CType(fAntenna.Invoke(f), T)
        End Using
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
