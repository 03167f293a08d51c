' Menu and grid handlers for the main antenna form. They save and load symbol lists as text files
' beside the executable, switch the window's z-order, the display language and a delay setting,
' and start or end the FATS trading session. Grid clicks turn trading on or off per symbol through
' cTradingStatus objects found with getTrade. updateSB and CreateFrmCCT can be called from worker
' threads and re-post themselves to the UI thread. The session threads started at login are
' aborted at logout, and FATSLogOn gates grid double-clicks.
Imports System.Threading.Thread
Imports System.Threading


Partial Public Class frmAntenna
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

#Region "表格"
    ''' <summary>
    ''' Saves the symbols in column 0 of every data row to SymSet4.txt in the startup folder,
    ''' replacing any earlier file; row 0 is the header, so a count of 1 means the grid has no
    ''' symbols and nothing is written.
    ''' </summary>
    Private Sub menuSSym4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuSSym4.Click
        If fgV.Rows.Count = 1 Then
            MsgBox(LangStr(114), MsgBoxStyle.OkOnly, LangStr(0))
            Exit Sub
        End If
        Dim nFile As Short
        nFile = FreeFile()
        ' OpenMode.Output truncates an existing file, so a save always replaces the whole list
        ' rather than appending to it.
        FileOpen(nFile, Application.StartupPath & "\SymSet4.txt", OpenMode.Output, OpenAccess.Default, OpenShare.Default)
        Dim i As Integer
        Dim strSym As String
        For i = 1 To fgV.Rows.Count - 1
            strSym = fgV(i, 0)
            ' WriteLine encloses each string in double quotes and ends the line, so each symbol
            ' goes on its own quoted line.
            WriteLine(nFile, strSym)
        Next
        FileClose(nFile)
        MsgBox(LangStr(115), MsgBoxStyle.OkOnly, LangStr(0))
    End Sub
    ''' <summary>
    ''' Same as the slot 4 save, but it writes SymSet5.txt.
    ''' </summary>
    Private Sub menuSSym5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuSSym5.Click
        If fgV.Rows.Count = 1 Then
            MsgBox(LangStr(114), MsgBoxStyle.OkOnly, LangStr(0))
            Exit Sub
        End If
        Dim nFile As Short
        nFile = FreeFile()
        FileOpen(nFile, Application.StartupPath & "\SymSet5.txt", OpenMode.Output, OpenAccess.Default, OpenShare.Default)
        Dim i As Integer
        Dim strSym As String
        For i = 1 To fgV.Rows.Count - 1
            strSym = fgV(i, 0)
            WriteLine(nFile, strSym)
        Next
        FileClose(nFile)
        MsgBox(LangStr(115), MsgBoxStyle.OkOnly, LangStr(0))
    End Sub
    ''' <summary>
    ''' Loads slot 2 through loadSymTxtFile. menuRsrSym is disabled before the existence check, so
    ''' it stays disabled even when the file is missing and the load is skipped.
    ''' </summary>
    Private Sub menuLSym2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuLSym2.Click
        menuRsrSym.Enabled = False
        Dim strFileName As String
        strFileName = Application.StartupPath & "\SymSet2.txt"
        ' Dir finds no match when the file does not exist, which shows the message and returns
        ' without calling loadSymTxtFile.
        If Dir(strFileName) = "" Then
            MsgBox(LangStr(116), MsgBoxStyle.OkOnly, LangStr(0))
            Exit Sub
        End If
        loadSymTxtFile(strFileName)
    End Sub
    ''' <summary>
    ''' Loads slot 3; same steps as slot 2 with SymSet3.txt.
    ''' </summary>
    Private Sub menuLSym3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuLSym3.Click
        menuRsrSym.Enabled = False
        Dim strFileName As String
        strFileName = Application.StartupPath & "\SymSet3.txt"
        If Dir(strFileName) = "" Then
            MsgBox(LangStr(116), MsgBoxStyle.OkOnly, LangStr(0))
            Exit Sub
        End If
        loadSymTxtFile(strFileName)
    End Sub
    ''' <summary>
    ''' Loads slot 4, the file written by menuSSym4_Click.
    ''' </summary>
    Private Sub menuLSym4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuLSym4.Click
        menuRsrSym.Enabled = False
        Dim strFileName As String
        strFileName = Application.StartupPath & "\SymSet4.txt"
        If Dir(strFileName) = "" Then
            MsgBox(LangStr(116), MsgBoxStyle.OkOnly, LangStr(0))
            Exit Sub
        End If
        loadSymTxtFile(strFileName)
    End Sub
    ''' <summary>
    ''' Loads slot 5, the file written by menuSSym5_Click.
    ''' </summary>
    Private Sub menuLSym5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuLSym5.Click
        menuRsrSym.Enabled = False
        Dim strFileName As String
        strFileName = Application.StartupPath & "\SymSet5.txt"
        If Dir(strFileName) = "" Then
            MsgBox(LangStr(116), MsgBoxStyle.OkOnly, LangStr(0))
            Exit Sub
        End If
        loadSymTxtFile(strFileName)
    End Sub
#End Region
#Region "视图"
    ''' <summary>
    ''' Toggles the window's z-order state. The two SetWindowPos calls differ only in their second
    ''' argument, and ImTop and the menu check mark are updated together so they keep matching the
    ''' value last passed.
    ''' </summary>
    Private Sub menuTop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuTop.Click
        If ImTop Then
            ' The zero position and size arguments are passed with the same flag value in both
            ' branches, so only the z-order argument changes.
            SetWindowPos(CType(Me.Handle.ToInt32(), Integer), -2, 0, 0, 0, 0, 3)
            ImTop = False
            menuTop.Checked = False
        Else
            SetWindowPos(CType(Me.Handle.ToInt32(), Integer), -1, 0, 0, 0, 0, 3)
            ImTop = True
            menuTop.Checked = True
        End If
    End Sub
