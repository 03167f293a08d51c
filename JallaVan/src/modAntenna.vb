' Keeps the program's shared state and its start-up. Main fixes the thread culture, creates the
' forms and six PMPmgr feed managers, then runs the main window until it closes. Many helpers fill
' or query keyed Collections, by symbol or ID, from WEBService replies split on :~, and turn a
' missing key into False, an empty string or Nothing. Settings, last-trade states and last-data
' times are kept in text files in the startup folder, each saved and loaded in one fixed field
' order. Some calls must come in order: GetSymType and GetSSFdr before any matching, SvrDateToday
' and holidays before GetLastTD, and GetLastTD before LastDataLoad, whose cut-off it sets.
Imports System.Globalization
Imports System.Threading
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Collections.Specialized
Imports System.Runtime.InteropServices

Module modAntenna

    ' The type numbers GetSymbolsNew_PMP gives a symbol.
    Public Enum SymbolType
        ''' <summary>
        ''' GetSymbols compares CInt of a record's first field with these values. Type 7 has its
        ''' name rebuilt from the contract code, type 8 goes through the forex symbol map, and every
        ''' other type keeps its filtered name.
        ''' </summary>
        ForeignFutures = 7
        FxCashRate = 8
    End Enum

#Region "Define Constant (for FEED)"

    ' For SEHK
    Public Const FID_S_CODE As String = "P1"
    Public Const FID_S_NPRICE As String = "P5"
    Public Const FID_S_TRAN As String = "P12"
    Public Const FID_S_LPRICE As String = "P23"
    Public Const FID_S_LQTY As String = "P27"
    Public Const FID_S_TYPE As String = "P31"
    Public Const FID_S_TIME As String = "P201"
    Public Const FID_S_BID As String = "P400"
    Public Const FID_S_ASK As String = "P410"
    ''' <summary>
    ''' Lists exactly the nine FID_S_ values as a JSON fids array, with P201 placed last rather than
    ''' in constant order.
    ''' </summary>
    Public Const sFeed_Param As String = "{""fids"":[""P1"",""P5"",""P12"",""P23"",""P27"",""P31"",""P400"",""P410"",""P201""]}"

    ' For HKFE
    Public Const FID_F_CODE As String = "P1"
    Public Const FID_F_PRICE As String = "P11"
    Public Const FID_F_TRAN As String = "P17"
    Public Const FID_F_BID1 As String = "P400"
    Public Const FID_F_BID2 As String = "P401"
    Public Const FID_F_BID3 As String = "P402"
    Public Const FID_F_BID4 As String = "P403"
    Public Const FID_F_BID5 As String = "P404"
    Public Const FID_F_ASK1 As String = "P410"
    Public Const FID_F_ASK2 As String = "P411"
    Public Const FID_F_ASK3 As String = "P412"
    Public Const FID_F_ASK4 As String = "P413"
    Public Const FID_F_ASK5 As String = "P414"
    Public Const FID_F_TIME As String = "P201"
    ''' <summary>
    ''' Lists all fourteen FID_F_ values in the same order as the constants above.
    ''' </summary>
    Public Const fFeed_Param As String = "{""fids"":[""P1"",""P11"",""P17"",""P400"",""P401"",""P402"",""P403"",""P404"",""P410"",""P411"",""P412"",""P413"",""P414"",""P201""]}"

    ' For INDEX
    Public Const FID_IDX_CODE As String = "F001"
    Public Const FID_IDX_PRICE As String = "F011"
    Public Const FID_IDX_TRAN As String = "F017"
    Public Const FID_IDX_TIME As String = "F208"
    ''' <summary>
    ''' The index set uses F-prefixed FIDs of its own, and all four FID_IDX_ values appear here.
    ''' </summary>
    Public Const idxFeed_Param As String = "{""fids"":[""F001"",""F011"",""F017"",""F208""]}"

    ' For PATS
    ' For FF Feed
    Public Const FID_FF_CODE As String = "F003"
    Public Const FID_FF_PRICE As String = "F009"
    Public Const FID_FF_BID1 As String = "F005"
    Public Const FID_FF_BID2 As String = "F033"
    Public Const FID_FF_BID3 As String = "F034"
    Public Const FID_FF_BID4 As String = "F056"
    Public Const FID_FF_BID5 As String = "F057"
    Public Const FID_FF_ASK1 As String = "F006"
    Public Const FID_FF_ASK2 As String = "F035"
    Public Const FID_FF_ASK3 As String = "F036"
    Public Const FID_FF_ASK4 As String = "F063"
    Public Const FID_FF_ASK5 As String = "F064"
    Public Const FID_FF_TRAN As String = "F010"
    Public Const FID_FF_TIME As String = "F047"
    Public Const FID_FF_LQTY As String = "F100"
    ''' <summary>
    ''' Holds all fifteen FID_FF_ values sorted by number rather than in constant order.
    ''' ffFeed_Param below is the identical string, so both feeds request the same fields.
    ''' </summary>
    Public Const patsFeed_Param As String = "{""fids"":[""F003"",""F005"",""F006"",""F009"",""F010"",""F033"",""F034"",""F035"",""F036"",""F047"",""F056"",""F057"",""F063"",""F064"",""F100""]}"
    Public Const ffFeed_Param As String = "{""fids"":[""F003"",""F005"",""F006"",""F009"",""F010"",""F033"",""F034"",""F035"",""F036"",""F047"",""F056"",""F057"",""F063"",""F064"",""F100""]}"

    ' For xats feed
    Public Const FID_XATS_BID As String = "FID05"
    Public Const FID_XATS_ASK As String = "FID06"
    Public Const FID_XATS_TIME As String = "FID47"
    ''' <summary>
    ''' Requests only the three FID_XATS_ values, and no code field is listed.
    ''' </summary>
    Public Const XATSFeed_Param As String = "{""fids"":[""FID05"",""FID06"",""FID47""]}"


    ' For FUTADV
    Public Const FID_ADV_MSG As String = "P1"
    Public Const FUTADV_Param As String = "{""fids"":[""P1""]}"

#End Region

