' Runs an endless polling loop that recomputes each trading symbol's outstanding and filled buy
' and sell quantities from the order collections, then searches for four alert windows per symbol
' by title: Enter Long, Exit Short, Enter Short and Exit Long. A window that is found is sent
' message 16. If its owning process name matches and isPopUpExist does not already know its
' handle, the handle is recorded and the alert is judged. Entry alerts must pass per-side caps and
' a net position limit, while exit alerts size the order from the net filled position. Depending
' on the symbol's settings, the order is passed to CreateFrmCCT on the thread pool, sent through
' modWebService.webConn.InputOrder and stored with InsertJustSentCollection, or only written to
' the trade log. The tmrTradeOccupied flag and the L0 handler let the loop go on after a failed
' pass, except when the thread is aborted.
Option Explicit On

Imports System.Threading
Imports System.Runtime.InteropServices
Imports PMPmanager.SharedConstant
Imports PMPmanager.SharedModule
Imports PMPmanager.WebService

Partial Public Class frmAntenna
    Inherits System.Windows.Forms.Form

#Region " SendKey "

    ''' <summary>
    ''' Never returns on its own. The While True loop ends only through Exit Sub when the handler
    ''' sees a ThreadAbortException, so any thread that calls this method is held by it. Each pass
    ''' recounts the quantities, scans for alerts, and then sleeps half a second at L1.
    ''' </summary>
    Public Sub CapturePopUp()
        ' Written and logged only by the branches where AutoAct is off. It is never sent as an
        ' order.
        Dim fakeOrderPrice As Integer
        While True
            ' Armed at the top of every pass, so it covers everything up to L1, including the web
            ' service call, the process lookup and the string slicing of the symbol.
            On Error GoTo L0
            ' If the flag is already set, the pass skips straight to the sleep. L1 clears the flag
            ' after sleeping, so the skip lasts one half-second wait.
            If tmrTradeOccupied Then
                GoTo L1
            End If
            ' Held for the whole pass. Every way out of a pass, whether normal, early or through
            ' the handler, reaches L1, which clears it.
            tmrTradeOccupied = True
            ' 2008-09-18 End

            If FATSLogOn = True Then
                ' 2008-09-18
                If Not AcctIsTradable Or FatsWsTimeout = True Then       ' 2007-05-14
                    ' Runs when the account is not tradable or the web service has timed out. It
                    ' calls DelAllOrder and ChangeButtonColor, clears the status bar, and switches
                    ' off isTrading for every symbol, so the symbol scan below has nothing to act
                    ' on until isTrading is set again elsewhere.
                    Dim ts As cTradingStatus
                    DelAllOrder()                                           ' 2007-01-24
                    ChangeButtonColor()

                    ' 2008-09-18 Start
                    updateSB(Nothing, False)

                    ' Clearing isTrading on every entry in TradeColl also holds for later passes,
                    ' not just this one, because nothing in this method sets it back.
                    For Each ts In TradeColl
                        ts.isTrading = False
                    Next

                    ' Cleared here and again at L1 after the sleep.
                    tmrTradeOccupied = False
                    GoTo L1
                End If

                ' The selected symbol drives the status bar. With no symbol selected the bar is
                ' cleared; otherwise the symbol's counters are rebuilt and passed to updateSB.
                If (selTS Is Nothing) Then
                    updateSB(Nothing, False)
                Else
                    ' 2008-09-22 Start
                    selTS.outBid = 0
                    ' The counters are rebuilt from zero on every pass rather than adjusted, so an
                    ' order that leaves the collections drops out of the totals by itself.
                    selTS.outAsk = 0
                    selTS.doneBid = 0
                    selTS.doneAsk = 0
                    ' An outstanding order is split into its unfilled part and its filled part.
                    ' For example, a buy of 5 with 2 filled adds 3 to outBid and 2 to doneBid.
                    ' Only orders for this symbol, entered under AutoTradeID and on TradingAcct,
                    ' count. A buy value of 1 is the bid side and any other value is the ask side.
                    For Each itm As cOrder In cOrder.outstandingCollection
                        If StrComp(itm.contractCode, selTS.symbol) = 0 And itm.buy = 1 And StrComp(itm.inputBy, AutoTradeID) = 0 And StrComp(itm.accountNo, TradingAcct) = 0 Then      ' 2007-05-14
                            selTS.outBid += itm.orderQuantity - itm.partialQuantity
                            selTS.doneBid += itm.partialQuantity
                        End If

                        If StrComp(itm.contractCode, selTS.symbol) = 0 And itm.buy <> 1 And StrComp(itm.inputBy, AutoTradeID) = 0 And StrComp(itm.accountNo, TradingAcct) = 0 Then        ' 2007-05-14
                            selTS.outAsk += itm.orderQuantity - itm.partialQuantity
                            selTS.doneAsk += itm.partialQuantity
                        End If
                    Next

                    ' A finished order counts only its filled quantity, and only when its status
                    ' is exactly "DNOG". StrComp returns 0 on a match, and any other status is
                    ' ignored.
                    For Each itm As cOrder In cOrder.doneCollection
                        If StrComp(itm.contractCode, selTS.symbol) = 0 And itm.buy = 1 And StrComp(itm.inputBy, AutoTradeID) = 0 And StrComp(itm.accountNo, TradingAcct) = 0 And StrComp(itm.status, "DNOG") = 0 Then      ' 2007-05-14
                            selTS.doneBid += itm.partialQuantity
                        End If

                        If StrComp(itm.contractCode, selTS.symbol) = 0 And itm.buy <> 1 And StrComp(itm.inputBy, AutoTradeID) = 0 And StrComp(itm.accountNo, TradingAcct) = 0 And StrComp(itm.status, "DNOG") = 0 Then        ' 2007-05-14
                            selTS.doneAsk += itm.partialQuantity
                        End If
                    Next
                    ' The offsets are added after the collection totals. For example, a doneBid of
                    ' 4 from orders plus a doneBidOffset of -1 gives 3. Unlike the trading loop
                    ' below, JustSentCollection is not counted here, so the status bar figures
                    ' leave out orders that were sent but not yet reported back.
                    selTS.doneBid += selTS.doneBidOffset
                    selTS.doneAsk += selTS.doneAskOffset
                    ' 2008-09-22 End

                    updateSB(selTS, True)
                End If

                ' Only symbols with isTrading set are recounted and scanned. The counters are
                ' computed once per pass, so if two alerts for the same symbol appear in one pass,
                ' both are judged on the same figures, and the order placed for the first is not
                ' yet included.
                For Each ts As cTradingStatus In TradeColl
                    If ts.isTrading Then
                        ts.outBid = 0
                        ts.outAsk = 0
                        ts.doneBid = 0
                        ts.doneAsk = 0
                        ' Same counting rules as for selTS above: the unfilled part goes to the
                        ' out side and the filled part to the done side.
                        For Each itm As cOrder In cOrder.outstandingCollection
                            If StrComp(itm.contractCode, ts.symbol) = 0 And itm.buy = 1 And StrComp(itm.inputBy, AutoTradeID) = 0 And StrComp(itm.accountNo, TradingAcct) = 0 Then  ' 2007-05-14
                                ts.outBid += itm.orderQuantity - itm.partialQuantity
                                ts.doneBid += itm.partialQuantity
                            End If

                            If StrComp(itm.contractCode, ts.symbol) = 0 And itm.buy <> 1 And StrComp(itm.inputBy, AutoTradeID) = 0 And StrComp(itm.accountNo, TradingAcct) = 0 Then  ' 2007-05-14
                                ts.outAsk += itm.orderQuantity - itm.partialQuantity
                                ts.doneAsk += itm.partialQuantity
                            End If
                        Next

                        For Each itm As cOrder In cOrder.doneCollection
                            If StrComp(itm.contractCode, ts.symbol) = 0 And itm.buy = 1 And StrComp(itm.inputBy, AutoTradeID) = 0 And StrComp(itm.accountNo, TradingAcct) = 0 And StrComp(itm.status, "DNOG") = 0 Then  ' 2007-05-14
                                ts.doneBid += itm.partialQuantity
                            End If

                            If StrComp(itm.contractCode, ts.symbol) = 0 And itm.buy <> 1 And StrComp(itm.inputBy, AutoTradeID) = 0 And StrComp(itm.accountNo, TradingAcct) = 0 And StrComp(itm.status, "DNOG") = 0 Then  ' 2007-05-14
                                ts.doneAsk += itm.partialQuantity
                            End If
                        Next

                        ' A just-sent order counts in full on the out side, so an order placed on
                        ' an earlier pass already weighs against maxOutBid, maxOutAsk and PLimit
                        ' before it shows up as outstanding. For example, an outstanding buy with
                        ' 2 unfilled plus a just-sent buy of 1 gives an outBid of 3.
                        For Each itm As cOrder In cOrder.JustSentCollection
                            If StrComp(itm.contractCode, ts.symbol) = 0 And itm.buy = 1 And StrComp(itm.inputBy, AutoTradeID) = 0 And StrComp(itm.accountNo, TradingAcct) = 0 Then  ' 2007-05-14
                                ts.outBid = ts.outBid + itm.orderQuantity
                            End If

                            If StrComp(itm.contractCode, ts.symbol) = 0 And itm.buy <> 1 And StrComp(itm.inputBy, AutoTradeID) = 0 And StrComp(itm.accountNo, TradingAcct) = 0 Then  ' 2007-05-14
                                ts.outAsk = ts.outAsk + itm.orderQuantity
                            End If
                        Next

                        ' The offsets are added last, the same as for selTS.
                        ts.doneBid += ts.doneBidOffset
                        ts.doneAsk += ts.doneAskOffset


                        ' hwin, pid and p_temp are not declared in this method, so they keep their
                        ' values between alerts and passes. hwin is reset here and then
                        ' overwritten by FindWindow.
                        hwin = 0
                        ' classname is never assigned, so it goes to FindWindow as Nothing, and
                        ' the title is the only search value given.
                        Dim classname, windowname As String
                        ' Each title is the symbol followed by a fixed suffix. The four titles are
                        ' checked in this order: Enter Long, Exit Short, Enter Short, Exit Long.
                        windowname = ts.symbol + " Enter Long Alert"

                        hwin = FindWindow(classname, windowname)

                        ' A zero handle means no window with this title was found, and this alert
                        ' is skipped.
                        If hwin <> 0 Then

                            ' Logged as soon as the window is found, before any check, so the log
                            ' also shows alerts that are refused later.
                            Call modMisc.writeLog(Now & ": " & ts.symbol + " Enter Long Alert")

                            ' When isWritePublicDataLog is set, this adds a dump of the bid-side
                            ' figures that the Enter Long checks use.
                            If isWritePublicDataLog Then
                                writeLog("Done ask: " & ts.doneAsk & ", Done bid: " & ts.doneBid & ", Out ask: " & ts.outAsk & ", Out bid: " & ts.outBid & ", limitation: " & ts.PLimit & ", BQ: " & ts.BQ & ", maxDoneBid: " & ts.maxDoneBid & ", maxOutBid: " & ts.maxOutBid & ", Antenna_LastTradePopUP_ID: " & Antenna_LastTradePopUP_ID & ", hwin: " & hwin)
                            End If

                            ' The window's owning process is looked up so that its name can be
                            ' compared. If that process has ended between the two calls,
                            ' GetProcessById throws an exception and the pass ends at L0.
                            GetWindowThreadProcessId(hwin, pid)
                            p_temp = System.Diagnostics.Process.GetProcessById(pid)

                            ' Message 16 is sent before the process and duplicate checks, so every
                            ' window with a matching title receives it, whether or not an order
                            ' follows. SendMessage waits until the window has handled it.
                            SendMessage(hwin, 16, 0, 0)
                            ' Acts only when the upper-cased process name equals
                            ' SignalProcessName, or AllSignalMode is on, and isPopUpExist does not
                            ' know the handle. Because And is used rather than AndAlso,
                            ' isPopUpExist runs even when the name check fails.
                            If ((StrComp(p_temp.ProcessName.ToUpper, SignalProcessName) = 0) Or AllSignalMode = True) And Not isPopUpExist(hwin) Then

                                ' 2007-05-18 Start
                                Antenna_LastTradePopUP_ID = hwin
                                ' The handle is stored before the limit checks, so it is recorded
                                ' even when the limits below refuse the order.
                                ' Antenna_LastTradePopUP_ID holds the most recent accepted handle
                                ' and appears in the data dump.
                                AddPopUpID(hwin)
                                ' 2007-05-18 End

                                ' 2007-05-14 Start
                                If ts.doneBid + ts.outBid + ts.BQ <= ts.maxDoneBid And ts.outBid + ts.BQ <= ts.maxOutBid And (ts.doneBid + ts.BQ + ts.outBid - ts.doneAsk - ts.outAsk) <= ts.PLimit Then ' 2007-05-14
                                    ' Reached only when three limits hold. Filled plus outstanding
                                    ' plus BQ must be within maxDoneBid, outstanding plus BQ
                                    ' within maxOutBid, and the net long after this buy within
                                    ' PLimit. For example, doneBid 2, outBid 1, BQ 1, doneAsk 1
                                    ' and outAsk 0 give 4, 2 and 3. These pass with maxDoneBid 5,
                                    ' maxOutBid 3 and PLimit 3, but fail with PLimit 2.
                                    If ts.CCTEnabled Then
                                        ' With CCTEnabled set, Countdown decides what happens.
                                        ' Above zero, the decision goes to CreateFrmCCT; at zero,
                                        ' the code acts at once. A negative Countdown matches
                                        ' neither branch, and nothing is sent or logged.
                                        If ts.Countdown > 0 Then
                                            ' clsParameter carries the symbol status, side 1 for a
                                            ' buy, the popup handle and the quantity BQ.
                                            ' CreateFrmCCT runs on a thread-pool thread, and this
                                            ' loop does not wait for it.
                                            Dim par As New clsParameter
                                            par.TradeST = ts
                                            par.buy = 1
                                            par.hwin = hwin                 ' 2007-05-16
                                            par.qty = ts.BQ                 ' 2007-12-27
                                            ThreadPool.QueueUserWorkItem(AddressOf CreateFrmCCT, par)
                                        ElseIf ts.Countdown = 0 Then
                                            ' AutoAct decides whether a zero countdown sends a
                                            ' real order or only writes a Fake line to the trade
                                            ' log.
                                            If ts.AutoAct Then
                                                Dim fmth As Integer
                                                Dim fyear As Integer
                                                Dim fb As cAccountInformation
                                                Dim upOrderPrice As Integer
                                                Dim orderReference As Long

                                                Dim fmthtemp As String
                                                ' The month code is the second-to-last character of
                                                ' the symbol and the year code is the last one. With
                                                ' a symbol shorter than two characters, Mid gets a
                                                ' start below 1 and raises an error, which ends the
                                                ' pass at L0.
                                                fmthtemp = Mid(ts.symbol, Len(ts.symbol) - 1, 1)
                                                ' One is added to the index that
                                                ' getFuturesMonthIndexFromCode returns, and the
                                                ' result is sent as the month.
                                                fmth = cContractInformation.getFuturesMonthIndexFromCode(fmthtemp) + 1
                                                fmthtemp = Microsoft.VisualBasic.Right(ts.symbol, 1)
                                                fyear = cContractInformation.getYearFromCode(fmthtemp)
                                                ' The account record supplies the AECode sent with
                                                ' the order. It is looked up with 1 and TradingAcct
                                                ' on every alert.
                                                fb = cAccountInformation.getAccount(1, TradingAcct)
                                                ' selA picks one of the price levels A1 to A5, and
                                                ' BAdj is added. If the sum has a fraction, CInt
                                                ' rounds it to the nearest integer, with halves
                                                ' going to the even number: 100.5 gives 100 and
                                                ' 101.5 gives 102. If selA is outside 1 to 5, no
                                                ' case runs and upOrderPrice keeps its earlier
                                                ' value, because a Dim without an initializer is not
                                                ' reset when its block is entered again.
                                                Select Case ts.selA
                                                    Case 1
                                                        upOrderPrice = CInt(ts.A1 + ts.BAdj)
                                                    Case 2
                                                        upOrderPrice = CInt(ts.A2 + ts.BAdj)
                                                    Case 3
                                                        upOrderPrice = CInt(ts.A3 + ts.BAdj)
                                                    Case 4
                                                        upOrderPrice = CInt(ts.A4 + ts.BAdj)
                                                    Case 5
                                                        upOrderPrice = CInt(ts.A5 + ts.BAdj)
                                                End Select
                                                ' In TestingMode, the would-be order is written to
                                                ' the trade log marked Fake, and nothing is sent or
                                                ' added to JustSentCollection.
                                                If TestingMode = True Then
                                                    writeTradeLog(Now & ": " & UCase(TradingAcct), ts.symbol & "   " & upOrderPrice & "   B   " & ts.BQ & "   " & "Fake   PopUP ID : " & hwin)
                                                Else
                                                    ' Sends the order on the upper-cased trading
                                                    ' account, with side flag 1 in both flag positions,
                                                    ' BQ at upOrderPrice, OURLIMITORDER, and the login
                                                    ' ID with "~Meta" appended. The loop waits here for
                                                    ' the web service to return the reference.
                                                    orderReference = modWebService.webConn.InputOrder(UCase(TradingAcct), ts.symbol, fmth, fyear, "HKFE_F", 1, upOrderPrice, ts.BQ, fb.AECode, 1, FATSloginID & "~Meta", 1, FATSPwd, OURLIMITORDER, createUniqueKey, "NC")
                                                    ' Only a reference above zero is treated as
                                                    ' accepted, and only then is the order added to
                                                    ' JustSentCollection, where the next pass counts it
                                                    ' on the out side. A reference of zero or below is
                                                    ' only logged.
                                                    If orderReference > 0 Then                         ' 2007-05-31
                                                        InsertJustSentCollection(orderReference, UCase(TradingAcct), ts.symbol, fmth, fyear, "HKFE_F", 1, upOrderPrice, ts.BQ, fb.AECode, 1, FATSloginID & "~Meta", 1, FATSPwd, OURLIMITORDER, createUniqueKey, "NC")
                                                    End If
                                                    ' Logged whether or not the order was accepted,
                                                    ' together with the returned reference, so a refused
                                                    ' order shows the value that came back.
                                                    writeTradeLog(Now & ": " & UCase(TradingAcct), ts.symbol & "   " & upOrderPrice & "   B   " & ts.BQ & " " & orderReference & "   PopUP ID : " & hwin)
                                                End If
                                            Else
                                                ' fakeOrderPrice is declared once for the whole method. If selA
                                                ' is outside 1 to 5, this log line shows the price
                                                ' left over from an earlier alert.
                                                Select Case ts.selA
                                                    Case 1
                                                        fakeOrderPrice = CInt(ts.A1 + ts.BAdj)
                                                    Case 2
                                                        fakeOrderPrice = CInt(ts.A2 + ts.BAdj)
                                                    Case 3
                                                        fakeOrderPrice = CInt(ts.A3 + ts.BAdj)
                                                    Case 4
                                                        fakeOrderPrice = CInt(ts.A4 + ts.BAdj)
                                                    Case 5
                                                        fakeOrderPrice = CInt(ts.A5 + ts.BAdj)
                                                End Select
                                                ' Logs the chosen price and BQ marked Fake. No order
                                                ' is sent and no JustSent entry is made.
                                                writeTradeLog(Now & ": " & UCase(TradingAcct), ts.symbol & "   " & fakeOrderPrice & "   B   " & ts.BQ & "   " & "Fake   PopUP ID : " & hwin)
                                            End If
                                        End If
                                    Else
                                        ' With CCTEnabled off, the order is sent at once without
                                        ' looking at Countdown or AutoAct, in the same way as the
                                        ' AutoAct path above.
                                        Dim fmth As Integer
                                        Dim fyear As Integer
                                        Dim fb As cAccountInformation
                                        Dim upOrderPrice As Integer
                                        Dim orderReference As Long

                                        Dim fmthtemp As String
                                        fmthtemp = Mid(ts.symbol, Len(ts.symbol) - 1, 1)
                                        fmth = cContractInformation.getFuturesMonthIndexFromCode(fmthtemp) + 1
                                        fmthtemp = Microsoft.VisualBasic.Right(ts.symbol, 1)
                                        fyear = cContractInformation.getYearFromCode(fmthtemp)
                                        fb = cAccountInformation.getAccount(1, TradingAcct)
                                        Select Case ts.selA
                                            Case 1
                                                upOrderPrice = CInt(ts.A1 + ts.BAdj)
                                            Case 2
                                                upOrderPrice = CInt(ts.A2 + ts.BAdj)
                                            Case 3
                                                upOrderPrice = CInt(ts.A3 + ts.BAdj)
                                            Case 4
                                                upOrderPrice = CInt(ts.A4 + ts.BAdj)
                                            Case 5
                                                upOrderPrice = CInt(ts.A5 + ts.BAdj)
                                        End Select
                                        If TestingMode = True Then
                                            writeTradeLog(Now & ": " & UCase(TradingAcct), ts.symbol & "   " & upOrderPrice & "   B   " & ts.BQ & "   " & "Fake   PopUP ID : " & hwin)
                                        Else
                                            orderReference = modWebService.webConn.InputOrder(UCase(TradingAcct), ts.symbol, fmth, fyear, "HKFE_F", 1, upOrderPrice, ts.BQ, fb.AECode, 1, FATSloginID & "~Meta", 1, FATSPwd, OURLIMITORDER, createUniqueKey, "NC")
                                            If orderReference > 0 Then      ' 2007-05-31
                                                InsertJustSentCollection(orderReference, UCase(TradingAcct), ts.symbol, fmth, fyear, "HKFE_F", 1, upOrderPrice, ts.BQ, fb.AECode, 1, FATSloginID & "~Meta", 1, FATSPwd, OURLIMITORDER, createUniqueKey, "NC")
                                            End If
                                            writeTradeLog(Now & ": " & UCase(TradingAcct), ts.symbol & "   " & upOrderPrice & "   B   " & ts.BQ & " " & orderReference & "   PopUP ID : " & hwin)
                                        End If
                                    End If
                                    ' 2007-05-14 End
                                Else
                                    ' The three limits are tested in a single condition, so this
                                    ' message does not say which one failed.
                                    Call modMisc.writeLog("Condition Fail")
                                End If
                            Else
                                ' Reached when the process name does not match while AllSignalMode
                                ' is off, or when isPopUpExist already knows the handle.
                                Call modMisc.writeLog("Compare Process Name Or Same Popup")
                            End If
                        End If

                        '-------------------------- short

                        hwin = 0
                        ' Exit Short buys back the net short. It checks no cap and no PLimit, only
                        ' that doneAsk is greater than doneBid.
                        windowname = ts.symbol + " Exit Short Alert"

                        hwin = FindWindow(classname, windowname)


                        If hwin <> 0 Then

                            ' As with Enter Long, the alert is logged before it is judged.
                            Call modMisc.writeLog(Now & ": " & ts.symbol + " Exit Short Alert")

                            If isWritePublicDataLog Then
                                ' This dump prints the ask-side figures, while the order on this
                                ' path is placed on the bid side.
                                writeLog("Done ask: " & ts.doneAsk & ", Done bid: " & ts.doneBid & ", Out ask: " & ts.outAsk & ", Out bid: " & ts.outBid & ", limitation: " & ts.PLimit & ", AQ: " & ts.AQ & ", maxDoneAsk: " & ts.maxDoneAsk & ", maxOutAsk: " & ts.maxOutAsk & ", Antenna_LastTradePopUP_ID: " & Antenna_LastTradePopUP_ID & ", hwin: " & hwin)
                            End If

                            GetWindowThreadProcessId(hwin, pid)
                            p_temp = System.Diagnostics.Process.GetProcessById(pid)

                            ' Message 16 is sent before any check, the same as for Enter Long.
                            SendMessage(hwin, 16, 0, 0)
                            If ((StrComp(p_temp.ProcessName.ToUpper, SignalProcessName) = 0) Or AllSignalMode = True) And Not isPopUpExist(hwin) Then
                                ' 2007-05-18 Start
                                Antenna_LastTradePopUP_ID = hwin
                                ' The handle is stored whether or not a net short exists, so a
                                ' window refused for lack of a position is also recorded.
                                AddPopUpID(hwin)
                                ' 2007-05-18 End

                                Dim Q As Integer
                                ' Q is the net filled short: doneAsk 5 and doneBid 2 give a Q of
                                ' 3. Outstanding and just-sent orders are not part of Q. A flat or
                                ' long position takes the "Condition Fail" branch.
                                If ts.doneBid < ts.doneAsk Then
                                    Q = ts.doneAsk - ts.doneBid

                                    If ts.CCTEnabled Then
                                        If ts.Countdown > 0 Then
                                            Dim par As New clsParameter
                                            par.TradeST = ts
                                            ' Closing a short is a buy, so CreateFrmCCT receives
                                            ' buy = 1 and Q, not BQ, as the quantity.
                                            par.buy = 1
                                            par.hwin = hwin                 ' 2007-05-16
                                            par.qty = Q                 ' 2007-12-27
                                            ThreadPool.QueueUserWorkItem(AddressOf CreateFrmCCT, par)
                                        ElseIf ts.Countdown = 0 Then
                                            If ts.AutoAct Then
                                                Dim fmth As Integer
                                                Dim fyear As Integer
                                                Dim fb As cAccountInformation
                                                Dim upOrderPrice As Integer
                                                Dim orderReference As Long

                                                Dim fmthtemp As String
                                                ' Same contract and account lookup as on the entry
                                                ' paths. The price again comes from selA plus BAdj,
                                                ' as for the other buys.
                                                fmthtemp = Mid(ts.symbol, Len(ts.symbol) - 1, 1)
                                                fmth = cContractInformation.getFuturesMonthIndexFromCode(fmthtemp) + 1
                                                fmthtemp = Microsoft.VisualBasic.Right(ts.symbol, 1)
                                                fyear = cContractInformation.getYearFromCode(fmthtemp)
                                                fb = cAccountInformation.getAccount(1, TradingAcct)
                                                Select Case ts.selA
                                                    Case 1
                                                        upOrderPrice = CInt(ts.A1 + ts.BAdj)
                                                    Case 2
                                                        upOrderPrice = CInt(ts.A2 + ts.BAdj)
                                                    Case 3
                                                        upOrderPrice = CInt(ts.A3 + ts.BAdj)
                                                    Case 4
                                                        upOrderPrice = CInt(ts.A4 + ts.BAdj)
                                                    Case 5
                                                        upOrderPrice = CInt(ts.A5 + ts.BAdj)
                                                End Select
                                                If TestingMode = True Then
                                                    writeTradeLog(Now & ": " & UCase(TradingAcct), ts.symbol & "   " & upOrderPrice & "   B   " & Q & "   " & "Fake   PopUP ID : " & hwin)
                                                Else
                                                    ' Buy with side flag 1 and quantity Q. An accepted
                                                    ' reference goes into JustSentCollection as on every
                                                    ' sending path.
                                                    orderReference = modWebService.webConn.InputOrder(UCase(TradingAcct), ts.symbol, fmth, fyear, "HKFE_F", 1, upOrderPrice, Q, fb.AECode, 1, FATSloginID & "~Meta", 1, FATSPwd, OURLIMITORDER, createUniqueKey, "NC")
                                                    If orderReference > 0 Then      ' 2007-05-31
                                                        InsertJustSentCollection(orderReference, UCase(TradingAcct), ts.symbol, fmth, fyear, "HKFE_F", 1, upOrderPrice, Q, fb.AECode, 1, FATSloginID & "~Meta", 1, FATSPwd, OURLIMITORDER, createUniqueKey, "NC")
                                                    End If
                                                    writeTradeLog(Now & ": " & UCase(TradingAcct), ts.symbol & "   " & upOrderPrice & "   B   " & Q & " " & orderReference & "   PopUP ID : " & hwin)
                                                End If
                                            Else
                                                ' Same price choice as the sending path. Only the
                                                ' log line is written, with Q and the Fake mark.
                                                Select Case ts.selA
                                                    Case 1
                                                        fakeOrderPrice = CInt(ts.A1 + ts.BAdj)
                                                    Case 2
                                                        fakeOrderPrice = CInt(ts.A2 + ts.BAdj)
                                                    Case 3
                                                        fakeOrderPrice = CInt(ts.A3 + ts.BAdj)
                                                    Case 4
                                                        fakeOrderPrice = CInt(ts.A4 + ts.BAdj)
                                                    Case 5
                                                        fakeOrderPrice = CInt(ts.A5 + ts.BAdj)
                                                End Select
                                                writeTradeLog(Now & ": " & UCase(TradingAcct), ts.symbol & "   " & fakeOrderPrice & "   B   " & Q & "   " & "Fake   PopUP ID : " & hwin)
                                            End If
                                        End If
                                    Else
                                        ' With CCTEnabled off, the buy-back is sent at once,
                                        ' subject only to TestingMode.
                                        Dim fmth As Integer
                                        Dim fyear As Integer
                                        Dim fb As cAccountInformation
                                        Dim upOrderPrice As Integer
                                        Dim orderReference As Long

                                        Dim fmthtemp As String
                                        fmthtemp = Mid(ts.symbol, Len(ts.symbol) - 1, 1)
                                        fmth = cContractInformation.getFuturesMonthIndexFromCode(fmthtemp) + 1
                                        fmthtemp = Microsoft.VisualBasic.Right(ts.symbol, 1)
                                        fyear = cContractInformation.getYearFromCode(fmthtemp)
                                        fb = cAccountInformation.getAccount(1, TradingAcct)
                                        Select Case ts.selA
                                            Case 1
                                                upOrderPrice = CInt(ts.A1 + ts.BAdj)
                                            Case 2
                                                upOrderPrice = CInt(ts.A2 + ts.BAdj)
                                            Case 3
                                                upOrderPrice = CInt(ts.A3 + ts.BAdj)
                                            Case 4
                                                upOrderPrice = CInt(ts.A4 + ts.BAdj)
                                            Case 5
                                                upOrderPrice = CInt(ts.A5 + ts.BAdj)
                                        End Select
                                        If TestingMode = True Then
                                            writeTradeLog(Now & ": " & UCase(TradingAcct), ts.symbol & "   " & upOrderPrice & "   B   " & Q & "   " & "Fake   PopUP ID : " & hwin)
                                        Else
                                            orderReference = modWebService.webConn.InputOrder(UCase(TradingAcct), ts.symbol, fmth, fyear, "HKFE_F", 1, upOrderPrice, Q, fb.AECode, 1, FATSloginID & "~Meta", 1, FATSPwd, OURLIMITORDER, createUniqueKey, "NC")
                                            If orderReference > 0 Then      ' 2007-05-31
                                                InsertJustSentCollection(orderReference, UCase(TradingAcct), ts.symbol, fmth, fyear, "HKFE_F", 1, upOrderPrice, Q, fb.AECode, 1, FATSloginID & "~Meta", 1, FATSPwd, OURLIMITORDER, createUniqueKey, "NC")
                                            End If
                                            writeTradeLog(Now & ": " & UCase(TradingAcct), ts.symbol & "   " & upOrderPrice & "   B   " & Q & " " & orderReference & "   PopUP ID : " & hwin)
                                        End If

                                    End If
                                Else
                                    ' Here "Condition Fail" means the position was not net short.
                                    Call modMisc.writeLog("Condition Fail")
                                End If
                            Else
                                ' Same cause as for Enter Long: the process name did not match, or
                                ' the handle was already known.
                                Call modMisc.writeLog("Compare Process Name Or Same Popup")
                            End If
                        End If

                        '---------------------------

                        hwin = 0
                        ' Enter Short mirrors Enter Long on the ask side, using AQ, maxDoneAsk,
                        ' maxOutAsk and the net short measured against the same PLimit.
                        windowname = ts.symbol + " Enter Short Alert"

                        hwin = FindWindow(classname, windowname)


                        If hwin <> 0 Then

                            Call modMisc.writeLog(Now & ": " & ts.symbol + " Enter Short Alert")

                            If isWritePublicDataLog Then
                                writeLog("Done ask: " & ts.doneAsk & ", Done bid: " & ts.doneBid & ", Out ask: " & ts.outAsk & ", Out bid: " & ts.outBid & ", limitation: " & ts.PLimit & ", AQ: " & ts.AQ & ", maxDoneAsk: " & ts.maxDoneAsk & ", maxOutAsk: " & ts.maxOutAsk & ", Antenna_LastTradePopUP_ID: " & Antenna_LastTradePopUP_ID & ", hwin: " & hwin)
                            End If

                            GetWindowThreadProcessId(hwin, pid)
                            p_temp = System.Diagnostics.Process.GetProcessById(pid)

                            SendMessage(hwin, 16, 0, 0)
                            ' Same process-name and known-handle check as the other alerts.
                            If ((StrComp(p_temp.ProcessName.ToUpper, SignalProcessName) = 0) Or AllSignalMode = True) And Not isPopUpExist(hwin) Then
                                ' 2007-05-18 Start
                                Antenna_LastTradePopUP_ID = hwin
                                AddPopUpID(hwin)
                                ' 2007-05-18 End

                                If (ts.doneAsk + ts.outAsk + ts.AQ <= ts.maxDoneAsk And ts.outAsk + ts.AQ <= ts.maxOutAsk And (ts.doneAsk + ts.AQ + ts.outAsk - ts.doneBid - ts.outBid) <= ts.PLimit) Then

                                    ' Reached only when doneAsk + outAsk + AQ is within
                                    ' maxDoneAsk, outAsk + AQ is within maxOutAsk, and doneAsk +
                                    ' AQ + outAsk − doneBid − outBid is within PLimit. For
                                    ' example, doneAsk 0, outAsk 1, AQ 2, doneBid 1 and outBid 0
                                    ' give 3, 3 and 2.
                                    If ts.CCTEnabled Then
                                        If ts.Countdown > 0 Then
                                            Dim par As New clsParameter
                                            par.TradeST = ts
                                            ' buy = 0 marks the sell side for CreateFrmCCT, and
                                            ' the quantity is AQ.
                                            par.buy = 0
                                            par.hwin = hwin
                                            par.qty = ts.AQ
                                            ThreadPool.QueueUserWorkItem(AddressOf CreateFrmCCT, par)
                                        ElseIf ts.Countdown = 0 Then
                                            If ts.AutoAct Then
                                                Dim fmth As Integer
                                                Dim fyear As Integer
                                                Dim fb As cAccountInformation
                                                Dim upOrderPrice As Integer
                                                Dim orderReference As Long

                                                Dim fmthtemp As String
                                                fmthtemp = Mid(ts.symbol, Len(ts.symbol) - 1, 1)
                                                fmth = cContractInformation.getFuturesMonthIndexFromCode(fmthtemp) + 1
                                                fmthtemp = Microsoft.VisualBasic.Right(ts.symbol, 1)
                                                fyear = cContractInformation.getYearFromCode(fmthtemp)
                                                fb = cAccountInformation.getAccount(1, TradingAcct)
                                                ' Sell prices come from selB and levels B1 to B5
                                                ' with AAdj added, the reverse pairing of the buy
                                                ' paths' A levels with BAdj. An out-of-range selB
                                                ' leaves the price as it was.
                                                Select Case ts.selB
                                                    Case 1
                                                        upOrderPrice = CInt(ts.B1 + ts.AAdj)
                                                    Case 2
                                                        upOrderPrice = CInt(ts.B2 + ts.AAdj)
                                                    Case 3
                                                        upOrderPrice = CInt(ts.B3 + ts.AAdj)
                                                    Case 4
                                                        upOrderPrice = CInt(ts.B4 + ts.AAdj)
                                                    Case 5
                                                        upOrderPrice = CInt(ts.B5 + ts.AAdj)
                                                End Select
                                                If TestingMode = True Then
                                                    writeTradeLog(Now & ": " & UCase(TradingAcct), ts.symbol & "   " & upOrderPrice & "   A   " & ts.AQ & "   " & "Fake   PopUP ID : " & hwin)
                                                Else
                                                    ' Side flag 0 in both flag positions with AQ as the
                                                    ' quantity. Everything else matches the buy call.
                                                    orderReference = modWebService.webConn.InputOrder(UCase(TradingAcct), ts.symbol, fmth, fyear, "HKFE_F", 0, upOrderPrice, ts.AQ, fb.AECode, 1, FATSloginID & "~Meta", 0, FATSPwd, OURLIMITORDER, createUniqueKey, "NC")
                                                    If orderReference > 0 Then      ' 2007-05-31
                                                        InsertJustSentCollection(orderReference, UCase(TradingAcct), ts.symbol, fmth, fyear, "HKFE_F", 0, upOrderPrice, ts.AQ, fb.AECode, 1, FATSloginID & "~Meta", 0, FATSPwd, OURLIMITORDER, createUniqueKey, "NC")
                                                    End If
                                                    writeTradeLog(Now & ": " & UCase(TradingAcct), ts.symbol & "   " & upOrderPrice & "   A   " & ts.AQ & " " & orderReference & "   PopUP ID : " & hwin)
                                                End If
                                            Else
                                                ' The sell-side price is chosen only for the Fake
                                                ' log line.
                                                Select Case ts.selB
                                                    Case 1
                                                        fakeOrderPrice = CInt(ts.B1 + ts.AAdj)
                                                    Case 2
                                                        fakeOrderPrice = CInt(ts.B2 + ts.AAdj)
                                                    Case 3
                                                        fakeOrderPrice = CInt(ts.B3 + ts.AAdj)
                                                    Case 4
                                                        fakeOrderPrice = CInt(ts.B4 + ts.AAdj)
                                                    Case 5
                                                        fakeOrderPrice = CInt(ts.B5 + ts.AAdj)
                                                End Select
                                                writeTradeLog(Now & ": " & UCase(TradingAcct), ts.symbol & "   " & fakeOrderPrice & "   A   " & ts.AQ & "   " & "Fake   PopUP ID : " & hwin)
                                            End If
                                        End If
                                    Else
                                        ' With CCTEnabled off, the sale is sent at once, subject
                                        ' only to TestingMode.
                                        Dim fmth As Integer
                                        Dim fyear As Integer
                                        Dim fb As cAccountInformation
                                        Dim upOrderPrice As Integer
                                        Dim orderReference As Long

                                        Dim fmthtemp As String
                                        fmthtemp = Mid(ts.symbol, Len(ts.symbol) - 1, 1)
                                        fmth = cContractInformation.getFuturesMonthIndexFromCode(fmthtemp) + 1
                                        fmthtemp = Microsoft.VisualBasic.Right(ts.symbol, 1)
                                        fyear = cContractInformation.getYearFromCode(fmthtemp)
                                        fb = cAccountInformation.getAccount(1, TradingAcct)
                                        Select Case ts.selB
                                            Case 1
                                                upOrderPrice = CInt(ts.B1 + ts.AAdj)
                                            Case 2
                                                upOrderPrice = CInt(ts.B2 + ts.AAdj)
                                            Case 3
                                                upOrderPrice = CInt(ts.B3 + ts.AAdj)
                                            Case 4
                                                upOrderPrice = CInt(ts.B4 + ts.AAdj)
                                            Case 5
                                                upOrderPrice = CInt(ts.B5 + ts.AAdj)
                                        End Select
                                        If TestingMode = True Then
                                            writeTradeLog(Now & ": " & UCase(TradingAcct), ts.symbol & "   " & upOrderPrice & "   A   " & ts.AQ & "   " & "Fake   PopUP ID : " & hwin)
                                        Else
                                            orderReference = modWebService.webConn.InputOrder(UCase(TradingAcct), ts.symbol, fmth, fyear, "HKFE_F", 0, upOrderPrice, ts.AQ, fb.AECode, 1, FATSloginID & "~Meta", 0, FATSPwd, OURLIMITORDER, createUniqueKey, "NC")
                                            If orderReference > 0 Then      ' 2007-05-31
                                                InsertJustSentCollection(orderReference, UCase(TradingAcct), ts.symbol, fmth, fyear, "HKFE_F", 0, upOrderPrice, ts.AQ, fb.AECode, 1, FATSloginID & "~Meta", 0, FATSPwd, OURLIMITORDER, createUniqueKey, "NC")
                                            End If
                                            writeTradeLog(Now & ": " & UCase(TradingAcct), ts.symbol & "   " & upOrderPrice & "   A   " & ts.AQ & " " & orderReference & "   PopUP ID : " & hwin)
                                        End If
                                    End If
                                Else
                                    ' One or more of the ask-side caps or PLimit would be
                                    ' exceeded.
                                    Call modMisc.writeLog("Condition Fail")
                                End If
                            Else
                                Call modMisc.writeLog("Compare Process Name Or Same Popup")
                            End If
                        End If


                        '---------------------------

                        hwin = 0
                        ' Exit Long sells off the net long. Like Exit Short, it checks no caps,
                        ' only that doneBid is greater than doneAsk.
                        windowname = ts.symbol + " Exit Long Alert"

                        hwin = FindWindow(classname, windowname)


                        If hwin <> 0 Then
                            Call modMisc.writeLog(Now & ": " & ts.symbol + " Exit Long Alert")

                            If isWritePublicDataLog Then
                                ' This dump prints the bid-side figures, while the order on this
                                ' path is a sale.
                                writeLog("Done ask: " & ts.doneAsk & ", Done bid: " & ts.doneBid & ", Out ask: " & ts.outAsk & ", Out bid: " & ts.outBid & ", limitation: " & ts.PLimit & ", BQ: " & ts.BQ & ", maxDoneBid: " & ts.maxDoneBid & ", maxOutBid: " & ts.maxOutBid & ", Antenna_LastTradePopUP_ID: " & Antenna_LastTradePopUP_ID & ", hwin: " & hwin)
                            End If

                            GetWindowThreadProcessId(hwin, pid)
                            p_temp = System.Diagnostics.Process.GetProcessById(pid)

                            SendMessage(hwin, 16, 0, 0)
                            ' Same process-name and known-handle check as the other alerts.
                            If ((StrComp(p_temp.ProcessName.ToUpper, SignalProcessName) = 0) Or AllSignalMode = True) And Not isPopUpExist(hwin) Then


                                ' 2007-05-18 Start
                                Antenna_LastTradePopUP_ID = hwin
                                AddPopUpID(hwin)
                                ' 2007-05-18 End

                                Dim Q As Integer

                                ' Q is the net filled long: doneBid 7 and doneAsk 4 give a Q of 3.
                                ' A flat or short position takes the "Condition Fail" branch.
                                If ts.doneBid > ts.doneAsk Then
                                    Q = ts.doneBid - ts.doneAsk

                                    ' 2007-05-14 Start
                                    If ts.CCTEnabled Then
                                        If ts.Countdown > 0 Then
                                            Dim par As New clsParameter
                                            par.TradeST = ts
                                            ' Closing a long is a sale, so CreateFrmCCT receives
                                            ' buy = 0 and Q as the quantity.
                                            par.buy = 0                     ' 2007-05-14
                                            par.hwin = hwin                 ' 2007-05-16
                                            par.qty = Q                     ' 2007-12-27
                                            ThreadPool.QueueUserWorkItem(AddressOf CreateFrmCCT, par)
                                        ElseIf ts.Countdown = 0 Then
                                            If ts.AutoAct Then
                                                Dim fmth As Integer
                                                Dim fyear As Integer
                                                Dim fb As cAccountInformation
                                                Dim upOrderPrice As Integer
                                                Dim orderReference As Long

                                                Dim fmthtemp As String
                                                fmthtemp = Mid(ts.symbol, Len(ts.symbol) - 1, 1)
                                                fmth = cContractInformation.getFuturesMonthIndexFromCode(fmthtemp) + 1
                                                fmthtemp = Microsoft.VisualBasic.Right(ts.symbol, 1)
                                                fyear = cContractInformation.getYearFromCode(fmthtemp)
                                                fb = cAccountInformation.getAccount(1, TradingAcct)
                                                ' The price comes from selB with AAdj, as on the
                                                ' Enter Short path.
                                                Select Case ts.selB
                                                    Case 1
                                                        upOrderPrice = CInt(ts.B1 + ts.AAdj)
                                                    Case 2
                                                        upOrderPrice = CInt(ts.B2 + ts.AAdj)
                                                    Case 3
                                                        upOrderPrice = CInt(ts.B3 + ts.AAdj)
                                                    Case 4
                                                        upOrderPrice = CInt(ts.B4 + ts.AAdj)
                                                    Case 5
                                                        upOrderPrice = CInt(ts.B5 + ts.AAdj)
                                                End Select
                                                If TestingMode = True Then
                                                    writeTradeLog(Now & ": " & UCase(TradingAcct), ts.symbol & "   " & upOrderPrice & "   A   " & Q & "   " & "Fake   PopUP ID : " & hwin)
                                                Else
                                                    ' Sell with side flag 0 and quantity Q. An accepted
                                                    ' reference is recorded in JustSentCollection.
                                                    orderReference = modWebService.webConn.InputOrder(UCase(TradingAcct), ts.symbol, fmth, fyear, "HKFE_F", 0, upOrderPrice, Q, fb.AECode, 1, FATSloginID & "~Meta", 0, FATSPwd, OURLIMITORDER, createUniqueKey, "NC")
                                                    If orderReference > 0 Then      ' 2007-05-31
                                                        InsertJustSentCollection(orderReference, UCase(TradingAcct), ts.symbol, fmth, fyear, "HKFE_F", 0, upOrderPrice, Q, fb.AECode, 1, FATSloginID & "~Meta", 0, FATSPwd, OURLIMITORDER, createUniqueKey, "NC")
                                                    End If
                                                    writeTradeLog(Now & ": " & UCase(TradingAcct), ts.symbol & "   " & upOrderPrice & "   A   " & Q & " " & orderReference & "   PopUP ID : " & hwin)
                                                End If
                                            Else
                                                Select Case ts.selB
                                                    Case 1
                                                        fakeOrderPrice = CInt(ts.B1 + ts.AAdj)
                                                    Case 2
                                                        fakeOrderPrice = CInt(ts.B2 + ts.AAdj)
                                                    Case 3
                                                        fakeOrderPrice = CInt(ts.B3 + ts.AAdj)
                                                    Case 4
                                                        fakeOrderPrice = CInt(ts.B4 + ts.AAdj)
                                                    Case 5
                                                        fakeOrderPrice = CInt(ts.B5 + ts.AAdj)
                                                End Select
                                                writeTradeLog(Now & ": " & UCase(TradingAcct), ts.symbol & "   " & fakeOrderPrice & "   A   " & Q & "   " & "Fake   PopUP ID : " & hwin)

                                            End If
                                        End If
                                    Else
                                        ' With CCTEnabled off, the sale is sent at once.
                                        Dim fmth As Integer
                                        Dim fyear As Integer
                                        Dim fb As cAccountInformation
                                        Dim upOrderPrice As Integer
                                        Dim orderReference As Long

                                        Dim fmthtemp As String
                                        fmthtemp = Mid(ts.symbol, Len(ts.symbol) - 1, 1)
                                        fmth = cContractInformation.getFuturesMonthIndexFromCode(fmthtemp) + 1
                                        fmthtemp = Microsoft.VisualBasic.Right(ts.symbol, 1)
                                        fyear = cContractInformation.getYearFromCode(fmthtemp)
                                        fb = cAccountInformation.getAccount(1, TradingAcct)
                                        Select Case ts.selB
                                            Case 1
                                                upOrderPrice = CInt(ts.B1 + ts.AAdj)
                                            Case 2
                                                upOrderPrice = CInt(ts.B2 + ts.AAdj)
                                            Case 3
                                                upOrderPrice = CInt(ts.B3 + ts.AAdj)
                                            Case 4
                                                upOrderPrice = CInt(ts.B4 + ts.AAdj)
                                            Case 5
                                                upOrderPrice = CInt(ts.B5 + ts.AAdj)
                                        End Select
                                        If TestingMode = True Then
                                            writeTradeLog(Now & ": " & UCase(TradingAcct), ts.symbol & "   " & upOrderPrice & "   A   " & Q & "   " & "Fake   PopUP ID : " & hwin)
                                        Else
                                            orderReference = modWebService.webConn.InputOrder(UCase(TradingAcct), ts.symbol, fmth, fyear, "HKFE_F", 0, upOrderPrice, Q, fb.AECode, 1, FATSloginID & "~Meta", 0, FATSPwd, OURLIMITORDER, createUniqueKey, "NC")
                                            If orderReference > 0 Then      ' 2007-05-31
                                                InsertJustSentCollection(orderReference, UCase(TradingAcct), ts.symbol, fmth, fyear, "HKFE_F", 0, upOrderPrice, Q, fb.AECode, 1, FATSloginID & "~Meta", 0, FATSPwd, OURLIMITORDER, createUniqueKey, "NC")
                                            End If
                                            writeTradeLog(Now & ": " & UCase(TradingAcct), ts.symbol & "   " & upOrderPrice & "   A   " & Q & " " & orderReference & "   PopUP ID : " & hwin)
                                        End If
                                    End If
                                    ' 2007-05-14 End
                                Else
                                    ' Here "Condition Fail" means the position was not net long.
                                    Call modMisc.writeLog("Condition Fail")
                                End If
                            Else
                                Call modMisc.writeLog("Compare Process Name Or Same Popup")
                            End If
                        End If
                    End If
                Next


            End If
            ' Normal end of a pass. The flag is cleared here and again at L1.
            tmrTradeOccupied = False
            ' Jumps over the handler, so L0 runs only when an error is raised.
            GoTo L1
' Any error other than an abort leaves the rest of the pass undone, including symbols not yet
' scanned. The next pass starts again from the top.
L0:
            ' Disconnect FATS ends this thread with Abort, which Mono hands to this handler.
            If TypeOf Err.GetException() Is ThreadAbortException Then Exit Sub
            ' The log entry carries the fixed label "fAntenna.tmrTrade_Elapsed" rather than this
            ' method's name.
            Call modMisc.writeLog(Now & " fAntenna.tmrTrade_Elapsed error: " & Err.Description)
            ' Resume ends the handling of this error, so that L0 also catches one on a later pass.
            Resume L1
' Every pass reaches this point. The sleep sets the polling rate, so alerts are checked about
' every half second plus the time a pass takes.
L1:
            Thread.Sleep(500)                               ' 2007-05-22
            ' Cleared even when the pass skipped because the flag was set, so a set flag delays
            ' the work by only one pass.
            tmrTradeOccupied = False                        ' 2007-05-16
        End While

    End Sub

#End Region

End Class
