Imports System.Drawing
Imports System.IO
Imports System.Linq
Imports System.Windows.Forms

<Collection("program")>
Public Class ServerTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ''' <summary>Connect, add a symbol (the pricing feed connects and P turns green), then
    ''' Disconnect: the grid empties, the feed closes (P red), the user is logged out, and Connect
    ''' works again.</summary>
    <Fact>
    Public Sub DisconnectEndsTheSessionAndConnectWorksAgain()
        ProgramFixture.Connect("DEMO", "demo1234")
        ProgramFixture.AddSymbol("HSIZ6")
        ProgramFixture.WaitFor(Function() ProgramFixture.OnUi(Function() fAntenna.btnStatusP.BackColor = Color.PaleGreen))
        Assert.Equal("HSIZ6", ProgramFixture.OnUi(Function() fAntenna.fgV.GetData(1, 0)))

        ProgramFixture.Disconnect()
        Assert.False(JALTALIXLogOn)
        Assert.Equal(1, ProgramFixture.OnUi(Function() fAntenna.fgV.Rows.Count))
        ProgramFixture.WaitFor(Function() ProgramFixture.OnUi(Function() fAntenna.btnStatusP.BackColor = Color.OrangeRed))
        Assert.True(ProgramFixture.OnUi(Function() fAntenna.menuCon.Enabled))

        ProgramFixture.Connect("DEMO", "demo1234")
        ProgramFixture.Disconnect()
    End Sub

    ''' <summary>Traditional Chinese relabels the menus; the language, delay 20 and always-on-top
    ''' checks follow the clicks; Program > Exit saves them (Display.cfg) and the trading
    ''' settings (LastTrade.txt) and ends the program's UI thread; the next start reads them back.</summary>
    <Fact>
    Public Sub ExitSavesTheSettingsForTheNextStart()
        Dim display As String = Path.Combine(Application.StartupPath, "Display.cfg")
        Dim lastTrade As String = Path.Combine(Application.StartupPath, "LastTrade.txt")
        File.Delete(lastTrade)
        Dim checks As Func(Of Boolean()) = Function() ProgramFixture.OnUi(Function() New Boolean() {fAntenna.menuTC.Checked, fAntenna.menu20.Checked, fAntenna.menuTop.Checked})
        ProgramFixture.OnUi(Function()
                                fAntenna.menuTC.PerformClick()
                                fAntenna.menu20.PerformClick()
                                fAntenna.menuTop.PerformClick()
                                Return True
                            End Function)
        Assert.Equal("退出", ProgramFixture.OnUi(Function() fAntenna.menuExit.Text))
        Assert.Equal({True, True, True}, checks())

        ProgramFixture.Click(fAntenna.menuExit)
        Assert.True(program.UiThread.Join(20000))
        Assert.Equal({"1", "1", "1"}, File.ReadAllLines(display))
        Assert.True(File.Exists(lastTrade))

        program.Start()
        Assert.Equal({True, True, True}, checks())
        ProgramFixture.OnUi(Function()
                                fAntenna.menuEng.PerformClick()
                                fAntenna.menu10.PerformClick()
                                fAntenna.menuTop.PerformClick()
                                Return True
                            End Function)
        Assert.Equal("Exit", ProgramFixture.OnUi(Function() fAntenna.menuExit.Text))
    End Sub

    ''' <summary>Dow Jones News opens the news page for the logged-in user in the browser.</summary>
    <Fact>
    Public Sub NewsOpensTheUsersNewsPage()
        ProgramFixture.Connect("DEMO", "demo1234")
        ProgramFixture.Click(fAntenna.mnuDJNews)
        Dim page As Func(Of Form) = Function() Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso f.Text.EndsWith("AccChecking.asp?location=JALTALIX&did=DEMO - Internet Explorer"))
        ProgramFixture.WaitFor(Function() ProgramFixture.OnUi(page) IsNot Nothing)
        ProgramFixture.OnUi(Function()
                                page().Close()
                                Return True
                            End Function)
        ProgramFixture.Disconnect()
    End Sub
End Class
