' Handles the main antenna form's startup, connect, disconnect and shutdown. Load reads settings
' and language, exits if another instance is running, starts the MetaStock server, compares
' versions with the web service, and subscribes the form to the message, connect and close events
' of the PmpMgr objects. Connecting goes through a modal login dialog. Init and updateNotification
' queue their work onto the form's UI thread with BeginInvoke, so they can be called from any
' thread. Disconnect ends the session and restores the menus, and Closing calls it before saving
' settings and stopping the MetaStock server.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports PMPmanager.PMPmgr
Imports System.Threading
Imports System.ComponentModel
Imports System.Threading.Thread
Imports System.Windows.Forms.MenuItem

Partial Public Class frmAntenna
    Inherits System.Windows.Forms.Form

    Public Delegate Sub _delUpdateNotification()
    ''' <summary>
    ''' Queues _updateNotification on the form's thread instead of creating the form here, so the
    ''' notification window is created on the UI thread; failures are only logged.
    ''' </summary>
    Public Sub updateNotification()
        Try
            If Me.IsDisposed Then Exit Sub
            If IsNothing(Me.Handle) Then Exit Sub
            Me.BeginInvoke(New _delUpdateNotification(AddressOf _updateNotification))
        Catch ex As Exception
            Call writeLog(Now() & " fAntenna.updateNotification error: " & Err.Description)
        End Try
    End Sub

    Private Sub _updateNotification()
        fUpdateNotification = New frmUpdateNotification
        fUpdateNotification.Show()
    End Sub


    Private Sub frmAntenna_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Any error from here on jumps to L0, so the later steps, including the event wiring and
        ' menu state, are skipped and only a message box and log entry result.
        On Error GoTo L0

        Call LoadIniSetting()
        Call LangSet()
        Call LoadLang()

        '--- Exit if another instance is already running ---
        If UBound(System.Diagnostics.Process.GetProcessesByName(Process.GetCurrentProcess().ProcessName)) > 0 Then
            ' GetProcessesByName includes this process, so UBound above 0 means two or more
            ' matches: with two running, the array has indices 0 and 1 and the new instance exits.
            MsgBox(LangStr(175))
            Application.Exit()
            Exit Sub
        End If
        '--- End --- 

        screenBottom = Screen.GetWorkingArea(Me).Bottom
        screenRight = Screen.GetWorkingArea(Me).Right

        ' MetaServerOn is cleared before StartMetaStockServer is called with this form.
        MetaServerOn = False
        Call StartMetaStockServer(Me)

        Call NameLogFile()
        If isWriteDataLog Then
            Call ResetHisDataLog()
            Call ResetRTDataLog()
            Call ResetSendTradeLog()
        End If

        Call iniWebService()
        Dim strReturnVerNo As String = WEBService.GetVersion

        AntennaVersion = Diagnostics.FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).ProductVersion

        ' When checkVersion returns True for the running product version against the version
        ' returned by the web service, the update notification form is shown.
        If checkVersion(AntennaVersion, strReturnVerNo) Then
            updateNotification()
        End If

        AxWebBrowser1.Silent = True
        AxWebBrowser1.Navigate("http://antenna.example/banner/banner.asp")
        HB.Enabled = False
        HB.Interval = HBInterval
        HBOn = False

        Call SetHourAdj()
        Call LastDataLoad()

        ' All six managers share one message callback.
        AddHandler sPmpMgr.OnMsgReceived, New MsgReceivedHandler(AddressOf myUpdateCallBack)
        AddHandler fPmpMgr.OnMsgReceived, New MsgReceivedHandler(AddressOf myUpdateCallBack)
        AddHandler patsPmpMgr.OnMsgReceived, New MsgReceivedHandler(AddressOf myUpdateCallBack)
        AddHandler ffFeedPmpMgr.OnMsgReceived, New MsgReceivedHandler(AddressOf myUpdateCallBack)
        AddHandler XATSPmpMgr.OnMsgReceived, New MsgReceivedHandler(AddressOf myUpdateCallBack)
        AddHandler IDFUTADVPmpMgr.OnMsgReceived, New MsgReceivedHandler(AddressOf myUpdateCallBack)
        ' The pricing and order-notification feeds light P and O.
        AddHandler fPmpMgr.OnConnected, AddressOf pmpConnected
        AddHandler IDFUTADVPmpMgr.OnConnected, AddressOf pmpConnected
        ' Only fPmpMgr and IDFUTADVPmpMgr are wired for connect and close; pmpConnected turns a
        ' connect into state 1, while OnClosed passes its own connection ID and state straight to
        ' pmpConnectionState.
        AddHandler fPmpMgr.OnClosed, AddressOf pmpConnectionState
        AddHandler IDFUTADVPmpMgr.OnClosed, AddressOf pmpConnectionState

        If ImTop = True Then
            ' SWP_NOMOVE plus SWP_NOSIZE keeps position and size, so only the z-order changes; the
            ' menu check mirrors the ImTop setting.
            SetWindowPos(Me.Handle.ToInt32, HWND_TOPMOST, 0, 0, 0, 0, SWP_NOMOVE + SWP_NOSIZE)
            menuTop.Checked = True
        Else
            SetWindowPos(Me.Handle.ToInt32, HWND_NOTOPMOST, 0, 0, 0, 0, SWP_NOMOVE + SWP_NOSIZE)
            menuTop.Checked = False
        End If

        ' Indices 0 to 3 map to 10 to 40 and index 4 maps to 5, e.g. MetaDelayNo 2 checks menu30
        ' and sets MetaDelay to 30; any other value checks no menu and leaves MetaDelay unchanged.
        Select Case MetaDelayNo
            Case 0
                menu10.Checked = True
                MetaDelay = 10
            Case 1
                menu20.Checked = True
                MetaDelay = 20
            Case 2
                menu30.Checked = True
                MetaDelay = 30
            Case 3
                menu40.Checked = True
                MetaDelay = 40
            Case 4
                menu5.Checked = True
                MetaDelay = 5
        End Select

        Call RefreshEnvironment()
        Call LoadSound()

        tmrCheckConnect.Enabled = True
        tmrCheckConnect.Start()

        Call FATSAutoLogin()
        Col_PopUpID = New Collection
        Col_PopUpID_CCTSent = New Collection

        ForexWDSSymbolMap = New Hashtable

        ' Appends " -v" and the product version to the existing caption.
        Me.Text &= " -v" & Application.ProductVersion

        Exit Sub

