Imports System.Drawing
Imports System.IO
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
        ProgramFixture.WaitFor(Function() HBOn)
        ProgramFixture.AddSymbol("HSIZ6")
        ProgramFixture.WaitFor(Function() ProgramFixture.OnUi(Function() fAntenna.btnStatusP.BackColor = Color.PaleGreen))
        Assert.Equal("HSIZ6", ProgramFixture.OnUi(Function() fAntenna.fgV.GetData(1, 0)))

        ProgramFixture.Disconnect()
        Assert.False(JALTALIXLogOn)
        Assert.Equal(1, ProgramFixture.OnUi(Function() fAntenna.fgV.Rows.Count))
        ProgramFixture.WaitFor(Function() ProgramFixture.OnUi(Function() fAntenna.btnStatusP.BackColor = Color.OrangeRed))
        Assert.True(ProgramFixture.OnUi(Function() fAntenna.menuCon.Enabled))

        ProgramFixture.Connect("DEMO", "demo1234")
        ProgramFixture.WaitFor(Function() HBOn)
        ProgramFixture.Disconnect()
    End Sub

    ''' <summary>Program > Exit saves the display and trading settings and ends the program's UI
    ''' thread; the program is then started again for the other tests.</summary>
    <Fact>
    Public Sub ExitSavesTheSettingsAndEndsTheProgram()
        Dim display As String = Path.Combine(Application.StartupPath, "Display.cfg")
        Dim lastTrade As String = Path.Combine(Application.StartupPath, "LastTrade.txt")
        File.Delete(display)
        File.Delete(lastTrade)
        ProgramFixture.Click(fAntenna.menuExit)
        Assert.True(program.UiThread.Join(20000))
        Assert.True(File.Exists(display))
        Assert.True(File.Exists(lastTrade))
        program.Start()
    End Sub
End Class
