Partial Class frmAntenna
    Inherits System.Windows.Forms.Form

    Private WithEvents cSendProc As clsSendProc = New clsSendProc()
    Private id As String = ""
    Private pw As String = ""
    Private WithEvents tmrLogin As System.Timers.Timer = New System.Timers.Timer(300)
    Private initDate As DateTime = Nothing
    Public Thread_GetPopUp As System.Threading.Thread
    Public Thread_ChkMS As System.Threading.Thread

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents fgV As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents AxWebBrowser1 As AxSHDocVw.AxWebBrowser
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem21 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem27 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem36 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem38 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem41 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem45 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem46 As System.Windows.Forms.MenuItem
    Friend WithEvents menuProg As System.Windows.Forms.MenuItem
    Friend WithEvents menuCon As System.Windows.Forms.MenuItem
    Friend WithEvents menuDisp As System.Windows.Forms.MenuItem
    Friend WithEvents menuDiscon As System.Windows.Forms.MenuItem
    Friend WithEvents menuServ As System.Windows.Forms.MenuItem
    Friend WithEvents menuSym As System.Windows.Forms.MenuItem
    Friend WithEvents menuLang As System.Windows.Forms.MenuItem
    Friend WithEvents menuEng As System.Windows.Forms.MenuItem
    Friend WithEvents menuTC As System.Windows.Forms.MenuItem
    Friend WithEvents menuSC As System.Windows.Forms.MenuItem
    Friend WithEvents menuRsrSym As System.Windows.Forms.MenuItem
    Friend WithEvents menuLSym1 As System.Windows.Forms.MenuItem
    Friend WithEvents menuLSym2 As System.Windows.Forms.MenuItem
    Friend WithEvents menuLSym3 As System.Windows.Forms.MenuItem
    Friend WithEvents menuLSym4 As System.Windows.Forms.MenuItem
    Friend WithEvents TB_Second As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TB_Min As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TB_Hour As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TB_Price As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label_AutoTrade As System.Windows.Forms.Label
    Friend WithEvents pnlStatusO As System.Windows.Forms.Panel
    Friend WithEvents pnlStatusP As System.Windows.Forms.Panel
    Friend WithEvents pnlStatusW As System.Windows.Forms.Panel
    Friend WithEvents tmrCheckConnect As System.Windows.Forms.Timer
    Friend WithEvents ttpStatus As System.Windows.Forms.ToolTip
    Friend WithEvents btnStatusO As System.Windows.Forms.Button
    Friend WithEvents btnStatusP As System.Windows.Forms.Button
    Friend WithEvents btnStatusW As System.Windows.Forms.Button
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDJNews As System.Windows.Forms.MenuItem
    Friend WithEvents menuRecoverOrders As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents HB As System.Timers.Timer
    Friend WithEvents tmrChkMS As System.Timers.Timer
    Friend WithEvents menuExit As System.Windows.Forms.MenuItem
    Friend WithEvents tmrTrade As System.Timers.Timer
    Friend WithEvents DACon As System.Windows.Forms.StatusBarPanel
    Friend WithEvents DA As System.Windows.Forms.StatusBarPanel
    Friend WithEvents OACon As System.Windows.Forms.StatusBarPanel
    Friend WithEvents OA As System.Windows.Forms.StatusBarPanel
    Friend WithEvents DBCon As System.Windows.Forms.StatusBarPanel
    Friend WithEvents DB As System.Windows.Forms.StatusBarPanel
    Friend WithEvents OBCon As System.Windows.Forms.StatusBarPanel
    Friend WithEvents OB As System.Windows.Forms.StatusBarPanel
    Friend WithEvents SCon As System.Windows.Forms.StatusBarPanel
    Friend WithEvents S As System.Windows.Forms.StatusBarPanel
    Friend WithEvents menuTop As System.Windows.Forms.MenuItem
    Friend WithEvents sbMsg As System.Windows.Forms.StatusBar
    Friend WithEvents menuAutoTrade As System.Windows.Forms.MenuItem
    Friend WithEvents menuDisconFATS As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents menuConFATS As System.Windows.Forms.MenuItem
    Friend WithEvents menu5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents menu40 As System.Windows.Forms.MenuItem
    Friend WithEvents menu30 As System.Windows.Forms.MenuItem
    Friend WithEvents menu20 As System.Windows.Forms.MenuItem
    Friend WithEvents menu10 As System.Windows.Forms.MenuItem
    Friend WithEvents menuMD As System.Windows.Forms.MenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents menuRmvSym As System.Windows.Forms.MenuItem
    Friend WithEvents menuAbout As System.Windows.Forms.MenuItem
    Friend WithEvents menuAddSym As System.Windows.Forms.MenuItem
    Friend WithEvents menuMonthCode As System.Windows.Forms.MenuItem
    Friend WithEvents menuChgPwd As System.Windows.Forms.MenuItem
    Friend WithEvents menuRmvAll As System.Windows.Forms.MenuItem
    Friend WithEvents menuSSym5 As System.Windows.Forms.MenuItem
    Friend WithEvents menuSSym4 As System.Windows.Forms.MenuItem
    Friend WithEvents menuSSym3 As System.Windows.Forms.MenuItem
    Friend WithEvents menuSSym2 As System.Windows.Forms.MenuItem
    Friend WithEvents menuSSym1 As System.Windows.Forms.MenuItem
    Friend WithEvents menuLSym5 As System.Windows.Forms.MenuItem
    Friend WithEvents Cmenu As System.Windows.Forms.ContextMenu
    Friend WithEvents Mmenu As System.Windows.Forms.MainMenu
End Class
