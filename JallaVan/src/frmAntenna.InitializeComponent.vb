Option Strict Off
Option Explicit On
Imports PMPmanager
Partial Public Class frmAntenna
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager( _
            GetType(frmAntenna))
        Me.Mmenu = New System.Windows.Forms.MainMenu
        Me.menuProg = New System.Windows.Forms.MenuItem
        Me.menuServ = New System.Windows.Forms.MenuItem
        Me.menuCon = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.menuDiscon = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.menuSym = New System.Windows.Forms.MenuItem
        Me.menuRsrSym = New System.Windows.Forms.MenuItem
        Me.MenuItem16 = New System.Windows.Forms.MenuItem
        Me.menuLSym1 = New System.Windows.Forms.MenuItem
        Me.menuLSym2 = New System.Windows.Forms.MenuItem
        Me.menuLSym3 = New System.Windows.Forms.MenuItem
        Me.menuLSym4 = New System.Windows.Forms.MenuItem
        Me.menuLSym5 = New System.Windows.Forms.MenuItem
        Me.MenuItem21 = New System.Windows.Forms.MenuItem
        Me.menuSSym1 = New System.Windows.Forms.MenuItem
        Me.menuSSym2 = New System.Windows.Forms.MenuItem
        Me.menuSSym3 = New System.Windows.Forms.MenuItem
        Me.menuSSym4 = New System.Windows.Forms.MenuItem
        Me.menuSSym5 = New System.Windows.Forms.MenuItem
        Me.MenuItem27 = New System.Windows.Forms.MenuItem
        Me.menuRmvAll = New System.Windows.Forms.MenuItem
        Me.MenuItem41 = New System.Windows.Forms.MenuItem
        Me.menuLang = New System.Windows.Forms.MenuItem
        Me.menuEng = New System.Windows.Forms.MenuItem
        Me.MenuItem45 = New System.Windows.Forms.MenuItem
        Me.menuTC = New System.Windows.Forms.MenuItem
        Me.MenuItem46 = New System.Windows.Forms.MenuItem
        Me.menuSC = New System.Windows.Forms.MenuItem
        Me.MenuItem36 = New System.Windows.Forms.MenuItem
        Me.menuChgPwd = New System.Windows.Forms.MenuItem
        Me.MenuItem38 = New System.Windows.Forms.MenuItem
        Me.menuMonthCode = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.mnuDJNews = New System.Windows.Forms.MenuItem
        Me.menuAbout = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.menuExit = New System.Windows.Forms.MenuItem
        Me.menuDisp = New System.Windows.Forms.MenuItem
        Me.menuTop = New System.Windows.Forms.MenuItem
        Me.menuMD = New System.Windows.Forms.MenuItem
        Me.menu5 = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.menu10 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.menu20 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.menu30 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.menu40 = New System.Windows.Forms.MenuItem
        Me.menuAutoTrade = New System.Windows.Forms.MenuItem
        Me.menuConFATS = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.menuDisconFATS = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.menuRecoverOrders = New System.Windows.Forms.MenuItem
        Me.Cmenu = New System.Windows.Forms.ContextMenu
        Me.menuAddSym = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.menuRmvSym = New System.Windows.Forms.MenuItem
        Me.fgV = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.AxWebBrowser1 = New AxSHDocVw.AxWebBrowser
        Me.sbMsg = New System.Windows.Forms.StatusBar
        Me.S = New System.Windows.Forms.StatusBarPanel
        Me.SCon = New System.Windows.Forms.StatusBarPanel
        Me.OB = New System.Windows.Forms.StatusBarPanel
        Me.OBCon = New System.Windows.Forms.StatusBarPanel
        Me.DB = New System.Windows.Forms.StatusBarPanel
        Me.DBCon = New System.Windows.Forms.StatusBarPanel
        Me.OA = New System.Windows.Forms.StatusBarPanel
        Me.OACon = New System.Windows.Forms.StatusBarPanel
        Me.DA = New System.Windows.Forms.StatusBarPanel
        Me.DACon = New System.Windows.Forms.StatusBarPanel
        Me.tmrTrade = New System.Timers.Timer
        Me.tmrChkMS = New System.Timers.Timer
        Me.HB = New System.Timers.Timer
        Me.tmrSaveLastData = New System.Windows.Forms.Timer(Me.components)
        Me.pnlStatusW = New System.Windows.Forms.Panel
        Me.btnStatusW = New System.Windows.Forms.Button
        Me.btnStatusO = New System.Windows.Forms.Button
        Me.btnStatusP = New System.Windows.Forms.Button
        Me.ttpStatus = New System.Windows.Forms.ToolTip(Me.components)
        Me.tmrCheckConnect = New System.Windows.Forms.Timer(Me.components)
        Me.pnlStatusP = New System.Windows.Forms.Panel
        Me.pnlStatusO = New System.Windows.Forms.Panel
        Me.Label_AutoTrade = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.TB_Price = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TB_Hour = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TB_Min = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TB_Second = New System.Windows.Forms.TextBox
        CType(Me.fgV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxWebBrowser1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.S, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SCon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OBCon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DBCon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OACon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DACon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tmrTrade, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tmrChkMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlStatusW.SuspendLayout()
        Me.pnlStatusP.SuspendLayout()
        Me.pnlStatusO.SuspendLayout()
        Me.SuspendLayout()
        '
        'Mmenu
        '
        Me.Mmenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuProg, Me.menuDisp, Me.menuMD, Me.menuAutoTrade})
        '
        'menuProg
        '
        Me.menuProg.Index = 0
        Me.menuProg.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuServ, Me.MenuItem8, Me.menuSym, Me.MenuItem41, Me.menuLang, Me.MenuItem36, Me.menuChgPwd, Me.MenuItem38, Me.menuMonthCode, Me.MenuItem9, Me.mnuDJNews, Me.menuAbout, Me.MenuItem13, Me.menuExit})
        Me.menuProg.Text = "&Program"
        '
        'menuServ
        '
        Me.menuServ.Index = 0
        Me.menuServ.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuCon, Me.MenuItem10, Me.menuDiscon})
        Me.menuServ.Text = "&Server"
        '
        'menuCon
        '
        Me.menuCon.Index = 0
        Me.menuCon.Text = "&Connect"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 1
        Me.MenuItem10.Text = "-"
        '
        'menuDiscon
        '
        Me.menuDiscon.Index = 2
        Me.menuDiscon.Text = "&Disconnect"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 1
        Me.MenuItem8.Text = "-"
        '
        'menuSym
        '
        Me.menuSym.Index = 2
        Me.menuSym.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuRsrSym, Me.MenuItem16, Me.menuLSym1, Me.menuLSym2, Me.menuLSym3, Me.menuLSym4, Me.menuLSym5, Me.MenuItem21, Me.menuSSym1, Me.menuSSym2, Me.menuSSym3, Me.menuSSym4, Me.menuSSym5, Me.MenuItem27, Me.menuRmvAll})
        Me.menuSym.Text = "S&ymbols"
        '
        'menuRsrSym
        '
        Me.menuRsrSym.Index = 0
        Me.menuRsrSym.Text = "Re&set Symbol"
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 1
        Me.MenuItem16.Text = "-"
        '
        'menuLSym1
        '
        Me.menuLSym1.Index = 2
        Me.menuLSym1.Text = "Load Settings 1"
        '
        'menuLSym2
        '
        Me.menuLSym2.Index = 3
        Me.menuLSym2.Text = "Load Settings 2"
        '
        'menuLSym3
        '
        Me.menuLSym3.Index = 4
        Me.menuLSym3.Text = "Load Settings 3"
        '
        'menuLSym4
        '
        Me.menuLSym4.Index = 5
        Me.menuLSym4.Text = "Load Settings 4"
        '
        'menuLSym5
        '
        Me.menuLSym5.Index = 6
        Me.menuLSym5.Text = "Load Settings 5"
        '
        'MenuItem21
        '
        Me.MenuItem21.Index = 7
        Me.MenuItem21.Text = "-"
        '
        'menuSSym1
        '
        Me.menuSSym1.Index = 8
        Me.menuSSym1.Text = "Save Settings 1"
        '
        'menuSSym2
        '
        Me.menuSSym2.Index = 9
        Me.menuSSym2.Text = "Save Settings 2"
        '
        'menuSSym3
        '
        Me.menuSSym3.Index = 10
        Me.menuSSym3.Text = "Save Settings 3"
        '
        'menuSSym4
        '
        Me.menuSSym4.Index = 11
        Me.menuSSym4.Text = "Save Settings 4"
        '
        'menuSSym5
        '
        Me.menuSSym5.Index = 12
        Me.menuSSym5.Text = "Save Settings 5"
        '
        'MenuItem27
        '
        Me.MenuItem27.Index = 13
        Me.MenuItem27.Text = "-"
        '
        'menuRmvAll
        '
        Me.menuRmvAll.Index = 14
        Me.menuRmvAll.Text = "Re&move All"
        '
        'MenuItem41
        '
        Me.MenuItem41.Index = 3
        Me.MenuItem41.Text = "-"
        '
        'menuLang
        '
        Me.menuLang.Index = 4
        Me.menuLang.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuEng, Me.MenuItem45, Me.menuTC, Me.MenuItem46, Me.menuSC})
        Me.menuLang.Text = "&Language"
        '
        'menuEng
        '
        Me.menuEng.Index = 0
        Me.menuEng.Text = "&English"
        '
        'MenuItem45
        '
        Me.MenuItem45.Index = 1
        Me.MenuItem45.Text = "-"
        '
        'menuTC
        '
        Me.menuTC.Index = 2
        Me.menuTC.Text = "&Traditional Chinese"
        '
        'MenuItem46
        '
        Me.MenuItem46.Index = 3
        Me.MenuItem46.Text = "-"
        '
        'menuSC
        '
        Me.menuSC.Index = 4
        Me.menuSC.Text = "&Simplified Chinese"
        '
        'MenuItem36
        '
        Me.MenuItem36.Index = 5
        Me.MenuItem36.Text = "-"
        '
        'menuChgPwd
        '
        Me.menuChgPwd.Index = 6
        Me.menuChgPwd.Text = "&Change Passowrd"
        '
        'MenuItem38
        '
        Me.MenuItem38.Index = 7
        Me.MenuItem38.Text = "-"
        '
        'menuMonthCode
        '
        Me.menuMonthCode.Index = 8
        Me.menuMonthCode.Text = "&Month Code"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 9
        Me.MenuItem9.Text = "-"
        '
        'mnuDJNews
        '
        Me.mnuDJNews.Enabled = False
        Me.mnuDJNews.Index = 10
        Me.mnuDJNews.Text = "&Dow Jone News"
        '
        'menuAbout
        '
        Me.menuAbout.Index = 11
        Me.menuAbout.Text = "&About Antenna"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 12
        Me.MenuItem13.Text = "-"
        '
        'menuExit
        '
        Me.menuExit.Index = 13
        Me.menuExit.Text = "&Exit"
        '
        'menuDisp
        '
        Me.menuDisp.Index = 1
        Me.menuDisp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuTop})
        Me.menuDisp.Text = "&Display"
        '
        'menuTop
        '
        Me.menuTop.Index = 0
        Me.menuTop.Text = "&Always On Top"
        '
        'menuMD
        '
        Me.menuMD.Index = 2
        Me.menuMD.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menu5, Me.MenuItem1, Me.menu10, Me.MenuItem5, Me.menu20, Me.MenuItem6, Me.menu30, Me.MenuItem7, Me.menu40})
        Me.menuMD.Text = "&Metastock Delay"
        '
        'menu5
        '
        Me.menu5.Index = 0
        Me.menu5.Text = "5 ms"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 1
        Me.MenuItem1.Text = "-"
        '
        'menu10
        '
        Me.menu10.Index = 2
        Me.menu10.Text = "10 ms"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 3
        Me.MenuItem5.Text = "-"
        '
        'menu20
        '
        Me.menu20.Index = 4
        Me.menu20.Text = "20 ms"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 5
        Me.MenuItem6.Text = "-"
        '
        'menu30
        '
        Me.menu30.Index = 6
        Me.menu30.Text = "30 ms"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 7
        Me.MenuItem7.Text = "-"
        '
        'menu40
        '
        Me.menu40.Index = 8
        Me.menu40.Text = "40 ms"
        '
        'menuAutoTrade
        '
        Me.menuAutoTrade.Index = 3
        Me.menuAutoTrade.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuConFATS, Me.MenuItem4, Me.menuDisconFATS, Me.MenuItem2, Me.menuRecoverOrders})
        Me.menuAutoTrade.Text = "&AutoTrade"
        '
        'menuConFATS
        '
        Me.menuConFATS.Index = 0
        Me.menuConFATS.Text = "&Connect FATS"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 1
        Me.MenuItem4.Text = "-"
        '
        'menuDisconFATS
        '
        Me.menuDisconFATS.Index = 2
        Me.menuDisconFATS.Text = "&Disconnect FATS"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 3
        Me.MenuItem2.Text = "-"
        '
        'menuRecoverOrders
        '
        Me.menuRecoverOrders.Index = 4
        Me.menuRecoverOrders.Text = "&Recover Orders"
        '
        'Cmenu
        '
        Me.Cmenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuAddSym, Me.MenuItem12, Me.menuRmvSym})
        '
        'menuAddSym
        '
        Me.menuAddSym.Index = 0
        Me.menuAddSym.Text = "Add Symbol"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 1
        Me.MenuItem12.Text = "-"
        '
        'menuRmvSym
        '
        Me.menuRmvSym.Enabled = False
        Me.menuRmvSym.Index = 2
        Me.menuRmvSym.Text = "Remove Symbol"
        '
        'fgV
        '
        Me.fgV.ColumnInfo = "5,0,0,0,0,85,Columns:0{Width:84;AllowSorting:False;Caption:""Symbol"";AllowDragging:False;AllowResizing:False;AllowEditing:False;" & _
            "Style:""DataType:System.String;TextAlign:LeftCenter;"";StyleFixed:""TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "1{Width:60;Caption:""Last"";AllowDragging:False;AllowResizing:False;AllowEditing:False;" & _
            "Style:""DataType:System.String;TextAlign:LeftCenter;"";StyleFixed:""TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "2{Width:60;Caption:""Bid"";AllowDragging:False;AllowResizing:False;AllowEditing:False;" & _
            "Style:""DataType:System.String;TextAlign:LeftCenter;"";StyleFixed:""TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "3{Width:60;Caption:""Ask"";AllowDragging:False;AllowResizing:False;AllowEditing:False;" & _
            "Style:""DataType:System.String;TextAlign:LeftCenter;"";StyleFixed:""TextAlign:RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "4{Width:35;AllowSorting:False;Caption:""Trade"";AllowDragging:False;AllowResizing:False;AllowEditing:False;" & _
            "Style:""DataType:System.String;TextAlign:LeftCenter;ImageAlign:LeftCenter;"";StyleFixed:""TextAlign:RightCenter;ImageAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.fgV.ContextMenu = Me.Cmenu
        Me.fgV.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fgV.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.fgV.Location = New System.Drawing.Point(0, 112)
        Me.fgV.Name = "fgV"
        Me.fgV.Rows.Count = 1
        Me.fgV.Rows.DefaultSize = 17
        Me.fgV.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.fgV.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
        Me.fgV.Size = New System.Drawing.Size(320, 200)
        Me.fgV.StyleInfo = "Normal{Font:Times New Roman, 8.25pt;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixed{BackColor:C" & _
            "ontrol;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayo" & _
            "ut:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{" & _
            "BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{BackColor:AppWorkspa" & _
            "ce;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTotal{BackColor" & _
            ":Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:ControlDarkDark;ForeColor:White;}" & _
            Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{Back" & _
            "Color:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "goButton{BackColor:Lime;Border:Raised,1,Black,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "stopButton{Bac" & _
            "kColor:Red;Border:Raised,1,Black,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "disabledButton{BackColor:ControlDark;Border:Inset,1,Black,Both;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.fgV.TabIndex = 1
        '
        'AxWebBrowser1
        '
        Me.AxWebBrowser1.Enabled = True
        Me.AxWebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.AxWebBrowser1.OcxState = CType(resources.GetObject("AxWebBrowser1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxWebBrowser1.Size = New System.Drawing.Size(320, 104)
        Me.AxWebBrowser1.TabIndex = 3
        '
        'sbMsg
        '
        Me.sbMsg.Location = New System.Drawing.Point(0, 312)
        Me.sbMsg.Name = "sbMsg"
        Me.sbMsg.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.S, Me.SCon, Me.OB, Me.OBCon, Me.DB, Me.DBCon, Me.OA, Me.OACon, Me.DA, Me.DACon})
        Me.sbMsg.ShowPanels = True
        Me.sbMsg.Size = New System.Drawing.Size(318, 25)
        Me.sbMsg.SizingGrip = False
        Me.sbMsg.TabIndex = 4
        '
        'S
        '
        Me.S.MinWidth = 15
        Me.S.Text = "S"
        Me.S.Width = 15
        '
        'SCon
        '
        Me.SCon.Width = 47
        '
        'OB
        '
        Me.OB.Text = "OutB"
        Me.OB.Width = 40
        '
        'OBCon
        '
        Me.OBCon.Width = 24
        '
        'DB
        '
        Me.DB.Text = "DoneB"
        Me.DB.Width = 40
        '
        'DBCon
        '
        Me.DBCon.Width = 24
        '
        'OA
        '
        Me.OA.Text = "OutA"
        Me.OA.Width = 40
        '
        'OACon
        '
        Me.OACon.Width = 24
        '
        'DA
        '
        Me.DA.Text = "DoneA"
        Me.DA.Width = 40
        '
        'DACon
        '
        Me.DACon.Width = 24
        '
        'tmrTrade
        '
        Me.tmrTrade.Interval = 500
        Me.tmrTrade.SynchronizingObject = Me
        '
        'tmrChkMS
        '
        Me.tmrChkMS.Interval = 2000
        Me.tmrChkMS.SynchronizingObject = Me
        '
        'HB
        '
        Me.HB.Interval = 20000
        Me.HB.SynchronizingObject = Me
        '
        'tmrSaveLastData
        '
        Me.tmrSaveLastData.Interval = 60000
        '
        'pnlStatusW
        '
        Me.pnlStatusW.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnStatusW})
        Me.pnlStatusW.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlStatusW.Location = New System.Drawing.Point(0, 104)
        Me.pnlStatusW.Name = "pnlStatusW"
        Me.pnlStatusW.Size = New System.Drawing.Size(106, 8)
        Me.pnlStatusW.TabIndex = 5
        '
        'btnStatusW
        '
        Me.btnStatusW.BackColor = System.Drawing.Color.OrangeRed
        Me.btnStatusW.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStatusW.Location = New System.Drawing.Point(0, 0)
        Me.btnStatusW.Name = "btnStatusW"
        Me.btnStatusW.Size = New System.Drawing.Size(106, 8)
        Me.btnStatusW.TabIndex = 0
        '
        'btnStatusO
        '
        Me.btnStatusO.BackColor = System.Drawing.Color.OrangeRed
        Me.btnStatusO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStatusO.Location = New System.Drawing.Point(0, 0)
        Me.btnStatusO.Name = "btnStatusO"
        Me.btnStatusO.Size = New System.Drawing.Size(106, 8)
        Me.btnStatusO.TabIndex = 2
        '
        'btnStatusP
        '
        Me.btnStatusP.BackColor = System.Drawing.Color.OrangeRed
        Me.btnStatusP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStatusP.Location = New System.Drawing.Point(0, 0)
        Me.btnStatusP.Name = "btnStatusP"
        Me.btnStatusP.Size = New System.Drawing.Size(106, 8)
        Me.btnStatusP.TabIndex = 1
        '
        'ttpStatus
        '
        Me.ttpStatus.AutomaticDelay = 50
        '
        'tmrCheckConnect
        '
        Me.tmrCheckConnect.Interval = 1000
        '
        'pnlStatusP
        '
        Me.pnlStatusP.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnStatusP})
        Me.pnlStatusP.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlStatusP.Location = New System.Drawing.Point(108, 104)
        Me.pnlStatusP.Name = "pnlStatusP"
        Me.pnlStatusP.Size = New System.Drawing.Size(106, 8)
        Me.pnlStatusP.TabIndex = 6
        '
        'pnlStatusO
        '
        Me.pnlStatusO.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnStatusO})
        Me.pnlStatusO.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlStatusO.Location = New System.Drawing.Point(216, 104)
        Me.pnlStatusO.Name = "pnlStatusO"
        Me.pnlStatusO.Size = New System.Drawing.Size(106, 8)
        Me.pnlStatusO.TabIndex = 7
        '
        'Label_AutoTrade
        '
        Me.Label_AutoTrade.BackColor = System.Drawing.Color.Black
        Me.Label_AutoTrade.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_AutoTrade.ForeColor = System.Drawing.Color.White
        Me.Label_AutoTrade.Location = New System.Drawing.Point(8, 70)
        Me.Label_AutoTrade.Name = "Label_AutoTrade"
        Me.Label_AutoTrade.Size = New System.Drawing.Size(304, 32)
        Me.Label_AutoTrade.TabIndex = 8
        Me.Label_AutoTrade.Text = "AutoTrade 虛擬落盤平台"
        Me.Label_AutoTrade.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_AutoTrade.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(88, 384)
        Me.Button1.Name = "Button1"
        Me.Button1.TabIndex = 9
        Me.Button1.Text = "Insert"
        Me.Button1.Visible = False
        '
        'TB_Price
        '
        Me.TB_Price.Location = New System.Drawing.Point(16, 344)
        Me.TB_Price.Name = "TB_Price"
        Me.TB_Price.Size = New System.Drawing.Size(48, 22)
        Me.TB_Price.TabIndex = 10
        Me.TB_Price.Text = ""
        Me.TB_Price.Visible = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(24, 328)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 16)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "price"
        Me.Label1.Visible = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(88, 328)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 16)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Hour"
        Me.Label2.Visible = False
        '
        'TB_Hour
        '
        Me.TB_Hour.Location = New System.Drawing.Point(80, 344)
        Me.TB_Hour.Name = "TB_Hour"
        Me.TB_Hour.Size = New System.Drawing.Size(48, 22)
        Me.TB_Hour.TabIndex = 12
        Me.TB_Hour.Text = ""
        Me.TB_Hour.Visible = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(144, 328)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 16)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Min"
        Me.Label3.Visible = False
        '
        'TB_Min
        '
        Me.TB_Min.Location = New System.Drawing.Point(136, 344)
        Me.TB_Min.Name = "TB_Min"
        Me.TB_Min.Size = New System.Drawing.Size(48, 22)
        Me.TB_Min.TabIndex = 14
        Me.TB_Min.Text = ""
        Me.TB_Min.Visible = False
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(200, 328)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 16)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Second"
        Me.Label4.Visible = False
        '
        'TB_Second
        '
        Me.TB_Second.Location = New System.Drawing.Point(192, 344)
        Me.TB_Second.Name = "TB_Second"
        Me.TB_Second.Size = New System.Drawing.Size(48, 22)
        Me.TB_Second.TabIndex = 16
        Me.TB_Second.Text = ""
        Me.TB_Second.Visible = False
        '
        'frmAntenna
        '
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 15)
        Me.ClientSize = New System.Drawing.Size(318, 337)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TB_Second)
        Me.Controls.Add(Me.TB_Min)
        Me.Controls.Add(Me.TB_Hour)
        Me.Controls.Add(Me.TB_Price)
        Me.Controls.Add(Me.fgV)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label_AutoTrade)
        Me.Controls.Add(Me.pnlStatusO)
        Me.Controls.Add(Me.pnlStatusP)
        Me.Controls.Add(Me.pnlStatusW)
        Me.Controls.Add(Me.sbMsg)
        Me.Controls.Add(Me.AxWebBrowser1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.Mmenu
        Me.Name = "frmAntenna"
        Me.Text = "MetaStock RT Antenna Plus"
        CType(Me.fgV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxWebBrowser1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.S, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SCon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OBCon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DBCon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OACon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DACon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tmrTrade, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tmrChkMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlStatusW.ResumeLayout(False)
        Me.pnlStatusP.ResumeLayout(False)
        Me.pnlStatusO.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


#End Region

End Class