#Region "Declare Variables"

    Public AntennaVersion As String
    'Feedcfg user

    Private pmpUser As String = "antennaUser"
    Private pmpPW As String = ""

    ''' <summary>
    ''' One manager per connection. SSConn1 to SSConn5 pair the first five with SS2IP1 to SS2IP5 in
    ''' that order, and SSDisConn stops each by its matching SSConnected flag.
    ''' </summary>
    Public sPmpMgr As PMPmanager.PMPmgr
    Public fPmpMgr As PMPmanager.PMPmgr
    Public patsPmpMgr As PMPmanager.PMPmgr
    Public ffFeedPmpMgr As PMPmanager.PMPmgr
    Public XATSPmpMgr As PMPmanager.PMPmgr
    Public IDFUTADVPmpMgr As PMPmanager.PMPmgr

    Public connIDFUTADV As String = "-2"
    Public mSymbolColl As Hashtable = New Hashtable()

    Public fJALTALIXLogin As frmJALTALIXLogin
    Public fFATSLogin As frmFATSLogin
    Public fTradingSetting As frmTradingSetting
    Public fCCT As frmCCT
    Public fAbout As frmAbout
    Public fAddSymbol As frmAddSymbol
    Public fResetSymbol As frmResetSymbol
    Public fChangePwd As frmChangePwd
    Public fMonthCode As frmMonthCode
    Public fSchSymbol As frmSchSymbol
    Public fAntenna As frmAntenna
    Public fHisFin As frmHisFin
    Public fUpdateNotification As frmUpdateNotification

    ' FOR MAIN APPLICATION
    Public TradeColl As New Collection
    ''' <summary>
    ''' Keyed by symbol. LoadLastTrade fills it from LastTrade.txt and SaveLastTrade writes it back,
    ''' while updateLastTrade and outputLastTrade copy fields into and out of the stored entries.
    ''' </summary>
    Public LastTradeColl As Collection
    Public JALTALIXLogOn As Boolean = False
    Public FATSLogOn As Boolean = False
    Public FATSLogOnOnceSuccessful As Boolean = False
    Public FATSloginID, FATSPwd, TradingAcct As String
    Public AutoTradeID As String = "MetaStock"

    Public MSRTloginID, JALTALIXPwd As String
    Public compName As String
    Public AcctIsTradable As Boolean
    Public FatsWsTimeout As Boolean = False
    Public AntennaWsTimeout As Boolean = False
    Public tmrTradeOccupied As Boolean = False


    ' FOR FEED
    Public FeedColl As New Collection
    ''' <summary>
    ''' ID-to-text lookup tables built by GetSymType and GetSSFdr and read through MatchSymType and
    ''' MatchSSFdr. Both tables are emptied before each refill.
    ''' </summary>
    Private SymTypeColl As New Collection
    Private SymSSFdrColl As New Collection

    ''' <summary>
    ''' Connection IDs returned by StartConnect, one per manager, stored by SSConn1 to SSConn5.
    ''' </summary>
    Public sConID As String = String.Empty
    Public fConID As String = String.Empty
    Public patsConID As String = String.Empty
    Public ffFeedConID As String = String.Empty
    Public XATSConID As String = String.Empty

    Public sFeedName, fFeedName, patsFeedName, ffFeedName, XATSFeedName As String
    Public SS2IP1, SS2IP2, SS2IP3, SS2IP4, SS2IP5 As String
    Public SS2FutNotIP As String
    Public SSNotifiConnected As Boolean

    Public requestFirstType As String
    Public requestHashTable As Hashtable = New Hashtable()

    Public FUTADV_FEED As String = "\RealTime\FUTADVNET\"
    Public FUTADV_FEED_Game As String = "\RealTime\FUTADVGAM\"
    Public MAINIndex As String = "\RealTime\MAINIndex\"
    Public CCSEHK_FEED As String = "\RealTime\CCSEHKFeed\"
    Public FUTADVFID() As Integer = {1}
    Public isRecoveringOrder As Boolean = False
    Public uniqueKeyLargestOrderNumber As Long ' to be set at login

    ' for supervisors testing purpose
    Public isSupervisor As Boolean
    Public selTS As cTradingStatus

    ' for stream info
    Public SignalProcessName As String = "MSWIN"
    Public TestingMode As Boolean = False
    Public AllSignalMode As Boolean = False
    Public HourAdj As Integer

    ''' <summary>
    ''' Integer FID lists kept beside the string constants. PATSFeedFid and SIMEXFeedFid hold the
    ''' same sixteen values in the same order.
    ''' </summary>
    Public HKFEFeedFid() As Integer = New Integer() {1, 11, 18, 19, 20, 21, 22, 23, 24, 25, 26, 27, 16, 17, 201}
    Public SEHKFeedFid() As Integer = New Integer() {1, 5, 32, 33, 23, 27, 31, 12, 201}
    Public PATSFeedFid() As Integer = New Integer() {3, 4, 9, 5, 33, 34, 56, 57, 6, 35, 36, 63, 64, 51, 47, 10040}
    Public SIMEXFeedFid() As Integer = New Integer() {3, 4, 9, 5, 33, 34, 56, 57, 6, 35, 36, 63, 64, 51, 47, 10040}
    Public XATSFeedFid() As Integer = New Integer() {3, 5, 6, 13, 7, 8, 18, 47}

    ' For Systematized Trading
    Public mRcdColl As New Collection
    ''' <summary>
    ''' Keyed by symbol where LastDataLoad adds entries. LastDataSave writes every entry of it
    ''' before the LastDataColl entries it lacks.
    ''' </summary>
    Public mRcdCollAll As New Collection
    Public MetaDelayNo As Integer
    Public MetaDelay As Integer
    Public MetaServerOn As Boolean

    ''' <summary>
    ''' Filled by GetHoliday and not cleared there, so a second call appends the same dates again.
    ''' GetLastTD only asks whether any entry falls on a day, so repeats do not change its result.
    ''' </summary>
    Public HolidayColl As New Collection
    Public LastTradingDate As Date
    Public Last14Date As Date
    Public SSObjLimit As Integer
    Public SSConnected1 As Boolean
    Public SSConnected2 As Boolean
    Public SSConnected3 As Boolean
    Public SSConnected4 As Boolean
    Public SSConnected5 As Boolean
    Public SymAdded As Boolean
    Public SSSrhObj As String

    ''' <summary>
    ''' LastDataColl holds one cLastData per symbol, keyed by symbol. ThreadColl holds one history
    ''' thread per symbol, keyed the same way by startHisThread.
    ''' </summary>
    Public LastDataColl As New Collection
    Public SvrDateToday As Date
    Public ThreadColl As New Collection

    Public ImTop As Boolean
    Public screenRight As Integer
    Public screenBottom As Integer

    Public HBInterval As Double = 20000
    Public HBOn As Boolean

    ' log file
    Public LogFile As String
    Public TradeLogFile As String
    Public todayDate As Date
    ''' <summary>
    ''' Both lunch bounds are built from Now when the module is first used. Their date part
    ''' therefore stays on that day if the program runs past midnight.
    ''' </summary>
    Public marketLunchStart As Date = New Date(Now.Year, Now.Month, Now.Day, 12, 30, 30)
    Public marketLunchEnd As Date = New Date(Now.Year, Now.Month, Now.Day, 14, 29, 30)
    Public OURLIMITORDER As Integer = 2

    'Trading Hours
    Public StkHDAS As String
    Public StkHDAE As String
    Public StkHDBS As String
    Public StkHDBE As String
    Public FutHDAS As String
    Public FutHDAE As String
    Public FutHDBS As String
    Public FutHDBE As String

    ' new ss2 timing
    Public AMStart As String
    Public AMStartRndDn As String
    Public AMEndRndUp As String
    Public AMEnd As String
    Public PMStart As String
    Public PMStartRndDn As String
    Public PMEndRndUp As String
    Public PMEnd As String
    Public T1Start As String
    Public T1StartRndDn As String
    Public T1EndRndUp As String
    Public T1End As String

    ' for CCT
    Public CCT_LastTradePopUP_ID As Integer
    Public Antenna_LastTradePopUP_ID As Integer

    Public isWriteDataLog As Boolean = False
    Public isWritePublicDataLog As Boolean = True
    Public ForeignFuturesInfo As clsFFuturesInfo
    Public ForeignFuturesDefaultContract As New clsFFuturesDefaultContract

    Public isStatusW As Boolean = False
    Public isStatusP As Boolean = False
    Public isStatusO As Boolean = False

    Public Col_PopUpID As Collection
    Public Col_PopUpID_CCTSent As Collection

    Public Game_SS2_Address As String
    Public IsGame As Boolean = False
    Public Is24HrPrice As Boolean = False

    ''' <summary>
    ''' Maps a WDS symbol to the code taken from the brackets in its name. ForexCreateSymbolMap
    ''' fills it, and ForexWDSToMS and ForexMSToWDS read it in each direction.
    ''' </summary>
    Public ForexWDSSymbolMap As Hashtable

    ''' <summary>
    ''' When set, SSConn1 to SSConn5 pass True to StartConnect and switch the address from :80 to
    ''' :443.
    ''' </summary>
    Public pmpSsl As Boolean = False

#End Region

    Public Sub Main()
        Try


            ' The culture is set before any form or parse runs, because CDate, IsDate and Format
            ' across the module read it, so dates print and parse day-first as d/M/yyyy. Only the
            ' current thread changes; threads started later, such as the history threads, keep the
            ' process default culture.
            Dim culture As CultureInfo = New CultureInfo("en-US")
            culture.DateTimeFormat.FullDateTimePattern = "d/M/yyyy HH:mm:ss"
            culture.DateTimeFormat.ShortDatePattern = "d/M/yyyy"
            Thread.CurrentThread.CurrentCulture = culture
            Thread.CurrentThread.CurrentUICulture = culture


            fJALTALIXLogin = New frmJALTALIXLogin()
            fFATSLogin = New frmFATSLogin()
            fAbout = New frmAbout()
            fAddSymbol = New frmAddSymbol()
            fResetSymbol = New frmResetSymbol()
            fChangePwd = New frmChangePwd()
            fMonthCode = New frmMonthCode()
            fSchSymbol = New frmSchSymbol()
            fAntenna = New frmAntenna()

            ' Every dialog is owned by the main window except fSchSymbol. fSchSymbol is owned by
            ' fAddSymbol, so it stays above the add-symbol dialog.
            fJALTALIXLogin.Owner = fAntenna
            fFATSLogin.Owner = fAntenna
            fAbout.Owner = fAntenna
            fAddSymbol.Owner = fAntenna
            fResetSymbol.Owner = fAntenna
            fChangePwd.Owner = fAntenna
            fMonthCode.Owner = fAntenna
            fSchSymbol.Owner = fAddSymbol

            fJALTALIXLogin.Visible = False
            fAbout.Visible = False
            fAddSymbol.Visible = False
            fResetSymbol.Visible = False
            fChangePwd.Visible = False
            fMonthCode.Visible = False
            fSchSymbol.Visible = False

            ' These dialogs are shown with ShowDialog and hidden, not closed, when done. Under Mono
            ' a hidden dialog leaves its owner disabled, so hiding gives the owner back its input.
            For Each dialog As Form In New Form() {fJALTALIXLogin, fFATSLogin, fAddSymbol, fResetSymbol, fChangePwd, fSchSymbol}
                AddHandler dialog.VisibleChanged, Sub(sender As Object, e As EventArgs) If Not CType(sender, Form).Visible Then CType(sender, Form).Owner.Enabled = True
            Next
        Catch ex As Exception
            ' A failure here is only reported. Start-up carries on to the feed managers and the
            ' main window with whatever forms were created.
            MessageBox.Show("Failed to create the forms. Error: " & ex.Message)
        End Try


        ' All six managers get the same credentials. If a constructor throws, the message is shown
        ' and any manager not yet created stays Nothing, while start-up still continues.
        Try
            sPmpMgr = New PMPmanager.PMPmgr(pmpUser, pmpPW)
            fPmpMgr = New PMPmanager.PMPmgr(pmpUser, pmpPW)
            patsPmpMgr = New PMPmanager.PMPmgr(pmpUser, pmpPW)
            ffFeedPmpMgr = New PMPmanager.PMPmgr(pmpUser, pmpPW)
            XATSPmpMgr = New PMPmanager.PMPmgr(pmpUser, pmpPW)
            IDFUTADVPmpMgr = New PMPmanager.PMPmgr(pmpUser, pmpPW)

        Catch
            MessageBox.Show("PMPClientAPI is not registered.")
        End Try

        ' Blocks until the main window closes, so the code after it runs only at shutdown.
        Application.Run(fAntenna)
        ' Disposed here, while GDI+ is up: Mono's finalizer would lay it out as it unlinks fSchSymbol.
        fAddSymbol.Dispose()
    End Sub


    ''' <summary>
    ''' A Collection lookup by a missing key raises an error, which On Error turns into False. The
    ''' fetched object itself is not used.
    ''' </summary>
    Public Function isInLastTradeColl(ByVal sym As String) As Boolean
        On Error GoTo L0
        Dim ts As Object
        ts = LastTradeColl(sym)

        Return True
L0:
        Return False
    End Function

    ''' <summary>
    ''' Reads LastTrade.txt as repeating 16-line records, in the exact order SaveLastTrade writes
    ''' them. A missing file leaves LastTradeColl untouched.
    ''' </summary>
    Public Sub LoadLastTrade()
        On Error GoTo L0
        If Dir(Application.StartupPath & "\LastTrade.txt") = "" Then
            Exit Sub
        End If
        Dim tmp As String
        FileOpen(1, Application.StartupPath & "\LastTrade.txt", OpenMode.Input)
        Dim no As Integer = 0
        While Not EOF(1)
            Dim ls As New cTradingStatus
            tmp = LineInput(1)
            ls.symbol = tmp
            tmp = LineInput(1)
            ls.selB = CInt(tmp)
            tmp = LineInput(1)
            ls.BAdj = CInt(tmp)
            tmp = LineInput(1)
            ls.BQ = CInt(tmp)
            tmp = LineInput(1)
            ls.maxDoneBid = CInt(tmp)
            tmp = LineInput(1)
            ls.maxOutBid = CInt(tmp)
            tmp = LineInput(1)
            ls.selA = CInt(tmp)
            tmp = LineInput(1)
            ls.AAdj = CInt(tmp)
            tmp = LineInput(1)
            ls.AQ = CInt(tmp)
            tmp = LineInput(1)
            ls.maxDoneAsk = CInt(tmp)
            tmp = LineInput(1)
            ls.maxOutAsk = CInt(tmp)
            ' The twelfth line holds the saved PLimit but is read only to keep the position.
            ' PLimit is recomputed as the larger quantity, so BQ 3 and AQ 5 give 5.
            tmp = LineInput(1)
            ls.PLimit = Math.Max(ls.BQ, ls.AQ)
            tmp = LineInput(1)
            ' SaveLastTrade writes Booleans as True or False. Comparing the upper-cased text means
            ' any other text loads as False.
            If StrComp(tmp.ToUpper, "TRUE") = 0 Then
                ls.CCTEnabled = True
            Else
                ls.CCTEnabled = False
            End If
            tmp = LineInput(1)
            If StrComp(tmp.ToUpper, "TRUE") = 0 Then
                ls.AutoAct = True
            Else
                ls.AutoAct = False
            End If
            tmp = LineInput(1)
            ls.Countdown = CInt(tmp)
            tmp = LineInput(1)
            If (StrComp(tmp.ToUpper, "TRUE") = 0) Then
                ls.PlaySound = True
            Else
                ls.PlaySound = False
            End If
            ' A symbol already in the collection makes Add raise. The handler then closes the file
            ' and logs, and the records after it are not loaded. A truncated last record or a
            ' non-numeric field ends the load the same way.
            LastTradeColl.Add(ls, ls.symbol)
        End While
        FileClose(1)
        Exit Sub
L0:
        FileClose(1)
        writeLog(Now & " fAntenna.LoadLastTrade error: " & Err.Description)
    End Sub

    ''' <summary>
    ''' OpenMode.Output replaces LastTrade.txt, writing each entry as 16 lines in the order
    ''' LoadLastTrade reads them. PLimit is written even though loading recomputes it.
    ''' </summary>
    Public Sub SaveLastTrade()
        On Error GoTo L0
        FileOpen(1, Application.StartupPath & "\LastTrade.txt", OpenMode.Output)
        Dim ts As cTradingStatus
        For Each ts In LastTradeColl
            PrintLine(1, ts.symbol)
            PrintLine(1, ts.selB)
            PrintLine(1, ts.BAdj)
            PrintLine(1, ts.BQ)
            PrintLine(1, ts.maxDoneBid)
            PrintLine(1, ts.maxOutBid)
            PrintLine(1, ts.selA)
            PrintLine(1, ts.AAdj)
            PrintLine(1, ts.AQ)
            PrintLine(1, ts.maxDoneAsk)
            PrintLine(1, ts.maxOutAsk)
            PrintLine(1, ts.PLimit)
            PrintLine(1, ts.CCTEnabled)
            PrintLine(1, ts.AutoAct)
            PrintLine(1, ts.Countdown)
            PrintLine(1, ts.PlaySound)
        Next
        FileClose(1)
        Exit Sub
L0:
        FileClose(1)
        writeLog(Now & " fAntenna.SaveLastTrade error: " & Err.Description)
    End Sub

    ''' <summary>
    ''' Same pattern as isInLastTradeColl, applied to TradeColl.
    ''' </summary>
    Public Function isInTradeColl(ByVal sym As String) As Boolean
        On Error GoTo L0
        Dim ts As Object
        ts = TradeColl(sym)

        Return True
