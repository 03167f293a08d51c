' Manages the form's symbol list: loading it from a saved text file, clearing it, and saving it to
' one of two fixed files. loadSymTxtFile tears down the feed connections, grid rows, trade records
' and meta records, then reads the file one line per symbol. For each symbol it builds a meta
' record, adds a grid row, and queues a topic for the matching feed manager. Each manager gets one
' subscription call after the loop. The save handlers write the grid's first column one quoted
' line per row, the same format the loader strips. menuRmvAll_Click does the teardown part alone.
Option Strict Off
Option Explicit On 
Imports System.Runtime.InteropServices.marshal
Imports System.Text
Imports System.Threading
Imports Microsoft.Win32

Partial Public Class frmAntenna
    Inherits System.Windows.Forms.Form

#Region "中:  LOAD SYM LIST  FROM FILES"
#Region "#01 中:  LOAD SYM LIST  FROM FILES   -SubLoadSymTxtFileO"
    Private Sub loadSymTxtFile(ByVal filename As String)
        Cursor = Cursors.WaitCursor
        Dim fCellRange As C1.Win.C1FlexGrid.CellRange
        Dim ffeed As String
        Dim i, a As Integer
        ' A first pass only counts lines, so an empty file shows a message and returns before any
        ' current symbols, feeds or trades are disturbed.
        Dim ff As Short = FreeFile()
        FileOpen(ff, filename, OpenMode.Input, OpenAccess.Default)
        Dim b As Integer = 0
        Dim Syml As String
        Do While Not EOF(ff)
            Syml = LineInput(ff)
            b = b + 1
        Loop
        FileClose(ff)
        If b = 0 Then
            MsgBox(LangStr(116), 0, LangStr(0))
            Cursor = Cursors.Default
            Exit Sub
        End If

        ' Every feed is unsubscribed and disconnected here; the load loop reconnects each feed
        ' only when a symbol needs it.
        If SSConnected1 = True Or SSConnected2 = True Or SSConnected3 = True Or SSConnected4 = True Or SSConnected5 = True Then
            SSUnMon()
            SSDisConn()
        End If

        ' Runs once per data row and removes a row each time, leaving only the header row.
        For i = 1 To fgV.Rows.Count - 1
            fgV.RemoveItem()
        Next
        If FATSLogOn = True Then
            SaveLastTrade()
            DelAllOrder()
        End If
        ' The loop bound is read once, so removing item 1 Count times empties the collection.
        For i = 1 To TradeColl.Count
            TradeColl.Remove(1)
        Next
        'clear data in meta collections
        For i = 1 To mRcdColl.Count
            mRcdColl.Remove(1)
        Next
        ' History threads are stopped, then last data is saved and reloaded, before any record is
        ' built, because the date branches below consult it through LastSymExist.
        stopAllHisThread()
        LastDataSave()
        LastDataLoad()
        Try

            ff = FreeFile()
            FileOpen(ff, filename, OpenMode.Input, OpenAccess.Default)
            fgV.Redraw = False
            ' Topics are collected per feed here and sent in one SubscribeList call per manager
            ' after the loop, not one call per symbol.
            Dim tSSfeed1 As New ArrayList
            Dim tSSfeed2 As New ArrayList
            Dim tSSfeed3 As New ArrayList
            Dim tSSfeed4 As New ArrayList
            Dim tSSfeed5 As New ArrayList
            Do While Not EOF(ff)
                Syml = LineInput(ff)
                ' Each saved line is wrapped in quotes by WriteLine, so this strips the first and
                ' last character. A line shorter than two characters holds no symbol and is skipped.
                If Syml.Length < 2 Then Continue Do
                Syml = Syml.Substring(1, Syml.Length - 2)
                ' From here on the symbol is in the form used as the key for FeedColl, mRcdColl
                ' and the trade collections.
                Syml = ForeignFuturesDefaultContract.RawToCyrirelForm(Syml)
                Dim iRcd As New cMetaRecord
                With iRcd
                    .symbol = Syml  '"fu100"
                    .lprice = -1
                    .ldqty = -1
                    ' Each date below is built by joining day, month and year with spaces, then a
                    ' time, and parsing it with CDate. _INDEX and type 6 symbols use today at
                    ' StkHDAS. If a stored time exists from an earlier day, it is moved to today
                    ' as well.
                    If Syml.EndsWith("_INDEX") = True Then
                        If LastSymExist(Syml) = True Then
                            If LastDataColl.Item(Syml).LastDataTime.Date <> Now.Date Then
                                .ldate = CDate(Now.Day & " " & Now.Month & " " & Now.Year & " " & StkHDAS)
                                LastDataColl.Item(Syml).LastDataTime = CDate(Now.Day & " " & Now.Month & " " & Now.Year & " " & StkHDAS)
                            End If
                        Else
                            .ldate = CDate(Now.Day & " " & Now.Month & " " & Now.Year & " " & StkHDAS)
                        End If
                    ElseIf FindSTypeNo(Syml) = "" Then
                        Continue Do
                    ElseIf FeedColl.Item(Syml).STypeNo = 6 Then
                        If LastSymExist(Syml) = True Then
                            If LastDataColl.Item(Syml).LastDataTime.Date <> Now.Date Then
                                .ldate = CDate(Now.Day & " " & Now.Month & " " & Now.Year & " " & StkHDAS)
                                LastDataColl.Item(Syml).LastDataTime = CDate(Now.Day & " " & Now.Month & " " & Now.Year & " " & StkHDAS)
                            End If
                        Else
                            .ldate = CDate(Now.Day & " " & Now.Month & " " & Now.Year & " " & StkHDAS)
                        End If
                    ElseIf FeedColl.Item(Syml).STypeNo = 7 Then 'fu symbol
                        If LastSymExist(Syml) = True Then
                            'do nothing
                        Else
                            .ldate = CDate(LastTradingDate.Day & " " & LastTradingDate.Month & " " & LastTradingDate.Year & " " & Date.Now.ToString("HH:mm:ss"))
                        End If
                    ElseIf FeedColl.Item(Syml).STypeNo = 8 Then 'ff symbol
                        If LastSymExist(Syml) = True Then
                            If LastDataColl.Item(Syml).LastDataTime.Date <> Now.Date Then
                                .ldate = LastDataColl.Item(Syml).LastDataTime
                            End If
                        Else
                            .ldate = CDate(Last14Date.Day & " " & Last14Date.Month & " " & Last14Date.Year & " " & Date.Now.ToString("HH:mm:ss"))
                        End If
                    Else    'index symbol
                        ' All other types use LastTradingDate at FutHDAS, and only when the symbol
                        ' has no stored data.
                        If LastSymExist(Syml) = True Then
                            'do nothing
                        Else
                            .ldate = CDate(LastTradingDate.Day & " " & LastTradingDate.Month & " " & LastTradingDate.Year & " " & FutHDAS)
                        End If
                    End If
                    .MetaOn = True
                    .ReadyForMetastock = False
                End With
                ' The key is the symbol. mRcdColl was emptied above, so only a symbol listed twice in
                ' the file is found here; like Add Symbol, the load passes over it without a message.
                If mRcdColl.Contains(Syml) Then Continue Do
                mRcdColl.Add(iRcd, Syml)
                ' mRcdCollAll is not cleared on load, so it only grows with symbols not already
                ' loaded earlier.
                If LoadedSymExist(Syml) = False Then
                    mRcdCollAll.Add(iRcd, Syml)
                End If
                iRcd = Nothing
                'add into trading status
                If Not (FeedColl.Item(Syml).STypeNo = "1" Or FeedColl.Item(Syml).STypeNo = "6" Or
                        FeedColl.Item(Syml).STypeNo = "3") AndAlso FeedColl.Item(Syml).STypeNo = "2" Then
                    Dim iTrdRecord As New cTradingStatus
                    With iTrdRecord
                        .symbol = Syml
                        .symType = FeedColl.Item(Syml).STypeNo
                        .isTradable = True
                        .DownloadingHistoryDone = False
                    End With
                    ' A symbol already in LastTradeColl has its earlier record output instead of
                    ' being added again. TradeColl gets the new record either way.
                    If isInLastTradeColl(iTrdRecord.symbol) = False Then
                        LastTradeColl.Add(iTrdRecord, iTrdRecord.symbol)
                    Else    'in lasttradecoll, output it
                        outputLastTrade(iTrdRecord)
                    End If
                    TradeColl.Add(iTrdRecord, iTrdRecord.symbol)
                    iTrdRecord = Nothing
                End If
                ' Type 7 rows show the raw form in column 0, which is what the save handlers write
                ' back. mSymbolColl gets the name with both brackets removed, keyed by the symbol.
                If FeedColl.Item(Syml).STypeNo = "7" Then
                    Dim tempPnumber As String
                    Dim tempsymbol1, tempsymbol2 As String
                    tempPnumber = ForeignFuturesDefaultContract.CyrirelFormToRaw(Syml)
                    tempsymbol2 = Syml.Replace("[", "")
                    tempsymbol1 = tempsymbol2.Replace("]", "")
                    fgV.AddItem(tempPnumber)
                    If mSymbolColl.Contains(tempsymbol1) = False Then
                        mSymbolColl.Add(tempsymbol1, Syml)
                    End If
                Else
                    fgV.AddItem(Syml)
                End If
                ' FindRow searches column 0 for the symbol; a stays -1 when no row matches, and
                ' the styling is then skipped. Types 1 and 6 get style 21 on column 4, and all
                ' others get style 20.
                If FeedColl.Item(Syml).STypeNo = "1" Or FeedColl.Item(Syml).STypeNo = "6" Then
                    a = -1
                    a = fgV.FindRow(Syml, 0, 0, True, True, False)
                    If a <> -1 Then
                        fCellRange = fgV.GetCellRange(a, 4)
                        fCellRange.Style = fgV.Styles(21)
                    End If
                Else
                    a = -1
                    a = fgV.FindRow(Syml, 0, 0, True, True, False)
                    If a <> -1 Then
                        fCellRange = fgV.GetCellRange(a, 4)
                        fCellRange.Style = fgV.Styles(20)
                    End If
                End If
                menuRmvSym.Enabled = True
                ' Connection and list numbers differ: fFeedName and MAINIndex use connection 2,
                ' list 1 and fPmpMgr, while sFeedName uses connection 1, list 2 and sPmpMgr. A
                ' feed matching none of the five names gets no subscription, but its history
                ' thread still starts.
                ffeed = FindSSFeeder(Syml)
                Dim tPmpTopic As New PMPmanager.PMPtopic
                tPmpTopic.topicName = SymbolTopic(ffeed, Syml)
                If ffeed = fFeedName Or ffeed = MAINIndex Then
                    If SSConnected2 = False Then SSConn2()

                    If ffeed = MAINIndex Then
                        tPmpTopic.fidJson = "{""fids"":[""F001"",""F011"",""F017"",""F208""]}"
                    Else
                        tPmpTopic.fidJson = "{""fids"":[""P1"",""P11"",""P17"",""P400"",""P401"",""P402"",""P403"",""P404"",""P410"",""P411"",""P412"",""P413"",""P414"",""P201""]}"
                    End If

                    tSSfeed1.Add(tPmpTopic)
                ElseIf ffeed = sFeedName Then
                    If SSConnected1 = False Then SSConn1()
                    tPmpTopic.fidJson = "{""fids"":[""P1"",""P5"",""P12"",""P23"",""P27"",""P31"",""P400"",""P410"",""P201""]}"

                    tSSfeed2.Add(tPmpTopic)
                ElseIf ffeed = patsFeedName Then
                    If SSConnected3 = False Then SSConn3()
                    tPmpTopic.fidJson = "{""fids"":[""F003"",""F005"",""F006"",""F009"",""F010"",""F033"",""F034"",""F035"",""F036"",""F047"",""F056"",""F057"",""F063"",""F064"",""F100""]}"

                    tSSfeed3.Add(tPmpTopic)
                ElseIf ffeed = ffFeedName Then
                    If SSConnected4 = False Then SSConn4()
                    tPmpTopic.fidJson = "{""fids"":[""F003"",""F005"",""F006"",""F009"",""F010"",""F033"",""F034"",""F035"",""F036"",""F047"",""F056"",""F057"",""F063"",""F064"",""F100""]}"

                    tSSfeed4.Add(tPmpTopic)
                ElseIf ffeed = XATSFeedName Then
                    If SSConnected5 = False Then SSConn5()
                    tPmpTopic.fidJson = "{""fids"":[""FID05"",""FID06"",""FID47""]}"
                    tSSfeed5.Add(tPmpTopic)
                End If

                ' Each symbol waits 100 ms before its history thread starts, so a 50-symbol file
                ' adds at least 5 seconds under the wait cursor.
                Thread.Sleep(100)
                startHisThread(Syml)
            Loop
            ' Lists that stayed empty send nothing to their manager.
            If tSSfeed1.Count > 0 Then fPmpMgr.SubscribeList(tSSfeed1)
            If tSSfeed2.Count > 0 Then sPmpMgr.SubscribeList(tSSfeed2)
            If tSSfeed3.Count > 0 Then patsPmpMgr.SubscribeList(tSSfeed3)
            If tSSfeed4.Count > 0 Then ffFeedPmpMgr.SubscribeList(tSSfeed4)
            If tSSfeed5.Count > 0 Then XATSPmpMgr.SubscribeList(tSSfeed5)
            fgV.Redraw = True
            FileClose(ff)
        Catch ex As Exception
            If ff <> Nothing Then FileClose(ff)
            ' A failure part way through the file keeps the rows and records added so far, and the
            ' queued topics are not sent.
            writeLog("loadSymTxtFile Error, Err Source: " & Err().Source & ", Desc: " & Err().Description & " Method Name: " & Err.GetException.TargetSite.Name)
        End Try
        Cursor = Cursors.Default
    End Sub