#End Region
#Region "关于"
    ''' <summary>
    ''' Shows the shared about form modelessly; clicking again only sets Visible on the same
    ''' instance.
    ''' </summary>
    Private Sub menuAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuAbout.Click
        fAbout.Visible = True
    End Sub
#End Region
#Region "修改密码"
    ''' <summary>
    ''' Modal, so the main form is blocked until the password dialog closes.
    ''' </summary>
    Private Sub menuChgPwd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuChgPwd.Click
        fChangePwd.ShowDialog()
    End Sub
#End Region
#Region "月份代码"
    Private Sub menuMonthCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuMonthCode.Click
        fMonthCode.Visible = True
    End Sub
#End Region
#Region "语言"
    ''' <summary>
    ''' Clicking the language that is already checked does nothing. Otherwise DisLang is set first,
    ''' so LangSet, LoadLang and RefreshEnvironment all see the new value.
    ''' </summary>
    Private Sub menuEng_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuEng.Click
        If menuEng.Checked Then Exit Sub
        DisLang = 0
        LangSet()
        LoadLang()
        Refresh()
        RefreshEnvironment()
    End Sub
    ''' <summary>
    ''' Same as the English handler with DisLang 1.
    ''' </summary>
    Private Sub menuTC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuTC.Click
        If menuTC.Checked Then Exit Sub
        DisLang = 1
        LangSet()
        LoadLang()
        Refresh()
        RefreshEnvironment()
    End Sub
    ''' <summary>
    ''' Same as the English handler with DisLang 2.
    ''' </summary>
    Private Sub menuSC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuSC.Click
        If menuSC.Checked Then Exit Sub
        DisLang = 2
        LangSet()
        LoadLang()
        Refresh()
        RefreshEnvironment()
    End Sub
    ''' <summary>
    ''' Reapplies every caption from LangStr after DisLang changes. On the status bar, LoadLang
    ''' fills the even panels 0 to 8 with labels, and updateSB fills the odd panels 1 to 9 with
    ''' values.
    ''' </summary>
    Private Sub LoadLang()
        Text = LangStr(0)
        '   菜单栏
        menuProg.Text = LangStr(19)
        menuServ.Text = LangStr(20)
        menuSym.Text = LangStr(23)
        menuLang.Text = LangStr(28)
        menuChgPwd.Text = LangStr(32)
        menuMonthCode.Text = LangStr(91)
        menuAbout.Text = LangStr(88) + LangStr(90)
        menuExit.Text = LangStr(33)
        menuDisp.Text = LangStr(34)
        menuTop.Text = LangStr(37)
        '    弹出菜单
        menuCon.Text = LangStr(21)
        menuDiscon.Text = LangStr(22)
        menuRsrSym.Text = LangStr(24)
        ' The five load and five save items share one caption each, followed by the slot number,
        ' so "X 1" through "X 5" come from LangStr(25) and LangStr(26).
        menuLSym1.Text = LangStr(25) & " 1"
        menuLSym2.Text = LangStr(25) & " 2"
        menuLSym3.Text = LangStr(25) & " 3"
        menuLSym4.Text = LangStr(25) & " 4"
        menuLSym5.Text = LangStr(25) & " 5"
        menuSSym1.Text = LangStr(26) & " 1"
        menuSSym2.Text = LangStr(26) & " 2"
        menuSSym3.Text = LangStr(26) & " 3"
        menuSSym4.Text = LangStr(26) & " 4"
        menuSSym5.Text = LangStr(26) & " 5"
        menuRmvAll.Text = LangStr(27)
        menuEng.Text = LangStr(29)
        menuTC.Text = LangStr(30)
        menuSC.Text = LangStr(31)
        menuAddSym.Text = LangStr(39)
        menuRmvSym.Text = LangStr(40)
        menuMD.Text = LangStr(121)
        menuAutoTrade.Text = LangStr(122)
        menuConFATS.Text = LangStr(123)
        menuDisconFATS.Text = LangStr(124)
        menuRecoverOrders.Text = LangStr(183)
        sbMsg.Panels(0).Text = LangStr(125)
        sbMsg.Panels(2).Text = LangStr(126)
        sbMsg.Panels(4).Text = LangStr(127)
        sbMsg.Panels(6).Text = LangStr(128)
        sbMsg.Panels(8).Text = LangStr(129)
    End Sub
