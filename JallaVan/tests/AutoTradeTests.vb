Imports System.Collections.Generic
Imports System.Drawing
Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports System.Windows.Forms

<Collection("program")>
Public Class AutoTradeTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ''' <summary>Connect FATS (O turns green) and turn trading on for a symbol; an Enter Long alert
    ''' raised on the charting stand-in by a process named like the charting program is closed.
    ''' An alert whose process has ended fails each pass, and the watcher goes on. Past the
    ''' symbol's outstanding limit (out bid + BQ above maxOutBid) it places nothing. A countdown
    ''' ticket whose order call fails takes back what it reserved. Within the limits, when the
    ''' ticket's countdown ends, it becomes a buy at A1 + BAdj on the trading stand-in; the order
    ''' comes back on the order feed as outstanding, Recover Orders rebuilds it from the trading
    ''' service, and Disconnect FATS withdraws it and ends the alert watcher.</summary>
    <Fact>
    Public Sub AlertBecomesAnOrderAndDisconnectFatsWithdrawsIt()
        ConnectWithTradingOn("HSIZ6")
        Dim ended As Process = Process.Start("/bin/true")
        ended.WaitForExit()
        Dim alert As String = Path.Combine(Environment.CurrentDirectory, "charting", "windows", "HSIZ6 Enter Long Alert")
        File.WriteAllText(alert, CStr(ended.Id))
        Threading.Thread.Sleep(1500)
        File.Delete(alert)
        Assert.True(fAntenna.Thread_GetPopUp.IsAlive)

        Dim ts As cTradingStatus = getTrade("HSIZ6"), limit As Integer = ts.maxOutBid
        ts.maxOutBid = 0
        Dim placed As Integer = program.Data.Orders.Count, ticket As frmCCT = fCCT
        Dim shower As Process = RaiseAlert("HSIZ6")
        Threading.Thread.Sleep(1000)
        shower.Kill()
        Assert.Same(ticket, fCCT)
        Assert.Equal(placed, program.Data.Orders.Count)
        ts.maxOutBid = limit

        ' The trading stand-in fails the order call while its trader has no accounts listed.
        Dim trader As String() = program.Data.Records("trader").First(Function(t) t(0) = "FATS01"), accounts As String = trader(2)
        trader(2) = Nothing
        Try
            shower = RaiseAlert("HSIZ6")
            ProgramFixture.WaitFor(Function() fCCT IsNot Nothing AndAlso fCCT IsNot ticket AndAlso isPopUpExist_CCT(fCCT.hwin))
            ' Read on the UI thread once the ticket's tick that made the call has ended.
            Assert.Equal(0, ProgramFixture.OnUi(Function() ts.frmCCT_OutBid))
        Finally
            trader(2) = accounts
            shower.Kill()
        End Try
        ProgramFixture.Click(fCCT.cmdCancel)
        ProgramFixture.WaitFor(Function() Not fCCT.Modal AndAlso fAntenna.Enabled)

        Dim order As String() = OrderFromAlert("HSIZ6", False)
        Assert.Equal({"ACC001", "HSIZ6", "1", "25020", "1", "OS"}, {order(0), order(3), order(5), order(6), order(7), order(10)})
        ProgramFixture.WaitFor(Function() cOrder.outstandingCollection.Count = 1)

        ProgramFixture.Click(fAntenna.menuRecoverOrders)
        Assert.Equal(LangStr(184), ProgramFixture.Answer("OK"))
        Assert.Equal(CLng(order(1)), cOrder.outstandingCollection.Cast(Of cOrder).Single().orderNo)

        ProgramFixture.Click(fAntenna.menuDisconFATS)
        ProgramFixture.Answer("OK")
        ProgramFixture.WaitFor(Function() order(10) = "WD")
        Assert.False(getTrade("HSIZ6").isTrading)
        ProgramFixture.WaitFor(Function() Not fAntenna.Thread_GetPopUp.IsAlive, 5)
        ProgramFixture.Disconnect()
    End Sub

    ''' <summary>When the trading service stops calling the account tradable, the account check
    ''' notices it and the alert watcher withdraws the auto-trade orders and turns trading off.</summary>
    <Fact>
    Public Sub UntradableAccountWithdrawsTheOrdersAndStopsTrading()
        ConnectWithTradingOn("HSIZ6")
        Dim order As String() = OrderFromAlert("HSIZ6", True)
        Dim account As String() = program.Data.Records("account").First(Function(a) a(0) = "ACC001")
        account(4) = "F"
        Try
            ProgramFixture.WaitFor(Function() order(10) = "WD")
            ProgramFixture.WaitFor(Function() Not AcctIsTradable)
            ProgramFixture.WaitFor(Function() Not getTrade("HSIZ6").isTrading)
        Finally
            account(4) = "T"
        End Try
        ProgramFixture.Disconnect()
    End Sub

    ''' <summary>Double-clicking a symbol's row opens its trading settings: an empty position limit
    ''' is refused with the message, the form stays and the symbol keeps its quantity; Reset reloads
    ''' the kept limit and shows the offsets it zeroes, and Confirm keeps a new countdown for the
    ''' symbol and for LastTrade.txt.</summary>
    <Fact>
    Public Sub TradingSettingsRefuseInvalidInputAndConfirmKeepsThem()
        ProgramFixture.Connect("DEMO", "demo1234")
        ProgramFixture.AddSymbol("HSIF7")
        ConnectFats()
        ClickGrid(1, 0, "OnDoubleClick")
        ProgramFixture.WaitFor(Function() ProgramFixture.OnUi(Function() fTradingSetting IsNot Nothing AndAlso fTradingSetting.Visible))
        Dim limit As String = ProgramFixture.OnUi(Function() fTradingSetting.txtPLimit.Text), quantity As Integer = getTrade("HSIF7").BQ
        ProgramFixture.OnUi(Function()
                                fTradingSetting.txtPLimit.Text = ""
                                fTradingSetting.txtBQ.Text = "0"
                                fTradingSetting.cbxAdjust.Checked = True
                                fTradingSetting.btnUpBid.PerformClick()
                                Return True
                            End Function)
        ProgramFixture.Click(fTradingSetting.cmdConfirm)
        Assert.Equal(LangStr(182), ProgramFixture.Answer("OK"))
        Assert.True(ProgramFixture.OnUi(Function() fTradingSetting.Visible))
        Assert.Equal(quantity, getTrade("HSIF7").BQ)
        ProgramFixture.OnUi(Function()
                                fTradingSetting.cmdReset.PerformClick()
                                Return True
                            End Function)
        Assert.Equal({limit, "0"}, ProgramFixture.OnUi(Function() {fTradingSetting.txtPLimit.Text, fTradingSetting.txtEmgBid.Text}))

        ProgramFixture.OnUi(Function()
                                fTradingSetting.txtCCTTime.Text = "7"
                                Return True
                            End Function)
        ProgramFixture.Click(fTradingSetting.cmdConfirm)
        ProgramFixture.WaitFor(Function() ProgramFixture.OnUi(Function() Not fTradingSetting.Visible))
        Assert.Equal(7, getTrade("HSIF7").Countdown)
        Assert.Equal(7, CType(LastTradeColl("HSIF7"), cTradingStatus).Countdown)
        ProgramFixture.Disconnect()
    End Sub

    ''' <summary>Connect FATS refuses an empty login and a wrong password with their messages and
    ''' stays open for another try.</summary>
    <Fact>
    Public Sub RefusedFatsLoginShowsItsMessage()
        ProgramFixture.Connect("DEMO", "demo1234")
        ProgramFixture.Click(fAntenna.menuConFATS)
        ProgramFixture.WaitFor(Function() ProgramFixture.OnUi(Function() fFATSLogin.Visible))
        For Each refusal As String() In {New String() {"", "fats1234", LangStr(165)}, New String() {"FATS01", "wrong", LangStr(176)}}
            FatsLogin(refusal(0), refusal(1))
            Assert.Equal(refusal(2), ProgramFixture.Answer("OK"))
            Assert.False(FATSLogOn)
            Assert.True(ProgramFixture.OnUi(Function() fFATSLogin.Visible))
        Next
        ProgramFixture.OnUi(Function()
                                fFATSLogin.Close()
                                Return True
                            End Function)
        ProgramFixture.WaitFor(Function() ProgramFixture.OnUi(Function() Not fFATSLogin.Modal))
        ProgramFixture.Disconnect()
    End Sub

    ''' <summary>Connect with the symbol's prices (A1 25010), Connect FATS, and trading on for its row.</summary>
    Private Sub ConnectWithTradingOn(symbol As String)
        ProgramFixture.Connect("DEMO", "demo1234")
        ProgramFixture.AddSymbol(symbol)
        program.Feed.Publish("\RealTime\HKFE\" & symbol, ProgramFixture.Fields("P400", "25000", "P410", "25010"))
        ConnectFats()
        ClickGrid(1, 4, "OnClick")
        ProgramFixture.Answer("Yes")
        ProgramFixture.WaitFor(Function() getTrade(symbol).isTrading)
    End Sub

    ''' <summary>A user's click (OnClick) or double-click (OnDoubleClick) on a cell of the grid,
    ''' queued on the UI thread without waiting, as what it does may ask a question.</summary>
    Private Shared Sub ClickGrid(row As Integer, col As Integer, handler As String)
        fAntenna.BeginInvoke(New Action(Sub()
                                            fAntenna.fgV.Select(row, col)
                                            GetType(Control).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(fAntenna.fgV, {EventArgs.Empty})
                                        End Sub))
    End Sub

    Private Shared Sub ConnectFats()
        ProgramFixture.Click(fAntenna.menuConFATS)
        ProgramFixture.WaitFor(Function() ProgramFixture.OnUi(Function() fFATSLogin.Visible))
        FatsLogin("FATS01", "fats1234")
        ProgramFixture.WaitFor(Function() FATSLogOn AndAlso AcctIsTradable)
        ProgramFixture.WaitFor(Function() ProgramFixture.OnUi(Function() fAntenna.btnStatusO.BackColor = Color.PaleGreen))
        ' The notice that follows the login is closed, as a user does.
        ProgramFixture.WaitFor(Function() ProgramFixture.OnUi(Function() Application.OpenForms.OfType(Of frmAutoTradeNotice).Any()))
        ProgramFixture.OnUi(Function()
                                Application.OpenForms.OfType(Of frmAutoTradeNotice).First().cmdOK.PerformClick()
                                Return True
                            End Function)
    End Sub

    ''' <summary>Fills the FATS login for account ACC001 and presses Login without waiting, as its
    ''' message may follow.</summary>
    Private Shared Sub FatsLogin(user As String, password As String)
        ProgramFixture.OnUi(Function()
                                fFATSLogin.txtFATSAcct.Text = user
                                fFATSLogin.txtFATSPwd.Text = password
                                fFATSLogin.txtAcct.Text = "ACC001"
                                Return True
                            End Function)
        ProgramFixture.Click(fFATSLogin.cmdLogin)
    End Sub

    ''' <summary>An Enter Long alert window for the symbol, shown by a process named like the
    ''' charting program, placed by the countdown ticket at once by its OK or when its countdown
    ''' ends; the main window then takes input again. Returns the order it placed.</summary>
    Private Function OrderFromAlert(symbol As String, pressOk As Boolean) As String()
        Dim placed As Integer = program.Data.Orders.Count
        Dim shower As Process = RaiseAlert(symbol)
        Try
            ProgramFixture.WaitFor(Function() fCCT IsNot Nothing AndAlso fCCT.IsHandleCreated)
            If pressOk Then fCCT.BeginInvoke(New Action(AddressOf fCCT.cmdOK.PerformClick))
            ProgramFixture.WaitFor(Function() program.Data.Orders.Count = placed + 1)
            ProgramFixture.WaitFor(Function() Not fCCT.Modal AndAlso fAntenna.Enabled)
        Finally
            shower.Kill()
        End Try
        Return program.Data.Orders(placed)
    End Function

    ''' <summary>Shows an Enter Long alert window for the symbol from a process named like the
    ''' charting program, until the alert watcher closes it.</summary>
    Private Shared Function RaiseAlert(symbol As String) As Process
        Dim charting As String = Path.Combine(Path.GetTempPath(), "MSWIN")
        If Not File.Exists(charting) Then File.Copy("/bin/sleep", charting)
        Dim shower As Process = Process.Start(charting, "60")
        Dim alert As String = Path.Combine(Environment.CurrentDirectory, "charting", "windows", symbol & " Enter Long Alert")
        File.WriteAllText(alert, CStr(shower.Id))
        ProgramFixture.WaitFor(Function() Not File.Exists(alert))
        Return shower
    End Function
End Class
