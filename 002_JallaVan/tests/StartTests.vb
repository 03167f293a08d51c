<Collection("program")>
Public Class StartTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ''' <summary>Main opens the main window; Load starts the charting server and, with the server's
    ''' version the same as the program's, shows no update notice.</summary>
    <Fact>
    Public Sub MainOpensTheWindowAndStartsTheChartingServer()
        Assert.True(ProgramFixture.OnUi(Function() fAntenna.Visible))
        Assert.True(MetaServerOn)
        Assert.Equal("2.2.0.0", WEBService.GetVersion())
        Assert.Null(fUpdateNotification)
    End Sub

    ''' <summary>Options > Month code shows the call, put and futures letters under the labels of
    ''' the language in use.</summary>
    <Fact>
    Public Sub MonthCodeMenuShowsTheTable()
        ProgramFixture.OnUi(Function()
                                fAntenna.menuMonthCode.PerformClick()
                                Return True
                            End Function)
        Try
            Assert.Equal(LangStr(94), fMonthCode.fgMonthCode.GetData(0, 0))
            Assert.Equal(LangStr(100), fMonthCode.fgMonthCode.GetData(3, 0))
            Assert.Equal(New Object() {"C", "O", "H"}, {fMonthCode.fgMonthCode.GetData(3, 1), fMonthCode.fgMonthCode.GetData(3, 2), fMonthCode.fgMonthCode.GetData(3, 3)})
            Assert.Equal("Z", fMonthCode.fgMonthCode.GetData(12, 3))
        Finally
            ProgramFixture.OnUi(Function() fMonthCode.Visible = False)
        End Try
    End Sub
End Class
