' Shows a countdown confirmation popup for one futures order and sends it either when the user
' presses OK or, if AutoAct is set, when the countdown reaches zero. The order's side comes from
' OrderBuy, and its price is a chosen book level from TradeStatus plus an adjustment. The caller
' sets TradeStatus, OrderBuy, hwin and Qty before the form loads. Load fills the labels and starts
' tmr, and each Elapsed tick counts cd down, refreshes the price and acts at zero. The automatic
' path checks the shared counters in TradeStatus against their limits and reserves the side's
' quantity in frmCCT_OutBid or frmCCT_OutAsk while the order call runs, while TestingMode, or
' AutoAct being off, writes only a Fake trade-log line.
Imports System.ComponentModel
Public Class frmCCT

    ''' <summary>
    ''' Shared state that supplies the symbol, book levels, adjustments, countdown length, limits
    ''' and counters. The automatic path also writes its reservation fields, so other readers of
    ''' those fields see quantity that is in flight.
    ''' </summary>
    Public TradeStatus As cTradingStatus
    ''' <summary>
    ''' 1 means buy at an ask level, and any other value takes the sell path at a bid level.
    ''' </summary>
    Public OrderBuy As Integer
    ''' <summary>
    ''' Id of this popup: it is checked with isPopUpExist_CCT, registered before an automatic order
    ''' and written to every log line from the timer path.
    ''' </summary>
    Public hwin As Integer
    ''' <summary>
    ''' Re-entry guard that is set while a tick or an OK click runs, so an overlapping tick exits at
    ''' once.
    ''' </summary>
    Private doing As Boolean
    ''' <summary>
    ''' Remaining ticks, seeded from TradeStatus.Countdown on load.
    ''' </summary>
    Private cd As Integer
    ''' <summary>
    ''' Quantity actually sent and logged, while the limit checks use BQ or AQ instead.
    ''' </summary>
    Public Qty As Integer

    Private Sub frmCCT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Captions come from LangStr by index.
        Me.Text = LangStr(193)
        Label2.Text = LangStr(134)
        Label7.Text = LangStr(136)
        cmdOK.Text = LangStr(137)
        cmdCancel.Text = LangStr(138)
        cd = TradeStatus.Countdown
        lblCD.Text = cd
        lblCon.Text = TradeStatus.symbol
        ' A buy quotes ask level selA plus BAdj, so selA 2, A2 20000 and BAdj 2 give 20002. A selA
        ' outside 1 to 5 leaves the label unchanged.
        If OrderBuy = 1 Then
            lblSide.Text = LangStr(157)
            Select Case TradeStatus.selA
                Case 1
                    lblPrice.Text = TradeStatus.A1 + TradeStatus.BAdj
                Case 2
                    lblPrice.Text = TradeStatus.A2 + TradeStatus.BAdj
                Case 3
                    lblPrice.Text = TradeStatus.A3 + TradeStatus.BAdj
                Case 4
                    lblPrice.Text = TradeStatus.A4 + TradeStatus.BAdj
                Case 5
                    lblPrice.Text = TradeStatus.A5 + TradeStatus.BAdj
            End Select
            lblQuan.Text = Qty
            ' A light red background marks a buy, and the sell branch uses light yellow.
            Me.BackColor = Color.FromArgb(255, 255, 200, 200)
        Else
            ' The sell side mirrors the buy side, using bid level selB plus AAdj.
            lblSide.Text = LangStr(158)
            Select Case TradeStatus.selB
                Case 1
                    lblPrice.Text = TradeStatus.B1 + TradeStatus.AAdj
                Case 2
                    lblPrice.Text = TradeStatus.B2 + TradeStatus.AAdj
                Case 3
                    lblPrice.Text = TradeStatus.B3 + TradeStatus.AAdj
                Case 4
                    lblPrice.Text = TradeStatus.B4 + TradeStatus.AAdj
                Case 5
                    lblPrice.Text = TradeStatus.B5 + TradeStatus.AAdj
            End Select
            lblQuan.Text = Qty
            Me.BackColor = Color.FromArgb(255, 255, 255, 192)
        End If
        If TradeStatus.PlaySound Then PlayCCT()
        ' Clearing the guard before the first tick lets tmr_Elapsed run.
        doing = False
        tmr.Start()
    End Sub

    Private Sub tmr_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles tmr.Elapsed
        ' Any runtime error jumps to errHandler, which logs it and undoes this tick's reservation.
        On Error GoTo errHandler
        If doing Then Exit Sub
        doing = True
        ' If this popup id is already registered the form is closed, and the countdown test below
        ' then takes its else path because isPopUpExist_CCT is true.
        If isPopUpExist_CCT(hwin) = True Then
            writeLog(Now & " CCT - Same PopUp Error Occurs - PopUp ID : " & hwin)
            Me.tmr.Dispose()
            Me.Close()
        End If

        Dim Price As Integer
        ' The quantity this tick has added to frmCCT_OutBid or frmCCT_OutAsk and not yet taken off.
        Dim reserved As Integer

        ' The tick acts only once cd has reached zero and hwin is not yet registered, and
        ' otherwise it just counts down. With Countdown 3 the label shows 3, then 2, 1 and 0, and
        ' the fourth tick acts.
        If cd = 0 And isPopUpExist_CCT(hwin) = False Then
            If TradeStatus.AutoAct Then
                ' hwin is registered and the timer stopped before sending, so isPopUpExist_CCT can
                ' report this id on any later tick.
                modAntenna.AddCCT_PopUpID(hwin)
                tmr.Stop()
                With TradeStatus
                    Dim maturity_mm As Integer
                    ' The month comes from the second-to-last character of symbol through
                    ' getFuturesMonthIndexFromCode plus one, so an index of 0 becomes month 1, and
                    ' the year comes from the last character.
                    maturity_mm = cContractInformation.getFuturesMonthIndexFromCode(Mid(.symbol, Len(.symbol) - 1, 1)) + 1
                    Dim maturity_yymm As String
                    maturity_yymm = cContractInformation.getYearFromCode(Strings.Right(.symbol, 1))
                    Dim account As cAccountInformation
                    ' Looking up account 1 for TradingAcct supplies the AECode sent with the
                    ' order.
                    account = cAccountInformation.getAccount(1, TradingAcct)

                    If OrderBuy = 1 Then
                        Select Case TradeStatus.selA
                            Case 1
                                Price = TradeStatus.A1 + TradeStatus.BAdj
                            Case 2
                                Price = TradeStatus.A2 + TradeStatus.BAdj
                            Case 3
                                Price = TradeStatus.A3 + TradeStatus.BAdj
                            Case 4
                                Price = TradeStatus.A4 + TradeStatus.BAdj
                            Case 5
                                Price = TradeStatus.A5 + TradeStatus.BAdj
                        End Select
                        ' In testing mode the order is logged as "Fake" with Qty and nothing is
                        ' sent.
                        If TestingMode Then
                            writeTradeLog(Now & ": " & UCase(TradingAcct), TradeStatus.symbol & _
                            "   " & Price & "   B   " & Qty & "   Fake" _
                            & "   PopUP ID : " & hwin)

                        Else
                            ' All three limits include the pending frmCCT_OutBid and the new BQ:
                            ' done plus outstanding bids within maxDoneBid, outstanding bids
                            ' within maxOutBid, and net bids minus asks within PLimit. For
                            ' example, doneBid 2, outBid 1, pending 0 and BQ 1 sum to 4, which
                            ' passes when maxDoneBid is 5.
                            If .frmCCT_OutBid + .doneBid + .outBid + .BQ <= .maxDoneBid And .frmCCT_OutBid + .outBid + .BQ <= .maxOutBid And .frmCCT_OutBid + .doneBid + .BQ + .outBid - .doneAsk - .outAsk <= .PLimit Then
                                ' Reserving BQ makes other checks see this order as in flight, and
                                ' reserved records the amount for errHandler.
                                .frmCCT_OutBid = .frmCCT_OutBid + .BQ
                                reserved = .BQ
                                ' Side argument 1 marks a buy, and the same arguments are passed
                                ' again to InsertJustSentCollection.
                                Dim iResult As Long = webConn.InputOrder(UCase(modAntenna.TradingAcct), _
                                                                 .symbol, maturity_mm, maturity_yymm, _
                                            "HKFE_F", 1, Price, Qty, account.AECode, 1, modAntenna.FATSloginID & "~Meta", 1, _
                                            modAntenna.FATSPwd, modAntenna.OURLIMITORDER, modAntenna.createUniqueKey, "NC")

                                ' Only a positive result is added to the just-sent collection, but
                                ' the result is logged either way.
                                If iResult > 0 Then
                                    modAntenna.fAntenna.InsertJustSentCollection(iResult, UCase(modAntenna.TradingAcct), _
                                  .symbol, maturity_mm, maturity_yymm, "HKFE_F", 1, Price, Qty, account.AECode, 1, _
                                        modAntenna.FATSloginID & "~Meta", 1, modAntenna.FATSPwd, modAntenna.OURLIMITORDER, modAntenna.createUniqueKey, "NC")
                                End If


                                ' The reservation is released once the call returns, and reserved
                                ' is zeroed so errHandler cannot subtract it a second time.
                                .frmCCT_OutBid = .frmCCT_OutBid - .BQ
                                reserved = 0
                                writeTradeLog(Now & ": " & UCase(TradingAcct), .symbol & "   " & Price & "   B   " & Qty & " " & iResult & "   PopUP ID : " & hwin)


                            Else
                                ' When a limit is exceeded nothing is sent, but the form still
                                ' closes below.
                                writeLog(Now & ":  frmCCT skip this Count down popup because of over the limit (Buy) !")
                            End If
                        End If
                    Else
                        Select Case TradeStatus.selB
                            Case 1
                                Price = TradeStatus.B1 + TradeStatus.AAdj
                            Case 2
                                Price = TradeStatus.B2 + TradeStatus.AAdj
                            Case 3
                                Price = TradeStatus.B3 + TradeStatus.AAdj
                            Case 4
                                Price = TradeStatus.B4 + TradeStatus.AAdj
                            Case 5
                                Price = TradeStatus.B5 + TradeStatus.AAdj
                        End Select

                        If TestingMode Then
                            writeTradeLog(Now & ": " & UCase(TradingAcct), .symbol & "   " & Price & "   A   " & Qty & "   Fake" _
                            & "   PopUP ID : " & hwin)
                        Else
                            ' The ask-side mirror of the buy limits uses AQ, maxDoneAsk, maxOutAsk
                            ' and net asks minus bids.
                            If .frmCCT_OutAsk + .doneAsk + .outAsk + .AQ <= .maxDoneAsk And .frmCCT_OutAsk + .outAsk + .AQ <= .maxOutAsk And .frmCCT_OutAsk + .doneAsk + .AQ + .outAsk - .doneBid - .outBid <= .PLimit Then
                                .frmCCT_OutAsk = .frmCCT_OutAsk + .AQ
                                reserved = .AQ
                                ' Side argument 0 marks a sell.
                                Dim iResult As Long = webConn.InputOrder(UCase(modAntenna.TradingAcct), _
                                                                 .symbol, maturity_mm, maturity_yymm, _
                                            "HKFE_F", 0, Price, Qty, account.AECode, 1, modAntenna.FATSloginID & "~Meta", 0, _
                                            modAntenna.FATSPwd, modAntenna.OURLIMITORDER, modAntenna.createUniqueKey, "NC")

                                If iResult > 0 Then
                                    modAntenna.fAntenna.InsertJustSentCollection(iResult, UCase(modAntenna.TradingAcct), _
                                 .symbol, maturity_mm, maturity_yymm, "HKFE_F", 0, Price, Qty, account.AECode, 1, _
                                     modAntenna.FATSloginID & "~Meta", 0, modAntenna.FATSPwd, modAntenna.OURLIMITORDER, modAntenna.createUniqueKey, "NC")
                                End If

                                ' The reservation is released as on the buy side.
                                .frmCCT_OutAsk = .frmCCT_OutAsk - .AQ
                                reserved = 0
                                writeTradeLog(Now & ": " & UCase(TradingAcct), .symbol & "   " & Price & "   A   " & Qty & " " & iResult & "   PopUP ID : " & hwin)
                            Else
                                writeLog(Now & ":  frmCCT skip this Count down popup because of over the limit (Ask) !")
                            End If
                        End If
                    End If


                    ' This is set for every automatic action at zero, including testing mode and
                    ' orders skipped by the limits.
                    modAntenna.CCT_LastTradePopUP_ID = hwin
                End With
            Else
                ' Without AutoAct, reaching zero sends nothing and writes only a Fake log line.
                tmr.Stop()
                If OrderBuy = 1 Then
                    Select Case TradeStatus.selA
                        Case 1
                            Price = TradeStatus.A1 + TradeStatus.BAdj
                        Case 2
                            Price = TradeStatus.A2 + TradeStatus.BAdj
                        Case 3
                            Price = TradeStatus.A3 + TradeStatus.BAdj
                        Case 4
                            Price = TradeStatus.A4 + TradeStatus.BAdj
                        Case 5
                            Price = TradeStatus.A5 + TradeStatus.BAdj
                    End Select
                    writeTradeLog(Now & ": " & UCase(TradingAcct), TradeStatus.symbol & "   " & Price & "   B   " & Qty & "   Fake" _
                    & "   PopUP ID : " & hwin)
                Else
                    Select Case TradeStatus.selB
                        Case 1
                            Price = TradeStatus.B1 + TradeStatus.AAdj
                        Case 2
                            Price = TradeStatus.B2 + TradeStatus.AAdj
                        Case 3
                            Price = TradeStatus.B3 + TradeStatus.AAdj
                        Case 4
                            Price = TradeStatus.B4 + TradeStatus.AAdj
                        Case 5
                            Price = TradeStatus.B5 + TradeStatus.AAdj
                    End Select
                    writeTradeLog(Now & ": " & UCase(TradingAcct), TradeStatus.symbol & "   " & Price & "   A   " & Qty & "   Fake" _
                    & "   PopUP ID : " & hwin)
                End If
            End If

            ' After acting at zero the form always closes.
            tmr.Dispose()
            Me.Close()
        Else
            ' A tick that finds cd at 0 with hwin already registered also lands here, so cd
            ' becomes -1 and the form closes.
            cd = cd - 1
            If cd <= -1 Then
                tmr.Dispose()
                Me.Close()
            End If
        End If


        ' The shown price is refreshed every tick from the current TradeStatus levels.
        If OrderBuy = 1 Then
            Select Case TradeStatus.selA
                Case 1
                    lblPrice.Text = TradeStatus.A1 + TradeStatus.BAdj
                Case 2
                    lblPrice.Text = TradeStatus.A2 + TradeStatus.BAdj
                Case 3
                    lblPrice.Text = TradeStatus.A3 + TradeStatus.BAdj
                Case 4
                    lblPrice.Text = TradeStatus.A4 + TradeStatus.BAdj
                Case 5
                    lblPrice.Text = TradeStatus.A5 + TradeStatus.BAdj
            End Select
        Else
            Select Case TradeStatus.selB
                Case 1
                    lblPrice.Text = TradeStatus.B1 + TradeStatus.AAdj
                Case 2
                    lblPrice.Text = TradeStatus.B2 + TradeStatus.AAdj
                Case 3
                    lblPrice.Text = TradeStatus.B3 + TradeStatus.AAdj
                Case 4
                    lblPrice.Text = TradeStatus.B4 + TradeStatus.AAdj
                Case 5
                    lblPrice.Text = TradeStatus.B5 + TradeStatus.AAdj
            End Select
        End If
        ' This shows the updated count and clears the guard for the next tick.
        lblCD.Text = cd
        doing = False
        Exit Sub
