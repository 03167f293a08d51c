' Runs an automated trading cycle on each tick of a System.Timers timer. While logged on, it
' rebuilds the outstanding and done quantities of each traded symbol from the order collections.
' It then looks for four kinds of alert window titled with the symbol and closes each one it
' finds. When the alert comes from the signal process and passes its limits, it either shows a
' confirmation form or sends a limit order through webConn. The handler shares tmrTradeOccupied
' with later ticks as a re-entry guard and records handled window handles through AddPopUpID, so
' one alert window triggers at most one action. Each alert section depends on the quantity rebuild
' coming first, because its checks read the freshly summed fields.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Threading
Imports System.Windows.Forms.AxHost
Imports System.Timers
Imports System.Web.Services
Imports PMPmanager
Imports PMPmanager.Trans
Imports C1.Win.C1FlexGrid
Imports System.Runtime.InteropServices
Imports SHDocVw


Partial Public Class frmAntenna
    Inherits System.Windows.Forms.Form

    ' The alert window found last, its process id and its process; hwin is shared with the popup thread.
    Public hwin As Integer
    ''' <summary>
    ''' Filled by GetWindowThreadProcessId for each alert window found and then used to look up the
    ''' owning process. Each alert section overwrites it, so it only holds the last one seen in a
    ''' tick.
    ''' </summary>
    Private pid As Integer
    Private p_temp As Process

#Region "tmrTrade_Elapsed -- Host by the public .Net object on a queue.Timer thread"

    ''' <summary>
    ''' Elapsed events of a System.Timers timer are raised on thread-pool threads and can overlap
    ''' when a tick runs longer than the interval, so the handler returns at once while
    ''' tmrTradeOccupied is True. Every exit path, including the error handler, sets the flag back
    ''' to False; a path that skipped the reset would stop all later ticks from doing any work.
    ''' </summary>
    Private Sub tmrTrade_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles tmrTrade.Elapsed
        ' Any runtime error jumps to ErrorHandler and ends the whole tick. An example is a failed
        ' process lookup, or a Nothing account, or a web call exception. Symbols later in
        ' TradeColl are then not checked until the next tick.
        On Error GoTo ErrorHandler
        If tmrTradeOccupied = True Then Exit Sub
        ' Set before any work, so a tick that arrives during a modal confirmation form or a slow
        ' web call below returns immediately instead of counting and ordering a second time.
        tmrTradeOccupied = True

        ' pFrom is recomputed by each ordering path before use, and lQty holds the closing size
        ' that only the two Exit sections compute.
        Dim mO As cOrder
        Dim mTS As cTradingStatus
        Dim pFrom As Integer
        Dim selfMonth As Integer
        Dim selfYear As Integer
        Dim selfAcct As cAccountInformation
        Dim lQty As Integer
        Dim orderID As Long
        Dim param As clsParameter
        Dim pWinText As String
        ' When not logged on, the tick does nothing except clear the busy flag at the end.
        If FATSLogOn Then
            ' If the account cannot trade or the web service timed out, all orders are removed
            ' through DelAllOrder and every status is switched off. Nothing in this handler sets
            ' isTrading back to True, so trading does not resume on its own.
            If Not AcctIsTradable Or FatsWsTimeout Then
                DelAllOrder()
                Call ChangeButtonColor()
                Call updateSB(Nothing, False)
                ' Marking every status as not trading makes the per-symbol loop skip all of them
                ' on later ticks.
                For Each mTS In TradeColl
                    mTS.isTrading = False
                Next
                ' Cleared here because this early Exit Sub bypasses the reset at the end of the
                ' handler.
                tmrTradeOccupied = False
                Exit Sub
            End If

            ' selTS is the status whose totals go to the status bar; with none selected, updateSB
            ' is called with Nothing and False.
            If selTS Is Nothing Then
                Call updateSB(Nothing, False)
            Else
                ' The four totals are rebuilt from zero on each tick rather than adjusted
                ' incrementally, so they always match the current contents of the collections plus
                ' the offsets.
                selTS.outBid = 0
                selTS.outAsk = 0
                selTS.doneBid = 0
                selTS.doneAsk = 0
                ' Only orders for this symbol entered under AutoTradeID on TradingAcct are
                ' counted. Under the default Option Compare Binary, StrComp makes each match
                ' case-sensitive. For an outstanding order of 5 with 2 filled, outBid grows by 3
                ' and doneBid by 2. Any buy value other than 1 is counted on the ask side.
                For Each mO In cOrder.outstandingCollection
                    If StrComp(mO.contractCode, selTS.symbol) = 0 And mO.buy = 1 And _
                    StrComp(mO.inputBy, AutoTradeID) = 0 And StrComp(mO.accountNo, TradingAcct) = 0 _
                    Then
                        selTS.outBid = selTS.outBid + (mO.orderQuantity - mO.partialQuantity)
                        selTS.doneBid = selTS.doneBid + mO.partialQuantity
                    End If
                    If StrComp(mO.contractCode, selTS.symbol) = 0 And Not mO.buy = 1 And _
                    StrComp(mO.inputBy, AutoTradeID) = 0 And StrComp(mO.accountNo, TradingAcct) = 0 _
                    Then
                        selTS.outAsk = selTS.outAsk + (mO.orderQuantity - mO.partialQuantity)
                        selTS.doneAsk = selTS.doneAsk + mO.partialQuantity
                    End If
                Next
                ' Done orders add only their partialQuantity and only when status is exactly
                ' "DNOG"; done orders with any other status are left out of the filled totals.
                For Each mO In cOrder.doneCollection
                    If StrComp(mO.contractCode, selTS.symbol) = 0 And mO.buy = 1 And _
                    StrComp(mO.inputBy, AutoTradeID) = 0 And StrComp(mO.accountNo, TradingAcct) = 0 And _
                    StrComp(mO.status, "DNOG") = 0 Then _
                        selTS.doneBid = selTS.doneBid + mO.partialQuantity
                    If StrComp(mO.contractCode, selTS.symbol) = 0 And Not mO.buy = 1 And _
                    StrComp(mO.inputBy, AutoTradeID) = 0 And StrComp(mO.accountNo, TradingAcct) = 0 And _
                    StrComp(mO.status, "DNOG") = 0 Then _
                        selTS.doneAsk = selTS.doneAsk + mO.partialQuantity
                Next
                ' The offsets are added after every collection has been summed, so they shift the
                ' done totals without touching the outstanding ones.
                selTS.doneBid = selTS.doneBid + selTS.doneBidOffset
                selTS.doneAsk = selTS.doneAsk + selTS.doneAskOffset

                ' This selected-symbol summary does not add JustSentCollection, so the status bar
                ' can show lower outstanding totals than the ones the per-symbol loop below uses
                ' for its limit checks.
                Call updateSB(selTS, True)
            End If

            ' Statuses that are not trading keep the totals from the last tick in which they were
            ' trading, and their alerts are not looked for.
            For Each mTS In TradeColl
                If mTS.isTrading = False Then GoTo skipCal

                ' Reset per status so that the limit checks below see only this tick's counts;
                ' without the reset the sums would grow on every tick.
                mTS.outBid = 0
                mTS.outAsk = 0
                mTS.doneBid = 0
                mTS.doneAsk = 0

                'Calculate real-time out/done buy/sell orders which have been confirmed already
                For Each mO In cOrder.outstandingCollection
                    If StrComp(mO.contractCode, mTS.symbol) = 0 And mO.buy = 1 And _
                    StrComp(mO.inputBy, AutoTradeID) = 0 And StrComp(mO.accountNo, TradingAcct) = 0 _
                    Then
                        mTS.outBid = mTS.outBid + (mO.orderQuantity - mO.partialQuantity)
                        mTS.doneBid = mTS.doneBid + mO.partialQuantity
                    End If
                    If StrComp(mO.contractCode, mTS.symbol) = 0 And Not mO.buy = 1 And _
                    StrComp(mO.inputBy, AutoTradeID) = 0 And StrComp(mO.accountNo, TradingAcct) = 0 _
                    Then
                        mTS.outAsk = mTS.outAsk + (mO.orderQuantity - mO.partialQuantity)
                        mTS.doneAsk = mTS.doneAsk + mO.partialQuantity
                    End If
                Next

                For Each mO In cOrder.doneCollection
                    If StrComp(mO.contractCode, mTS.symbol) = 0 And mO.buy = 1 And _
                    StrComp(mO.inputBy, AutoTradeID) = 0 And StrComp(mO.accountNo, TradingAcct) = 0 And _
                    StrComp(mO.status, "DNOG") = 0 Then _
                        mTS.doneBid = mTS.doneBid + mO.partialQuantity
                    If StrComp(mO.contractCode, mTS.symbol) = 0 And Not mO.buy = 1 And _
                    StrComp(mO.inputBy, AutoTradeID) = 0 And StrComp(mO.accountNo, TradingAcct) = 0 And _
                    StrComp(mO.status, "DNOG") = 0 Then _
                        mTS.doneAsk = mTS.doneAsk + mO.partialQuantity
                Next

                'Calculate real-time out/done buy/sell orders which have been sent, but not yet confirmed
                For Each mO In cOrder.JustSentCollection
                    ' Sent but unconfirmed orders add their full orderQuantity to the outstanding
                    ' side, since no fill is known for them yet. A just-sent buy of 2 on top of an
                    ' outstanding remainder of 3 makes outBid 5. Counting them stops a second
                    ' alert in the next tick from passing the limits before the first order is
                    ' confirmed.
                    If StrComp(mO.contractCode, mTS.symbol) = 0 And mO.buy = 1 And _
                    StrComp(mO.inputBy, AutoTradeID) = 0 And StrComp(mO.accountNo, TradingAcct) = 0 _
                    Then
                        mTS.outBid = mTS.outBid + mO.orderQuantity
                    End If
                    If StrComp(mO.contractCode, mTS.symbol) = 0 And Not mO.buy = 1 And _
                        StrComp(mO.inputBy, AutoTradeID) = 0 And StrComp(mO.accountNo, TradingAcct) = 0 _
                    Then
                        mTS.outAsk = mTS.outAsk + mO.orderQuantity
                    End If
                Next
                ' Offsets are applied after all three collections, in the same order as the
                ' selected-symbol calculation above.
                mTS.doneBid = mTS.doneBid + mTS.doneBidOffset
                mTS.doneAsk = mTS.doneAsk + mTS.doneAskOffset

                REM ===================Enter Long Alert condition=========================================================
                hwin = 0 : pWinText = Nothing
                pWinText = mTS.symbol & " Enter Long Alert"
                ' FindWindow with a Nothing class name matches a top-level window whose title is
                ' exactly the symbol followed by " Enter Long Alert"; a result of zero means no
                ' such window exists now.
                hwin = FindWindow(Nothing, pWinText)
                If Not hwin = 0 Then
                    Call writeLog(Now & ": " & mTS.symbol & " Enter Long Alert")
                    If isWritePublicDataLog Then
                        ' Logs the totals and limits the check below will use, so a rejected or
                        ' accepted alert can be traced from the log.
                        Call writeLog("Done ask: " & mTS.doneAsk & ", Done bid: " & mTS.doneBid & ", Out ask: " & mTS.outAsk & ", Out bid: " & mTS.outBid & ", limitation: " & mTS.PLimit & ", BQ: " & mTS.BQ & ", maxDoneBid: " & mTS.maxDoneBid & ", maxOutBid: " & mTS.maxOutBid & ", Antenna_LastTradePopUP_ID: " & Antenna_LastTradePopUP_ID & ", hwin: " & hwin)
                    End If
                    ' The owning process id is read before WM_CLOSE is sent, while the handle
                    ' still refers to the alert window.
                    GetWindowThreadProcessId(hwin, pid)
                    ' If that process has already exited, GetProcessById raises an error and the
                    ' rest of the tick is abandoned through ErrorHandler.
                    p_temp = System.Diagnostics.Process.GetProcessById(pid)
                    ' The alert is closed whether or not the checks below pass, so an alert from
                    ' another process or one already handled is still dismissed.
                    SendMessage(hwin, WM_CLOSE, 0, 0)
                    ' ProcessName is upper-cased before the case-sensitive StrComp, so
                    ' SignalProcessName must be held in upper case to match; AllSignalMode accepts
                    ' any process. isPopUpExist rejects a handle already stored by AddPopUpID.
                    ' VB's And evaluates both sides in every case.
                    If (StrComp(p_temp.ProcessName.ToUpper, SignalProcessName) = 0 Or AllSignalMode = True) And Not isPopUpExist(hwin) Then
                        ' The handle is recorded before the limit check and before any order, so
                        ' even a rejected or failed attempt will not be retried for the same
                        ' window.
                        Antenna_LastTradePopUP_ID = hwin
                        AddPopUpID(hwin)
                        '===============Check condition===============
                        If mTS.doneBid + mTS.outBid + mTS.BQ <= mTS.maxDoneBid And _
                        mTS.outBid + mTS.BQ <= mTS.maxOutBid And _
                        mTS.doneBid + mTS.BQ + mTS.outBid - mTS.doneAsk - mTS.outAsk <= mTS.PLimit Then
                            ' Reached only if three limits hold after adding BQ: done plus
                            ' outstanding bids up to maxDoneBid, outstanding bids up to maxOutBid,
                            ' and bids minus asks up to PLimit. With doneBid 2, outBid 1, BQ 1,
                            ' doneAsk 1 and outAsk 0, the three values are 4, 2 and 3, so
                            ' maxDoneBid 5, maxOutBid 3 and PLimit 3 all pass.
                            If mTS.CCTEnabled Then
                                ' A positive Countdown hands the choice to a confirmation form
                                ' built by CreateFrmCCT on a pool thread, so this tick continues
                                ' without waiting. A zero Countdown places the order here. A
                                ' negative Countdown matches neither branch, and the alert is
                                ' dropped after its handle was recorded.
                                If mTS.Countdown > 0 Then 'Show the control
                                    ' The parameter carries its own copy of the Integer handle,
                                    ' since the shared hwin field is overwritten by the next alert
                                    ' section while the pool thread may still be starting.
                                    param = New clsParameter()
                                    param.TradeST = mTS
                                    param.buy = 1
                                    param.hwin = hwin
                                    param.qty = mTS.BQ
                                    ThreadPool.QueueUserWorkItem(AddressOf CreateFrmCCT, param)

                                ElseIf mTS.Countdown = 0 Then 'place order
                                    ' With AutoAct off, the price is still worked out and written
                                    ' to the trade log as Fake, but nothing is sent.
                                    If mTS.AutoAct Then
                                        ' The month code is the second-to-last character of the
                                        ' symbol; for a five-character symbol Mid(symbol, 4, 1)
                                        ' takes the fourth. The returned index is raised by one,
                                        ' so an index of 0 becomes month 1. A symbol under two
                                        ' characters gives Mid a start below 1, which raises an
                                        ' error.
                                        pWinText = Mid(mTS.symbol, Len(mTS.symbol) - 1, 1)
                                        selfMonth = cContractInformation.getFuturesMonthIndexFromCode(pWinText) + 1
                                        ' Strings.Right is written in full because, inside a Form,
                                        ' a bare Right refers to the form's Right property; the
                                        ' last character is the year code.
                                        pWinText = Strings.Right(mTS.symbol, 1)
                                        selfYear = cContractInformation.getYearFromCode(pWinText)
                                        ' Only AECode is read from this account; if getAccount
                                        ' returns Nothing, reading it raises an error that ends
                                        ' the tick.
                                        selfAcct = cAccountInformation.getAccount(1, TradingAcct)
                                        ' selA picks one of A1 to A5, and BAdj is added to it. A
                                        ' selA outside 1 to 5 matches no Case, and pFrom keeps
                                        ' whatever value an earlier alert in this tick left, or 0.
                                        Select Case mTS.selA
                                            Case 1
                                                pFrom = mTS.A1 + mTS.BAdj
                                            Case 2
                                                pFrom = mTS.A2 + mTS.BAdj
                                            Case 3
                                                pFrom = mTS.A3 + mTS.BAdj
                                            Case 4
                                                pFrom = mTS.A4 + mTS.BAdj
                                            Case 5
                                                pFrom = mTS.A5 + mTS.BAdj
                                        End Select

                                        ' TestingMode only writes a Fake line to the trade log and
                                        ' makes no web call.
                                        If TestingMode Then
                                            writeTradeLog(Now & ": " & UCase(TradingAcct), mTS.symbol & "   " & pFrom & "   B   " & mTS.BQ & "   Fake   PopUP ID : " & hwin)
                                        Else
                                            ' The buy is sent with 1 in both side-flag positions
                                            ' and BQ as the quantity. The same argument list is
                                            ' repeated in InsertJustSentCollection so the pending
                                            ' entry mirrors what was sent.
                                            orderID = webConn.InputOrder(UCase(TradingAcct), mTS.symbol, selfMonth, selfYear, "HKFE_F", 1, pFrom, mTS.BQ, selfAcct.AECode, 1, FATSloginID & "~Meta", 1, FATSPwd, OURLIMITORDER, createUniqueKey, "NC")
                                            ' Only a positive order id goes into
                                            ' JustSentCollection, where later ticks count it as
                                            ' outstanding until it is confirmed. The trade log
                                            ' line below is written in every case, so a failed
                                            ' send still appears there with its returned id.
                                            If orderID > 0 Then InsertJustSentCollection(orderID, UCase(TradingAcct), mTS.symbol, selfMonth, selfYear, "HKFE_F", 1, pFrom, mTS.BQ, selfAcct.AECode, 1, FATSloginID & "~Meta", 1, FATSPwd, OURLIMITORDER, createUniqueKey, "NC")
                                            writeTradeLog(Now & ": " & UCase(TradingAcct), mTS.symbol & "   " & pFrom & "   B   " & mTS.BQ & " " & orderID & "   PopUP ID : " & hwin)
                                        End If
                                    Else
                                        ' Computes the same price as the AutoAct path purely for
                                        ' the Fake log line below.
                                        Select Case mTS.selA
                                            Case 1
                                                pFrom = mTS.A1 + mTS.BAdj
                                            Case 2
                                                pFrom = mTS.A2 + mTS.BAdj
                                            Case 3
                                                pFrom = mTS.A3 + mTS.BAdj
                                            Case 4
                                                pFrom = mTS.A4 + mTS.BAdj
                                            Case 5
                                                pFrom = mTS.A5 + mTS.BAdj
                                        End Select
                                        writeTradeLog(Now & ": " & UCase(TradingAcct), mTS.symbol & "   " & pFrom & "   B   " & mTS.BQ & "   Fake   PopUP ID : " & hwin)
                                    End If
                                End If
                            Else
                                ' Without CCTEnabled the order is sent at once, using the same
                                ' month, year, account and price steps as the Countdown-zero path.
                                pWinText = Mid(mTS.symbol, Len(mTS.symbol) - 1, 1)
                                selfMonth = cContractInformation.getFuturesMonthIndexFromCode(pWinText) + 1
                                pWinText = Strings.Right(mTS.symbol, 1)
                                selfYear = cContractInformation.getYearFromCode(pWinText)
                                selfAcct = cAccountInformation.getAccount(1, TradingAcct)
                                Select Case mTS.selA
                                    Case 1
                                        pFrom = mTS.A1 + mTS.BAdj
                                    Case 2
                                        pFrom = mTS.A2 + mTS.BAdj
                                    Case 3
                                        pFrom = mTS.A3 + mTS.BAdj
                                    Case 4
                                        pFrom = mTS.A4 + mTS.BAdj
                                    Case 5
                                        pFrom = mTS.A5 + mTS.BAdj
                                End Select

                                If TestingMode Then
                                    writeTradeLog(Now & ": " & UCase(TradingAcct), mTS.symbol & "   " & pFrom & "   B   " & mTS.BQ & "   Fake   PopUP ID : " & hwin)
                                Else
                                    orderID = webConn.InputOrder(UCase(TradingAcct), mTS.symbol, selfMonth, selfYear, "HKFE_F", 1, pFrom, mTS.BQ, selfAcct.AECode, 1, FATSloginID & "~Meta", 1, FATSPwd, OURLIMITORDER, createUniqueKey, "NC")
                                    If orderID > 0 Then InsertJustSentCollection(orderID, UCase(TradingAcct), mTS.symbol, selfMonth, selfYear, "HKFE_F", 1, pFrom, mTS.BQ, selfAcct.AECode, 1, FATSloginID & "~Meta", 1, FATSPwd, OURLIMITORDER, createUniqueKey, "NC")
                                    writeTradeLog(Now & ": " & UCase(TradingAcct), mTS.symbol & "   " & pFrom & "   B   " & mTS.BQ & " " & orderID & "   PopUP ID : " & hwin)
                                End If
                            End If
                        Else
                            ' Logged when any of the three limits fails; the alert has already
                            ' been closed and recorded, so it is not retried.
                            Call writeLog("Condition Fail")
                        End If
                    Else
                        ' Logged when the window belongs to another process outside AllSignalMode,
                        ' or when its handle was already recorded.
                        Call writeLog("Compare Process Name Or Same Popup")
                    End If
                End If
                REM ======================================================================================================================

                REM =================Exit Short Alert=====================================================================
                hwin = 0 : pWinText = Nothing
                pWinText = mTS.symbol & " Exit Short Alert"
                ' Same find, close and de-duplication steps as Enter Long, for the title made of
                ' the symbol and " Exit Short Alert".
                hwin = FindWindow(Nothing, pWinText)
                If Not hwin = 0 Then
                    Call writeLog(Now & ": " & mTS.symbol & " Exit Short Alert")
                    If isWritePublicDataLog Then
                        Call writeLog("Done ask: " & mTS.doneAsk & ", Done bid: " & mTS.doneBid & ", Out ask: " & mTS.outAsk & ", Out bid: " & mTS.outBid & ", limitation: " & mTS.PLimit & ", AQ: " & mTS.AQ & ", maxDoneAsk: " & mTS.maxDoneAsk & ", maxOutAsk: " & mTS.maxOutAsk & ", Antenna_LastTradePopUP_ID: " & Antenna_LastTradePopUP_ID & ", hwin: " & hwin)
                    End If
                    GetWindowThreadProcessId(hwin, pid)
                    p_temp = System.Diagnostics.Process.GetProcessById(pid)
                    SendMessage(hwin, WM_CLOSE, 0, 0)
                    If (StrComp(p_temp.ProcessName.ToUpper, SignalProcessName) = 0 Or AllSignalMode = True) And Not isPopUpExist(hwin) Then
                        Antenna_LastTradePopUP_ID = hwin
                        ' No max or PLimit check follows for this alert; only the filled totals
                        ' decide whether and how much to buy back.
                        AddPopUpID(hwin)
                        '===============Check condition===============
                        If mTS.doneBid < mTS.doneAsk Then
                            ' Buys back the filled short surplus; with doneAsk 3 and doneBid 1 the
                            ' size is 2. Outstanding and just-sent orders are not subtracted, and
                            ' equal or larger doneBid logs Condition Fail.
                            lQty = mTS.doneAsk - mTS.doneBid
                            If mTS.CCTEnabled Then
                                If mTS.Countdown > 0 Then 'Show the control
                                    ' Unlike Enter Long, the confirmation form is shown modally on
                                    ' the timer thread. This tick waits until the form closes, and
                                    ' through tmrTradeOccupied every later tick waits as well.
                                    fCCT = New frmCCT
                                    fCCT.TradeStatus = mTS
                                    fCCT.OrderBuy = 1
                                    fCCT.hwin = hwin
                                    fCCT.Qty = lQty
                                    fCCT.ShowDialog()
                                ElseIf mTS.Countdown = 0 Then 'place order
                                    If mTS.AutoAct Then

                                        pWinText = Mid(mTS.symbol, Len(mTS.symbol) - 1, 1)
                                        selfMonth = cContractInformation.getFuturesMonthIndexFromCode(pWinText) + 1
                                        pWinText = Strings.Right(mTS.symbol, 1)
                                        selfYear = cContractInformation.getYearFromCode(pWinText)
                                        selfAcct = cAccountInformation.getAccount(1, TradingAcct)
                                        Select Case mTS.selA
                                            Case 1
                                                pFrom = mTS.A1 + mTS.BAdj
                                            Case 2
                                                pFrom = mTS.A2 + mTS.BAdj
                                            Case 3
                                                pFrom = mTS.A3 + mTS.BAdj
                                            Case 4
                                                pFrom = mTS.A4 + mTS.BAdj
                                            Case 5
                                                pFrom = mTS.A5 + mTS.BAdj
                                        End Select
                                        If TestingMode Then
                                            writeTradeLog(Now & ": " & UCase(TradingAcct), mTS.symbol & "   " & pFrom & "   B   " & lQty & "   Fake   PopUP ID : " & hwin)
                                        Else
                                            ' The buy is sized by lQty instead of BQ, but priced
                                            ' from selA and BAdj and flagged 1 exactly like Enter
                                            ' Long.
                                            orderID = webConn.InputOrder(UCase(TradingAcct), mTS.symbol, selfMonth, selfYear, "HKFE_F", 1, pFrom, lQty, selfAcct.AECode, 1, FATSloginID & "~Meta", 1, FATSPwd, OURLIMITORDER, createUniqueKey, "NC")
                                            If orderID > 0 Then InsertJustSentCollection(orderID, UCase(TradingAcct), mTS.symbol, selfMonth, selfYear, "HKFE_F", 1, pFrom, lQty, selfAcct.AECode, 1, FATSloginID & "~Meta", 1, FATSPwd, OURLIMITORDER, createUniqueKey, "NC")
                                            writeTradeLog(Now & ": " & UCase(TradingAcct), mTS.symbol & "   " & pFrom & "   B   " & lQty & " " & orderID & "   PopUP ID : " & hwin)
                                        End If
                                    Else
                                        Select Case mTS.selA
                                            Case 1
                                                pFrom = mTS.A1 + mTS.BAdj
                                            Case 2
                                                pFrom = mTS.A2 + mTS.BAdj
                                            Case 3
                                                pFrom = mTS.A3 + mTS.BAdj
                                            Case 4
                                                pFrom = mTS.A4 + mTS.BAdj
                                            Case 5
                                                pFrom = mTS.A5 + mTS.BAdj
                                        End Select
                                        writeTradeLog(Now & ": " & UCase(TradingAcct), mTS.symbol & "   " & pFrom & "   B   " & lQty & "   Fake   PopUP ID : " & hwin)
                                    End If
                                End If
                            Else
                                pWinText = Mid(mTS.symbol, Len(mTS.symbol) - 1, 1)
                                selfMonth = cContractInformation.getFuturesMonthIndexFromCode(pWinText) + 1
                                pWinText = Strings.Right(mTS.symbol, 1)
                                selfYear = cContractInformation.getYearFromCode(pWinText)
                                selfAcct = cAccountInformation.getAccount(1, TradingAcct)
                                Select Case mTS.selA
                                    Case 1
                                        pFrom = mTS.A1 + mTS.BAdj
                                    Case 2
                                        pFrom = mTS.A2 + mTS.BAdj
                                    Case 3
                                        pFrom = mTS.A3 + mTS.BAdj
                                    Case 4
                                        pFrom = mTS.A4 + mTS.BAdj
                                    Case 5
                                        pFrom = mTS.A5 + mTS.BAdj
                                End Select

                                If TestingMode Then
                                    writeTradeLog(Now & ": " & UCase(TradingAcct), mTS.symbol & "   " & pFrom & "   B   " & lQty & "   Fake   PopUP ID : " & hwin)
                                Else
                                    orderID = webConn.InputOrder(UCase(TradingAcct), mTS.symbol, selfMonth, selfYear, "HKFE_F", 1, pFrom, lQty, selfAcct.AECode, 1, FATSloginID & "~Meta", 1, FATSPwd, OURLIMITORDER, createUniqueKey, "NC")
                                    If orderID > 0 Then InsertJustSentCollection(orderID, UCase(TradingAcct), mTS.symbol, selfMonth, selfYear, "HKFE_F", 1, pFrom, lQty, selfAcct.AECode, 1, FATSloginID & "~Meta", 1, FATSPwd, OURLIMITORDER, createUniqueKey, "NC")
                                    writeTradeLog(Now & ": " & UCase(TradingAcct), mTS.symbol & "   " & pFrom & "   B   " & lQty & " " & orderID & "   PopUP ID : " & hwin)
                                End If
                            End If
                        Else
                            ' Logged when doneBid is not below doneAsk, so there is no filled
                            ' short surplus to buy back.
                            Call writeLog("Condition Fail")
                        End If
                    Else
                        Call writeLog("Compare Process Name Or Same Popup")
                    End If
                End If
                REM =======================================================================================================================================
                REM ===================Enter Short Alert condition=========================================================
                hwin = 0 : pWinText = Nothing
                pWinText = mTS.symbol & " Enter Short Alert"
                ' Same find, close and de-duplication steps, for the title made of the symbol and
                ' " Enter Short Alert".
                hwin = FindWindow(Nothing, pWinText)
                If Not hwin = 0 Then
                    Call writeLog(Now & ": " & mTS.symbol & " Enter Short Alert")
                    If isWritePublicDataLog Then
                        Call writeLog("Done ask: " & mTS.doneAsk & ", Done bid: " & mTS.doneBid & ", Out ask: " & mTS.outAsk & ", Out bid: " & mTS.outBid & ", limitation: " & mTS.PLimit & ", AQ: " & mTS.AQ & ", maxDoneAsk: " & mTS.maxDoneAsk & ", maxOutAsk: " & mTS.maxOutAsk & ", Antenna_LastTradePopUP_ID: " & Antenna_LastTradePopUP_ID & ", hwin: " & hwin)
                    End If
                    GetWindowThreadProcessId(hwin, pid)
                    p_temp = System.Diagnostics.Process.GetProcessById(pid)
                    SendMessage(hwin, WM_CLOSE, 0, 0)
                    If (StrComp(p_temp.ProcessName.ToUpper, SignalProcessName) = 0 Or AllSignalMode = True) And Not isPopUpExist(hwin) Then
                        Antenna_LastTradePopUP_ID = hwin
                        AddPopUpID(hwin)
                        '===============Check condition===============
                        If mTS.doneAsk + mTS.outAsk + mTS.AQ <= mTS.maxDoneAsk And _
                        mTS.outAsk + mTS.AQ <= mTS.maxOutAsk And _
                        mTS.doneAsk + mTS.AQ + mTS.outAsk - mTS.doneBid - mTS.outBid <= mTS.PLimit Then
                            ' Reached only if the mirror of the Enter Long limits holds with AQ on
                            ' the ask side: done plus outstanding asks against maxDoneAsk,
                            ' outstanding asks against maxOutAsk, and asks minus bids against
                            ' PLimit. With doneAsk 0, outAsk 2, AQ 1, doneBid 1 and outBid 0, the
                            ' net is 2.
                            If mTS.CCTEnabled Then
                                If mTS.Countdown > 0 Then 'Show the control
                                    ' OrderBuy 0 marks the sell side for the form, which is again
                                    ' shown modally on the timer thread.
                                    fCCT = New frmCCT
                                    fCCT.TradeStatus = mTS
                                    fCCT.OrderBuy = 0
                                    fCCT.hwin = hwin
                                    fCCT.Qty = mTS.AQ
                                    fCCT.ShowDialog()
                                ElseIf mTS.Countdown = 0 Then 'place order
                                    If mTS.AutoAct Then
                                        pWinText = Mid(mTS.symbol, Len(mTS.symbol) - 1, 1)
                                        selfMonth = cContractInformation.getFuturesMonthIndexFromCode(pWinText) + 1
                                        pWinText = Strings.Right(mTS.symbol, 1)
                                        selfYear = cContractInformation.getYearFromCode(pWinText)
                                        selfAcct = cAccountInformation.getAccount(1, TradingAcct)
                                        ' Sell prices come from selB choosing one of B1 to B5,
                                        ' plus AAdj. An out-of-range selB leaves pFrom unchanged,
                                        ' as with selA.
                                        Select Case mTS.selB
                                            Case 1
                                                pFrom = mTS.B1 + mTS.AAdj
                                            Case 2
                                                pFrom = mTS.B2 + mTS.AAdj
                                            Case 3
                                                pFrom = mTS.B3 + mTS.AAdj
                                            Case 4
                                                pFrom = mTS.B4 + mTS.AAdj
                                            Case 5
                                                pFrom = mTS.B5 + mTS.AAdj
                                        End Select

                                        If TestingMode Then
                                            writeTradeLog(Now & ": " & UCase(TradingAcct), mTS.symbol & "   " & pFrom & "   A   " & mTS.AQ & "   Fake   PopUP ID : " & hwin)
                                        Else
                                            ' The sell is sent with 0 in both side-flag positions
                                            ' and AQ as the quantity; the log marks it with "A".
                                            orderID = webConn.InputOrder(UCase(TradingAcct), mTS.symbol, selfMonth, selfYear, "HKFE_F", 0, pFrom, mTS.AQ, selfAcct.AECode, 1, FATSloginID & "~Meta", 0, FATSPwd, OURLIMITORDER, createUniqueKey, "NC")
                                            If orderID > 0 Then InsertJustSentCollection(orderID, UCase(TradingAcct), mTS.symbol, selfMonth, selfYear, "HKFE_F", 0, pFrom, mTS.AQ, selfAcct.AECode, 1, FATSloginID & "~Meta", 0, FATSPwd, OURLIMITORDER, createUniqueKey, "NC")
                                            writeTradeLog(Now & ": " & UCase(TradingAcct), mTS.symbol & "   " & pFrom & "   A   " & mTS.AQ & " " & orderID & "   PopUP ID : " & hwin)
                                        End If
                                    Else
                                        Select Case mTS.selB
                                            Case 1
                                                pFrom = mTS.B1 + mTS.AAdj
                                            Case 2
                                                pFrom = mTS.B2 + mTS.AAdj
                                            Case 3
                                                pFrom = mTS.B3 + mTS.AAdj
                                            Case 4
                                                pFrom = mTS.B4 + mTS.AAdj
                                            Case 5
                                                pFrom = mTS.B5 + mTS.AAdj
                                        End Select

                                        writeTradeLog(Now & ": " & UCase(TradingAcct), mTS.symbol & "   " & pFrom & "   A   " & mTS.AQ & "   Fake   PopUP ID : " & hwin)
                                    End If
                                End If
                            Else
                                pWinText = Mid(mTS.symbol, Len(mTS.symbol) - 1, 1)
                                selfMonth = cContractInformation.getFuturesMonthIndexFromCode(pWinText) + 1
                                pWinText = Strings.Right(mTS.symbol, 1)
                                selfYear = cContractInformation.getYearFromCode(pWinText)
                                selfAcct = cAccountInformation.getAccount(1, TradingAcct)
                                Select Case mTS.selB
                                    Case 1
                                        pFrom = mTS.B1 + mTS.AAdj
                                    Case 2
                                        pFrom = mTS.B2 + mTS.AAdj
                                    Case 3
                                        pFrom = mTS.B3 + mTS.AAdj
                                    Case 4
                                        pFrom = mTS.B4 + mTS.AAdj
                                    Case 5
                                        pFrom = mTS.B5 + mTS.AAdj
                                End Select

                                If TestingMode Then
                                    writeTradeLog(Now & ": " & UCase(TradingAcct), mTS.symbol & "   " & pFrom & "   A   " & mTS.AQ & "   Fake   PopUP ID : " & hwin)
                                Else
                                    orderID = webConn.InputOrder(UCase(TradingAcct), mTS.symbol, selfMonth, selfYear, "HKFE_F", 0, pFrom, mTS.AQ, selfAcct.AECode, 1, FATSloginID & "~Meta", 0, FATSPwd, OURLIMITORDER, createUniqueKey, "NC")
                                    If orderID > 0 Then InsertJustSentCollection(orderID, UCase(TradingAcct), mTS.symbol, selfMonth, selfYear, "HKFE_F", 0, pFrom, mTS.AQ, selfAcct.AECode, 1, FATSloginID & "~Meta", 0, FATSPwd, OURLIMITORDER, createUniqueKey, "NC")
                                    writeTradeLog(Now & ": " & UCase(TradingAcct), mTS.symbol & "   " & pFrom & "   A   " & mTS.AQ & " " & orderID & "   PopUP ID : " & hwin)
                                End If

                            End If
                        Else
                            ' Logged when any of the three ask-side limits fails; the closed alert
                            ' is not retried.
                            Call writeLog("Condition Fail")
                        End If
                    Else
                        Call writeLog("Compare Process Name Or Same Popup")
                    End If
                End If
                REM ===================Exit Long Alert condition=========================================================
                hwin = 0 : pWinText = Nothing
                pWinText = mTS.symbol & " Exit Long Alert"
                ' Same find, close and de-duplication steps, for the title made of the symbol and
                ' " Exit Long Alert".
                hwin = FindWindow(Nothing, pWinText)
                If Not hwin = 0 Then
                    Call writeLog(Now & ": " & mTS.symbol & " Exit Long Alert")
                    If isWritePublicDataLog Then
                        Call writeLog("Done ask: " & mTS.doneAsk & ", Done bid: " & mTS.doneBid & ", Out ask: " & mTS.outAsk & ", Out bid: " & mTS.outBid & ", limitation: " & mTS.PLimit & ", BQ: " & mTS.BQ & ", maxDoneBid: " & mTS.maxDoneBid & ", maxOutBid: " & mTS.maxOutBid & ", Antenna_LastTradePopUP_ID: " & Antenna_LastTradePopUP_ID & ", hwin: " & hwin)
                    End If
                    GetWindowThreadProcessId(hwin, pid)
                    p_temp = System.Diagnostics.Process.GetProcessById(pid)
                    SendMessage(hwin, WM_CLOSE, 0, 0)
                    If (StrComp(p_temp.ProcessName.ToUpper, SignalProcessName) = 0 Or AllSignalMode = True) And Not isPopUpExist(hwin) Then
                        Antenna_LastTradePopUP_ID = hwin
                        AddPopUpID(hwin)
                        ' Sells off the filled long surplus; with doneBid 4 and doneAsk 1 the size
                        ' is 3. Outstanding orders are not taken into account, and no max or
                        ' PLimit check applies.
                        If mTS.doneBid > mTS.doneAsk Then
                            lQty = mTS.doneBid - mTS.doneAsk
                            If mTS.CCTEnabled Then
                                If mTS.Countdown > 0 Then 'Show the control
                                    ' The sell-side confirmation form is modal here too, holding
                                    ' the timer thread until it closes.
                                    fCCT = New frmCCT
                                    fCCT.TradeStatus = mTS
                                    fCCT.OrderBuy = 0
                                    fCCT.hwin = hwin
                                    fCCT.Qty = lQty
                                    fCCT.ShowDialog()

                                ElseIf mTS.Countdown = 0 Then 'place order
                                    If mTS.AutoAct Then
                                        pWinText = Mid(mTS.symbol, Len(mTS.symbol) - 1, 1)
                                        selfMonth = cContractInformation.getFuturesMonthIndexFromCode(pWinText) + 1
                                        pWinText = Strings.Right(mTS.symbol, 1)
                                        selfYear = cContractInformation.getYearFromCode(pWinText)
                                        selfAcct = cAccountInformation.getAccount(1, TradingAcct)
                                        Select Case mTS.selB
                                            Case 1
                                                pFrom = mTS.B1 + mTS.AAdj
                                            Case 2
                                                pFrom = mTS.B2 + mTS.AAdj
                                            Case 3
                                                pFrom = mTS.B3 + mTS.AAdj
                                            Case 4
                                                pFrom = mTS.B4 + mTS.AAdj
                                            Case 5
                                                pFrom = mTS.B5 + mTS.AAdj
                                        End Select
                                        If TestingMode Then
                                            writeTradeLog(Now & ": " & UCase(TradingAcct), mTS.symbol & "   " & pFrom & "   A   " & lQty & "   Fake   PopUP ID : " & hwin)
                                        Else
                                            ' The sell is sized by lQty, flagged 0 and priced from
                                            ' selB and AAdj, as in Enter Short.
                                            orderID = webConn.InputOrder(UCase(TradingAcct), mTS.symbol, selfMonth, selfYear, "HKFE_F", 0, pFrom, lQty, selfAcct.AECode, 1, FATSloginID & "~Meta", 0, FATSPwd, OURLIMITORDER, createUniqueKey, "NC")
                                            If orderID > 0 Then InsertJustSentCollection(orderID, UCase(TradingAcct), mTS.symbol, selfMonth, selfYear, "HKFE_F", 0, pFrom, lQty, selfAcct.AECode, 1, FATSloginID & "~Meta", 0, FATSPwd, OURLIMITORDER, createUniqueKey, "NC")
                                            writeTradeLog(Now & ": " & UCase(TradingAcct), mTS.symbol & "   " & pFrom & "   A   " & lQty & " " & orderID & "   PopUP ID : " & hwin)
                                        End If
                                    Else
                                        Select Case mTS.selB
                                            Case 1
                                                pFrom = mTS.B1 + mTS.AAdj
                                            Case 2
                                                pFrom = mTS.B2 + mTS.AAdj
                                            Case 3
                                                pFrom = mTS.B3 + mTS.AAdj
                                            Case 4
                                                pFrom = mTS.B4 + mTS.AAdj
                                            Case 5
                                                pFrom = mTS.B5 + mTS.AAdj
                                        End Select
                                        writeTradeLog(Now & ": " & UCase(TradingAcct), mTS.symbol & "   " & pFrom & "   A   " & lQty & "   Fake   PopUP ID : " & hwin)
                                    End If
                                End If
                            Else
                                pWinText = Mid(mTS.symbol, Len(mTS.symbol) - 1, 1)
                                selfMonth = cContractInformation.getFuturesMonthIndexFromCode(pWinText) + 1
                                pWinText = Strings.Right(mTS.symbol, 1)
                                selfYear = cContractInformation.getYearFromCode(pWinText)
                                selfAcct = cAccountInformation.getAccount(1, TradingAcct)
                                Select Case mTS.selB
                                    Case 1
                                        pFrom = mTS.B1 + mTS.AAdj
                                    Case 2
                                        pFrom = mTS.B2 + mTS.AAdj
                                    Case 3
                                        pFrom = mTS.B3 + mTS.AAdj
                                    Case 4
                                        pFrom = mTS.B4 + mTS.AAdj
                                    Case 5
                                        pFrom = mTS.B5 + mTS.AAdj
                                End Select
                                If TestingMode Then
                                    writeTradeLog(Now & ": " & UCase(TradingAcct), mTS.symbol & "   " & pFrom & "   A   " & lQty & "   Fake   PopUP ID : " & hwin)
                                Else
                                    orderID = webConn.InputOrder(UCase(TradingAcct), mTS.symbol, selfMonth, selfYear, "HKFE_F", 0, pFrom, lQty, selfAcct.AECode, 1, FATSloginID & "~Meta", 0, FATSPwd, OURLIMITORDER, createUniqueKey, "NC")
                                    If orderID > 0 Then InsertJustSentCollection(orderID, UCase(TradingAcct), mTS.symbol, selfMonth, selfYear, "HKFE_F", 0, pFrom, lQty, selfAcct.AECode, 1, FATSloginID & "~Meta", 0, FATSPwd, OURLIMITORDER, createUniqueKey, "NC")
                                    writeTradeLog(Now & ": " & UCase(TradingAcct), mTS.symbol & "   " & pFrom & "   A   " & lQty & " " & orderID & "   PopUP ID : " & hwin)
                                End If
                            End If
                        Else
                            ' Logged when doneBid does not exceed doneAsk, so there is no filled
                            ' long surplus to sell.
                            Call writeLog("Condition Fail")
                        End If
                    Else
                        Call writeLog("Compare Process Name Or Same Popup")
                    End If
                End If

' Target of the GoTo for statuses that are not trading, so they skip both the recalculation and
' all four alert checks.
skipCal:
            Next
        End If

        ' Normal end of a tick; clearing the flag lets the next Elapsed event do its work.
        tmrTradeOccupied = False
        Exit Sub
ErrorHandler:
        ' Reset before logging, so the guard is released even though the tick stopped partway;
        ' orders already sent earlier in the tick are not undone.
        tmrTradeOccupied = False
        Call writeLog(Now & " fAntenna.tmrTrade_Elapsed error: " & Err.Description)
    End Sub

#End Region


End Class