#End Region
#Region "延迟时间"
    ''' <summary>
    ''' Each delay handler checks only its own item, so exactly one of the five stays checked.
    ''' MetaDelayNo is an index, not the delay: 10 maps to 0, 20 to 1, 30 to 2, 40 to 3, and 5 to 4.
    ''' </summary>
    Private Sub menu10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menu10.Click
        menu5.Checked = False
        menu10.Checked = True
        menu20.Checked = False
        menu30.Checked = False
        menu40.Checked = False
        MetaDelay = 10
        MetaDelayNo = 0
    End Sub

    Private Sub menu20_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menu20.Click
        menu5.Checked = False
        menu10.Checked = False
        menu20.Checked = True
        menu30.Checked = False
        menu40.Checked = False
        MetaDelay = 20
        MetaDelayNo = 1
    End Sub

    Private Sub menu30_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menu30.Click
        menu5.Checked = False
        menu10.Checked = False
        menu20.Checked = False
        menu30.Checked = True
        menu40.Checked = False
        MetaDelay = 30
        MetaDelayNo = 2
    End Sub

    Private Sub menu40_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menu40.Click
        menu5.Checked = False
        menu10.Checked = False
        menu20.Checked = False
        menu30.Checked = False
        menu40.Checked = True
        MetaDelay = 40
        MetaDelayNo = 3
    End Sub

    ''' <summary>
    ''' 5 is the smallest delay but gets index 4, the last one, so code that maps MetaDelayNo back
    ''' to a menu item must not assume the indexes are sorted by delay.
    ''' </summary>
    Private Sub menu5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menu5.Click
        menu5.Checked = True
        menu10.Checked = False
        menu20.Checked = False
        menu30.Checked = False
        menu40.Checked = False
        MetaDelay = 5
        MetaDelayNo = 4
    End Sub
#End Region