L0:
        Return False
    End Function

    ''' <summary>
    ''' Copies every setting except the symbol from inTs onto the stored entry with the same symbol,
    ''' PLimit included as given. There is no error handler, so a symbol not in LastTradeColl raises
    ''' to the caller; check isInLastTradeColl first.
    ''' </summary>
    Public Sub updateLastTrade(ByVal inTs As cTradingStatus)
        Dim ts As cTradingStatus
        ts = LastTradeColl(inTs.symbol)
        ts.selB = inTs.selB
        ts.BAdj = inTs.BAdj
        ts.BQ = inTs.BQ
        ts.maxDoneBid = inTs.maxDoneBid
        ts.maxOutBid = inTs.maxOutBid
        ts.selA = inTs.selA
        ts.AAdj = inTs.AAdj
        ts.AQ = inTs.AQ
        ts.maxDoneAsk = inTs.maxDoneAsk
        ts.maxOutAsk = inTs.maxOutAsk
        ts.PLimit = inTs.PLimit
        ts.CCTEnabled = inTs.CCTEnabled
        ts.AutoAct = inTs.AutoAct
        ts.Countdown = inTs.Countdown
        ts.PlaySound = inTs.PlaySound
    End Sub

    ''' <summary>
    ''' The reverse of updateLastTrade: fills inTs from the stored entry and leaves inTs.symbol as
    ''' it is. The same missing-key rule applies.
    ''' </summary>
    Public Sub outputLastTrade(ByVal inTs As cTradingStatus)
        Dim ts As cTradingStatus
        ts = LastTradeColl(inTs.symbol)
        inTs.selB = ts.selB
        inTs.BAdj = ts.BAdj
        inTs.BQ = ts.BQ
        inTs.maxDoneBid = ts.maxDoneBid
        inTs.maxOutBid = ts.maxOutBid
        inTs.selA = ts.selA
        inTs.AAdj = ts.AAdj
        inTs.AQ = ts.AQ
        inTs.maxDoneAsk = ts.maxDoneAsk
        inTs.maxOutAsk = ts.maxOutAsk
        inTs.PLimit = ts.PLimit
        inTs.CCTEnabled = ts.CCTEnabled
        inTs.AutoAct = ts.AutoAct
        inTs.Countdown = ts.Countdown
        inTs.PlaySound = ts.PlaySound
    End Sub

    ''' <summary>
    ''' Returns the TradeColl entry for sym, or Nothing when the key is missing.
    ''' </summary>
    Public Function getTrade(ByVal sym As String) As cTradingStatus
        On Error GoTo L0
        getTrade = TradeColl.Item(sym)
        Exit Function
