Option Explicit On

Imports System.ComponentModel

Partial Public Class frmFATSLogin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These two flags start False and are not read or changed anywhere in this form's code.
    ''' </summary>
    Private use2FA As Boolean = False
    Private pass2FA As Boolean = False

    ''' <summary>
    ''' Hides the form instead of closing it, so the same instance is shown again later.
    ''' </summary>
    Private Sub frmFATSLogin_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        txtFATSAcct.Text = ""
        txtFATSPwd.Text = ""
        txtAcct.Text = ""

        ' Putting focus on the login ID field here means it is the active control when the hidden
        ' form is shown again.
        txtFATSAcct.Select()
        txtFATSAcct.Focus()

        Me.Visible = False
        ' Cancelling the close keeps this instance alive for reuse, so the fields above are
        ' cleared first and the next showing starts empty.
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Load runs once per instance, and Closing keeps that instance alive, so later showings depend
    ''' on the clearing in Closing rather than on the resets here.
    ''' </summary>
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

        ' In game mode the form shows the demo banner, grows to make room for it and gets a tinted
        ' background; otherwise the banner is hidden and the default height and colour are used.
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

    ''' <summary>
    ''' Logs on to the trading service with the three fields, loads the accounts and their
    ''' orders, and subscribes the account's order notifications.
    ''' </summary>
    Private Sub cmdLogin_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The fields are checked in order: login ID, password, then account. Only the first empty
        ' one gets a message, and nothing is sent to the server.
        If txtFATSAcct.Text = "" Then
            MsgBox(LangStr(165), MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If txtFATSPwd.Text = "" Then
            MsgBox(LangStr(166), MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If txtAcct.Text = "" Then
            MsgBox(LangStr(167), MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Try
            ' An exception from either login call skips the reset below, so each Catch block
            ' restores the cursor itself.
            Me.Cursor = Cursors.WaitCursor
            Dim result As String = webConn.CheckLogin_MetaStock(txtFATSAcct.Text, txtAcct.Text, txtFATSPwd.Text, getCompName(), AntennaVersion)
            ' The second login runs only when type 7 exists, and its return value is ignored; only
            ' the result from the line above decides the outcome.
            If CheckTypeExists(7) Then webConnFF.CheckLogin(txtFATSAcct.Text, txtFATSPwd.Text, getCompName())
            Me.Cursor = Cursors.Default
            ' "T" is the only success value and falls through to the code below; any value not
            ' listed, including an empty string, gets the generic message.
            Select Case result
                Case "T"
                Case "AL"
                    MsgBox(LangStr(170), MsgBoxStyle.Exclamation)
                    Exit Sub
                Case "W3"
                    MsgBox(LangStr(177), MsgBoxStyle.Exclamation)
                    Exit Sub
                Case Else
                    MsgBox(LangStr(176), MsgBoxStyle.Exclamation)
                    Exit Sub
            End Select

            ' These values are stored before the account check, so they stay set even when that
            ' check rejects the account and FATSLogOn is left unchanged.
            FATSloginID = txtFATSAcct.Text
            FATSPwd = txtFATSPwd.Text
            TradingAcct = txtAcct.Text
            ' OrElse skips the collection lookup when getAccounts returns False.
            If Not getAccounts() OrElse Not isObjectContainedInCollection(cAccountInformation.accountsCollection, TradingAcct) Then
                MsgBox(LangStr(169), MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            FATSLogOn = True
            FATSLogOnOnceSuccessful = True

            ' The order collection is initialised first so that recoverAllOrder fills a fresh one.
            cOrder.initCollection()
            recoverAllOrder()

            If pmpSsl Then
                ' With SSL, every ":80" in the address becomes ":443", so "host:80" becomes
                ' "host:443".
                connIDFUTADV = IDFUTADVPmpMgr.StartConnect(SS2FutNotIP.Replace(":80", ":443"), True)
            Else
                connIDFUTADV = IDFUTADVPmpMgr.StartConnect(SS2FutNotIP, False)
            End If
            Dim orderTopic As New PMPmanager.PMPtopic
            ' The topic name is the game or live feed prefix followed by the trading account.
            orderTopic.topicName = IIf(IsGame, FUTADV_FEED_Game, FUTADV_FEED) & TradingAcct
            orderTopic.fidJson = FUTADV_Param
            Dim topics As New ArrayList
            topics.Add(orderTopic)
            ' A connection ID of "0" counts as a failed connection, and SubscribeList is then not
            ' called. This failure only warns; the login still counts as done and the form hides.
            If connIDFUTADV = "0" OrElse Not IDFUTADVPmpMgr.SubscribeList(topics) Then
                MsgBox(LangStr(168), MsgBoxStyle.Exclamation)
            End If

            Me.Visible = False
        Catch webex As System.Net.WebException
            Me.Cursor = Cursors.Default
            writeLog("FATSLogin Error, Desc: " & webex.Message)
            ' A timeout gets its own message; every other web error gets the same generic message
            ' as a rejected login.
            If webex.Status = System.Net.WebExceptionStatus.Timeout Then
                MsgBox(LangStr(173), MsgBoxStyle.Exclamation)
            Else
                MsgBox(LangStr(176), MsgBoxStyle.Exclamation)
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            writeLog("FATSLogin Error, Desc: " & ex.Message)
            MsgBox(LangStr(176), MsgBoxStyle.Exclamation)
        End Try
    End Sub

End Class