#Region "FATS登入/登出"
    ''' <summary>
    ''' ShowDialog blocks until the login form closes. The handler then reads FATSLogOn to decide
    ''' whether to start the session, so nothing below runs after a failed or cancelled login.
    ''' </summary>
    Private Sub menuConFATS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuConFATS.Click
        '-------------FATS Login-----------------------
        fFATSLogin.ShowDialog()
        If FATSLogOn Then
            ' Starts the two session workers. menuDisconFATS_Click aborts them through these same
            ' fields, so they must hold the running threads.
            Thread_ChkMS = New Thread(AddressOf ChkMS)
            Thread_ChkMS.Start()
            Thread_GetPopUp = New Thread(AddressOf CapturePopUp)
            Thread_GetPopUp.Start()
            ' Column 4 holds the per-symbol trading toggle that fgV_Click handles. It is shown
            ' only while logged on and hidden again at logout.
            fgV.Cols(4).Visible = True
            RefreshEnvironment()
            '---------Show Notice-------------
            Dim tmp1 As New frmAutoTradeNotice
            tmp1.Show()

        End If

    End Sub

    Private Sub menuDisconFATS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuDisconFATS.Click
        ' Any error jumps to ErrHan, which logs it and resumes at the next statement, so later
        ' steps such as re-enabling menuConFATS still run. If the user never logged on, both
        ' thread fields are still Nothing, so the first Abort call raises an error and lands here.
        On Error GoTo ErrHan

        ' FATSLogOn is cleared before the workers are aborted and the orders are removed. Grid
        ' double-clicks check this flag, so they stop opening trading settings at this point.
        FATSLogOn = False
        Thread_GetPopUp.Abort()
        Thread_ChkMS.Abort()
        SaveLastTrade()
        DelAllOrder()
        Dim i As Integer
        Dim cRange As C1.Win.C1FlexGrid.CellRange
        ' Every symbol still trading is switched off, and its column 4 cell is given style 20, the
        ' style fgV_Click uses for "not trading".
        For Each ts As cTradingStatus In TradeColl
            If ts.isTrading Then
                ts.isTrading = False
                ' Looks up the grid row whose column 0 holds the symbol. A result of -1 means the
                ' symbol has no row, and that cell is skipped.
                i = fgV.FindRow(ts.symbol, 0, 0, True, True, False)
                If i <> -1 Then
                    cRange = fgV.GetCellRange(i, 4)
                    cRange.Style = fgV.Styles(20)
                End If
            End If
        Next
        ' Moves the selection to the header cell, which both click handlers ignore.
        fgV.Select(0, 0)

        updateSB(Nothing, False)

        ' The server logout comes after the local state is reset. Under On Error Resume Next, a
        ' failure here is only logged, and the menus are still reset.
        webConn.MetaStock_LogOut(TradingAcct)

        menuConFATS.Enabled = True
        menuDisconFATS.Enabled = False
        menuRecoverOrders.Enabled = False
        fgV.Cols(4).Visible = False
        MsgBox(LangStr(162))
        Exit Sub
