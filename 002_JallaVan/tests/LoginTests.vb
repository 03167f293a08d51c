Imports System.Reflection

<Collection("program")>
Public Class LoginTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ''' <summary>When the quote service forgets the session, the next heartbeat logs in again by
    ''' itself.</summary>
    <Fact>
    Public Sub HeartbeatLogsInAgainWhenTheSessionIsLost()
        ProgramFixture.Connect("DEMO", "demo1234")
        ProgramFixture.WaitFor(Function() HBOn)
        Dim sessions As Object = GetType(Backend.SoapServer).GetField("sessions", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(program.Soap)
        sessions.Clear()
        Assert.Equal("F", WEBService.HeartBeat())
        ProgramFixture.WaitFor(Function() WEBService.HeartBeat() = "P", 45)
        ProgramFixture.Disconnect()
    End Sub
End Class