L0:
        MessageBox.Show("frmAntenna_Load error: " & Err.Description)
        Call writeLog(Now() & " fAntenna.frmAntenna_Load error: " & Err.Description)
    End Sub

    Private Sub menuCon_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles menuCon.Click

        Try
            With fJALTALIXLogin
                ' ShowDialog blocks until the login form closes, and JALTALIXLogOn is read
                ' afterwards to decide whether the session started.
                .ShowDialog()
            End With

            If JALTALIXLogOn Then
                menuChgPwd.Enabled = False
                menuMD.Enabled = False
                mnuDJNews.Enabled = True

                RefreshEnvironment()
                HB.Start()
                HBOn = True

                isStatusW = True
            End If

        Catch e As Exception
            ' Any failure while connecting is logged and ends the whole application, not just the
            ' login attempt.
            Call writeLog("Connection Error, Err Source: " & Err.Source & ", Desc: " & Err.Description & " Method Name: " & Err.GetException.TargetSite.Name)
            MsgBox(LangStr(172), MsgBoxStyle.Exclamation)
            Application.Exit()
        End Try
    End Sub

    Private Sub pmpConnected(ByVal address As String, ByVal connID As String)
        ' Connect events are reported as state 1 through the same path as close events.
        pmpConnectionState(connID, 1)
    End Sub

    ''' <summary>
    ''' OnConnected comes inside StartConnect, before the caller keeps the connection ID, so the
    ''' state is routed to updateStatus once the UI thread is free.
    ''' </summary>
    Private Sub pmpConnectionState(ByVal connID As String, ByVal state As Integer)
        BeginInvoke(New Action(Of String, Integer)(AddressOf updateStatus), connID, state)
    End Sub

    Private Sub menuDiscon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuDiscon.Click
        If MsgBox(LangStr(112), MsgBoxStyle.YesNo, LangStr(0)) <> MsgBoxResult.Yes Then Exit Sub
        Disconnect()
        MsgBox(LangStr(111), 0, LangStr(0))
    End Sub

    ''' <summary>
    ''' Ends the quote session: auto-trading, the feeds, history threads, grid and symbols (as
    ''' Remove all does), the heartbeat and the login, and puts the menus back as before Connect.
    ''' </summary>
    Private Sub Disconnect()
        Try
            ' FATS is disconnected first, then all symbols are removed, and the login is ended
            ' last.
            If FATSLogOn Then menuDisconFATS_Click(Nothing, Nothing)
            menuRmvAll_Click(Nothing, Nothing)
            HBOn = False
            HB.Stop()
            WEBService.LogoutJALTALIX(MSRTloginID)
        Catch ex As Exception
            writeLog(Now & " fAntenna.Disconnect error: " & ex.Message)
        End Try
        ' These resets sit outside the Try, so the flags and menus return to the logged-off state
        ' even when a step above throws.
        JALTALIXLogOn = False
        isStatusW = False
        menuChgPwd.Enabled = True
        menuMD.Enabled = True
        mnuDJNews.Enabled = False
        RefreshEnvironment()
    End Sub

    Private Sub menuExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuExit.Click
        Me.Close()
    End Sub

    Private Sub frmAntenna_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Disconnect runs only while logged on, and always before the settings and last trade are
        ' saved.
        If JALTALIXLogOn Then Disconnect()
        SaveIniSetting()
        SaveLastTrade()
        StopMetaStockServer()
    End Sub

    Public Delegate Sub _delInit()
    Public Sub Init()
        Try
            If Me.IsDisposed Then Exit Sub
            If IsNothing(Me.Handle) Then Exit Sub
            ' Work is queued to _Init on the UI thread; errors raised here are only logged.
            Me.BeginInvoke(New _delInit(AddressOf _Init))
        Catch ex As Exception
            Call writeLog("Init Error, Err Source: " & Err.Source & ", Desc: " & Err.Description & " Method Name: " & Err.GetException.TargetSite.Name)
        End Try
    End Sub

    Private Sub _Init()
        Dim strIP2SS As String
        Dim arrIP() As String

        Try
            GetSrvDate()
            GetHoliday()
            GetLastTD()
            GetLast14Date()

            ' The password change and MD menus are disabled here, as they are in menuCon_Click.
            menuChgPwd.Enabled = False
            menuMD.Enabled = False

            Call GetSSMaxLmt()
            Call GetSymbols()

            strIP2SS = WEBService.GetSS2IP()
            ' The reply is split on ":~" and needs at least four fields: for "a:~b:~c:~d", SS2IP1
            ' is a, sFeedName is b, SS2IP2 is c and fFeedName is d. With fewer fields, an index
            ' error goes to the Catch before RefreshEnvironment and HBOn are reached.
            arrIP = Split(strIP2SS, ":~")
            sFeedName = arrIP(1).Trim
            fFeedName = arrIP(3).Trim
            SS2IP1 = arrIP(0).Trim
            SS2IP2 = arrIP(2).Trim

            Call RefreshEnvironment()
            HB.Enabled = True
            HBOn = True
        Catch e As Exception
            Call writeLog("_Init Error, Err Source: " & Err.Source & ", Desc: " & Err.Description & " Method Name: " & Err.GetException.TargetSite.Name)
            MsgBox(LangStr(172), MsgBoxStyle.Exclamation)
        End Try
    End Sub

End Class
