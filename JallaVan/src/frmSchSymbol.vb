' Presents symbol search results in a grid and returns the user's pick through the shared
' SSSrhObj. Confirm or a double-click stores column 1 of the selection's bottom row and hides the
' form. Closing is cancelled and turned into a hide, so the same instance and its grid stay
' available to show again.
Option Strict Off
Option Explicit On 

Imports C1.Win.C1FlexGrid
Public Class frmSchSymbol
    Private Sub cmdConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfirm.Click
        Dim rowNum As Integer
        rowNum = Me.fgSrhSymbol.Selection.BottomRow
        ' Column 1 of the bottom selected row is what gets returned.
        SSSrhObj = Me.fgSrhSymbol.Item(rowNum, 1)
        Me.Visible = False
    End Sub

    Private Sub frmSchSymbol_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = LangStr(78)
        Me.fgSrhSymbol.SetData(0, 0, LangStr(79))
        Me.fgSrhSymbol.SetData(0, 1, LangStr(80))
        Me.fgSrhSymbol.SetData(0, 2, LangStr(81))
        Me.cmdConfirm.Text = LangStr(82)

    End Sub

    Private Sub fgSrhSymbol_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgSrhSymbol.DoubleClick
        Dim rowNum As Integer
        rowNum = Me.fgSrhSymbol.Selection.BottomRow
        SSSrhObj = Me.fgSrhSymbol.Item(rowNum, 1)
        Me.Visible = False
    End Sub

    Private Sub frmSchSymbol_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Me.Visible = False
        e.Cancel = True
    End Sub
End Class