L0:
        getTrade = Nothing
    End Function


    ''' <summary>
    ''' The UTC offset in hours is stored as an Integer, so fractional offsets are rounded. An
    ''' offset of +8:00 gives 8, and +5:30 gives 5.5, which rounds to 6.
    ''' </summary>
    Public Sub SetHourAdj()
        Dim tz As TimeZone = TimeZone.CurrentTimeZone
        Dim HrOffset As Integer = tz.GetUtcOffset(DateTime.Now).TotalHours
        HourAdj = HrOffset
    End Sub


    ''' <summary>
    ''' Builds SymTypeColl from GetFeedType, whose reply alternates ID and text separated by :~. For
    ''' example, a:~b:~c:~d gives ub 3, the loop runs i from 0 to 1, and it stores a with b and c
    ''' with d, keyed by ID.
    ''' </summary>
    Public Sub GetSymType()
        On Error GoTo L0
        Dim i As Integer
        Dim ub As Integer
        Dim oMatch As cMatch
        Dim ts As String
        Dim RptArr As Object

        ' The loop bound is evaluated once, so removing item 1 Count times empties the collection
        ' before the refill.
        For i = 1 To SymTypeColl.Count
            SymTypeColl.Remove(1)
        Next
        ts = WEBService.GetFeedType()
        RptArr = Split(ts, ":~")

        ub = UBound(RptArr)
        For i = 0 To (ub - 1) / 2
            oMatch = New cMatch()
            With oMatch
                .ID = RptArr(2 * i)
                .Content = RptArr(2 * i + 1)
            End With

            ' A repeated ID makes Add raise. The handler logs it, and the IDs after it are not
            ' stored.
            SymTypeColl.Add(oMatch, oMatch.ID)
            oMatch = Nothing
        Next
        Exit Sub

L0:
        writeLog(Now & " modAntenna.GetSymType error: " & Err.Description)
    End Sub

    ''' <summary>
    ''' There is no error handler, so an unknown ID raises to the caller. CheckTypeExists relies on
    ''' that, and GetSymbols calls GetSymType first so that the table is filled.
    ''' </summary>
    Public Function MatchSymType(ByVal iID As String) As String
        Dim type As String = SymTypeColl.Item(iID).Content
        MatchSymType = type
    End Function

    ''' <summary>
    ''' Uses the same reply format and loop as GetSymType, filling SymSSFdrColl from
    ''' GetPMPFeederName for MatchSSFdr to read.
    ''' </summary>
    Public Sub GetSSFdr()
        On Error GoTo L0
        Dim i As Integer
        Dim ub As Integer
        Dim oMatch As cMatch
        Dim ts As String
        Dim RptArr As Object

        ' Perform Name Matching
        For i = 1 To SymSSFdrColl.Count
            SymSSFdrColl.Remove(1)
        Next
        ts = WEBService.GetPMPFeederName()
        RptArr = Split(ts, ":~")

        ub = UBound(RptArr)
        For i = 0 To (ub - 1) / 2
            oMatch = New cMatch()
            With oMatch
                .ID = RptArr(2 * i)
                .Content = RptArr(2 * i + 1)
            End With

            SymSSFdrColl.Add(oMatch, oMatch.ID)
            oMatch = Nothing
        Next
        Exit Sub

L0:
        writeLog(Now & " modAntenna.GetSSFdr error: " & Err.Description)
    End Sub

    ''' <summary>
    ''' Raises on an unknown feeder ID, as MatchSymType does.
    ''' </summary>
    Public Function MatchSSFdr(ByVal iID As String) As String
        Dim Fdr As String = SymSSFdrColl.Item(iID).Content
        MatchSSFdr = Fdr
    End Function

    Public Sub GetSSMaxLmt()
        On Error GoTo L0
        ' On any failure SSObjLimit keeps its earlier value, and the error is only logged.
        SSObjLimit = CInt(WEBService.GetMaxSymbol(MSRTloginID))
        Exit Sub
