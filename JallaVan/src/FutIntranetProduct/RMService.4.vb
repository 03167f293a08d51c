' Calls operations of a remote SOAP web service over HTTP and hands each reply back as a string.
' Every operation comes in up to three forms that share one route through the base class. The
' synchronous function packs its arguments into an object array and calls Invoke. The Begin
' function starts the same request without blocking and returns an IAsyncResult, which the caller
' must later pass to the matching End function to collect the reply or its error. All calls go
' through the same SoapHttpClientProtocol instance, so its endpoint, timeout and credential
' settings apply to each one. Overloads that add UserID, pwd and nChannel are sent under their own
' message names, so the server sees them as separate operations.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FutIntranetProduct
    
    Partial Public Class RMService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Overloads Function BeginGetAEDataPumpIP(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' New Object(-1) {} gives an array whose upper bound is -1, which means zero elements,
            ' so the request body carries no parameters. The call returns at once. The callback
            ' runs when the reply arrives, and asyncState is kept only on the returned
            ' IAsyncResult (its AsyncState property); it is never sent to the server.
            Return Me.BeginInvoke("GetAEDataPumpIP", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Overloads Function EndGetAEDataPumpIP(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits until the request started by the matching Begin call has finished,
            ' then rethrows any failure from it, such as a SoapException for a server fault or a
            ' WebException for a transport error. That means a failed asynchronous call only shows
            ' up here, never in the Begin method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The array holds the return value first, followed by any ByRef or out values. This
            ' operation has none of those, so index 0 is the only element read. CType of Nothing
            ' gives Nothing, so a missing result reaches the caller as Nothing rather than as an
            ' exception.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.brokerage.example/ATrader/GetTime", RequestNamespace:="http://quotes.brokerage.example/ATrader/", ResponseNamespace:="http://quotes.brokerage.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTime() As String
            ' Invoke blocks the calling thread until the HTTP reply has been read or the base
            ' class timeout runs out. The name "GetTime" must match this method's name, because
            ' Invoke finds the SOAP action and element names by looking up the method that has
            ' that name.
            Dim results() As Object = Me.Invoke("GetTime", New Object(-1) {})
            ' The reply comes back unparsed; whatever format the time string uses is left for the
            ' caller to interpret.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Function BeginGetTime(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The empty argument array must match the empty parameter list of GetTime. Invoke and
            ' BeginInvoke both pair array elements with parameters by position.
            Return Me.BeginInvoke("GetTime", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Overloads Function EndGetTime(ByVal asyncResult As System.IAsyncResult) As String
            ' Pass in only an IAsyncResult that came from BeginGetTime; EndInvoke on a result from
            ' a different operation cannot be used to read this reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.brokerage.example/ATrader/SGetAcct", RequestNamespace:="http://quotes.brokerage.example/ATrader/", ResponseNamespace:="http://quotes.brokerage.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SGetAcct() As String
            ' Like every operation here, this sends no account value of its own and returns a
            ' single string; any parsing of that string happens in the calling code.
            Dim results() As Object = Me.Invoke("SGetAcct", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Function BeginSGetAcct(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This starts SGetAcct without blocking; the reply is only available later, through
            ' EndSGetAcct.
            Return Me.BeginInvoke("SGetAcct", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Overloads Function EndSGetAcct(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.brokerage.example/ATrader/GetHisData", RequestNamespace:="http://quotes.brokerage.example/ATrader/", ResponseNamespace:="http://quotes.brokerage.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHisData(ByVal Symbol As String, ByVal STypeNo As String, ByVal StartTime As Date, ByVal EndTime As Date, ByVal StartSeq As Long) As String
            ' The array order has to follow the signature order: Symbol, STypeNo, StartTime,
            ' EndTime, StartSeq. Invoke assigns each value to the parameter element at the same
            ' position, so swapping StartTime and EndTime here would send each date under the
            ' other's element name. The Date values are serialized as XML dateTime and the Long as
            ' a 64-bit integer.
            Dim results() As Object = Me.Invoke("GetHisData", New Object() {Symbol, STypeNo, StartTime, EndTime, StartSeq})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Function BeginGetHisData(ByVal Symbol As String, ByVal STypeNo As String, ByVal StartTime As Date, ByVal EndTime As Date, ByVal StartSeq As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument values are copied into a new array when this call is made. Changing the
            ' caller's Date or Long variables afterwards therefore has no effect on the request
            ' that is already under way.
            Return Me.BeginInvoke("GetHisData", New Object() {Symbol, STypeNo, StartTime, EndTime, StartSeq}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Overloads Function EndGetHisData(ByVal asyncResult As System.IAsyncResult) As String
            ' The result is read only after the request has finished, and any fault raised by the
            ' GetHisData call surfaces here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.WebMethodAttribute(MessageName:="GetHisData1"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.brokerage.example/ATrader/GetHisData_Apps", RequestElementName:="GetHisData_Apps", RequestNamespace:="http://quotes.brokerage.example/ATrader/", ResponseElementName:="GetHisData_AppsResponse", ResponseNamespace:="http://quotes.brokerage.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHisData(ByVal Symbol As String, ByVal STypeNo As String, ByVal StartTime As Date, ByVal EndTime As Date, ByVal StartSeq As Long, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetHisData_AppsResult")> String
            ' The name passed is "GetHisData1", taken from the WebMethodAttribute's MessageName,
            ' rather than the VB name. Two methods share the name GetHisData, and Invoke needs a
            ' name that is unique. The attribute then sends the request as the GetHisData_Apps
            ' element and reads the reply from GetHisData_AppsResult, so on the wire this is a
            ' different operation from the five-argument overload.
            Dim results() As Object = Me.Invoke("GetHisData1", New Object() {Symbol, STypeNo, StartTime, EndTime, StartSeq, UserID, pwd, nChannel})
            ' The reply is taken from the GetHisData_AppsResult element named on the return type,
            ' not from the default GetHisDataResult.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Function BeginGetHisData1(ByVal Symbol As String, ByVal STypeNo As String, ByVal StartTime As Date, ByVal EndTime As Date, ByVal StartSeq As Long, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This Begin method carries the suffix 1 in its name instead of overloading
            ' BeginGetHisData. It must pass "GetHisData1" so that the asynchronous path uses the
            ' same message mapping as the synchronous overload. All eight values stay in signature
            ' order, and nChannel goes out as an XML int.
            Return Me.BeginInvoke("GetHisData1", New Object() {Symbol, STypeNo, StartTime, EndTime, StartSeq, UserID, pwd, nChannel}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Overloads Function EndGetHisData1(ByVal asyncResult As System.IAsyncResult) As String
            ' Use this only with a result from BeginGetHisData1; the reply is read from the
            ' GetHisData_AppsResult element.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.brokerage.example/ATrader/GetMinHisData", RequestNamespace:="http://quotes.brokerage.example/ATrader/", ResponseNamespace:="http://quotes.brokerage.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMinHisData(ByVal ContCode As String, ByVal StartTime As Date, ByVal EndTime As Date, ByVal StartSeq As Long) As String
            ' This works like GetHisData, except that a single ContCode takes the place of Symbol
            ' and STypeNo. Its four values, ContCode, StartTime, EndTime and StartSeq, are matched
            ' to parameters by position.
            Dim results() As Object = Me.Invoke("GetMinHisData", New Object() {ContCode, StartTime, EndTime, StartSeq})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Function BeginGetMinHisData(ByVal ContCode As String, ByVal StartTime As Date, ByVal EndTime As Date, ByVal StartSeq As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous form of GetMinHisData sends the same four values in the same order.
            Return Me.BeginInvoke("GetMinHisData", New Object() {ContCode, StartTime, EndTime, StartSeq}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Overloads Function EndGetMinHisData(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke rethrows here any fault raised by the GetMinHisData request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.WebMethodAttribute(MessageName:="GetMinHisData1"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.brokerage.example/ATrader/GetMinHisData_Apps", RequestElementName:="GetMinHisData_Apps", RequestNamespace:="http://quotes.brokerage.example/ATrader/", ResponseElementName:="GetMinHisData_AppsResponse", ResponseNamespace:="http://quotes.brokerage.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMinHisData(ByVal ContCode As String, ByVal StartTime As Date, ByVal EndTime As Date, ByVal StartSeq As Long, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetMinHisData_AppsResult")> String
            ' "GetMinHisData1" is the MessageName that tells this overload apart. It maps to the
            ' GetMinHisData_Apps request element and the GetMinHisData_AppsResult reply element.
            ' The three extra values UserID, pwd and nChannel follow the four shared ones, in
            ' signature order.
            Dim results() As Object = Me.Invoke("GetMinHisData1", New Object() {ContCode, StartTime, EndTime, StartSeq, UserID, pwd, nChannel})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Function BeginGetMinHisData1(ByVal ContCode As String, ByVal StartTime As Date, ByVal EndTime As Date, ByVal StartSeq As Long, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This must use the same message name and the same seven-value order as the
            ' synchronous overload, or the request would be built for the four-argument operation.
            Return Me.BeginInvoke("GetMinHisData1", New Object() {ContCode, StartTime, EndTime, StartSeq, UserID, pwd, nChannel}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Overloads Function EndGetMinHisData1(ByVal asyncResult As System.IAsyncResult) As String
            ' The reply is read from the GetMinHisData_AppsResult element, as mapped on the
            ' synchronous overload.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.brokerage.example/ATrader/GetWDSIP", RequestNamespace:="http://quotes.brokerage.example/ATrader/", ResponseNamespace:="http://quotes.brokerage.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWDSIP(ByVal Source As String, ByVal Location As String) As String
            ' Source and Location are sent as two string elements, in this order; the method
            ' returns whatever string the service puts in the response.
            Dim results() As Object = Me.Invoke("GetWDSIP", New Object() {Source, Location})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Function BeginGetWDSIP(ByVal Source As String, ByVal Location As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous form of the two-argument GetWDSIP.
            Return Me.BeginInvoke("GetWDSIP", New Object() {Source, Location}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Overloads Function EndGetWDSIP(ByVal asyncResult As System.IAsyncResult) As String
            ' Use this only with an IAsyncResult from BeginGetWDSIP; failures of that call are
            ' rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.brokerage.example/ATrader/GetWDSIP_Apps", RequestElementName:="GetWDSIP_Apps", RequestNamespace:="http://quotes.brokerage.example/ATrader/", ResponseElementName:="GetWDSIP_AppsResponse", ResponseNamespace:="http://quotes.brokerage.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.WebMethodAttribute(MessageName:="GetWDSIP1")>  _
        Public Function GetWDSIP(ByVal Source As String, ByVal Location As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetWDSIP_AppsResult")> String
            ' Here the SoapDocumentMethodAttribute comes before the WebMethodAttribute. Attribute
            ' order has no effect, so the message name GetWDSIP1 still selects this overload and
            ' maps it to the GetWDSIP_Apps element.
            Dim results() As Object = Me.Invoke("GetWDSIP1", New Object() {Source, Location, UserID, pwd, nChannel})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Function BeginGetWDSIP1(ByVal Source As String, ByVal Location As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This sends the same five values as the synchronous overload, in the same order,
            ' under the message name GetWDSIP1.
            Return Me.BeginInvoke("GetWDSIP1", New Object() {Source, Location, UserID, pwd, nChannel}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Overloads Function EndGetWDSIP1(ByVal asyncResult As System.IAsyncResult) As String
            ' The reply is read from the GetWDSIP_AppsResult element named on the synchronous
            ' overload.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.brokerage.example/ATrader/GetHeartBeat", RequestNamespace:="http://quotes.brokerage.example/ATrader/", ResponseNamespace:="http://quotes.brokerage.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHeartBeat() As String
            ' There are no parameters. A fault or timeout appears as an exception thrown from
            ' Invoke rather than as a special return string, so a caller checking for a heartbeat
            ' must catch the exception to detect a lost connection.
            Dim results() As Object = Me.Invoke("GetHeartBeat", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Function BeginGetHeartBeat(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous heartbeat lets a caller poll without blocking the thread; the
            ' result or error is collected through EndGetHeartBeat.
            Return Me.BeginInvoke("GetHeartBeat", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Overloads Function EndGetHeartBeat(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.brokerage.example/ATrader/GetIndexPreviousClosing", RequestNamespace:="http://quotes.brokerage.example/ATrader/", ResponseNamespace:="http://quotes.brokerage.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetIndexPreviousClosing() As String
            ' No arguments are sent; the whole answer arrives as one string, and its format is
            ' left to the caller.
            Dim results() As Object = Me.Invoke("GetIndexPreviousClosing", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Function BeginGetIndexPreviousClosing(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This starts GetIndexPreviousClosing without blocking.
            Return Me.BeginInvoke("GetIndexPreviousClosing", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Overloads Function EndGetIndexPreviousClosing(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.brokerage.example/ATrader/GetUserType", RequestNamespace:="http://quotes.brokerage.example/ATrader/", ResponseNamespace:="http://quotes.brokerage.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUserType(ByVal UserID As String) As String
            ' UserID is the only value sent, as a single string element. A Nothing UserID is still
            ' placed in the array, and how it is serialized is up to the base class.
            Dim results() As Object = Me.Invoke("GetUserType", New Object() {UserID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Function BeginGetUserType(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous form sends the same single UserID value.
            Return Me.BeginInvoke("GetUserType", New Object() {UserID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Overloads Function EndGetUserType(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.brokerage.example/ATrader/GetStockFutureName", RequestNamespace:="http://quotes.brokerage.example/ATrader/", ResponseNamespace:="http://quotes.brokerage.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStockFutureName() As String
            ' A parameterless query whose answer is a single string.
            Dim results() As Object = Me.Invoke("GetStockFutureName", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Function BeginGetStockFutureName(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStockFutureName", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Overloads Function EndGetStockFutureName(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.brokerage.example/ATrader/AllowRollOrder", RequestNamespace:="http://quotes.brokerage.example/ATrader/", ResponseNamespace:="http://quotes.brokerage.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AllowRollOrder() As String
            ' The result is a String even though the name reads like a yes-or-no question. Any
            ' conversion to a Boolean has to be done by the caller.
            Dim results() As Object = Me.Invoke("AllowRollOrder", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Function BeginAllowRollOrder(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This starts AllowRollOrder without blocking; read the string through
            ' EndAllowRollOrder.
            Return Me.BeginInvoke("AllowRollOrder", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Overloads Function EndAllowRollOrder(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.brokerage.example/ATrader/RollTradeInfo", RequestNamespace:="http://quotes.brokerage.example/ATrader/", ResponseNamespace:="http://quotes.brokerage.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RollTradeInfo(ByVal RefNum As String) As String
            ' RefNum is sent as the only string element of the request.
            Dim results() As Object = Me.Invoke("RollTradeInfo", New Object() {RefNum})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Function BeginRollTradeInfo(ByVal RefNum As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous form of RollTradeInfo sends RefNum in the same position.
            Return Me.BeginInvoke("RollTradeInfo", New Object() {RefNum}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Overloads Function EndRollTradeInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.brokerage.example/ATrader/GetDoneOrderInfo", RequestNamespace:="http://quotes.brokerage.example/ATrader/", ResponseNamespace:="http://quotes.brokerage.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDoneOrderInfo(ByVal UserID As String) As String
            ' This sends UserID the same way GetUserType does; only the operation name, and so the
            ' SOAP action, is different.
            Dim results() As Object = Me.Invoke("GetDoneOrderInfo", New Object() {UserID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Function BeginGetDoneOrderInfo(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous form of GetDoneOrderInfo.
            Return Me.BeginInvoke("GetDoneOrderInfo", New Object() {UserID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Overloads Function EndGetDoneOrderInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.brokerage.example/ATrader/MetaStock_Profile", RequestNamespace:="http://quotes.brokerage.example/ATrader/", ResponseNamespace:="http://quotes.brokerage.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MetaStock_Profile(ByVal Accode As String) As String
            ' Accode is sent as the only string element, and the reply is returned unparsed.
            Dim results() As Object = Me.Invoke("MetaStock_Profile", New Object() {Accode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Function BeginMetaStock_Profile(ByVal Accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This starts MetaStock_Profile without blocking.
            Return Me.BeginInvoke("MetaStock_Profile", New Object() {Accode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Overloads Function EndMetaStock_Profile(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.brokerage.example/ATrader/MetaStock_Modify", RequestNamespace:="http://quotes.brokerage.example/ATrader/", ResponseNamespace:="http://quotes.brokerage.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MetaStock_Modify(ByVal Accode As String, ByVal Enable_IntraDay As String) As String
            ' Enable_IntraDay is typed as String, not Boolean, so the caller must supply it in
            ' whatever text form the service accepts. It is sent second, after Accode.
            Dim results() As Object = Me.Invoke("MetaStock_Modify", New Object() {Accode, Enable_IntraDay})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Function BeginMetaStock_Modify(ByVal Accode As String, ByVal Enable_IntraDay As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous form sends Accode and Enable_IntraDay in the same order as the
            ' synchronous call.
            Return Me.BeginInvoke("MetaStock_Modify", New Object() {Accode, Enable_IntraDay}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Overloads Function EndMetaStock_Modify(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.brokerage.example/ATrader/GetMarginTable", RequestNamespace:="http://quotes.brokerage.example/ATrader/", ResponseNamespace:="http://quotes.brokerage.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMarginTable() As String
            ' A parameterless operation; whatever table data the service returns arrives as one
            ' string for the caller to parse.
            Dim results() As Object = Me.Invoke("GetMarginTable", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Function BeginGetMarginTable(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This starts GetMarginTable without blocking.
            Return Me.BeginInvoke("GetMarginTable", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Overloads Function EndGetMarginTable(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.brokerage.example/ATrader/GetChartCloseTime", RequestNamespace:="http://quotes.brokerage.example/ATrader/", ResponseNamespace:="http://quotes.brokerage.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetChartCloseTime() As String
            ' A parameterless query whose answer is returned as a raw string.
            Dim results() As Object = Me.Invoke("GetChartCloseTime", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Function BeginGetChartCloseTime(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetChartCloseTime", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Overloads Function EndGetChartCloseTime(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.brokerage.example/ATrader/HalfDayMarket", RequestNamespace:="http://quotes.brokerage.example/ATrader/", ResponseNamespace:="http://quotes.brokerage.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HalfDayMarket() As String
            ' A parameterless query; like AllowRollOrder, the answer comes back as a string rather
            ' than a Boolean.
            Dim results() As Object = Me.Invoke("HalfDayMarket", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Function BeginHalfDayMarket(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("HalfDayMarket", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Overloads Function EndHalfDayMarket(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.brokerage.example/ATrader/ShowFastTrade", RequestNamespace:="http://quotes.brokerage.example/ATrader/", ResponseNamespace:="http://quotes.brokerage.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ShowFastTrade() As String
            ' A parameterless query; conversion of the returned string is left to the caller.
            Dim results() As Object = Me.Invoke("ShowFastTrade", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Function BeginShowFastTrade(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This starts ShowFastTrade without blocking; read the string through
            ' EndShowFastTrade.
            Return Me.BeginInvoke("ShowFastTrade", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Overloads Function EndShowFastTrade(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.brokerage.example/ATrader/ShowLoginTChart", RequestNamespace:="http://quotes.brokerage.example/ATrader/", ResponseNamespace:="http://quotes.brokerage.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ShowLoginTChart() As String
            ' A parameterless query whose string answer reaches the caller unchanged.
            Dim results() As Object = Me.Invoke("ShowLoginTChart", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Function BeginShowLoginTChart(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This starts ShowLoginTChart without blocking; the matching EndShowLoginTChart must
            ' be called to get the result or the error.
            Return Me.BeginInvoke("ShowLoginTChart", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Overloads Function EndShowLoginTChart(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
    End Class
End Namespace
