Option Strict Off
Option Explicit On

''' <summary>
''' The table of call, put and futures month codes. It is created once and shown with Visible;
''' frmAntenna.RefreshEnvironment fills it in the chosen language while it is visible.
''' </summary>
Public Class frmMonthCode
    Inherits System.Windows.Forms.Form

    Friend WithEvents fgMonthCode As New C1.Win.C1FlexGrid.C1FlexGrid

    Public Sub New()
        MyBase.New()
        fgMonthCode.Cols.Count = 4
        fgMonthCode.Rows.Count = 13
        For i As Integer = 0 To 3
            fgMonthCode.Cols(i).AllowEditing = False
        Next
        fgMonthCode.Location = New Point(0, 0)
        fgMonthCode.Size = New Size(245, 230)
        Me.Controls.Add(fgMonthCode)
        Me.FormBorderStyle = FormBorderStyle.FixedToolWindow
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Size = New Size(248, 248)
    End Sub

    Private Sub frmMonthCode_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then fAntenna.RefreshEnvironment()
    End Sub

    ''' <summary>Cancelling and hiding keeps this instance alive so it can be shown again.</summary>
    Private Sub frmMonthCode_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Me.Visible = False
        e.Cancel = True
    End Sub
End Class