L0:
        writeLog(Now & " modAntenna.GetSSMaxLmt error: " & Err.Description)
    End Sub

    Public Sub GetFFContractInfo()
        Dim delimiter As String = "~:~"
        Try
            ' This reply is separated by the three-character ~:~, unlike the :~ used elsewhere. It
            ' is first replaced with Chr(4) so that String.Split can split on a single character.
            Dim info As String = WEBService.FFGetContractInfo(0)
            info = info.Replace(delimiter, Chr(4))
            Dim strSplit As String() = info.Split(Chr(4))

            ' On failure ForeignFuturesInfo keeps its earlier object, which may be Nothing.
            ' generateFullContractDetailsFromContractCode then catches the error raised when it is
            ' used.
            ForeignFuturesInfo = New clsFFuturesInfo(strSplit)
        Catch ex As Exception
            writeLog(Now & "GetForeginFuturesInfo failed ")
        End Try
    End Sub

    ''' <summary>
    ''' Turns a bracketed symbol into a display name. For [MKT]ABH9x, ] is at index 4, so mktCode is
    ''' MKT, and cntCode is ABH9x with its last character dropped, giving ABH9. The year comes from
    ''' the last character, 9, and the month code from the one before it, H; SIMEX takes the month
    ''' code one place further left.
    ''' </summary>
    Public Function generateFullContractDetailsFromContractCode(ByVal symbol As String) As String
        Dim result As String
        Try
            Dim processed As Boolean
            Dim mktCode As String
            Dim cntCode As String
            Dim monthIndex As Integer
            Dim monthText As String
            Dim contractYear As String
            Dim codes As StringCollection

            processed = False
            ' Substring(1, ...) assumes the symbol starts with [. The market code is whatever lies
            ' between that character and the first ].
            mktCode = symbol.Substring(1, symbol.IndexOf("]") - 1)
            cntCode = symbol.Substring(symbol.IndexOf("]") + 1)
            cntCode = cntCode.Substring(0, cntCode.Length - 1) 'trim the last character in cntCode for prefix like CHE]IFX-SH-M-10W 1811

            If mktCode = "SIMEX" Then
                contractYear = getYearFromCode(Strings.Right(cntCode, 1))
                monthIndex = getFuturesContractMonthNumber(Mid(cntCode, Len(cntCode) - 2, 1))
                monthText = getMonthNameByStrNumber(Format(monthIndex, "0#"))
            Else
                contractYear = getYearFromCode(Strings.Right(cntCode, 1))
                monthIndex = getFuturesContractMonthNumber(Mid(cntCode, Len(cntCode) - 1, 1))
                monthText = getMonthNameByStrNumber(Format(monthIndex, "0#"))
            End If

            ' When the info object knows the contract code, its first name is used. Otherwise the
            ' name is built from the market code, month and year alone.
            codes = ForeignFuturesInfo.GetNameByCodes(cntCode)
            If codes.Count > 0 Then
                processed = True
                result = "Market:" & mktCode & " - " & codes(0) & " Futures " & monthText & " " & contractYear
            End If

            If Not processed Then
                result = "Market:" & mktCode & " - " & monthText & " Futures " & contractYear
            End If

        Catch ex As Exception
            ' On any exception the error is logged and result stays Nothing, which is what the
            ' caller receives.
            writeLog("generateFullContractDetailsFromContractCode: " & ex.Message)
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Rebuilds FeedColl from GetSymbolsNew_PMP, where each record is four :~-separated fields:
    ''' type number, feeder ID, symbol and name. The type and feeder tables are reloaded first
    ''' because each record is matched against them.
    ''' </summary>
    Public Sub GetSymbols()
        Try

            Dim i As Integer
            Dim ub As Integer
            Dim oFeed As cFeed
            Dim ts As String
            Dim RptArr As String()

            GetSymType()
            GetSSFdr()

            For i = 1 To FeedColl.Count
                FeedColl.Remove(1)
            Next
            ts = WEBService.GetSymbolsNew_PMP(MSRTloginID)
            RptArr = Split(ts, ":~")

            ub = UBound(RptArr)
            ' A reply ending in :~ has one trailing empty element, so four records give elements 0
            ' to 16 and ub 16, which passes this check. A mismatch is only logged, and parsing
            ' goes on.
            If (ub Mod 4 <> 0) Then
                writeLog("Get Symbol Error.")
            End If

            ' With ub 16 the bound (16-3)/4 is 3.25, which converts to 3. The loop therefore runs
            ' i from 0 to 3, and the trailing element is never read.
            For i = 0 To (ub - 3) / 4
                Dim futName As String
                oFeed = New cFeed()
                With oFeed
                    .STypeNo = RptArr(4 * i)
                    .SymType = MatchSymType(RptArr(4 * i))
                    .SSFeeder = MatchSSFdr(RptArr(4 * i + 1))
                    .Symbol = RptArr(4 * i + 2)

                    If CInt(RptArr(4 * i)) = SymbolType.ForeignFutures Then ' if foreign futures , discard RptArr(4 * i + 3) name , regeneralte name here 
                        ' The name field is ignored for type 7. The symbol is also recorded in
                        ' ForeignFuturesDefaultContract, which FindSTypeNo uses to retry a missed
                        ' key.
                        .Name = generateFullContractDetailsFromContractCode(RptArr(4 * i + 2)) ' full contract name = market code + contract code in DB
                        ForeignFuturesDefaultContract.Add(RptArr(4 * i + 2))
                    ElseIf CInt(RptArr(4 * i)) = SymbolType.FxCashRate Then
                        ' ForexCreateSymbolMap must run first. It stores the WDS symbol against
                        ' the bracketed code, and the next line reads that entry back so the feed
                        ' is keyed by the code instead.
                        .Name = ForexCreateSymbolMap(RptArr(4 * i + 2), RptArr(4 * i + 3))
                        .Symbol = ForexWDSToMS(RptArr(4 * i + 2))
                    Else

                        Dim origName As Regex = New Regex("")
                        ' Keeps only letters, digits, spaces and the characters # @ - ( ),
                        ' dropping every other character from the name.
                        .Name = Regex.Replace(RptArr(4 * i + 3), "[^a-zA-Z0-9 #@\-\(\)]", "")

                        ' Change the name of futures from type 2 to type 1
                        If CInt(RptArr(4 * i)) = 2 Then
                            ' For type 2 names ending in Futur, the first word is dropped. ABC
                            ' Mini Futur splits on spaces into three words, and words 1 and 2 are
                            ' rejoined as Mini Futur with the trailing space trimmed.
                            futName = Regex.Replace(RptArr(4 * i + 3), "[^a-zA-Z0-9 #@\-\(\)]", "")
                            If futName.EndsWith("Futur") Then
                                futName = futName.Replace(" ", Chr(4))
                                Dim subnames As String() = futName.Split(Chr(4))
                                Dim joined As String = ""
                                For j As Integer = 1 To subnames.Length - 1
                                    joined = joined & subnames(j) & " "
                                Next
                                joined = joined.Substring(0, joined.Length - 1)
                                .Name = joined
                            End If
                        End If
                    End If
                End With
                ' A symbol already in FeedColl makes Add throw. The catch keeps the first record
                ' and skips this one.
                Try
                    FeedColl.Add(oFeed, oFeed.Symbol)
                Catch ex As Exception
                    'ignore
                End Try
                oFeed = Nothing
            Next

            Exit Sub
        Catch ex As Exception
            ' Any other error ends the load, and records added before it stay in FeedColl.
            writeLog(Now & " modAntenna.GetSymbols error: " & Err.Description)
            Exit Sub
        End Try
    End Sub

    ' Find the SSFeeder for a particular Symbol
    Public Function FindSSFeeder(ByVal iSymbol As String) As String
        ' Index symbols are answered with MAINIndex before FeedColl is consulted, so they need no
        ' FeedColl entry. A symbol found in neither gives an empty string.
        On Error GoTo L0
        If cContractInformation.isIndex(iSymbol) Then
            Return MAINIndex
        End If

        Return FeedColl.Item(iSymbol).SSFeeder

L0:
        Return ""
    End Function

    ' Find the SSSymType for a particular Symbol
    Public Function FindSSSymType(ByVal iSymbol As String) As String
        ' Returns the SymType text GetSymbols stored, or an empty string when the symbol is not in
        ' FeedColl.
        On Error GoTo L0
        Return FeedColl.Item(iSymbol).SymType
L0:
        Return ""
    End Function

    Public Function FindSTypeNo(ByVal iSymbol As String) As String
        Try
            Try
                Return FeedColl.Item(iSymbol).STypeNo
            Catch ex As Exception
                ' A key that misses is retried in the form produced by RawToCyrirelForm, and ""
                ' is returned if both fail.
                Return FeedColl.Item(ForeignFuturesDefaultContract.RawToCyrirelForm(iSymbol)).STypeNo
            End Try
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ' Connect to SS 1
    Public Sub SSConn1()
        ' With pmpSsl set, host:80 becomes host:443 and True is passed to StartConnect.
        ' SSConnected1 is set once StartConnect returns, whatever ID it gave, and SSDisConn relies
        ' on that flag.
        Dim connIDSrc As String = "-1"
        If (pmpSsl) Then
            connIDSrc = sPmpMgr.StartConnect(SS2IP1.Replace(":80", ":443"), True)
        Else
            connIDSrc = sPmpMgr.StartConnect(SS2IP1, False)
        End If
        sConID = connIDSrc
        SSConnected1 = True
    End Sub

    ' Connect to SS 2
    Public Sub SSConn2()
        ' Same steps as SSConn1, using fPmpMgr, SS2IP2, fConID and SSConnected2.
        Dim connIDF As String = "-1"
        If (pmpSsl) Then
            connIDF = fPmpMgr.StartConnect(SS2IP2.Replace(":80", ":443"), True)
        Else
            connIDF = fPmpMgr.StartConnect(SS2IP2, False)
        End If
        fConID = connIDF
        SSConnected2 = True
    End Sub

    ' Connect to SS 3
    Public Sub SSConn3()
        ' Same steps as SSConn1, using patsPmpMgr, SS2IP3, patsConID and SSConnected3.
        Dim connIDPats As String = "-1"
        If (pmpSsl) Then
            connIDPats = patsPmpMgr.StartConnect(SS2IP3.Replace(":80", ":443"), True)
        Else
            connIDPats = patsPmpMgr.StartConnect(SS2IP3, False)
        End If
        patsConID = connIDPats
        SSConnected3 = True
    End Sub

    ' Connect to SS 4
    Public Sub SSConn4()
        ' Same steps as SSConn1, using ffFeedPmpMgr, SS2IP4, ffFeedConID and SSConnected4.
        Dim connIDffFeed As String = "-1"
        If (pmpSsl) Then
            connIDffFeed = ffFeedPmpMgr.StartConnect(SS2IP4.Replace(":80", ":443"), True)
        Else
            connIDffFeed = ffFeedPmpMgr.StartConnect(SS2IP4, False)
        End If
        ffFeedConID = connIDffFeed
        SSConnected4 = True
    End Sub

    ' Connect to SS 5
    Public Sub SSConn5()
        ' Same steps as SSConn1, using XATSPmpMgr, SS2IP5, XATSConID and SSConnected5.
        Dim connIDXATS As String = "-1"
        If (pmpSsl) Then
            connIDXATS = XATSPmpMgr.StartConnect(SS2IP5.Replace(":80", ":443"), True)
        Else
            connIDXATS = XATSPmpMgr.StartConnect(SS2IP5, False)
        End If
        XATSConID = connIDXATS
        SSConnected5 = True
    End Sub

    ''' <summary>
    ''' Stops only the managers whose flag is set and clears each flag, so a second call does
    ''' nothing. Dropping connection 2 also clears isStatusP.
    ''' </summary>
    Public Sub SSDisConn()
        If SSConnected1 Then
            sPmpMgr.Stop()
            SSConnected1 = False
        End If
        If SSConnected2 Then
            fPmpMgr.Stop()
            SSConnected2 = False
            isStatusP = False

        End If
        If SSConnected3 Then
            patsPmpMgr.Stop()
            SSConnected3 = False
        End If
        If SSConnected4 Then
            ffFeedPmpMgr.Stop()
            SSConnected4 = False
        End If
        If SSConnected5 Then
            XATSPmpMgr.Stop()
            SSConnected5 = False
        End If
    End Sub

    Public Sub StartMetaStockServer(ByVal frm As frmAntenna)
        Dim ErrCode As Integer = 1
        Dim rtn As Integer
        Dim Desc As String

        ' StartServer gets the form's window handle and reports failure through ErrCode. A result
        ' of zero or less counts as failure: the code is named from WRS_MSG for the message and
        ' MetaServerOn is cleared. Otherwise MetaServerOn is set.
        rtn = StartServer(frm.Handle.ToInt32, ErrCode)
        If rtn <= 0 Then
            Select Case ErrCode
                Case WRS_MSG.MEM_FILECREATINGERROR
                    Desc = "MEM_FILECREATINGERROR"
                Case WRS_MSG.WRS_SERVERBLOCKED
                    Desc = "WRS_SERVERBLOCKED"
                Case WRS_MSG.WRS_ANOTHERINSTANCERUNNING
                    Desc = "WRS_ANOTHERINSTANCERUNNING"
                Case WRS_MSG.WRS_SERVERSTARTINGERROR
                    Desc = "WRS_SERVERSTARTINGERROR"
                Case WRS_MSG.WRS_ALREADYRUNNING
                    Desc = "WRS_ALREADYRUNNING"
                Case Else
                    Desc = "Unknown"
            End Select
            MetaServerOn = False
            MsgBox(LangStr(174) & CStr(ErrCode) & ", Desc: " & Desc, MsgBoxStyle.Exclamation)
        Else
            MetaServerOn = True
        End If
        Exit Sub
    End Sub

    Public Sub StopMetaStockServer()
        Dim ErrCode As Integer = 1
        Dim rtn As Integer
        Dim Desc As String

        ' Here only a result of exactly zero counts as failure. ErrCode is named from a different
        ' set of WRS_MSG values than on start.
        rtn = StopServer(ErrCode)
        If rtn = 0 Then
            Select Case ErrCode
                Case WRS_MSG.WRS_THREADNOTRESPONDED
                    Desc = "WRS_THREADNOTRESPONDED"
                Case WRS_MSG.MEM_FILECLOSINGERROR
                    Desc = "MEM_FILECLOSINGERROR"
                Case WRS_MSG.WRS_WRITE_SERVERNOTRUNNING
                    Desc = "WRS_WRITE_SERVERNOTRUNNING"
                Case Else
                    Desc = "Unknown"
            End Select
            MsgBox(LangStr(174) & CStr(ErrCode) & ", Desc: " & Desc, MsgBoxStyle.Exclamation)
        End If
        Exit Sub
    End Sub

    ''' <summary>
    ''' Adds each element that parses as a date under the day-first culture set in Main. Other
    ''' elements, such as a trailing empty one, are skipped.
    ''' </summary>
    Public Sub GetHoliday()
        On Error GoTo L0
        Dim i As Integer
        Dim ub As Integer
        Dim ts As String
        Dim RptArr As Object

        ts = WEBService.GetHoliday()
        RptArr = Split(ts, ":~")

        ub = UBound(RptArr)
        For i = 0 To ub
            If IsDate(RptArr(i)) Then
                HolidayColl.Add(CDate(RptArr(i)))
            End If
        Next
        Exit Sub

L0:
        writeLog("modAntenna.GetHoliday Error, Err No: " & _
                 Err.Number & ", Desc: " & Err.Description)
    End Sub

    ''' <summary>
    ''' Walks back from the day before SvrDateToday to the latest weekday not in HolidayColl. A
    ''' Monday server date steps to Sunday, then back two days to Friday, and on to Thursday if
    ''' Friday is a holiday. At most 50 steps are taken; if none settles, the day reached last is
    ''' stored.
    ''' </summary>
    Public Sub GetLastTD()
        On Error GoTo L0
        Dim d As Date
        Dim i, j As Integer
        Dim StrDay As String
        Dim Stat As Boolean

        d = DateAdd(DateInterval.Day, -1, SvrDateToday)

        i = 0
        Do While i < 50
            i = i + 1
            ' The weekday text comes from the current culture, which is en-US after Main, so
            ' upper-casing gives SUN and SAT. Under another culture neither value would match.
            StrDay = UCase(Format(d, "ddd"))
            If StrDay = "SUN" Then
                d = DateAdd(DateInterval.Day, -2, d)
            ElseIf StrDay = "SAT" Then
                d = DateAdd(DateInterval.Day, -1, d)
            Else

                Stat = False
                For j = 1 To HolidayColl.Count
                    Dim daysDiff As Integer = DateDiff(DateInterval.Day, CDate(HolidayColl(j)), d)
                    If daysDiff = 0 Then
                        Stat = True
                        Exit For
                    End If
                Next

                If Stat Then
                    d = DateAdd(DateInterval.Day, -1, d)
                Else
                    Exit Do
                End If
            End If
        Loop

        LastTradingDate = d
        Exit Sub
L0:
        writeLog("modAntenna.GetLastTD Error, Err No: " & _
                 Err.Number & ", Desc: " & Err.Description)
    End Sub

    ''' <summary>
    ''' Fourteen calendar days before SvrDateToday, with no weekend or holiday adjustment.
    ''' </summary>
    Public Sub GetLast14Date()
        On Error GoTo L0
        Dim d As Date

        d = DateAdd(DateInterval.Day, -14, SvrDateToday)

        Last14Date = d
        Exit Sub
