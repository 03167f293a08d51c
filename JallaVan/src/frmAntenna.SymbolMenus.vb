' Handles the context-menu commands that edit the symbol list shown in grid fgV. Removing a symbol
' takes its row out of the grid, unsubscribes its fields from the feed manager that serves it, and
' drops it from the record and trade collections. It then saves and reloads the last data. Another
' pair of commands writes the grid's symbols to SymSet.txt beside the executable and reads them
' back through loadSymTxtFile.
Imports System.Collections.Generic

Partial Public Class frmAntenna
    Inherits System.Windows.Forms.Form

#Region "刪除代碼"

    Private Sub menuRmvSym_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuRmvSym.Click
        Dim feedType, modifySymbol As String
        Dim selRowIdx As Integer
        Dim tPmpTopic As PMPmanager.PMPtopic
        Dim UnsubscribeCollection As ArrayList
        Try
            ' Only the bottom row of the selection is removed. Its symbol is read and converted
            ' before RemoveItem, because the row's data is gone afterwards.
            selRowIdx = fgV.Selection.BottomRow
            modifySymbol = ForeignFuturesDefaultContract.RawToCyrirelForm(fgV.GetData(selRowIdx, 0))

            fgV.RemoveItem(selRowIdx)
            ' A count of 1 means only the header row is left, since data rows start at index 1 as
            ' in the save loop. Removal is then disabled and reset is enabled.
            If fgV.Rows.Count = 1 Then
                menuRmvSym.Enabled = False
                menuRsrSym.Enabled = True
            End If

            ' The feed type picks both the field list and the manager to unsubscribe from. A type
            ' matching no branch unsubscribes nothing, but the symbol is still dropped from the
            ' collections below.
            feedType = FindSSFeeder(modifySymbol)
            UnsubscribeCollection = New ArrayList

            With tPmpTopic
                .topicName = SymbolTopic(feedType, modifySymbol)
                ' Both types go through fPmpMgr, each with its own field list.
                If (feedType = fFeedName Or feedType = MAINIndex) Then
                    If feedType = MAINIndex Then
                        .fidJson = "{""fids"":[""F001"",""F011"",""F017"",""F208""]}"
                    Else
                        .fidJson = "{""fids"":[""P1"",""P11"",""P17"",""P400"",""P401"",""P402"",""P403"",""P404"",""P410"",""P411"",""P412"",""P413"",""P414"",""P201""]}"
                    End If

                    UnsubscribeCollection.Add(tPmpTopic)
                    fPmpMgr.UnsubscribeList(UnsubscribeCollection)
                ElseIf (feedType = sFeedName) Then
                    '0206 modify 沒有將須額外訂閱的fast欄位取消訂閱
                    .fidJson = "{""fids"":[""P1"",""P5"",""P12"",""P23"",""P27"",""P31"",""P400"",""P410"",""P201""]}"
                    UnsubscribeCollection.Add(tPmpTopic)
                    sPmpMgr.UnsubscribeList(UnsubscribeCollection)
                ElseIf (feedType = patsFeedName) Then
                    ' This feed and ffFeedName use the same field list but different managers.
                    .fidJson = "{""fids"":[""F003"",""F005"",""F006"",""F009"",""F010"",""F033"",""F034"",""F035"",""F036"",""F047"",""F056"",""F057"",""F063"",""F064"",""F100""]}"
                    UnsubscribeCollection.Add(tPmpTopic)
                    patsPmpMgr.UnsubscribeList(UnsubscribeCollection)
                ElseIf (feedType = ffFeedName) Then
                    .fidJson = "{""fids"":[""F003"",""F005"",""F006"",""F009"",""F010"",""F033"",""F034"",""F035"",""F036"",""F047"",""F056"",""F057"",""F063"",""F064"",""F100""]}"
                    UnsubscribeCollection.Add(tPmpTopic)
                    ffFeedPmpMgr.UnsubscribeList(UnsubscribeCollection)
                ElseIf (feedType = XATSFeedName) Then
                    .fidJson = "{""fids"":[""FID05"",""FID06"",""FID47""]}"
                    UnsubscribeCollection.Add(tPmpTopic)
                    XATSPmpMgr.UnsubscribeList(UnsubscribeCollection)
                End If
            End With
            mRcdColl.Remove(modifySymbol)
            ' When trading is logged on, the symbol's orders are deleted before it leaves
            ' TradeColl.
            If isInTradeColl(modifySymbol) = True Then
                If FATSLogOn = True Then
                    DelOrder(modifySymbol)
                End If
                TradeColl.Remove(modifySymbol)
            End If

            ' If the removed symbol is the selected one, the selection and the status bar are
            ' cleared.
            If (Not selTS Is Nothing) Then
                If StrComp(selTS.symbol, modifySymbol) = 0 Then
                    selTS = Nothing
                    Call updateSB(Nothing, False)
                End If
            End If

            ' A symbol missing from FeedColl throws here, which skips the save and reload.
            If Not (FeedColl(modifySymbol).STypeNo = "7") Then stopHisThread(modifySymbol)
            Call LastDataSave()
            Call LastDataLoad()
        Catch ex As Exception
            modMisc.writeLog("Remove symbol Error, Err Source: " & Err.Source & ", Desc: " & Err.Description)
        End Try
    End Sub

    Private Sub menuRsrSym_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuRsrSym.Click
        Call fResetSymbol.ShowDialog()
    End Sub
#End Region

#Region "儲存與載入商品組合"
    Private Sub menuSSym1_Click(sender As Object, e As EventArgs) Handles menuSSym1.Click
        If fgV.Rows.Count = 1 Then
            MsgBox(LangStr(114), , LangStr(0))
            Exit Sub
        End If

        ' Output mode overwrites the file, and WriteLine writes each symbol quoted on its own
        ' line.
        Dim fnum As Short = FreeFile()
        FileOpen(fnum, Application.StartupPath & "\SymSet.txt", OpenMode.Output, -1, -1)
        For i As Integer = 1 To fgV.Rows.Count - 1
            Dim symTemp As String = fgV(i, 0)
            WriteLine(fnum, symTemp)
        Next
        FileClose(fnum)
        MsgBox(LangStr(115), , LangStr(0))
    End Sub


    Private Sub menuLSym1_Click(sender As Object, e As EventArgs) Handles menuLSym1.Click
        ' Reset is disabled before the file check, so it stays disabled even when the file is
        ' missing.
        menuRsrSym.Enabled = False
        Dim SymFilePath As String = Application.StartupPath & "\SymSet.txt"
        If Dir(SymFilePath) = "" Then
            MsgBox(LangStr(116), , LangStr(0))
            Exit Sub
        End If
        loadSymTxtFile(SymFilePath)
    End Sub
#End Region

End Class
