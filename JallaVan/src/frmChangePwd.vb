' A window for changing an account's password: it checks the four text boxes locally, sends the
' trimmed account, current and new passwords to WEBService.ChangePwd, and reacts to the one-letter
' code it returns. Load fills the captions from LangStr and clears the boxes. Success and the
' close box both only hide the form, so the same instance stays alive and can be shown again.
Imports System
Imports System.Drawing
Imports System.ComponentModel
Imports System.Windows.Forms

Partial Public Class frmChangePwd
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

    ''' <summary>
    ''' Checks run in a fixed order and the first failure stops the handler with a message and focus
    ''' on the box at fault; a box holding only spaces counts as empty.
    ''' </summary>
    Private Sub cmdConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfirm.Click

        On Error GoTo errHandler
        If Trim(txtAcct.Text).Length <= 0 Then
            MsgBox(LangStr(47), MsgBoxStyle.Exclamation, LangStr(0))
            txtAcct.Text = ""
            txtAcct.Focus()
            Exit Sub
        End If
        If Trim(txtPwd.Text).Length <= 0 Then
            MsgBox(LangStr(48), MsgBoxStyle.Exclamation, LangStr(0))
            txtPwd.Text = ""
            txtPwd.Focus()
            Exit Sub
        End If
        If Trim(txtNPwd.Text).Length <= 0 Then
            MsgBox(LangStr(49), MsgBoxStyle.Exclamation, LangStr(0))
            txtNPwd.Text = ""
            txtNPwd.Focus()
            Exit Sub
        End If
        If Trim(txtCPwd.Text).Length <= 0 Then
            MsgBox(LangStr(50), MsgBoxStyle.Exclamation, LangStr(0))
            txtCPwd.Text = ""
            txtCPwd.Focus()
            Exit Sub
        End If
        ' The match check uses the text as typed; the length checks and the service call use
        ' trimmed values.
        If Not txtNPwd.Text = txtCPwd.Text Then
            MsgBox(LangStr(51), MsgBoxStyle.Exclamation, LangStr(0))
            txtNPwd.Text = ""
            txtCPwd.Text = ""
            txtNPwd.Focus()
            Exit Sub
        End If
        ' The length bounds apply to the trimmed new password, so "  abc  " typed twice passes the
        ' match check but trims to 3 characters and is rejected.
        If Trim(txtNPwd.Text).Length < 4 Then
            MsgBox(LangStr(52), MsgBoxStyle.Exclamation, LangStr(0))
            txtNPwd.Text = ""
            txtCPwd.Text = ""
            txtNPwd.Focus()
            Exit Sub
        End If
        If Trim(txtNPwd.Text).Length > 15 Then
            MsgBox(LangStr(53), MsgBoxStyle.Exclamation, LangStr(0))
            txtNPwd.Text = ""
            txtCPwd.Text = ""
            txtNPwd.Focus()
            Exit Sub
        End If

        Dim errMsg As String
        ' Each case below clears and focuses only the boxes tied to that error. A code not listed
        ' matches no case, so nothing is shown and the form stays open.
        errMsg = WEBService.ChangePwd(Trim(txtAcct.Text), Trim(txtPwd.Text), Trim(txtNPwd.Text))

        Select Case errMsg
            Case "L"
                ' invalid password
                txtNPwd.Text = ""
                txtCPwd.Text = ""
                txtNPwd.Focus()
                MsgBox(LangStr(54), MsgBoxStyle.Exclamation, LangStr(0))
            Case "N"
                'no this account
                txtAcct.Text = ""
                txtPwd.Text = ""
                txtNPwd.Text = ""
                txtCPwd.Text = ""
                txtAcct.Focus()
                MsgBox(LangStr(55), MsgBoxStyle.Exclamation, LangStr(0))
            Case "S"
                ' can't change it's password
                MsgBox(LangStr(56), MsgBoxStyle.Exclamation, LangStr(0))
            Case "T"
                ' this account is sleep
                MsgBox(LangStr(57), MsgBoxStyle.Exclamation, LangStr(0))
            Case "W"
                'password Error
                txtPwd.Text = ""
                txtPwd.Focus()
                MsgBox(LangStr(58), MsgBoxStyle.Exclamation, LangStr(0))
            Case "D"
                'DB Error
                writeLog("Change Password Error, Err Code: " & errMsg)
                MsgBox(LangStr(59), MsgBoxStyle.Exclamation, LangStr(0))
            Case "E"
                'other Error
                writeLog("Change Password Error, Err Code: " & errMsg)
                MsgBox(LangStr(60), MsgBoxStyle.Exclamation, LangStr(0))
            Case "P"
                ' Finish
                MsgBox(LangStr(61), MsgBoxStyle.Information, LangStr(0))
                ' The form is hidden, not closed, and its boxes are not cleared here, so they keep
                ' their text.
                Me.Visible = False
        End Select

        Exit Sub

' Any runtime error, including one thrown by the service call, shows the same message as the "D"
' code and logs the error number and description.
errHandler:
        MsgBox(LangStr(59), MsgBoxStyle.Exclamation, LangStr(0))
        writeLog("Change Password, Err No: " & Err.Number & ", Desc: " & Err.Description)
    End Sub

    Private Sub frmChangePwd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The title bar and the confirm button share string 42.
        Me.Text = LangStr(42)
        Label1.Text = LangStr(43)
        Label2.Text = LangStr(44)
        Label3.Text = LangStr(45)
        Label4.Text = LangStr(46)
        cmdConfirm.Text = LangStr(42)

        txtAcct.Text = ""
        txtPwd.Text = ""
        txtNPwd.Text = ""
        txtCPwd.Text = ""
        txtAcct.Select()
        txtAcct.Focus()

    End Sub

    ''' <summary>
    ''' Closing is cancelled and the form hidden instead, so the instance survives. Load runs once
    ''' per instance, so showing the form again does not clear the boxes.
    ''' </summary>
    Private Sub frmChangePwd_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        txtAcct.Focus()
        Me.Visible = False
        e.Cancel = True
    End Sub

End Class
