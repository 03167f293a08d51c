' Routes order notification strings, by status code, into four numbered order collections held by
' cOrder, and rebuilds the trading window's menus, layout, grid headers and status tooltips.
' processOrderMessage drops "-" and "0" messages and passes only futures type "L" on to
' _processOrderMessageLF. That method parses the string with cOrder.createOrder, logs it, and then
' adds, updates, moves or removes entries in collections 1 to 4, keyed by order number or
' reference number. RefreshEnvironment reads the logon flags, DisLang and LangStr each time it
' runs, so it must be called again after any of them change. The updateStatus overloads send a
' connection state to the pricing or order status button, chosen by connection ID.
Option Strict Off
Option Explicit On
Imports PMPmanager.cPMPEngine
Imports PMPmanager.cPMPDictionary
Imports PMPmanager.cPMP
Partial Public Class frmAntenna
    Inherits System.Windows.Forms.Form

#Region "Order Management Functions"


    ''' <summary>
    ''' Entry point for raw order messages: filters placeholder strings and unsupported futures
    ''' types before any parsing is done.
    ''' </summary>
    Private Sub processOrderMessage(ByVal rawString As String, ByVal futuresType As String)
        If rawString = "-" Then Exit Sub
        If rawString = "0" Then Exit Sub
        ' Any exception thrown while handling the message is caught and discarded here, so the
        ' caller never sees a failure.
        Try
            If futuresType = "L" Then
                _processOrderMessageLF(rawString, futuresType)
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Parses one message into a new cOrder, then uses its status to decide which of collections 1
    ''' to 4 gain, lose or update an entry. Either an existing stored object is updated in place, or
    ''' the newly parsed object is stored. Unknown status codes change nothing. Exceptions are
    ''' swallowed, so a failure partway through can leave an order in two collections or in none.
    ''' </summary>
    Private Sub _processOrderMessageLF(ByVal rawString As String, ByVal futuresType As String)
        Dim oOrder As cOrder, oNewOrder As cOrder
        Dim orderNo As Long, refNo As Long
        Dim oldOrder As cOrder, oldOrderW As cOrder, oldOrderO As cOrder, oldOrderJ As cOrder, oldOrderP As cOrder, oldOrderD As cOrder
        Dim amendOrder As cOrder
        Dim IsOrderComplete As Boolean
        Dim amendComplete As Boolean

        Try
            'MGMG
            oNewOrder = cOrder.createOrder(rawString, futuresType)
            ' orderNo keys most lookups. For WDOG and DNOG the earlier order is found by
            ' referenceNo, while the new message is stored under orderNo.
            orderNo = oNewOrder.orderNo

            ' A "MGMG" status shows a message box and returns before anything is logged or stored.
            If oNewOrder.status = "MGMG" Then
                MsgBox("MGMG Error")
                Exit Sub
            End If

            ' refNo is used for the log line and for DeleteJustSentCollection in the OSOG, RJOG,
            ' WDOG and DNOG branches.
            refNo = oNewOrder.referenceNo

            writeLog(Now & " OrderNotifi: order no. : " & refNo & " Status : " & oNewOrder.status)

            Select Case oNewOrder.status
                'New Order
                '1. Check orderNo in collection
                '2. If not exist, add to collection and end
                '3. Check orderNo in collection
                '4. If yes, delete it (It is a new order delete "partial format" order), and end
                Case "OPNO"
                    ' OPNO adds the order to collection 1 only once; a repeat message just copies
                    ' its status onto the stored object.
                    If cOrder.isOrderExist(futuresType, 1, orderNo) = False Then
                        cOrder.addOrderToCollections(oNewOrder.futuresType, oNewOrder, CStr(orderNo), 1)
                        ' After the order enters collection 1, any copy of it in collection 3 is
                        ' dropped so the order is held in only one of the two.
                        If cOrder.isOrderExist(futuresType, 3, orderNo) = True Then
                            cOrder.removeOrderFromCollections(futuresType, CStr(orderNo), 3)
                        End If
                    Else
                        ' The stored object is kept and only its status changes, so other fields
                        ' from the new message are discarded.
                        oldOrder = cOrder.getOrderFromCollections(futuresType, CStr(orderNo), 1)
                        oldOrder.status = oNewOrder.status
                    End If

                    'New Order
                    '1. Add the order from account, status = "PANO"
                Case "PANO"
                    ' Trim and ToUpper make the account test ignore case and padding, so "
                    ' testing1 " goes to collection 1 and every other account goes to collection
                    ' 3.
                    If oNewOrder.accountNo.Trim.ToUpper.Equals("TESTING1") = False Then
                        ' Duplicates are ignored: an orderNo already in the target collection is
                        ' not added again.
                        If cOrder.isOrderExist(futuresType, 3, orderNo) = False Then
                            cOrder.addOrderToCollections(oNewOrder.futuresType, oNewOrder, CStr(orderNo), 3)
                        End If
                    Else
                        If cOrder.isOrderExist(futuresType, 1, orderNo) = False Then
                            cOrder.addOrderToCollections(oNewOrder.futuresType, oNewOrder, CStr(orderNo), 1)
                        End If
                    End If

                    '4. Received Status Order "OPOG", order is successful partial quantity,
                    '1. Check orderNo in collection
                    '2. If yes, then change status to "OPOG"
                    '3. If not exist, remove orderNo from collection in available collection and add to collection of unknown order collection
                Case "OPOG"
                    ' OPOG updates the status of an order already in collection 1. Otherwise it
                    ' moves the order out of collection 3, if it is there, and adds the new object
                    ' to collection 1.
                    If cOrder.isOrderExist(futuresType, 1, orderNo) = True Then
                        oldOrder = cOrder.getOrderFromCollections(futuresType, CStr(orderNo), 1)
                        oldOrder.status = oNewOrder.status
                    Else
                        If cOrder.isOrderExist(futuresType, 3, orderNo) = True Then
                            cOrder.removeOrderFromCollections(futuresType, CStr(orderNo), 3)
                        End If
                        cOrder.addOrderToCollections(oNewOrder.futuresType, oNewOrder, orderNo, 1)
                    End If

                    '5. Received Status Order "OSOG", order is successful fully quantity
                    '1. Check orderNo of collection
                    '2. If yes, change orderNo status to "OSOG" and add collection to unknown complete order collection
                    '3. If not exist, remove orderNo from collection to available collection and add collection to unknown complete order collection
                Case "OSOG"
                    ' Before any collection lookup, the just-sent entry for this reference number
                    ' is cleared.
                    DeleteJustSentCollection(refNo)
                    If cOrder.isOrderExist(futuresType, 3, orderNo) = True Then
                        cOrder.removeOrderFromCollections(futuresType, CStr(orderNo), 3)
                    End If
                    ' If the order is in collection 1, the same object, now carrying the new
                    ' status, is moved from collection 1 to collection 2. It is not added if
                    ' collection 2 already has that orderNo.
                    If cOrder.isOrderExist(futuresType, 1, orderNo) = True Then
                        oldOrder = cOrder.getOrderFromCollections(futuresType, CStr(orderNo), 1)
                        oldOrder.status = oNewOrder.status
                        cOrder.removeOrderFromCollections(futuresType, CStr(orderNo), 1)
                        If cOrder.isOrderExist(futuresType, 2, orderNo) = False Then
                            cOrder.addOrderToCollections(oldOrder.futuresType, oldOrder, CStr(orderNo), 2)
                        End If
                    ElseIf cOrder.isOrderExist(futuresType, 2, orderNo) = False Then
                        cOrder.addOrderToCollections(oNewOrder.futuresType, oNewOrder, CStr(orderNo), 2)
                    Else
                        oldOrderO = cOrder.getOrderFromCollections(futuresType, CStr(orderNo), 2)
                        oldOrderO.price = oNewOrder.price
                    End If

                    '6. Recieved Status Order "RJOG", order is rejected by Bloomberg
                    '1. Check the order is complete or not
                    '2. If yes, then
                    '2.1 Check orderNo is in complete collection
                    '2.2 If yes, then remove orderNo from complete collection and add to complete collection to available collection
                    '2.3 If not exist, remove orderNo from complete collection and add collection to available collection
                Case "RJOG"
                    DeleteJustSentCollection(refNo)
                    ' An order already in collection 4 leaves collections 1 to 4 untouched, but
                    ' the amend scan below still runs.
                    If cOrder.isOrderExist(futuresType, 4, orderNo) = False Then
                        If cOrder.isOrderExist(futuresType, 3, orderNo) = True Then cOrder.removeOrderFromCollections(futuresType, CStr(orderNo), 3)

                        If cOrder.isOrderExist(futuresType, 1, orderNo) = True Then
                            ' The stored object takes the rejection status and executed time, and
                            ' is added to collection 4 before it is removed from collection 1.
                            oldOrderJ = cOrder.getOrderFromCollections(futuresType, CStr(orderNo), 1)
                            oldOrderJ.status = oNewOrder.status
                            oldOrderJ.executedTime = oNewOrder.executedTime
                            cOrder.addOrderToCollections(oldOrderJ.futuresType, oldOrderJ, orderNo, 4)
                            cOrder.removeOrderFromCollections(futuresType, CStr(orderNo), 1)
                        Else
                            cOrder.addOrderToCollections(oNewOrder.futuresType, oNewOrder, orderNo, 4)
                            If cOrder.isOrderExist(futuresType, 3, orderNo) = True Then cOrder.removeOrderFromCollections(futuresType, CStr(orderNo), 3)
                        End If
                    End If
                    ' Removes the first amend entry whose reference number matches the rejected
                    ' order, using the reference number string as key. Exit For stops after that
                    ' removal, so at most one amend entry is removed per message.
                    For Each amendOrder In cOrder.amendCollection
                        If amendOrder.referenceNo = oNewOrder.referenceNo Then
                            cOrder.amendCollection.Remove(CStr(amendOrder.referenceNo))
                            Exit For
                        End If
                    Next

                    '7. Recieved Status Order "PWOG", The order amendment have partial filled
                Case "PWOG"

                    '8. Recieved Status Order "WDOG", order have been withdrwan from Bloomberg openmarket
                    '1. Check the order is complete or not,
                    '2. If not, then check amendment is fully withdrawn or not
                Case "WDOG"
                    ' WDOG looks for the earlier order by referenceNo, first in collection 2, then
                    ' in 1, then in 3. If it is in none of them, the withdrawal message is not
                    ' stored.
                    DeleteJustSentCollection(refNo)
                    If cOrder.isOrderExist(futuresType, 4, orderNo) = False Then
                        If cOrder.isOrderExist(futuresType, 3, orderNo) = True Then cOrder.removeOrderFromCollections(futuresType, CStr(orderNo), 3)

                        IsOrderComplete = False
                        If cOrder.isOrderExist(futuresType, 2, oNewOrder.referenceNo) = True Then
                            oldOrderW = cOrder.getOrderFromCollections(futuresType, CStr(oNewOrder.referenceNo), 2)
                            With oldOrderW
                                ' Withdrawn quantity accumulates on the earlier order. Example:
                                ' orderQuantity 100, partialQuantity 60, message partial 40 gives
                                ' 100; since 100 <= 100, the status becomes WDOG and the order is
                                ' removed from collection 2. A message of 30 would give 90, and
                                ' the order stays with its old status.
                                .partialQuantity = .partialQuantity + oNewOrder.partialQuantity
                                If .orderQuantity <= .partialQuantity Then
                                    .status = oNewOrder.status
                                    IsOrderComplete = True
                                Else
                                    IsOrderComplete = False
                                End If
                            End With
                            If IsOrderComplete = True Then
                                cOrder.removeOrderFromCollections(futuresType, CStr(oNewOrder.referenceNo), 2)
                            End If

                            ' Whether or not the earlier order is complete, the withdrawal message
                            ' itself is filed in collection 4 under its own orderNo.
                            cOrder.addOrderToCollections(oNewOrder.futuresType, oNewOrder, orderNo, 4)
                        Else
                            ' Same accumulation as the collection 2 branch, but a complete order
                            ' is removed from collection 1 instead.
                            If cOrder.isOrderExist(futuresType, 1, oNewOrder.referenceNo) = True Then
                                oldOrderW = cOrder.getOrderFromCollections(futuresType, CStr(oNewOrder.referenceNo), 1)
                                With oldOrderW
                                    .partialQuantity = .partialQuantity + oNewOrder.partialQuantity
                                    If .orderQuantity <= .partialQuantity Then
                                        .status = oNewOrder.status
                                        IsOrderComplete = True
                                    Else
                                        IsOrderComplete = False
                                    End If
                                End With
                                If IsOrderComplete = True Then
                                    cOrder.removeOrderFromCollections(futuresType, CStr(oNewOrder.referenceNo), 1)
                                End If

                                cOrder.addOrderToCollections(oNewOrder.futuresType, oNewOrder, orderNo, 4)
                            ElseIf cOrder.isOrderExist(futuresType, 3, oNewOrder.referenceNo) = True Then
                                cOrder.addOrderToCollections(oNewOrder.futuresType, oNewOrder, orderNo, 4)
                                cOrder.removeOrderFromCollections(futuresType, CStr(oNewOrder.referenceNo), 3)
                            End If
                        End If
                    End If

                Case "PDOG"
                    'Do nothing here, the order is still pending for system

                    '9. Received Status Order "DNOG", there is a dealer note is attached to an order.
                    '1. Check the order is complete or not,
                    '2. If yes, end
                    '3. If not, then check the order is in available collection
                    '4. if yes, then change cancel it
                    '5. If not, then find the order number is existed in amend collection, if yes, cancel that amend order
                    '6. Check the cancel order is yet executed or partial executed
                Case "DNOG"
                    ' DNOG, like the other final statuses, first clears the just-sent entry and
                    ' does nothing more if the order is already in collection 4.
                    DeleteJustSentCollection(refNo)
                    If cOrder.isOrderExist(futuresType, 4, orderNo) = False Then
                        ' Only a message whose orderNo differs from its referenceNo changes the
                        ' collections. When the two are equal, nothing beyond the just-sent
                        ' cleanup happens.
                        If oNewOrder.orderNo <> oNewOrder.referenceNo Then
                            If cOrder.isOrderExist(futuresType, 3, orderNo) = True Then cOrder.removeOrderFromCollections(futuresType, CStr(orderNo), 3)

                            IsOrderComplete = False
                            ' Same quantity accumulation as WDOG. A complete order leaves
                            ' collection 2, and the message is always stored in collection 4.
                            If cOrder.isOrderExist(futuresType, 2, oNewOrder.referenceNo) = True Then
                                oldOrderD = cOrder.getOrderFromCollections(futuresType, CStr(oNewOrder.referenceNo), 2)
                                With oldOrderD
                                    .partialQuantity = .partialQuantity + oNewOrder.partialQuantity
                                    If .orderQuantity <= .partialQuantity Then
                                        .status = oNewOrder.status
                                        IsOrderComplete = True
                                    Else
                                        IsOrderComplete = False
                                    End If
                                End With

                                If IsOrderComplete = True Then
                                    cOrder.removeOrderFromCollections(futuresType, CStr(oNewOrder.referenceNo), 2)
                                End If

                                cOrder.addOrderToCollections(oNewOrder.futuresType, oNewOrder, orderNo, 4)
                            Else
                                ' For an order in collection 1, the accumulated quantity decides
                                ' where it goes. Example: orderQuantity 100, partialQuantity 0,
                                ' message partial 40 gives 40 < 100, so its status is set to
                                ' "OSOG" and it is added to collection 2 under referenceNo. A
                                ' total of 100 instead takes the DNOG status and is only removed.
                                If cOrder.isOrderExist(futuresType, 1, oNewOrder.referenceNo) = True Then
                                    oldOrderD = cOrder.getOrderFromCollections(futuresType, CStr(oNewOrder.referenceNo), 1)
                                    With oldOrderD
                                        .partialQuantity = .partialQuantity + oNewOrder.partialQuantity
                                        If .orderQuantity <= .partialQuantity Then
                                            .status = oNewOrder.status
                                            IsOrderComplete = True
                                        Else
                                            IsOrderComplete = False
                                        End If
                                    End With
                                    If IsOrderComplete = False Then
                                        oldOrderD.status = "OSOG"
                                        cOrder.addOrderToCollections(oldOrderD.futuresType, oldOrderD, oNewOrder.referenceNo, 2)
                                    End If

                                    ' The order always leaves collection 1 here, whether or not it
                                    ' was just copied to collection 2.
                                    cOrder.removeOrderFromCollections(futuresType, CStr(oNewOrder.referenceNo), 1)
                                    cOrder.addOrderToCollections(oNewOrder.futuresType, oNewOrder, orderNo, 4)
                                Else
                                    ' With no earlier order in collection 2 or 1, only the message
                                    ' is stored in collection 4. Any collection 3 entry for
                                    ' orderNo was already removed above.
                                    cOrder.addOrderToCollections(oNewOrder.futuresType, oNewOrder, orderNo, 4)
                                End If
                            End If
                        End If
                    End If


            End Select
        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region "Trading Screen"
    ' refresh the screen after user change the display langauge etc
    Public Sub RefreshEnvironment()
        ' One CellStyle variable is reused to configure each header style in turn.
        Dim fs As C1.Win.C1FlexGrid.CellStyle
        Dim v As New System.Drawing.Point

        ' JALTALIXLogOn gates the connect and disconnect menus, the symbol and auto-trade menus
        ' and the quote grid. The title shows the login ID only while logged on.
        If JALTALIXLogOn = True Then
            ' Connect is disabled while connected and disconnect only while connected, so exactly
            ' one of the two is usable.
            menuCon.Enabled = False
            menuDiscon.Enabled = True
            menuSym.Enabled = True
            menuAutoTrade.Enabled = True
            fgV.Enabled = True
            Me.Text = LangStr(0) & "(" & LangStr(110) & ": " & MSRTloginID & ")"
        Else
            menuCon.Enabled = True
            menuDiscon.Enabled = False
            menuSym.Enabled = False
            menuAutoTrade.Enabled = False
            fgV.Enabled = False
            Me.Text = LangStr(0)
        End If

        ' FATSLogOn gates the FATS connect and disconnect menus, the recover-orders menu and the
        ' visibility of quote grid column 4.
        If FATSLogOn = True Then
            menuConFATS.Enabled = False
            menuDisconFATS.Enabled = True
            menuRecoverOrders.Enabled = True
            fgV.Cols(4).Visible = True
        Else
            menuConFATS.Enabled = True
            menuDisconFATS.Enabled = False
            menuRecoverOrders.Enabled = False
            fgV.Cols(4).Visible = False
        End If

        ' DisLang 0, 1 and 2 each check exactly one language menu. Any other value leaves the
        ' check marks as they were.
        Select Case DisLang
            Case 0
                menuEng.Checked = True
                menuTC.Checked = False
                menuSC.Checked = False
            Case 1
                menuEng.Checked = False
                menuTC.Checked = True
                menuSC.Checked = False
            Case 2
                menuEng.Checked = False
                menuTC.Checked = False
                menuSC.Checked = True
        End Select

        ' The form gets a fixed size and is anchored to the bottom-right corner, using screenRight
        ' and screenBottom.
        Me.Width = 326 'WTH
        Me.Height = 345 'HGT
        Me.Left = screenRight - Me.Width
        Me.Top = screenBottom - Me.Height

        ' The browser strip sits at the top, 90 pixels high and 8 pixels narrower than the form.
        AxWebBrowser1.Width = Me.Width - 8
        AxWebBrowser1.Height = 90
        AxWebBrowser1.Location = New System.Drawing.Point(0, 0)

        fgV.Width = Me.Width - 8
        ' The grid fills the rest of the height. With a form height of 345 this is 345 - 90 - 74 =
        ' 181 pixels, minus the status panel height.
        fgV.Height = Me.Height - AxWebBrowser1.Height - 74 - pnlStatusW.Height

        ' The grid starts below the browser strip plus one status panel. All three status panels
        ' share the same top edge, directly under the browser.
        fgV.Location = New System.Drawing.Point(0, 90 + pnlStatusW.Height)
        fgV.Visible = True
        pnlStatusW.Top = AxWebBrowser1.Top + AxWebBrowser1.Height
        pnlStatusP.Top = AxWebBrowser1.Top + AxWebBrowser1.Height
        pnlStatusO.Top = AxWebBrowser1.Top + AxWebBrowser1.Height

        ' Header row text comes from LangStr, so it follows the current language. Columns 0 to 3
        ' each get a named style giving centred text and a colour.
        fgV.SetData(0, 0, LangStr(2))
        fs = fgV.Styles.Add("symbol")
        fs.TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
        fs.ForeColor = Drawing.Color.Black
        fgV.SetCellStyle(0, 0, "symbol")
        fgV.SetData(0, 1, LangStr(3))
        fs = fgV.Styles.Add("last")
        fs.TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
        fs.ForeColor = Drawing.Color.Green
        fgV.SetCellStyle(0, 1, "last")
        fgV.SetData(0, 2, LangStr(4))
        fs = fgV.Styles.Add("bid")
        fs.TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
        fs.ForeColor = Drawing.Color.Blue
        fgV.SetCellStyle(0, 2, "bid")
        fgV.SetData(0, 3, LangStr(5))
        fs = fgV.Styles.Add("ask")
        fs.TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
        fs.ForeColor = Drawing.Color.Red
        fgV.SetCellStyle(0, 3, "ask")
        ' Column 4's header gets text but no named style, so it keeps the grid's default header
        ' look.
        fgV.SetData(0, 4, LangStr(160))

        ' The About window is relabelled only if it is open. A closed one picks up text elsewhere.
        If fAbout.Visible = True Then
            fAbout.Text = LangStr(88) & LangStr(0)
            fAbout.lblAbout.Text = LangStr(0) & vbCrLf & LangStr(89)
        End If

        ' When the month-code window is open, it is resized and refilled: row 0 and column 0 of
        ' rows 1 to 12 come from LangStr 94 to 109, and columns 1 to 3 hold fixed letters that do
        ' not change with language.
        If fMonthCode.Visible = True Then
            With fMonthCode
                .Text = LangStr(91)
                .Width = 248 'WTH
                .Height = 248 'HGT
                .fgMonthCode.Width = 245 'WTH
                .fgMonthCode.Height = 230 'HGT

                .fgMonthCode.SetData(0, 0, LangStr(94))
                .fgMonthCode.SetData(0, 1, LangStr(95))
                .fgMonthCode.SetData(0, 2, LangStr(96))
                .fgMonthCode.SetData(0, 3, LangStr(97))

                .fgMonthCode.SetData(1, 0, LangStr(98))
                .fgMonthCode.SetData(2, 0, LangStr(99))
                .fgMonthCode.SetData(3, 0, LangStr(100))
                .fgMonthCode.SetData(4, 0, LangStr(101))
                .fgMonthCode.SetData(5, 0, LangStr(102))
                .fgMonthCode.SetData(6, 0, LangStr(103))
                .fgMonthCode.SetData(7, 0, LangStr(104))
                .fgMonthCode.SetData(8, 0, LangStr(105))
                .fgMonthCode.SetData(9, 0, LangStr(106))
                .fgMonthCode.SetData(10, 0, LangStr(107))
                .fgMonthCode.SetData(11, 0, LangStr(108))
                .fgMonthCode.SetData(12, 0, LangStr(109))

                .fgMonthCode.SetData(1, 1, "A")
                .fgMonthCode.SetData(2, 1, "B")
                .fgMonthCode.SetData(3, 1, "C")
                .fgMonthCode.SetData(4, 1, "D")
                .fgMonthCode.SetData(5, 1, "E")
                .fgMonthCode.SetData(6, 1, "F")
                .fgMonthCode.SetData(7, 1, "G")
                .fgMonthCode.SetData(8, 1, "H")
                .fgMonthCode.SetData(9, 1, "I")
                .fgMonthCode.SetData(10, 1, "J")
                .fgMonthCode.SetData(11, 1, "K")
                .fgMonthCode.SetData(12, 1, "L")

                .fgMonthCode.SetData(1, 2, "M")
                .fgMonthCode.SetData(2, 2, "N")
                .fgMonthCode.SetData(3, 2, "O")
                .fgMonthCode.SetData(4, 2, "P")
                .fgMonthCode.SetData(5, 2, "Q")
                .fgMonthCode.SetData(6, 2, "R")
                .fgMonthCode.SetData(7, 2, "S")
                .fgMonthCode.SetData(8, 2, "T")
                .fgMonthCode.SetData(9, 2, "U")
                .fgMonthCode.SetData(10, 2, "V")
                .fgMonthCode.SetData(11, 2, "W")
                .fgMonthCode.SetData(12, 2, "X")

                .fgMonthCode.SetData(1, 3, "F")
                .fgMonthCode.SetData(2, 3, "G")
                .fgMonthCode.SetData(3, 3, "H")
                .fgMonthCode.SetData(4, 3, "J")
                .fgMonthCode.SetData(5, 3, "K")
                .fgMonthCode.SetData(6, 3, "M")
                .fgMonthCode.SetData(7, 3, "N")
                .fgMonthCode.SetData(8, 3, "Q")
                .fgMonthCode.SetData(9, 3, "U")
                .fgMonthCode.SetData(10, 3, "V")
                .fgMonthCode.SetData(11, 3, "X")
                .fgMonthCode.SetData(12, 3, "Z")
            End With
        End If

        ' Each status button's tooltip joins its label (LangStr 194, 195 or 196) with LangStr(197)
        ' or LangStr(198), according to its isStatus flag.
        If isStatusW = True Then
            ttpStatus.SetToolTip(btnStatusW, LangStr(194) & " " & LangStr(197))
        Else
            ttpStatus.SetToolTip(btnStatusW, LangStr(194) & " " & LangStr(198))
        End If

        If isStatusP = True Then
            ttpStatus.SetToolTip(btnStatusP, LangStr(195) & " " & LangStr(197))
        Else
            ttpStatus.SetToolTip(btnStatusP, LangStr(195) & " " & LangStr(198))
        End If

        If isStatusO = True Then
            ttpStatus.SetToolTip(btnStatusO, LangStr(196) & " " & LangStr(197))
        Else
            ttpStatus.SetToolTip(btnStatusO, LangStr(196) & " " & LangStr(198))
        End If

    End Sub


    ''' <summary>
    ''' stateTxt is only written to the log. The matching button is chosen by comparing conID with
    ''' fConID and connIDFUTADV, and any other ID is just logged.
    ''' </summary>
    Public Sub updateStatus(ByVal conID As Integer, ByVal State As Integer, ByVal stateTxt As String)
        Try
            writeLog("frmAntenna - updateStatus: " & "ConID: " & conID & " State:" & State & " Txt: " & stateTxt)
            Select Case conID
                Case fConID     ' pricing connection
                    displayStatusP(btnStatusP, State)

                Case connIDFUTADV 'Order connection
                    displayStatusO(btnStatusO, State)
            End Select
        Catch ex As Exception
            ' Errors raised while updating the buttons are logged and not passed to the caller.
            writeLog("frmAntenna - updateStatus: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' String overload of the same routing. With Option Strict Off, conID is compared with fConID
    ''' and connIDFUTADV through implicit conversion.
    ''' </summary>
    Public Sub updateStatus(ByVal conID As String, ByVal State As Integer)
        ' Declared without a type, which makes it Object under Option Strict Off. It is always
        ' empty, so the log line ends with an empty "Txt:".
        Dim stateTxt
        Try
            stateTxt = String.Empty
            writeLog("frmAntenna - updateStatus: " & "ConID: " & conID & " State:" & State & " Txt: " & stateTxt)
            Select Case conID
                Case fConID     ' pricing connection
                    displayStatusP(btnStatusP, State)

                Case connIDFUTADV 'Order connection
                    displayStatusO(btnStatusO, State)
            End Select
        Catch ex As Exception
            writeLog("frmAntenna - updateStatus: " & ex.Message)
        End Try
    End Sub

#End Region

End Class
