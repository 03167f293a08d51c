Option Strict Off
Option Explicit On

''' <summary>
''' A small dialog with one message and OK; frmHisFin, frmUpdateNotification and
''' frmAutoTradeNotice show their LangStr text with it.
''' </summary>
Public Class frmMessage
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblMessage As New Label
    Friend WithEvents cmdOK As New Button

    ''' <summary>
    ''' The title always comes from LangStr(0) and the text from the caller. The label has a fixed
    ''' 296 by 48 size inside a 320 by 104 client area, so a long message is cut off rather than
    ''' growing the dialog.
    ''' </summary>
    Public Sub New(ByVal message As String)
        MyBase.New()
        Me.Text = LangStr(0)
        lblMessage.Text = message
        lblMessage.Location = New Point(12, 12)
        lblMessage.Size = New Size(296, 48)
        cmdOK.Text = "OK"
        cmdOK.Location = New Point(116, 68)
        cmdOK.Size = New Size(88, 26)
        ' Pressing Enter clicks cmdOK, whose Click handler closes the form.
        Me.AcceptButton = cmdOK
        Me.ClientSize = New Size(320, 104)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Controls.Add(lblMessage)
        Me.Controls.Add(cmdOK)
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub
End Class