#End Region

#End Region

    ''' <summary>
    ''' Clears the whole list. It always unsubscribes and disconnects, and stops history threads
    ''' before the grid and collections are emptied. Unlike the loader, it does not call
    ''' SaveLastTrade and leaves mRcdCollAll untouched.
    ''' </summary>
    Private Sub menuRmvAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuRmvAll.Click
        Dim i As Integer
        Try
            SSUnMon()
            SSDisConn()
            stopAllHisThread()

            LastDataSave()
            LastDataLoad()
            For i = 1 To fgV.Rows.Count - 1
                fgV.RemoveItem()
            Next
            For i = 1 To mRcdColl.Count
                mRcdColl.Remove(1)
            Next
            If FATSLogOn = True Then
                DelAllOrder()
            End If
            For i = 1 To TradeColl.Count
                TradeColl.Remove(1)
            Next

            ' With no rows left, the selection and status bar are reset, and only menuRsrSym stays
            ' enabled of the two menus.
            selTS = Nothing
            updateSB(Nothing, False)
            menuRsrSym.Enabled = True
            menuRmvSym.Enabled = False
        Catch ex As Exception
            writeLog("Remove All Error, Err Source: " & Err().Source & ", Desc: " & Err().Description)
        End Try
    End Sub

    Private Sub menuSSym2_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) _
    Handles menuSSym2.Click

        ' A row count of one means only the header row remains, so there is nothing to save.
        If fgV.Rows.Count = 1 Then
            MsgBox(LangStr(114), 0, LangStr(0))
            Exit Sub
        End If
        Dim ff As Short = FreeFile()
        ' OpenMode.Output replaces any existing SymSet2.txt, and rows are written in grid order,
        ' which the loader reads back in the same order.
        FileOpen(ff, Application.StartupPath & "\SymSet2.txt", OpenMode.Output, OpenAccess.Default)
        Dim i As Integer
        Dim sym As String
        For i = 1 To fgV.Rows.Count - 1
            sym = fgV.Item(i, 0)
            ' WriteLine writes the string inside quotes, which loadSymTxtFile strips on reading.
            ' For type 7 rows, column 0 holds the raw form, which the loader turns back with
            ' RawToCyrirelForm.
            WriteLine(ff, sym)
        Next
        FileClose(ff)
        MsgBox(LangStr(115), 0, LangStr(0))
    End Sub

    Private Sub menuSSym3_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
Handles menuSSym3.Click

        If fgV.Rows.Count = 1 Then
            MsgBox(LangStr(114), 0, LangStr(0))
            Exit Sub
        End If
        Dim ff As Short = FreeFile()
        ' Same format as SymSet2.txt, written to SymSet3.txt next to the program; an existing file
        ' is overwritten.
        FileOpen(ff, Application.StartupPath & "\SymSet3.txt", OpenMode.Output, OpenAccess.Default)
        Dim i As Integer
        Dim sym As String
        For i = 1 To fgV.Rows.Count - 1
            sym = fgV.Item(i, 0)
            WriteLine(ff, sym)
        Next
        FileClose(ff)
        MsgBox(LangStr(115), 0, LangStr(0))
    End Sub

End Class
