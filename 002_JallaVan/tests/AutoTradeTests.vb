Imports System.Collections.Generic
Imports System.Drawing
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms

<Collection("program")>
Public Class AutoTradeTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ''' <summary>Connect FATS (O turns green), turn trading on for a symbol, and an Enter Long
    ''' alert raised on the charting stand-in by a process named like the charting program is
    ''' closed and, after OK on the countdown ticket, becomes a buy at A1 + BAdj on the trading
    ''' stand-in; the order comes back on the order feed as outstanding, and Disconnect FATS
    ''' withdraws it.</summary>
    <Fact>
    Public Sub AlertBecomesAnOrderAndDisconnectFatsWithdrawsIt()
        ProgramFixture.Connect("DEMO", "demo1234")
        ProgramFixture.AddSymbol("HSIZ6")
        program.Feed.Publish("\RealTime\HKFE\HSIZ6", ProgramFixture.Fields("P400", "25000", "P410", "25010"))

        ProgramFixture.Click(fAntenna.menuConFATS)
        ProgramFixture.WaitFor(Function() ProgramFixture.OnUi(Function() fFATSLogin.Visible))
        ProgramFixture.OnUi(Function()
                                fFATSLogin.txtFATSAcct.Text = "FATS01"
                                fFATSLogin.txtFATSPwd.Text = "fats1234"
                                fFATSLogin.txtAcct.Text = "ACC001"
                                fFATSLogin.cmdLogin.PerformClick()
                                Return True
                            End Function)
        ProgramFixture.WaitFor(Function() FATSLogOn AndAlso AcctIsTradable)
        ProgramFixture.WaitFor(Function() ProgramFixture.OnUi(Function() fAntenna.btnStatusO.BackColor = Color.PaleGreen))

        fAntenna.BeginInvoke(New Action(Sub()
                                            fAntenna.fgV.Select(1, 4)
                                            GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(fAntenna.fgV, {EventArgs.Empty})
                                        End Sub))
        ProgramFixture.Answer("Yes")
        ProgramFixture.WaitFor(Function() getTrade("HSIZ6").isTrading)

        Dim charting As String = Path.Combine(Path.GetTempPath(), "MSWIN")
        File.Copy("/bin/sleep", charting, True)
        Dim shower As Process = Process.Start(charting, "60")
        Try
            Dim alert As String = Path.Combine(Environment.CurrentDirectory, "charting", "windows", "HSIZ6 Enter Long Alert")
            File.WriteAllText(alert, CStr(shower.Id))
            ProgramFixture.WaitFor(Function() fCCT IsNot Nothing AndAlso fCCT.IsHandleCreated)
            Assert.False(File.Exists(alert))
            fCCT.BeginInvoke(New Action(AddressOf fCCT.cmdOK.PerformClick))
            ProgramFixture.WaitFor(Function() program.Data.Orders.Count = 1)
        Finally
            shower.Kill()
        End Try
        Dim order As String() = program.Data.Orders(0)
        Assert.Equal({"ACC001", "HSIZ6", "1", "25020", "1", "OS"}, {order(0), order(3), order(5), order(6), order(7), order(10)})
        ProgramFixture.WaitFor(Function() cOrder.outstandingCollection.Count = 1)

        ProgramFixture.Click(fAntenna.menuDisconFATS)
        ProgramFixture.Answer("OK")
        ProgramFixture.WaitFor(Function() order(10) = "WD")
        Assert.False(getTrade("HSIZ6").isTrading)
        ProgramFixture.Disconnect()
    End Sub
End Class
