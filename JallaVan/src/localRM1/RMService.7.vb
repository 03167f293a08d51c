' Wraps remote trading-service operations as ordinary methods of a SOAP client: each call goes to
' the base SoapHttpClientProtocol, which serializes the arguments into a document/literal wrapped
' request, posts it, and turns the reply back into objects. Each operation has a blocking method
' that calls Invoke, a Begin method that calls BeginInvoke with the same operation name and
' argument array, and an End method that calls EndInvoke and casts the first result slot. The name
' string passed to Invoke or BeginInvoke links a call to the attributed method whose SOAP action,
' namespaces and element names shape the message. That string must match that method's name or
' message name exactly. An async call must be finished by the End method of the same operation,
' because only that method casts the result to the type the operation returns.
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
        ''' The first string becomes the SOAPAction header. Wrapped style puts the arguments as
        ''' child elements inside one element named after the method, in the given request
        ''' namespace. Literal use means the XML follows the schema directly, with no SOAP encoding
        ''' type attributes. Changing any of these strings changes the message the server must
        ''' accept.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://rmservice.example/ATrader/WithdrawMonitorStopOrder", RequestNamespace:="http://rmservice.example/ATrader/", ResponseNamespace:="http://rmservice.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function WithdrawMonitorStopOrder(ByVal OrderNo As Long, ByVal Acct As String, ByVal Contract As String, ByVal WithdrawBy As String) As String
            ' The array must list the arguments in the same order as the method's parameters,
            ' because the serializer maps array slots to parameter elements by position. Swapping
            ' Acct and Contract here would send each value under the other's element name. Invoke
            ' blocks until the reply arrives. It raises a SoapException when the server returns a
            ' fault and a WebException on transport failure, so callers see errors as exceptions
            ' rather than as a return value.
            Dim results() As Object = Me.Invoke("WithdrawMonitorStopOrder", New Object() {OrderNo, Acct, Contract, WithdrawBy})
            ' Slot 0 of the results array holds the deserialized return value; any out or ref
            ' values would follow it. If the reply carries no result element, the slot is Nothing
            ' and the String result is Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request as WithdrawMonitorStopOrder without blocking. The callback runs
        ''' when the reply arrives, and asyncState is handed back unchanged through the IAsyncResult
        ''' so the caller can match a completion to its request.
        ''' </summary>
        Public Function BeginWithdrawMonitorStopOrder(ByVal OrderNo As Long, ByVal Acct As String, ByVal Contract As String, ByVal WithdrawBy As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The operation name must be the same one used by the blocking method, because
            ' BeginInvoke uses it to find the attributed method that defines the message layout.
            Return Me.BeginInvoke("WithdrawMonitorStopOrder", New Object() {OrderNo, Acct, Contract, WithdrawBy}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult returned by BeginWithdrawMonitorStopOrder. EndInvoke waits
        ''' if the call has not finished yet, and it rethrows any fault or transport error from the
        ''' call here rather than inside the callback.
        ''' </summary>
        Public Function EndWithdrawMonitorStopOrder(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The cast to String matches the return type declared on the blocking method; the
            ' async pair has no attribute of its own, so both must agree.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Carries the full order fields, including the password and a unique key, in a single
        ''' request. Wrapped style sends each parameter as a named child element, so renaming a
        ''' parameter changes the element name the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://rmservice.example/ATrader/ReInputStopOrder", RequestNamespace:="http://rmservice.example/ATrader/", ResponseNamespace:="http://rmservice.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReInputStopOrder(ByVal DelOrderNo As Long, ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String) As Long
            ' All seventeen values must stay in parameter order. For example, m and y are both
            ' Integer, so swapping them in the array would still compile and send the month value
            ' under the year element with no error.
            Dim results() As Object = Me.Invoke("ReInputStopOrder", New Object() {DelOrderNo, accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource})
            ' The reply is converted to Long. With VB conversion rules, a missing result (Nothing)
            ' becomes 0, which a caller cannot tell apart from a real 0 returned by the server.
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' The parameter list duplicates the blocking method and adds callback and asyncState. Any
        ''' change to ReInputStopOrder's parameters must be repeated here and in the array below, or
        ''' the async request will not match the serialized layout.
        ''' </summary>
        Public Function BeginReInputStopOrder(ByVal DelOrderNo As Long, ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ReInputStopOrder", New Object() {DelOrderNo, accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pass only an IAsyncResult from BeginReInputStopOrder. A result from another operation's
        ''' Begin would be cast to Long here and could fail or give a wrong value.
        ''' </summary>
        Public Function EndReInputStopOrder(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Same parameter list as ReInputStopOrder, but under its own SOAP action and wrapper
        ''' element, so the server treats it as a separate operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://rmservice.example/ATrader/ReInputStopOrder_MultiCurr", RequestNamespace:="http://rmservice.example/ATrader/", ResponseNamespace:="http://rmservice.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReInputStopOrder_MultiCurr(ByVal DelOrderNo As Long, ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String) As Long
            ' The operation name here is the method name itself, because this overload has no
            ' MessageName. The overload below has to use its own distinct name so the two can be
            ' told apart.
            Dim results() As Object = Me.Invoke("ReInputStopOrder_MultiCurr", New Object() {DelOrderNo, accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource})
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Async form of the seventeen-argument ReInputStopOrder_MultiCurr overload. The name it
        ''' passes refers to that overload and not to the nineteen-argument one.
        ''' </summary>
        Public Function BeginReInputStopOrder_MultiCurr(ByVal DelOrderNo As Long, ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ReInputStopOrder_MultiCurr", New Object() {DelOrderNo, accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Casts to Long for either ReInputStopOrder_MultiCurr begin call, but it must be paired
        ''' with BeginReInputStopOrder_MultiCurr and not with BeginReInputStopOrder_MultiCurr1.
        ''' </summary>
        Public Function EndReInputStopOrder_MultiCurr(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Two methods share the name ReInputStopOrder_MultiCurr, so MessageName gives this
        ''' overload the client-side key ReInputStopOrder_MultiCurr1. RequestElementName and
        ''' ResponseElementName then set the names used on the wire to
        ''' ReInputStopOrder_MultiCurr_Apps and its Response element. As a result, the key used in
        ''' code and the XML element names are different strings.
        ''' </summary>
        <System.Web.Services.WebMethodAttribute(MessageName:="ReInputStopOrder_MultiCurr1"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://rmservice.example/ATrader/ReInputStopOrder_MultiCurr_Apps", RequestElementName:="ReInputStopOrder_MultiCurr_Apps", RequestNamespace:="http://rmservice.example/ATrader/", ResponseElementName:="ReInputStopOrder_MultiCurr_AppsResponse", ResponseNamespace:="http://rmservice.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReInputStopOrder_MultiCurr(ByVal DelOrderNo As Long, ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal UserID As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("ReInputStopOrder_MultiCurr_AppsResult")> Long
            ' Invoke is given the MessageName key, not the method name and not the wire element
            ' name. Passing "ReInputStopOrder_MultiCurr" here would choose the seventeen-argument
            ' overload and its layout, which does not match this nineteen-value array.
            Dim results() As Object = Me.Invoke("ReInputStopOrder_MultiCurr1", New Object() {DelOrderNo, accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, UserID, nChannel})
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' The Begin method gets the suffix 1 because it has no overloaded counterpart. It passes
        ''' the same MessageName key and the same nineteen values in order, with UserID and nChannel
        ''' last.
        ''' </summary>
        Public Function BeginReInputStopOrder_MultiCurr1(ByVal DelOrderNo As Long, ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal UserID As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ReInputStopOrder_MultiCurr1", New Object() {DelOrderNo, accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, UserID, nChannel}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pair only with BeginReInputStopOrder_MultiCurr1. The XmlElementAttribute on the blocking
        ''' method's return type is what maps the reply element
        ''' ReInputStopOrder_MultiCurr_AppsResult to results(0).
        ''' </summary>
        Public Function EndReInputStopOrder_MultiCurr1(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Sends a single UserID element and returns the server's reply as text, with no parsing on
        ''' the client side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://rmservice.example/ATrader/AllowServerStop", RequestNamespace:="http://rmservice.example/ATrader/", ResponseNamespace:="http://rmservice.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AllowServerStop(ByVal UserID As String) As String
            Dim results() As Object = Me.Invoke("AllowServerStop", New Object() {UserID})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Async form of AllowServerStop. It takes the same single argument, wrapped in a
        ''' one-element array.
        ''' </summary>
        Public Function BeginAllowServerStop(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AllowServerStop", New Object() {UserID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The result is Nothing if the reply has no result element. Callers comparing the text
        ''' should allow for that.
        ''' </summary>
        Public Function EndAllowServerStop(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The returned string is passed through unchanged. Any decoding or checking of it is left
        ''' to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://rmservice.example/ATrader/GetEncryptStr", RequestNamespace:="http://rmservice.example/ATrader/", ResponseNamespace:="http://rmservice.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEncryptStr(ByVal userid As String) As String
            Dim results() As Object = Me.Invoke("GetEncryptStr", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts GetEncryptStr without blocking. Finish it with EndGetEncryptStr using the
        ''' returned IAsyncResult.
        ''' </summary>
        Public Function BeginGetEncryptStr(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetEncryptStr", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndGetEncryptStr(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' contractString is sent as one text element. Any list or format inside it is read by the
        ''' server, not split here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://rmservice.example/ATrader/GetMarginByMarginCalculator", RequestNamespace:="http://rmservice.example/ATrader/", ResponseNamespace:="http://rmservice.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMarginByMarginCalculator(ByVal accode As String, ByVal contractString As String) As Double
            Dim results() As Object = Me.Invoke("GetMarginByMarginCalculator", New Object() {accode, contractString})
            ' The margin comes back as a Double. If the result is missing, it converts to 0.0,
            ' which looks the same as a zero margin.
            Return CType(results(0),Double)
        End Function
        
        Public Function BeginGetMarginByMarginCalculator(ByVal accode As String, ByVal contractString As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMarginByMarginCalculator", New Object() {accode, contractString}, callback, asyncState)
        End Function
        
        Public Function EndGetMarginByMarginCalculator(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Takes no arguments, so the wrapped request element is sent with no children.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://rmservice.example/ATrader/GetDefaultContracts_PAPI", RequestNamespace:="http://rmservice.example/ATrader/", ResponseNamespace:="http://rmservice.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDefaultContracts_PAPI() As String
            ' New Object(-1) {} is a zero-length array, because in VB the number in parentheses is
            ' the upper bound. Invoke needs an array even when there are no arguments, so Nothing
            ' cannot be used here.
            Dim results() As Object = Me.Invoke("GetDefaultContracts_PAPI", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Only callback and asyncState are passed; the empty argument array matches the blocking
        ''' call.
        ''' </summary>
        Public Function BeginGetDefaultContracts_PAPI(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDefaultContracts_PAPI", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetDefaultContracts_PAPI(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Single UserID argument; the reply text is returned as is.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://rmservice.example/ATrader/AllowAccumQuickTrade", RequestNamespace:="http://rmservice.example/ATrader/", ResponseNamespace:="http://rmservice.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AllowAccumQuickTrade(ByVal UserID As String) As String
            Dim results() As Object = Me.Invoke("AllowAccumQuickTrade", New Object() {UserID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginAllowAccumQuickTrade(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AllowAccumQuickTrade", New Object() {UserID}, callback, asyncState)
        End Function
        
        Public Function EndAllowAccumQuickTrade(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes no arguments and returns the server's reply string. Any parsing of it into a time
        ''' is left to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://rmservice.example/ATrader/SynTime", RequestNamespace:="http://rmservice.example/ATrader/", ResponseNamespace:="http://rmservice.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SynTime() As String
            Dim results() As Object = Me.Invoke("SynTime", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSynTime(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SynTime", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndSynTime(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The version string is sent as an argument; the server's reply is returned as text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://rmservice.example/ATrader/GetPromotion", RequestNamespace:="http://rmservice.example/ATrader/", ResponseNamespace:="http://rmservice.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPromotion(ByVal version As String) As String
            Dim results() As Object = Me.Invoke("GetPromotion", New Object() {version})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetPromotion(ByVal version As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPromotion", New Object() {version}, callback, asyncState)
        End Function
        
        Public Function EndGetPromotion(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Single Acct argument; the reply is returned without conversion.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://rmservice.example/ATrader/Game_CheckCyrirelClient", RequestNamespace:="http://rmservice.example/ATrader/", ResponseNamespace:="http://rmservice.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Game_CheckCyrirelClient(ByVal Acct As String) As String
            Dim results() As Object = Me.Invoke("Game_CheckCyrirelClient", New Object() {Acct})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGame_CheckCyrirelClient(ByVal Acct As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Game_CheckCyrirelClient", New Object() {Acct}, callback, asyncState)
        End Function
        
        Public Function EndGame_CheckCyrirelClient(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Returns whatever string the server sends for the account. Like every call here, it is
        ''' sent over the protocol's configured endpoint.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://rmservice.example/ATrader/GetAntennaPassword", RequestNamespace:="http://rmservice.example/ATrader/", ResponseNamespace:="http://rmservice.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAntennaPassword(ByVal Acct As String) As String
            Dim results() As Object = Me.Invoke("GetAntennaPassword", New Object() {Acct})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAntennaPassword(ByVal Acct As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAntennaPassword", New Object() {Acct}, callback, asyncState)
        End Function
        
        Public Function EndGetAntennaPassword(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' No-argument request; the reply is one string, with any per-contract detail left for the
        ''' caller to parse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://rmservice.example/ATrader/GetStockFutureLotSize", RequestNamespace:="http://rmservice.example/ATrader/", ResponseNamespace:="http://rmservice.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStockFutureLotSize() As String
            Dim results() As Object = Me.Invoke("GetStockFutureLotSize", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetStockFutureLotSize(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStockFutureLotSize", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetStockFutureLotSize(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Returns a Boolean. A missing result converts to False, which looks the same as a server
        ''' reply of False.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://rmservice.example/ATrader/RejectOrder_WithLimit", RequestNamespace:="http://rmservice.example/ATrader/", ResponseNamespace:="http://rmservice.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RejectOrder_WithLimit(ByVal order_no As Long, ByVal msg As String, ByVal withdrawBy As String) As Boolean
            Dim results() As Object = Me.Invoke("RejectOrder_WithLimit", New Object() {order_no, msg, withdrawBy})
            ' CType from the deserialized Object to Boolean. A fault from the server never reaches
            ' this line, because Invoke throws first.
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginRejectOrder_WithLimit(ByVal order_no As Long, ByVal msg As String, ByVal withdrawBy As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RejectOrder_WithLimit", New Object() {order_no, msg, withdrawBy}, callback, asyncState)
        End Function
        
        Public Function EndRejectOrder_WithLimit(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The SOAP action and method name spell WIthLimit with a capital I, and that exact
        ''' spelling must be kept in the string below for Invoke to find this method.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://rmservice.example/ATrader/ApproveOrder_WIthLimit", RequestNamespace:="http://rmservice.example/ATrader/", ResponseNamespace:="http://rmservice.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ApproveOrder_WIthLimit(ByVal order_no As Long, ByVal msg As String, ByVal InputBy As String) As Boolean
            Dim results() As Object = Me.Invoke("ApproveOrder_WIthLimit", New Object() {order_no, msg, InputBy})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginApproveOrder_WIthLimit(ByVal order_no As Long, ByVal msg As String, ByVal InputBy As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ApproveOrder_WIthLimit", New Object() {order_no, msg, InputBy}, callback, asyncState)
        End Function
        
        Public Function EndApproveOrder_WIthLimit(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Single UserID argument; the equity comes back as a string, not a number.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://rmservice.example/ATrader/GetSupervisorEquity", RequestNamespace:="http://rmservice.example/ATrader/", ResponseNamespace:="http://rmservice.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSupervisorEquity(ByVal UserID As String) As String
            Dim results() As Object = Me.Invoke("GetSupervisorEquity", New Object() {UserID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetSupervisorEquity(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSupervisorEquity", New Object() {UserID}, callback, asyncState)
        End Function
        
        Public Function EndGetSupervisorEquity(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' dayTrade is sent as a String element, so the server decides which values it accepts.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://rmservice.example/ATrader/GetAvgPrice_6838", RequestNamespace:="http://rmservice.example/ATrader/", ResponseNamespace:="http://rmservice.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAvgPrice_6838(ByVal accode As String, ByVal dayTrade As String) As String
            Dim results() As Object = Me.Invoke("GetAvgPrice_6838", New Object() {accode, dayTrade})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAvgPrice_6838(ByVal accode As String, ByVal dayTrade As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAvgPrice_6838", New Object() {accode, dayTrade}, callback, asyncState)
        End Function
        
        Public Function EndGetAvgPrice_6838(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Qty and price are both Integer and sit next to each other in the array, so swapping them
        ''' would compile but send each value under the other's element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://rmservice.example/ATrader/InsertPosition_6838", RequestNamespace:="http://rmservice.example/ATrader/", ResponseNamespace:="http://rmservice.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InsertPosition_6838(ByVal accode As String, ByVal contract As String, ByVal Side As String, ByVal Qty As Integer, ByVal price As Integer) As String
            ' Five values in parameter order: account, contract, side, quantity, price.
            Dim results() As Object = Me.Invoke("InsertPosition_6838", New Object() {accode, contract, Side, Qty, price})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginInsertPosition_6838(ByVal accode As String, ByVal contract As String, ByVal Side As String, ByVal Qty As Integer, ByVal price As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InsertPosition_6838", New Object() {accode, contract, Side, Qty, price}, callback, asyncState)
        End Function
        
        Public Function EndInsertPosition_6838(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' No-argument request whose whole client list comes back as one string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://rmservice.example/ATrader/GetAllowance_ClientList", RequestNamespace:="http://rmservice.example/ATrader/", ResponseNamespace:="http://rmservice.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllowance_ClientList() As String
            ' Empty argument array, for the same reason as the other parameterless calls: Invoke
            ' needs an array object.
            Dim results() As Object = Me.Invoke("GetAllowance_ClientList", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the parameterless request without blocking. The returned IAsyncResult is what
        ''' EndInvoke needs later to collect the string result and any error.
        ''' </summary>
        Public Function BeginGetAllowance_ClientList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAllowance_ClientList", New Object(-1) {}, callback, asyncState)
        End Function
        
    End Class
    
End Namespace