errHandler:
        ' The log line carries the description from Err for whichever statement failed.
        writeLog(Now & " fCCT.tmr_Elapsed error: " & Err.Description)
        ' An order call that raised skipped the line that takes its reservation off again.
        If OrderBuy = 1 Then TradeStatus.frmCCT_OutBid -= reserved Else TradeStatus.frmCCT_OutAsk -= reserved
    End Sub

    ''' <summary>
    ''' Cancel stops the countdown and closes the form without sending or logging anything.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        tmr.Stop()
        Me.Close()
    End Sub

    ''' <summary>
    ''' A manual confirm sends at once at the current price without waiting for the countdown.
    ''' Unlike the automatic path, it does no limit check, reservation or popup-id registration.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        On Error GoTo errHandler
        Dim Price As Integer
        ' Setting doing and stopping tmr first makes any tick that is already queued exit instead
        ' of acting on the same order.
        doing = True
        tmr.Stop()
        With TradeStatus
            Dim maturity_mm As Integer
            maturity_mm = cContractInformation.getFuturesMonthIndexFromCode(Mid(.symbol, Len(.symbol) - 1, 1)) + 1
            Dim maturity_yymm As String
            maturity_yymm = cContractInformation.getYearFromCode(Strings.Right(.symbol, 1))
            Dim account As cAccountInformation
            account = cAccountInformation.getAccount(1, TradingAcct)


            If OrderBuy = 1 Then
                Select Case TradeStatus.selA
                    Case 1
                        Price = TradeStatus.A1 + TradeStatus.BAdj
                    Case 2
                        Price = TradeStatus.A2 + TradeStatus.BAdj
                    Case 3
                        Price = TradeStatus.A3 + TradeStatus.BAdj
                    Case 4
                        Price = TradeStatus.A4 + TradeStatus.BAdj
                    Case 5
                        Price = TradeStatus.A5 + TradeStatus.BAdj
                End Select

                If TestingMode Then
                    ' In testing mode the log line here has no PopUP ID suffix, unlike the lines
                    ' from the timer path.
                    writeTradeLog(Now & ": " & UCase(TradingAcct), .symbol & "   " & Price & "   B   " & Qty & "   Fake")
                Else
                    Dim iResult As Long = webConn.InputOrder(UCase(modAntenna.TradingAcct), _
                                                          .symbol, maturity_mm, maturity_yymm, _
                                     "HKFE_F", 1, Price, Qty, account.AECode, 1, modAntenna.FATSloginID & "~Meta", 1, _
                                     modAntenna.FATSPwd, modAntenna.OURLIMITORDER, modAntenna.createUniqueKey, "NC")

                    If iResult > 0 Then
                        modAntenna.fAntenna.InsertJustSentCollection(iResult, UCase(modAntenna.TradingAcct), _
                .symbol, maturity_mm, maturity_yymm, "HKFE_F", 1, Price, Qty, account.AECode, 1, _
                    modAntenna.FATSloginID & "~Meta", 1, modAntenna.FATSPwd, modAntenna.OURLIMITORDER, modAntenna.createUniqueKey, "NC")
                    End If


                    writeTradeLog(Now & ": " & UCase(TradingAcct), .symbol & "   " & Price & "   B   " & Qty & " " & iResult)

                End If
            Else
                Select Case TradeStatus.selB
                    Case 1
                        Price = TradeStatus.B1 + TradeStatus.AAdj
                    Case 2
                        Price = TradeStatus.B2 + TradeStatus.AAdj
                    Case 3
                        Price = TradeStatus.B3 + TradeStatus.AAdj
                    Case 4
                        Price = TradeStatus.B4 + TradeStatus.AAdj
                    Case 5
                        Price = TradeStatus.B5 + TradeStatus.AAdj
                End Select

                If TestingMode Then
                    writeTradeLog(Now & ": " & UCase(TradingAcct), .symbol & "   " & Price & "   A   " & Qty & "   Fake")
                Else
                    Dim iResult As Long = webConn.InputOrder(UCase(modAntenna.TradingAcct), _
                                                                         .symbol, maturity_mm, maturity_yymm, _
                                                    "HKFE_F", 0, Price, Qty, account.AECode, 1, modAntenna.FATSloginID & "~Meta", 0, _
                                                    modAntenna.FATSPwd, modAntenna.OURLIMITORDER, modAntenna.createUniqueKey, "NC")

                    If iResult > 0 Then
                        modAntenna.fAntenna.InsertJustSentCollection(iResult, UCase(modAntenna.TradingAcct), _
                 .symbol, maturity_mm, maturity_yymm, "HKFE_F", 0, Price, Qty, account.AECode, 1, _
                     modAntenna.FATSloginID & "~Meta", 0, modAntenna.FATSPwd, modAntenna.OURLIMITORDER, modAntenna.createUniqueKey, "NC")
                    End If

                    writeTradeLog(Now & ": " & UCase(TradingAcct), .symbol & "   " & Price & "   A   " & Qty & " " & iResult)
                End If
            End If

            ' The form closes only after sending, so on an error control jumps to errHandler and
            ' the form stays open with tmr stopped.
            Me.Close()
        End With
        Exit Sub
errHandler:
        writeLog(Now & " fCCT.cmdOK_Click error: " & Err.Description)
    End Sub

    ''' <summary>
    ''' tmr is disposed on every way the form closes, including Cancel and OK.
    ''' </summary>
    Private Sub frmCCT_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        tmr.Dispose()
    End Sub
End Class
