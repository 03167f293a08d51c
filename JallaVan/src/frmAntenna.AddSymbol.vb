' Adds a symbol picked in a modal dialog to the Sector-Symbol grid, and later drops the grid's
' live subscriptions. menuAddSym_Click reads SSSrhObj and SymAdded after fAddSymbol closes. It
' then builds a cMetaRecord whose starting ldate depends on the symbol's feed type. It stores the
' record in mRcdColl and mRcdCollAll, and adds a cTradingStatus for type 2. It adds and styles the
' grid row, subscribes the topic through the PMPmanager instance that matches FindSSFeeder, and
' starts a history thread. SSUnMon walks every grid row, groups topics by feeder with the same fid
' lists used for subscribing, and sends one unsubscribe call per manager.
Imports System.Windows.Forms
Imports System.Text.RegularExpressions
Imports PMPmanager

Partial Public Class frmAntenna
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    '----------------------------------------------------------------------------------------
    '       UserForm class designer
    '
    '----------------------------------------------------------------------------------------
#End Region

    '----------------------------------------------------------------------------------------
    '       Add Symbol for Sector-Symbol screen
    '
    '----------------------------------------------------------------------------------------
    Private Sub menuAddSym_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAddSym.Click
        ' Refuses the add once mRcdCollAll holds SSObjLimit records; with a limit of 50 and 50
        ' records the message is shown and no dialog opens.
        If mRcdCollAll.Count >= SSObjLimit Then
            MsgBox(LangStr(10) & SSObjLimit & " !", MsgBoxStyle.Exclamation, LangStr(0))
            Exit Sub
        Else
            '       Show AddSymbol form in modal state
            SymAdded = False
            ' SymAdded is reset first so that a True left by an earlier add is not read.
            ' ShowDialog blocks, so SymAdded and SSSrhObj are read only after the dialog has
            ' closed.
            fAddSymbol.ShowDialog()
        End If

        '       If Added then set to Not searchable, or else do nothing
        Try
            Dim buffer As String
            Dim rngCell As C1.Win.C1FlexGrid.CellRange

            ' Work continues only when the dialog flagged an add and left a non-empty SSSrhObj;
            ' otherwise the handler ends quietly.
            If SymAdded Then
                ' Adding a symbol disables menuRsrSym.
                menuRsrSym.Enabled = False
                If Not SSSrhObj = "" Then
                    '       check not duplcated in grid
                    Dim idex As Integer
                    ' Looks for an exact, case-sensitive match in column 0 from row 0 without
                    ' wrapping, so only a symbol absent from the grid creates a record.
                    idex = fgV.FindRow(SSSrhObj, 0, 0, True, True, False)     'Will return -1 if not found
                    If idex = -1 Then
                        '       Create rcd for this new symbol
                        Dim rcd As New cMetaRecord

                        With rcd
                            Try
                                ' This lookup only tests whether the symbol is a FeedColl key. If
                                ' it throws, the symbol is converted from raw to Cyrirel form,
                                ' and every later FeedColl lookup uses the converted form. If that
                                ' lookup fails too, the outer Catch logs it and the symbol is not
                                ' added.
                                FeedColl(SSSrhObj).STypeNo()
                            Catch ex As Exception
                                SSSrhObj = ForeignFuturesDefaultContract.RawToCyrirelForm(SSSrhObj)
                            End Try

                            ' Price and quantity start at -1 on every new record.
                            .symbol = SSSrhObj
                            .lprice = -1
                            .ldqty = -1
                            ' The _INDEX suffix is tested before the feed type, so an index symbol
                            ' takes this branch whatever its STypeNo; the type tests apply only to
                            ' other symbols.
                            If SSSrhObj.EndsWith("_INDEX") Then
                                If LastSymExist(SSSrhObj) Then
                                    Dim lastday As Object = LastDataColl.Item(SSSrhObj).LastDataTime.Date
                                    Dim nowday = Now.Date
                                    ' Whole dates are compared. When they are equal, .ldate keeps
                                    ' its default and the stored LastDataTime is left as it is.
                                    If lastday <> nowday Then
                                        ' ldate is built from today's day, month and year plus
                                        ' StkHDAS; day 5 of month 3 gives "5 3 ", then the year, a
                                        ' space and StkHDAS.
                                        .ldate = Now.Day & " " & Now.Month & " " & Now.Year & " " & StkHDAS
                                        ' The stored LastDataTime is moved to the same moment, so
                                        ' a second add on the same day finds equal dates and
                                        ' leaves both values alone.
                                        LastDataColl.Item(SSSrhObj).LastDataTime = CDate(Now.Day & " " & Now.Month & " " & Now.Year & " " & StkHDAS)
                                    End If
                                Else
                                    .ldate = Now.Day & " " & Now.Month & " " & Now.Year & " " & StkHDAS
                                End If


                            ElseIf FeedColl(SSSrhObj).STypeNo = 6 Then 'interest rate
                                If LastSymExist(SSSrhObj) Then
                                    Dim lastday As Object = LastDataColl.Item(SSSrhObj).LastDataTime.Date
                                    Dim nowday As Date = Now.Date
                                    If lastday <> nowday Then
                                        .ldate = Now.Day & " " & Now.Month & " " & Now.Year & " " & StkHDAS
                                        LastDataColl.Item(SSSrhObj).LastDataTime = CDate(Now.Day & " " & Now.Month & " " & Now.Year & " " & StkHDAS)
                                    End If
                                Else
                                    .ldate = Now.Day & " " & Now.Month & " " & Now.Year & " " & StkHDAS
                                End If

                            ElseIf FeedColl(SSSrhObj).STypeNo = 7 Then
                                ' For type 7 an existing last-data entry leaves ldate at its
                                ' default. Only a new symbol gets LastTradingDate with the current
                                ' clock time.
                                If LastSymExist(SSSrhObj) Then
                                Else
                                    ' The date part is built from LastTradingDate's day, month and
                                    ' year, then joined to the current time in HH:mm:ss form.
                                    .ldate = CDate(LastTradingDate.Day & " " & LastTradingDate.Month & " " & LastTradingDate.Year) & " " & Now.ToString("HH:mm:ss")
                                End If
                            ElseIf FeedColl(SSSrhObj).STypeNo = 8 Then
                                ' Type 8 differs from type 6. When the stored date is older than
                                ' today, ldate copies the stored LastDataTime instead of being
                                ' reset to today, and LastDataColl is left unchanged.
                                If LastSymExist(SSSrhObj) Then
                                    Dim lastday As Object = LastDataColl.Item(SSSrhObj).LastDataTime.Date
                                    Dim nowday As Date = Now.Date
                                    If lastday <> nowday Then
                                        .ldate = LastDataColl.Item(SSSrhObj).LastDataTime
                                    End If
                                Else
                                    ' A type 8 symbol with no last-data entry starts from
                                    ' Last14Date plus the current clock time.
                                    .ldate = CDate(Last14Date.Day & " " & Last14Date.Month & " " & Last14Date.Year) & " " & Now.ToString("HH:mm:ss")
                                End If
                            Else
                                ' All remaining types get LastTradingDate with FutHDAS only when
                                ' no last-data entry exists.
                                If LastSymExist(SSSrhObj) Then
                                Else
                                    .ldate = LastTradingDate.Day & " " & LastTradingDate.Month & " " & LastTradingDate.Year & " " & FutHDAS
                                End If
                            End If

                            ' Each new record starts with MetaOn set and ReadyForMetastock
                            ' cleared.
                            .MetaOn = True
                            .ReadyForMetastock = False
                        End With

                        ' mRcdColl always receives the record under the symbol key. mRcdCollAll
                        ' receives it only when LoadedSymExist does not report the symbol already
                        ' loaded.
                        mRcdColl.Add(rcd, SSSrhObj)
                        If Not LoadedSymExist(SSSrhObj) Then
                            mRcdCollAll.Add(rcd, SSSrhObj)
                        End If
                        ' Only the local reference is cleared; both collections still hold the
                        ' record.
                        rcd = Nothing

                        ' Of all types, only type 2 gets a trading-status entry. The outer test
                        ' against 1, 6 and 3 adds nothing beyond the inner test.
                        If Not (FeedColl(SSSrhObj).STypeNo = "1" Or FeedColl(SSSrhObj).STypeNo = "6" Or FeedColl(SSSrhObj).STypeNo = "3") Then
                            If FeedColl(SSSrhObj).STypeNo = "2" Then
                                Dim newTrade As New cTradingStatus
                                newTrade.symbol = SSSrhObj
                                newTrade.symType = FeedColl(SSSrhObj).STypeNo
                                newTrade.isTradable = True
                                newTrade.DownloadingHistoryDone = False
                                ' A symbol already in LastTradeColl is passed to outputLastTrade
                                ' instead of being added again, while TradeColl takes the new
                                ' entry in both cases.
                                If Not isInLastTradeColl(newTrade.symbol) Then
                                    LastTradeColl.Add(newTrade, newTrade.symbol)
                                Else
                                    outputLastTrade(newTrade)
                                End If
                                TradeColl.Add(newTrade, newTrade.symbol)
                                newTrade = Nothing
                            End If
                        End If

                        ' For type 7 the grid shows the raw contract form, while mSymbolColl is
                        ' keyed by the Cyrirel form.
                        If FeedColl(SSSrhObj).STypeNo = "7" Then
                            Dim newvsyb As String, nesyb As Object
                            newvsyb = ForeignFuturesDefaultContract.CyrirelFormToRaw(SSSrhObj)
                            ' Square brackets are stripped from the value stored in mSymbolColl,
                            ' and the bracketed Cyrirel form is used as the key.
                            nesyb = SSSrhObj.Replace("[", "").Replace("]", "")
                            fgV.AddItem(newvsyb)
                            If Not mSymbolColl.Contains(nesyb) Then
                                mSymbolColl.Add(nesyb, SSSrhObj)
                            End If
                        Else
                            fgV.AddItem(SSSrhObj)
                        End If


                        ' Column 4 of the new row gets style 21 for types 1 and 6 and style 20 for
                        ' everything else. The row is found again by its displayed text, which for
                        ' type 7 is the raw form.
                        If FeedColl(SSSrhObj).STypeNo = "1" Or FeedColl(SSSrhObj).STypeNo = "6" Then
                            Dim index As Integer
                            index = -1
                            index = fgV.FindRow(SSSrhObj, 0, 0, True, True, False)
                            If Not index = -1 Then
                                rngCell = fgV.GetCellRange(index, 4)
                                rngCell.Style = fgV.Styles.Item(CType(21, C1.Win.C1FlexGrid.CellStyleEnum))
                            End If
                        Else
                            Dim index As Integer
                            index = -1
                            ' The search text must match what was added to the grid, hence the
                            ' conversion back to raw form for type 7.
                            index = fgV.FindRow(If(FeedColl(SSSrhObj).STypeNo = "7", ForeignFuturesDefaultContract.CyrirelFormToRaw(SSSrhObj), SSSrhObj), 0, 0, True, True, False)
                            If Not index = -1 Then
                                rngCell = fgV.GetCellRange(index, 4)
                                rngCell.Style = fgV.Styles.Item(CType(20, C1.Win.C1FlexGrid.CellStyleEnum))
                            End If
                        End If

                        menuRmvSym.Enabled = True
                        ' FindSSFeeder picks the feed name that chooses the manager below. A name
                        ' matching no branch subscribes nothing, but the record and grid row have
                        ' already been added.
                        buffer = FindSSFeeder(SSSrhObj)

                        'consolidate subscription in one message
                        Dim subscibeList As New ArrayList
                        If buffer = fFeedName Or buffer = MAINIndex Then
                            ' Each branch opens its connection first when the matching SSConnected
                            ' flag is False, so SubscribeList goes to a connected manager.
                            If SSConnected2 = False Then
                                SSConn2()
                            End If
                            Dim fut As PMPmanager.PMPtopic
                            With fut
                                .topicName = SymbolTopic(buffer, SSSrhObj)
                                ' MAINIndex shares fPmpMgr with fFeedName but requests a different
                                ' fid list.
                                If buffer = MAINIndex Then
                                    .fidJson = "{""fids"":[""F001"",""F011"",""F017"",""F208""]}"
                                Else
                                    .fidJson = "{""fids"":[""P1"",""P11"",""P17"",""P400"",""P401"",""P402"",""P403"",""P404"",""P410"",""P411"",""P412"",""P413"",""P414"",""P201""]}"
                                End If

                            End With
                            ' The topic goes in a list so that the manager sends a single
                            ' subscription message.
                            subscibeList.Add(fut)
                            fPmpMgr.SubscribeList(subscibeList)
                        ElseIf buffer = sFeedName Then
                            If SSConnected1 = False Then
                                SSConn1()
                            End If
                            Dim sharebond As PMPmanager.PMPtopic
                            With sharebond
                                .topicName = SymbolTopic(buffer, SSSrhObj)

                                .fidJson = "{""fids"":[""P1"",""P5"",""P12"",""P23"",""P27"",""P31"",""P400"",""P410"",""P201""]}"
                            End With
                            subscibeList.Add(sharebond)
                            sPmpMgr.SubscribeList(subscibeList)
                        ElseIf buffer = patsFeedName Then
                            If SSConnected3 = False Then
                                SSConn3()
                            End If

                            Dim patsopt As PMPmanager.PMPtopic
                            With patsopt
                                .topicName = SymbolTopic(buffer, SSSrhObj)
                                .fidJson = "{""fids"":[""F003"",""F005"",""F006"",""F009"",""F010"",""F033"",""F034"",""F035"",""F036"",""F047"",""F056"",""F057"",""F063"",""F064"",""F100""]}"

                            End With
                            subscibeList.Add(patsopt)
                            patsPmpMgr.SubscribeList(subscibeList)
                        ElseIf buffer = ffFeedName Then
                            If SSConnected4 = False Then
                                SSConn4()
                            End If

                            Dim ffopt As PMPmanager.PMPtopic
                            With ffopt
                                .topicName = SymbolTopic(buffer, SSSrhObj)
                                .fidJson = "{""fids"":[""F003"",""F005"",""F006"",""F009"",""F010"",""F033"",""F034"",""F035"",""F036"",""F047"",""F056"",""F057"",""F063"",""F064"",""F100""]}"

                            End With
                            subscibeList.Add(ffopt)
                            ffFeedPmpMgr.SubscribeList(subscibeList)
                        ElseIf buffer = XATSFeedName Then
                            If SSConnected5 = False Then
                                SSConn5()
                            End If

                            Dim xFX As PMPmanager.PMPtopic
                            With xFX
                                'fid05, fid06, fid47
                                .topicName = SymbolTopic(buffer, SSSrhObj)
                                .fidJson = "{""fids"":[""FID05"",""FID06"",""FID47""]}"

                            End With
                            subscibeList.Add(xFX)
                            XATSPmpMgr.SubscribeList(subscibeList)
                        End If

                        ' A history thread starts for every added symbol except type 7.
                        If Not (FeedColl(SSSrhObj).STypeNo = "7") Then
                            startHisThread(SSSrhObj)
                        End If

                    End If
                End If
            End If
        Catch ex As Exception
            ' Failures anywhere in the add path are only logged, and steps finished before the
            ' failure, such as collection or grid additions, stay in place.
            writeLog("Add Symbol Error, Err Source: " + Err.Source + ", Desc: " + Err.Description + " Method Name: " & Err.GetException.TargetSite.Name)
        End Try

    End Sub

    'Sector Symbol screen unmonitor process 
    Private Sub SSUnMon()
        Dim tempFeedName As String

        'unsubscibe in one message: change 
        Dim unsubscribeListF As New ArrayList()
        Dim unsubscribeListS As New ArrayList()
        Dim unsubscribeListP As New ArrayList()
        Dim unsubscribeListFF As New ArrayList()
        Dim unsubscribeListX As New ArrayList()
        Dim index As Integer

        ' Row 0 is skipped; data rows start at index 1, and an empty grid produces no calls.
        For index = 1 To fgV.Rows.Count - 1 Step 1
            ' Type 7 rows show the raw form, so every row is converted back to Cyrirel form
            ' before its feed is looked up.
            Dim objectNameNow As String = ForeignFuturesDefaultContract.RawToCyrirelForm(CStr(fgV.GetData(index, 0)))
            tempFeedName = FindSSFeeder(objectNameNow)

            ' PMPtopic is assigned without New, so it behaves as a value type, and each Add stores
            ' a copy. Reusing dele on the next row therefore leaves earlier list entries
            ' unchanged.
            Dim dele As PMPmanager.PMPtopic
            dele.topicName = SymbolTopic(tempFeedName, objectNameNow)
            ' Each branch repeats the fid list used when that feeder was subscribed, so topic and
            ' fids match the original subscription; rows whose feeder matches no branch are
            ' skipped.
            If tempFeedName = fFeedName Or tempFeedName = MAINIndex Then
                If tempFeedName = MAINIndex Then
                    dele.fidJson = "{""fids"":[""F001"",""F011"",""F017"",""F208""]}"
                Else
                    dele.fidJson = "{""fids"":[""P1"",""P11"",""P17"",""P400"",""P401"",""P402"",""P403"",""P404"",""P410"",""P411"",""P412"",""P413"",""P414"",""P201""]}"
                End If

                unsubscribeListF.Add(dele)
            ElseIf tempFeedName = sFeedName Then
                dele.fidJson = "{""fids"":[""P1"",""P5"",""P12"",""P23"",""P27"",""P31"",""P400"",""P410"",""P201""]}"
                unsubscribeListS.Add(dele)
            ElseIf tempFeedName = patsFeedName Then
                dele.fidJson = "{""fids"":[""F003"",""F005"",""F006"",""F009"",""F010"",""F033"",""F034"",""F035"",""F036"",""F047"",""F056"",""F057"",""F063"",""F064"",""F100""]}"
                unsubscribeListP.Add(dele)
            ElseIf tempFeedName = ffFeedName Then
                dele.fidJson = "{""fids"":[""F003"",""F005"",""F006"",""F009"",""F010"",""F033"",""F034"",""F035"",""F036"",""F047"",""F056"",""F057"",""F063"",""F064"",""F100""]}"
                unsubscribeListFF.Add(dele)
            ElseIf tempFeedName = XATSFeedName Then
                dele.fidJson = "{""fids"":[""FID05"",""FID06"",""FID47""]}"
                unsubscribeListX.Add(dele)
            End If

        Next index

        ' Managers with no rows in the grid receive no call.
        If unsubscribeListF.Count > 0 Then
            fPmpMgr.UnsubscribeList(unsubscribeListF)
        End If
        If unsubscribeListS.Count > 0 Then
            sPmpMgr.UnsubscribeList(unsubscribeListS)
        End If
        If unsubscribeListP.Count > 0 Then
            patsPmpMgr.UnsubscribeList(unsubscribeListP)
        End If
        If unsubscribeListFF.Count > 0 Then
            ffFeedPmpMgr.UnsubscribeList(unsubscribeListFF)
        End If
        If unsubscribeListX.Count > 0 Then
            XATSPmpMgr.UnsubscribeList(unsubscribeListX)
        End If
    End Sub

End Class