L0:
        writeLog("modAntenna.GetLast14Date Error, Err No: " & _
                 Err.Number & ", Desc: " & Err.Description)
    End Sub

    ''' <summary>
    ''' True when LastDataColl has the symbol as a key; the lookup error raised for a missing key
    ''' gives False.
    ''' </summary>
    Public Function LastSymExist(ByVal iSymbol As String) As Boolean
        On Error GoTo L0
        Dim TmpSym As String

        TmpSym = LastDataColl.Item(iSymbol).Symbol
        LastSymExist = True
        Exit Function
L0:
        LastSymExist = False
    End Function

    Public Sub GetSrvDate()
        ' The static d starts at the minimum date, so the first call always fetches. Later calls
        ' fetch again only when the whole-hour difference from the last fetch is non-zero. With
        ' Resume Next, a failed GetDate leaves SvrDateToday as it was but still resets d, so the
        ' next attempt also waits.
        Static d As Date
        On Error Resume Next
        If DateDiff(DateInterval.Hour, d, Now) <> 0 Then
            SvrDateToday = WEBService.GetDate()
            d = Now
        End If
    End Sub

    ''' <summary>
    ''' Writes today's date, then one quoted symbol and time pair per line. All of mRcdCollAll comes
    ''' first, then the LastDataColl entries whose symbol is not in mRcdCollAll, so a symbol in both
    ''' is written once, from mRcdCollAll.
    ''' </summary>
    Public Sub LastDataSave()
        On Error GoTo L0
        Dim f As Short
        f = FreeFile()

        FileOpen(f, System.Windows.Forms.Application.StartupPath & "\LastData.txt", OpenMode.Output)
        PrintLine(f, Format(Today, "dd-MMM-yyyy"))

        For Each cMtRcd As cMetaRecord In mRcdCollAll
            With cMtRcd
                WriteLine(f, .symbol, Format(.ldate, "yyyy-MMM-dd HH:mm:ss"))
            End With
        Next
        For Each lData As cLastData In LastDataColl
            If Not LoadedSymExist(lData.Symbol) Then
                With lData
                    WriteLine(f, .Symbol, Format(.LastDataTime, "yyyy-MMM-dd HH:mm:ss"))
                End With
            End If
        Next
        FileClose(f)
        Exit Sub
L0:
        ' f is zero only if the error came before FreeFile, in which case there is no file to
        ' close.
        If f <> 0 Then FileClose(f)
        writeLog("modAntenna.LastDataSave Error, Err No: " & _
                 Err.Number & ", Desc: " & Err.Description)
    End Sub

    ''' <summary>
    ''' Reads the file LastDataSave writes. The first line must parse as a date or nothing is
    ''' loaded, though its value is never compared. LastTradingDate must be set first, since it is
    ''' the cut-off for every record.
    ''' </summary>
    Public Sub LastDataLoad()
        On Error GoTo L0
        Dim f As Short
        Dim d_TmpSvrDate As String
        Dim f_AllowDate As Date
        Dim d_TmpSymbol As String
        Dim d_TmpLastDataTime As String
        Dim tmpldate As Date
        Dim tmpldqty As Integer
        Dim tmplprice As Integer

        f_AllowDate = LastTradingDate

        If Dir(System.Windows.Forms.Application.StartupPath & "\LastData.txt") = "" Then
            Exit Sub
        End If
        f = FreeFile()
        FileOpen(f, System.Windows.Forms.Application.StartupPath & "\LastData.txt", OpenMode.Input)

        'Check if the date data is still valid.
        d_TmpSvrDate = LineInput(f)
        If IsDate(d_TmpSvrDate) Then
            tmpldate = CDate(d_TmpSvrDate)
            Do While Not EOF(f)
                ' Input reads one comma-delimited field and strips the quotes WriteLine added. An
                ' empty symbol ends the load.
                Input(f, d_TmpSymbol)
                If (d_TmpSymbol = Nothing) Then
                    FileClose(f)
                    Exit Sub
                End If
                Input(f, d_TmpLastDataTime)
                If IsDate(d_TmpLastDataTime) Then
                    tmpldate = CDate(d_TmpLastDataTime)
                    ' Only records on or after LastTradingDate are kept. With Friday as the last
                    ' trading day, a Thursday time gives -1 and is skipped, while a Friday time
                    ' gives 0 and is kept.
                    If DateDiff(DateInterval.Day, f_AllowDate, tmpldate) >= 0 Then
                        ' Add it to LastDataColl
                        If Not LastSymExist(d_TmpSymbol) Then
                            ' A symbol already known only has its time updated; a new one starts
                            ' with LoadHisDone False.
                            Dim lastData As New cLastData
                            With lastData
                                .Symbol = d_TmpSymbol
                                .LastDataTime = tmpldate
                                .LoadHisDone = False
                            End With
                            LastDataColl.Add(lastData, d_TmpSymbol)
                            lastData = Nothing
                        Else
                            LastDataColl.Item(d_TmpSymbol).LastDataTime = tmpldate
                        End If

                        ' The same record is mirrored into mRcdCollAll with price and quantity -1
                        ' and ReadyForMetastock False. If the symbol is already there, only its
                        ' ldate is updated.
                        If Not LoadedSymExist(d_TmpSymbol) Then
                            Dim MetaRcd As New cMetaRecord
                            With MetaRcd
                                .symbol = d_TmpSymbol
                                .lprice = -1
                                .ldqty = -1
                                .ldate = tmpldate
                                .MetaOn = True
                                .ReadyForMetastock = False
                            End With
                            mRcdCollAll.Add(MetaRcd, d_TmpSymbol)
                            MetaRcd = Nothing
                        Else
                            mRcdCollAll.Item(d_TmpSymbol).ldate = tmpldate
                        End If
                    End If
                End If
            Loop
        End If
        FileClose(f)
        Exit Sub
