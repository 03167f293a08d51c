' Lets the user review and edit the last-data date saved for each symbol in LastData.txt, drop one
' symbol or all of them, and push edited dates back into the in-memory symbol collections. Showing
' the form loads the file into the grid and into rowString, and closing only hides the form and
' empties both, so each showing reloads from disk. Both reset handlers rewrite the file, keeping
' its first line and writing back only the rows that remain.
Option Strict Off
Option Explicit On 

Imports C1.Win.C1FlexGrid
Public Class frmResetSymbol
	''' <summary>
	''' Holds the file's first line when it parses as a date.
	''' </summary>
	Public lastDate As String
	''' <summary>
	''' Parallel to the grid's data rows, holding "symbol,date" per row with keys "1", "2", …, read
	''' and removed by position so grid row n matches item n.
	''' </summary>
	Public rowString As Collection

    ''' <summary>Fills the list each time the form is shown, since Closing empties it.</summary>
    Private Sub frmResetSymbol_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        Dim FSName As Short
        Dim i As Integer
        ' VisibleChanged also fires on hide, so loading happens only when the form becomes
        ' visible.
        If Not Me.Visible Then Exit Sub
        Me.Text = LangStr(75)
        Me.fgRstSymbol.SetData(0, 0, LangStr(62))
        Me.fgRstSymbol.SetData(0, 1, LangStr(76))
        Me.cmdUpdate.Text = LangStr(120)
        Me.cmdRst.Text = LangStr(77)
        Me.cmdRstAll.Text = LangStr(93)
        rowString = New Collection
        ' Dir returns an empty string when the file is missing; i then stays 0 and all three
        ' buttons are disabled below.
        If Dir(Application.StartupPath & "\LastData.txt") <> "" Then
            FSName = FreeFile()
            FileOpen(FSName, Application.StartupPath & "\LastData.txt", OpenMode.Input)
            Try
                Dim tmpStr1, tmpStr2, ln As String
                ln = LineInput(FSName)
                i = 1
                ' The header must be a date or no rows are read and i stays 1, which also disables
                ' the buttons.
                If IsDate(ln) Then
                    lastDate = ln
                    Do While Not EOF(FSName)
                        ' Each entry is two comma-separated fields read with Input, as written by
                        ' WriteLine.
                        Input(FSName, tmpStr1)
                        Input(FSName, tmpStr2)
                        ' Pairs whose second field is not a date are skipped without taking a row
                        ' number, so the grid and rowString stay aligned.
                        If IsDate(tmpStr2) Then
                            ln = tmpStr1 & "," & tmpStr2
                            rowString.Add(ln, CStr(i))
                            Me.fgRstSymbol.AddItem(tmpStr1)
                            Me.fgRstSymbol.Item(i, 1) = tmpStr2
                            i += 1
                        End If
                    Loop
                End If
            Finally
                FileClose(FSName)
            End Try


        End If
        ' i counts rows added plus one, so i > 1 means at least one symbol was listed.
        If i > 1 Then
            Me.cmdRst.Enabled = True
            Me.cmdRstAll.Enabled = True
            Dim enbTmp As Boolean
            enbTmp = True
            Dim singleD As cLastData
            For Each singleD In LastDataColl
                ' Looks for a loaded symbol whose history download has not finished; either way
                ' Update ends up enabled, and the only difference is the message.
                If singleD.LoadHisDone = False And LoadedSymExist(singleD.Symbol) Then
                    enbTmp = False
                    Exit For
                End If
            Next singleD
            If enbTmp = True Then
                Me.cmdUpdate.Enabled = True
            Else
                MsgBox("Please update after the historical data have been downloaded", MsgBoxStyle.Information, "Warning")
                Me.cmdUpdate.Enabled = True
            End If
        Else
            Me.cmdUpdate.Enabled = False
            Me.cmdRst.Enabled = False
            Me.cmdRstAll.Enabled = False
        End If
    End Sub

    Private Sub cmdRst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRst.Click
        Dim delRowNum As Integer
        Dim FSName As Short
        Dim ln, tmD As String, arrTmp() As String, i As Integer
        ' Only the top row of the selection is reset.
        delRowNum = Me.fgRstSymbol.Selection.TopRow
        FSName = FreeFile()
        FileOpen(FSName, Application.StartupPath & "\LastData.txt", OpenMode.Input)
        ' The header line is read first so the file can be rewritten with it intact.
        ln = LineInput(FSName)
        FileClose(FSName)

        FSName = FreeFile()
        FileOpen(FSName, Application.StartupPath & "\LastData.txt", OpenMode.Output)
        PrintLine(FSName, ln)
        For i = 1 To Me.fgRstSymbol.Rows.Count - 1
            If i <> delRowNum Then
                ' Rows are written from rowString by position, so dates typed into the grid are
                ' not saved here.
                tmD = CStr(rowString(i))
                arrTmp = Split(tmD, ",")
                WriteLine(FSName, arrTmp(0), arrTmp(1))
            End If
        Next i
        FileClose(FSName)
        tmD = CStr(Me.fgRstSymbol.Item(delRowNum, 0))
        If LoadedSymExist(tmD) Then mRcdCollAll.Remove(tmD)
        If LastSymExist(tmD) Then LastDataColl.Remove(tmD)
        Me.fgRstSymbol.RemoveItem(delRowNum)
        ' Positional removal keeps rowString aligned with the grid after the row is gone.
        rowString.Remove(delRowNum)
        If Me.fgRstSymbol.Rows.Count = 1 Then
            Me.cmdUpdate.Enabled = False
            Me.cmdRst.Enabled = False
            Me.cmdRstAll.Enabled = False
        End If

    End Sub

    Private Sub frmResetSymbol_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim i As Integer
        ' Clearing state here makes the next showing rebuild the list from the file.
        rowString = Nothing
        For i = 1 To Me.fgRstSymbol.Rows.Count - 1
            Me.fgRstSymbol.RemoveItem()
        Next i
        Me.Visible = False
        ' Cancelling the close keeps the form instance alive for reuse and just hides it.
        e.Cancel = True
    End Sub

    Private Sub cmdRstAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRstAll.Click
        Dim startRowNum, endRowNum As Integer
        Dim tmD As String
        Dim FSName As Short
        Dim ln As String
        Dim i As Integer
        startRowNum = Me.fgRstSymbol.Selection.TopRow
        endRowNum = Me.fgRstSymbol.Selection.BottomRow
        FSName = FreeFile()
        FileOpen(FSName, Application.StartupPath & "\LastData.txt", OpenMode.Input)
        ln = LineInput(FSName)
        FileClose(FSName)

        FSName = FreeFile()
        FileOpen(FSName, Application.StartupPath & "\LastData.txt", OpenMode.Output)
        ' Only the header line is written back, which empties every symbol entry from the file.
        PrintLine(FSName, ln)
        FileClose(FSName)

        ' The loop bound is taken once at the start, and row 1 is always removed, so each pass
        ' takes the next symbol off the top until none remain.
        For i = 1 To Me.fgRstSymbol.Rows.Count - 1
            tmD = CStr(Me.fgRstSymbol.Item(1, 0))
            If LoadedSymExist(tmD) Then mRcdCollAll.Remove(tmD)
            If LastSymExist(tmD) Then LastDataColl.Remove(tmD)
            Me.fgRstSymbol.RemoveItem(1)
        Next i
        Me.cmdUpdate.Enabled = False
        Me.cmdRst.Enabled = False
        Me.cmdRstAll.Enabled = False
    End Sub


    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Dim i As Integer
        Dim symbolS As String
        ' Every date cell is checked first so nothing is changed when any entry is invalid.
        For i = 1 To Me.fgRstSymbol.Rows.Count - 1
            symbolS = CStr(Me.fgRstSymbol.Item(i, 1))
            If IsDate(symbolS) = False Then
                MsgBox(LangStr(118))
                Exit Sub
            End If
        Next i

        For i = 1 To Me.fgRstSymbol.Rows.Count - 1
            symbolS = CStr(Me.fgRstSymbol.Item(i, 0))
            If LoadedSymExist(symbolS) Then mRcdCollAll(symbolS).ldate = CDate(Me.fgRstSymbol.Item(i, 1))
            If LastSymExist(symbolS) Then LastDataColl(symbolS).LastDataTime = CDate(Me.fgRstSymbol.Item(i, 1))
        Next i
        ' The save timer is stopped before saving directly with LastDataSave.
        fAntenna.tmrSaveLastData.Stop()
        LastDataSave()
        MsgBox(LangStr(119))
    End Sub
End Class
