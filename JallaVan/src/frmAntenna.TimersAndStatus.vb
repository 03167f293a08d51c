' Runs the form's background timers and the indicators that show the state of its web service
' links. The Elapsed handlers of the System.Timers timers tmrChkMS and HB may run off the UI
' thread. They call the remote services, set shared flags such as AcctIsTradable, isStatusW and
' FatsWsTimeout, and call the reconnect routines when a check fails. Windows Forms timer ticks and
' mouse handlers then read those flags to colour the status buttons and set their tooltips.
' Because the flags can change off the UI thread, each display routine first re-posts itself to
' the UI thread with BeginInvoke. The file also withdraws the automated trader's open orders,
' rebuilds orders on request, saves last data once history loading is done, and opens a news page.
Option Strict Off
Option Explicit On

Imports JallaVan.PMPmanager
Imports JallaVan.WinGeneral
Partial Public Class frmAntenna
    Inherits System.Windows.Forms.Form

#Region " Timer Functions "

    ''' <summary>
    ''' Fetches the profile for TradingAcct and sets AcctIsTradable only when the reply has three
    ''' "~:~" separated fields: the account itself, then "T", then "T". For example, "ACC~:~T~:~T"
    ''' gives True, while "ACC~:~T~:~F" or an empty reply gives False.
    ''' </summary>
    Private Sub tmrChkMS_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles tmrChkMS.Elapsed
        On Error GoTo chkError
        '=== To check the return data of fats ws is right or not, there are three returning data , the correct one and the wrong one and the nothing one. 
        Dim resWsMS As String
        Dim chkArr() As String
        ' i records the step that was running when an error happened. It is 1 while the web call
        ' is made and 2 once the call has returned, so the handler can tell a failed call from a
        ' failure while parsing the reply.
        Dim i As Integer = 1
        resWsMS = webConn.MetaStock_Profile(TradingAcct)
        i = 2
        ' The flag is cleared before parsing, so any reply that does not match, including one that
        ' raises an error, leaves the account marked as not tradable.
        AcctIsTradable = False
        ' A reply with fewer than three fields makes chkArr(1) or chkArr(2) raise an index error,
        ' which reaches chkError with i = 2 and is only logged.
        chkArr = Split(resWsMS, "~:~")

        If StrComp((chkArr(0)), TradingAcct) = 0 Then
            If chkArr(1) = "T" Then
                If chkArr(2) = "T" Then
                    AcctIsTradable = True
                End If
            End If
        End If
EE:
        Exit Sub
chkError:
        ' A failed web call stops the timer so no new ticks run during reconnectRM. The timer
        ' starts again only if FatsWsTimeout has been cleared when reconnectRM returns. Otherwise
        ' it stays stopped and the jump to EE skips the restart.
        If i = 1 Then
            FatsWsTimeout = True
            tmrChkMS.Stop()
            Call writeLog("frmAntenna.tmrChkMS_Elapsed Error, Err No: " & Err.Number & ", Desc: " & Err.Description)
            reconnectRM()
            If FatsWsTimeout = True Then GoTo EE
            tmrChkMS.Start()
        ElseIf i = 2 Then
            Call writeLog("frmAntenna.tmrChkMS_Elapsed Error, Err No: " & Err.Number & ", Desc: " & Err.Description)
        End If
    End Sub

#End Region

#Region " Del Order & Change Order Color "

    ''' <summary>
    ''' Withdraws the unfilled quantity of every order placed under AutoTradeID on TradingAcct for
    ''' each symbol in TradeColl. It goes through the outstanding, pending and need-approval
    ''' collections in that order, and any order with nothing left to withdraw is skipped.
    ''' </summary>
    Private Sub DelAllOrder()
        On Error GoTo DelOrderError
        Dim aOrder As cOrder
        For Each aTradingStatus As cTradingStatus In TradeColl
            ' Outstanding orders may be partly filled, so only the remainder is reduced. For
            ' example, an order of 10 with partialQuantity 3 is reduced by 7, and one with 10 and
            ' 10 is skipped.
            For Each aOrder In cOrder.outstandingCollection
                If StrComp(aOrder.contractCode, aTradingStatus.symbol) = 0 And StrComp(aOrder.inputBy, AutoTradeID) = 0 And StrComp(aOrder.accountNo, TradingAcct) = 0 And (aOrder.orderQuantity - aOrder.partialQuantity) > 0 Then
                    webConn.ReduceOrder(aOrder.orderNo, CInt(aOrder.orderQuantity - aOrder.partialQuantity), AutoTradeID)
                End If
            Next
            ' Pending and need-approval orders are reduced by their full orderQuantity, without
            ' subtracting partialQuantity.
            For Each aOrder In cOrder.pendingCollection
                If StrComp(aOrder.contractCode, aTradingStatus.symbol) = 0 And StrComp(aOrder.inputBy, AutoTradeID) = 0 And StrComp(aOrder.accountNo, TradingAcct) = 0 And aOrder.orderQuantity > 0 Then
                    webConn.ReduceOrder(aOrder.orderNo, CInt(aOrder.orderQuantity), AutoTradeID)
                End If
            Next
            For Each aOrder In cOrder.needApprovalCollection
                If StrComp(aOrder.contractCode, aTradingStatus.symbol) = 0 And StrComp(aOrder.inputBy, AutoTradeID) = 0 And StrComp(aOrder.accountNo, TradingAcct) = 0 And aOrder.orderQuantity > 0 Then
                    webConn.ReduceOrder(aOrder.orderNo, CInt(aOrder.orderQuantity), AutoTradeID)
                End If
            Next
        Next
        Exit Sub
