' Wraps a remote SOAP service as typed Visual Basic calls. Each public method packs its arguments
' into an Object array in declared parameter order and passes it, with an operation name, to the
' inherited Invoke or BeginInvoke, which serializes a document/literal wrapped request and posts
' it. The reply's return value comes back as element 0 of an Object array, and the method casts it
' to its declared type. Most operations come in a blocking form and a Begin/End pair; End must
' receive the IAsyncResult from its matching Begin call. Overloads that share a .NET name are kept
' apart on the wire by distinct element names and message names.
Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FutIntranetProduct
    
    Partial Public Class RMService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The first string becomes the SOAPAction header. Literal with Wrapped sends the arguments
        ''' as child elements of one element named after the method in the ATrader namespace, and
        ''' reads the reply from the matching Response element. The same settings recur on each
        ''' operation below unless an overload overrides the element names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetMaxDContract", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetMaxDContract(ByVal UserID As String) As Integer
            ' Invoke finds this method's attribute through the name string, so the string must
            ' match the method name exactly. The array is positional: its length and order must
            ' match the parameter list, here a single UserID value.
            Dim results() As Object = Me.Invoke("GetMaxDContract", New Object() {UserID})
            ' Index 0 holds the deserialized return value. An Integer result arrives boxed and
            ' CType unboxes it; if element 0 were Nothing, CType would yield 0 rather than throw,
            ' so a missing value looks like a real zero.
            Return CType(results(0), Integer)
        End Function
        
        ''' <summary>
        ''' Sends the same request without blocking and returns at once. The callback, if supplied,
        ''' runs when the reply arrives, and asyncState comes back to it through the AsyncState
        ''' property of the IAsyncResult.
        ''' </summary>
        Public Function BeginGetMaxDContract(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMaxDContract", New Object() {UserID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the call started by BeginGetMaxDContract finishes. A SOAP fault or
        ''' transport error raised during the call surfaces here, not in the Begin call, so skipping
        ''' End hides failures.
        ''' </summary>
        Public Function EndGetMaxDContract(ByVal asyncResult As System.IAsyncResult) As Integer
            ' EndInvoke returns the same array shape as Invoke, so the Integer is again read from
            ' index 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), Integer)
        End Function
        
        ''' <summary>
        ''' Sends three strings: the user, the current value and the new value. The reply is a
        ''' string whose meaning is set by the service; nothing here checks it for success.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/ChangePwd", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function ChangePwd(ByVal UserID As String, ByVal Opwd As String, ByVal Npwd As String) As String
            ' Order matters: element names on the wire follow the parameter list, but values are
            ' taken by array position, so swapping Opwd and Npwd here would silently swap what the
            ' service receives.
            Dim results() As Object = Me.Invoke("ChangePwd", New Object() {UserID, Opwd, Npwd})
            ' A Nothing result passes through CType as Nothing, so callers get Nothing rather than
            ' an empty string when no value is returned.
            Return CType(results(0), String)
        End Function
        
        ''' <summary>
        ''' Async counterpart of ChangePwd; the three values are packed in the same order as the
        ''' blocking call.
        ''' </summary>
        Public Function BeginChangePwd(ByVal UserID As String, ByVal Opwd As String, ByVal Npwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ChangePwd", New Object() {UserID, Opwd, Npwd}, callback, asyncState)
        End Function
        
        Public Function EndChangePwd(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        ''' <summary>
        ''' Parameterless operation; the reply is a single string returned as sent by the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetContracts", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetContracts() As String
            ' New Object(-1) {} declares an array with upper bound -1, that is, zero elements,
            ' matching the empty parameter list. Invoke still sends an empty wrapper element named
            ' GetContracts.
            Dim results() As Object = Me.Invoke("GetContracts", New Object(-1) {})
            Return CType(results(0), String)
        End Function
        
        ''' <summary>
        ''' Takes only the callback and state, since the operation itself has no arguments.
        ''' </summary>
        Public Function BeginGetContracts(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetContracts", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetContracts(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetDefaultContracts", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetDefaultContracts() As String
            ' Same empty-argument pattern as GetContracts, but a distinct SOAPAction and wire
            ' element, so the service treats it as a separate operation.
            Dim results() As Object = Me.Invoke("GetDefaultContracts", New Object(-1) {})
            ' Returned as raw text; any structure inside it is left to the caller to parse.
            Return CType(results(0), String)
        End Function
        
        Public Function BeginGetDefaultContracts(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDefaultContracts", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetDefaultContracts(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/CheckSupervisor", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function CheckSupervisor(ByVal UserID As String) As String
            ' One UserID value is sent and the service's string reply is returned unchanged. No
            ' interpretation of that string is done here.
            Dim results() As Object = Me.Invoke("CheckSupervisor", New Object() {UserID})
            Return CType(results(0), String)
        End Function
        
        ''' <summary>
        ''' Async form of CheckSupervisor; pair it with EndCheckSupervisor using the returned
        ''' IAsyncResult.
        ''' </summary>
        Public Function BeginCheckSupervisor(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckSupervisor", New Object() {UserID}, callback, asyncState)
        End Function
        
        Public Function EndCheckSupervisor(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        ''' <summary>
        ''' This one-argument overload keeps the plain wire name RecoverOrders. The eight-argument
        ''' overload further down shares the .NET name but maps to a different wire operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/RecoverOrders", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function RecoverOrders(ByVal accode As String) As String
            ' The name string RecoverOrders selects this overload's metadata, which expects
            ' exactly one value, the account code.
            Dim results() As Object = Me.Invoke("RecoverOrders", New Object() {accode})
            Return CType(results(0), String)
        End Function
        
        Public Function BeginRecoverOrders(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RecoverOrders", New Object() {accode}, callback, asyncState)
        End Function
        
        Public Function EndRecoverOrders(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        ''' <summary>
        ''' A separate operation from RecoverOrders that takes the same single accode argument. Both
        ''' the name string and the SOAPAction carry the _AHFT suffix, so they must change together
        ''' if the operation is renamed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/RecoverOrders_AHFT", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function RecoverOrders_AHFT(ByVal accode As String) As String
            Dim results() As Object = Me.Invoke("RecoverOrders_AHFT", New Object() {accode})
            Return CType(results(0), String)
        End Function
        
        ''' <summary>
        ''' Async form of RecoverOrders_AHFT, packing the same one-element array.
        ''' </summary>
        Public Function BeginRecoverOrders_AHFT(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RecoverOrders_AHFT", New Object() {accode}, callback, asyncState)
        End Function
        
        Public Function EndRecoverOrders_AHFT(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        ''' <summary>
        ''' VB overloads share the .NET name RecoverOrders, so RequestElementName and
        ''' ResponseElementName pin this overload to the RecoverOrders_Apps wire operation.
        ''' MessageName gives it the distinct key RecoverOrders1 inside the proxy. The reply value
        ''' is read from the RecoverOrders_AppsResult element named on the return type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/RecoverOrders_Apps", RequestElementName:="RecoverOrders_Apps", RequestNamespace:="http://trading.example/ATrader/", ResponseElementName:="RecoverOrders_AppsResponse", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         System.Web.Services.WebMethodAttribute(MessageName:="RecoverOrders1")> _
        Public Function RecoverOrders(ByVal accode As String, ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal nView As Integer, ByVal nMode As Integer, ByVal nOrder As Integer, ByVal lRefNo As Long) As <System.Xml.Serialization.XmlElementAttribute("RecoverOrders_AppsResult")> String
            ' For this overload Invoke is keyed by the MessageName, so RecoverOrders1 is passed
            ' rather than RecoverOrders; the plain name would select the one-argument overload
            ' instead. The eight values go in declared order, and lRefNo is serialized as a 64-bit
            ' xsd:long.
            Dim results() As Object = Me.Invoke("RecoverOrders1", New Object() {accode, UserID, Pwd, nChannel, nView, nMode, nOrder, lRefNo})
            Return CType(results(0), String)
        End Function
        
        ''' <summary>
        ''' Carries the 1 suffix so that its name matches the MessageName, and it posts the same
        ''' eight-value request as the blocking overload.
        ''' </summary>
        Public Function BeginRecoverOrders1(ByVal accode As String, ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal nView As Integer, ByVal nMode As Integer, ByVal nOrder As Integer, ByVal lRefNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RecoverOrders1", New Object() {accode, UserID, Pwd, nChannel, nView, nMode, nOrder, lRefNo}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a call started by BeginRecoverOrders1. Passing an IAsyncResult from a
        ''' different Begin method would read the wrong operation's result array.
        ''' </summary>
        Public Function EndRecoverOrders1(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        ''' <summary>
        ''' Sends the account code and dayTrade, both as text, and returns the service's string
        ''' reply unparsed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetAvgPrice", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetAvgPrice(ByVal accode As String, ByVal dayTrade As String) As String
            Dim results() As Object = Me.Invoke("GetAvgPrice", New Object() {accode, dayTrade})
            Return CType(results(0), String)
        End Function
        
        Public Function BeginGetAvgPrice(ByVal accode As String, ByVal dayTrade As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAvgPrice", New Object() {accode, dayTrade}, callback, asyncState)
        End Function
        
        Public Function EndGetAvgPrice(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        ''' <summary>
        ''' Same overload scheme as RecoverOrders_Apps: this GetAvgPrice overload is sent as the
        ''' GetAvgPrice_Apps element under the proxy key GetAvgPrice1. Its reply is read from
        ''' GetAvgPrice_AppsResult.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetAvgPrice_Apps", RequestElementName:="GetAvgPrice_Apps", RequestNamespace:="http://trading.example/ATrader/", ResponseElementName:="GetAvgPrice_AppsResponse", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         System.Web.Services.WebMethodAttribute(MessageName:="GetAvgPrice1")> _
        Public Function GetAvgPrice(ByVal accode As String, ByVal dayTrade As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetAvgPrice_AppsResult")> String
            ' Five values in order: accode, dayTrade, UserID, pwd, nChannel. nChannel goes out as
            ' an xsd:int; using the plain name GetAvgPrice here would select the two-argument
            ' overload.
            Dim results() As Object = Me.Invoke("GetAvgPrice1", New Object() {accode, dayTrade, UserID, pwd, nChannel})
            Return CType(results(0), String)
        End Function
        
        ''' <summary>
        ''' Async pair for the five-argument overload, named with the 1 suffix to match its
        ''' MessageName.
        ''' </summary>
        Public Function BeginGetAvgPrice1(ByVal accode As String, ByVal dayTrade As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAvgPrice1", New Object() {accode, dayTrade, UserID, pwd, nChannel}, callback, asyncState)
        End Function
        
        Public Function EndGetAvgPrice1(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        ''' <summary>
        ''' Sends a contract and a UserID, in that order, and returns the string reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/QuoteRequest", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function QuoteRequest(ByVal contract As String, ByVal UserID As String) As String
            Dim results() As Object = Me.Invoke("QuoteRequest", New Object() {contract, UserID})
            Return CType(results(0), String)
        End Function
        
        Public Function BeginQuoteRequest(ByVal contract As String, ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("QuoteRequest", New Object() {contract, UserID}, callback, asyncState)
        End Function
        
        Public Function EndQuoteRequest(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        ''' <summary>
        ''' This QuoteRequest overload goes out as the QuoteRequest_Apps element under the key
        ''' QuoteRequest1, and its result is read from QuoteRequest_AppsResult. That keeps it apart
        ''' from the two-argument QuoteRequest above.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/QuoteRequest_Apps", RequestElementName:="QuoteRequest_Apps", RequestNamespace:="http://trading.example/ATrader/", ResponseElementName:="QuoteRequest_AppsResponse", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         System.Web.Services.WebMethodAttribute(MessageName:="QuoteRequest1")> _
        Public Function QuoteRequest(ByVal contract As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("QuoteRequest_AppsResult")> String
            ' Four values in order: contract, UserID, pwd, nChannel. The key QuoteRequest1 must
            ' match the MessageName on this method.
            Dim results() As Object = Me.Invoke("QuoteRequest1", New Object() {contract, UserID, pwd, nChannel})
            Return CType(results(0), String)
        End Function
        
        ''' <summary>
        ''' Async pair for the four-argument overload; EndQuoteRequest1 reads its string result.
        ''' </summary>
        Public Function BeginQuoteRequest1(ByVal contract As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("QuoteRequest1", New Object() {contract, UserID, pwd, nChannel}, callback, asyncState)
        End Function
        
        Public Function EndQuoteRequest1(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/RequestList", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function RequestList(ByVal UserID As String) As String
            ' Sends one UserID and returns the list as the raw string the service sends back.
            Dim results() As Object = Me.Invoke("RequestList", New Object() {UserID})
            Return CType(results(0), String)
        End Function
        
        Public Function BeginRequestList(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RequestList", New Object() {UserID}, callback, asyncState)
        End Function
        
        Public Function EndRequestList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        ''' <summary>
        ''' Has no return value. ErrorTime and Status travel as plain strings, so their format is
        ''' whatever the caller builds.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/WriteErrorLog", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Sub WriteErrorLog(ByVal UserID As String, ByVal ErrorMsg As String, ByVal ErrorTime As String, ByVal Status As String)
            ' Invoke still waits for the response even though its result array is discarded here.
            ' A fault from the service is therefore still raised to the caller.
            Me.Invoke("WriteErrorLog", New Object() {UserID, ErrorMsg, ErrorTime, Status})
        End Sub
        
        Public Function BeginWriteErrorLog(ByVal UserID As String, ByVal ErrorMsg As String, ByVal ErrorTime As String, ByVal Status As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("WriteErrorLog", New Object() {UserID, ErrorMsg, ErrorTime, Status}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Still needs to be called to finish the call and observe any fault, though there is no
        ''' result to read.
        ''' </summary>
        Public Sub EndWriteErrorLog(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/LogOut", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Sub LogOut(ByVal UserID As String)
            ' Blocking call with no reply value; an exception here means the service or transport
            ' failed, not that the user was unknown.
            Me.Invoke("LogOut", New Object() {UserID})
        End Sub
        
        Public Function BeginLogOut(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LogOut", New Object() {UserID}, callback, asyncState)
        End Function
        
        Public Sub EndLogOut(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/MetaStock_LogOut", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Sub MetaStock_LogOut(ByVal Accode As String)
            Me.Invoke("MetaStock_LogOut", New Object() {Accode})
        End Sub
        
        Public Function BeginMetaStock_LogOut(ByVal Accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MetaStock_LogOut", New Object() {Accode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes BeginMetaStock_LogOut; any fault raised during the call surfaces here.
        ''' </summary>
        Public Sub EndMetaStock_LogOut(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetMessage", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetMessage(ByVal MsgNo As Integer, ByVal version As String) As String
            ' MsgNo goes out as an xsd:int and version as text, in that order; the message text
            ' comes back as a string.
            Dim results() As Object = Me.Invoke("GetMessage", New Object() {MsgNo, version})
            Return CType(results(0), String)
        End Function
        
        Public Function BeginGetMessage(ByVal MsgNo As Integer, ByVal version As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMessage", New Object() {MsgNo, version}, callback, asyncState)
        End Function
        
        Public Function EndGetMessage(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetAgreement", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetAgreement(ByVal version As String) As String
            ' Sends only the version string and returns the agreement content as the service
            ' supplies it.
            Dim results() As Object = Me.Invoke("GetAgreement", New Object() {version})
            Return CType(results(0), String)
        End Function
        
        Public Function BeginGetAgreement(ByVal version As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAgreement", New Object() {version}, callback, asyncState)
        End Function
        
        Public Function EndGetAgreement(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/UpdateVersion", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Sub UpdateVersion(ByVal UserID As String, ByVal version As String)
            ' Sends UserID then version and discards the empty result array; like the other Sub
            ' operations, failures still arrive as exceptions.
            Me.Invoke("UpdateVersion", New Object() {UserID, version})
        End Sub
        
        Public Function BeginUpdateVersion(ByVal UserID As String, ByVal version As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UpdateVersion", New Object() {UserID, version}, callback, asyncState)
        End Function
        
        Public Sub EndUpdateVersion(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetDPIP", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetDPIP() As String
            ' Parameterless, using the same zero-element array idiom as GetContracts.
            Dim results() As Object = Me.Invoke("GetDPIP", New Object(-1) {})
            Return CType(results(0), String)
        End Function
        
        Public Function BeginGetDPIP(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDPIP", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetDPIP(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetLastTradingDate", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetLastTradingDate() As String
            ' The date arrives as a string rather than a DateTime, so no date parsing or culture
            ' conversion happens in this call.
            Dim results() As Object = Me.Invoke("GetLastTradingDate", New Object(-1) {})
            Return CType(results(0), String)
        End Function
        
        Public Function BeginGetLastTradingDate(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetLastTradingDate", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetLastTradingDate(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetInterestRate", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetInterestRate() As Double
            Dim results() As Object = Me.Invoke("GetInterestRate", New Object(-1) {})
            ' Unboxes a Double. If element 0 were Nothing, CType would give 0.0, which cannot be
            ' told apart from a genuine zero rate.
            Return CType(results(0), Double)
        End Function
        
        Public Function BeginGetInterestRate(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Async form of GetInterestRate; EndGetInterestRate applies the same Double cast.
            Return Me.BeginInvoke("GetInterestRate", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetInterestRate(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), Double)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetPriceRange", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetPriceRange() As Double
            Dim results() As Object = Me.Invoke("GetPriceRange", New Object(-1) {})
            ' Same Double unboxing as GetInterestRate; a returned value of 2.5 comes back as 2.5
            ' with no rounding or scaling applied here.
            Return CType(results(0), Double)
        End Function
        
        Public Function BeginGetPriceRange(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPriceRange", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetPriceRange(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), Double)
        End Function
        
        ''' <summary>
        ''' Parameterless operation that returns text; here it is offered as a blocking call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetEXEInfo", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetEXEInfo() As String
            ' The empty array again maps to an empty request element; the string at index 0 is
            ' returned as-is, or Nothing if the service sends no value.
            Dim results() As Object = Me.Invoke("GetEXEInfo", New Object(-1) {})
            Return CType(results(0), String)
        End Function
        
    End Class
    
End Namespace
