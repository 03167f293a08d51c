' Client-side proxy methods for a remote trading web service over SOAP. Each method packs its
' arguments into an object array in declared order. The inherited SoapHttpClientProtocol
' serializes that array as a wrapped, literal document request, posts it over HTTP and unpacks the
' reply. Most operations come as a triple that shares one operation name: a blocking method that
' calls Invoke, a Begin method that starts the same request through BeginInvoke, and an End method
' that takes the returned IAsyncResult and calls EndInvoke to collect the result. Overloaded
' methods are told apart by a message name, which is the key Invoke receives and which maps to its
' own request element on the wire. SOAP faults and transport errors surface as exceptions from
' Invoke or EndInvoke, and the base class holds all connection state, such as the endpoint and
' timeout.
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
        ''' The first attribute argument is the SOAPAction header sent with the request. Wrapped
        ''' means UserID travels as a child element inside an element named after the operation.
        ''' Literal means it is written as plain XML under the service namespace, without SOAP
        ''' encoding rules. The action and namespace must match the server's, because a rename here
        ''' changes what the server receives even if the VB method name stays the same.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/CheckSupervisor", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function CheckSupervisor(ByVal UserID As String) As String
            ' Invoke blocks until the HTTP reply arrives and returns the deserialized values. The
            ' array must list arguments in the same order as the method's parameters, because each
            ' position is written as the element of the parameter at that index.
            Dim results() As Object = Me.Invoke("CheckSupervisor", New Object() {UserID})
            ' Index 0 holds the return value. Later indexes would hold ByRef parameters, and this
            ' method has none. A Nothing in results(0) passes through CType to String as Nothing,
            ' not as an empty string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends the same CheckSupervisor request without blocking the caller. The callback runs
        ''' when the reply is ready, and asyncState comes back through IAsyncResult.AsyncState so
        ''' the caller can tell one completion from another.
        ''' </summary>
        Public Function BeginCheckSupervisor(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckSupervisor", New Object() {UserID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult that BeginCheckSupervisor produced. EndInvoke waits if the
        ''' call has not finished, and it rethrows here any fault raised during the round trip.
        ''' </summary>
        Public Function EndCheckSupervisor(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same wrapped, literal binding as CheckSupervisor, but keyed by accode. This is the
        ''' one-argument overload, so it needs no message name and is sent under its own method
        ''' name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/RecoverOrders", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function RecoverOrders(ByVal accode As String) As String
            ' RecoverOrders is overloaded in this class. This one-argument form passes the plain
            ' name, and the eight-argument form passes RecoverOrders1, so each Invoke resolves to
            ' its own parameter layout.
            Dim results() As Object = Me.Invoke("RecoverOrders", New Object() {accode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the one-argument RecoverOrders request asynchronously. Pair it only with
        ''' EndRecoverOrders, not EndRecoverOrders1, so the reply is read with the matching layout.
        ''' </summary>
        Public Function BeginRecoverOrders(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RecoverOrders", New Object() {accode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Collects the string result of BeginRecoverOrders. Any server fault for that request is
        ''' thrown from this call.
        ''' </summary>
        Public Function EndRecoverOrders(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Has the same single accode argument as RecoverOrders, but a distinct SOAPAction and
        ''' request element. The server therefore treats it as a separate operation even though the
        ''' caller-side signature is identical.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/RecoverOrders_AHFT", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function RecoverOrders_AHFT(ByVal accode As String) As String
            ' The operation name here must match the method name exactly, suffix included, or
            ' Invoke cannot find the metadata for this call.
            Dim results() As Object = Me.Invoke("RecoverOrders_AHFT", New Object() {accode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous form of RecoverOrders_AHFT. The same accode value goes into a one-element
        ''' array, exactly as in the blocking call.
        ''' </summary>
        Public Function BeginRecoverOrders_AHFT(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RecoverOrders_AHFT", New Object() {accode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes the RecoverOrders_AHFT call. It blocks if the reply is still pending and
        ''' returns results(0) as a String.
        ''' </summary>
        Public Function EndRecoverOrders_AHFT(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' RequestElementName and ResponseElementName override the wire names. This overload is
        ''' sent as a RecoverOrders_Apps element, and its reply is read from
        ''' RecoverOrders_AppsResponse. The WebMethod MessageName RecoverOrders1 is the key Invoke
        ''' uses to pick this overload instead of the one-argument RecoverOrders.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/RecoverOrders_Apps", RequestElementName:="RecoverOrders_Apps", RequestNamespace:="http://trading.example/ATrader/", ResponseElementName:="RecoverOrders_AppsResponse", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         System.Web.Services.WebMethodAttribute(MessageName:="RecoverOrders1")> _
        Public Function RecoverOrders(ByVal accode As String, ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal nView As Integer, ByVal nMode As Integer, ByVal nOrder As Integer, ByVal lRefNo As Long) As <System.Xml.Serialization.XmlElementAttribute("RecoverOrders_AppsResult")> String
            ' Eight values in declared order: accode, UserID, Pwd, nChannel, nView, nMode, nOrder,
            ' lRefNo. The four Integers and the Long are boxed into the Object array, and each
            ' becomes its own child element of RecoverOrders_Apps. Passing RecoverOrders here
            ' instead of RecoverOrders1 would select the one-argument overload's layout.
            Dim results() As Object = Me.Invoke("RecoverOrders1", New Object() {accode, UserID, Pwd, nChannel, nView, nMode, nOrder, lRefNo})
            ' The XmlElement attribute on the return type names the result element
            ' RecoverOrders_AppsResult, and that element's text is what arrives in results(0).
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The Begin and End names carry the 1 suffix of the message name, so this asynchronous
        ''' pair is not overloaded even though the synchronous method is. Arguments go in the same
        ''' eight-slot order as the blocking call.
        ''' </summary>
        Public Function BeginRecoverOrders1(ByVal accode As String, ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal nView As Integer, ByVal nMode As Integer, ByVal nOrder As Integer, ByVal lRefNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RecoverOrders1", New Object() {accode, UserID, Pwd, nChannel, nView, nMode, nOrder, lRefNo}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Use only with an IAsyncResult from BeginRecoverOrders1. The result is read with the
        ''' RecoverOrders_Apps response layout.
        ''' </summary>
        Public Function EndRecoverOrders1(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Two string arguments. For example, GetAvgPrice("A1", "Y") builds {"A1", "Y"}, which
        ''' writes accode as "A1" and dayTrade as "Y" inside a GetAvgPrice element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetAvgPrice", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetAvgPrice(ByVal accode As String, ByVal dayTrade As String) As String
            ' The order accode then dayTrade matters: swapping the two array slots would send each
            ' value under the other parameter's element name.
            Dim results() As Object = Me.Invoke("GetAvgPrice", New Object() {accode, dayTrade})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking form of the two-argument GetAvgPrice. The callback fires once the reply is
        ''' available.
        ''' </summary>
        Public Function BeginGetAvgPrice(ByVal accode As String, ByVal dayTrade As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAvgPrice", New Object() {accode, dayTrade}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the two-argument GetAvgPrice and returns its string result.
        ''' </summary>
        Public Function EndGetAvgPrice(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Attribute order differs from RecoverOrders1 but has no effect. MessageName GetAvgPrice1
        ''' selects this overload for Invoke, and the wire uses the GetAvgPrice_Apps request element
        ''' and action.
        ''' </summary>
        <System.Web.Services.WebMethodAttribute(MessageName:="GetAvgPrice1"), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetAvgPrice_Apps", RequestElementName:="GetAvgPrice_Apps", RequestNamespace:="http://trading.example/ATrader/", ResponseElementName:="GetAvgPrice_AppsResponse", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetAvgPrice(ByVal accode As String, ByVal dayTrade As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetAvgPrice_AppsResult")> String
            ' Five slots in order: accode, dayTrade, UserID, pwd, nChannel. The first two mirror
            ' the short overload, so the extra three only add elements after them.
            Dim results() As Object = Me.Invoke("GetAvgPrice1", New Object() {accode, dayTrade, UserID, pwd, nChannel})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous form of the five-argument overload, named with the message-name suffix.
        ''' </summary>
        Public Function BeginGetAvgPrice1(ByVal accode As String, ByVal dayTrade As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAvgPrice1", New Object() {accode, dayTrade, UserID, pwd, nChannel}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the GetAvgPrice_AppsResult string for a call started by BeginGetAvgPrice1.
        ''' </summary>
        Public Function EndGetAvgPrice1(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends contract and UserID as two wrapped elements of a QuoteRequest element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/QuoteRequest", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function QuoteRequest(ByVal contract As String, ByVal UserID As String) As String
            ' Two-element array in declared order: contract first, UserID second.
            Dim results() As Object = Me.Invoke("QuoteRequest", New Object() {contract, UserID})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the two-argument QuoteRequest without waiting for the reply.
        ''' </summary>
        Public Function BeginQuoteRequest(ByVal contract As String, ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("QuoteRequest", New Object() {contract, UserID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for and returns the reply of BeginQuoteRequest, or throws its fault.
        ''' </summary>
        Public Function EndQuoteRequest(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' MessageName QuoteRequest1 keeps this four-argument overload apart from the two-argument
        ''' QuoteRequest. On the wire, the request element and SOAPAction are QuoteRequest_Apps.
        ''' </summary>
        <System.Web.Services.WebMethodAttribute(MessageName:="QuoteRequest1"), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/QuoteRequest_Apps", RequestElementName:="QuoteRequest_Apps", RequestNamespace:="http://trading.example/ATrader/", ResponseElementName:="QuoteRequest_AppsResponse", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function QuoteRequest(ByVal contract As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("QuoteRequest_AppsResult")> String
            ' Four slots: contract, UserID, pwd, nChannel. nChannel is boxed from Integer and
            ' written as a numeric element.
            Dim results() As Object = Me.Invoke("QuoteRequest1", New Object() {contract, UserID, pwd, nChannel})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous pair for the four-argument overload, using the same message name as the
        ''' blocking call.
        ''' </summary>
        Public Function BeginQuoteRequest1(ByVal contract As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("QuoteRequest1", New Object() {contract, UserID, pwd, nChannel}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reads the QuoteRequest_AppsResult value from the finished call.
        ''' </summary>
        Public Function EndQuoteRequest1(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Single UserID argument, returning one string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/RequestList", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function RequestList(ByVal UserID As String) As String
            ' One-element array holding UserID.
            Dim results() As Object = Me.Invoke("RequestList", New Object() {UserID})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts RequestList asynchronously. Pair it with EndRequestList.
        ''' </summary>
        Public Function BeginRequestList(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RequestList", New Object() {UserID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the string reply of a RequestList started with BeginRequestList.
        ''' </summary>
        Public Function EndRequestList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Declared as a Sub because the operation returns nothing. ErrorTime and Status are plain
        ''' strings, so any time format is whatever the caller builds.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/WriteErrorLog", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Sub WriteErrorLog(ByVal UserID As String, ByVal ErrorMsg As String, ByVal ErrorTime As String, ByVal Status As String)
            ' The returned array is discarded, but Invoke still waits for the HTTP reply. A server
            ' fault therefore throws here, and the caller stays blocked for the whole round trip.
            Me.Invoke("WriteErrorLog", New Object() {UserID, ErrorMsg, ErrorTime, Status})
        End Sub
        
        ''' <summary>
        ''' Lets the error log be sent without holding up the caller. The four values are packed in
        ''' the same order as the blocking call.
        ''' </summary>
        Public Function BeginWriteErrorLog(ByVal UserID As String, ByVal ErrorMsg As String, ByVal ErrorTime As String, ByVal Status As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("WriteErrorLog", New Object() {UserID, ErrorMsg, ErrorTime, Status}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must still be called to finish the request and see any fault, even though no value comes
        ''' back.
        ''' </summary>
        Public Sub EndWriteErrorLog(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        ''' <summary>
        ''' Sends only UserID and returns nothing. Completion of Invoke means the server answered
        ''' without a fault.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/LogOut", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Sub LogOut(ByVal UserID As String)
            ' The result array is ignored because the operation has no return element.
            Me.Invoke("LogOut", New Object() {UserID})
        End Sub
        
        ''' <summary>
        ''' Asynchronous LogOut. The request is already under way when this returns.
        ''' </summary>
        Public Function BeginLogOut(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LogOut", New Object() {UserID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes BeginLogOut and rethrows any fault from it.
        ''' </summary>
        Public Sub EndLogOut(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        ''' <summary>
        ''' Keyed by Accode rather than UserID, with its own SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/MetaStock_LogOut", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Sub MetaStock_LogOut(ByVal Accode As String)
            ' One-element array with Accode, written as the operation's only child element.
            Me.Invoke("MetaStock_LogOut", New Object() {Accode})
        End Sub
        
        ''' <summary>
        ''' Starts MetaStock_LogOut without waiting.
        ''' </summary>
        Public Function BeginMetaStock_LogOut(ByVal Accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MetaStock_LogOut", New Object() {Accode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes the call started by BeginMetaStock_LogOut.
        ''' </summary>
        Public Sub EndMetaStock_LogOut(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        ''' <summary>
        ''' MsgNo is an Integer and version a String. Both are wrapped under a GetMessage element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetMessage", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetMessage(ByVal MsgNo As Integer, ByVal version As String) As String
            ' MsgNo is boxed into the array, so a value such as 3 travels as the element text 3
            ' ahead of the version element.
            Dim results() As Object = Me.Invoke("GetMessage", New Object() {MsgNo, version})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous form of GetMessage with the same two-slot array.
        ''' </summary>
        Public Function BeginGetMessage(ByVal MsgNo As Integer, ByVal version As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMessage", New Object() {MsgNo, version}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the message text from a finished BeginGetMessage call.
        ''' </summary>
        Public Function EndGetMessage(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends a single version string and returns a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetAgreement", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetAgreement(ByVal version As String) As String
            ' One-element array holding version.
            Dim results() As Object = Me.Invoke("GetAgreement", New Object() {version})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts GetAgreement without blocking.
        ''' </summary>
        Public Function BeginGetAgreement(ByVal version As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAgreement", New Object() {version}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Collects the GetAgreement reply string.
        ''' </summary>
        Public Function EndGetAgreement(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends UserID and version and expects no return value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/UpdateVersion", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Sub UpdateVersion(ByVal UserID As String, ByVal version As String)
            ' Invoke waits for the reply even though nothing is read from it.
            Me.Invoke("UpdateVersion", New Object() {UserID, version})
        End Sub
        
        ''' <summary>
        ''' Asynchronous UpdateVersion. Arguments are packed in the same order as the blocking call.
        ''' </summary>
        Public Function BeginUpdateVersion(ByVal UserID As String, ByVal version As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UpdateVersion", New Object() {UserID, version}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes BeginUpdateVersion, surfacing any fault.
        ''' </summary>
        Public Sub EndUpdateVersion(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        ''' <summary>
        ''' Takes no arguments, so the wrapper element is sent with no children.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetDPIP", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetDPIP() As String
            ' New Object(-1) {} is a zero-length array (upper bound -1), matching the empty
            ' parameter list.
            Dim results() As Object = Me.Invoke("GetDPIP", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous GetDPIP, also passing a zero-length argument array.
        ''' </summary>
        Public Function BeginGetDPIP(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDPIP", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the GetDPIP string from a finished call.
        ''' </summary>
        Public Function EndGetDPIP(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' No-argument call returning a string, not a Date, so any date parsing happens in the
        ''' caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetLastTradingDate", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetLastTradingDate() As String
            ' Empty argument array, as for GetDPIP.
            Dim results() As Object = Me.Invoke("GetLastTradingDate", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts GetLastTradingDate asynchronously.
        ''' </summary>
        Public Function BeginGetLastTradingDate(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetLastTradingDate", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the string result of BeginGetLastTradingDate.
        ''' </summary>
        Public Function EndGetLastTradingDate(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' One of the two shown operations that return Double rather than String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetInterestRate", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetInterestRate() As Double
            ' No parameters, so the request carries only the empty GetInterestRate element.
            Dim results() As Object = Me.Invoke("GetInterestRate", New Object(-1) {})
            ' CType unboxes the Double held in results(0). Under VB conversion rules, a Nothing
            ' there would become 0 rather than throw.
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Asynchronous GetInterestRate.
        ''' </summary>
        Public Function BeginGetInterestRate(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetInterestRate", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke returns the same Object array shape, so the Double is again taken from index
        ''' 0.
        ''' </summary>
        Public Function EndGetInterestRate(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Returns a Double like GetInterestRate and takes no arguments.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetPriceRange", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetPriceRange() As Double
            ' Zero-length argument array.
            Dim results() As Object = Me.Invoke("GetPriceRange", New Object(-1) {})
            ' Unboxes the Double from the first result slot.
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Asynchronous GetPriceRange.
        ''' </summary>
        Public Function BeginGetPriceRange(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPriceRange", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes GetPriceRange and converts results(0) to Double.
        ''' </summary>
        Public Function EndGetPriceRange(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' No-argument call returning a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetEXEInfo", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetEXEInfo() As String
            ' Zero-length argument array.
            Dim results() As Object = Me.Invoke("GetEXEInfo", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts GetEXEInfo asynchronously.
        ''' </summary>
        Public Function BeginGetEXEInfo(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetEXEInfo", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the GetEXEInfo string from the finished call.
        ''' </summary>
        Public Function EndGetEXEInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same result type as GetEXEInfo, but takes an ID string and uses its own SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetEXEInfo_B2B", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetEXEInfo_B2B(ByVal ID As String) As String
            ' One-element array carrying ID.
            Dim results() As Object = Me.Invoke("GetEXEInfo_B2B", New Object() {ID})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous GetEXEInfo_B2B with the ID in a one-slot array.
        ''' </summary>
        Public Function BeginGetEXEInfo_B2B(ByVal ID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetEXEInfo_B2B", New Object() {ID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Collects the GetEXEInfo_B2B reply.
        ''' </summary>
        Public Function EndGetEXEInfo_B2B(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' No-argument call returning a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetLauncherInfo", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetLauncherInfo() As String
            ' Zero-length argument array.
            Dim results() As Object = Me.Invoke("GetLauncherInfo", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts GetLauncherInfo asynchronously.
        ''' </summary>
        Public Function BeginGetLauncherInfo(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetLauncherInfo", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the GetLauncherInfo string.
        ''' </summary>
        Public Function EndGetLauncherInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Variant of GetLauncherInfo that sends an ID string, with a distinct SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetLauncherInfo_B2B", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetLauncherInfo_B2B(ByVal ID As String) As String
            ' One-element array with ID.
            Dim results() As Object = Me.Invoke("GetLauncherInfo_B2B", New Object() {ID})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous GetLauncherInfo_B2B.
        ''' </summary>
        Public Function BeginGetLauncherInfo_B2B(ByVal ID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetLauncherInfo_B2B", New Object() {ID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes GetLauncherInfo_B2B and returns its string.
        ''' </summary>
        Public Function EndGetLauncherInfo_B2B(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends UserID and returns a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetLatestVersion", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetLatestVersion(ByVal UserID As String) As String
            ' Blocks until the reply arrives, so calling it on a UI thread stalls that thread for
            ' the whole round trip.
            Dim results() As Object = Me.Invoke("GetLatestVersion", New Object() {UserID})
            ' Takes the string result from index 0, as the other string-returning calls do.
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
