' Wraps a remote SOAP web service as ordinary .NET methods, so callers can ask for versions,
' permissions, server checks, historical price data, addresses and heartbeats without building XML
' themselves. Each remote operation appears as a set of three methods. The blocking method calls
' the inherited Invoke. The Begin method starts the same call through BeginInvoke and returns an
' IAsyncResult. The End method hands that result back to EndInvoke and casts the first returned
' value. The operation name string given to the base class selects the attributed method whose
' SOAP action, namespaces and element names are used, so that string and the attributes must stay
' in step.
Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace localRM1
    
    Partial Public Class RMService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Starts the GetLatestVersion operation without blocking the caller; UserID is the only
        ''' value in the parameter array, and the returned IAsyncResult must later go to
        ''' EndGetLatestVersion to collect the string or see any failure.
        ''' </summary>
        Public Function BeginGetLatestVersion(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetLatestVersion", New Object() {UserID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits if the call has not finished yet; a SOAP fault or transport error from the request
        ''' started by BeginGetLatestVersion is raised here as an exception, not at Begin time, and
        ''' element 0 of the array holds the operation's return value.
        ''' </summary>
        Public Function EndGetLatestVersion(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        ''' <summary>
        ''' The first argument is sent as the SOAPAction header; Literal with Wrapped means the body
        ''' is one element named after the operation in the given namespace, holding one child
        ''' element per parameter in declaration order, and the response is read back the same way.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/GetSystemMsg", RequestNamespace:="http://trader.example/ATrader/", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetSystemMsg(ByVal orderNo As Long) As String
            ' Invoke looks up this method's settings by the name string, serializes orderNo as a
            ' Long, sends the request and blocks until the reply arrives; on a fault or network
            ' failure it throws, so the cast below never runs in those cases.
            Dim results() As Object = Me.Invoke("GetSystemMsg", New Object() {orderNo})
            ' CType from Object to String does no conversion beyond the cast, so if the
            ' deserializer leaves results(0) as Nothing, the caller receives Nothing rather than
            ' an empty string.
            Return CType(results(0), String)
        End Function
        
        ''' <summary>
        ''' orderNo is boxed into the array at the same position the blocking GetSystemMsg uses, so
        ''' both paths send an identical request body.
        ''' </summary>
        Public Function BeginGetSystemMsg(ByVal orderNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSystemMsg", New Object() {orderNo}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke reads the response of whichever call produced the IAsyncResult, so pairing
        ''' this only with BeginGetSystemMsg keeps the String cast matched to the operation's return
        ''' type.
        ''' </summary>
        Public Function EndGetSystemMsg(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/GetPermission", RequestNamespace:="http://trader.example/ATrader/", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetPermission(ByVal UserID As String) As String
            ' UserID is passed through unchecked; whatever string or Nothing the caller supplies
            ' is handed to the serializer as is.
            Dim results() As Object = Me.Invoke("GetPermission", New Object() {UserID})
            Return CType(results(0), String)
        End Function
        
        Public Function BeginGetPermission(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPermission", New Object() {UserID}, callback, asyncState)
        End Function
        
        Public Function EndGetPermission(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/AllowLFAdvChart", RequestNamespace:="http://trader.example/ATrader/", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function AllowLFAdvChart(ByVal UserID As String) As String
            ' Same request shape as GetPermission, one UserID string element, but sent under the
            ' AllowLFAdvChart action and element names, so the server treats it as a separate
            ' operation.
            Dim results() As Object = Me.Invoke("AllowLFAdvChart", New Object() {UserID})
            Return CType(results(0), String)
        End Function
        
        Public Function BeginAllowLFAdvChart(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback, if given, runs when the reply arrives, possibly on another thread; it
            ' should call EndAllowLFAdvChart with the IAsyncResult it receives.
            Return Me.BeginInvoke("AllowLFAdvChart", New Object() {UserID}, callback, asyncState)
        End Function
        
        Public Function EndAllowLFAdvChart(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        ''' <summary>
        ''' Takes no arguments, so the wrapped request element is sent with no children and only the
        ''' returned string carries information.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/CheckWebServer", RequestNamespace:="http://trader.example/ATrader/", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function CheckWebServer() As String
            ' New Object(-1) {} is a zero-length array, upper bound -1, matching the empty
            ' parameter list; Invoke still expects an array object even when nothing is sent.
            Dim results() As Object = Me.Invoke("CheckWebServer", New Object(-1) {})
            Return CType(results(0), String)
        End Function
        
        Public Function BeginCheckWebServer(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same empty array form as the blocking CheckWebServer so both paths produce
            ' the same request.
            Return Me.BeginInvoke("CheckWebServer", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndCheckWebServer(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/GetOpenInterest", RequestNamespace:="http://trader.example/ATrader/", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetOpenInterest() As String
            ' Parameterless like CheckWebServer; the whole answer comes back as one string that
            ' callers must parse themselves.
            Dim results() As Object = Me.Invoke("GetOpenInterest", New Object(-1) {})
            Return CType(results(0), String)
        End Function
        
        Public Function BeginGetOpenInterest(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetOpenInterest", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Exceptions from a failed GetOpenInterest call surface here, so callers using the
        ''' asynchronous path should wrap this call, not the Begin call, in their error handling.
        ''' </summary>
        Public Function EndGetOpenInterest(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/CalculatedIndexPermission", RequestNamespace:="http://trader.example/ATrader/", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function CalculatedIndexPermission(ByVal UserID As String) As String
            ' One UserID string is the only input; the permission answer is returned as a string,
            ' not a Boolean, so any meaning of its text is left to the caller.
            Dim results() As Object = Me.Invoke("CalculatedIndexPermission", New Object() {UserID})
            Return CType(results(0), String)
        End Function
        
        Public Function BeginCalculatedIndexPermission(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same single-element array as the blocking CalculatedIndexPermission.
            Return Me.BeginInvoke("CalculatedIndexPermission", New Object() {UserID}, callback, asyncState)
        End Function
        
        Public Function EndCalculatedIndexPermission(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        ''' <summary>
        ''' A Sub, so no value comes back, but the proxy still waits for the server's response and
        ''' raises an exception on a fault.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/AddStopLimitLog", RequestNamespace:="http://trader.example/ATrader/", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Sub AddStopLimitLog(ByVal LoginID As String, ByVal DoneAction As String, ByVal CmpContract As String, ByVal CmpBAL As String, ByVal CmpValue As String, ByVal CmpLmtPrice As Double, ByVal OdrAccount As String, ByVal OdrContract As String, ByVal OdrPrice As Double, ByVal OdrQty As Long, ByVal OdrBuySell As String, ByVal ResponseTime As Long, ByVal BasicAdvanced As String)
            ' The array order must follow the parameter list exactly, because values are matched
            ' to parameter elements by position; swapping CmpLmtPrice and OdrPrice, both Double,
            ' or OdrQty and ResponseTime, both Long, would still compile and send wrong data.
            ' Invoke's result array is discarded since there is no return value.
            Me.Invoke("AddStopLimitLog", New Object() {LoginID, DoneAction, CmpContract, CmpBAL, CmpValue, CmpLmtPrice, OdrAccount, OdrContract, OdrPrice, OdrQty, OdrBuySell, ResponseTime, BasicAdvanced})
        End Sub
        
        Public Function BeginAddStopLimitLog(ByVal LoginID As String, ByVal DoneAction As String, ByVal CmpContract As String, ByVal CmpBAL As String, ByVal CmpValue As String, ByVal CmpLmtPrice As Double, ByVal OdrAccount As String, ByVal OdrContract As String, ByVal OdrPrice As Double, ByVal OdrQty As Long, ByVal OdrBuySell As String, ByVal ResponseTime As Long, ByVal BasicAdvanced As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The thirteen values keep the order used by AddStopLimitLog, with callback and
            ' asyncState coming after them and kept out of the array.
            Return Me.BeginInvoke("AddStopLimitLog", New Object() {LoginID, DoneAction, CmpContract, CmpBAL, CmpValue, CmpLmtPrice, OdrAccount, OdrContract, OdrPrice, OdrQty, OdrBuySell, ResponseTime, BasicAdvanced}, callback, asyncState)
        End Function
        
        Public Sub EndAddStopLimitLog(ByVal asyncResult As System.IAsyncResult)
            ' There is no result to return, but calling this is still how a failure of the
            ' asynchronous log call is observed; without it any exception stays inside the
            ' IAsyncResult.
            Me.EndInvoke(asyncResult)
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/AddUserInOutLog", RequestNamespace:="http://trader.example/ATrader/", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Sub AddUserInOutLog(ByVal UserID As String, ByVal In_Out As String, ByVal ComputerName As String)
            ' UserID, In_Out and ComputerName are sent in that order as three string elements; as
            ' a Sub it returns only after the server answers.
            Me.Invoke("AddUserInOutLog", New Object() {UserID, In_Out, ComputerName})
        End Sub
        
        Public Function BeginAddUserInOutLog(ByVal UserID As String, ByVal In_Out As String, ByVal ComputerName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same three values in the same order as AddUserInOutLog, followed by the callback and
            ' state that the base class carries to completion.
            Return Me.BeginInvoke("AddUserInOutLog", New Object() {UserID, In_Out, ComputerName}, callback, asyncState)
        End Function
        
        Public Sub EndAddUserInOutLog(ByVal asyncResult As System.IAsyncResult)
            ' Rethrows any failure of the asynchronous AddUserInOutLog request; otherwise it
            ' returns after discarding the empty result array.
            Me.EndInvoke(asyncResult)
        End Sub
        
        ''' <summary>
        ''' The operation name begins with a lowercase letter, and the string passed to Invoke below
        ''' must keep exactly this spelling to select these settings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/getProdVersion", RequestNamespace:="http://trader.example/ATrader/", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function getProdVersion(ByVal Product As String) As String
            ' Product is the only value sent; the version comes back as a string, so comparing
            ' versions is left to the caller.
            Dim results() As Object = Me.Invoke("getProdVersion", New Object() {Product})
            Return CType(results(0), String)
        End Function
        
        ''' <summary>
        ''' The Begin and End names are formed by prefixing the method name as spelled, which gives
        ''' BegingetProdVersion and EndgetProdVersion.
        ''' </summary>
        Public Function BegingetProdVersion(ByVal Product As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getProdVersion", New Object() {Product}, callback, asyncState)
        End Function
        
        Public Function EndgetProdVersion(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/getProdLink", RequestNamespace:="http://trader.example/ATrader/", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function getProdLink(ByVal Product As String) As String
            ' Same Product-only request as getProdVersion, but the answer is read from the
            ' getProdLink response.
            Dim results() As Object = Me.Invoke("getProdLink", New Object() {Product})
            Return CType(results(0), String)
        End Function
        
        Public Function BegingetProdLink(ByVal Product As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Like the other Begin methods, this returns at once; the IAsyncResult is the only
            ' handle for getting the result later.
            Return Me.BeginInvoke("getProdLink", New Object() {Product}, callback, asyncState)
        End Function
        
        Public Function EndgetProdLink(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/getProdSize", RequestNamespace:="http://trader.example/ATrader/", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function getProdSize(ByVal Product As String) As Integer
            Dim results() As Object = Me.Invoke("getProdSize", New Object() {Product})
            ' CType unboxes the returned object to Integer; if results(0) were Nothing, Visual
            ' Basic would yield 0, which cannot be told apart from a real zero size.
            Return CType(results(0), Integer)
        End Function
        
        Public Function BegingetProdSize(ByVal Product As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getProdSize", New Object() {Product}, callback, asyncState)
        End Function
        
        Public Function EndgetProdSize(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same unboxing as getProdSize; the Integer type must match what the serializer
            ' produced, or the cast throws.
            Return CType(results(0), Integer)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/GetAEDataPumpIP", RequestNamespace:="http://trader.example/ATrader/", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetAEDataPumpIP() As String
            ' Parameterless; the address is returned as a string and is not validated or parsed
            ' here.
            Dim results() As Object = Me.Invoke("GetAEDataPumpIP", New Object(-1) {})
            Return CType(results(0), String)
        End Function
        
        Public Function BeginGetAEDataPumpIP(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAEDataPumpIP", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetAEDataPumpIP(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/GetTime", RequestNamespace:="http://trader.example/ATrader/", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetTime() As String
            ' The time is returned as a string, not a Date, so any parsing and its format are the
            ' caller's concern.
            Dim results() As Object = Me.Invoke("GetTime", New Object(-1) {})
            Return CType(results(0), String)
        End Function
        
        Public Function BeginGetTime(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTime", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetTime(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/SGetAcct", RequestNamespace:="http://trader.example/ATrader/", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SGetAcct() As String
            ' Parameterless; like the other string operations the answer is whatever text the
            ' server writes into the result element.
            Dim results() As Object = Me.Invoke("SGetAcct", New Object(-1) {})
            Return CType(results(0), String)
        End Function
        
        Public Function BeginSGetAcct(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SGetAcct", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndSGetAcct(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/GetHisData", RequestNamespace:="http://trader.example/ATrader/", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetHisData(ByVal Symbol As String, ByVal STypeNo As String, ByVal StartTime As Date, ByVal EndTime As Date, ByVal StartSeq As Long) As String
            Dim results() As Object = Me.Invoke("GetHisData", New Object() {Symbol, STypeNo, StartTime, EndTime, StartSeq})
            Return CType(results(0), String)
        End Function
        
        Public Function BeginGetHisData(ByVal Symbol As String, ByVal STypeNo As String, ByVal StartTime As Date, ByVal EndTime As Date, ByVal StartSeq As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keeps the same five-value order as the blocking five-parameter GetHisData so the two
            ' paths stay interchangeable.
            Return Me.BeginInvoke("GetHisData", New Object() {Symbol, STypeNo, StartTime, EndTime, StartSeq}, callback, asyncState)
        End Function
        
        Public Function EndGetHisData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        ''' <summary>
        ''' This second GetHisData adds UserID, pwd and nChannel. RequestElementName and
        ''' ResponseElementName set the wire elements to GetHisData_Apps and
        ''' GetHisData_AppsResponse, and MessageName GetHisData1 gives the overload a distinct name,
        ''' because two methods share the name GetHisData.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/GetHisData_Apps", RequestElementName:="GetHisData_Apps", RequestNamespace:="http://trader.example/ATrader/", ResponseElementName:="GetHisData_AppsResponse", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <System.Web.Services.WebMethodAttribute(MessageName:="GetHisData1")> _
        Public Function GetHisData(ByVal Symbol As String, ByVal STypeNo As String, ByVal StartTime As Date, ByVal EndTime As Date, ByVal StartSeq As Long, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetHisData_AppsResult")> String
            ' Invoke is given GetHisData1, the MessageName, not GetHisData; the plain name would
            ' select the five-parameter overload's settings and not match this eight-value array.
            ' The return value is read from the GetHisData_AppsResult element named on the return
            ' type.
            Dim results() As Object = Me.Invoke("GetHisData1", New Object() {Symbol, STypeNo, StartTime, EndTime, StartSeq, UserID, pwd, nChannel})
            Return CType(results(0), String)
        End Function
        
        Public Function BeginGetHisData1(ByVal Symbol As String, ByVal STypeNo As String, ByVal StartTime As Date, ByVal EndTime As Date, ByVal StartSeq As Long, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Named after the MessageName rather than the overloaded method, so each overload has
            ' its own Begin and End pair; the eight values keep the blocking overload's order.
            Return Me.BeginInvoke("GetHisData1", New Object() {Symbol, STypeNo, StartTime, EndTime, StartSeq, UserID, pwd, nChannel}, callback, asyncState)
        End Function
        
        Public Function EndGetHisData1(ByVal asyncResult As System.IAsyncResult) As String
            ' Casts element 0 just like EndGetHisData; only the SOAP element names and the extra
            ' inputs differ between the two overloads.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/GetMinHisData", RequestNamespace:="http://trader.example/ATrader/", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetMinHisData(ByVal ContCode As String, ByVal StartTime As Date, ByVal EndTime As Date, ByVal StartSeq As Long) As String
            ' ContCode, the two Dates and StartSeq are sent in that order; unlike GetHisData there
            ' is no STypeNo value.
            Dim results() As Object = Me.Invoke("GetMinHisData", New Object() {ContCode, StartTime, EndTime, StartSeq})
            Return CType(results(0), String)
        End Function
        
        Public Function BeginGetMinHisData(ByVal ContCode As String, ByVal StartTime As Date, ByVal EndTime As Date, ByVal StartSeq As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same four-value array as the blocking four-parameter GetMinHisData.
            Return Me.BeginInvoke("GetMinHisData", New Object() {ContCode, StartTime, EndTime, StartSeq}, callback, asyncState)
        End Function
        
        Public Function EndGetMinHisData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        ''' <summary>
        ''' Same overload scheme as GetHisData_Apps: MessageName GetMinHisData1 separates this from
        ''' the four-parameter GetMinHisData, and the wire uses the GetMinHisData_Apps element
        ''' names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/GetMinHisData_Apps", RequestElementName:="GetMinHisData_Apps", RequestNamespace:="http://trader.example/ATrader/", ResponseElementName:="GetMinHisData_AppsResponse", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <System.Web.Services.WebMethodAttribute(MessageName:="GetMinHisData1")> _
        Public Function GetMinHisData(ByVal ContCode As String, ByVal StartTime As Date, ByVal EndTime As Date, ByVal StartSeq As Long, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetMinHisData_AppsResult")> String
            ' Again the MessageName string, GetMinHisData1, is what selects this overload's
            ' settings; the seven values must stay in parameter order.
            Dim results() As Object = Me.Invoke("GetMinHisData1", New Object() {ContCode, StartTime, EndTime, StartSeq, UserID, pwd, nChannel})
            Return CType(results(0), String)
        End Function
        
        Public Function BeginGetMinHisData1(ByVal ContCode As String, ByVal StartTime As Date, ByVal EndTime As Date, ByVal StartSeq As Long, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin and End names carry the 1 suffix from the MessageName, matching the string
            ' given to BeginInvoke.
            Return Me.BeginInvoke("GetMinHisData1", New Object() {ContCode, StartTime, EndTime, StartSeq, UserID, pwd, nChannel}, callback, asyncState)
        End Function
        
        Public Function EndGetMinHisData1(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/GetWDSIP", RequestNamespace:="http://trader.example/ATrader/", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetWDSIP(ByVal Source As String, ByVal Location As String) As String
            ' Source and Location are sent in that order; the result is a single string.
            Dim results() As Object = Me.Invoke("GetWDSIP", New Object() {Source, Location})
            Return CType(results(0), String)
        End Function
        
        Public Function BeginGetWDSIP(ByVal Source As String, ByVal Location As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Two-value array in the same order as the blocking two-parameter GetWDSIP.
            Return Me.BeginInvoke("GetWDSIP", New Object() {Source, Location}, callback, asyncState)
        End Function
        
        Public Function EndGetWDSIP(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        ''' <summary>
        ''' Third use of the overload scheme: MessageName GetWDSIP1 and the GetWDSIP_Apps element
        ''' names set this five-parameter form apart from the two-parameter GetWDSIP.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/GetWDSIP_Apps", RequestElementName:="GetWDSIP_Apps", RequestNamespace:="http://trader.example/ATrader/", ResponseElementName:="GetWDSIP_AppsResponse", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <System.Web.Services.WebMethodAttribute(MessageName:="GetWDSIP1")> _
        Public Function GetWDSIP(ByVal Source As String, ByVal Location As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetWDSIP_AppsResult")> String
            ' Selects this overload by its MessageName; Source and Location come first, followed
            ' by the same UserID, pwd and nChannel trio the other _Apps operations add.
            Dim results() As Object = Me.Invoke("GetWDSIP1", New Object() {Source, Location, UserID, pwd, nChannel})
            Return CType(results(0), String)
        End Function
        
        Public Function BeginGetWDSIP1(ByVal Source As String, ByVal Location As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Mirrors the blocking GetWDSIP1 array, with callback and asyncState kept out of the
            ' values sent.
            Return Me.BeginInvoke("GetWDSIP1", New Object() {Source, Location, UserID, pwd, nChannel}, callback, asyncState)
        End Function
        
        Public Function EndGetWDSIP1(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the string read from the GetWDSIP_AppsResult element once the asynchronous
            ' call completes or rethrows its failure.
            Return CType(results(0), String)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/GetHeartBeat", RequestNamespace:="http://trader.example/ATrader/", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetHeartBeat() As String
            ' Parameterless; a successful return shows the round trip worked, while a failure
            ' shows up as an exception from Invoke, not as a special return value.
            Dim results() As Object = Me.Invoke("GetHeartBeat", New Object(-1) {})
            Return CType(results(0), String)
        End Function
        
        Public Function BeginGetHeartBeat(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Allows the heartbeat to be sent without blocking; completion is signalled by the
            ' callback or by the IAsyncResult's wait handle.
            Return Me.BeginInvoke("GetHeartBeat", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetHeartBeat(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' For a failed heartbeat the exception is thrown here, so code using the asynchronous
            ' path must catch it at this point.
            Return CType(results(0), String)
        End Function
        
    End Class
    
End Namespace
