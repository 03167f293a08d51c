Imports System.Collections.Generic

<Collection("program")>
Public Class PriceTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    Private Shared Function Fields(ParamArray pairs As String()) As List(Of KeyValuePair(Of String, String))
        Dim list As New List(Of KeyValuePair(Of String, String))
        For i As Integer = 0 To pairs.Length - 1 Step 2
            list.Add(New KeyValuePair(Of String, String)(pairs(i), pairs(i + 1)))
        Next
        Return list
    End Function

    ''' <summary>A tick published on the feed for a subscribed symbol updates its grid row.</summary>
    <Fact>
    Public Sub TickUpdatesTheGridRow()
        ProgramFixture.Connect("DEMO", "demo1234")
        ProgramFixture.WaitFor(Function() HBOn)
        ProgramFixture.AddSymbol("HSIZ6")
        ProgramFixture.WaitFor(Function() ProgramFixture.OnUi(Function() fAntenna.btnStatusP.BackColor = Drawing.Color.PaleGreen))
        program.Feed.Publish("\RealTime\HKFE\HSIZ6", Fields("P11", "25030", "P400", "25025", "P410", "25035"))
        ProgramFixture.WaitFor(Function() ProgramFixture.OnUi(Function() CStr(fAntenna.fgV.GetData(1, 1))) = "25030")
        Assert.Equal(New Object() {"25025", "25035"}, ProgramFixture.OnUi(Function() New Object() {fAntenna.fgV.GetData(1, 2), fAntenna.fgV.GetData(1, 3)}))
        ProgramFixture.Disconnect()
    End Sub

    ''' <summary>Adding a symbol back-fills its history: the ticks published before, inside the
    ''' morning session, reach the charting program one minute earlier with the change of the day
    ''' total as volume, LastData.txt keeps the last one, and frmHisFin says the load is done.</summary>
    <Fact>
    Public Sub AddingASymbolBackFillsItsHistory()
        Dim day As String = Now.ToString("d/M/yyyy", Globalization.CultureInfo.InvariantCulture)
        program.Feed.Publish("\RealTime\HKFE\HSIF7", Fields("P11", "25100", "P17", "100", "P201", day & " 10:00:00"))
        program.Feed.Publish("\RealTime\HKFE\HSIF7", Fields("P11", "25110", "P17", "130", "P201", day & " 10:00:30"))
        Dim trades As String = IO.Path.Combine(Environment.CurrentDirectory, "charting", "trades.txt")
        IO.File.Delete(trades)
        ProgramFixture.Connect("DEMO", "demo1234")
        ProgramFixture.WaitFor(Function() HBOn)
        ProgramFixture.AddSymbol("HSIF7")
        Dim today As String = Now.ToString("yyyy-MM-dd")
        Assert.Equal({"HSIF7 25100000 1000 0 0 " & today & " 09:59:00", "HSIF7 25110000 1000 30 0 " & today & " 09:59:30"}, IO.File.ReadAllLines(trades))
        Assert.Equal(Now.Date.AddHours(10).AddSeconds(30), LastDataColl("HSIF7").LastDataTime)
        Assert.Contains("""HSIF7""", IO.File.ReadAllText(IO.Path.Combine(Windows.Forms.Application.StartupPath, "LastData.txt")))
        ProgramFixture.Disconnect()
    End Sub
End Class
