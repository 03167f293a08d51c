' Calls a remote SOAP web service for a trading back end from the client side. It covers market
' and calendar lookups, user and account settings, and placing, monitoring and recovering stop
' orders. Each remote operation appears as three members: a blocking function that calls Invoke,
' and a Begin/End pair that runs the same call through the base class's asynchronous machinery and
' collects the result later. All members share the connection settings inherited from
' SoapHttpClientProtocol, such as Url, credentials and timeout, which each call reads when it
' runs. Every operation uses document/literal wrapped messages in one XML namespace, and its
' result is read from slot 0 of the object array the base class returns.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace localRM1
    
    Partial Public Class RMService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The first argument is the SOAPAction header sent with the request. Wrapped style puts
        ''' the parameters inside an element named after the method in the request namespace, and
        ''' the result is read from the matching Response element. If either namespace is changed,
        ''' the messages no longer match what the service exchanges.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetIndexPreviousClosing", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetIndexPreviousClosing() As String
            ' New Object(-1) {} is an empty array (upper bound -1), so the wrapper element has no
            ' children. Invoke finds this method's SOAP metadata through the name string, so the
            ' string has to match the method name exactly. The call blocks until the reply arrives
            ' and raises an exception for a SOAP fault or a transport error.
            Dim results() As Object = Me.Invoke("GetIndexPreviousClosing", New Object(-1) {})
            ' Slot 0 of the results array is the deserialized return value. Later slots would hold
            ' out or ByRef parameters, and this operation has none.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking the caller. The callback runs when the response
        ''' is ready, and asyncState comes back through the IAsyncResult, so the caller can tell
        ''' concurrent calls apart.
        ''' </summary>
        Public Function BeginGetIndexPreviousClosing(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetIndexPreviousClosing", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pass it only the IAsyncResult returned by BeginGetIndexPreviousClosing. It waits if the
        ''' call is still running, and any fault or network error from the request surfaces here
        ''' rather than in Begin.
        ''' </summary>
        Public Function EndGetIndexPreviousClosing(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The action URI, request wrapper and response wrapper all follow the GetUserType name. A
        ''' change on the service side to any of them must be mirrored in this attribute.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetUserType", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUserType(ByVal UserID As String) As String
            ' The array's order must match the declared parameter order, because Invoke pairs the
            ' values with the method's parameters by position when it serializes them. UserID
            ' becomes the only child element of the request wrapper.
            Dim results() As Object = Me.Invoke("GetUserType", New Object() {UserID})
            ' The service's answer is plain text, returned as is, and any further interpretation
            ' is left to the caller.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The operation's own arguments come before callback and asyncState. The same rule holds
        ''' for every Begin method here, so adding a service parameter means inserting it ahead of
        ''' those two.
        ''' </summary>
        Public Function BeginGetUserType(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetUserType", New Object() {UserID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a GetUserType call and hands back the same string the synchronous version
        ''' would have returned.
        ''' </summary>
        Public Function EndGetUserType(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes no arguments, so the request is just an empty GetStockFutureName wrapper with this
        ''' SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetStockFutureName", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStockFutureName() As String
            ' The empty array tells Invoke there are no parameters to serialize.
            Dim results() As Object = Me.Invoke("GetStockFutureName", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous form of GetStockFutureName; its IAsyncResult must go to
        ''' EndGetStockFutureName.
        ''' </summary>
        Public Function BeginGetStockFutureName(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStockFutureName", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reads the string result of a call begun with BeginGetStockFutureName, blocking first if
        ''' it has not finished.
        ''' </summary>
        Public Function EndGetStockFutureName(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes no arguments and answers with a String rather than a Boolean, so any yes/no
        ''' decision depends on how the caller reads the text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/AllowRollOrder", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AllowRollOrder() As String
            ' Empty parameter array, matching the parameterless signature.
            Dim results() As Object = Me.Invoke("AllowRollOrder", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking form of AllowRollOrder.
        ''' </summary>
        Public Function BeginAllowRollOrder(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AllowRollOrder", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the same text as AllowRollOrder once the asynchronous call completes.
        ''' </summary>
        Public Function EndAllowRollOrder(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends one string argument, RefNum, which is serialized as a RefNum child element of the
        ''' wrapper.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/RollTradeInfo", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RollTradeInfo(ByVal RefNum As String) As String
            ' RefNum is the only element of the parameter array, in the position of the only
            ' declared parameter.
            Dim results() As Object = Me.Invoke("RollTradeInfo", New Object() {RefNum})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' RefNum comes before the callback and state arguments, as in the synchronous signature.
        ''' </summary>
        Public Function BeginRollTradeInfo(ByVal RefNum As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RollTradeInfo", New Object() {RefNum}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends a RollTradeInfo request and returns its string reply.
        ''' </summary>
        Public Function EndRollTradeInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes UserID like GetUserType but goes to a different action and wrapper element, so the
        ''' service handles it as a separate operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetDoneOrderInfo", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDoneOrderInfo(ByVal UserID As String) As String
            ' UserID is passed by position as the single serialized parameter.
            Dim results() As Object = Me.Invoke("GetDoneOrderInfo", New Object() {UserID})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous start of GetDoneOrderInfo.
        ''' </summary>
        Public Function BeginGetDoneOrderInfo(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDoneOrderInfo", New Object() {UserID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes GetDoneOrderInfo; exceptions from the remote call are raised here.
        ''' </summary>
        Public Function EndGetDoneOrderInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The account code is sent as an Accode element, and the profile comes back as a single
        ''' string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/MetaStock_Profile", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MetaStock_Profile(ByVal Accode As String) As String
            ' One-element parameter array carrying Accode.
            Dim results() As Object = Me.Invoke("MetaStock_Profile", New Object() {Accode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Accode, then callback and state, in the same order as the other Begin methods.
        ''' </summary>
        Public Function BeginMetaStock_Profile(ByVal Accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MetaStock_Profile", New Object() {Accode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes MetaStock_Profile and returns its string.
        ''' </summary>
        Public Function EndMetaStock_Profile(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends two strings. Enable_IntraDay travels as text rather than a Boolean, so the value's
        ''' format is whatever the service expects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/MetaStock_Modify", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MetaStock_Modify(ByVal Accode As String, ByVal Enable_IntraDay As String) As String
            ' Accode must stay first and Enable_IntraDay second, because the positions map onto
            ' the declared parameters and their element names.
            Dim results() As Object = Me.Invoke("MetaStock_Modify", New Object() {Accode, Enable_IntraDay})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Both operation arguments come before callback and asyncState.
        ''' </summary>
        Public Function BeginMetaStock_Modify(ByVal Accode As String, ByVal Enable_IntraDay As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MetaStock_Modify", New Object() {Accode, Enable_IntraDay}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the service's string reply to the modify request.
        ''' </summary>
        Public Function EndMetaStock_Modify(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Parameterless request; any table structure in the reply is packed into one string for
        ''' the caller to take apart.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetMarginTable", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMarginTable() As String
            ' No parameters, so an empty array.
            Dim results() As Object = Me.Invoke("GetMarginTable", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begins GetMarginTable asynchronously.
        ''' </summary>
        Public Function BeginGetMarginTable(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMarginTable", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes GetMarginTable.
        ''' </summary>
        Public Function EndGetMarginTable(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The close time comes back as a String rather than a DateTime, so parsing and time-zone
        ''' handling are left to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetChartCloseTime", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetChartCloseTime() As String
            ' Empty parameter array for a parameterless operation.
            Dim results() As Object = Me.Invoke("GetChartCloseTime", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of GetChartCloseTime.
        ''' </summary>
        Public Function BeginGetChartCloseTime(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetChartCloseTime", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the raw time string once the call finishes.
        ''' </summary>
        Public Function EndGetChartCloseTime(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Parameterless query answered with a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/HalfDayMarket", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HalfDayMarket() As String
            ' No arguments are serialized.
            Dim results() As Object = Me.Invoke("HalfDayMarket", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous form of HalfDayMarket.
        ''' </summary>
        Public Function BeginHalfDayMarket(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("HalfDayMarket", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes HalfDayMarket.
        ''' </summary>
        Public Function EndHalfDayMarket(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Parameterless; the reply is text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/ShowFastTrade", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ShowFastTrade() As String
            ' Empty parameter array.
            Dim results() As Object = Me.Invoke("ShowFastTrade", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begins ShowFastTrade.
        ''' </summary>
        Public Function BeginShowFastTrade(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ShowFastTrade", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes ShowFastTrade.
        ''' </summary>
        Public Function EndShowFastTrade(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Parameterless; the reply is text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/ShowLoginTChart", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ShowLoginTChart() As String
            ' Empty parameter array.
            Dim results() As Object = Me.Invoke("ShowLoginTChart", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begins ShowLoginTChart.
        ''' </summary>
        Public Function BeginShowLoginTChart(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ShowLoginTChart", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes ShowLoginTChart.
        ''' </summary>
        Public Function EndShowLoginTChart(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends sixteen typed arguments and returns a Long. Each argument is serialized with the
        ''' XML schema type of its CLR type, for example price as a double and qty as a long. The
        ''' service therefore has to declare matching element types, or it cannot read the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/InputStopOrder", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputStopOrder(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String) As Long
            ' The sixteen values must stay in exactly the declared order. Invoke maps them by
            ' position, so swapping two of the same type, such as m and y or buy and dealer, would
            ' send wrong values without any error.
            Dim results() As Object = Me.Invoke("InputStopOrder", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource})
            ' Unboxes the deserialized long from slot 0. A reply element that is not a valid long
            ' makes deserialization fail inside Invoke before this line runs.
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Sixteen operation arguments followed by callback and asyncState. The array below must
        ''' match the one in the synchronous method.
        ''' </summary>
        Public Function BeginInputStopOrder(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InputStopOrder", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Converts slot 0 to Long just as InputStopOrder does, after waiting for the asynchronous
        ''' call.
        ''' </summary>
        Public Function EndInputStopOrder(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Same parameter list and result type as InputStopOrder, but a different SOAPAction and
        ''' wrapper element, so the service receives it as a separate operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/InputStopOrder_MultiCurr", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputStopOrder_MultiCurr(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String) As Long
            ' Same sixteen-value order as InputStopOrder; only the operation name differs.
            Dim results() As Object = Me.Invoke("InputStopOrder_MultiCurr", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource})
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Asynchronous start of the sixteen-argument InputStopOrder_MultiCurr.
        ''' </summary>
        Public Function BeginInputStopOrder_MultiCurr(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InputStopOrder_MultiCurr", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the sixteen-argument call and returns its Long.
        ''' </summary>
        Public Function EndInputStopOrder_MultiCurr(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Overloads InputStopOrder_MultiCurr with UserID and nChannel added, so it needs three
        ''' separate names. MessageName InputStopOrder_MultiCurr1 is the name Invoke and the
        ''' Begin/End pair use to tell it apart from the other overload. RequestElementName,
        ''' ResponseElementName and the SOAPAction all use InputStopOrder_MultiCurr_Apps on the
        ''' wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/InputStopOrder_MultiCurr_Apps", RequestElementName:="InputStopOrder_MultiCurr_Apps", RequestNamespace:="http://trading.example/ATrader/", ResponseElementName:="InputStopOrder_MultiCurr_AppsResponse", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.WebMethodAttribute(MessageName:="InputStopOrder_MultiCurr1")>  _
        Public Function InputStopOrder_MultiCurr(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal UserID As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("InputStopOrder_MultiCurr_AppsResult")> Long
            ' The lookup string is the MessageName, not the shared CLR name, because two methods
            ' are called InputStopOrder_MultiCurr. UserID and nChannel follow the sixteen common
            ' arguments in this array.
            Dim results() As Object = Me.Invoke("InputStopOrder_MultiCurr1", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, UserID, nChannel})
            ' The value comes from the InputStopOrder_MultiCurr_AppsResult element named by the
            ' attribute on the return type, and is converted to Long.
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Carries the MessageName with the 1 suffix so it pairs with the eighteen-argument
        ''' overload. The same MessageName string is passed to BeginInvoke.
        ''' </summary>
        Public Function BeginInputStopOrder_MultiCurr1(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal UserID As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InputStopOrder_MultiCurr1", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, UserID, nChannel}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Accepts only an IAsyncResult from BeginInputStopOrder_MultiCurr1 and returns the Apps
        ''' result as a Long.
        ''' </summary>
        Public Function EndInputStopOrder_MultiCurr1(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Adds one Integer, AHFT, after the sixteen common stop-order arguments. Its own action
        ''' and wrapper name mean no MessageName is needed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/InputStopOrder_MultiCurr_AHFT", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputStopOrder_MultiCurr_AHFT(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal AHFT As Integer) As Long
            ' AHFT is the seventeenth and last value, in the same position as in the signature.
            Dim results() As Object = Me.Invoke("InputStopOrder_MultiCurr_AHFT", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, AHFT})
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Seventeen operation arguments, then callback and asyncState.
        ''' </summary>
        Public Function BeginInputStopOrder_MultiCurr_AHFT(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal AHFT As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InputStopOrder_MultiCurr_AHFT", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, AHFT}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes InputStopOrder_MultiCurr_AHFT and returns the Long from slot 0.
        ''' </summary>
        Public Function EndInputStopOrder_MultiCurr_AHFT(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Takes eleven arguments: OrderNo is a Long and price and o_price are doubles. Unlike qty
        ''' in the input methods, o_qty is an Integer, so quantities passed here are limited to the
        ''' 32-bit range.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/MonitorStopOrder", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MonitorStopOrder(ByVal OrderNo As Long, ByVal Acct As String, ByVal Contract As String, ByVal price As Double, ByVal Comp_Side As String, ByVal Comp_Target As String, ByVal o_contract As String, ByVal o_price As Double, ByVal o_qty As Integer, ByVal o_buy As Integer, ByVal InputBy As String) As String
            ' Eleven values in declared order. Contract/o_contract, price/o_price, and
            ' Comp_Side/Comp_Target share types, so a swap within a pair would not be caught.
            Dim results() As Object = Me.Invoke("MonitorStopOrder", New Object() {OrderNo, Acct, Contract, price, Comp_Side, Comp_Target, o_contract, o_price, o_qty, o_buy, InputBy})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The eleven operation arguments come before callback and asyncState.
        ''' </summary>
        Public Function BeginMonitorStopOrder(ByVal OrderNo As Long, ByVal Acct As String, ByVal Contract As String, ByVal price As Double, ByVal Comp_Side As String, ByVal Comp_Target As String, ByVal o_contract As String, ByVal o_price As Double, ByVal o_qty As Integer, ByVal o_buy As Integer, ByVal InputBy As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MonitorStopOrder", New Object() {OrderNo, Acct, Contract, price, Comp_Side, Comp_Target, o_contract, o_price, o_qty, o_buy, InputBy}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the string reply of MonitorStopOrder after the asynchronous call ends.
        ''' </summary>
        Public Function EndMonitorStopOrder(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes an account code and returns one string from the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/RecoverStopOrders", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecoverStopOrders(ByVal Accode As String) As String
            ' Single-element array carrying Accode.
            Dim results() As Object = Me.Invoke("RecoverStopOrders", New Object() {Accode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous start of RecoverStopOrders.
        ''' </summary>
        Public Function BeginRecoverStopOrders(ByVal Accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RecoverStopOrders", New Object() {Accode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes RecoverStopOrders.
        ''' </summary>
        Public Function EndRecoverStopOrders(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same input and output types as RecoverStopOrders but a separate action and wrapper, so
        ''' the two are distinct operations on the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/RecoverStopOrders_AHFT", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecoverStopOrders_AHFT(ByVal Accode As String) As String
            ' Accode is the only serialized parameter.
            Dim results() As Object = Me.Invoke("RecoverStopOrders_AHFT", New Object() {Accode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous start of RecoverStopOrders_AHFT; its IAsyncResult must go to the matching
        ''' End method.
        ''' </summary>
        Public Function BeginRecoverStopOrders_AHFT(ByVal Accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RecoverStopOrders_AHFT", New Object() {Accode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until RecoverStopOrders_AHFT finishes, raises any remote fault, and returns the
        ''' string from slot 0.
        ''' </summary>
        Public Function EndRecoverStopOrders_AHFT(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