ErrHan:
        writeLog(Now & " fAntenna.menuDisconFATS_Click error: " & Err.Description)
        Resume Next
    End Sub
    ''' <summary>
    ''' Clicking columns 0 to 3 of a data row just makes that symbol's trade the selected one.
    ''' Clicking column 4 also asks for confirmation and flips isTrading, with style 19 for on and
    ''' 20 for off.
    ''' </summary>
    Private Sub fgV_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgV.Click
        Dim cRange As C1.Win.C1FlexGrid.CellRange
        Dim tmpSym As String

        ' The header row (r1 = 0) and an empty grid are excluded, so only real symbol rows reach
        ' getTrade.
        If fgV.Selection.c1 >= 0 And fgV.Selection.c1 < 4 And fgV.Selection.r1 >= 1 And fgV.Rows.Count > 1 Then
            tmpSym = fgV(fgV.Selection.r1, 0)
            selTS = getTrade(tmpSym)
        End If
        If fgV.Selection.c1 = 4 And fgV.Selection.r1 >= 1 And fgV.Rows.Count > 1 Then
            tmpSym = fgV(fgV.Selection.r1, 0)
            Dim ts As cTradingStatus = getTrade(tmpSym)
            ' A symbol with no trading record clears both the selection and the status bar values.
            If ts Is Nothing Then
                selTS = Nothing
                updateSB(Nothing, False)
                Exit Sub
            End If
            selTS = ts
            ' The toggle is refused unless the account can trade and the symbol's history download
            ' has finished. Each refusal parks the selection on the header cell and shows a
            ' message.
            If AcctIsTradable Then

                If ts.DownloadingHistoryDone Then
                    If ts.isTrading = False Then
                        If MsgBox(LangStr(163) & tmpSym & "?", MsgBoxStyle.YesNo, LangStr(0)) = MsgBoxResult.Yes Then
                            ts.isTrading = True
                            cRange = fgV.GetCellRange(fgV.Selection.r1, fgV.Selection.c1)
                            cRange.Style = fgV.Styles(CType(19, C1.Win.C1FlexGrid.CellStyleEnum))
                            ' Parking the selection on the header cell after each answer means the
                            ' cell no longer stays selected.
                            fgV.Select(0, 0)
                        Else
                            fgV.Select(0, 0)
                            Exit Sub
                        End If
                    Else
                        If MsgBox(LangStr(164) & tmpSym & "?", MsgBoxStyle.YesNo, LangStr(0)) = MsgBoxResult.Yes Then
                            ts.isTrading = False
                            cRange = fgV.GetCellRange(fgV.Selection.r1, fgV.Selection.c1)
                            cRange.Style = fgV.Styles(20)
                            fgV.Select(0, 0)
                        Else
                            fgV.Select(0, 0)
                            Exit Sub
                        End If
                    End If
                Else
                    fgV.Select(0, 0)
                    MsgBox(LangStr(155) & " " & ts.symbol & LangStr(156), vbExclamation)
                    Exit Sub
                End If

            Else
                fgV.Select(0, 0)
                MsgBox(LangStr(171), MsgBoxStyle.Exclamation)
                Exit Sub

            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens the trading settings form for the double-clicked symbol, but only while logged on to
    ''' FATS. isSetting is set before the form is created, so a second double-click on the same
    ''' symbol does not open another form.
    ''' </summary>
    Private Sub fgV_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgV.DoubleClick
        If fgV.Selection.r1 >= 1 And fgV.Rows.Count > 1 And FATSLogOn Then

            '----用新方法直接存取该股属性
            Dim tmpSym As String = fAntenna.fgV(fAntenna.fgV.Selection.r1, 0)
            Dim ts As cTradingStatus = getTrade(tmpSym)
            If ts Is Nothing Then Exit Sub
            If ts.isSetting = False Then
                ts.isSetting = True
                fTradingSetting = New frmTradingSetting
                fTradingSetting.Show()
            End If

        End If
    End Sub
    ''' <summary>
    ''' Writes the five values of inTs into the odd status bar panels. When IsDisplay is False or
    ''' inTs is Nothing, it blanks them instead; the labels in the even panels are left alone.
    ''' </summary>
    Private Sub updateSB(ByVal inTs As cTradingStatus, ByVal IsDisplay As Boolean)
        ' The alert watcher calls this from its own thread; the status bar is written on the UI
        ' thread, re-posted with BeginInvoke, which returns without waiting.
        If sbMsg.InvokeRequired Then
            ' The argument array must match updateSB's signature in order: the trading status
            ' first, then the display flag.
            sbMsg.BeginInvoke(New updateSBDelegate(AddressOf updateSB), New Object() {inTs, IsDisplay})
            Exit Sub
        End If
        If IsDisplay Then
            If inTs Is Nothing Then
                sbMsg.Panels(1).Text = ""
                sbMsg.Panels(3).Text = ""
                sbMsg.Panels(5).Text = ""
                sbMsg.Panels(7).Text = ""
                sbMsg.Panels(9).Text = ""
            Else
                sbMsg.Panels(1).Text = inTs.symbol
                sbMsg.Panels(3).Text = inTs.outBid
                sbMsg.Panels(5).Text = inTs.doneBid
                sbMsg.Panels(7).Text = inTs.outAsk
                sbMsg.Panels(9).Text = inTs.doneAsk
            End If
        Else
            sbMsg.Panels(1).Text = ""
            sbMsg.Panels(3).Text = ""
            sbMsg.Panels(5).Text = ""
            sbMsg.Panels(7).Text = ""
            sbMsg.Panels(9).Text = ""
        End If

    End Sub
#End Region
    ''' <summary>
    ''' The single Object parameter matches ParameterizedThreadStart. tmp must be a clsParameter. If
    ''' it is not, the cast throws, the exception is logged and no form opens.
    ''' </summary>
    Public Sub CreateFrmCCT(ByVal tmp As Object)
        ' Queued on a pool thread by the alert watcher; the ticket is shown on the UI thread,
        ' re-posted with BeginInvoke, so the pool thread does not wait for it.
        If Me.InvokeRequired Then
            ' The argument is wrapped in an array of one element so the re-posted call receives
            ' the same clsParameter.
            Me.BeginInvoke(New WaitCallback(AddressOf CreateFrmCCT), New Object() {tmp})
            Exit Sub
        End If

        Try

            Dim tmpPara As clsParameter = tmp
            ' fCCT is replaced on every call. Its properties are set before ShowDialog, so the
            ' ticket form has them when it opens, and the modal show keeps this UI call open until
            ' the form closes.
            fCCT = New frmCCT
            fCCT.TradeStatus = tmpPara.TradeST
            fCCT.OrderBuy = tmpPara.buy
            fCCT.hwin = tmpPara.hwin
            fCCT.Qty = tmpPara.qty
            fCCT.ShowDialog()
        Catch ex As Exception
            writeLog(Now & " fAntenna.CreateFrmCCT error: " & ex.Message)
        End Try

    End Sub
End Class
