Option Explicit On

Imports System.ComponentModel

Partial Public Class frmFATSLogin
    Inherits System.Windows.Forms.Form

    Private use2FA As Boolean = False
    Private pass2FA As Boolean = False

    Private Sub frmFATSLogin_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        txtFATSAcct.Text = ""
        txtFATSPwd.Text = ""
        txtAcct.Text = ""

        txtFATSAcct.Select()
        txtFATSAcct.Focus()

        Me.Visible = False
        ' Cancelling the close keeps this instance alive for reuse, so the fields above are
        ' cleared first and the next showing starts empty.
        e.Cancel = True
    End Sub

    Private Sub frmFATSLogin_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Text = LangStr(123) ' IDS_LOGINFATS
        Label1.Text = LangStr(130)
        Label2.Text = LangStr(131) ' IDS_LOGINPASSWORD
        Label3.Text = LangStr(132) ' IDS_ACCOUNT
        cmdLogin.Text = LangStr(133) ' IDS_LOGIN

        txtFATSAcct.Enabled = True
        txtFATSPwd.Enabled = True
        txtAcct.Enabled = True

        txtAcct.Text = ""
        txtFATSPwd.Text = ""
        txtFATSAcct.Text = ""

        txtFATSAcct.Select()
        txtFATSAcct.Focus()
        cmdLogin.Enabled = True

        Label_24HrDemo.Text = LangStr(200)

        If IsGame Then
            Label_24HrDemo.Visible = True
            ' The 32 pixels over the 160 below match the banner's 32-pixel height at y=136, making
            ' room for it.
            Me.Height = 192
            Me.BackColor = Color.FromArgb(255, 224, 192)

        Else
            Label_24HrDemo.Visible = False
            Me.Height = 160
            Me.BackColor = System.Drawing.SystemColors.Control
        End If


    End Sub

End Class
