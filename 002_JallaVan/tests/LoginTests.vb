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
        Dim sessions As Object = GetType(Backend.SoapServer).GetField("sessions", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(program.Soap)
        sessions.Clear()
        Assert.Equal("F", WEBService.HeartBeat())
        ProgramFixture.WaitFor(Function() WEBService.HeartBeat() = "P", 45)
        ProgramFixture.Disconnect()
    End Sub

    ''' <summary>Connect loads the session timetable from the quote service, and the last trading
    ''' day walks back over the weekend and the loaded holidays (from Monday 28/12/2026 past
    ''' Christmas to Thursday 24/12/2026).</summary>
    <Fact>
    Public Sub ConnectLoadsTheTimetableAndHolidaysForTheLastTradingDay()
        ProgramFixture.Connect("DEMO", "demo1234")
        Assert.Equal({"09:15:00", "09:15:59", "16:30:00", "03:00:00"}, {AMStart, AMStartRndDn, PMEnd, T1End})
        Dim walked As Date = ProgramFixture.OnUi(Function()
                                                     Dim today As Date = SvrDateToday, last As Date = LastTradingDate
                                                     SvrDateToday = New Date(2026, 12, 28)
                                                     GetLastTD()
                                                     Dim result As Date = LastTradingDate
                                                     SvrDateToday = today
                                                     LastTradingDate = last
                                                     Return result
                                                 End Function)
        Assert.Equal(New Date(2026, 12, 24), walked)
        ProgramFixture.Disconnect()
    End Sub
End Class
