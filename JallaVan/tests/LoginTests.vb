Imports System.Linq
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms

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

    ''' <summary>Server > Connect with a wrong password and with an unknown login shows the
    ''' refusal's message and leaves the form usable; the right password then connects. The
    ''' virtual platform ticked and unticked while the guide page is out of reach sets the services
    ''' up on the fallback addresses, with their cookies, so the session holds.</summary>
    <Fact>
    Public Sub RefusedLoginShowsItsMessageAndTheFormStaysUsable()
        ProgramFixture.Click(fAntenna.menuCon)
        ProgramFixture.WaitFor(Function() ProgramFixture.OnUi(Function() fJALTALIXLogin.Visible))
        Dim guide As String = guidanceAddressArray(0)
        guidanceAddressArray(0) = "http://127.0.0.1:9/ats/fatsip.asp"
        ProgramFixture.OnUi(Function()
                                fJALTALIXLogin.CB_VirtualPlatform.Checked = True
                                fJALTALIXLogin.CB_VirtualPlatform.Checked = False
                                Return True
                            End Function)
        guidanceAddressArray(0) = guide
        For Each refusal As String() In {New String() {"DEMO", "wrong", LangStr(58)}, New String() {"NOBODY", "demo1234", LangStr(55)}}
            Login(refusal(0), refusal(1))
            Assert.Equal(refusal(2), ProgramFixture.Answer("OK"))
            Assert.False(JALTALIXLogOn)
            Assert.True(ProgramFixture.OnUi(Function() fJALTALIXLogin.Visible AndAlso fJALTALIXLogin.txtPwd.Enabled AndAlso fJALTALIXLogin.cmdLogin.Enabled))
        Next
        Login("DEMO", "demo1234")
        ProgramFixture.WaitFor(Function() HBOn)
        Assert.Equal("P", WEBService.HeartBeat())
        ProgramFixture.Disconnect()
    End Sub

    ''' <summary>Change Password refuses a mismatch and a new password under four characters once
    ''' trimmed itself, shows the server's W message for a wrong old password, and changes it with
    ''' the right one; the next login needs the new one.</summary>
    <Fact>
    Public Sub ChangePasswordChangesTheNextLogin()
        Try
            ProgramFixture.Click(fAntenna.menuChgPwd)
            ProgramFixture.WaitFor(Function() ProgramFixture.OnUi(Function() fChangePwd.Visible))
            For Each attempt As String() In {New String() {"demo1234", "newpass1", "newpass2", LangStr(51)}, New String() {"demo1234", "abc", "abc", LangStr(52)}, New String() {"demo1234", "abc ", "abc ", LangStr(52)}, New String() {"wrong", "newpass1", "newpass1", LangStr(58)}, New String() {"demo1234", "newpass1", "newpass1", LangStr(61)}}
                ' A refusal's handler may still empty the new passwords after its message.
                ProgramFixture.WaitFor(Function() ProgramFixture.OnUi(Function() fChangePwd.txtNPwd.Text = "" OrElse fChangePwd.txtPwd.Text = ""))
                ProgramFixture.OnUi(Function()
                                        fChangePwd.txtAcct.Text = "DEMO"
                                        fChangePwd.txtPwd.Text = attempt(0)
                                        fChangePwd.txtNPwd.Text = attempt(1)
                                        fChangePwd.txtCPwd.Text = attempt(2)
                                        Return True
                                    End Function)
                ProgramFixture.Click(fChangePwd.cmdConfirm)
                Assert.Equal(attempt(3), ProgramFixture.Answer("OK"))
            Next
            ProgramFixture.WaitFor(Function() ProgramFixture.OnUi(Function() Not fChangePwd.Modal))

            ProgramFixture.Click(fAntenna.menuCon)
            ProgramFixture.WaitFor(Function() ProgramFixture.OnUi(Function() fJALTALIXLogin.Visible))
            Login("DEMO", "demo1234")
            Assert.Equal(LangStr(58), ProgramFixture.Answer("OK"))
            Login("DEMO", "newpass1")
            ProgramFixture.WaitFor(Function() HBOn)
            ProgramFixture.Disconnect()
        Finally
            program.Data.Records("user").First(Function(u) u(0) = "DEMO")(1) = "demo1234"
        End Try
    End Sub

    ''' <summary>The trading terminal hands its login over as a LOGIN_INFO text posted to the
    ''' main window a character a message (1024, ended by 0); the program rebuilds it, opens the
    ''' quote login and submits it.</summary>
    <Fact>
    Public Sub LoginHandedOverByTheTerminalConnects()
        Dim wndProc As MethodInfo = GetType(Form).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance)
        Using ExecutionContext.SuppressFlow()
            fAntenna.BeginInvoke(New Action(Sub()
                                                For Each c As Char In "LOGIN_INFO~:~DEMO~:~demo1234" & ChrW(0)
                                                    wndProc.Invoke(fAntenna, {Message.Create(fAntenna.Handle, 1024, IntPtr.Zero, New IntPtr(AscW(c)))})
                                                Next
                                            End Sub))
        End Using
        ProgramFixture.WaitFor(Function() HBOn)
        Assert.Equal("DEMO", MSRTloginID)
        ProgramFixture.Disconnect()
    End Sub

    ''' <summary>Fills the login form and presses Login without waiting, as its message may follow.</summary>
    Private Shared Sub Login(user As String, password As String)
        ' A refusal's handler empties the fields after its message; the cursor tells it has ended.
        ProgramFixture.WaitFor(Function() ProgramFixture.OnUi(Function() fJALTALIXLogin.Cursor Is Cursors.Default))
        ProgramFixture.OnUi(Function()
                                fJALTALIXLogin.txtAcct.Text = user
                                fJALTALIXLogin.txtPwd.Text = password
                                Return True
                            End Function)
        ProgramFixture.Click(fJALTALIXLogin.cmdLogin)
    End Sub
End Class
