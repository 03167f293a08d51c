Imports System.Collections.Generic

<Collection("program")>
Public Class PriceTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ''' <summary>A tick published on the feed for a subscribed symbol updates its grid row.</summary>
    <Fact>
    Public Sub TickUpdatesTheGridRow()
        ProgramFixture.Connect("DEMO", "demo1234")
        ProgramFixture.AddSymbol("HSIZ6")
        ProgramFixture.WaitFor(Function() ProgramFixture.OnUi(Function() fAntenna.btnStatusP.BackColor = Drawing.Color.PaleGreen))
        program.Feed.Publish("\RealTime\HKFE\HSIZ6", ProgramFixture.Fields("P11", "25030", "P400", "25025", "P410", "25035"))
        ProgramFixture.WaitFor(Function() ProgramFixture.OnUi(Function() CStr(fAntenna.fgV.GetData(1, 1))) = "25030")
        Assert.Equal(New Object() {"25025", "25035"}, ProgramFixture.OnUi(Function() New Object() {fAntenna.fgV.GetData(1, 2), fAntenna.fgV.GetData(1, 3)}))
        ProgramFixture.Disconnect()
    End Sub

    ''' <summary>Adding a symbol back-fills its history: the ticks published before, inside the
    ''' morning session, reach the charting program one minute earlier with the change of the day
    ''' total as volume, LastData.txt keeps the last one, and frmHisFin says the load is done.
    ''' The ticks lie on the last trading day, which Connect works out: the history asked for runs
    ''' from that day's FutHDAS up to the present, so they lie inside it at any hour.</summary>
    <Fact>
    Public Sub AddingASymbolBackFillsItsHistory()
        ProgramFixture.Connect("DEMO", "demo1234")
        Dim traded As Date = LastTradingDate
        Dim day As String = traded.ToString("d/M/yyyy", Globalization.CultureInfo.InvariantCulture)
        program.Feed.Publish("\RealTime\HKFE\HSIF7", ProgramFixture.Fields("P11", "25100", "P17", "100", "P201", day & " 10:00:00"))
        program.Feed.Publish("\RealTime\HKFE\HSIF7", ProgramFixture.Fields("P11", "25110", "P17", "130", "P201", day & " 10:00:30"))
        Dim trades As String = IO.Path.Combine(Environment.CurrentDirectory, "charting", "trades.txt")
        IO.File.Delete(trades)
        ProgramFixture.AddSymbol("HSIF7")
        Dim tradeDay As String = traded.ToString("yyyy-MM-dd")
        Assert.Equal({"HSIF7 25100000 1000 0 0 " & tradeDay & " 09:59:00", "HSIF7 25110000 1000 30 0 " & tradeDay & " 09:59:30"}, IO.File.ReadAllLines(trades))
        Assert.Equal(traded.Date.AddHours(10).AddSeconds(30), LastDataColl("HSIF7").LastDataTime)
        Assert.Contains("""HSIF7""", IO.File.ReadAllText(IO.Path.Combine(Windows.Forms.Application.StartupPath, "LastData.txt")))
        ProgramFixture.Disconnect()
    End Sub

    ''' <summary>A trade inside the opening minute of a session is held in the AO buffer, on the
    ''' rounded-down minute less one; the next trade in the session sends the held one first, then
    ''' itself one minute earlier, each price scaled by 1000 with the change of the day total as
    ''' volume.</summary>
    <Fact>
    Public Sub OpeningMinuteTradesWaitForTheNextTrade()
        ProgramFixture.Connect("DEMO", "demo1234")
        ProgramFixture.AddSymbol("MHIZ6")
        Dim trades As String = IO.Path.Combine(Environment.CurrentDirectory, "charting", "trades.txt")
        IO.File.Delete(trades)
        Dim traded As Date = Now.Date
        Dim day As String = traded.ToString("d/M/yyyy", Globalization.CultureInfo.InvariantCulture)
        For Each tick As String() In {New String() {"25000", "09:15:05", "100"}, New String() {"25010", "09:15:10", "110"}, New String() {"25020", "09:15:20", "130"}}
            program.Feed.Publish("\RealTime\HKFE\MHIZ6", ProgramFixture.Fields("P11", tick(0), "P201", day & " " & tick(1), "P17", tick(2)))
        Next
        ProgramFixture.WaitFor(Function() colAOBuffer.Count = 1)
        Assert.False(IO.File.Exists(trades))
        program.Feed.Publish("\RealTime\HKFE\MHIZ6", ProgramFixture.Fields("P11", "25030", "P201", day & " 10:00:00", "P17", "150"))
        ProgramFixture.WaitFor(Function() IO.File.Exists(trades) AndAlso IO.File.ReadAllLines(trades).Length = 2)
        Dim today As String = traded.ToString("yyyy-MM-dd")
        Assert.Equal({"MHIZ6 25020000 1000 10 0 " & today & " 09:14:59", "MHIZ6 25030000 1000 20 0 " & today & " 09:59:00"}, IO.File.ReadAllLines(trades))
        ProgramFixture.Disconnect()
    End Sub
End Class
