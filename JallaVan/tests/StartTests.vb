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
        Assert.True(fUpdateNotification Is Nothing OrElse Not ProgramFixture.OnUi(Function() fUpdateNotification.Visible))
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

    ''' <summary>With a newer version on the quote service, the next start opens the update
    ''' notice; a lower main number is older, whatever the numbers after it.</summary>
    <Fact>
    Public Sub NewerVersionOnTheServerOpensTheUpdateNotice()
        Assert.False(checkVersion(AntennaVersion, "1.3.0.0"))
        Dim version As String() = program.Data.Records("version").First()
        version(0) = "2.3.0.0"
        Try
            ProgramFixture.Click(fAntenna.menuExit)
            Assert.True(ProgramFixture.UiThread.Join(20000))
            program.Start()
            ProgramFixture.WaitFor(Function() fUpdateNotification IsNot Nothing AndAlso ProgramFixture.OnUi(Function() fUpdateNotification.Visible))
            ProgramFixture.OnUi(Function()
                                    fUpdateNotification.Close()
                                    Return True
                                End Function)
        Finally
            version(0) = "2.2.0.0"
        End Try
    End Sub
End Class
