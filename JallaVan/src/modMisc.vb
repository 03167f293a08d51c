' Provides shared helpers for the rest of the program: weekday-rotated log files, a key lookup on
' a Collection, keystroke filters for numeric text boxes, and a table of interface strings in the
' chosen language. Each log file is named after the current weekday, so the same file comes back
' every seven days. NameLogFile and the Reset routines read a date stamp from the file's first
' line and rebuild the file when that stamp is not today's. They should run before the matching
' write routines on a new day. writeLog and writeTradeLog also depend on NameLogFile having set
' LogFile and TradeLogFile. LangSet copies the strings for DisLang into LangStr, so it must be
' called again whenever DisLang changes.
Imports System.IO

Module modMisc

    ''' <summary>
    ''' Selects which branch LangSet copies into LangStr. A value other than 0, 1 or 2 matches no
    ''' Case, so LangStr keeps whatever it already held, which is Nothing if LangSet has never
    ''' filled it.
    ''' </summary>
    Public DisLang As Integer
    ''' <summary>
    ''' Holds 501 message slots read by index. LangSet fills indexes 0 through 204, except 135, in
    ''' every language. Slots above 204 stay Nothing after LangSet.
    ''' </summary>
    Public LangStr(0 To 500) As String
    ' 0 - English
    ' 1 - Traditional Chinese
    ' 2 - Simplified Chinese
    Public monthString() As String = {"Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec"}

    ''' <summary>
    ''' Appends one line to the file named by LogFile, which NameLogFile must have set. The "hh" and
    ''' "tt" format gives a 12-hour clock with an AM/PM marker. For example, desc "timeout" at
    ''' 14:05:09 writes "Error (02:05:09 PM): timeout". There is no error handler, so a bad path or
    ''' a locked file raises to the caller.
    ''' </summary>
    Public Sub writeLog(ByVal desc As String)
        Dim i As Integer
        Dim s As String

        ' FreeFile returns the next file number not in use by the legacy file functions. Taking it
        ' just before FileOpen keeps this handle from clashing with other open numbers. The handle
        ' is released on every call.
        i = FreeFile()
        s = "Error (" & Format(Now, "hh:mm:ss tt") & "): " & desc
        ' OpenMode.Append creates the file if it is missing and writes after the existing lines,
        ' including the date stamp NameLogFile put first.
        FileOpen(i, LogFile, OpenMode.Append)
        PrintLine(i, s)
        FileClose(i)
    End Sub

    ''' <summary>
    ''' Writes to TradeLogFile as account, " : ", time, "~~~", then the description. The "~~~"
    ''' divides the fixed prefix from free text. For example, inAcct "A1" and desc "filled" at
    ''' 14:05:09 give "A1 : 02:05:09~~~filled", because "hh" without "tt" prints a 12-hour value
    ''' with no marker.
    ''' </summary>
    Public Sub writeTradeLog(ByVal inAcct As String, ByVal desc As String)
        Dim i As Integer
        Dim s As String

        i = FreeFile()
        s = inAcct & " : " & Format(Now, "hh:mm:ss") & "~~~" & desc
        FileOpen(i, TradeLogFile, OpenMode.Append)
        PrintLine(i, s)
        FileClose(i)
    End Sub

    ''' <summary>
    ''' Adds a line stamped with the long time string to HisDataLog_&lt;weekday&gt;.log in the
    ''' startup folder. WeekdayName follows the current culture, so on an English system a Monday
    ''' call writes HisDataLog_Monday.log.
    ''' </summary>
    Public Sub writeHisDataLog(ByVal Log As String)
        ' Any failing statement is skipped and execution continues. If the FileStream cannot be
        ' opened, sWriter stays Nothing, the later calls fail too, and the caller never sees an
        ' error.
        On Error Resume Next

        Dim sWriter As StreamWriter
        Log = Date.Now.ToLongTimeString() & " - " & Log

        ' FileMode.Append creates the file when it is absent and positions at its end. Lines
        ' therefore pile up until ResetHisDataLog rebuilds the file on the next matching weekday.
        sWriter = New StreamWriter(New FileStream(Application.StartupPath & "\HisDataLog_" & WeekdayName(Weekday(Date.Today)) & ".log", FileMode.Append))
        sWriter.WriteLine(Log)
        sWriter.Flush()
        sWriter.Close()
    End Sub

    ''' <summary>
    ''' Keeps the weekday file to the current day only. The first line is compared with today's date
    ''' in dd-MM-yyyy form, which has a two-digit day and month and a four-digit year. If they
    ''' differ, the file is replaced by a single stamp line. Because the same weekday file is reused
    ''' a week later, this removes that older week's entries. Any exception is caught and ignored,
    ''' and the file is left as it was.
    ''' </summary>
    Public Sub ResetHisDataLog()
        Dim DateFilePath, DateCheck As String
        Dim dateReader As StreamReader
        Dim dateWriter As StreamWriter

        Try
            DateFilePath = Application.StartupPath & "\HisDataLog_" & WeekdayName(Weekday(Date.Today)) & ".log"
            ' OpenOrCreate lets a first run succeed on a missing file. ReadLine then returns
            ' Nothing, which VB string comparison treats as an empty string. That can never equal
            ' today's stamp, so the stamp gets written.
            dateReader = New StreamReader(New FileStream(DateFilePath, FileMode.OpenOrCreate))
            ' Only the first line is read, because the stamp is always written as the file's first
            ' line.
            DateCheck = dateReader.ReadLine()
            dateReader.Close()

            If DateCheck <> DateTime.Now.ToString("dd-MM-yyyy") Then
                ' FileMode.Create truncates an existing file to zero length, so every earlier log
                ' line is discarded before the new stamp goes in.
                dateWriter = New StreamWriter(New FileStream(DateFilePath, FileMode.Create))
                dateWriter.WriteLine(DateTime.Now.ToString("dd-MM-yyyy"))
                dateWriter.Close()
            End If
        Catch err As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Appends a comma-separated row. The local time becomes the first field, matching the
    ''' "LocalTime" column of the header that ResetRTDataLog writes. Log is expected to carry the
    ''' remaining four fields already joined by commas. Errors are skipped silently, as in
    ''' writeHisDataLog.
    ''' </summary>
    Public Sub writeRTDataLog(ByVal Log As String)
        On Error Resume Next

        Dim sWriter As StreamWriter
        Log = Date.Now.ToLongTimeString() & "," & Log

        ' The .csv extension and the weekday naming keep one data file per weekday, separate from
        ' the .log files.
        sWriter = New StreamWriter(New FileStream(Application.StartupPath & "\RTDataLog_" & WeekdayName(Weekday(Date.Today)) & ".csv", FileMode.Append))
        sWriter.WriteLine(Log)
        sWriter.Flush()
        sWriter.Close()
    End Sub

    ''' <summary>
    ''' Works like ResetHisDataLog for RTDataLog_&lt;weekday&gt;.csv, but writes the column header
    ''' after the stamp. The first line is therefore the date stamp, not the header, and a CSV
    ''' reader has to skip one line before the header. Any exception leaves the file unchanged and
    ''' is ignored.
    ''' </summary>
    Public Sub ResetRTDataLog()
        Dim DateFilePath, DateCheck As String
        Dim dateReader As StreamReader
        Dim dateWriter As StreamWriter

        Try
            DateFilePath = Application.StartupPath & "\RTDataLog_" & WeekdayName(Weekday(Date.Today)) & ".csv"
            ' Same open-or-create read as in ResetHisDataLog. An empty or new file yields Nothing
            ' here and is rebuilt with the stamp and the header.
            dateReader = New StreamReader(New FileStream(DateFilePath, FileMode.OpenOrCreate))
            DateCheck = dateReader.ReadLine()
            dateReader.Close()

            If DateCheck <> DateTime.Now.ToString("dd-MM-yyyy") Then
                dateWriter = New StreamWriter(New FileStream(DateFilePath, FileMode.Create))
                dateWriter.WriteLine(DateTime.Now.ToString("dd-MM-yyyy"))
                ' The column order must match what writeRTDataLog prepends (LocalTime) plus the
                ' four fields its callers pass in. Changing one side without the other misaligns
                ' the columns.
                dateWriter.WriteLine("LocalTime,conID,Key,Fid,Value")
                dateWriter.Close()
            End If
        Catch err As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as writeHisDataLog, but for SendTradeLog_&lt;weekday&gt;.log. It appends "time
    ''' - text" lines and swallows any failure through On Error Resume Next.
    ''' </summary>
    Public Sub writeSendTradeLog(ByVal Log As String)
        On Error Resume Next

        Dim sWriter As StreamWriter
        Log = Date.Now.ToLongTimeString() & " - " & Log

        ' FileMode.Append creates the weekday file if it does not exist. Nothing here checks the
        ' date stamp, so ResetSendTradeLog has to run first on a new day to clear the previous
        ' week.
        sWriter = New StreamWriter(New FileStream(Application.StartupPath & "\SendTradeLog_" & WeekdayName(Weekday(Date.Today)) & ".log", FileMode.Append))
        sWriter.WriteLine(Log)
        sWriter.Flush()
        sWriter.Close()
    End Sub


    ''' <summary>
    ''' Rebuilds SendTradeLog_&lt;weekday&gt;.log with only today's dd-MM-yyyy stamp when the first
    ''' line differs. It uses the same open-or-create read, truncating rewrite and empty Catch as
    ''' ResetHisDataLog.
    ''' </summary>
    Public Sub ResetSendTradeLog()
        Dim DateFilePath, DateCheck As String
        Dim dateReader As StreamReader
        Dim dateWriter As StreamWriter

        Try
            DateFilePath = Application.StartupPath & "\SendTradeLog_" & WeekdayName(Weekday(Date.Today)) & ".log"
            ' A missing file is created empty here. ReadLine returns Nothing, so the stamp is
            ' written below.
            dateReader = New StreamReader(New FileStream(DateFilePath, FileMode.OpenOrCreate))
            DateCheck = dateReader.ReadLine()
            dateReader.Close()

            If DateCheck <> DateTime.Now.ToString("dd-MM-yyyy") Then
                dateWriter = New StreamWriter(New FileStream(DateFilePath, FileMode.Create))
                dateWriter.WriteLine(DateTime.Now.ToString("dd-MM-yyyy"))
                dateWriter.Close()
            End If
        Catch err As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sets LogFile and TradeLogFile to EventLog&lt;day&gt;.txt and TradeLog&lt;day&gt;.txt in the
    ''' startup folder. Format "ddd" gives the culture's short day name, for example EventLogMon.txt
    ''' on an English system. Each file is then made to start with today's stamp in dd-MMM-yyyy
    ''' form, and is cleared if the stamp is from another day. It must run before writeLog or
    ''' writeTradeLog. Otherwise those write to whatever path the variables held before.
    ''' </summary>
    Public Sub NameLogFile()
        Dim i As Integer
        Dim k As Date
        Dim s As String

        ' The short day name means a file is reused every seven days. The stamp check below
        ' decides whether its content belongs to today.
        LogFile = Application.StartupPath & "\EventLog" & Format(Date.Today, "ddd") & ".txt"
        i = FreeFile()

        ' Dir returns the file name when the file exists and an empty string when it does not.
        ' That picks between checking an old file and creating a new one.
        If CStr(Dir(LogFile)) <> "" Then
            'check if old file
            'Open existing file
            FileOpen(i, LogFile, OpenMode.Input)
            ' LineInput reads only the stamp line. On a completely empty file it throws, and
            ' because NameLogFile has no handler, the exception reaches the caller.
            s = LineInput(i)
            ' CDate parses the dd-MMM-yyyy text written below using the current culture. A first
            ' line that is not a date throws here and also propagates.
            k = CDate(s)
            FileClose(i)
            'Is this date today?
            If DateDiff(DateInterval.Day, k, Today) <> 0 Then
                'overwrite old entries
                FileOpen(i, LogFile, OpenMode.Output)
                ' OpenMode.Output on the line above emptied the file, so this stamp becomes its
                ' only line. DateDiff counts calendar days, so a stamp from earlier today gives 0
                ' and the file is kept with its entries.
                PrintLine(i, Format(Today, "dd-MMM-yyyy"))
                FileClose(i)
            End If
        Else
            ' A new file gets the stamp straight away, so the next run's LineInput and CDate find
            ' a date on the first line.
            FileOpen(i, LogFile, OpenMode.Output)
            PrintLine(i, Format(Today, "dd-MMM-yyyy"))
            FileClose(i)
        End If

        ' Repeats the same stamp-and-clear check for the trade log, reusing i, s and k. Each use
        ' of the file number is closed before the next FileOpen.
        TradeLogFile = Application.StartupPath & "\TradeLog" & Format(Date.Today, "ddd") & ".txt"
        i = FreeFile()

        ' Dir again tells whether the day's trade log already exists. If it does, its first line
        ' is checked as a date, as for the event log.
        If CStr(Dir(TradeLogFile)) <> "" Then
            'check if old file
            'Open existing file
            FileOpen(i, TradeLogFile, OpenMode.Input)
            ' Same failure behavior as the event log read: an empty file or a non-date first line
            ' throws to the caller.
            s = LineInput(i)
            k = CDate(s)
            FileClose(i)
            'Is this date today?
            If DateDiff(DateInterval.Day, k, Today) <> 0 Then
                'overwrite old entries
                FileOpen(i, TradeLogFile, OpenMode.Output)
                ' Output mode truncated the trade log, so old trades from the same weekday a week
                ' ago are gone and only today's stamp remains.
                PrintLine(i, Format(Today, "dd-MMM-yyyy"))
                FileClose(i)
            End If
        Else
            ' Creates the trade log with today's stamp when Dir found no file.
            FileOpen(i, TradeLogFile, OpenMode.Output)
            PrintLine(i, Format(Today, "dd-MMM-yyyy"))
            FileClose(i)
        End If

    End Sub

    ' ex. If isObjectContainedInCollection(col, "IBM") Then
    Public Function isObjectContainedInCollection(ByVal col As Collection, ByVal obj As String) As Boolean
        ' Tests for a key rather than a value. Indexing a Collection with a String looks the item
        ' up by its key. An absent key raises an exception, which is turned into False. A Nothing
        ' collection returns False before any lookup.
        Try
            If IsNothing(col) Then
                Return False
            End If
            ' The fetched item is not used. Only the fact that the lookup did not throw matters,
            ' so an item whose value equals obj but that was added without that key still gives
            ' False.
            Dim val As Object = col(obj)
            Return True
        Catch ex As ArgumentException
            ' ArgumentException is what a string-key lookup of an absent key raises on a
            ' Collection, so this is the usual "not found" path.
            Return False
        Catch ex As IndexOutOfRangeException
            ' Any other exception falls to the last Catch. The function then reaches End Function
            ' without a Return and yields Boolean's default, False.
            Return False
        Catch ex As Exception
            'unexpected exception.
            ' since I have only come across the Argument and IndexOutOfRange exceptions when generating this code
            'this function currently ignores all other exceptions. just let me know if another exception arises.
        End Try
    End Function
    ''' <summary>
    ''' Keystroke filter for signed decimal input. It passes the character codes for the digits 0-9
    ''' (48-57), backspace (8), Enter (13), '-' (45) and '.' (46), and maps every other code to 0.
    ''' For example, 65 ('A') gives 0 and 46 ('.') gives 46. It checks single keys only, not where a
    ''' sign or point lands in the text.
    ''' </summary>
    Public Function DigitMDOnly(ByVal tKeyAscii As Short) As Short
        ' VB And and Or evaluate both sides, which is harmless here because every test is a plain
        ' comparison on a number.
        If (tKeyAscii >= 48 And tKeyAscii <= 57) Or tKeyAscii = 8 Or tKeyAscii = 13 Or tKeyAscii = 45 Or tKeyAscii = 46 Then
            DigitMDOnly = tKeyAscii
        Else
            DigitMDOnly = 0
        End If
    End Function

    ''' <summary>
    ''' Stricter version of DigitMDOnly. It drops '-' and '.', so only digits, backspace and Enter
    ''' pass, which allows only whole numbers without a sign. For example, 45 gives 0 and 55 ('7')
    ''' gives 55.
    ''' </summary>
    Public Function PosIntOnly(ByVal tKeyAscii As Short) As Short
        If (tKeyAscii >= 48 And tKeyAscii <= 57) Or tKeyAscii = 8 Or tKeyAscii = 13 Then
            PosIntOnly = tKeyAscii
        Else
            PosIntOnly = 0
        End If
    End Function

    ''' <summary>
    ''' Copies the texts for the current DisLang into LangStr. Every Case assigns the same indexes,
    ''' so switching language overwrites each filled slot and leaves no earlier text behind. Screens
    ''' must re-read LangStr after a call to show the new language.
    ''' </summary>
    Public Sub LangSet()
        ' Case order does not matter. Exactly one branch runs for 0, 1 or 2, and none runs for any
        ' other value.
        Select Case DisLang
            Case 1
                ' Index 0 is the same text in all three branches, so the window title does not
                ' change with the language.
                LangStr(0) = "MetaStock RT Antenna Plus"
                LangStr(1) = "不能連接伺服器 !"
                LangStr(2) = "股票代號"
                LangStr(3) = "最後成交"
                LangStr(4) = "買入"
                LangStr(5) = "賣出"
                LangStr(6) = "我們的客戶主任會盡快與你聯絡! 要繼續嗎 ?"
                LangStr(7) = "電話求助"
                LangStr(8) = "我們的客戶主任會盡快與你聯絡! 要繼續嗎 ! 請侯... !"
                LangStr(9) = "此功能須於登入後才能使用 !"
                LangStr(10) = "股票代號最多使用數?:"
                LangStr(11) = "要求報價出現錯誤 !"
                LangStr(12) = "確定 ?"
                LangStr(13) = "移除代號 "
                LangStr(14) = "釋放代號報價時出現錯誤 !"
                LangStr(15) = " (使用者: "
                LangStr(16) = "與報價伺服器中斷連結 !"
                LangStr(17) = "確定 ?"
                LangStr(18) = "移除所有代號"
                LangStr(19) = "程式"
                LangStr(20) = "伺服器"
                LangStr(21) = "連線"
                LangStr(22) = "中斷連線"
                LangStr(23) = "股票代號"
                LangStr(24) = "重設代號"
                LangStr(25) = "套用設定"
                LangStr(26) = "儲存設定"
                LangStr(27) = "全部移除"
                LangStr(28) = "語言"
                ' Indexes 29 to 31 label the language menu. Every branch keeps each language's own
                ' name, such as "English" even in the Chinese branches, so users can find their
                ' language whatever is currently shown.
                LangStr(29) = "English"
                LangStr(30) = "繁體中文"
                LangStr(31) = "簡体中文"
                LangStr(32) = "轉換密碼"
                LangStr(33) = "退出"
                LangStr(34) = "顯示"
                LangStr(35) = "直向放置"
                LangStr(36) = "橫向放置"
                LangStr(37) = "永遠置於最上層"
                LangStr(38) = "獨立股票代號"
                LangStr(39) = "增加股票代號"
                LangStr(40) = "移除股票代號"
                LangStr(41) = "須要幫助嗎 ? 讓我們致電給你 !"
                LangStr(42) = "轉換密碼"
                LangStr(43) = "登入名稱"
                LangStr(44) = "現用密碼"
                LangStr(45) = "建立新密碼"
                LangStr(46) = "確認新密碼"
                LangStr(47) = "請輸入登入名稱 !"
                LangStr(48) = "請輸入現用密碼 !"
                LangStr(49) = "請輸入新密碼 !"
                LangStr(50) = "請輸入新密碼作確認 !"
                LangStr(51) = "新密碼與確認密碼不同 !"
                LangStr(52) = "新密碼長度必須達4個以上字元 !"
                LangStr(53) = "新密碼長度不能超出15個字元 !"
                LangStr(54) = "新密碼太長 !"
                LangStr(55) = "登入資料不存在 !"
                LangStr(56) = "此登入戶口已被停止使用 !"
                LangStr(57) = "打錯3次密碼, 戶口已被停止使用 !"
                LangStr(58) = "密碼錯誤 !"
                LangStr(59) = "檢查密碼時伺服器出現錯誤 !"
                LangStr(60) = "更改密碼時伺服器出現錯誤 !"
                LangStr(61) = "更改密碼成功 !"
                LangStr(62) = "股票代號"
                LangStr(63) = "尋找"
                LangStr(64) = "確定"
                LangStr(65) = "此股票代號已經選用 !"
                LangStr(66) = "股票代號不存在 !"
                LangStr(67) = "與報價伺服器連接"
                LangStr(68) = "登入戶口"
                LangStr(69) = "密碼"
                LangStr(70) = "登入"
                LangStr(71) = "請輸密碼 !"
                LangStr(72) = "此戶口已經登入 !"
                LangStr(73) = "資料傳送服務已到期 !"
                LangStr(74) = "登入失敗 !"
                LangStr(75) = "重設股票代號最後資料時間"
                LangStr(76) = "最後資料時間"
                LangStr(77) = "重設已選項目"
                LangStr(78) = "尋找代號"
                LangStr(79) = "類別"
                LangStr(80) = "股票代號"
                LangStr(81) = "名稱"
                LangStr(82) = "確定"
                LangStr(83) = "登入系統時出現錯誤 !"
                LangStr(84) = "載入股票代號數目多於最高容許載入數量, 部份代號會被截去 ! 繼續"
                LangStr(85) = "股票代號儲存成功 !"
                LangStr(86) = "找不到股票代號設定檔 !"
                LangStr(87) = "這樣會移除現選/全部的股票代號, 是否確定 ?"
                LangStr(88) = "關於 "
                LangStr(89) = "北風科技 研發"
                LangStr(90) = "Antenna"
                LangStr(91) = "月份編號"
                LangStr(92) = "重設所有股票代號最後資料時間"
                LangStr(93) = "重設所有股票代號"
                LangStr(94) = "月份"
                LangStr(95) = "認購期權"
                LangStr(96) = "認沽期權"
                LangStr(97) = "期貨"
                ' Indexes 98 to 109 run January to December, so month m is LangStr(97 + m). For
                ' example, m = 1 gives index 98 and m = 12 gives 109.
                LangStr(98) = "一月"
                LangStr(99) = "二月"
                LangStr(100) = "三月"
                LangStr(101) = "四月"
                LangStr(102) = "五月"
                LangStr(103) = "六月"
                LangStr(104) = "七月"
                LangStr(105) = "八月"
                LangStr(106) = "九月"
                LangStr(107) = "十月"
                LangStr(108) = "十一月"
                LangStr(109) = "十二月"

                LangStr(110) = "用戶"
                LangStr(111) = "已登出!"
                LangStr(112) = "確定要登出嗎?"
                LangStr(113) = "請確認 MetaStock 已先關閉!"
                LangStr(114) = "沒有可儲存股票代號!"
                LangStr(115) = "股票代號儲存成功!"
                LangStr(116) = "沒有可套用股票代號!"
                LangStr(117) = "歷史數據下載完成!"
                LangStr(118) = "錯誤的日期!"
                LangStr(119) = "前次日期更新成功!"
                LangStr(120) = "更新所有日期"
                LangStr(121) = "Metastock延遲"

                LangStr(122) = "自動交易"
                LangStr(123) = "連接 FATS"
                LangStr(124) = "斷開 FATS"
                LangStr(125) = "號"
                LangStr(126) = "買掛"
                LangStr(127) = "買成"
                LangStr(128) = "沽掛"
                LangStr(129) = "沽成"
                LangStr(130) = "FATS 用戶帳號"
                LangStr(131) = "密碼"
                LangStr(132) = "賬號"
                LangStr(133) = "登入"
                LangStr(134) = "合約"
                ' Index 134 is followed by 136. Slot 135 is never set in any branch, so it keeps
                ' its prior value, normally Nothing.
                LangStr(136) = "數量"
                LangStr(137) = "確定"
                LangStr(138) = "取消"
                LangStr(139) = "買 "
                LangStr(140) = "買在 "
                LangStr(141) = "調整"
                LangStr(142) = "買量"
                LangStr(143) = "最多交易數量"
                LangStr(144) = "最多掛牌數量"
                LangStr(145) = "沽 "
                LangStr(146) = "沽在"
                LangStr(147) = "沽量"
                LangStr(148) = "倒計時確認提示"
                LangStr(149) = "啟用"
                LangStr(150) = "禁用"
                LangStr(151) = "發出"
                LangStr(152) = "不發出"
                LangStr(153) = "下盤指示于"
                LangStr(154) = "秒後"
                ' Indexes 155 and 156 are built to sit around another value, since 155 ends with a
                ' space and 156 starts with one. The result reads as one sentence with the
                ' inserted text in the middle.
                LangStr(155) = "合約 "
                LangStr(156) = " 正在讀取歷史紀錄,不建議現在使用自動交易!"
                LangStr(157) = "買"
                LangStr(158) = "沽"
                LangStr(159) = "重設"
                LangStr(160) = "交易"
                LangStr(161) = "交易設定"
                LangStr(162) = "自動交易已停止"
                ' Indexes 163 and 164 end with a space, so text appended directly after them stays
                ' separated.
                LangStr(163) = "確定開啟自動交易 "
                LangStr(164) = "確定關閉自動交易 "
                LangStr(165) = "請輸入FATS登入ID!"
                LangStr(166) = "請輸入FATS密碼!"
                LangStr(167) = "請輸入FATS賬號!"
                LangStr(168) = "交易連接未能成功!"
                LangStr(169) = "交易帳號不存在!"
                LangStr(170) = "用戶已經登入!"
                LangStr(171) = "請于FATS開啟自動交易功能!"
                LangStr(172) = "登入錯誤!"
                LangStr(173) = "網絡連接超時!"
                ' Index 174 ends with ": " so an error number can be appended right after it.
                LangStr(174) = "MSDK 服務器錯誤, 錯誤編號: "
                LangStr(175) = "Antenna正在運行!"
                LangStr(176) = "登入失敗!"
                LangStr(177) = "密碼錯三次!"
                LangStr(178) = "有新版!請于Cyberquote下載!"
                LangStr(179) = "請予自動交易前通過雙擊合約對其進行設置!"
                LangStr(180) = "倉底"
                LangStr(181) = "買倉限制  +/-"
                LangStr(182) = "輸入不正確!請重新輸入!"
                LangStr(183) = "重整交易"
                LangStr(184) = "交易重整完畢!"
                LangStr(185) = "播放聲音"

                LangStr(186) = "漲價點數"
                LangStr(187) = "此欄位是整數"
                LangStr(188) = "數字格式錯誤"
                LangStr(189) = "如此欄位大於十，建議你更改左邊的欄位，以確保交易順利進行，例如︰25，按'確定'自動更加，或按取消繼續"
                LangStr(190) = "衝突提示"
                LangStr(191) = " 應少過或等於最多掛牌數量，按 '確定' 去調教或 '取消' 自己更改"
                LangStr(192) = "最多掛牌數量提示"
                LangStr(193) = "確定落盤"
                LangStr(194) = "伺服器:"
                LangStr(195) = "報價連線:"
                LangStr(196) = "交易連線:"
                LangStr(197) = "已連線"
                LangStr(198) = "未連線"

                LangStr(199) = "24 小時循環報價"
                LangStr(200) = "AutoTrade 虛擬落盤平台"


                LangStr(201) = "保安編碼必須是六個數字"
                LangStr(202) = "請登入期貨易FATS綁定PHK Key!"
                LangStr(203) = "保安編碼"
                LangStr(204) = "保安編碼錯誤"

            ' Same index layout as Case 1, with each entry in simplified characters. A new message
            ' has to be added to all three branches at the same index.
            Case 2
                LangStr(0) = "MetaStock RT Antenna Plus"
                LangStr(1) = "不能连接伺服器 !"
                LangStr(2) = "股票代号"
                LangStr(3) = "最后成交"
                LangStr(4) = "买入"
                LangStr(5) = "卖出"
                LangStr(6) = "我们的客户主任会尽快与你联络! 要继续吗 ?"
                LangStr(7) = "电话求助"
                LangStr(8) = "我们的客户主任会尽快与你联络! 要继续吗 ! 请侯... !"
                LangStr(9) = "此功能须于登入后才能使用 !"
                LangStr(10) = "股票代号最多使用数?:"
                LangStr(11) = "要求报价出现错误 !"
                LangStr(12) = "确定 ?"
                LangStr(13) = "移除代号 "
                LangStr(14) = "释放代号报价时出现错误 !"
                LangStr(15) = " (使用者: "
                LangStr(16) = "与报价伺服器中断连结 !"
                LangStr(17) = "确定 ?"
                LangStr(18) = "移除所有代号"
                LangStr(19) = "程式"
                LangStr(20) = "伺服器"
                LangStr(21) = "连线"
                LangStr(22) = "中断连线"
                LangStr(23) = "股票代号"
                LangStr(24) = "重设代号"
                LangStr(25) = "套用设定"
                LangStr(26) = "储存设定"
                LangStr(27) = "全部移除"
                LangStr(28) = "语言"
                LangStr(29) = "English"
                LangStr(30) = "繁体中文"
                LangStr(31) = "简体中文"
                LangStr(32) = "转换密码"
                LangStr(33) = "退出"
                LangStr(34) = "显示"
                LangStr(35) = "直向放置"
                LangStr(36) = "横向放置"
                LangStr(37) = "永远置于最上层"
                LangStr(38) = "独立股票代号"
                LangStr(39) = "增加股票代号"
                LangStr(40) = "移除股票代号"
                LangStr(41) = "须要帮助吗 ? 让我们致电给你 !"
                LangStr(42) = "转换密码"
                LangStr(43) = "登入名称"
                LangStr(44) = "现用密码"
                LangStr(45) = "建立新密码"
                LangStr(46) = "确认新密码"
                LangStr(47) = "请输入登入名称 !"
                LangStr(48) = "请输入现用密码 !"
                LangStr(49) = "请输入新密码 !"
                LangStr(50) = "请输入新密码作确认 !"
                LangStr(51) = "新密码与确认密码不同 !"
                LangStr(52) = "新密码长度必须达4个以上字元 !"
                LangStr(53) = "新密码长度不能超出15个字元 !"
                LangStr(54) = "新密码太长 !"
                LangStr(55) = "登入资料不存在 !"
                LangStr(56) = "此登入户口已被停止使用 !"
                LangStr(57) = "打错3次密码, 户口已被停止使用 !"
                LangStr(58) = "密码错误 !"
                LangStr(59) = "检查密码时伺服器出现错误 !"
                LangStr(60) = "更改密码时伺服器出现错误 !"
                LangStr(61) = "更改密码成功 !"
                LangStr(62) = "股票代号"
                LangStr(63) = "寻找"
                LangStr(64) = "确定"
                LangStr(65) = "此股票代号已经选用 !"
                LangStr(66) = "股票代号不存在 !"
                LangStr(67) = "与报价伺服器连接"
                LangStr(68) = "登入户口"
                LangStr(69) = "密码"
                LangStr(70) = "登入"
                LangStr(71) = "请输密码 !"
                LangStr(72) = "此户口已经登入 !"
                LangStr(73) = "资料传送服务已到期 !"
                LangStr(74) = "登入失败 !"
                LangStr(75) = "重设股票代号最后资料时间"
                LangStr(76) = "最后资料时间"
                LangStr(77) = "重设已选项目"
                LangStr(78) = "寻找代号"
                LangStr(79) = "类别"
                LangStr(80) = "股票代号"
                LangStr(81) = "名称"
                LangStr(82) = "确定"
                LangStr(83) = "登入系统时出现错误 !"
                LangStr(84) = "载入股票代号数目多于最高容许载入数量, 部份代号会被截去 ! 继续"
                LangStr(85) = "股票代号储存成功 !"
                LangStr(86) = "找不到股票代号设定档 !"
                LangStr(87) = "这样会移除现选/全部的股票代号, 是否确定 ?"
                LangStr(88) = "关于 "
                LangStr(89) = "北风科技 研发"
                LangStr(90) = "Antenna"
                LangStr(91) = "月份编号"
                LangStr(92) = "重设所有股票代号最后资料时间"
                LangStr(93) = "重设所有股票代号"
                LangStr(94) = "月份"
                LangStr(95) = "认购期权"
                LangStr(96) = "认沽期权"
                LangStr(97) = "期货"
                LangStr(98) = "一月"
                LangStr(99) = "二月"
                LangStr(100) = "三月"
                LangStr(101) = "四月"
                LangStr(102) = "五月"
                LangStr(103) = "六月"
                LangStr(104) = "七月"
                LangStr(105) = "八月"
                LangStr(106) = "九月"
                LangStr(107) = "十月"
                LangStr(108) = "十一月"
                LangStr(109) = "十二月"

                LangStr(110) = "用户"
                LangStr(111) = "已登出!"
                LangStr(112) = "确定要登出吗?"
                LangStr(113) = "请确认 MetaStock 已先关闭!"
                LangStr(114) = "没有可储存股票代号!"
                LangStr(115) = "股票代号储存成功!"
                LangStr(116) = "没有可套用股票代号!"
                LangStr(117) = "历史数据下载完成!"
                LangStr(118) = "错误的日期!"
                LangStr(119) = "前次日期更新成功!"
                LangStr(120) = "更新所有日期"
                LangStr(121) = "Metastock延迟"

                LangStr(122) = "自动交易"
                LangStr(123) = "连接 FATS"
                LangStr(124) = "断开 FATS"
                LangStr(125) = "号"
                LangStr(126) = "买挂"
                LangStr(127) = "买成"
                LangStr(128) = "沽挂"
                LangStr(129) = "沽成"
                LangStr(130) = "FATS 用户帐号"
                LangStr(131) = "密码"
                LangStr(132) = "账号"
                LangStr(133) = "登入"
                LangStr(134) = "合约"
                LangStr(136) = "数量"
                LangStr(137) = "确定"
                LangStr(138) = "取消"
                LangStr(139) = "买 "
                LangStr(140) = "买在 "
                LangStr(141) = "调整"
                LangStr(142) = "买量"
                LangStr(143) = "最多交易数量"
                LangStr(144) = "最多挂牌数量"
                LangStr(145) = "沽 "
                LangStr(146) = "沽在"
                LangStr(147) = "沽量"
                LangStr(148) = "倒计时确认提示"
                LangStr(149) = "启用"
                LangStr(150) = "禁用"
                LangStr(151) = "发出"
                LangStr(152) = "不发出"
                LangStr(153) = "下盘指示于"
                LangStr(154) = "秒后"
                LangStr(155) = "合约 "
                LangStr(156) = " 正在读取历史纪录,不建议现在使用自动交易!"
                LangStr(157) = "买"
                LangStr(158) = "沽"
                LangStr(159) = "重设"
                LangStr(160) = "交易"
                LangStr(161) = "交易设定"
                LangStr(162) = "自动交易已停止"
                LangStr(163) = "确定开启自动交易 "
                LangStr(164) = "确定关闭自动交易 "
                LangStr(165) = "请输入FATS登入ID!"
                LangStr(166) = "请输入FATS密码!"
                LangStr(167) = "请输入FATS账号!"
                LangStr(168) = "交易连接未能成功!"
                LangStr(169) = "交易帐号不存在!"
                LangStr(170) = "用户已经登入!"
                LangStr(171) = "请于FATS开启自动交易功能!"
                LangStr(172) = "登入错误!"
                LangStr(173) = "网络连接超时!"
                LangStr(174) = "MSDK 服务器错误, 错误编号: "
                LangStr(175) = "Antenna正在运行!"
                LangStr(176) = "登入失败!"
                LangStr(177) = "密码错三次!"
                LangStr(178) = "有新版!请于Cyberquote下载!"
                LangStr(179) = "请予自动交易前通过双击合约对其进行设置!"
                LangStr(180) = "仓底"
                LangStr(181) = "买仓限制  +/-"
                LangStr(182) = "输入不正确!请重新输入!"
                LangStr(183) = "重整交易"
                LangStr(184) = "交易重整完毕!"
                LangStr(185) = "播放声音"

                LangStr(186) = "涨价点数"
                LangStr(187) = "此栏位是整数"
                LangStr(188) = "数字格式错误"
                LangStr(189) = "如此栏位大于十，建议你更改左边的栏位，以确保交易顺利进行，例如∶25，按'确定'自动更加，或按取消继续"
                LangStr(190) = "冲突提示"
                LangStr(191) = " 应少过或等于最多挂牌数量提示，按'确定'去调教或'取消'自己更改"
                LangStr(192) = "最多挂牌数量提示"
                LangStr(193) = "确定落盘"
                LangStr(194) = "伺服器:"
                LangStr(195) = "报价连线:"
                LangStr(196) = "交易连线:"
                LangStr(197) = "已连线"
                LangStr(198) = "未连线"

                LangStr(199) = "24 小时循环报价"
                LangStr(200) = "AutoTrade 虚拟落盘平台"


                LangStr(201) = "保安编码必须是六个数字"
                LangStr(202) = "请登入期货易FATS绑定PHK Key!"
                LangStr(203) = "保安编码"
                LangStr(204) = "保安编码错误"

            ' English branch, using the same indexes as the other cases. A text whose meaning
            ' differs between branches at the same index would show different messages per
            ' language, so new entries must line up.
            Case 0
                LangStr(0) = "MetaStock RT Antenna Plus"
                LangStr(1) = "Unable to Connect Server !"
                LangStr(2) = "Symbol"
                LangStr(3) = "Last"
                LangStr(4) = "Bid"
                LangStr(5) = "Ask"
                LangStr(6) = "Our Customer Service Officer will call you immediately ! Continue ?"
                LangStr(7) = "Telephone Help"
                LangStr(8) = "Our Customer Service Officer will call you immediately ! Please wait !"
                LangStr(9) = "Please login the system before using Telephone Help !"
                ' Ends with a space so a number can follow it directly.
                LangStr(10) = "Maximum number of symbols allowed is "
                LangStr(11) = "Error occurred when requesting symbol price"
                LangStr(12) = "Are you sure ?"
                LangStr(13) = "Remove symbol "
                LangStr(14) = "Error occurred while releasing symbol price"
                LangStr(15) = " (User: "
                LangStr(16) = "Disconnect Price Server"
                LangStr(17) = "Are you sure ?"
                LangStr(18) = "Remove all symbols"
                LangStr(19) = "Program"
                LangStr(20) = "Server"
                LangStr(21) = "Connect"
                LangStr(22) = "Disconnect"
                LangStr(23) = "Symbols"
                LangStr(24) = "Reset Symbol"
                LangStr(25) = "Load Settings"
                LangStr(26) = "Save Settings"
                LangStr(27) = "Remove All"
                LangStr(28) = "Language"
                LangStr(29) = "English"
                LangStr(30) = "繁體中文"
                LangStr(31) = "簡体中文"
                LangStr(32) = "Change Password"
                LangStr(33) = "Exit"
                LangStr(34) = "Display"
                LangStr(35) = "Vertical"
                LangStr(36) = "Horizontal"
                LangStr(37) = "Always On Top"
                LangStr(38) = "Individual Symbol"
                LangStr(39) = "Add Symbol"
                LangStr(40) = "Delete Symbol"
                LangStr(41) = "Need help ? Let us call you !"
                LangStr(42) = "Change Password"
                LangStr(43) = "Login Name"
                LangStr(44) = "Original Password"
                LangStr(45) = "New Password"
                LangStr(46) = "Confirm Password"
                LangStr(47) = "Please input Login Name !"
                LangStr(48) = "Please input Original Password !"
                LangStr(49) = "Please input New Password !"
                LangStr(50) = "Please input Confirm Password !"
                LangStr(51) = "New Password and Confirm Password do not match !"
                LangStr(52) = "New Password length must have 4 or more characters !"
                LangStr(53) = "New Password length cannot exceeds 15 characters !"
                LangStr(54) = "New password too long !"
                LangStr(55) = "Account does not exist !"
                LangStr(56) = "Account suspended !"
                LangStr(57) = "Wrong password input for 3 times, account suspended !"
                LangStr(58) = "Wrong password !"
                LangStr(59) = "An server error occurred while changing password !"
                LangStr(60) = "An error occurred while changing password !"
                LangStr(61) = "Password changed successfully !"
                LangStr(62) = "Symbol"
                LangStr(63) = "Search"
                LangStr(64) = "Confirm"
                LangStr(65) = "This symbol is already requested !"
                LangStr(66) = "Symbol not exist !"
                LangStr(67) = "Connect Price Server"
                LangStr(68) = "Login Account"
                LangStr(69) = "Password"
                LangStr(70) = "LOGIN"
                LangStr(71) = "Please input password !"
                LangStr(72) = "This account is already logged on !"
                LangStr(73) = "Data feed subscription expired !"
                LangStr(74) = "Login failed !"
                LangStr(75) = "Reset Symbol Last Data Time"
                LangStr(76) = "Last Data Time"
                LangStr(77) = "Reset Selected"
                LangStr(78) = "Search Symbol"
                LangStr(79) = "Type"
                LangStr(80) = "Symbol"
                LangStr(81) = "Name"
                LangStr(82) = "Confirm"
                LangStr(83) = "An error occurred while trying to login the system !"
                LangStr(84) = "Numbers of symbol loaded greater Maximum number of symbols allowed, and will be truncated ! Continue ?"
                LangStr(85) = "Symbol setting saved successfully !"
                LangStr(86) = "Symbol Setting file not found !"
                LangStr(87) = "This will remove the current symbol(s). Are you sure ?"
                LangStr(88) = "About "
                LangStr(89) = "Developed by Cyrirel Securities (HK) Ltd."
                LangStr(90) = "Antenna"
                LangStr(91) = "Month Code"
                LangStr(92) = "Reset All Symbols Last Data Time"
                LangStr(93) = "Reset All Symbols"
                LangStr(94) = "MONTH"
                LangStr(95) = "CALL"
                LangStr(96) = "PUT"
                LangStr(97) = "FUTURES"
                ' Unlike the fixed monthString array, these month abbreviations are replaced by
                ' the Chinese names when DisLang is 1 or 2.
                LangStr(98) = "Jan"
                LangStr(99) = "Feb"
                LangStr(100) = "Mar"
                LangStr(101) = "Apr"
                LangStr(102) = "May"
                LangStr(103) = "Jun"
                LangStr(104) = "Jul"
                LangStr(105) = "Aug"
                LangStr(106) = "Sep"
                LangStr(107) = "Oct"
                LangStr(108) = "Nov"
                LangStr(109) = "Dec"

                LangStr(110) = "User"
                LangStr(111) = "logout!"
                LangStr(112) = "Are you sure to logout?"
                LangStr(113) = "Make sure MetaStock shut down first!"
                LangStr(114) = "No symbol to be saved!"
                LangStr(115) = "Symbols successfully saved!"
                LangStr(116) = "No symbol loaded!"
                LangStr(117) = "Finish downloading history!"
                LangStr(118) = "Not valid date!"
                LangStr(119) = "Lastdate updated!"
                LangStr(120) = "Update All"
                LangStr(121) = "Metastock Delay"

                LangStr(122) = "AutoTrade"
                LangStr(123) = "Connect FATS"
                LangStr(124) = "Disconnect FATS"
                LangStr(125) = "S"
                LangStr(126) = "OutB"
                LangStr(127) = "DoneB"
                LangStr(128) = "OutA"
                LangStr(129) = "DoneA"
                LangStr(130) = "FATS ID"
                LangStr(131) = "Password"
                LangStr(132) = "Account"
                LangStr(133) = "Login"
                LangStr(134) = "Contract"
                LangStr(136) = "Quantity"
                LangStr(137) = "OK"
                LangStr(138) = "Cancel"
                LangStr(139) = "Bid "
                LangStr(140) = "Buy At"
                LangStr(141) = "Adj."
                LangStr(142) = "BQ"
                LangStr(143) = "Maximum Trade Amount"
                LangStr(144) = "Maximum Outstanding Amount"
                LangStr(145) = "Ask "
                LangStr(146) = "Ask At"
                LangStr(147) = "AQ"
                LangStr(148) = "Countdown Confirmation Ticket"
                LangStr(149) = "Enable"
                LangStr(150) = "Disable"
                LangStr(151) = "Place"
                LangStr(152) = "Unplace"
                LangStr(153) = "Order After"
                LangStr(154) = "Seconds"
                ' Together with index 156, this reads as one sentence once a contract name is
                ' placed between them.
                LangStr(155) = "Download histroy of "
                LangStr(156) = " is undergoing. Autotrading is currently not recommended!"
                LangStr(157) = "Bid"
                LangStr(158) = "Ask"
                LangStr(159) = "Reset"
                LangStr(160) = "Trade"
                LangStr(161) = "Trading Settings"
                LangStr(162) = "Trading activity stopped!"
                LangStr(163) = "Are you sure to start auto-trading of "
                LangStr(164) = "Are you sure to stop auto-trading of "
                LangStr(165) = "Please input FATS login account!"
                LangStr(166) = "Please input FATS password!"
                LangStr(167) = "Please input FATS trading account!"
                LangStr(168) = "Order Notification Feeder not available!"
                LangStr(169) = "Trading account not exist!"
                LangStr(170) = "User already login!"
                LangStr(171) = "Please enable AutoTrade in FATS!"
                LangStr(172) = "Login error!"
                LangStr(173) = "Web service time-out!"
                LangStr(174) = "MSDK Server error, Err No.: "
                LangStr(175) = "Antenna already running!"
                LangStr(176) = "Login failed!"
                LangStr(177) = "Password wrongcount >3!"
                LangStr(178) = "There is a new version on Cyberquote! Please update!"
                LangStr(179) = "Remember to setup each contract before auto-trading by double-clicking the row of the contract!"
                LangStr(180) = "Position"
                LangStr(181) = "Limitation  +/-"
                LangStr(182) = "Invalid input! Please setup again!"
                LangStr(183) = "Recover Orders"
                LangStr(184) = "Orders recovered!"
                LangStr(185) = "Play Sound"

                LangStr(186) = "Markup"
                LangStr(187) = "This field must be number"
                LangStr(188) = "Error in Number format"
                ' Shares its index with the Chinese prompts, which suggest the same value of 25.
                ' Any change to the suggested number should be made in all three branches.
                LangStr(189) = "If this field is greater than 10, you are adviced to adjust the 'Adj.' field on the next, to ensure you can buy/ask the contract, e.g. Adj. = 25. Press OK to adjust or Cancel"
                LangStr(190) = "Warning for conflict parameter"
                LangStr(191) = " should be less or equal than Maximum Outstanding Amount, Click OK to adjust or Cancel to adjust the field by yourself"
                LangStr(192) = "Warning for Checking with maximum outstanding amount"
                LangStr(193) = "Press OK to input order"
                LangStr(194) = "Web Server:"
                LangStr(195) = "Price Feed:"
                LangStr(196) = "Order Notification:"
                LangStr(197) = "Connected"
                LangStr(198) = "Disconnected"

                LangStr(199) = "24 Hour Looping Price"
                LangStr(200) = "AutoTrade Virtual Platform"


                ' Indexes 201 to 204 are the last ones filled by every branch, so LangStr(205) and
                ' above remain Nothing after LangSet.
                LangStr(201) = "Security code must be 6 digit number"
                LangStr(202) = "Please login with FATS to bind PELTANO Key!"
                LangStr(203) = "Security Code"
                LangStr(204) = "Invalid security code"
        End Select
    End Sub
End Module
