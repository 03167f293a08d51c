' Holds one contract's market data in public fields and keeps the loaded contract lists in shared
' state. initTradeContract parses the contract text from webConn into tradeContractsColl and fills
' futuresMonth, futuresType and searchableType. initExpiredDate parses trading dates into
' todayDate, the lunch boundaries and lastTradingDateColl. getContractTradeType and
' findExpiredDate read those collections, so their results depend on the loaders having run. The
' month-letter helpers convert between codes and indexes for sortFuturesCode and the expiry
' lookup, while active contracts are tracked separately through addContract, delContract and
' getActiveContract.
Partial Public Class cContractInformation

    Public Const CONTRACT_TYPE_LOCAL_FUTURES As Integer = 1
    Public Const CONTRACT_TYPE_LOCAL_INDEX As Integer = 2
    Public Const CONTRACT_TYPE_LOCAL_STOCK_FUTURES As Integer = 3
    Public Const CONTRACT_TYPE_FOREIGN_FUTURES As Integer = 10
    Public Const CONTRACT_TYPE_OTHERS As Integer = 99
    Public Const CAL_HSI As String = "HSI"
    Public Const CAL_HHI As String = "HHI"
    Public Const HSI_INDEX As String = "HSI_INDEX"
    Public Const HHI_INDEX As String = "HHI_INDEX"
    Public Const constAOValue As Integer = 99999

    ' Contract Basic Info.
    Public contractFeed As String
    Public contractName As String
    ''' <summary>
    ''' Holds one of the CONTRACT_TYPE_ constants; the constructor derives it from the name, and
    ''' initTradeContract then overwrites it for each contract it loads.
    ''' </summary>
    Public contractType As Integer
    Public contractMarket As String
    Public contractNameWithoutMarket As String
    Public contractFullName As String
    Public contractMonth As Integer
    Public contractYear As Integer
    Public contractTime As String
    Public contractIndexStatus As String
    Public contractMonitorCount As Integer

    ' Contract Real-time Info.
    Public contractOpen As Double
    Public contractLast As Double
    Public contractClose As Double
    Public contractHigh As Double
    Public contractLow As Double
    Public contractWeight As Double
    Public contractPrevClose As Double
    Public contractChange As Double
    Public contractVolume As Integer
    Public contractTurnover As Integer
    Public contractIsPaused As Boolean

    Public contractB_P_1 As Double
    Public contractB_P_2 As Double
    Public contractB_P_3 As Double
    Public contractB_P_4 As Double
    Public contractB_P_5 As Double

    Public contractA_P_1 As Double
    Public contractA_P_2 As Double
    Public contractA_P_3 As Double
    Public contractA_P_4 As Double
    Public contractA_P_5 As Double

    Public contractB_Q_1 As Double
    Public contractB_Q_2 As Double
    Public contractB_Q_3 As Double
    Public contractB_Q_4 As Double
    Public contractB_Q_5 As Double

    Public contractA_Q_1 As Double
    Public contractA_Q_2 As Double
    Public contractA_Q_3 As Double
    Public contractA_Q_4 As Double
    Public contractA_Q_5 As Double

    ' Static Info. 
    Public Shared activeContractsColl As Collection
    ''' <summary>
    ''' Keyed by contract name and rebuilt from scratch on each initTradeContract call;
    ''' getTradeContract and getContractTradeType read it.
    ''' </summary>
    Public Shared tradeContractsColl As Collection
    Public Shared tradeContractsFF As Collection
    ''' <summary>
    ''' Compared with "T" in initTradeContract alongside the server flag; either one being "T" lets
    ''' names containing "/" through.
    ''' </summary>
    Public Shared RollOrder_text As String
    Public Shared futuresType As Collection
    ''' <summary>
    ''' Two-character codes, each stored with itself as its key, put into date order by
    ''' sortFuturesCode.
    ''' </summary>
    Public Shared futuresMonth As Collection
    Public Shared optionMonth As Collection
    Public Shared searchableType As Collection
    ''' <summary>
    ''' cExpDate entries keyed by the year text followed by a two-digit month, read by
    ''' findExpiredDate.
    ''' </summary>
    Public Shared lastTradingDateColl As Collection
    Public Shared HSIPreviousClose As Double = 0
    Public Shared HHIPreviousClose As Double = 0
    Public Shared fgBidAndAskCurrentContract As String = ""
    Public Shared fgPriceCurrentContract As String = ""
    Public Shared fgOpt_PriceCurrentContract As String = ""
    Public delta As Double

    ' Public function(s)
    Public Sub New(ByRef name As String)
        MyBase.New()
        contractName = name
        contractIsPaused = False
        ' Only the two bare index names get the index feed; every other name, including futures
        ' names that begin with HSI or HHI, gets the other feed.
        If (name = CAL_HSI) OrElse (name = CAL_HHI) Then
            contractFeed = "indexFeeder"
        Else
            contractFeed = "HKFEFeed"
        End If
        ' getContractTradeType may look the name up in tradeContractsColl, so a contract built
        ' before initTradeContract has filled it can get CONTRACT_TYPE_OTHERS instead of stock
        ' futures.
        contractType = getContractTradeType(name)
    End Sub

    ''' <summary>
    ''' The upper-cased contract text splits on "~:~" into triples of name, previous close and
    ''' delta. Any exception outside the per-add Try reaches the outer empty Catch, which ends the
    ''' load and keeps whatever the collections already hold.
    ''' </summary>
    Public Shared Sub initTradeContract()
        Try
            tradeContractsColl = New Collection

            futuresType = New Collection

            optionMonth = New Collection
            futuresMonth = New Collection
            searchableType = New Collection

            Dim addHSI, addHHI, addMHI, addMCH, bSearchableHSI, bSearchableHHI, bSearchableMHI, bSearchableMCH As Boolean
            addHSI = False
            addHHI = False
            addMHI = False
            addMCH = False
            bSearchableHSI = False
            bSearchableHHI = False
            bSearchableMHI = False
            bSearchableMCH = False
            Dim s As String = webConn.GetContracts
            Dim RollOrder As String = webConn.AllowRollOrder

            s = UCase(s)

            Dim arr() As String
            arr = Split(s, "~:~")

            Dim i As Long
            Dim c As cContractInformation
            Dim temp As Long


            ' For two records the split gives six fields, so UBound is 5 and (5 - 2) / 3 = 1. With
            ' a trailing separator UBound is 6 and 4 / 3 rounds to 1 on the Long assignment.
            ' Either way the loop visits i = 0 and 1.
            temp = (UBound(arr) - 2) / 3

            For i = 0 To temp
                ' A record is skipped only when neither flag is "T" and the name contains "/"
                ' after its first character; every other record is loaded.
                If (Not (Not (RollOrder = "T") And Not (RollOrder_text = "T") And InStr(arr(3 * i), "/", CompareMethod.Text) > 1)) Then

                    c = New cContractInformation(arr(3 * i))
                    With c
                        .contractName = arr(3 * i)
                        ' The text fields convert implicitly to Double, so non-numeric text throws
                        ' here and ends the whole load through the outer Catch.
                        .contractPrevClose = arr(3 * i + 1)
                        .delta = arr(3 * i + 2)
                        ' For short names the last two characters, a month letter and a year
                        ' digit, go into futuresMonth once, so "HSIF5" adds "F5". The containment
                        ' check avoids the duplicate-key exception that Add would raise.
                        If (Len(arr(3 * i)) <= 5) Then
                            If (Not isObjectContainedInCollection(futuresMonth, Right(arr(3 * i), 2))) Then
                                futuresMonth.Add(Right(arr(3 * i), 2), Right(arr(3 * i), 2))
                            End If
                            If (arr(3 * i).Substring(0, 3) = CAL_HSI) Then
                                addHSI = True
                            ElseIf (arr(3 * i).Substring(0, 3) = CAL_HHI) Then
                                addHHI = True
                            ElseIf (arr(3 * i).Substring(0, 3) = "MHI") Then
                                addMHI = True
                            ElseIf (arr(3 * i).Substring(0, 3) = "MCH") Then
                                addMCH = True
                            End If
                        End If
                        ' These flags are set for names of any length, so a longer name with one
                        ' of the four prefixes makes its product searchable without adding it to
                        ' futuresType.
                        If (arr(3 * i).Substring(0, 3) = CAL_HSI) Then
                            bSearchableHSI = True
                        ElseIf (arr(3 * i).Substring(0, 3) = CAL_HHI) Then
                            bSearchableHHI = True
                        ElseIf (arr(3 * i).Substring(0, 3) = "MHI") Then
                            bSearchableMHI = True
                        ElseIf (arr(3 * i).Substring(0, 3) = "MCH") Then
                            bSearchableMCH = True
                        End If
                        ' Replaces the type the constructor derived. The four prefixes mean local
                        ' futures, and every other loaded name is stock futures.
                        If (c.contractName.Substring(0, 3) = CAL_HSI) OrElse (c.contractName.Substring(0, 3) = "MHI") OrElse (c.contractName.Substring(0, 3) = CAL_HHI) OrElse (c.contractName.Substring(0, 3) = "MCH") Then
                            .contractType = cContractInformation.CONTRACT_TYPE_LOCAL_FUTURES
                        Else
                            .contractType = cContractInformation.CONTRACT_TYPE_LOCAL_STOCK_FUTURES
                        End If
                    End With

                    ' A repeated name makes Add throw ArgumentException, which is swallowed, so
                    ' the first record with that name is the one kept.
                    Try
                        tradeContractsColl.Add(c, c.contractName)
                    Catch ex As Exception

                    End Try
                End If
            Next i

            ' Products enter futuresType and searchableType in the fixed order HSI, MHI, HHI, MCH,
            ' whatever order the records came in.
            If addHSI Then
                futuresType.Add(CAL_HSI)
            End If

            If addMHI Then
                futuresType.Add("MHI")
            End If

            If addHHI Then
                futuresType.Add(CAL_HHI)
            End If

            If addMCH Then
                futuresType.Add("MCH")
            End If

            If bSearchableHSI Then
                searchableType.Add(CAL_HSI)
            End If

            If bSearchableMHI Then
                searchableType.Add("MHI")
            End If

            If bSearchableHHI Then
                searchableType.Add(CAL_HHI)
            End If

            If bSearchableMCH Then
                searchableType.Add("MCH")
            End If
            ' Runs once every month code has been collected, because the sort reorders the whole
            ' collection in place.
            sortFuturesCode()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The first triple is the year, month and day of the current trading day, and each later
    ''' triple is one expiry date in the same field order.
    ''' </summary>
    Public Shared Sub initExpiredDate()
        Try
            Dim temp As Long
            Dim s As String = webConn.GetLastTradingDate
            Dim arr() As String
            Dim LastTradingDate As String
            arr = Split(s, "~:~")
            ' Builds day-month-year text, with the month number made zero-based before it is
            ' passed to monthString.
            LastTradingDate = arr(2) & "-" & monthString(CInt(arr(1)) - 1) & "-" & arr(0)

            If (IsDate(LastTradingDate)) Then
                Try
                    ' ParseExact with "d-MMM-yyyy" under the invariant culture is tried first. If
                    ' it throws, an implicit string-to-Date conversion under the current culture
                    ' is used. When IsDate rejects the text, the system date is used instead.
                    todayDate = Date.ParseExact(LastTradingDate, "d-MMM-yyyy", System.Globalization.CultureInfo.InvariantCulture, System.Globalization.DateTimeStyles.AllowInnerWhite)
                Catch ex As Exception
                    todayDate = LastTradingDate
                End Try
            Else
                todayDate = Today
            End If

            ' Both lunch boundaries are built on todayDate's calendar day, so they fall on the
            ' parsed trading day rather than on the machine's date.
            marketLunchStart = New DateTime(todayDate.Year, todayDate.Month, todayDate.Day, 12, 30, 30)
            marketLunchEnd = New DateTime(todayDate.Year, todayDate.Month, todayDate.Day, 14, 29, 30)

            temp = UBound(arr)

            Dim i As Integer
            Dim exDate As String
            Dim objExDate As cExpDate

            lastTradingDateColl = New Collection

            ' Starting at 1 skips the first triple, which was already used for todayDate.
            For i = 1 To (temp - 2) / 3

                LastTradingDate = arr(3 * i + 2) & "-" & monthString(CInt(arr(3 * i + 1)) - 1) & "-" & arr(3 * i)

                ' The key is the year text followed by the month padded to two digits, so month
                ' "3" ends the key in "03". findExpiredDate builds its key with a four-digit year,
                ' so only entries whose year field has four digits can match it.
                exDate = CStr(arr(3 * i)) & Format(CLng(arr(3 * i + 1)), "00")

                objExDate = New cExpDate
                With objExDate
                    .yearMonth = exDate
                    .year = CLng(arr(3 * i))
                    .month = CLng(arr(3 * i + 1))
                    .day = CLng(arr(3 * i + 2))
                    .exDate = CDate(LastTradingDate)
                End With
                ' A repeated key makes Add throw, and the outer Catch then stops the loop while
                ' keeping the earlier entries.
                lastTradingDateColl.Add(objExDate, exDate)
                objExDate = Nothing
            Next i
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns Nothing when the collection has not been created yet or the name is not a key; the
    ''' Collection indexer throws ArgumentException for a missing string key. The
    ''' NullReferenceException branch falls off the end of the function, which also yields Nothing.
    ''' </summary>
    Public Shared Function getActiveContract(ByRef contractName As String) As cContractInformation
        If IsNothing(activeContractsColl) Then
            Return Nothing
        End If
        Try
            Return CType(activeContractsColl(contractName), cContractInformation)
        Catch ex As NullReferenceException

        Catch ex As ArgumentException
            Return Nothing
        Catch ex As IndexOutOfRangeException
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Needs initTradeContract to have created tradeContractsColl; a name that is not a key gives
    ''' Nothing.
    ''' </summary>
    Public Shared Function getTradeContract(ByRef contractName As String) As cContractInformation
        Try
            Return CType(tradeContractsColl(contractName), cContractInformation)
        Catch ex As ArgumentException
            Return Nothing
        Catch ex As IndexOutOfRangeException
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Removing a name that is not present throws ArgumentException, which is written to the
    ''' console rather than raised to the caller.
    ''' </summary>
    Public Shared Sub delContract(ByRef contractName As String)
        Try
            activeContractsColl.Remove(contractName)
            Exit Sub
        Catch ex As ArgumentException
            Console.WriteLine("ContractInformation: delContract" & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Creates the collection on first use. Adding a name that is already present keeps the
    ''' existing entry and writes the ArgumentException to the console.
    ''' </summary>
    Public Shared Sub addContract(ByRef contract As cContractInformation)

        If IsNothing(activeContractsColl) Then
            activeContractsColl = New Collection
        End If

        Try
            activeContractsColl.Add(contract, contract.contractName)
            Exit Sub
        Catch ex As ArgumentException
            Console.WriteLine("ContractInformation: addContract" & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Exchange sort over the 1-based Collection. Each code is ranked by its year times 100 plus
    ''' its month index, so codes end up in ascending date order.
    ''' </summary>
    Private Shared Sub sortFuturesCode()
        For i = 1 To futuresMonth.Count
            Dim a As String = CStr(futuresMonth.Item(i))
            For j = (i + 1) To futuresMonth.Count
                Dim b As String = CStr(futuresMonth.Item(j))
                Dim tempa As String = Right(a, 2)
                Dim tempb As String = Right(b, 2)
                Dim c, d As Integer
                ' For "H5" against "F5", both years are the same Y, so c = Y*100 + 2 and d = Y*100
                ' + 0. Since c > d, the two swap. A non-digit year character gives year 0, which
                ' puts that code first.
                c = getYearFromCode(Right(tempa, 1)) * 100 + getFuturesMonthIndexFromCode(Left(tempa, 1))
                d = getYearFromCode(Right(tempb, 1)) * 100 + getFuturesMonthIndexFromCode(Left(tempb, 1))
                If (c > d) Then
                    futuresMonth.Remove(b)
                    ' Items are their own keys, so Remove by value works. Before:=i puts b ahead
                    ' of a, and after a is removed, After:=j - 1 lands a where b was, so the pair
                    ' swaps places.
                    futuresMonth.Add(b, b, i)
                    futuresMonth.Remove(a)
                    futuresMonth.Add(a, a, , j - 1)
                    ' After the swap, position i holds b, so a takes b's value and the remaining j
                    ' iterations compare against the new occupant of position i.
                    a = b
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Maps month indexes 0 to 11 onto the futures letters F through Z; any other index returns
    ''' Nothing.
    ''' </summary>
    Public Shared Function getFuturesMonthCodeFromIndex(ByRef index As Integer) As String
        Select Case index
            Case 0
                Return "F"
            Case 1
                Return "G"
            Case 2
                Return "H"
            Case 3
                Return "J"
            Case 4
                Return "K"
            Case 5
                Return "M"
            Case 6
                Return "N"
            Case 7
                Return "Q"
            Case 8
                Return "U"
            Case 9
                Return "V"
            Case 10
                Return "X"
            Case 11
                Return "Z"
        End Select
    End Function

    ''' <summary>
    ''' Inverse of getFuturesMonthCodeFromIndex. An unknown letter returns 0, the same result as
    ''' "F".
    ''' </summary>
    Public Shared Function getFuturesMonthIndexFromCode(ByRef code As String) As Integer
        Select Case code
            Case "F"
                Return 0
            Case "G"
                Return 1
            Case "H"
                Return 2
            Case "J"
                Return 3
            Case "K"
                Return 4
            Case "M"
                Return 5
            Case "N"
                Return 6
            Case "Q"
                Return 7
            Case "U"
                Return 8
            Case "V"
                Return 9
            Case "X"
                Return 10
            Case "Z"
                Return 11
        End Select
    End Function

    ''' <summary>
    ''' callPutOption 0 selects A to L for months 0 to 11, and any other value selects M to X. An
    ''' index outside 0 to 11 returns Nothing.
    ''' </summary>
    Public Shared Function getOptionMonthCodeFromIndex(ByRef index As Integer, ByVal callPutOption As Integer) As String
        If (callPutOption = 0) Then
            Select Case index
                Case 0
                    Return "A"
                Case 1
                    Return "B"
                Case 2
                    Return "C"
                Case 3
                    Return "D"
                Case 4
                    Return "E"
                Case 5
                    Return "F"
                Case 6
                    Return "G"
                Case 7
                    Return "H"
                Case 8
                    Return "I"
                Case 9
                    Return "J"
                Case 10
                    Return "K"
                Case 11
                    Return "L"
            End Select
        Else
            Select Case index
                Case 0
                    Return "M"
                Case 1
                    Return "N"
                Case 2
                    Return "O"
                Case 3
                    Return "P"
                Case 4
                    Return "Q"
                Case 5
                    Return "R"
                Case 6
                    Return "S"
                Case 7
                    Return "T"
                Case 8
                    Return "U"
                Case 9
                    Return "V"
                Case 10
                    Return "W"
                Case 11
                    Return "X"
            End Select
        End If
    End Function

    ''' <summary>
    ''' Maps A to X onto 0 to 23, so each letter from M to X is twelve above the matching letter
    ''' from A to L. An unknown letter returns 0.
    ''' </summary>
    Public Shared Function getOptionMonthIndexFromCode(ByRef code As String) As Integer
        Select Case code
            Case "A"
                Return 0
            Case "B"
                Return 1
            Case "C"
                Return 2
            Case "D"
                Return 3
            Case "E"
                Return 4
            Case "F"
                Return 5
            Case "G"
                Return 6
            Case "H"
                Return 7
            Case "I"
                Return 8
            Case "J"
                Return 9
            Case "K"
                Return 10
            Case "L"
                Return 11
            Case "M"
                Return 12
            Case "N"
                Return 13
            Case "O"
                Return 14
            Case "P"
                Return 15
            Case "Q"
                Return 16
            Case "R"
                Return 17
            Case "S"
                Return 18
            Case "T"
                Return 19
            Case "U"
                Return 20
            Case "V"
                Return 21
            Case "W"
                Return 22
            Case "X"
                Return 23
        End Select
    End Function


    Public Shared Function getYearFromCode(ByRef inputYearLastDigit As String) As Integer
        Dim yearLast As Integer
        Dim yearRtn As Long
        Try
            yearLast = Integer.Parse(inputYearLastDigit)
            yearRtn = Math.Truncate(DateTime.Now.Year / 10) * 10 + yearLast
            ' The year is the one in the current decade ending in the digit, moved ten years back
            ' when it is five or more years ahead and ten years on when it is five or more years
            ' behind. In a year ending in 8, digit 2 gives the next
            ' decade's year ending in 2. Non-digit or empty input returns 0.
            If Math.Abs(DateTime.Now.Year - yearRtn) < 5 Then
                Return CInt(yearRtn)
            ElseIf yearRtn > DateTime.Now.Year Then
                Return CInt(yearRtn - 10)
            Else
                Return CInt(yearRtn + 10)
            End If
        Catch e As FormatException
            Return 0
        End Try
    End Function

    Public Shared Sub displayActiveContracts()
        Dim i As Integer
        Dim s As String
        For i = 1 To activeContractsColl.Count
            s = s & activeContractsColl(i).contractName & " "
        Next

    End Sub

    ' too rought to determine the option contract type
    Public Shared Function getContractType(ByRef contractName As String) As Integer
        ' Names of five characters or fewer return 0. For longer names the second-to-last
        ' character is read as an option month letter, and an unknown letter maps to index 0 and
        ' so takes the first case.
        If (Len(contractName) <= 5) Then
            Return 0
        End If
        Dim monthSymbol = Left(Right(contractName, 2), 1)
        Select Case getOptionMonthIndexFromCode(monthSymbol)
            Case Is < 12 ' call options
                Return cContractInformation.CONTRACT_TYPE_LOCAL_FUTURES
            Case Is >= 12 ' put options
                Return cContractInformation.CONTRACT_TYPE_LOCAL_INDEX
            Case Else
                Return -1
        End Select
    End Function

    ''' <summary>
    ''' A name ending "C5" gives C = 2, so the month is 03. A name ending "O5" gives 14, reduced by
    ''' 12 to 2, so it maps to the same month. The last digit goes through getYearFromCode to form
    ''' the yyyyMM key. Any failure, such as a missing key or an unloaded collection, returns
    ''' todayDate.
    ''' </summary>
    Public Shared Function findExpiredDate(ByVal contractName As String) As Date
        Try
            Dim monthIndex As Integer
            Dim monthSymbol = Left(Right(contractName, 2), 1)
            monthIndex = getOptionMonthIndexFromCode(monthSymbol)
            If monthIndex >= 12 Then
                monthIndex -= 12
            End If
            monthSymbol = Right(contractName, 1)
            Dim exDate As String = Format(getYearFromCode(Right(contractName, 1)), "0000") & Format(monthIndex + 1, "00")
            Return CDate(lastTradingDateColl(exDate).exDate)
        Catch e As Exception
            Return todayDate
        End Try
    End Function

    ''' <summary>
    ''' The order of checks matters. The exact index names come first because "HSI" also passes the
    ''' prefix test below. Stock futures are found only once tradeContractsColl is filled. Bracketed
    ''' names and members of tradeContractsFF are foreign futures, and everything else is others.
    ''' </summary>
    Public Shared Function getContractTradeType(name As String) As Integer
        If (name = CAL_HSI) OrElse (name = CAL_HHI) OrElse (name = "CAL_HSI") OrElse (name = "CAL_HHI") Then
            Return CONTRACT_TYPE_LOCAL_INDEX
        ElseIf name.StartsWith(CAL_HSI) OrElse name.StartsWith("MHI") OrElse name.StartsWith(CAL_HHI) OrElse name.StartsWith("MCH") Then
            Return CONTRACT_TYPE_LOCAL_FUTURES
        Else
            If (Not IsNothing(getTradeContract(name))) Then
                Return CONTRACT_TYPE_LOCAL_STOCK_FUTURES
            ElseIf (name.StartsWith("[")) Then
                Return CONTRACT_TYPE_FOREIGN_FUTURES
            Else
                If (Not IsNothing(tradeContractsFF) AndAlso isObjectContainedInCollection(tradeContractsFF, name)) Then
                    Return CONTRACT_TYPE_FOREIGN_FUTURES
                End If
                Return CONTRACT_TYPE_OTHERS
            End If
        End If
    End Function

    Public Shared Function isIndex(ByRef key As String) As Boolean
        Dim rtn As Boolean = False
        ' Accepts both the _INDEX keys and the bare index names.
        If (key = HSI_INDEX) OrElse (key = HHI_INDEX) OrElse (key = CAL_HSI) OrElse (key = CAL_HHI) Then
            rtn = True
        End If
        Return rtn
    End Function

    Public Shared Function getFFMarket(ByVal longContractCode As String) As String
        ' Returns the text between the first "[" and the first "]", so "[ABC]XYZR" gives "ABC".
        ' Substring throws when "]" is missing or comes before "[".
        Return longContractCode.Substring(longContractCode.IndexOf("[") + 1, longContractCode.IndexOf("]") - longContractCode.IndexOf("[") - 1)
    End Function

    Public Shared Function getFFContract(ByVal longContractCode As String) As String
        ' Drops everything up to "]" and also the final character, so "[ABC]XYZR" gives "XYZ",
        ' undoing generateFFRequestKey. A name without "]" is returned unchanged.
        Dim index As Integer = longContractCode.IndexOf("]")
        If index <> -1 Then
            Return longContractCode.Substring(index + 1, longContractCode.Length - index - 2)
        Else
            Return longContractCode
        End If
    End Function

    Public Shared Function generateFFRequestKey(ByVal market As String, ByVal contract As String) As String
        ' Builds the bracketed market, then the contract, then the trailing "R" that getFFContract
        ' strips off.
        Return "[" & market & "]" & contract & "R"
    End Function

End Class
