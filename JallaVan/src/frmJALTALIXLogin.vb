Imports System.IO
Public Class frmJALTALIXLogin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends the upper-cased account, the password and the computer name to LoginJALTALIX2 and
    ''' branches on the short code it returns. Only "PS" counts as success; every other code shows a
    ''' message and falls through to clear both text boxes.
    ''' </summary>
    Private Sub cmdLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLogin.Click
        Dim OK As String, PMPIP As String
        Try
            Me.Cursor = Cursors.WaitCursor
            pmpSsl = Not chkSsl.Checked

            OK = (WEBService.LoginJALTALIX2(UCase(txtAcct.Text), txtPwd.Text, getCompName))
            ' "NL" re-enables and focuses the account box and "WP" the password box before their
            ' message, so the user lands on the field to retype; the other failure codes only show
            ' a message.
            Select Case OK
                Case "NL"
                    With txtAcct
                        .Enabled = True
                        .Focus()
                    End With
                    MsgBox(LangStr(55), MsgBoxStyle.Exclamation)

                Case "AL"
                    MsgBox(LangStr(72), MsgBoxStyle.Exclamation)

                Case "SP"
                    MsgBox(LangStr(56), MsgBoxStyle.Exclamation)

                Case "W3"
                    MsgBox(LangStr(57), MsgBoxStyle.Exclamation)

                Case "WP"
                    With txtPwd
                        .Enabled = True
                        .Focus()
                    End With
                    MsgBox(LangStr(58), MsgBoxStyle.Exclamation)

                Case "SX"
                    MsgBox(LangStr(73), MsgBoxStyle.Exclamation)

                ' On success the credentials are kept, and the account box, password box and login
                ' button are disabled so the login cannot be sent twice. The reference data is
                ' then loaded by these calls in the order listed.
                Case "PS"
                    MSRTloginID = UCase(txtAcct.Text)
                    JALTALIXPwd = txtPwd.Text

                    With txtAcct
                        .Enabled = False
                    End With

                    With txtPwd
                        .Enabled = False
                    End With

                    With cmdLogin
                        .Enabled = False
                    End With

                    GetSrvDate()
                    GetHoliday()
                    GetLastTD()
                    GetLast14Date()
                    GetSSMaxLmt()
                    GetFFContractInfo()
                    GetSymbols()
                    LoadTimeTable()
                    LoadTimeTable_New()


                    Dim PMPAdd As String()
                    PMPIP = WEBService.GetPMPIP()
                    ' The reply is split on ":~" and read by position, so it must have at least
                    ' ten parts (indices 0 to 9). With fewer, an index error reaches the outer
                    ' Catch, which logs it and shows LangStr(172). An eleventh part is optional:
                    ' with eleven parts "a:~b:~…:~k", SS2FutNotIP becomes "k".
                    PMPAdd = Split((PMPIP), ":~")
                    sFeedName = PMPAdd(7).Trim
                    fFeedName = PMPAdd(3).Trim
                    patsFeedName = PMPAdd(5).Trim
                    ffFeedName = PMPAdd(1).Trim
                    XATSFeedName = PMPAdd(9).Trim
                    SS2IP1 = PMPAdd(6).Trim
                    SS2IP2 = PMPAdd(2).Trim
                    If PMPAdd.Length > 10 Then
                        SS2FutNotIP = PMPAdd(10).Trim
                    End If
                    SS2IP3 = PMPAdd(4).Trim
                    SS2IP4 = PMPAdd(0).Trim
                    SS2IP5 = PMPAdd(8).Trim

                    ''Read Hardcode Address


                    Try
                        ' If HKFEFeed.WDS sits beside the executable, its first line, trimmed,
                        ' replaces the SS2IP2 value taken from the server. A missing file or an
                        ' empty file keeps the server value, and any read error is swallowed.
                        Dim fileInfo As New System.IO.FileInfo(Application.StartupPath + "\HKFEFeed.WDS")
                        If fileInfo.Exists Then
                            Dim fs As New FileStream(Application.StartupPath + "\HKFEFeed.WDS", FileMode.Open)
                            Dim sr As New StreamReader(fs)
                            Dim strHKFEFeed As String = sr.ReadLine
                            If Not IsNothing(strHKFEFeed) Then
                                SS2IP2 = strHKFEFeed.Trim
                            End If
                            sr.Close()
                            fs.Close()
                        End If
                    Catch ex As Exception
                    End Try

                    Try
                        ' HKFEFeed_Game.WDS is read the same way, but into Game_SS2_Address, which
                        ' is only used in the 24-hour branch below.
                        Dim fileInfo As New System.IO.FileInfo(Application.StartupPath + "\HKFEFeed_Game.WDS")
                        If fileInfo.Exists Then
                            Dim fs1 As New FileStream(Application.StartupPath + "\HKFEFeed_Game.WDS", FileMode.Open)
                            Dim sr1 As New StreamReader(fs1)
                            Dim strHKFEFeed As String = sr1.ReadLine
                            If Not IsNothing(strHKFEFeed) Then
                                Game_SS2_Address = strHKFEFeed.Trim
                            End If
                            sr1.Close()
                            fs1.Close()
                        End If
                    Catch ex As Exception
                    End Try

                    ' In 24-hour price mode SS2IP2 is overwritten again, so any value from
                    ' HKFEFeed.WDS is discarded. A non-empty game address wins; otherwise a fixed
                    ' address passed through ServerUrl is used.
                    If Is24HrPrice Then
                        If Game_SS2_Address <> "" Then
                            SS2IP2 = Game_SS2_Address
                        Else
                            SS2IP2 = ServerUrl("http://203.0.113.10:80")
                        End If
                    End If

                    writeLog("Connect to HKFEFeed: " + SS2IP2)


                    ' A fresh collection is created before LoadLastTrade, so trades from an
                    ' earlier login are not carried over.
                    LastTradeColl = New Collection
                    LoadLastTrade()
                    ' In game mode the auto-trade label on fAntenna is shown and moved to 34
                    ' pixels above the status panel's top edge. Its X position stays the same.
                    If IsGame Then

                        fAntenna.Label_AutoTrade.Text = LangStr(200)
                        Dim LocationPoint As New Point
                        LocationPoint.X = fAntenna.Label_AutoTrade.Location.X
                        LocationPoint.Y = fAntenna.pnlStatusW.Location.Y - 34
                        fAntenna.Label_AutoTrade.Location = LocationPoint
                        fAntenna.Label_AutoTrade.Visible = True
                    Else
                        fAntenna.Label_AutoTrade.Visible = False
                    End If

                    ' Exit Sub skips the clearing below, so the disabled boxes keep the account
                    ' and password that were entered.
                    JALTALIXLogOn = True
                    Me.Cursor = Cursors.Default
                    Me.Visible = False
                    Exit Sub
                Case Else
                    MsgBox(LangStr(74), MsgBoxStyle.Exclamation)

            End Select

            ' Reached after every non-"PS" code, including unknown ones handled by Case Else.
            txtAcct.Text = ""
            txtPwd.Text = ""
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ' Inside this Catch, Err describes the caught exception, so its source, description
            ' and the name of the method that threw are logged.
            writeLog("JALTALIXLogin Error, Err Source: " & Err.Source & ", Desc: " & Err.Description & " Method Name: " & Err.GetException.TargetSite.Name)
            MsgBox(LangStr(172), MsgBoxStyle.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Resets captions, fields and enabled states each time the form loads, undoing the disabling
    ''' done on a successful login.
    ''' </summary>
    Private Sub frmJALTALIXLogin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = LangStr(67)
        Label1.Text = LangStr(68)
        Label2.Text = LangStr(69)
        cmdLogin.Text = LangStr(70)
        txtAcct.Enabled = True
        txtPwd.Enabled = True
        txtAcct.Text = ""
        txtPwd.Text = ""
        txtAcct.Select()
        txtAcct.Focus()
        cmdLogin.Enabled = True
        CB_24Price.Text = LangStr(199)
        CB_VirtualPlatform.Text = LangStr(200)

    End Sub

    ''' <summary>
    ''' Closing is cancelled and the form is only hidden, so the same instance stays alive and can
    ''' be shown again with focus on the account box.
    ''' </summary>
    Private Sub frmJALTALIXLogin_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        txtAcct.Select()
        txtAcct.Focus()
        Me.Visible = False
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Switches between game and normal mode by setting IsGame, calling iniWebService and changing
    ''' the back colour. In both branches IsGame is assigned before iniWebService is called.
    ''' </summary>
    Private Sub CB_VirtualPlatform_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_VirtualPlatform.CheckedChanged
        Try
            If CB_VirtualPlatform.Checked Then
                System.Net.ServicePointManager.CertificatePolicy = New MyPolicy

                IsGame = True
                iniWebService()
                Me.BackColor = System.Drawing.Color.FromArgb(255, 224, 192)
            Else
                IsGame = False
                iniWebService()
                Me.BackColor = System.Drawing.SystemColors.Control
            End If

        Catch ex As Exception
            writeLog("JALTALIXLogin Error, Err Source: " & Err.Source & ", Desc: " & Err.Description & " Method Name: " & Err.GetException.TargetSite.Name)
        End Try
    End Sub

    ''' <summary>
    ''' Checking the 24-hour box also checks the virtual-platform box, which runs that box's handler
    ''' and switches to game mode. Unchecking the 24-hour box clears only Is24HrPrice and leaves
    ''' game mode on.
    ''' </summary>
    Private Sub CB_24Price_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_24Price.CheckedChanged
        Try
            If CB_24Price.Checked Then
                Is24HrPrice = True
                If Not CB_VirtualPlatform.Checked Then
                    CB_VirtualPlatform.Checked = True
                End If
            Else
                Is24HrPrice = False
            End If
        Catch ex As Exception
            writeLog("JALTALIXLogin Error, Err Source: " & Err.Source & ", Desc: " & Err.Description & " Method Name: " & Err.GetException.TargetSite.Name)
        End Try
    End Sub
End Class
