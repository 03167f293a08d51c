Imports System.Collections.Concurrent
Imports System.Collections.Generic
Imports System.IO
Imports System.Linq
Imports System.Windows.Forms

<Collection("program")>
Public Class SymbolTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ''' <summary>Remove symbol drops the row and unsubscribes the topic it was subscribed on (for a
    ''' 6xxxxx stock, the CCSEHK feed's), so the feed stops sending it.</summary>
    <Fact>
    Public Sub RemoveSymbolStopsItsFeed()
        ProgramFixture.Connect("DEMO", "demo1234")
        ProgramFixture.AddSymbol("600000")
        Dim received As New ConcurrentQueue(Of String)
        AddHandler sPmpMgr.OnMsgReceived, Sub(c, topic, fid, value) received.Enqueue(fid)
        program.Feed.Publish(CCSEHK_FEED & "600000", ProgramFixture.Fields("P5", "8.5"))
        ProgramFixture.WaitFor(Function() received.Contains("P5"))

        ProgramFixture.OnUi(Function()
                                fAntenna.fgV.Select(1, 0)
                                fAntenna.menuRmvSym.PerformClick()
                                Return True
                            End Function)
        Assert.Equal(1, ProgramFixture.OnUi(Function() fAntenna.fgV.Rows.Count))
        Threading.Thread.Sleep(500)
        received = New ConcurrentQueue(Of String)
        AddHandler sPmpMgr.OnMsgReceived, Sub(c, topic, fid, value) received.Enqueue(fid)
        program.Feed.Publish(CCSEHK_FEED & "600000", ProgramFixture.Fields("P5", "8.6"))
        Threading.Thread.Sleep(1000)
        Assert.Empty(received)
        ProgramFixture.Disconnect()
    End Sub

    ''' <summary>Save set writes the grid's symbols to SymSet.txt; after Remove all, Load set
    ''' rebuilds the grid from it, passing over an empty line and a symbol listed twice, and the
    ''' symbol's prices come in.</summary>
    <Fact>
    Public Sub SavedSetLoadsBack()
        ProgramFixture.Connect("DEMO", "demo1234")
        ProgramFixture.AddSymbol("MHIZ6")
        ProgramFixture.Click(fAntenna.menuSSym1)
        ProgramFixture.Answer("OK")
        Dim saved As String = Path.Combine(Application.StartupPath, "SymSet.txt")
        Assert.Equal({"""MHIZ6"""}, File.ReadAllLines(saved))
        File.AppendAllLines(saved, {"", """MHIZ6"""})

        ProgramFixture.OnUi(Function()
                                fAntenna.menuRmvAll.PerformClick()
                                Return True
                            End Function)
        Assert.Equal(1, ProgramFixture.OnUi(Function() fAntenna.fgV.Rows.Count))

        ProgramFixture.Click(fAntenna.menuLSym1)
        ProgramFixture.CloseHisFin()
        Assert.Equal({"MHIZ6", 2}, ProgramFixture.OnUi(Function() New Object() {fAntenna.fgV.GetData(1, 0), fAntenna.fgV.Rows.Count}))
        program.Feed.Publish("\RealTime\HKFE\MHIZ6", ProgramFixture.Fields("P11", "25040"))
        ProgramFixture.WaitFor(Function() ProgramFixture.OnUi(Function() CStr(fAntenna.fgV.GetData(1, 1))) = "25040")
        ProgramFixture.Disconnect()
    End Sub

    ''' <summary>Reset symbol lists LastData.txt; resetting the selected symbol rewrites the file
    ''' without it, and the rest is listed again when the form is opened a second time.</summary>
    <Fact>
    Public Sub ResetSymbolRewritesLastDataAndListsItEachTime()
        ProgramFixture.Connect("DEMO", "demo1234")
        Dim lastData As String = Path.Combine(Application.StartupPath, "LastData.txt")
        Dim header As String = Format(Today, "dd-MMM-yyyy")
        File.WriteAllLines(lastData, {header, """00005"",""2026-Dec-15 10:00:00""", """00700"",""2026-Dec-15 10:05:00"""})
        For Each listed As String() In {New String() {"00005", "00700"}, New String() {"00700"}}
            ProgramFixture.Click(fAntenna.menuRsrSym)
            ' Its warning comes first while an earlier symbol's history is still loading.
            ProgramFixture.WaitFor(Function()
                                       ProgramFixture.AnswerIfShown("OK")
                                       Return ProgramFixture.OnUi(Function() fResetSymbol.Visible)
                                   End Function)
            Assert.Equal(listed, ProgramFixture.OnUi(Function() Enumerable.Range(1, fResetSymbol.fgRstSymbol.Rows.Count - 1).Select(Function(r) CStr(fResetSymbol.fgRstSymbol(r, 0))).ToArray()))
            ProgramFixture.OnUi(Function()
                                    fResetSymbol.fgRstSymbol.Select(1, 0)
                                    fResetSymbol.cmdRst.PerformClick()
                                    fResetSymbol.Close()
                                    Return True
                                End Function)
            ' Opened again only once its first showing has ended.
            ProgramFixture.WaitFor(Function() ProgramFixture.OnUi(Function() Not fResetSymbol.Modal))
        Next
        Assert.Equal({header}, File.ReadAllLines(lastData))
        ProgramFixture.Disconnect()
    End Sub

    ''' <summary>Add symbol refuses a symbol it doesn't know with its message and stays open, and
    ''' adds one picked in the search list; at the user's symbol limit (GetMaxSymbol) Add symbol is refused. The limit counts every symbol
    ''' loaded in the session, so it is set to one more than those.</summary>
    <Fact>
    Public Sub AddSymbolRefusesUnknownSymbolsAndPastTheLimit()
        Dim user As String() = program.Data.Records("user").First(Function(u) u(0) = "DEMO")
        Dim limit As String = CStr(mRcdCollAll.Count + 1)
        user(3) = limit
        Try
            ProgramFixture.Connect("DEMO", "demo1234")
            ProgramFixture.Click(fAntenna.menuAddSym)
            ProgramFixture.WaitFor(Function() ProgramFixture.OnUi(Function() fAddSymbol.Visible))
            ProgramFixture.OnUi(Function()
                                    fAddSymbol.txtSymbol.Text = "NOSUCH"
                                    Return True
                                End Function)
            ProgramFixture.Click(fAddSymbol.cmdConfirm)
            Assert.Equal(LangStr(66), ProgramFixture.Answer("OK"))
            Assert.True(ProgramFixture.OnUi(Function() fAddSymbol.Visible))
            ' A known one picked in the search list.
            ProgramFixture.Click(fAddSymbol.cmdSrh)
            ProgramFixture.WaitFor(Function() fSchSymbol.Visible)
            ' Called on the list itself: over two modal dialogs, calls to the main window wait.
            fSchSymbol.Invoke(New Action(Sub()
                                             fSchSymbol.fgSrhSymbol.Select(fSchSymbol.fgSrhSymbol.FindRow("00700", 1, 1, True, True, False), 1)
                                             fSchSymbol.cmdConfirm.PerformClick()
                                         End Sub))
            ProgramFixture.WaitFor(Function() ProgramFixture.OnUi(Function() fAddSymbol.txtSymbol.Text = "00700"))
            ProgramFixture.Click(fAddSymbol.cmdConfirm)
            ProgramFixture.CloseHisFin()

            ProgramFixture.Click(fAntenna.menuAddSym)
            Assert.Equal(LangStr(10) & limit & " !", ProgramFixture.Answer("OK"))
            Assert.Equal(2, ProgramFixture.OnUi(Function() fAntenna.fgV.Rows.Count))
            ProgramFixture.Disconnect()
        Finally
            user(3) = "20"
        End Try
    End Sub
End Class
