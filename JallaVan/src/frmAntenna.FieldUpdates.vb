' Handles one field update from the market-data feeds and sends it to three places: a row of the
' fgV grid, the trading-status object returned by getTrade, and per-symbol cMetaRecord state. Once
' a trade on that record is complete, the record is either passed to SendTrade or buffered with
' InsertToAOBuffer. The connection ID decides how the raw key is mapped to a grid row and a record
' key, and which field IDs are read. Records gather price, quantity, transaction count and time
' across successive calls, so a send normally happens only after several fields for the same
' symbol have arrived in the expected order. Form-level state ties this handler to the rest of the
' form: the record collections, the session time strings, HourAdj and the tmrSaveLastData timer.
Imports PMPmanager.Net
Imports System.Web.Services.Protocols
Imports System.Runtime.InteropServices
Imports C1.Win.C1FlexGrid

Partial Public Class frmAntenna
    Inherits Form

	''' <summary>
	''' Called once per field update with a connection ID, a backslash-separated key, a field ID and
	''' the field value as text. Grid and trading-status updates need at least one SSConnected flag.
	''' Record updates also need MetaServerOn and a record for the mapped key. Each Exit Sub below
	''' also skips starting tmrSaveLastData at the end. Malformed values that make CDate, CInt,
	''' CDbl, CDec or ParseExact throw are not caught here and end the call.
	''' </summary>
	Public Sub _updateDisplay(ByVal conID As String, ByVal Key As String, ByVal Fid As String, ByVal Value As String)

        Dim lRet As Integer
        Dim errCode As Integer
        Dim rowNum As Integer
        Dim dtnow As DateTime = DateTime.Now
        Static iArray As Integer = 0

        ' for tracing - 20120307
        If (dtnow.Hour < 9 Or (dtnow.Hour = 9 And dtnow.Minute <= 50)) Then
            ' The enclosing time test lets updates through only up to 09:50:59 local time. For
            ' example, 09:50:30 passes (hour 9, minute 50), while 09:51:00 and 10:00:00 do not.
            ' The raw update is written only when isWriteDataLog is also set.
            If isWriteDataLog Then

                writeRTDataLog(conID & "," & Key & "," & Fid & "," & Value)
            End If
        End If


        'Save the meta records into metastock.
        'see if metastock need update.
		Dim keyTradingStatus As cTradingStatus
        ' Static keeps its value across calls. It is compared with the record's trade time in the
        ' fConID non-index send path, where an equal time stops the send.
        Static initDate As DateTime


        ' Order messages from connIDFUTADV go to processOrderMessage before the connection test
        ' below, so they are handled even when no SSConnected flag is set. They then carry on
        ' through the rest of the handler like any other update.
        If Fid = "P1" Then   ' disable this for querying.
            If conID = connIDFUTADV Then
                processOrderMessage(Value, "L")
            End If

        End If


        ' When all five connection flags are False, the grid, trading-status and record handling
        ' are all skipped. Only the timer start at the end still runs.
        If (SSConnected1 Or SSConnected2 Or SSConnected3 Or SSConnected4 Or SSConnected5) Then

            ' Keeps only the fourth backslash-separated segment, so a\b\c\XYZ becomes XYZ. A key
            ' with fewer than four segments throws IndexOutOfRangeException. Every lookup and
            ' SendTrade call below uses this shortened Key.
            Key = Split(Key, "\")(3)
            If conID = XATSConID Then
                ' FindRow searches column 0 from row 0 for a case-sensitive, whole-value match
                ' without wrapping, and returns -1 when nothing matches. Each feed converts its
                ' key first: ForexWDSToMS for XATS, mSymbolColl then CyrirelFormToRaw for the two
                ' futures feeds, and CyrirelFormToRaw alone for the rest.
                rowNum = fgV.FindRow(ForexWDSToMS(Key), 0, 0, True, True, False)
            ElseIf conID = patsConID Or conID = ffFeedConID Then
                rowNum = fgV.FindRow(ForeignFuturesDefaultContract.CyrirelFormToRaw(mSymbolColl.Item(Key)), 0, 0, True, True, False)
            Else
                rowNum = fgV.FindRow(ForeignFuturesDefaultContract.CyrirelFormToRaw(Key), 0, 0, True, True, False)
            End If

            ' Each connection block below checks rowNum and Value itself, so an unmatched row or
            ' an empty value leaves the grid untouched. Field IDs map to grid columns 0 to 3, and
            ' any other ID writes nothing to the grid.
            If conID = sConID Then

                If (rowNum <> -1) And (Value <> "") Then
                    If Fid = "P1" Then
                        fgV.SetData(rowNum, 0, Value)
                    ElseIf Fid = "P5" Then
                        fgV.SetData(rowNum, 1, Value)
                    ElseIf Fid = "P400" Then
                        fgV.SetData(rowNum, 2, Value)
                    ElseIf Fid = "P410" Then
                        fgV.SetData(rowNum, 3, Value)
                    End If

                End If

            End If

            If conID = fConID Then
                If (rowNum <> -1) And (Value <> "") Then
                    If Fid = "P1" Or Fid = "F001" Then
                        ' Bare HSI and HHI are renamed before display, so column 0 shows the same
                        ' _INDEX form that the record symbols are tested against further down.
                        If Value = "HSI" Then Value = "HSI_INDEX"
                        If Value = "HHI" Then Value = "HHI_INDEX"
                        fgV.SetData(rowNum, 0, Trim(Value))
                    ElseIf Fid = "P11" Or Fid = "F011" Then
                        fgV.SetData(rowNum, 1, Value)
                    ElseIf Fid = "P400" Then
                        fgV.SetData(rowNum, 2, Value)

                        ' getTrade can return Nothing, and then only the grid changes; non-numeric
                        ' text is skipped too. CInt rounds half to even, so "12.5" stores 12 and
                        ' "13.5" stores 14. A value beyond the Integer range throws
                        ' OverflowException.
                        keyTradingStatus = getTrade(Key)
                        If Not keyTradingStatus Is Nothing Then
                            If IsNumeric(Value) Then
                                keyTradingStatus.B1 = CInt(Value)
                            End If

                        End If
                    ElseIf Fid = "P401" Then

                        ' P401 to P404 fill B2 to B5, and P411 to P414 fill A2 to A5, without
                        ' touching the grid. Of these ID groups, only P400 and P410 also write a
                        ' grid value.
                        keyTradingStatus = getTrade(Key)
                        If Not keyTradingStatus Is Nothing Then
                            If IsNumeric(Value) Then
                                keyTradingStatus.B2 = CInt(Value)
                            End If

                        End If
                    ElseIf Fid = "P402" Then

                        keyTradingStatus = getTrade(Key)
                        If Not keyTradingStatus Is Nothing Then
                            If IsNumeric(Value) Then
                                keyTradingStatus.B3 = CInt(Value)
                            End If

                        End If
                    ElseIf Fid = "P403" Then

                        keyTradingStatus = getTrade(Key)
                        If Not keyTradingStatus Is Nothing Then
                            If IsNumeric(Value) Then
                                keyTradingStatus.B4 = CInt(Value)
                            End If

                        End If
                    ElseIf Fid = "P404" Then

                        keyTradingStatus = getTrade(Key)
                        If Not keyTradingStatus Is Nothing Then
                            If IsNumeric(Value) Then
                                keyTradingStatus.B5 = CInt(Value)
                            End If

                        End If
                    ElseIf Fid = "P410" Then
                        fgV.SetData(rowNum, 3, Value)

                        keyTradingStatus = getTrade(Key)
                        If Not keyTradingStatus Is Nothing Then
                            If IsNumeric(Value) Then
                                keyTradingStatus.A1 = CInt(Value)
                            End If

                        End If
                    ElseIf Fid = "P411" Then

                        keyTradingStatus = getTrade(Key)
                        If Not keyTradingStatus Is Nothing Then
                            If IsNumeric(Value) Then
                                keyTradingStatus.A2 = CInt(Value)
                            End If

                        End If
                    ElseIf Fid = "P412" Then
                        keyTradingStatus = getTrade(Key)
                        If Not keyTradingStatus Is Nothing Then
                            If IsNumeric(Value) Then
                                keyTradingStatus.A3 = CInt(Value)
                            End If
                        End If
                    ElseIf Fid = "P413" Then
                        keyTradingStatus = getTrade(Key)
                        If Not keyTradingStatus Is Nothing Then
                            If IsNumeric(Value) Then
                                keyTradingStatus.A4 = CInt(Value)
                            End If
                        End If
                    ElseIf Fid = "P414" Then
                        keyTradingStatus = getTrade(Key)
                        If Not keyTradingStatus Is Nothing Then
                            If IsNumeric(Value) Then
                                keyTradingStatus.A5 = CInt(Value)
                            End If
                        End If
                        '--------2012-08-07

                    ElseIf Fid = "P201" Or Fid = "F208" Then
                        ' The last-data time is recorded only for a symbol that LastSymExist
                        ' knows. It is also skipped if any LastDataColl entry for the trimmed key
                        ' still has LoadHisDone set to False; one unfinished entry is enough to
                        ' block it.
                        If LastSymExist(Key) Then
                            Dim LastTimeOK As Boolean = True
                            For Each itm6 As cLastData In LastDataColl
                                If Not itm6.LoadHisDone And itm6.Symbol = Trim(Key) Then
                                    LastTimeOK = False
                                    Exit For
                                End If
                            Next

                            If LastTimeOK Then
                                ' CDate throws on text that is not a date. Each accepted update is
                                ' saved at once through LastDataSave.
                                LastDataColl.Item(Key).LastDataTime = CDate(Value)
                                LastDataSave()
                            End If

                        End If
                    End If

                End If

            End If

            ' The two futures feeds share one field map. F003, F009, F005 and F006 fill columns 0
            ' to 3. F005, F033, F034, F056 and F057 fill B1 to B5, and F006, F035, F036, F063 and
            ' F064 fill A1 to A5, in the same way as the P4xx IDs above.
            If conID = patsConID Or conID = ffFeedConID Then

                If (rowNum <> -1) And (Value <> "") Then
                    If Fid = "F003" Then
                        fgV.SetData(rowNum, 0, Value)
                    ElseIf Fid = "F009" Then
                        fgV.SetData(rowNum, 1, Value)
                    ElseIf Fid = "F005" Then
                        fgV.SetData(rowNum, 2, Value)

                        keyTradingStatus = getTrade(Key)
                        If Not keyTradingStatus Is Nothing Then
                            If IsNumeric(Value) Then
                                keyTradingStatus.B1 = CInt(Value)
                            End If

                        End If
                    ElseIf Fid = "F033" Then

                        keyTradingStatus = getTrade(Key)
                        If Not keyTradingStatus Is Nothing Then
                            If IsNumeric(Value) Then
                                keyTradingStatus.B2 = CInt(Value)
                            End If

                        End If
                    ElseIf Fid = "F034" Then

                        keyTradingStatus = getTrade(Key)
                        If Not keyTradingStatus Is Nothing Then
                            If IsNumeric(Value) Then
                                keyTradingStatus.B3 = CInt(Value)
                            End If

                        End If
                    ElseIf Fid = "F056" Then

                        keyTradingStatus = getTrade(Key)
                        If Not keyTradingStatus Is Nothing Then
                            If IsNumeric(Value) Then
                                keyTradingStatus.B4 = CInt(Value)
                            End If

                        End If
                    ElseIf Fid = "F057" Then

                        keyTradingStatus = getTrade(Key)
                        If Not keyTradingStatus Is Nothing Then
                            If IsNumeric(Value) Then
                                keyTradingStatus.B5 = CInt(Value)
                            End If

                        End If
                    ElseIf Fid = "F006" Then
                        fgV.SetData(rowNum, 3, Value)

                        keyTradingStatus = getTrade(Key)
                        If Not keyTradingStatus Is Nothing Then
                            If IsNumeric(Value) Then
                                keyTradingStatus.A1 = CInt(Value)
                            End If

                        End If
                    ElseIf Fid = "F035" Then

                        keyTradingStatus = getTrade(Key)
                        If Not keyTradingStatus Is Nothing Then
                            If IsNumeric(Value) Then
                                keyTradingStatus.A2 = CInt(Value)
                            End If

                        End If
                    ElseIf Fid = "F036" Then
                        keyTradingStatus = getTrade(Key)
                        If Not keyTradingStatus Is Nothing Then
                            If IsNumeric(Value) Then
                                keyTradingStatus.A3 = CInt(Value)
                            End If
                        End If
                    ElseIf Fid = "F063" Then
                        keyTradingStatus = getTrade(Key)
                        If Not keyTradingStatus Is Nothing Then
                            If IsNumeric(Value) Then
                                keyTradingStatus.A4 = CInt(Value)
                            End If
                        End If
                    ElseIf Fid = "F064" Then
                        keyTradingStatus = getTrade(Key)
                        If Not keyTradingStatus Is Nothing Then
                            If IsNumeric(Value) Then
                                keyTradingStatus.A5 = CInt(Value)
                            End If
                        End If
                        '--------2012-08-07

                    End If
                End If

            End If

            If conID = XATSConID Then

                ' XATS writes only columns 2 and 3. Unlike the other feeds, it also ignores values
                ' that contain only whitespace.
                If (rowNum <> -1) And (Trim(Value) <> "") Then
                    If Fid = "FID05" Then
                        fgV.SetData(rowNum, 2, Value)

                    ElseIf Fid = "FID06" Then
                        fgV.SetData(rowNum, 3, Value)

                    End If

                End If


            End If

            '==============================================
            '                   For All

            ' send trade to metastock-----------v1.2-----20100728
            ' check metaserver is on
            If Not MetaServerOn Then Exit Sub

            ' check it that symbol has a record
            Dim mRcd As cMetaRecord
            ' The record key depends on the feed: XATS keys go through ForexWDSToMS, futures keys
            ' through mSymbolColl, and other keys are used as they are. Each send block below uses
            ' the same mapped key when it updates mRcdCollAll.
            Try
                If conID = XATSConID Then
                    mRcd = mRcdColl.Item(ForexWDSToMS(Key))
                ElseIf conID = patsConID Or conID = ffFeedConID Then
                    mRcd = mRcdColl.Item(mSymbolColl.Item(Key))
                Else
                    mRcd = mRcdColl.Item(Key)
                End If
            Catch ex As Exception

                ' A symbol with no record, or a mapping that throws, ends the call without a log
                ' entry. This also returns before tmrSaveLastData is started.
                Exit Sub
            End Try

            ' A record with MetaOn False still had its grid row updated above, but takes no part
            ' in the send logic.
            If mRcd.MetaOn Then

                If conID = sConID Then

                    ' The sConID fields fill the record one at a time: P12 count, P31 type, P23
                    ' price, P27 quantity and P201 time. Each one also stores its number in lFid.
                    ' Nothing is armed until a FIN arrives.
                    If Fid = "P12" Then 'Transaction Number
                        If IsNumeric(Value) Then
                            mRcd.lTran = CInt(Value)
                            mRcd.lFid = 12

                        End If
                    End If

                    If Fid = "P31" Then 'Trade type='-' means closing, ' ' means yesturday's closing. skip it
                        ' Only an empty value and - are rejected, so a single space is stored as
                        ' the type. The FIN test below accepts only the types space and U.
                        If Value <> "" And Value <> "-" Then
                            mRcd.lType = Value
                            mRcd.lFid = 31

                        End If
                    End If
                    If Fid = "P23" Then 'Trade Price
                        If Value <> "" And Value <> "-" Then
                            ' Prices are scaled by 1000 to match the base of 1000 passed to
                            ' SendTrade, so "12.345" becomes 12345.
                            mRcd.lprice = CDbl(Value) * 1000
                            mRcd.lFid = 23

                        End If
                    End If

                    If Fid = "P27" Then 'share DIL Quantity
                        If Value <> "" And Value <> "-" Then
                            ' A K, M or B suffix multiplies the number in front of it: "1.5K"
                            ' gives 1500, "2M" gives 2000000 and "3B" gives 3000000000. CDec
                            ' throws if the rest of the text is not numeric.
                            If Value.EndsWith("K") Then
                                mRcd.ldqty = CDec(Value.Substring(0, Value.Length - 1)) * 1000

                            ElseIf Value.EndsWith("M") Then
                                mRcd.ldqty = CDec(Value.Substring(0, Value.Length - 1)) * 1000000
                            ElseIf Value.EndsWith("B") Then
                                mRcd.ldqty = CDec(Value.Substring(0, Value.Length - 1)) * 1000000000
                            Else
                                ' Without a suffix, the text is assigned directly and converted to
                                ' ldqty's own type.
                                mRcd.ldqty = Value

                            End If
                            mRcd.lFid = 27

                        End If
                    End If

                    If Fid = "P201" Then ' Trade Time
                        If Value <> "" And Value <> "-" Then
                            mRcd.ldate = Value
                            mRcd.lFid = 201

                        End If
                    End If

                    If Fid = "FIN" Then ' summary period
                        ' A FIN arms the record only when the transaction count has changed since
                        ' the last FIN and the type is space or U. llTran is then copied from
                        ' lTran in every case. With lTran 57 and llTran 56, the first FIN arms the
                        ' record, and a second FIN before a new P12 finds both at 57 and does not
                        ' arm it again.
                        If mRcd.llTran <> mRcd.lTran And mRcd.llTran >= 0 Then
                            If (mRcd.lType = " " Or mRcd.lType = "U") Then
                                mRcd.ReadyForMetastock = True

                            End If
                        End If

                        mRcd.llTran = mRcd.lTran

                    End If

                    If mRcd.ReadyForMetastock Then

                        ' Both sides go through CDate of an HH:mm:ss string, so only the time of
                        ' day counts. The trade passes inside AMStart-AMEnd, PMStart-PMEnd or the
                        ' T1 window, with inclusive bounds, or, when Is24HrPrice is set, at or
                        ' after FutHDBE or at or before 08:00:00. A T1End at or before 06:00 is
                        ' tested as T1Start-23:59:59 plus 00:00:00-T1End, so with T1Start 17:15
                        ' and T1End 03:00 both 23:30 and 01:00 pass. A time that fails leaves the
                        ' record armed for the next update.
                        If DateDiff(DateInterval.Second, CDate(AMStart), CDate(Format(mRcd.ldate, "HH:mm:ss"))) >= 0 And DateDiff(DateInterval.Second, CDate(Format(mRcd.ldate, "HH:mm:ss")), CDate(AMEnd)) >= 0 Or _
                        DateDiff(DateInterval.Second, CDate(PMStart), CDate(Format(mRcd.ldate, "HH:mm:ss"))) >= 0 And DateDiff(DateInterval.Second, CDate(Format(mRcd.ldate, "HH:mm:ss")), CDate(PMEnd)) >= 0 Or _
                        CDate(T1End).TimeOfDay > TimeSpan.FromHours(6) AndAlso DateDiff(DateInterval.Second, CDate(T1Start), CDate(Format(mRcd.ldate, "HH:mm:ss"))) >= 0 And DateDiff(DateInterval.Second, CDate(Format(mRcd.ldate, "HH:mm:ss")), CDate(T1End)) >= 0 Or _
                        CDate(T1End).TimeOfDay <= TimeSpan.FromHours(6) AndAlso DateDiff(DateInterval.Second, CDate(T1Start), CDate(Format(mRcd.ldate, "HH:mm:ss"))) >= 0 And DateDiff(DateInterval.Second, CDate(Format(mRcd.ldate, "HH:mm:ss")), CDate(TimeSpan.FromDays(1).Subtract(TimeSpan.FromSeconds(1)).ToString())) >= 0 Or _
                        CDate(T1End).TimeOfDay <= TimeSpan.FromHours(6) AndAlso DateDiff(DateInterval.Second, CDate(TimeSpan.FromHours(0).ToString()), CDate(Format(mRcd.ldate, "HH:mm:ss"))) >= 0 And DateDiff(DateInterval.Second, CDate(Format(mRcd.ldate, "HH:mm:ss")), CDate(T1End)) >= 0 Or _
                        Is24HrPrice And (DateDiff(DateInterval.Second, CDate(Format(mRcd.ldate, "HH:mm:ss")), CDate(FutHDBE)) <= 0 Or DateDiff(DateInterval.Second, CDate("08:00:00"), CDate(Format(mRcd.ldate, "HH:mm:ss"))) <= 0) Then

                            ' A price or quantity still at -1 blocks the send and clears the flag,
                            ' so another FIN is needed before the record is armed again.
                            If mRcd.lprice <> -1 And mRcd.ldqty <> -1 Then

                                ' round down the start
                                ' round up the end

                                Dim dtArrayDate As DateTime = mRcd.ldate
                                Dim SendArrayFirst As Boolean = True
                                ' The first matching range in this chain sets the stamp. A trade
                                ' between a session start and its RndDn time is stamped at that
                                ' RndDn time and buffered. A trade between an RndUp time and the
                                ' session end is stamped at that RndUp time and sent at once. Any
                                ' other trade is sent at its own time.
                                If DateDiff(DateInterval.Second, CDate(AMStart), CDate(Format(mRcd.ldate, "HH:mm:ss"))) >= 0 And DateDiff(DateInterval.Second, CDate(Format(mRcd.ldate, "HH:mm:ss")), CDate(AMStartRndDn)) >= 0 Then

                                    dtArrayDate = mRcd.ldate.Date.Add(CDate(AMStartRndDn).TimeOfDay)

                                    SendArrayFirst = False
                                ElseIf DateDiff(DateInterval.Second, CDate(AMEndRndUp), CDate(Format(mRcd.ldate, "HH:mm:ss"))) >= 0 And DateDiff(DateInterval.Second, CDate(Format(mRcd.ldate, "HH:mm:ss")), CDate(AMEnd)) >= 0 Then

                                    dtArrayDate = mRcd.ldate.Date.Add(CDate(AMEndRndUp).TimeOfDay)

                                ElseIf DateDiff(DateInterval.Second, CDate(PMStart), CDate(Format(mRcd.ldate, "HH:mm:ss"))) >= 0 And DateDiff(DateInterval.Second, CDate(Format(mRcd.ldate, "HH:mm:ss")), CDate(PMStartRndDn)) >= 0 Then

                                    dtArrayDate = mRcd.ldate.Date.Add(CDate(PMStartRndDn).TimeOfDay)

                                    SendArrayFirst = False
                                ElseIf DateDiff(DateInterval.Second, CDate(PMEndRndUp), CDate(Format(mRcd.ldate, "HH:mm:ss"))) >= 0 And DateDiff(DateInterval.Second, CDate(Format(mRcd.ldate, "HH:mm:ss")), CDate(PMEnd)) >= 0 Then

                                    dtArrayDate = mRcd.ldate.Date.Add(CDate(PMEndRndUp).TimeOfDay)

                                ElseIf DateDiff(DateInterval.Second, CDate(T1Start), CDate(Format(mRcd.ldate, "HH:mm:ss"))) >= 0 And DateDiff(DateInterval.Second, CDate(Format(mRcd.ldate, "HH:mm:ss")), CDate(T1StartRndDn)) >= 0 Then

                                    dtArrayDate = mRcd.ldate.Date.Add(CDate(T1StartRndDn).TimeOfDay)

                                    SendArrayFirst = False
                                ElseIf DateDiff(DateInterval.Second, CDate(T1EndRndUp), CDate(Format(mRcd.ldate, "HH:mm:ss"))) >= 0 And DateDiff(DateInterval.Second, CDate(Format(mRcd.ldate, "HH:mm:ss")), CDate(T1End)) >= 0 Then

                                    dtArrayDate = mRcd.ldate.Date.Add(CDate(T1EndRndUp).TimeOfDay)

                                Else
                                    dtArrayDate = mRcd.ldate
                                End If

                                ' The stamp moves back one minute after rounding. A trade at
                                ' 10:15:20 goes out as 10:14:20, and one rounded to an RndDn of
                                ' 09:31:00 goes into the buffer as 09:30:00.
                                dtArrayDate = dtArrayDate.AddMinutes(-1)


                                If Not SendArrayFirst Then
                                    ' Start-of-session trades are buffered with both the real and
                                    ' the adjusted time instead of being sent. The buffer is
                                    ' handed to SendAOBufferToMetaStock just before the next
                                    ' direct send.
                                    InsertToAOBuffer(Key, mRcd.lprice, mRcd.ldqty, mRcd.ldate, dtArrayDate)
                                Else
                                    ' send array first.
                                    SendAOBufferToMetaStock()
                                    Dim newTime As Object
                                    Try
                                        ' The stamp is shifted back by HourAdj hours. If the shift
                                        ' leaves the DateTime range, the unshifted stamp is used
                                        ' and the error is logged. newTime is declared as Object,
                                        ' so its field reads in the SendTrade call below are
                                        ' late-bound.
                                        newTime = dtArrayDate.AddHours(-HourAdj)

                                    Catch ex As Exception
                                        newTime = dtArrayDate
                                        writeLog(Now & " fAntenna._updateDisplay error: " & Err.Description & " value: " & dtArrayDate)
                                    End Try


                                    ' SendTrade receives the key, the scaled price, zero for open,
                                    ' high, low, change and previous close, a base of 1000, the
                                    ' quantity, zero, and the date and time split into parts. The
                                    ' errCode written here is included in the log line that
                                    ' follows.
                                    lRet = SendTrade(Key, mRcd.lprice, 0, 0, 0, 0, 0, 1000, mRcd.ldqty, 0, newTime.Year, _
                                                     newTime.Month, newTime.Day, newTime.Hour, _
                                                     newTime.Minute, newTime.Second, errCode)

                                    writeSendTradeLog("ticker:" & Key & ",Trade:" & CStr(mRcd.lprice) & ",tvolume:" & CStr(mRcd.ldqty) & ",cvolume:" & CStr(0) & ",iHour:" & CStr(newTime.Hour) & ",iMinutes:" & CStr(newTime.Minute) & ",iSecond:" & CStr(newTime.Second) & ",errCode:" & CStr(errCode))
                                End If

                                ' This second log line shows the unrounded trade time shifted by
                                ' HourAdj, not the stamp that was sent. When the trade was
                                ' buffered, errCode is still the 0 it was declared with.
                                If isWriteDataLog Then
                                    Dim mNewTime As Object
                                    Try
                                        mNewTime = mRcd.ldate.AddHours(-HourAdj)
                                    Catch ex As Exception
                                        mNewTime = mRcd.ldate
                                        writeLog(Now & " fAntenna._updateDisplay error: " & Err.Description & " value: " & mRcd.ldate)
                                    End Try

                                    writeSendTradeLog("ticker:" & Key & ",Trade:" & CStr(mRcd.lprice) & ",OpenPrice:" & CStr(0) & ",HighPrice:" & CStr(0) & ",LowPrice:" & CStr(0) & ",Change:" & CStr(0) & ",PrevClose:" & CStr(0) & ",Base:" & CStr(1000) & ",tvolume:" & CStr(mRcd.ldqty) & ",cvolume:" & CStr(0) & ",iYear:" & CStr(mNewTime.Year) & ",iMonth:" & CStr(mNewTime.Month) & ",iDay:" & CStr(mNewTime.Day) & ",iHour:" & CStr(mNewTime.Hour) & ",iMinutes:" & CStr(mNewTime.Minute) & ",iSecond:" & CStr(mNewTime.Second) & ",errCode:" & CStr(errCode))
                                End If
                                ' Clearing the flag here stops the same trade from being sent
                                ' twice; the next trade needs a new FIN.
                                mRcd.ReadyForMetastock = False

                                ' Only the trade time is copied to the mRcdCollAll entry, under
                                ' the same Key used for the mRcdColl lookup.
                                mRcdCollAll.Item(Key).ldate = mRcd.ldate
                            Else
                                mRcd.ReadyForMetastock = False
                            End If
                        End If
                    End If

                End If

                ' For fConID, the price comes from P11/F011, the quantity is derived from the
                ' running P17/F017 total, and the time comes from P201/F208. There is no FIN here,
                ' so the record is armed by the total or, for HHI_INDEX, by the time.
                If conID = fConID Then
                    If Fid = "P11" Or Fid = "F011" Then 'Ref Price
                        If IsNumeric(Value) Then
                            mRcd.lprice = CDbl(Value) * 1000
                            mRcd.lFid = 11

                        End If
                    End If

                    If Fid = "P17" Or Fid = "F017" Then 'Total Transaction
                        If IsNumeric(Value) Then
                            ' The quantity is the difference between the two totals held before
                            ' this update; llTran and lTran are shifted only afterwards. With
                            ' lTran 130 and llTran 100 held, an update of 150 sets ldqty to 30 and
                            ' leaves llTran 130 and lTran 150. While llTran is 0, nothing is
                            ' armed.
                            If mRcd.llTran <> mRcd.lTran And mRcd.llTran > 0 Then
                                ' day transaction
                                mRcd.ldqty = mRcd.lTran - mRcd.llTran
                                mRcd.ReadyForMetastock = True

                            End If
                            mRcd.llTran = mRcd.lTran

                            mRcd.lTran = CInt(Value)
                            mRcd.lFid = 17

                        End If
                    End If
                    If Fid = "P201" Or Fid = "F208" Then ' Trade Time
                        If Value <> "" And Value <> "-" Then
                            mRcd.ldate = Value
                            ' HHI_INDEX is armed by a time field only when the previous stored
                            ' field was not 201, so two time updates in a row arm it only once.
                            If mRcd.symbol = "HHI_INDEX" And mRcd.lFid <> 201 Then
                                mRcd.ReadyForMetastock = True

                            End If
                            mRcd.lFid = 201

                        End If

                    End If
                    ' at most time, price and amount come together, they don't add at this version.

                    If mRcd.ReadyForMetastock Then

                        ' Symbols ending in _INDEX use the FutHDBS-FutHDBE and FutHDAS-FutHDAE
                        ' windows plus the 24-hour rule, and are sent with a price and quantity 0
                        ' at the unrounded time. Other symbols use the same windows, rounding and
                        ' buffering as the sConID path.
                        If mRcd.symbol.EndsWith("_INDEX") Then

                            If DateDiff(DateInterval.Second, CDate(FutHDBS), CDate(Format(mRcd.ldate, "HH:mm:ss"))) >= 0 And DateDiff(DateInterval.Second, CDate(Format(mRcd.ldate, "HH:mm:ss")), CDate(FutHDBE)) >= 0 Or _
                               DateDiff(DateInterval.Second, CDate(Format(mRcd.ldate, "HH:mm:ss")), CDate(FutHDAE)) >= 0 And DateDiff(DateInterval.Second, CDate(FutHDAS), CDate(Format(mRcd.ldate, "HH:mm:ss"))) >= 0 Or _
                               Is24HrPrice And (DateDiff(DateInterval.Second, CDate(Format(mRcd.ldate, "HH:mm:ss")), CDate(FutHDBE)) <= 0 Or DateDiff(DateInterval.Second, CDate("08:00:00"), CDate(Format(mRcd.ldate, "HH:mm:ss"))) <= 0) Then

                                If mRcd.lprice <> -1 Then
                                    ' Only the hour is taken from the shifted time; the minute and
                                    ' second come from ldate, and an hour shift leaves those
                                    ' unchanged.
                                    Dim newTime As DateTime = mRcd.ldate.AddHours(-HourAdj)
                                    lRet = SendTrade(Key, mRcd.lprice, 0, 0, 0, 0, 0, 1000, 0, 0, newTime.Year, _
                                                     newTime.Month, newTime.Day, newTime.Hour, _
                                                     mRcd.ldate.Minute, mRcd.ldate.Second, errCode)
                                    If isWriteDataLog Then writeSendTradeLog("ticker:" & Key & ",Trade:" & CStr(mRcd.lprice) & ",OpenPrice:" & CStr(0) & ",HighPrice:" & CStr(0) & ",LowPrice:" & CStr(0) & ",Change:" & CStr(0) & ",PrevClose:" & CStr(0) & ",Base:" & CStr(1000) & ",tvolume:" & CStr(mRcd.ldqty) & ",cvolume:" & CStr(0) & ",iYear:" & CStr(mRcd.ldate.Year) & ",iMonth:" & CStr(mRcd.ldate.Month) & ",iDay:" & CStr(mRcd.ldate.Day) & ",iHour:" & CStr(mRcd.ldate.Hour - HourAdj) & ",iMinutes:" & CStr(mRcd.ldate.Minute) & ",iSecond:" & CStr(mRcd.ldate.Second) & ",errCode:" & CStr(errCode))
                                    mRcd.ReadyForMetastock = False

                                    ' save record last update time
                                    ' the MetaRcd object varible can't link back to mRcdAllColl, I have to update it by hand

                                    mRcdCollAll.Item(Key).ldate = mRcd.ldate

                                Else
                                    mRcd.ReadyForMetastock = False
                                End If
                            End If

                        Else
                            If DateDiff(DateInterval.Second, CDate(AMStart), CDate(Format(mRcd.ldate, "HH:mm:ss"))) >= 0 And DateDiff(DateInterval.Second, CDate(Format(mRcd.ldate, "HH:mm:ss")), CDate(AMEnd)) >= 0 Or _
                            DateDiff(DateInterval.Second, CDate(PMStart), CDate(Format(mRcd.ldate, "HH:mm:ss"))) >= 0 And DateDiff(DateInterval.Second, CDate(Format(mRcd.ldate, "HH:mm:ss")), CDate(PMEnd)) >= 0 Or _
                            CDate(T1End).TimeOfDay > TimeSpan.FromHours(6) AndAlso DateDiff(DateInterval.Second, CDate(T1Start), CDate(Format(mRcd.ldate, "HH:mm:ss"))) >= 0 And DateDiff(DateInterval.Second, CDate(Format(mRcd.ldate, "HH:mm:ss")), CDate(T1End)) >= 0 Or _
                            CDate(T1End).TimeOfDay <= TimeSpan.FromHours(6) AndAlso DateDiff(DateInterval.Second, CDate(T1Start), CDate(Format(mRcd.ldate, "HH:mm:ss"))) >= 0 And DateDiff(DateInterval.Second, CDate(Format(mRcd.ldate, "HH:mm:ss")), CDate(TimeSpan.FromDays(1).Subtract(TimeSpan.FromSeconds(1)).ToString())) >= 0 Or _
                            CDate(T1End).TimeOfDay <= TimeSpan.FromHours(6) AndAlso DateDiff(DateInterval.Second, CDate(TimeSpan.FromHours(0).ToString()), CDate(Format(mRcd.ldate, "HH:mm:ss"))) >= 0 And DateDiff(DateInterval.Second, CDate(Format(mRcd.ldate, "HH:mm:ss")), CDate(T1End)) >= 0 Or _
                            Is24HrPrice And (DateDiff(DateInterval.Second, CDate(Format(mRcd.ldate, "HH:mm:ss")), CDate(FutHDBE)) <= 0 Or DateDiff(DateInterval.Second, CDate("08:00:00"), CDate(Format(mRcd.ldate, "HH:mm:ss"))) <= 0) Then

                                ' Here the quantity must be positive, not just different from -1.
                                ' A total that did not grow gives a zero or negative quantity,
                                ' which clears the flag without sending.
                                If mRcd.lprice <> -1 And mRcd.ldqty > 0 Then

                                    ' round down the start
                                    ' round up the end

                                    Dim dtArrayDate As DateTime = mRcd.ldate
                                    ' A trade time equal to the Static initDate is skipped without
                                    ' clearing the flag, so the record stays armed and is checked
                                    ' again on the next update.
                                    If dtArrayDate <> initDate Then
                                        Dim SendArrayFirst As Boolean = True
                                        If DateDiff(DateInterval.Second, CDate(AMStart), CDate(Format(mRcd.ldate, "HH:mm:ss"))) >= 0 And DateDiff(DateInterval.Second, CDate(Format(mRcd.ldate, "HH:mm:ss")), CDate(AMStartRndDn)) >= 0 Then

                                            dtArrayDate = mRcd.ldate.Date.Add(CDate(AMStartRndDn).TimeOfDay)

                                            SendArrayFirst = False
                                        ElseIf DateDiff(DateInterval.Second, CDate(AMEndRndUp), CDate(Format(mRcd.ldate, "HH:mm:ss"))) >= 0 And DateDiff(DateInterval.Second, CDate(Format(mRcd.ldate, "HH:mm:ss")), CDate(AMEnd)) >= 0 Then

                                            dtArrayDate = mRcd.ldate.Date.Add(CDate(AMEndRndUp).TimeOfDay)

                                        ElseIf DateDiff(DateInterval.Second, CDate(PMStart), CDate(Format(mRcd.ldate, "HH:mm:ss"))) >= 0 And DateDiff(DateInterval.Second, CDate(Format(mRcd.ldate, "HH:mm:ss")), CDate(PMStartRndDn)) >= 0 Then

                                            dtArrayDate = mRcd.ldate.Date.Add(CDate(PMStartRndDn).TimeOfDay)

                                            SendArrayFirst = False
                                        ElseIf DateDiff(DateInterval.Second, CDate(PMEndRndUp), CDate(Format(mRcd.ldate, "HH:mm:ss"))) >= 0 And DateDiff(DateInterval.Second, CDate(Format(mRcd.ldate, "HH:mm:ss")), CDate(PMEnd)) >= 0 Then

                                            dtArrayDate = mRcd.ldate.Date.Add(CDate(PMEndRndUp).TimeOfDay)

                                        ElseIf DateDiff(DateInterval.Second, CDate(T1Start), CDate(Format(mRcd.ldate, "HH:mm:ss"))) >= 0 And DateDiff(DateInterval.Second, CDate(Format(mRcd.ldate, "HH:mm:ss")), CDate(T1StartRndDn)) >= 0 Then

                                            dtArrayDate = mRcd.ldate.Date.Add(CDate(T1StartRndDn).TimeOfDay)

                                            SendArrayFirst = False
                                        ElseIf DateDiff(DateInterval.Second, CDate(T1EndRndUp), CDate(Format(mRcd.ldate, "HH:mm:ss"))) >= 0 And DateDiff(DateInterval.Second, CDate(Format(mRcd.ldate, "HH:mm:ss")), CDate(T1End)) >= 0 Then

                                            dtArrayDate = mRcd.ldate.Date.Add(CDate(T1EndRndUp).TimeOfDay)

                                        Else
                                            dtArrayDate = mRcd.ldate
                                        End If

                                        dtArrayDate = dtArrayDate.AddMinutes(-1)


                                        If Not SendArrayFirst Then
                                            InsertToAOBuffer(Key, mRcd.lprice, mRcd.ldqty, mRcd.ldate, dtArrayDate)
                                        Else
                                            ' send array first.
                                            SendAOBufferToMetaStock()
                                            Dim newTime As Object
                                            Try
                                                newTime = dtArrayDate.AddHours(-HourAdj)

                                            Catch ex As Exception
                                                newTime = dtArrayDate
                                                writeLog(Now & " fAntenna._updateDisplay error: " & Err.Description & " value: " & dtArrayDate)
                                            End Try


                                            lRet = SendTrade(Key, mRcd.lprice, 0, 0, 0, 0, 0, 1000, mRcd.ldqty, 0, newTime.Year, _
                                                             newTime.Month, newTime.Day, newTime.Hour, _
                                                             newTime.Minute, newTime.Second, errCode)

                                            writeSendTradeLog("ticker:" & Key & ",Trade:" & CStr(mRcd.lprice) & ",tvolume:" & CStr(mRcd.ldqty) & ",cvolume:" & CStr(0) & ",iHour:" & CStr(newTime.Hour) & ",iMinutes:" & CStr(newTime.Minute) & ",iSecond:" & CStr(newTime.Second) & ",errCode:" & CStr(errCode))
                                        End If

                                        If isWriteDataLog Then
                                            Dim mNewTime As Object
                                            Try
                                                mNewTime = mRcd.ldate.AddHours(-HourAdj)
                                            Catch ex As Exception
                                                mNewTime = mRcd.ldate
                                                writeLog(Now & " fAntenna._updateDisplay error: " & Err.Description & " value: " & mRcd.ldate)
                                            End Try

                                            writeSendTradeLog("ticker:" & Key & ",Trade:" & CStr(mRcd.lprice) & ",OpenPrice:" & CStr(0) & ",HighPrice:" & CStr(0) & ",LowPrice:" & CStr(0) & ",Change:" & CStr(0) & ",PrevClose:" & CStr(0) & ",Base:" & CStr(1000) & ",tvolume:" & CStr(mRcd.ldqty) & ",cvolume:" & CStr(0) & ",iYear:" & CStr(mNewTime.Year) & ",iMonth:" & CStr(mNewTime.Month) & ",iDay:" & CStr(mNewTime.Day) & ",iHour:" & CStr(mNewTime.Hour) & ",iMinutes:" & CStr(mNewTime.Minute) & ",iSecond:" & CStr(mNewTime.Second) & ",errCode:" & CStr(errCode))
                                        End If
                                        mRcd.ReadyForMetastock = False

                                        ' As in the sConID path, only the trade time is copied to
                                        ' the mRcdCollAll entry under Key.
                                        mRcdCollAll.Item(Key).ldate = mRcd.ldate
                                    End If
                                Else
                                    mRcd.ReadyForMetastock = False
                                End If
                            End If
                        End If
                    End If

                End If

                ' The futures feeds follow the fConID pattern: F009 is the price, F010 the running
                ' total and F047 the time. F047 only stores the time, so the record is armed only
                ' by a growing total.
                If conID = patsConID Or conID = ffFeedConID Then
                    If Fid = "F009" Then ' nominal price
                        If IsNumeric(Value) Then
                            mRcd.lprice = CDbl(Value) * 1000
                            mRcd.lFid = 9

                        End If
                    End If

                    If Fid = "F010" Then 'total transaction
                        If IsNumeric(Value) Then
                            ' This uses the same difference as the fConID total: the quantity is
                            ' lTran minus llTran as they stood before this value. Nothing is armed
                            ' while llTran is 0.
                            If mRcd.llTran <> mRcd.lTran And mRcd.llTran > 0 Then
                                ' day transaction
                                mRcd.ldqty = mRcd.lTran - mRcd.llTran
                                mRcd.ReadyForMetastock = True

                            End If
                            mRcd.llTran = mRcd.lTran

                            mRcd.lTran = CInt(Value)
                            mRcd.lFid = 10

                        End If

                    End If

                    If Fid = "F047" Then 'trade time
                        If Value <> "" And Value <> "-" Then
                            mRcd.ldate = Value
                            mRcd.lFid = 47

                        End If

                    End If

                    ' at most time, price and amount come together, they don't add at this version.

                    If mRcd.ReadyForMetastock Then

                        ' These futures are sent without any session window, rounding or
                        ' buffering. The symbol goes out in raw form through mSymbolColl and
                        ' CyrirelFormToRaw, while the log shows the feed key.
                        If mRcd.lprice <> -1 And mRcd.ldqty <> -1 Then
                            ' The stamp is the trade time shifted back by HourAdj hours, with no
                            ' one-minute step. For example, 14:05:10 with HourAdj 1 goes out as
                            ' 13:05:10.
                            Dim newTime As DateTime = mRcd.ldate.AddHours(-HourAdj)

                            Dim MSCode As String = ForeignFuturesDefaultContract.CyrirelFormToRaw(mSymbolColl.Item(Key))
                            lRet = SendTrade(MSCode, mRcd.lprice, 0, 0, 0, 0, 0, 1000, mRcd.ldqty, 0, newTime.Year, _
                                             newTime.Month, newTime.Day, newTime.Hour, _
                                             newTime.Minute, newTime.Second, errCode)
                            If isWriteDataLog Then writeSendTradeLog("ticker:" & Key & ",Trade:" & CStr(mRcd.lprice) & _
                               ",OpenPrice:" & CStr(0) & ",HighPrice:" & CStr(0) & ",LowPrice:" & CStr(0) & _
                               ",Change:" & CStr(0) & ",PrevClose:" & CStr(0) & ",Base:" & CStr(1000) & _
                               ",tvolume:" & CStr(mRcd.ldqty) & ",cvolume:" & CStr(0) & ",iYear:" & CStr(newTime.Year) & _
                               ",iMonth:" & CStr(newTime.Month) & ",iDay:" & CStr(newTime.Day) & ",iHour:" & CStr(newTime.Hour) & _
                               ",iMinutes:" & CStr(newTime.Minute) & _
                               ",iSecond:" & CStr(newTime.Second) & ",errCode:" & CStr(errCode))
                            ' the MetaRcd object varible can't link back to mRcdAllColl, I have to update it by hand

                            mRcd.ReadyForMetastock = False

                            ' mRcdCollAll is keyed by the mSymbolColl form of Key, the same key
                            ' used for the mRcdColl lookup, so both collections refer to one
                            ' symbol.
                            mRcdCollAll.Item(mSymbolColl.Item(Key)).ldate = mRcd.ldate

                        Else
                            mRcd.ReadyForMetastock = False
                        End If
                    End If

                End If


                ' XATS carries no volume. Each FID05 price resets the quantity and both
                ' transaction counts to 0, so after a price the llTran test under FID47 never
                ' holds and the lFid check decides whether the record is armed.
                If conID = XATSConID Then

                    If Fid = "FID05" Then ' trade price
                        If Value <> "" And Value <> "-" Then
                            ' Prices are scaled by 100000 to match the base passed to SendTrade,
                            ' so "1.23456" becomes 123456. The quantity always goes out as 0.
                            mRcd.lprice = CDbl(Value) * 100000
                            mRcd.ldqty = 0
                            mRcd.llTran = 0
                            mRcd.lTran = 0
                            mRcd.lFid = 5

                        End If
                    End If

                    If Fid = "FID47" Then ' trade date
                        If Value <> "" And Value <> "-" Then ' "YYYY-MM-DD HH:MM")
                            ' The text must be exactly yyyy-MM-dd HH:mm; seconds or any other
                            ' layout make ParseExact throw FormatException, which is not caught
                            ' here. The parsed time always has second 0.
                            mRcd.ldate = Date.ParseExact(Value, "yyyy-MM-dd HH:mm", System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat)
                            'send to metastock
                            If mRcd.lFid <> 47 Then
                                ' A FID47 that follows any other field arms the record, and two
                                ' FID47 updates in a row arm it only the first time. So FID05
                                ' followed by FID47 sends one trade, and a further FID47 with no
                                ' new price sends nothing.
                                mRcd.ReadyForMetastock = True
                            ElseIf mRcd.llTran <> mRcd.lTran And mRcd.llTran > 0 Then
                                mRcd.ReadyForMetastock = True

                            End If

                            mRcd.lFid = 47

                        End If
                    End If


                    If mRcd.ReadyForMetastock Then

                        If mRcd.ReadyForMetastock Then

                            If mRcd.lprice <> -1 And mRcd.ldqty <> -1 Then

                                ' The key is mapped with ForexWDSToMS for the send, the log and
                                ' the mRcdCollAll update, so all three use the same symbol as the
                                ' mRcdColl lookup.
                                Dim newTime As Date = mRcd.ldate.AddHours(-HourAdj)
                                Dim MSCode As String = ForexWDSToMS(Key)

                                ' send trade to MetaStock
                                lRet = SendTrade(MSCode, mRcd.lprice, 0, 0, 0, 0, 0, 100000, mRcd.ldqty, 0, newTime.Year, _
                                        newTime.Month, newTime.Day, newTime.Hour, _
                                        newTime.Minute, newTime.Second, errCode)

                                If isWriteDataLog Then writeSendTradeLog("ticker:" & ForexWDSToMS(Key) & ",Trade:" & CStr(mRcd.lprice) & _
                                ",OpenPrice:" & CStr(0) & ",HighPrice:" & CStr(0) & ",LowPrice:" & CStr(0) & _
                                ",Change:" & CStr(0) & ",PrevClose:" & CStr(0) & ",Base:" & CStr(100000) & _
                                ",tvolume:" & CStr(mRcd.ldqty) & ",cvolume:" & CStr(0) & ",iYear:" & CStr(newTime.Year) & _
                                ",iMonth:" & CStr(newTime.Month) & ",iDay:" & CStr(newTime.Day) & ",iHour:" & CStr(newTime.Hour) & _
                                ",iMinutes:" & CStr(newTime.Minute) & _
                                ",iSecond:" & CStr(newTime.Second) & ",errCode:" & CStr(errCode))
                                ' the MetaRcd object varible can't link back to mRcdAllColl, I have to update it by hand

                                mRcd.ReadyForMetastock = False

                                mRcdCollAll.Item(ForexWDSToMS(Key)).ldate = mRcd.ldate

                            Else
                                mRcd.ReadyForMetastock = False
                            End If

                        End If

                    End If

                End If


            End If

        End If


        ' Starts the save timer on the first update that reaches this point, and leaves it running
        ' after that. Calls that returned early above do not start it.
        If Not tmrSaveLastData.Enabled Then
            tmrSaveLastData.Enabled = True
            tmrSaveLastData.Start()
        End If

    End Sub

End Class
