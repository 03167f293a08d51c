''' <summary>
''' Downloads the missing price history for one symbol from a web service, page by page, and passes
''' each accepted record to SendTrade with its time shifted back by HourAdj hours. Progress is kept
''' in LastDataColl under the symbol's key. Its LastDataTime is the start time of every request, and
''' it moves forward to the timestamp of each record that is sent, so the next page or the next run
''' resumes from there. A symbol with a stored record resumes from that record; a new symbol first
''' gets a record whose start time depends on its type number. After each symbol finishes, the code
''' checks whether every symbol in mRcdColl has LoadHisDone set, and if so it shows the frmHisFin
''' dialog. Any runtime error is written to the log and ends the call.
''' </summary>
Public Class cWriteHistoryDoer
    ''' <summary>
    ''' Must be set before WriteHistory runs; it is the key for every lookup in LastDataColl,
    ''' mRcdColl, mRcdCollAll and FeedColl, and the name passed to the web service and to SendTrade.
    ''' </summary>
    Friend symbol As String
    Public Sub WriteHistory()
        ' Any runtime error jumps to WHerr and only logs it, so a failed symbol keeps MetaOn and
        ' LoadHisDone False and is not marked DownloadingHistoryDone.
        On Error GoTo WHerr

        Dim i As Integer, nDays As Integer
        Dim datetemp As Date
        Dim fenge() As String
        Dim lastinformationreceivedtime As Date
        Dim enlasttime As Date
        Dim enstartdatetime As Date
        Dim CollectionItem As cMetaRecord
        Dim Seq As Integer
        Dim sInfo As String
        Dim getdatastring As String

        '2004/4/23增加历史数据补足代码
        Dim reconnectTries As Integer
        Dim LastData As cLastData
        Dim SymbolTypeNo As String
        Dim ctrhis As Boolean
        Dim SendTradeRefVal As Integer
        Dim SendTradeRet As Integer
        Dim tTradingStatus As cTradingStatus

        Dim myculture As System.Globalization.CultureInfo

        ' This thread then reads and writes dates day first, so the "day month year time" strings
        ' built below and the timestamps in the reply are read with the day before the month.
        myculture = New System.Globalization.CultureInfo("en-US")
        myculture.DateTimeFormat.FullDateTimePattern = "d/M/yyyy HH:mm:ss"
        myculture.DateTimeFormat.ShortDatePattern = "d/M/yyyy"
        System.Threading.Thread.CurrentThread.CurrentCulture = myculture

        ' With the meta server off, the symbol is marked as finished at once; nothing is fetched
        ' and the all-symbols check and dialog are skipped.
        If Not MetaServerOn Then
            tTradingStatus = getTrade(symbol)
            If tTradingStatus Is Nothing Then
                Exit Sub
            End If
            tTradingStatus.DownloadingHistoryDone = True
            Exit Sub
        End If

        ' Resume branch: a stored record for the symbol exists, so the download continues from its
        ' LastDataTime.
        If LastSymExist(symbol) Then
            ' Both flags stay False for the whole download and are set True only after the last
            ' page, so the all-symbols check below treats this symbol as unfinished until then.
            LastDataColl.Item(symbol).LoadHisDone = False
            mRcdColl.Item(symbol).MetaOn = False
            SymbolTypeNo = FeedColl.Item(symbol).STypeNo

            ' For type 1, a stored time from an earlier day is dropped and the download restarts
            ' today at StkHDAS, so older days are never requested.
            If SymbolTypeNo = 1 Then
                If LastDataColl(symbol).LastDataTime.Date <> Now.Date Then
                    LastDataColl(symbol).LastDataTime = CDate(Now.Day & " " & Now.Month & " " & Now.Year & " " & StkHDAS)
                End If
            End If

            ' One pass of this loop fetches and processes one page; Seq carries the continuation
            ' number from one reply into the next request and is 0 on the first request because it
            ' is a fresh local.
            Do
                enlasttime = WEBService.GetTime(SymbolTypeNo)
                ' The heartbeat is checked before each request and at most three reconnects are
                ' tried; after that the request is sent whatever the heartbeat says, and any
                ' exception it raises goes to WHerr.
                reconnectTries = 3
                Do While WEBService.HeartBeat <> "P" AndAlso reconnectTries > 0
                    reconnectJALTALIX()
                    reconnectTries = reconnectTries - 1
                Loop

                ' The request range runs from the stored LastDataTime to the end time just fetched
                ' for this type.
                getdatastring = WEBService.GetHisData(symbol, SymbolTypeNo, LastDataColl.Item(symbol).LastDataTime, enlasttime, Seq)

                ' When logging is on, the request parameters and the raw reply are both logged,
                ' including replies rejected just below.
                If isWriteDataLog Then
                    sInfo = "Input:  " & "Symbol:" & symbol & ", symTypeNo: " & SymbolTypeNo & ", LastDataColl.Item(symbol).LastDataTime: " & LastDataColl.Item(symbol).LastDataTime & ", EnTime: " & enlasttime & ", Seq: " & Seq
                    writeHisDataLog(sInfo)
                    writeHisDataLog("Output: " & getdatastring)
                End If

                ' A reply must start with a 10-digit number; a shorter or non-numeric reply ends
                ' the download with Seq 0, and the symbol is still marked done after the loop.
                If getdatastring.Length >= 10 Then
                    If IsNumeric(getdatastring.Substring(0, 10)) Then
                        ' For example a reply starting "0000000005" gives Seq 5, so the next
                        ' request asks for the page after it, while "0000000000" gives 0 and this
                        ' page is the last.
                        Seq = CInt(getdatastring.Substring(0, 10))
                        getdatastring = getdatastring.Substring(10, getdatastring.Length - 10)
                    Else
                        Seq = 0
                        Exit Do
                    End If
                Else
                    Seq = 0
                    Exit Do
                End If

                ' The rest of the reply is a "~"-separated list of triples: fenge(i*3) is scaled
                ' and sent as an integer, fenge(i*3+1) is the second integer field, and
                ' fenge(i*3+2) is the timestamp.
                fenge = Split(getdatastring, "~")
                nDays = UBound(fenge)
                If nDays > 0 Then
                    ' The limit is a fractional quotient, so the guard on the next line stops at
                    ' the first i not below nDays/3; with six fields and a trailing "~", UBound is
                    ' 6 and i runs 0 and 1.
                    For i = 0 To nDays / 3
                        If i >= nDays / 3 Then Exit For

                        '日期格式转化*********
                        lastinformationreceivedtime = fenge(i * 3 + 2)

                        ' Types other than 6, 1 and 8 are filtered by time of day against the AM,
                        ' PM and T1 windows. When T1End is after 06:00, T1 is checked as one span
                        ' T1Start..T1End; otherwise it wraps past midnight and is checked as
                        ' T1Start..23:59:59 and 00:00:00..T1End. For example, with T1Start 21:00
                        ' and T1End 01:00, both 23:30 and 00:30 pass. Records outside every window
                        ' are skipped and do not advance LastDataTime.
                        If SymbolTypeNo <> 6 And SymbolTypeNo <> 1 And SymbolTypeNo <> 8 Then ''股票类型

                            'For T1 crossing midnight
                            If ((DateDiff(DateInterval.Second, CDate(AMStart), CDate(Format(lastinformationreceivedtime, "HH:mm:ss"))) >= 0) And (DateDiff(DateInterval.Second, CDate(Format(lastinformationreceivedtime, "HH:mm:ss")), CDate(AMEnd)) >= 0)) Or ((DateDiff(DateInterval.Second, CDate(PMStart), CDate(Format(lastinformationreceivedtime, "HH:mm:ss"))) >= 0) And (DateDiff(DateInterval.Second, CDate(Format(lastinformationreceivedtime, "HH:mm:ss")), CDate(PMEnd)) >= 0)) _
                                Or ((CDate(T1End).TimeOfDay.CompareTo(TimeSpan.FromHours(6)) > 0 AndAlso DateDiff(DateInterval.Second, CDate(T1Start), CDate(Format(lastinformationreceivedtime, "HH:mm:ss"))) >= 0) And (DateDiff(DateInterval.Second, CDate(Format(lastinformationreceivedtime, "HH:mm:ss")), CDate(T1End)) >= 0)) _
                                Or ((CDate(T1End).TimeOfDay.CompareTo(TimeSpan.FromHours(6)) <= 0 AndAlso DateDiff(DateInterval.Second, CDate(T1Start), CDate(Format(lastinformationreceivedtime, "HH:mm:ss"))) >= 0) And (DateDiff(DateInterval.Second, CDate(Format(lastinformationreceivedtime, "HH:mm:ss")), CDate(TimeSpan.FromDays(1).Subtract(TimeSpan.FromSeconds(1)).ToString())) >= 0)) _
                                Or ((CDate(T1End).TimeOfDay.CompareTo(TimeSpan.FromHours(6)) <= 0 AndAlso DateDiff(DateInterval.Second, CDate(TimeSpan.FromHours(0).ToString()), CDate(Format(lastinformationreceivedtime, "HH:mm:ss"))) >= 0) And (DateDiff(DateInterval.Second, CDate(Format(lastinformationreceivedtime, "HH:mm:ss")), CDate(T1End)) >= 0)) Then
                                'if last datetime of item T1 period crossing midnight, then first datetime of item T1 period crossing midnight
                                datetemp = lastinformationreceivedtime
                                ' Times inside an edge zone of a window are snapped to that zone's
                                ' RndDn or RndUp time while the date is kept; the first matching
                                ' zone wins, and times in no zone are left unchanged.
                                If (DateDiff(DateInterval.Second, CDate(AMStart), CDate(Format(lastinformationreceivedtime, "HH:mm:ss"))) >= 0) And (DateDiff(DateInterval.Second, CDate(Format(lastinformationreceivedtime, "HH:mm:ss")), CDate(AMStartRndDn)) >= 0) Then
                                    datetemp = datetemp.Date.Add(CDate(AMStartRndDn).TimeOfDay)
                                ElseIf (DateDiff(DateInterval.Second, CDate(AMEndRndUp), CDate(Format(lastinformationreceivedtime, "HH:mm:ss"))) >= 0) And (DateDiff(DateInterval.Second, CDate(Format(lastinformationreceivedtime, "HH:mm:ss")), CDate(AMEnd)) >= 0) Then
                                    datetemp = datetemp.Date.Add(CDate(AMEndRndUp).TimeOfDay)
                                ElseIf (DateDiff(DateInterval.Second, CDate(PMStart), CDate(Format(lastinformationreceivedtime, "HH:mm:ss"))) >= 0) And (DateDiff(DateInterval.Second, CDate(Format(lastinformationreceivedtime, "HH:mm:ss")), CDate(PMStartRndDn)) >= 0) Then
                                    datetemp = datetemp.Date.Add(CDate(PMStartRndDn).TimeOfDay)
                                ElseIf (DateDiff(DateInterval.Second, CDate(PMEndRndUp), CDate(Format(lastinformationreceivedtime, "HH:mm:ss"))) >= 0) And (DateDiff(DateInterval.Second, CDate(Format(lastinformationreceivedtime, "HH:mm:ss")), CDate(PMEnd)) >= 0) Then
                                    datetemp = datetemp.Date.Add(CDate(PMEndRndUp).TimeOfDay)
                                ElseIf (DateDiff(DateInterval.Second, CDate(T1Start), CDate(Format(lastinformationreceivedtime, "HH:mm:ss"))) >= 0) And (DateDiff(DateInterval.Second, CDate(Format(lastinformationreceivedtime, "HH:mm:ss")), CDate(T1StartRndDn)) >= 0) Then
                                    datetemp = datetemp.Date.Add(CDate(T1StartRndDn).TimeOfDay)
                                ElseIf (DateDiff(DateInterval.Second, CDate(T1EndRndUp), CDate(Format(lastinformationreceivedtime, "HH:mm:ss"))) >= 0) And (DateDiff(DateInterval.Second, CDate(Format(lastinformationreceivedtime, "HH:mm:ss")), CDate(T1End)) >= 0) Then
                                    datetemp = datetemp.Date.Add(CDate(T1EndRndUp).TimeOfDay)
                                Else
                                    datetemp = lastinformationreceivedtime
                                End If
                                ' The sent time is one minute before the snapped time and then
                                ' HourAdj hours earlier. For example, if AMStart were 09:15:00 and
                                ' AMStartRndDn 09:16:00, a record at 09:15:30 becomes 09:16:00,
                                ' then 09:15:00, and with HourAdj 8 it is sent as 01:15:00.
                                datetemp = datetemp.AddMinutes(-1)
                                enstartdatetime = datetemp.AddHours(-HourAdj)
                                ' The first field is multiplied by 1000 before CInt and sent with
                                ' the constant 1000, so three decimal places survive the integer
                                ' conversion.
                                SendTradeRet = SendTrade(symbol, CInt(fenge(i * 3) * 1000), 0, 0, 0, 0, 0, 1000, CInt(fenge(i * 3 + 1)), 0, enstartdatetime.Year, enstartdatetime.Month, enstartdatetime.Day, enstartdatetime.Hour, enstartdatetime.Minute, enstartdatetime.Second, SendTradeRefVal)
                                ' The raw received time is stored, not the shifted one sent above,
                                ' so the next request resumes in server time.
                                mRcdCollAll.Item(symbol).ldate = lastinformationreceivedtime

                                LastDataColl.Item(symbol).LastDataTime = lastinformationreceivedtime
                            End If
                        Else
                            ' Types 6 and 1 accept only records whose time of day lies in
                            ' StkHDBS..StkHDBE or StkHDAS..StkHDAE; other records are skipped
                            ' without moving LastDataTime.
                            If SymbolTypeNo = 6 Then
                                If ((DateDiff(DateInterval.Second, CDate(StkHDBS), CDate(Format(lastinformationreceivedtime, "HH:mm:ss"))) >= 0) And (DateDiff(DateInterval.Second, CDate(Format(lastinformationreceivedtime, "HH:mm:ss")), CDate(StkHDBE)) >= 0)) Or ((DateDiff(DateInterval.Second, CDate(Format(lastinformationreceivedtime, "HH:mm:ss")), CDate(StkHDAE)) >= 0) And (DateDiff(DateInterval.Second, CDate(StkHDAS), CDate(Format(lastinformationreceivedtime, "HH:mm:ss"))) >= 0)) Then

                                    ' Here HourAdj is subtracted from the hour field alone, while
                                    ' the year, month, day, minute and second are passed through
                                    ' unchanged.
                                    SendTradeRet = SendTrade(symbol, CInt(fenge(i * 3) * 1000), 0, 0, 0, 0, 0, 1000, CInt(fenge(i * 3 + 1)), 0, lastinformationreceivedtime.Year, lastinformationreceivedtime.Month, lastinformationreceivedtime.Day, lastinformationreceivedtime.Hour - HourAdj, lastinformationreceivedtime.Minute, lastinformationreceivedtime.Second, SendTradeRefVal)
                                    mRcdCollAll.Item(symbol).ldate = lastinformationreceivedtime

                                    LastDataColl.Item(symbol).LastDataTime = lastinformationreceivedtime
                                End If
                            End If

                            If SymbolTypeNo = 1 Then
                                If ((DateDiff(DateInterval.Second, CDate(StkHDBS), CDate(Format(lastinformationreceivedtime, "HH:mm:ss"))) >= 0) And (DateDiff(DateInterval.Second, CDate(Format(lastinformationreceivedtime, "HH:mm:ss")), CDate(StkHDBE)) >= 0)) Or ((DateDiff(DateInterval.Second, CDate(Format(lastinformationreceivedtime, "HH:mm:ss")), CDate(StkHDAE)) >= 0) And (DateDiff(DateInterval.Second, CDate(StkHDAS), CDate(Format(lastinformationreceivedtime, "HH:mm:ss"))) >= 0)) Then
                                    ' Type 1 is sent like type 6, except that 0 is sent in place
                                    ' of the second field.
                                    SendTradeRet = SendTrade(symbol, CInt(fenge(i * 3) * 1000), 0, 0, 0, 0, 0, 1000, 0, 0, lastinformationreceivedtime.Year, lastinformationreceivedtime.Month, lastinformationreceivedtime.Day, lastinformationreceivedtime.Hour - HourAdj, lastinformationreceivedtime.Minute, lastinformationreceivedtime.Second, SendTradeRefVal)
                                    mRcdCollAll.Item(symbol).ldate = lastinformationreceivedtime

                                    LastDataColl.Item(symbol).LastDataTime = lastinformationreceivedtime
                                End If
                            End If

                            If SymbolTypeNo = 8 Then
                                '外汇没有交易量
                                enstartdatetime = lastinformationreceivedtime.AddHours(-HourAdj)
                                ' Type 8 has no time window, so every record is sent. It uses a
                                ' scale of 100000, and AddHours shifts the whole date-time so the
                                ' day changes when the shift crosses midnight.
                                SendTradeRet = SendTrade(symbol, CInt(fenge(i * 3) * 100000), 0, 0, 0, 0, 0, 100000, 0, 0, enstartdatetime.Year, enstartdatetime.Month, enstartdatetime.Day, enstartdatetime.Hour, enstartdatetime.Minute, enstartdatetime.Second, SendTradeRefVal)
                                mRcdCollAll.Item(symbol).ldate = lastinformationreceivedtime

                                LastDataColl.Item(symbol).LastDataTime = lastinformationreceivedtime
                            End If
                        End If
                        ' The pause of MetaDelay milliseconds follows every record, including
                        ' skipped ones, so a long page takes at least its record count times
                        ' MetaDelay.
                        Threading.Thread.Sleep(MetaDelay)
                    Next
                End If
                ' Called once per page, after that page's LastDataTime updates.
                LastDataSave()
            Loop Until Seq <= 0

            ' Reached after the last page or a rejected reply; an exception skips these lines and
            ' leaves both flags False.
            mRcdColl.Item(symbol).MetaOn = True
            LastDataColl.Item(symbol).LoadHisDone = True
        Else
            ' New-symbol branch: no stored record exists, so one is created with a start time
            ' chosen by the type number.
            mRcdColl.Item(symbol).MetaOn = False
            SymbolTypeNo = FeedColl.Item(symbol).STypeNo

            LastData = New cLastData
            With LastData
                .Symbol = symbol
                .LoadHisDone = False
                ' Types 6 and 1 start today at StkHDAS, the same time the resume branch uses for
                ' type 1 on a new day.
                If SymbolTypeNo = 6 Or SymbolTypeNo = 1 Then
                    getdatastring = Now.Day & " " & Now.Month & " " & Now.Year & " " & StkHDAS
                ElseIf SymbolTypeNo = 8 Then
                    ' Type 8 starts at 05:00:00 on Last14Date.
                    getdatastring = Last14Date.Day & " " & Last14Date.Month & " " & Last14Date.Year & " " & "05:00:00"
                Else
                    ' All other types start at FutHDAS on LastTradingDate.
                    getdatastring = LastTradingDate.Day & " " & LastTradingDate.Month & " " & LastTradingDate.Year & " " & FutHDAS
                End If
                ' The string is turned into a Date under the day-first culture set at the top.
                .LastDataTime = getdatastring
            End With
            ' The record is added under the symbol's key, so later runs take the resume branch
            ' instead.
            LastDataColl.Add(LastData, symbol)

            ' The paging and record handling below match the resume branch step for step.
            Do
                enlasttime = WEBService.GetTime(SymbolTypeNo)
                reconnectTries = 3
                Do While WEBService.HeartBeat <> "P" AndAlso reconnectTries > 0
                    reconnectJALTALIX()
                    reconnectTries = reconnectTries - 1
                Loop

                ' The first request starts at the seeded time and passes Seq 0.
                getdatastring = WEBService.GetHisData(symbol, SymbolTypeNo, LastDataColl.Item(symbol).LastDataTime, enlasttime, Seq)
                If isWriteDataLog Then
                    sInfo = "Input:  " & "Symbol:" & symbol & ", symTypeNo: " & SymbolTypeNo & ", LastDataColl.Item(symbol).LastDataTime: " & LastDataColl.Item(symbol).LastDataTime & ", EnTime: " & enlasttime & ", Seq: " & Seq
                    writeHisDataLog(sInfo)
                    writeHisDataLog("Output: " & getdatastring)
                End If
                If getdatastring.Length >= 10 Then
                    If IsNumeric(getdatastring.Substring(0, 10)) Then
                        Seq = CInt(getdatastring.Substring(0, 10))
                        getdatastring = getdatastring.Substring(10, getdatastring.Length - 10)
                    Else
                        Seq = 0
                        Exit Do
                    End If
                Else
                    Seq = 0
                    Exit Do
                End If

                fenge = Split(getdatastring, "~")
                nDays = UBound(fenge)
                If nDays > 0 Then
                    ' The same triple layout and stopping rule apply as in the resume branch.
                    For i = 0 To nDays / 3
                        If i >= nDays / 3 Then Exit For

                        '日期格式转化*********
                        lastinformationreceivedtime = fenge(i * 3 + 2)

                        ' The same AM, PM and wrapped-T1 window filter is applied as in the resume
                        ' branch.
                        If SymbolTypeNo <> 6 And SymbolTypeNo <> 1 And SymbolTypeNo <> 8 Then ''股票类型

                            'For T1 crossing midnight
                            If ((DateDiff(DateInterval.Second, CDate(AMStart), CDate(Format(lastinformationreceivedtime, "HH:mm:ss"))) >= 0) And (DateDiff(DateInterval.Second, CDate(Format(lastinformationreceivedtime, "HH:mm:ss")), CDate(AMEnd)) >= 0)) Or ((DateDiff(DateInterval.Second, CDate(PMStart), CDate(Format(lastinformationreceivedtime, "HH:mm:ss"))) >= 0) And (DateDiff(DateInterval.Second, CDate(Format(lastinformationreceivedtime, "HH:mm:ss")), CDate(PMEnd)) >= 0)) _
                                Or ((CDate(T1End).TimeOfDay.CompareTo(TimeSpan.FromHours(6)) > 0 AndAlso DateDiff(DateInterval.Second, CDate(T1Start), CDate(Format(lastinformationreceivedtime, "HH:mm:ss"))) >= 0) And (DateDiff(DateInterval.Second, CDate(Format(lastinformationreceivedtime, "HH:mm:ss")), CDate(T1End)) >= 0)) _
                                Or ((CDate(T1End).TimeOfDay.CompareTo(TimeSpan.FromHours(6)) <= 0 AndAlso DateDiff(DateInterval.Second, CDate(T1Start), CDate(Format(lastinformationreceivedtime, "HH:mm:ss"))) >= 0) And (DateDiff(DateInterval.Second, CDate(Format(lastinformationreceivedtime, "HH:mm:ss")), CDate(TimeSpan.FromDays(1).Subtract(TimeSpan.FromSeconds(1)).ToString())) >= 0)) _
                                Or ((CDate(T1End).TimeOfDay.CompareTo(TimeSpan.FromHours(6)) <= 0 AndAlso DateDiff(DateInterval.Second, CDate(TimeSpan.FromHours(0).ToString()), CDate(Format(lastinformationreceivedtime, "HH:mm:ss"))) >= 0) And (DateDiff(DateInterval.Second, CDate(Format(lastinformationreceivedtime, "HH:mm:ss")), CDate(T1End)) >= 0)) Then
                                'if last datetime of item T1 period crossing midnight, then first datetime of item T1 period crossing midnight
                                datetemp = lastinformationreceivedtime
                                ' The same edge-zone snapping is applied, with the first matching
                                ' zone winning.
                                If (DateDiff(DateInterval.Second, CDate(AMStart), CDate(Format(lastinformationreceivedtime, "HH:mm:ss"))) >= 0) And (DateDiff(DateInterval.Second, CDate(Format(lastinformationreceivedtime, "HH:mm:ss")), CDate(AMStartRndDn)) >= 0) Then
                                    datetemp = datetemp.Date.Add(CDate(AMStartRndDn).TimeOfDay)
                                ElseIf (DateDiff(DateInterval.Second, CDate(AMEndRndUp), CDate(Format(lastinformationreceivedtime, "HH:mm:ss"))) >= 0) And (DateDiff(DateInterval.Second, CDate(Format(lastinformationreceivedtime, "HH:mm:ss")), CDate(AMEnd)) >= 0) Then
                                    datetemp = datetemp.Date.Add(CDate(AMEndRndUp).TimeOfDay)
                                ElseIf (DateDiff(DateInterval.Second, CDate(PMStart), CDate(Format(lastinformationreceivedtime, "HH:mm:ss"))) >= 0) And (DateDiff(DateInterval.Second, CDate(Format(lastinformationreceivedtime, "HH:mm:ss")), CDate(PMStartRndDn)) >= 0) Then
                                    datetemp = datetemp.Date.Add(CDate(PMStartRndDn).TimeOfDay)
                                ElseIf (DateDiff(DateInterval.Second, CDate(PMEndRndUp), CDate(Format(lastinformationreceivedtime, "HH:mm:ss"))) >= 0) And (DateDiff(DateInterval.Second, CDate(Format(lastinformationreceivedtime, "HH:mm:ss")), CDate(PMEnd)) >= 0) Then
                                    datetemp = datetemp.Date.Add(CDate(PMEndRndUp).TimeOfDay)
                                ElseIf (DateDiff(DateInterval.Second, CDate(T1Start), CDate(Format(lastinformationreceivedtime, "HH:mm:ss"))) >= 0) And (DateDiff(DateInterval.Second, CDate(Format(lastinformationreceivedtime, "HH:mm:ss")), CDate(T1StartRndDn)) >= 0) Then
                                    datetemp = datetemp.Date.Add(CDate(T1StartRndDn).TimeOfDay)
                                ElseIf (DateDiff(DateInterval.Second, CDate(T1EndRndUp), CDate(Format(lastinformationreceivedtime, "HH:mm:ss"))) >= 0) And (DateDiff(DateInterval.Second, CDate(Format(lastinformationreceivedtime, "HH:mm:ss")), CDate(T1End)) >= 0) Then
                                    datetemp = datetemp.Date.Add(CDate(T1EndRndUp).TimeOfDay)
                                Else
                                    datetemp = lastinformationreceivedtime
                                End If

                                ' The same one-minute step back is applied before the HourAdj
                                ' shift.
                                datetemp = datetemp.AddMinutes(-1)

                                enstartdatetime = datetemp.AddHours(-HourAdj)
                                ' The first field is scaled by 1000 as in the resume branch.
                                SendTradeRet = SendTrade(symbol, CInt(fenge(i * 3) * 1000), 0, 0, 0, 0, 0, 1000, CInt(fenge(i * 3 + 1)), 0, enstartdatetime.Year, enstartdatetime.Month, enstartdatetime.Day, enstartdatetime.Hour, enstartdatetime.Minute, enstartdatetime.Second, SendTradeRefVal)
                                mRcdCollAll.Item(symbol).ldate = lastinformationreceivedtime

                                ' The unshifted time is saved as the resume point.
                                LastDataColl.Item(symbol).LastDataTime = lastinformationreceivedtime
                            End If
                        Else

                            If SymbolTypeNo = 6 Then
                                ' Type 6 uses the two StkHD windows and subtracts HourAdj from the
                                ' hour field only.
                                If ((DateDiff(DateInterval.Second, CDate(StkHDBS), CDate(Format(lastinformationreceivedtime, "HH:mm:ss"))) >= 0) And (DateDiff(DateInterval.Second, CDate(Format(lastinformationreceivedtime, "HH:mm:ss")), CDate(StkHDBE)) >= 0)) Or ((DateDiff(DateInterval.Second, CDate(Format(lastinformationreceivedtime, "HH:mm:ss")), CDate(StkHDAE)) >= 0) And (DateDiff(DateInterval.Second, CDate(StkHDAS), CDate(Format(lastinformationreceivedtime, "HH:mm:ss"))) >= 0)) Then
                                    SendTradeRet = SendTrade(symbol, CInt(fenge(i * 3) * 1000), 0, 0, 0, 0, 0, 1000, CInt(fenge(i * 3 + 1)), 0, lastinformationreceivedtime.Year, lastinformationreceivedtime.Month, lastinformationreceivedtime.Day, lastinformationreceivedtime.Hour - HourAdj, lastinformationreceivedtime.Minute, lastinformationreceivedtime.Second, SendTradeRefVal)
                                    mRcdCollAll.Item(symbol).ldate = lastinformationreceivedtime

                                    LastDataColl.Item(symbol).LastDataTime = lastinformationreceivedtime
                                End If
                            End If

                            If SymbolTypeNo = 1 Then
                                ' Type 1 uses the same windows and sends 0 for the second field.
                                If ((DateDiff(DateInterval.Second, CDate(StkHDBS), CDate(Format(lastinformationreceivedtime, "HH:mm:ss"))) >= 0) And (DateDiff(DateInterval.Second, CDate(Format(lastinformationreceivedtime, "HH:mm:ss")), CDate(StkHDBE)) >= 0)) Or ((DateDiff(DateInterval.Second, CDate(Format(lastinformationreceivedtime, "HH:mm:ss")), CDate(StkHDAE)) >= 0) And (DateDiff(DateInterval.Second, CDate(StkHDAS), CDate(Format(lastinformationreceivedtime, "HH:mm:ss"))) >= 0)) Then
                                    SendTradeRet = SendTrade(symbol, CInt(fenge(i * 3) * 1000), 0, 0, 0, 0, 0, 1000, 0, 0, lastinformationreceivedtime.Year, lastinformationreceivedtime.Month, lastinformationreceivedtime.Day, lastinformationreceivedtime.Hour - HourAdj, lastinformationreceivedtime.Minute, lastinformationreceivedtime.Second, SendTradeRefVal)
                                    mRcdCollAll.Item(symbol).ldate = lastinformationreceivedtime

                                    LastDataColl.Item(symbol).LastDataTime = lastinformationreceivedtime
                                End If
                            End If

                            If SymbolTypeNo = 8 Then
                                '外汇没有交易量
                                enstartdatetime = lastinformationreceivedtime.AddHours(-HourAdj)
                                ' Type 8 is sent unfiltered, with a scale of 100000 and a whole
                                ' date-time shift.
                                SendTradeRet = SendTrade(symbol, CInt(fenge(i * 3) * 100000), 0, 0, 0, 0, 0, 100000, 0, 0, enstartdatetime.Year, enstartdatetime.Month, enstartdatetime.Day, enstartdatetime.Hour, enstartdatetime.Minute, enstartdatetime.Second, SendTradeRefVal)
                                mRcdCollAll.Item(symbol).ldate = lastinformationreceivedtime

                                LastDataColl.Item(symbol).LastDataTime = lastinformationreceivedtime
                            End If
                        End If
                        ' The pause follows every record here as well.
                        Threading.Thread.Sleep(MetaDelay)
                    Next
                End If
                ' Progress is saved once per page.
                LastDataSave()
            Loop Until Seq <= 0

            ' Set only after a normal end of the paging loop.
            mRcdColl.Item(symbol).MetaOn = True
            LastDataColl.Item(symbol).LoadHisDone = True
        End If

        ' The status flag is set only when getTrade returns an object; a missing one is skipped
        ' quietly.
        tTradingStatus = getTrade(symbol)
        If tTradingStatus IsNot Nothing Then
            tTradingStatus.DownloadingHistoryDone = True
        End If

        ctrhis = True
        ' Every symbol in mRcdColl must have LoadHisDone True before the completion dialog can
        ' appear; the first unfinished one ends the call.
        For Each CollectionItem In mRcdColl
            ' A symbol in mRcdColl with no LastDataColl entry raises an error here, which is
            ' logged through WHerr.
            If LastDataColl.Item(CollectionItem.symbol).LoadHisDone = False Then
                ctrhis = False
                Exit Sub
            End If
        Next

        If ctrhis Then
            ' The Nothing check means a call that finishes while the dialog is open finds fHisFin
            ' set and does not open a second dialog.
            If fHisFin Is Nothing Then
                fHisFin = New frmHisFin
                ' ShowDialog blocks this thread until the dialog closes; clearing fHisFin
                ' afterwards lets a later completion show it again.
                fHisFin.ShowDialog()
                fHisFin = Nothing
            End If
        End If

        Exit Sub

WHerr:
        ' Only the time and the error description are logged; the symbol name is not included, and
        ' the flags stay as they were when the error occurred.
        writeLog(Now & " cWriteHistoryDoer.WriteHistory error: " & Err.Description)
        Exit Sub

    End Sub
End Class