' The first error ends the whole sweep. Orders not yet visited keep their quantity, and the error
' is only logged.
DelOrderError:
        Call writeLog("fAntenna.DelAllOrder Error, Err No: " & Err.Number & ", Desc: " & Err.Description)
    End Sub

    ''' <summary>
    ''' Does the same withdrawal as DelAllOrder for the single symbol inSym. It acts only if inSym
    ''' is present in TradeColl, with a case-sensitive comparison under StrComp's default binary
    ''' mode. If the symbol is not there, nothing is sent.
    ''' </summary>
    Private Sub DelOrder(ByVal inSym As String)
        On Error GoTo DelOrderError
        Dim aOrder As cOrder
        For Each aTradingStatus As cTradingStatus In TradeColl
            If StrComp(aTradingStatus.symbol, inSym) = 0 Then
                For Each aOrder In cOrder.outstandingCollection
                    If StrComp(aOrder.contractCode, aTradingStatus.symbol) = 0 And StrComp(aOrder.inputBy, AutoTradeID) = 0 And StrComp(aOrder.accountNo, TradingAcct) = 0 And (aOrder.orderQuantity - aOrder.partialQuantity) > 0 Then
                        webConn.ReduceOrder(aOrder.orderNo, CInt(aOrder.orderQuantity - aOrder.partialQuantity), AutoTradeID)
                    End If
                Next
                For Each aOrder In cOrder.pendingCollection
                    If StrComp(aOrder.contractCode, aTradingStatus.symbol) = 0 And StrComp(aOrder.inputBy, AutoTradeID) = 0 And StrComp(aOrder.accountNo, TradingAcct) = 0 And aOrder.orderQuantity > 0 Then
                        webConn.ReduceOrder(aOrder.orderNo, CInt(aOrder.orderQuantity), AutoTradeID)
                    End If
                Next
                For Each aOrder In cOrder.needApprovalCollection
                    If StrComp(aOrder.contractCode, aTradingStatus.symbol) = 0 And StrComp(aOrder.inputBy, AutoTradeID) = 0 And StrComp(aOrder.accountNo, TradingAcct) = 0 And aOrder.orderQuantity > 0 Then
                        webConn.ReduceOrder(aOrder.orderNo, CInt(aOrder.orderQuantity), AutoTradeID)
                    End If
                Next
                ' Only the first TradeColl entry that matches is handled, so a symbol listed twice
                ' does not send its reductions twice.
                Exit For
            End If
        Next
        Exit Sub
DelOrderError:
        Call writeLog("fAntenna.DelAllOrder Error, Err No: " & Err.Number & ", Desc: " & Err.Description)
    End Sub

    Private Sub ChangeButtonColor()
        Dim aCell As C1.Win.C1FlexGrid.CellRange
        Dim tmpRowCount As Integer
        ' Calls from the alert watcher's thread are re-posted to the UI thread with BeginInvoke.
        If fgV.InvokeRequired Then
            fgV.BeginInvoke(New MethodInvoker(AddressOf ChangeButtonColor))
            Exit Sub
        End If
        ' For each traded symbol, looks up its row in fgV by a full, case-sensitive match in
        ' column 0 without wrapping, then applies style 20 to column 4 of that row.
        For Each aTradingStatus As cTradingStatus In TradeColl
            tmpRowCount = fgV.FindRow(aTradingStatus.symbol, 0, 0, True, True, False)
            ' A match in row 0 is searched again from row 1, so the style lands on a data cell.
            If tmpRowCount = 0 Then
                tmpRowCount = fgV.FindRow(aTradingStatus.symbol, 1, 0, True, True, False)
                If tmpRowCount = 0 Then tmpRowCount = 1
            End If
            aCell = fgV.GetCellRange(tmpRowCount, 4)
            aCell.Style = fgV.Styles(20)
        Next aTradingStatus
    End Sub

#End Region

#Region "Heartbeat Functions"

    ''' <summary>
    ''' Checks the connections one after another, and only while HBOn is set: first the JALTALIX
    ''' service, then the main FATS service, then the foreign futures FATS service. intReq holds the
    ''' number of the check in progress, so the Catch block can reconnect the right service after an
    ''' exception.
    ''' </summary>
    Private Sub HB_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles HB.Elapsed
        If Not HBOn Then Exit Sub
        Dim intReq As Integer
        Try
            Dim retry As Integer = 3
            Dim m_HeartbeatResult As String = ""

            'check webservice that JALTALIX connected to
            
            Do
                ' The JALTALIX call is repeated, up to three attempts, only while it answers "E".
                ' Any final reply other than "P", including one that is neither "E" nor "P",
                ' triggers a reconnect and marks the link as down.
                intReq = 1
                m_HeartbeatResult = WEBService.HeartBeat()
                retry -= 1
            Loop While retry > 0 AndAlso m_HeartbeatResult = "E"

            If m_HeartbeatResult <> "P" Then
                reconnectJALTALIX()
                isStatusW = False
            Else
                isStatusW = True
            End If

            'check FATS webservice

            'added on 24.Feb.2006
            If FATSLogOnOnceSuccessful = True Then
                retry = 3
                m_HeartbeatResult = ""
                Do
                    intReq = 2
                    m_HeartbeatResult = webConn.GetHeartBeat()
                    retry -= 1
                Loop While retry > 0 AndAlso m_HeartbeatResult <> "T"
                If StrComp(m_HeartbeatResult, "T") <> 0 And FATSLogOn = True Then reconnectRM()
            End If


            'check FATS webservice of Foreign Futures
            If CheckTypeExists(7) = True AndAlso FATSLogOnOnceSuccessful = True And IsGame = False Then
                retry = 3
                m_HeartbeatResult = ""
                Do
                    intReq = 3
                    m_HeartbeatResult = webConnFF.FFGetHeartBeat()
                    retry -= 1
                Loop While retry > 0 AndAlso m_HeartbeatResult <> "T"
                If StrComp(m_HeartbeatResult, "T") <> 0 And FATSLogOn = True Then reconnectFFRM()
            End If

        Catch ex As Exception
            Call writeLog("modAntenna.HeartBeat Error, Err No: " & Err.Number & ", Desc: " & Err.Description & "line : " & intReq)
            ' An exception sets the timeout flag of the service that was being called. JALTALIX is
            ' reconnected every time, while the FATS services are reconnected only under the same
            ' logon conditions as the normal path.
            If intReq = 1 Then
                AntennaWsTimeout = True
                isStatusW = False
                reconnectJALTALIX()
            ElseIf intReq = 2 Then
                FatsWsTimeout = True
                If FATSLogOnOnceSuccessful = True And FATSLogOn = True Then reconnectRM()
            ElseIf intReq = 3 Then
                FatsWsTimeout = True
                If CheckTypeExists(7) = True AndAlso FATSLogOnOnceSuccessful = True And FATSLogOn = True Then reconnectFFRM()
            End If
        Finally
            ' Runs on every path, including an early failure, so the W indicator always reflects
            ' the latest isStatusW. displayStatusW moves the work to the UI thread itself.
            displayStatusW()
        End Try
    End Sub

#End Region


#Region " Recover Order "

    ''' <summary>
    ''' initCollection runs before recoverAllOrder, so recovery starts from the collections as
    ''' initCollection sets them. An error skips the confirmation message and is only logged.
    ''' </summary>
    Private Sub menuRecoverOrders_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuRecoverOrders.Click
        On Error GoTo RecoverOrdersError
        cOrder.initCollection()
        recoverAllOrder()
        MsgBox(LangStr(184))
        Exit Sub
RecoverOrdersError:
        Call writeLog("fAntenna.menuRecoverOrders_Click Error, Err No: " & Err.Number & ", Desc: " & Err.Description)
    End Sub

#End Region

#Region " Save Last Data "

    ''' <summary>
    ''' Saves last data only when every entry in LastDataColl whose symbol is loaded has finished
    ''' loading its history. One loaded entry still loading is enough to postpone the save to a
    ''' later tick.
    ''' </summary>
    Private Sub tmrSaveLastData_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrSaveLastData.Tick
        Dim bSaveComplete As Boolean = True
        If JALTALIXLogOn = True Then
            For Each aLast As cLastData In LastDataColl
                If aLast.LoadHisDone = False And LoadedSymExist(aLast.Symbol) Then
                    bSaveComplete = False
                    Exit For
                End If
            Next
            If bSaveComplete Then LastDataSave()
            ' From 17:00 local time onward the timer switches itself off after what may be that
            ' tick's save, and nothing in this file turns it back on.
            If Hour(Now) >= 17 Then
                tmrSaveLastData.Stop()
                tmrSaveLastData.Enabled = False
            End If
        End If
    End Sub

