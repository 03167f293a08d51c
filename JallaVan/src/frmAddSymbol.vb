' Lets the user enter a symbol to add, or pick one from the shared search dialog in modAntenna.
' Searching fills that dialog's grid from FeedColl, shows it modally, then copies SSSrhObj into
' the text box. Confirming rejects a symbol for which FindSTypeNo returns an empty string.
' Otherwise it stores the upper-cased symbol in SSSrhObj, sets SymAdded and hides the form.
' Closing hides the form instead of disposing it.
Option Strict Off
Option Explicit On 
Public Class frmAddSymbol


    Private fSchSymbol As New frmSchSymbol

   

    Private Sub cmdSrh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSrh.Click
        Me.Cursor = Cursors.WaitCursor

        With modAntenna.fSchSymbol
            ' A count of at most one means only the header row exists, so the grid is filled on
            ' the first search and reused on later ones.
            If .fgSrhSymbol.Rows.Count <= 1 Then
                Dim rowc As Integer

                ' Painting is suspended during the bulk AddItem calls and turned back on after the
                ' loop.
                .fgSrhSymbol.Redraw = False
                rowc = 0
                For Each fd As cFeed In FeedColl
                    ' Row 0 is the header, so the first feed lands in row 1 and rowc stays on the
                    ' row AddItem just appended.
                    rowc = rowc + 1
                    .fgSrhSymbol.AddItem(fd.SymType)
                    ' Type 7 symbols are converted with CyrirelFormToRaw before display.
                    If CType(fd.STypeNo, Double) = 7 Then
                        .fgSrhSymbol(rowc, 1) = ForeignFuturesDefaultContract.CyrirelFormToRaw(fd.Symbol)
                    Else
                        .fgSrhSymbol(rowc, 1) = fd.Symbol
                    End If
                    .fgSrhSymbol(rowc, 2) = fd.Name
                Next
                ' Merging is limited to columns flagged for it, so only column 0 joins adjacent
                ' cells with the same type.
                .fgSrhSymbol.AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.RestrictCols
                .fgSrhSymbol.Cols(0).AllowMerging = True
                .fgSrhSymbol.Redraw = True
            End If
        End With

        Me.Cursor = Cursors.Default

        modAntenna.fSchSymbol.ShowDialog()

        ' ShowDialog blocks until the search dialog closes, so SSSrhObj now holds whatever that
        ' dialog left in it.
        txtSymbol.Text = SSSrhObj

    End Sub

    Private Sub cmdConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfirm.Click

        If FindSTypeNo(txtSymbol.Text) = "" Then
            MsgBox(LangStr(66), MsgBoxStyle.Exclamation, LangStr(0))
            Exit Sub
        End If

        SSSrhObj = UCase(txtSymbol.Text)
        txtSymbol.Text = ""
        SymAdded = True
        Me.Visible = False

    End Sub


   

    Private Sub frmAddSymbol_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = LangStr(39)
        Label1.Text = LangStr(62)
        cmdSrh.Text = LangStr(63)
        cmdConfirm.Text = LangStr(64)

        ' Clears the shared result so a value left from an earlier search is not picked up.
        SSSrhObj = ""
        txtSymbol.Text = ""
        txtSymbol.Focus()

    End Sub


   Private Sub frmAddSymbol_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Me.Visible = False
        e.Cancel = True
        Exit Sub
    End Sub
End Class