L0:
        If f <> 0 Then FileClose(f)
        writeLog("modAntenna.LastDataLoad Error, Err No: " & _
                 Err.Number & ", Desc: " & Err.Description)

    End Sub

    ''' <summary>
    ''' Starts one history thread per symbol, named after the symbol and keyed in ThreadColl by it.
    ''' Add comes before Start, so a symbol that already has a thread raises to the caller and the
    ''' new thread never starts.
    ''' </summary>
    Public Sub startHisThread(ByVal symbol As String)
        'create a doer object
        Dim hisDoer As cWriteHistoryDoer = New cWriteHistoryDoer()
        hisDoer.symbol = symbol
        'create a thread
        Dim hisThread As Thread = New Thread(AddressOf hisDoer.WriteHistory)
        hisThread.Name = symbol
        ThreadColl.Add(hisThread, symbol)
        hisThread.Start()

    End Sub
    ''' <summary>
    ''' Each live thread is aborted and then joined, so this returns only after every history thread
    ''' has ended. The collection is then emptied.
    ''' </summary>
    Public Sub stopAllHisThread()
        For Each t As Thread In ThreadColl
            If t.IsAlive Then
                t.Abort()
                t.Join()
            End If
        Next

        For i As Integer = 1 To ThreadColl.Count
            ThreadColl.Remove(1)
        Next
    End Sub
    ''' <summary>
    ''' A symbol with no thread in ThreadColl raises to the caller. Otherwise a running thread is
    ''' aborted and waited for, and its entry is removed whether or not it was running.
    ''' </summary>
    Public Sub stopHisThread(ByVal symbol As String)
        Dim hisThread As Thread = CType(ThreadColl(symbol), Thread)
        If hisThread.IsAlive Then
            hisThread.Abort()
            hisThread.Join()
        End If
        ThreadColl.Remove(symbol)

    End Sub
    ''' <summary>
    ''' True when mRcdCollAll has the symbol as a key; a missing key gives False.
    ''' </summary>
    Public Function LoadedSymExist(ByVal iSymbol As String) As Boolean
        On Error GoTo L0
        Dim TmpSym As String
        TmpSym = mRcdCollAll.Item(iSymbol).Symbol
        LoadedSymExist = True
        Exit Function
L0:
        LoadedSymExist = False
    End Function

    Public Function LoadIniSetting()
        Dim strTemp As String
        Dim counter As Integer

        ImTop = False
        DisLang = 0
        MetaDelayNo = 3
        If Dir(System.Windows.Forms.Application.StartupPath & "\Display.cfg") = "" Then
            ImTop = False
            DisLang = 0
            MetaDelayNo = 3
            Exit Function
        End If

        Dim f As Short
        f = FreeFile()
        FileOpen(f, System.Windows.Forms.Application.StartupPath & "\Display.cfg", OpenMode.Input)
        counter = 0
        While Not EOF(f)
            strTemp = LineInput(f)
            ' An empty line stops reading, and the values read before it are kept.
            If strTemp = "" Then
                Exit Function
            End If
            Select Case counter
                Case 0
                    ' There is no handler, so a non-numeric line makes CInt raise to the caller.
                    If CInt(strTemp) = 1 Then
                        ImTop = True
                    Else
                        ImTop = False
                    End If
                Case 1
                    DisLang = CInt(strTemp)
                Case 2
                    MetaDelayNo = CInt(strTemp)
            End Select
            counter += 1
        End While
        FileClose(f)
    End Function

    ''' <summary>
    ''' Replaces Display.cfg with the three lines LoadIniSetting reads, in the same order.
    ''' </summary>
    Public Function SaveIniSetting()
        Dim f As Short
        f = FreeFile()
        FileOpen(f, System.Windows.Forms.Application.StartupPath & "\Display.cfg", OpenMode.Output)

        If ImTop Then
            PrintLine(f, "1")
        Else
            PrintLine(f, "0")
        End If

        PrintLine(f, CStr(DisLang))
        PrintLine(f, CStr(MetaDelayNo))
        FileClose(f)

    End Function

    ''' <summary>
    ''' A new service object and cookie container replace the old ones, so later WEBService calls
    ''' send the session cookie from this login. The login reply is not inspected. AntennaWsTimeout
    ''' is cleared once the call returns and stays set if the call throws.
    ''' </summary>
    Public Sub reconnectJALTALIX()
        On Error GoTo L0

        WEBService = New hk.com.galdetec.jaltalix.JALTALIXService()
        CookiesJALTALIX = New System.Net.CookieContainer()

        WEBService.CookieContainer = CookiesJALTALIX

        Dim loginResult As String
        loginResult = WEBService.LoginJALTALIX2(MSRTloginID, JALTALIXPwd, getCompName())
        AntennaWsTimeout = False
        Exit Sub
L0:
        writeLog("modAntenna.reconnectJALTALIX Error, Err No: " & _
                 Err.Number & ", Desc: " & Err.Description)
    End Sub

    ''' <summary>
    ''' Same pattern for webConn, using CookiesRM and sending AntennaVersion; it clears
    ''' FatsWsTimeout.
    ''' </summary>
    Public Sub reconnectRM()
        On Error GoTo L0

        webConn = New FutIntranetProduct.RMService()
        CookiesRM = New System.Net.CookieContainer()

        webConn.CookieContainer = CookiesRM

        webConn.CheckLogin_MetaStock(FATSloginID, TradingAcct, FATSPwd, getCompName(), AntennaVersion)

        FatsWsTimeout = False
        Exit Sub
L0:
        writeLog("modAntenna.reconnectRM Error, Err No: " & _
                 Err.Number & ", Desc: " & Err.Description)
    End Sub


    ''' <summary>
    ''' Same pattern for webConnFF, using CookiesFFRM. It clears the same FatsWsTimeout flag as
    ''' reconnectRM.
    ''' </summary>
    Public Sub reconnectFFRM()
        On Error GoTo L0

        webConnFF = New FFutWebServ.RMService()
        CookiesFFRM = New System.Net.CookieContainer()

        webConnFF.CookieContainer = CookiesFFRM

        webConnFF.CheckLogin(FATSloginID, FATSPwd, getCompName())
        FatsWsTimeout = False

        Exit Sub
