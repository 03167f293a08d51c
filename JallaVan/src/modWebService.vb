Module modWebService
    Public webConn As JallaVan.FutIntranetProduct.RMService
    Public webConnFF As JallaVan.FFutWebServ.RMService
    Public WEBService As JallaVan.hk.com.galdetec.jaltalix.JALTALIXService
    Public CookiesJALTALIX As System.Net.CookieContainer
    Public CookiesRM As System.Net.CookieContainer
    Public CookiesFFRM As System.Net.CookieContainer
    Public guidanceAddressArray() As String = {ServerUrl("https://guide.broker.example/ats/fatsip.asp"), _
                                                ServerUrl("https://203.0.113.10/ats/fatsip.asp")}
    Public guidanceAddressDelayPenaltyArray() As Integer = {0, 3000}

    ''' <summary>
    ''' The address the code names, moved to the server of the ServerAddress setting (appSettings
    ''' in App.config) when one is set: "https://a.example/ATrader/RM.asmx" with
    ''' "http://127.0.0.1:9300" gives "http://127.0.0.1:9300/ATrader/RM.asmx".
    ''' </summary>
    Public Function ServerUrl(ByVal url As String) As String
        Dim server As String = System.Configuration.ConfigurationManager.AppSettings("ServerAddress")
        If String.IsNullOrEmpty(server) Then Return url
        Return server.TrimEnd("/"c) & New Uri(url).PathAndQuery
    End Function

    Public Function ConnectToGuidePage() As String
        Dim i As Integer = 0
        ' The service addresses used when the guide page can't be read.
        Dim retString As String = ServerUrl("https://fats.broker.example/ATrader/RM.asmx") & "~:~" & ServerUrl("https://fats.broker.example/FFATrader/FFRM.asmx")
        Dim servRM As String
        Dim servFFRM As String

        Try
            Dim wc As Net.WebClient = New Net.WebClient()
            Dim stream As System.IO.Stream = wc.OpenRead(guidanceAddressArray(0))
            Dim sr As System.IO.StreamReader = New System.IO.StreamReader(stream)
            Dim strData As String = sr.ReadLine()
            servRM = ""
            Do While Not IsNothing(strData)
                If i = 0 Then
                    servRM = strData
                End If
                If i = 3 Then
                    servFFRM = strData
                End If
                i = i + 1
                strData = sr.ReadLine()
            Loop
            retString = servRM & "~:~" & servFFRM
            sr.Close()
            sr = Nothing
            stream.Close()
            stream = Nothing
            wc.Dispose()
            wc = Nothing
        Catch ex As System.Net.WebException
            writeLog(Date.Now & " modWebService.ConnectToGuidePage error 1: " & ex.ToString())
        Catch ex As Exception
            writeLog(Date.Now & " modWebService.ConnectToGuidePage error 2: " & ex.ToString())
        End Try
        Return retString
    End Function

    Public Sub iniWebService()
        On Error GoTo errorHandler
        Dim servAddress() As String  ' RM Address 1, RM Address 2
        Dim strGuide As String

        WEBService = New JallaVan.hk.com.galdetec.jaltalix.JALTALIXService
        webConn = New JallaVan.FutIntranetProduct.RMService
        webConnFF = New JallaVan.FFutWebServ.RMService
        strGuide = ConnectToGuidePage()
        strGuide = strGuide.Replace("~:~", Chr(4))
        servAddress = strGuide.Split(Chr(4))

        If IsGame = True Then
            webConn.Url = ServerUrl("https://jaltalix.broker.example/ATrader/rm.asmx")
            webConnFF.Url = ServerUrl("https://jaltalix.broker.example/FFATrader/FFRM.asmx")
        Else
            webConn.Url = servAddress(0)
            webConnFF.Url = servAddress(1)
        End If
        writeLog(Date.Now & " Connect To Web Service: " & webConn.Url)
        writeLog(Date.Now & " Connect To FF Web Service: " & webConnFF.Url)
        WEBService.Url = ServerUrl("https://jaltalix.broker.example/MSRTNET/JALTALIXService.asmx")
        Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
        If CookiesJALTALIX Is Nothing Then
            CookiesJALTALIX = New System.Net.CookieContainer
        End If

        If CookiesRM Is Nothing Then
            CookiesRM = New System.Net.CookieContainer
        End If

        If CookiesFFRM Is Nothing Then
            CookiesFFRM = New System.Net.CookieContainer
        End If

        WEBService.CookieContainer = CookiesJALTALIX
        webConn.CookieContainer = CookiesRM
        webConnFF.CookieContainer = CookiesFFRM

        Exit Sub
errorHandler:
        writeLog(Date.Now & " modWebService.iniWebService error: " & Err.Description)
    End Sub

    Public Function logon(ByVal inName As String, ByVal inPass As String) As String
        On Error GoTo errorHandler
        logon = webConn.CheckLogin(inName, inPass, modWinApi.getCompName)

        Exit Function
errorHandler:
        logon = "F"
        writeLog(Date.Now & " modWebService.logon error: " & Err.Description)
    End Function

    Public Sub logout(ByVal inName As String)
        On Error GoTo errorHandler
        webConn.LogOut(inName)

        Exit Sub
errorHandler:
        writeLog(Date.Now & " modWebService.logout error: " & Err.Description)
        reconnectRM()
        webConn.LogOut(inName)
    End Sub

    Public Function requestList(ByVal inUserID As String) As String
        On Error GoTo errorHandler
        requestList = webConn.RequestList(inUserID)

        Exit Function
errorHandler:
        writeLog(Date.Now & " modWebService.requestList error: " & Err.Description)
        reconnectRM()
        requestList = webConn.RequestList(inUserID)
    End Function

    Public Function getAccounts() As Boolean
        Static haveExtraNullTilda As Boolean
        Dim accountList As String
        Dim acctInfo() As String
        Dim i As Integer
        Dim acct As cAccountInformation
        Dim loopCount As Long

        Try
            accountList = webConn.GetAcct(FATSloginID)
            If "" = accountList AndAlso Not haveExtraNullTilda Then
                haveExtraNullTilda = True
            End If
            If IsNothing(cAccountInformation.accountsCollection) Then
                cAccountInformation.accountsCollection = New Collection
            Else
                For i = 1 To cAccountInformation.accountsCollection.Count
                    cAccountInformation.accountsCollection.Remove(1)
                Next
            End If
            If accountList.Length > 0 Then
                acctInfo = Split(accountList, "~:~")
                For loopCount = 0 To acctInfo.Length - 1 Step 3
                    acct = New cAccountInformation
                    With acct
                        .accountCode = UCase(Left(acctInfo(loopCount), Len(acctInfo(loopCount)) - 2))
                        .name = acctInfo(loopCount + 1)
                        .status = Mid(acctInfo(loopCount), acctInfo(loopCount).Length - 1, 1)
                        .AECode = acctInfo(loopCount + 2)
                        If Right(acctInfo(loopCount), 1) = "T" Then .haveOrder = True Else .haveOrder = False
                        cAccountInformation.accountsCollection.Add(acct, acct.accountCode)
                    End With
                Next
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            writeLog(Date.Now & " modWebService.getAccounts error: " & Err.Description)
        End Try
    End Function

    Public Function recoverAllOrder() As Boolean
        Dim tempOrder As cOrder
        Dim accinfo As cAccountInformation
        Dim loopCount As Long
        Dim tmpMsg As String
        Dim tmp() As String
        Dim orderSB As Integer
        Dim orderIdx As Integer
        Dim tempDate As DateTime
        Try
            isRecoveringOrder = True
            recoverAllOrder = False
            ' pendingCollection will sync with RM when calling recoverAllOrder.
            For loopCount = 1 To cOrder.pendingCollection.Count
                cOrder.pendingCollection.Remove(1)
            Next
            For loopCount = 1 To cOrder.needApprovalCollection.Count
                cOrder.needApprovalCollection.Remove(1)
            Next
            For loopCount = 1 To cOrder.outstandingCollection.Count
                cOrder.outstandingCollection.Remove(1)
            Next
            For loopCount = 1 To cOrder.doneCollection.Count
                cOrder.doneCollection.Remove(1)
            Next

            For loopCount = 1 To cAccountInformation.accountsCollection.Count
                accinfo = CType(cAccountInformation.accountsCollection(loopCount), cAccountInformation)
                If accinfo.status = "A" AndAlso accinfo.haveOrder Then

                    tmpMsg = webConn.RecoverOrders(accinfo.accountCode)
                    tmp = Split(tmpMsg, "~:~")
                    orderSB = UBound(tmp)
                    ' need looop whole field , 1 : 1 order ( 18 field )
                    For orderIdx = 0 To (orderSB - 17) / 18
                        tempOrder = New cOrder
                        With tempOrder
                            .orderNo = CLng(tmp(18 * orderIdx))
                            If .orderNo > uniqueKeyLargestOrderNumber Then uniqueKeyLargestOrderNumber = .orderNo
                            .accountNo = tmp(18 * orderIdx + 1)
                            .contractCode = tmp(18 * orderIdx + 2)
                            If tmp(18 * orderIdx + 3).Trim.Length > 0 Then
                                Try
                                    tempDate = DateTime.ParseExact(tmp(18 * orderIdx + 3), "MM/d/yyyy  hh\:mm\:ss tt", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.AllowInnerWhite)
                                    .orderTime = tempDate.ToString("hh\:mm\:ss tt", System.Globalization.DateTimeFormatInfo.InvariantInfo)
                                Catch ex As Exception
                                    .orderTime = tmp(18 * orderIdx + 3)
                                End Try
                            Else
                                .orderTime = tmp(18 * orderIdx + 3)
                            End If
                            .buy = CLng(tmp(18 * orderIdx + 4))
                            .price = CDbl(tmp(18 * orderIdx + 5))
                            .orderQuantity = CLng(tmp(18 * orderIdx + 6))
                            .partialQuantity = CLng(tmp(18 * orderIdx + 7))
                            If tmp(18 * orderIdx + 8).Trim.Length > 0 Then
                                Try
                                    tempDate = DateTime.ParseExact(tmp(18 * orderIdx + 8), "MM/d/yyyy  hh\:mm\:ss tt", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.AllowInnerWhite)
                                    .executedTime = tempDate.ToString("hh\:mm\:ss tt", System.Globalization.DateTimeFormatInfo.InvariantInfo)
                                Catch ex As Exception
                                    .executedTime = tmp(18 * orderIdx + 8)
                                End Try
                            Else
                                .executedTime = tmp(18 * orderIdx + 8)
                            End If
                            .status = tmp(18 * orderIdx + 9) & tmp(18 * orderIdx + 13)
                            .AECode = tmp(18 * orderIdx + 10)
                            .referenceNo = CLng(tmp(18 * orderIdx + 11))
                            .executedPrice = CDbl(tmp(18 * orderIdx + 12))
                            .inputBy = tmp(18 * orderIdx + 14)
                            .withdrawnBy = tmp(18 * orderIdx + 15)
                            .orderType = CLng(tmp(18 * orderIdx + 16))
                            .message = tmp(18 * orderIdx + 17)
                            .futuresType = "L"
                        End With
                        Select Case tempOrder.status
                            Case "OPNO"
                                cOrder.addOrderToCollections(tempOrder.futuresType, tempOrder, CStr(tempOrder.orderNo), 1)
                            Case "PANO"
                                If isSupervisor AndAlso Not tempOrder.accountNo.Trim.ToUpper.Equals("TESTING1") Then
                                    cOrder.addOrderToCollections(tempOrder.futuresType, tempOrder, CStr(tempOrder.orderNo), 3)
                                Else
                                    cOrder.addOrderToCollections(tempOrder.futuresType, tempOrder, CStr(tempOrder.orderNo), 1)
                                End If
                            Case "OPOG"
                                cOrder.addOrderToCollections(tempOrder.futuresType, tempOrder, CStr(tempOrder.orderNo), 1)
                            Case "OSOG"
                                cOrder.addOrderToCollections(tempOrder.futuresType, tempOrder, CStr(tempOrder.orderNo), 2)
                            Case "RJOG"
                                cOrder.addOrderToCollections(tempOrder.futuresType, tempOrder, CStr(tempOrder.orderNo), 4)
                            Case "PDOG"
                                cOrder.addOrderToCollections(tempOrder.futuresType, tempOrder, CStr(tempOrder.orderNo), 2)
                            Case "WDOG"
                                cOrder.addOrderToCollections(tempOrder.futuresType, tempOrder, CStr(tempOrder.orderNo), 4)
                            Case "DNOG"
                                cOrder.addOrderToCollections(tempOrder.futuresType, tempOrder, CStr(tempOrder.orderNo), 4)
                        End Select
                        tempOrder = Nothing
                    Next
                End If
            Next
            recoverAllOrder = True

        Catch ex As Exception
            recoverAllOrder = False
            writeLog(Date.Now & " modWebService.recoverAllOrder error: " & Err.Description)
        Finally
            isRecoveringOrder = False
        End Try
    End Function
End Module