#End Region

#Region " DJ News "

    ''' <summary>
    ''' Needs a JALTALIX logon. It opens a 700 by 800 Internet Explorer window without a toolbar,
    ''' with MSRTloginID added to the page address as a query value. Any COM or navigation error is
    ''' swallowed, and in that case the cursor reset below it is skipped.
    ''' </summary>
    Private Sub mnuDJNews_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDJNews.Click
        If JALTALIXLogOn = False Then Exit Sub
        Dim objDJNews As SHDocVw.InternetExplorer
        Try
            Cursor.Current = Cursors.WaitCursor

            objDJNews = CreateObject("InternetExplorer.Application")
            With objDJNews
                .Navigate2("http://research.quotes.example/page/htm/DJNews/AccChecking.asp?location=JALTALIX&did=" & MSRTloginID)
                .Width = 700
                .Height = 800
                .ToolBar = 0
                .Visible = True
            End With
            Cursor.Current = Cursors.Default
        Catch ex As Exception
        End Try
    End Sub


#End Region


#Region "Status of Connection to Web Service or DB Status"

    ''' <summary>
    ''' The W, P and O tooltip handlers all build their text from one shared prefix (194, 195 or
    ''' 196) and a suffix chosen by the status flag: 197 when the flag is True, 198 when it is
    ''' False.
    ''' </summary>
    Private Sub btnStatusW_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnStatusW.MouseMove
        If isStatusW Then
            ttpStatus.SetToolTip(Me.btnStatusW, LangStr(194) & " " & LangStr(197))
        Else
            ttpStatus.SetToolTip(Me.btnStatusW, LangStr(194) & " " & LangStr(198))
        End If
    End Sub

    Private Sub btnStatusP_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnStatusP.MouseMove
        If isStatusP Then
            ttpStatus.SetToolTip(Me.btnStatusP, LangStr(195) & " " & LangStr(197))
        Else
            ttpStatus.SetToolTip(Me.btnStatusP, LangStr(195) & " " & LangStr(198))
        End If
    End Sub

    Private Sub btnStatusO_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnStatusO.MouseMove
        If isStatusO Then
            ttpStatus.SetToolTip(Me.btnStatusO, LangStr(196) & " " & LangStr(197))
        Else
            ttpStatus.SetToolTip(Me.btnStatusO, LangStr(196) & " " & LangStr(198))
        End If
    End Sub

    ''' <summary>
    ''' Turns each indicator green and disabled while its flag is set. Otherwise it turns the
    ''' indicator red and enabled and then clicks it. The button is enabled first because
    ''' PerformClick raises Click only on a button that can be selected.
    ''' </summary>
    Private Sub tmrCheckConnect_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrCheckConnect.Tick
        If isStatusW Then
            btnStatusW.Enabled = False
            btnStatusW.BackColor = Color.PaleGreen

        Else
            btnStatusW.Enabled = True
            btnStatusW.BackColor = Color.OrangeRed
            btnStatusW.PerformClick()
        End If
        If isStatusP Then
            btnStatusP.Enabled = False
            btnStatusP.BackColor = Color.PaleGreen

        Else
            btnStatusP.Enabled = True
            btnStatusP.BackColor = Color.OrangeRed
            btnStatusP.PerformClick()
        End If
        If isStatusO Then
            btnStatusO.Enabled = False
            btnStatusO.BackColor = Color.PaleGreen

        Else
            btnStatusO.Enabled = True
            btnStatusO.BackColor = Color.OrangeRed
            btnStatusO.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Reconnecting is left to HB_Elapsed, so a click only redraws the indicator from the current
    ''' isStatusW.
    ''' </summary>
    Private Sub btnStatusW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStatusW.Click
        Dim msg As String = ""
        Try
            'don't force reconnect
            '===  The Heartbeat event will auto detect and reconnect by itself. 
        Catch ex As Exception
            writeLog("frmAntenna - btnStatusW_Click - " & ex.Message)
        Finally
            displayStatusW()
        End Try
    End Sub


    ''' <summary>
    ''' Redraws the W indicator from isStatusW. When called from a timer thread it queues itself on
    ''' the button's UI thread and returns at once, so the drawing happens later and asynchronously.
    ''' </summary>
    Private Sub displayStatusW()
        Static bInit As Boolean = False
        Try
            If btnStatusW.InvokeRequired Then
                Dim fi As New MethodInvoker(AddressOf displayStatusW)
                btnStatusW.BeginInvoke(fi)
            Else
                If isStatusW Then
                    btnStatusW.Enabled = False
                    ttpStatus.SetToolTip(Me.pnlStatusW, LangStr(194) & " " & LangStr(197))
                    ' BackColor is set only when it differs, which avoids repainting on every
                    ' call.
                    If Not btnStatusW.BackColor.Equals(Color.PaleGreen) Then _
                        btnStatusW.BackColor = Color.PaleGreen
                Else
                    btnStatusW.Enabled = True
                    ttpStatus.SetToolTip(Me.pnlStatusW, LangStr(194) & " " & LangStr(198))
                    If Not btnStatusW.BackColor.Equals(Color.OrangeRed) Then _
                        btnStatusW.BackColor = Color.OrangeRed
                End If
            End If
        Catch ex As Exception
            writeLog("frmAntenna - displayStatusW - " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets isStatusP as well as drawing the P indicator, so the rest of the form reads the flag
    ''' through this routine. A status of 1 gives the green, disabled state, and any other value, 2
    ''' and 4 included, gives the same red state.
    ''' </summary>
    Sub displayStatusP(ByVal b As Button, ByVal status As Integer)
        Try
            If b.InvokeRequired Then
                Dim d As New displayStatusPDelegate(AddressOf displayStatusP)
                ' b and status are packed into an object array, so the queued call on the UI
                ' thread receives the same arguments.
                b.BeginInvoke(d, New Object() {b, status})
            Else
                If status = 1 Then
                    b.Enabled = False

                    If Not b.BackColor.Equals(Color.PaleGreen) Then _
                        b.BackColor = Color.PaleGreen
                    isStatusP = True
                    ttpStatus.SetToolTip(Me.pnlStatusP, LangStr(195) & " " & LangStr(197))
                ElseIf status = 2 Then
                    b.Enabled = True
                    If Not b.BackColor.Equals(Color.OrangeRed) Then _
                        b.BackColor = Color.OrangeRed
                    isStatusP = False
                    ttpStatus.SetToolTip(Me.pnlStatusP, LangStr(195) & " " & LangStr(198))
                ElseIf status = 4 Then
                    b.Enabled = True
                    If Not b.BackColor.Equals(Color.OrangeRed) Then _
                        b.BackColor = Color.OrangeRed
                    isStatusP = False
                    ttpStatus.SetToolTip(Me.pnlStatusP, LangStr(195) & " " & LangStr(198))
                Else
                    b.Enabled = True
                    If Not b.BackColor.Equals(Color.OrangeRed) Then _
                        b.BackColor = Color.OrangeRed
                    isStatusP = False
                    ttpStatus.SetToolTip(Me.pnlStatusP, LangStr(195) & " " & LangStr(198))
                End If
            End If
        Catch ex As Exception
            writeLog("frmAntenna - displayStatusP: " & ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Mirrors displayStatusP for the O indicator and sets isStatusO. A status of 1 means up, and
    ''' every other value means down.
    ''' </summary>
    Sub displayStatusO(ByVal b As Button, ByVal status As Integer)
        Try
            If b.InvokeRequired Then
                Dim d As New displayStatusODelegate(AddressOf displayStatusO)
                b.BeginInvoke(d, New Object() {b, status})
            Else
                If status = 1 Then
                    b.Enabled = False
                    If Not b.BackColor.Equals(Color.PaleGreen) Then _
                        b.BackColor = Color.PaleGreen
                    isStatusO = True
                    ttpStatus.SetToolTip(Me.pnlStatusO, LangStr(196) & " " & LangStr(197))
                ElseIf status = 2 Then
                    b.Enabled = True
                    If Not b.BackColor.Equals(Color.OrangeRed) Then _
                        b.BackColor = Color.OrangeRed
                    isStatusO = False
                    ttpStatus.SetToolTip(Me.pnlStatusO, LangStr(196) & " " & LangStr(198))
                ElseIf status = 4 Then
                    b.Enabled = True
                    If Not b.BackColor.Equals(Color.OrangeRed) Then _
                        b.BackColor = Color.OrangeRed
                    isStatusO = False
                    ttpStatus.SetToolTip(Me.pnlStatusO, LangStr(196) & " " & LangStr(198))
                Else
                    b.Enabled = True
                    If Not b.BackColor.Equals(Color.OrangeRed) Then _
                        b.BackColor = Color.OrangeRed
                    isStatusO = False
                    ttpStatus.SetToolTip(Me.pnlStatusO, LangStr(196) & " " & LangStr(198))
                End If
            End If
        Catch ex As Exception
            writeLog("frmAntenna - displayStatusO: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The panel handlers redo the tooltip on every mouse move, so the text follows flag changes
    ''' made by the timers without any further update.
    ''' </summary>
    Private Sub pnlStatusW_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlStatusW.MouseMove
        Try
            If isStatusW Then
                ttpStatus.SetToolTip(Me.pnlStatusW, LangStr(194) & " " & LangStr(197))
            Else
                ttpStatus.SetToolTip(Me.btnStatusW, LangStr(194) & " " & LangStr(198))
            End If
        Catch ex As Exception
            writeLog("frmAntenna - pnlStatusW_MouseMove: " & ex.Message)
        End Try
    End Sub


    Private Sub pnlStatusP_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlStatusP.MouseMove
        Try
            If isStatusP Then
                ttpStatus.SetToolTip(Me.pnlStatusP, LangStr(195) & " " & LangStr(197))
            Else
                ttpStatus.SetToolTip(Me.btnStatusP, LangStr(195) & " " & LangStr(198))
            End If
        Catch ex As Exception
            writeLog("frmAntenna - pnlStatusP_MouseMove: " & ex.Message)
        End Try
    End Sub

    Private Sub pnlStatusO_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlStatusO.MouseMove
        Try
            If isStatusO Then
                ttpStatus.SetToolTip(Me.pnlStatusO, LangStr(196) & " " & LangStr(197))
            Else
                ttpStatus.SetToolTip(Me.btnStatusO, LangStr(196) & " " & LangStr(198))
            End If
        Catch ex As Exception
            writeLog("frmAntenna - pnlStatusO_MouseMove: " & ex.Message)
        End Try
    End Sub

#End Region

End Class