L0:
        writeLog("modAntenna.reconnectFFRM Error, Err No: " & _
                 Err.Number & ", Desc: " & Err.Description)
    End Sub

    ''' <summary>
    ''' Increments the counter, then joins the first ten characters of FATSloginID with the first
    ''' ten digits of the counter. ABCDEFGHIJKL with the counter at 41 gives ABCDEFGHIJ42. Keys stay
    ''' distinct only while the counter keeps rising and stays within ten digits.
    ''' </summary>
    Public Function createUniqueKey() As String
        Dim newSymbol As String
        uniqueKeyLargestOrderNumber = uniqueKeyLargestOrderNumber + 1
        newSymbol = Strings.Left(FATSloginID, 10) & Strings.Left(uniqueKeyLargestOrderNumber, 10)
        Return newSymbol
    End Function

    ''' <summary>
    ''' Element 0 of the reply is unused; elements 1 to 4 go to the stock fields and 6 to 9 to the
    ''' futures fields. An empty reply leaves all eight fields as they were. A reply with too few
    ''' elements raises after the earlier fields are already set, and the error is only logged.
    ''' </summary>
    Public Sub LoadTimeTable()
        On Error GoTo L0
        Dim tableStr As String
        Dim sAry() As String

        tableStr = WEBService.GetTimeTable()

        If tableStr = "" Then
            Exit Sub
        End If
        sAry = Split(tableStr, ":~")

        StkHDAS = sAry(1).Trim
        StkHDAE = sAry(2).Trim
        StkHDBS = sAry(3).Trim
        StkHDBE = sAry(4).Trim
        ' skip GEM
        FutHDAS = sAry(6).Trim
        FutHDAE = sAry(7).Trim
        FutHDBS = sAry(8).Trim
        FutHDBE = sAry(9).Trim
        Exit Sub
L0:
        writeLog("modAntenna.LoadTimeTable Error, Err No: " & _
                 Err.Number & ", Desc: " & Err.Description)

    End Sub

    ''' <summary>
    ''' Elements 1 to 12 fill the AM, PM and T1 groups of four in turn, each in the order Start,
    ''' StartRndDn, EndRndUp, End. Element 0 is unused, and the same short-reply rule as
    ''' LoadTimeTable applies.
    ''' </summary>
    Public Sub LoadTimeTable_New()
        On Error GoTo L0
        Dim tableStr As String
        Dim sAry() As String

        tableStr = WEBService.GetTimeTable_New()

        If tableStr = "" Then
            Exit Sub
        End If
        sAry = Split(tableStr, ":~")

        AMStart = sAry(1).Trim
        AMStartRndDn = sAry(2).Trim
        AMEndRndUp = sAry(3).Trim
        AMEnd = sAry(4).Trim
        PMStart = sAry(5).Trim
        PMStartRndDn = sAry(6).Trim
        PMEndRndUp = sAry(7).Trim
        PMEnd = sAry(8).Trim
        T1Start = sAry(9).Trim
        T1StartRndDn = sAry(10).Trim
        T1EndRndUp = sAry(11).Trim
        T1End = sAry(12).Trim
        Exit Sub
L0:
        writeLog("modAntenna.LoadTimeTable Error, Err No: " & _
                 Err.Number & ", Desc: " & Err.Description)

    End Sub

    Public Function checkVersion(ByVal curVersion As String, ByVal newVersion As String) As Boolean
        ' 2.2.0.0
        On Error GoTo L0

        Dim Digits1() As String
        Dim Digits2() As String
        Dim result As Boolean = False

        Digits1 = Split(curVersion, ".")
        Digits2 = Split(newVersion, ".")

        ' main #
        If CInt(Digits1(0)) < CInt(Digits2(0)) Then
            Return True
        ElseIf CInt(Digits1(0)) > CInt(Digits2(0)) Then
            Return False
        End If

        ' major #
        If CInt(Digits1(1)) < CInt(Digits2(1)) Then
            Return True
        ElseIf CInt(Digits1(1)) > CInt(Digits2(1)) Then
            Return False
        End If

        ' minor #
        If CInt(Digits1(2)) < CInt(Digits2(2)) Then
            Return True
        ElseIf CInt(Digits1(2)) > CInt(Digits2(2)) Then
            Return False
        End If

        ' revision #
        If CInt(Digits1(3)) < CInt(Digits2(3)) Then
            Return True
        End If

        Return result

L0:
        ' A part that is missing or not numeric lands here and gives False, unless an earlier part
        ' already decided the answer.
        writeLog("modAntenna.checkVersion Error, Err No: " & _
                 Err.Number & ", Desc: " & Err.Description)
        Return result

    End Function

    ''' <summary>
    ''' True when MatchSymType finds the type number in SymTypeColl; the lookup error means False.
    ''' </summary>
    Public Function CheckTypeExists(ByVal TypeNo As Integer) As Boolean
        Try
            MatchSymType(CStr(TypeNo))
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' The ID text serves as both item and key, so adding an ID twice raises and is only logged.
    ''' </summary>
    Public Sub AddPopUpID(ByVal ID As Integer)
        Try
            Col_PopUpID.Add(CStr(ID), CStr(ID))
        Catch ex As Exception
            writeLog("modAntenna.AddPopUpID Error, Err No: " & Err.Number & ", Desc: " & Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' True when the ID was added with AddPopUpID; a missing key gives False.
    ''' </summary>
    Public Function isPopUpExist(ByVal ID As Integer) As Boolean
        Try
            Dim tmp As String
            tmp = Col_PopUpID.Item(CStr(ID))
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' A separate set from Col_PopUpID, with the same duplicate rule.
    ''' </summary>
    Public Sub AddCCT_PopUpID(ByVal ID As Integer)
        Try
            Col_PopUpID_CCTSent.Add(CStr(ID), CStr(ID))
        Catch ex As Exception
            writeLog("modAntenna.AddCCT_PopUpID Error, Err No: " & Err.Number & ", Desc: " & Err.Description)
        End Try
    End Sub

    Public Function isPopUpExist_CCT(ByVal ID As Integer) As Boolean
        Try
            Dim tmp As String
            tmp = Col_PopUpID_CCTSent.Item(CStr(ID))
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Takes the code between the first [ and the first ] of the name and maps the WDS symbol to
    ''' it, overwriting any earlier entry. The returned name starts two characters after ], skipping
    ''' the bracket and the character after it, so [ABC] Rate gives code ABC and name Rate. On an
    ''' exception it logs and returns Nothing.
    ''' </summary>
    Public Function ForexCreateSymbolMap(ByVal WDSSymbol As String, ByVal Name As String) As String
        Try
            Dim name2 As String = Name
            Dim i, j As Integer
            Dim code As String

            i = name2.IndexOf("[")
            j = name2.IndexOf("]")

            code = name2.Substring(i + 1, j - i - 1)

            ForexWDSSymbolMap(WDSSymbol) = code
            Return name2.Substring(j + 2)
        Catch ex As Exception
            writeLog("ForexCreateSymbolMap: " & ex.Message)
        End Try
    End Function

    Public Function ForexWDSToMS(ByVal WDSSymbol As String) As String
        Try
            ' The Hashtable indexer gives Nothing for an absent key rather than throwing. The
            ' input is therefore returned unchanged only when the lookup itself fails.
            Return ForexWDSSymbolMap(WDSSymbol)
        Catch ex As Exception
            writeLog("ForexWDSToMS: " & ex.Message)
            Return WDSSymbol
        End Try
    End Function

    ''' <summary>
    ''' The topic of a symbol on its feed, the one form that subscribing and unsubscribing share:
    ''' brackets stripped on the pats and foreign-futures feeds, the WDS form on the forex feed, and
    ''' the CCSEHK_FEED prefix for six-digit codes starting with 6 on the stock feed.
    ''' </summary>
    Public Function SymbolTopic(ByVal feed As String, ByVal symbol As String) As String
        ' The stock-feed rule is checked first. For example, 600001 on sFeedName becomes
        ' CCSEHK_FEED followed by 600001, not sFeedName followed by it.
        If feed = sFeedName AndAlso System.Text.RegularExpressions.Regex.IsMatch(symbol, "^6\d{5}$") Then Return CCSEHK_FEED + symbol
        If feed = patsFeedName OrElse feed = ffFeedName Then Return feed + symbol.Replace("[", "").Replace("]", "")
        If feed = XATSFeedName Then Return feed + ForexMSToWDS(symbol)
        Return feed + symbol
    End Function

    ''' <summary>
    ''' The reverse of ForexWDSToMS, done by scanning every key. Hashtable order is not defined, so
    ''' if two WDS symbols map to the same code, either may be returned. With no match the input is
    ''' returned unchanged.
    ''' </summary>
    Public Function ForexMSToWDS(ByVal MSSymbol As String) As String
        Try
            For Each key As String In ForexWDSSymbolMap.Keys
                If (ForexWDSSymbolMap(key) = MSSymbol) Then
                    Return key
                End If
            Next
            Return MSSymbol
        Catch ex As Exception
            writeLog("ForexMSToWDS: " & ex.Message)
            Return MSSymbol
        End Try
    End Function

End Module
