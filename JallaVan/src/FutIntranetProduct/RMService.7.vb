' Exposes operations of a remote SOAP service as VB methods on a client proxy, most offered three
' ways: a blocking call, a Begin call that starts the request and returns an IAsyncResult, and an
' End call that collects the reply. Every method packs its arguments into an Object array in
' declaration order. It hands that array to the inherited Invoke or BeginInvoke along with an
' operation name, and reads element 0 of the returned array as the reply. The attributes on each
' blocking method tell the base SoapHttpClientProtocol which SOAPAction header, namespaces and
' wrapper element names to use, and the Begin and End calls for the same operation reach that
' metadata through the shared operation name. The class shown declares no fields, so the only
' state between calls is what the inherited protocol object holds, such as its Url, and an End
' call needs the IAsyncResult from its matching Begin call.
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
        
        ''' <summary>
        ''' The first attribute argument becomes the SOAPAction HTTP header. Literal use with
        ''' Wrapped style sends the arguments as child elements of a wrapper element named after the
        ''' operation, in RequestNamespace, so both the action and the namespaces must match the
        ''' service's contract exactly or the server will not recognise the call. Each blocking
        ''' method below carries an attribute of this same shape.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading-service.example/ATrader/isFirstLogin", RequestNamespace:="http://trading-service.example/ATrader/", ResponseNamespace:="http://trading-service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function isFirstLogin(ByVal UserID As String) As String
            ' Invoke serializes the argument array, posts it to the inherited Url and returns an
            ' Object array holding the return value first, then any out values. A SOAP fault is
            ' thrown as SoapException and a transport failure as WebException, so no result is
            ' returned in those cases.
            Dim results() As Object = Me.Invoke("isFirstLogin", New Object() {UserID})
            ' Under Option Strict Off this CType is a runtime conversion. A reply of Nothing stays
            ' Nothing for String, so callers must handle a null result as well as any text the
            ' service sends.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same isFirstLogin request without blocking. The string "isFirstLogin" links
        ''' it to the attribute on the blocking method. callback, if supplied, runs when the reply
        ''' arrives, and asyncState is carried unchanged in the returned IAsyncResult for the
        ''' caller's own use.
        ''' </summary>
        Public Function BeginisFirstLogin(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("isFirstLogin", New Object() {UserID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult that BeginisFirstLogin returned. EndInvoke waits if the
        ''' request is still running, and any fault or network error from the call is thrown here
        ''' rather than from the Begin call.
        ''' </summary>
        Public Function EndisFirstLogin(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Applies the same conversion as the blocking isFirstLogin, so both paths give the
            ' same String for the same reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends UserID and Password as two child elements of the wrapper and returns the service's
        ''' text unchanged. The client does no parsing or checking of that text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading-service.example/ATrader/checkValidPassword", RequestNamespace:="http://trading-service.example/ATrader/", ResponseNamespace:="http://trading-service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function checkValidPassword(ByVal UserID As String, ByVal Password As String) As String
            ' The array order UserID, Password must match the method's parameter order, because
            ' Invoke pairs values with parameters by position, not by name. Swapping them would
            ' send each value under the other element name.
            Dim results() As Object = Me.Invoke("checkValidPassword", New Object() {UserID, Password})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous form of checkValidPassword: the argument array is built in the same order
        ''' as in the blocking call, and the reply is read through EndcheckValidPassword.
        ''' </summary>
        Public Function BegincheckValidPassword(ByVal UserID As String, ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("checkValidPassword", New Object() {UserID, Password}, callback, asyncState)
        End Function
        
        Public Function EndcheckValidPassword(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke returns the same array layout as Invoke, so slot 0 again holds the String
            ' reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes the same single argument as isFirstLogin but is a separate operation with its own
        ''' SOAPAction and wrapper element, so the server dispatches it independently of
        ''' isFirstLogin.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading-service.example/ATrader/isFirstLogin_new", RequestNamespace:="http://trading-service.example/ATrader/", ResponseNamespace:="http://trading-service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function isFirstLogin_new(ByVal UserID As String) As String
            Dim results() As Object = Me.Invoke("isFirstLogin_new", New Object() {UserID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginisFirstLogin_new(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Reuses the operation name "isFirstLogin_new" so the asynchronous request carries the
            ' same SOAPAction and wrapper as the blocking call.
            Return Me.BeginInvoke("isFirstLogin_new", New Object() {UserID}, callback, asyncState)
        End Function
        
        Public Function EndisFirstLogin_new(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Returns whatever text the service sends for the given UserID. There is no client-side
        ''' validation, and a Nothing reply reaches the caller as Nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading-service.example/ATrader/getePasswordKey", RequestNamespace:="http://trading-service.example/ATrader/", ResponseNamespace:="http://trading-service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getePasswordKey(ByVal UserID As String) As String
            Dim results() As Object = Me.Invoke("getePasswordKey", New Object() {UserID})
            Return CType(results(0),String)
        End Function
        
        Public Function BegingetePasswordKey(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts getePasswordKey without blocking. Its result is only available through
            ' EndgetePasswordKey with this IAsyncResult.
            Return Me.BeginInvoke("getePasswordKey", New Object() {UserID}, callback, asyncState)
        End Function
        
        Public Function EndgetePasswordKey(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The first of several operations whose reply is converted to Double. The serializer reads
        ''' the response element as a double, so CType mostly unboxes it. If results(0) is Nothing,
        ''' the VB conversion yields 0 rather than an error.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading-service.example/ATrader/Equity", RequestNamespace:="http://trading-service.example/ATrader/", ResponseNamespace:="http://trading-service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Equity(ByVal accode As String) As Double
            Dim results() As Object = Me.Invoke("Equity", New Object() {accode})
            ' For example, a response element holding 1500.25 arrives as a boxed Double 1500.25 in
            ' results(0) and is returned as that value.
            Return CType(results(0),Double)
        End Function
        
        Public Function BeginEquity(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous form of Equity with the same single-argument array.
            Return Me.BeginInvoke("Equity", New Object() {accode}, callback, asyncState)
        End Function
        
        Public Function EndEquity(ByVal asyncResult As System.IAsyncResult) As Double
            ' Converts with the same rule as Equity, so synchronous and asynchronous calls for the
            ' same accode and the same server reply give the same Double.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' The one-argument Equity_MultiCurr. It has no WebMethodAttribute, so its message name is
        ''' its VB name and Invoke finds it under "Equity_MultiCurr". The four-argument overload
        ''' further down must therefore use a different message name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading-service.example/ATrader/Equity_MultiCurr", RequestNamespace:="http://trading-service.example/ATrader/", ResponseNamespace:="http://trading-service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Equity_MultiCurr(ByVal accode As String) As Double
            Dim results() As Object = Me.Invoke("Equity_MultiCurr", New Object() {accode})
            Return CType(results(0),Double)
        End Function
        
        Public Function BeginEquity_MultiCurr(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Passing "Equity_MultiCurr" here selects the one-argument metadata, which matches the
            ' one-element array.
            Return Me.BeginInvoke("Equity_MultiCurr", New Object() {accode}, callback, asyncState)
        End Function
        
        Public Function EndEquity_MultiCurr(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Same shape as Equity: one accode argument with a Double reply, and Nothing converts to
        ''' 0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading-service.example/ATrader/GetMarginLimit", RequestNamespace:="http://trading-service.example/ATrader/", ResponseNamespace:="http://trading-service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMarginLimit(ByVal accode As String) As Double
            Dim results() As Object = Me.Invoke("GetMarginLimit", New Object() {accode})
            Return CType(results(0),Double)
        End Function
        
        Public Function BeginGetMarginLimit(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous form of GetMarginLimit. The reply is read through EndGetMarginLimit.
            Return Me.BeginInvoke("GetMarginLimit", New Object() {accode}, callback, asyncState)
        End Function
        
        Public Function EndGetMarginLimit(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' RequestElementName and ResponseElementName replace the default wrapper names, so on the
        ''' wire this overload is the operation Equity_MultiCurr_Apps with response element
        ''' Equity_MultiCurr_AppsResponse. The XmlElementAttribute on the return type names the
        ''' result element Equity_MultiCurr_AppsResult. All three names must match the service or
        ''' the reply cannot be read.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading-service.example/ATrader/Equity_MultiCurr_Apps", RequestElementName:="Equity_MultiCurr_Apps", RequestNamespace:="http://trading-service.example/ATrader/", ResponseElementName:="Equity_MultiCurr_AppsResponse", ResponseNamespace:="http://trading-service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <System.Web.Services.WebMethodAttribute(MessageName:="Equity_MultiCurr1")>  _
        Public Function Equity_MultiCurr(ByVal accode As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("Equity_MultiCurr_AppsResult")> Double
            ' The name passed to Invoke is the message name "Equity_MultiCurr1", not the VB name,
            ' because two overloads share the name Equity_MultiCurr and the protocol looks up a
            ' method's metadata by this string. The four values must stay in the order accode,
            ' UserID, pwd, nChannel, and nChannel is sent as an integer element.
            Dim results() As Object = Me.Invoke("Equity_MultiCurr1", New Object() {accode, UserID, pwd, nChannel})
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Named with the 1 suffix of the message name, and passes that same message name to
        ''' BeginInvoke so the request uses the Apps wrapper elements and the four-argument layout.
        ''' </summary>
        Public Function BeginEquity_MultiCurr1(ByVal accode As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Equity_MultiCurr1", New Object() {accode, UserID, pwd, nChannel}, callback, asyncState)
        End Function
        
        Public Function EndEquity_MultiCurr1(ByVal asyncResult As System.IAsyncResult) As Double
            ' The reply array has the same layout as the blocking overload, so slot 0 holds the
            ' Double read from Equity_MultiCurr_AppsResult.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' One accode argument and a Double reply, with its own SOAPAction. Nothing converts to 0
        ''' as for Equity.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading-service.example/ATrader/Equity_LongOptions", RequestNamespace:="http://trading-service.example/ATrader/", ResponseNamespace:="http://trading-service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Equity_LongOptions(ByVal accode As String) As Double
            Dim results() As Object = Me.Invoke("Equity_LongOptions", New Object() {accode})
            Return CType(results(0),Double)
        End Function
        
        Public Function BeginEquity_LongOptions(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous form of Equity_LongOptions. Pair it with EndEquity_LongOptions.
            Return Me.BeginInvoke("Equity_LongOptions", New Object() {accode}, callback, asyncState)
        End Function
        
        Public Function EndEquity_LongOptions(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' The one-argument Equity_LongOptions_MultiCurr, whose message name is its VB name, so it
        ''' stays distinct from the four-argument overload below.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading-service.example/ATrader/Equity_LongOptions_MultiCurr", RequestNamespace:="http://trading-service.example/ATrader/", ResponseNamespace:="http://trading-service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Equity_LongOptions_MultiCurr(ByVal accode As String) As Double
            Dim results() As Object = Me.Invoke("Equity_LongOptions_MultiCurr", New Object() {accode})
            Return CType(results(0),Double)
        End Function
        
        Public Function BeginEquity_LongOptions_MultiCurr(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses "Equity_LongOptions_MultiCurr" so that the one-argument metadata and its
            ' one-element array are used.
            Return Me.BeginInvoke("Equity_LongOptions_MultiCurr", New Object() {accode}, callback, asyncState)
        End Function
        
        Public Function EndEquity_LongOptions_MultiCurr(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' As with the Apps overload of Equity_MultiCurr, the wrapper elements, the response
        ''' element and the result element are renamed to Equity_LongOptions_MultiCurr_Apps, its
        ''' Response form and AppsResult, and the overload is known to the protocol as
        ''' Equity_LongOptions_MultiCurr1.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading-service.example/ATrader/Equity_LongOptions_MultiCurr_Apps", RequestElementName:="Equity_LongOptions_MultiCurr_Apps", RequestNamespace:="http://trading-service.example/ATrader/", ResponseElementName:="Equity_LongOptions_MultiCurr_AppsResponse", ResponseNamespace:="http://trading-service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <System.Web.Services.WebMethodAttribute(MessageName:="Equity_LongOptions_MultiCurr1")>  _
        Public Function Equity_LongOptions_MultiCurr(ByVal accode As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("Equity_LongOptions_MultiCurr_AppsResult")> Double
            ' Invoke must get the message name "Equity_LongOptions_MultiCurr1". Using the VB name
            ' would select the one-argument overload's metadata instead of this four-argument
            ' layout.
            Dim results() As Object = Me.Invoke("Equity_LongOptions_MultiCurr1", New Object() {accode, UserID, pwd, nChannel})
            Return CType(results(0),Double)
        End Function
        
        Public Function BeginEquity_LongOptions_MultiCurr1(ByVal accode As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Passes the suffixed message name so the asynchronous request uses the same Apps
            ' element names as the blocking call.
            Return Me.BeginInvoke("Equity_LongOptions_MultiCurr1", New Object() {accode, UserID, pwd, nChannel}, callback, asyncState)
        End Function
        
        Public Function EndEquity_LongOptions_MultiCurr1(ByVal asyncResult As System.IAsyncResult) As Double
            ' Reads the Double reply with the same conversion as the blocking four-argument
            ' overload.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' The only operation here with a Boolean reply. The argument element is named Acct rather
        ''' than accode, because Wrapped style uses the VB parameter name as the element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading-service.example/ATrader/IsLongOptionsAcct", RequestNamespace:="http://trading-service.example/ATrader/", ResponseNamespace:="http://trading-service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsLongOptionsAcct(ByVal Acct As String) As Boolean
            Dim results() As Object = Me.Invoke("IsLongOptionsAcct", New Object() {Acct})
            ' If results(0) is Nothing, CType gives False, so a missing value reaches the caller
            ' as False.
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginIsLongOptionsAcct(ByVal Acct As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("IsLongOptionsAcct", New Object() {Acct}, callback, asyncState)
        End Function
        
        Public Function EndIsLongOptionsAcct(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Same Boolean conversion as IsLongOptionsAcct, so Nothing again becomes False.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Takes five arguments of mixed types. The two strings go as text, price as a double and
        ''' EditPrice and WithOSOrder as integers. The service, not this client, decides how the
        ''' integer values are read.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading-service.example/ATrader/GetSpan_LongOptionsPositions", RequestNamespace:="http://trading-service.example/ATrader/", ResponseNamespace:="http://trading-service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSpan_LongOptionsPositions(ByVal accode As String, ByVal contract As String, ByVal price As Double, ByVal EditPrice As Integer, ByVal WithOSOrder As Integer) As Double
            ' The array order accode, contract, price, EditPrice, WithOSOrder must match the
            ' parameter list. For example, price 12.5 sits at index 2 and is sent under the price
            ' element.
            Dim results() As Object = Me.Invoke("GetSpan_LongOptionsPositions", New Object() {accode, contract, price, EditPrice, WithOSOrder})
            Return CType(results(0),Double)
        End Function
        
        Public Function BeginGetSpan_LongOptionsPositions(ByVal accode As String, ByVal contract As String, ByVal price As Double, ByVal EditPrice As Integer, ByVal WithOSOrder As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Builds the same five-element array for the asynchronous call, so both forms send
            ' identical requests for identical arguments.
            Return Me.BeginInvoke("GetSpan_LongOptionsPositions", New Object() {accode, contract, price, EditPrice, WithOSOrder}, callback, asyncState)
        End Function
        
        Public Function EndGetSpan_LongOptionsPositions(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Sends accode with the integer D and converts the reply to Double. The GetSpan variants
        ''' below share this accode-and-D request shape but are separate operations with different
        ''' SOAPActions.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading-service.example/ATrader/GetSpan", RequestNamespace:="http://trading-service.example/ATrader/", ResponseNamespace:="http://trading-service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSpan(ByVal accode As String, ByVal D As Integer) As Double
            Dim results() As Object = Me.Invoke("GetSpan", New Object() {accode, D})
            Return CType(results(0),Double)
        End Function
        
        Public Function BeginGetSpan(ByVal accode As String, ByVal D As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous form of GetSpan with the same two-element array.
            Return Me.BeginInvoke("GetSpan", New Object() {accode, D}, callback, asyncState)
        End Function
        
        Public Function EndGetSpan(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Unlike its neighbours, returns Object. The serializer decides the runtime type from the
        ''' response element, so callers must check what they receive before converting it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading-service.example/ATrader/GetSpan_MultiCurr", RequestNamespace:="http://trading-service.example/ATrader/", ResponseNamespace:="http://trading-service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSpan_MultiCurr(ByVal accode As String, ByVal D As Integer) As Object
            Dim results() As Object = Me.Invoke("GetSpan_MultiCurr", New Object() {accode, D})
            ' No CType here: results(0) is passed through unchanged, so a Nothing reply comes back
            ' as Nothing, not as 0.
            Return results(0)
        End Function
        
        Public Function BeginGetSpan_MultiCurr(ByVal accode As String, ByVal D As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSpan_MultiCurr", New Object() {accode, D}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Also returns the raw slot 0, keeping the same behaviour as the blocking
        ''' GetSpan_MultiCurr for both typed and Nothing replies.
        ''' </summary>
        Public Function EndGetSpan_MultiCurr(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function
        
        ''' <summary>
        ''' Same accode-and-D request as GetSpan_MultiCurr but a Double reply, converted with CType,
        ''' so Nothing becomes 0 here while the Object-returning variant passes Nothing through.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading-service.example/ATrader/GetSpan_MultiCurr_BASE_HKD", RequestNamespace:="http://trading-service.example/ATrader/", ResponseNamespace:="http://trading-service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSpan_MultiCurr_BASE_HKD(ByVal accode As String, ByVal D As Integer) As Double
            Dim results() As Object = Me.Invoke("GetSpan_MultiCurr_BASE_HKD", New Object() {accode, D})
            Return CType(results(0),Double)
        End Function
        
        Public Function BeginGetSpan_MultiCurr_BASE_HKD(ByVal accode As String, ByVal D As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous form of GetSpan_MultiCurr_BASE_HKD. Read the reply through its matching
            ' End method.
            Return Me.BeginInvoke("GetSpan_MultiCurr_BASE_HKD", New Object() {accode, D}, callback, asyncState)
        End Function
        
        Public Function EndGetSpan_MultiCurr_BASE_HKD(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Operation name uses RollOrder with a capital O, while the two multi-currency variants
        ''' below use Rollorder. XML element names and the SOAPAction are case-sensitive, so each
        ''' string must be kept exactly as written.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading-service.example/ATrader/GetSpan_RollOrder", RequestNamespace:="http://trading-service.example/ATrader/", ResponseNamespace:="http://trading-service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSpan_RollOrder(ByVal accode As String, ByVal D As Integer) As Double
            Dim results() As Object = Me.Invoke("GetSpan_RollOrder", New Object() {accode, D})
            Return CType(results(0),Double)
        End Function
        
        Public Function BeginGetSpan_RollOrder(ByVal accode As String, ByVal D As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses "GetSpan_RollOrder" with the same capitalisation as the attribute, so the
            ' operation metadata is found.
            Return Me.BeginInvoke("GetSpan_RollOrder", New Object() {accode, D}, callback, asyncState)
        End Function
        
        Public Function EndGetSpan_RollOrder(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Returns Object like GetSpan_MultiCurr, passing the deserialized slot 0 through without
        ''' conversion.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading-service.example/ATrader/GetSpan_Rollorder_MultiCurr", RequestNamespace:="http://trading-service.example/ATrader/", ResponseNamespace:="http://trading-service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSpan_Rollorder_MultiCurr(ByVal accode As String, ByVal D As Integer) As Object
            Dim results() As Object = Me.Invoke("GetSpan_Rollorder_MultiCurr", New Object() {accode, D})
            Return results(0)
        End Function
        
        Public Function BeginGetSpan_Rollorder_MultiCurr(ByVal accode As String, ByVal D As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The lower-case o in Rollorder must match the attribute above, or the operation
            ' metadata will not be found.
            Return Me.BeginInvoke("GetSpan_Rollorder_MultiCurr", New Object() {accode, D}, callback, asyncState)
        End Function
        
        Public Function EndGetSpan_Rollorder_MultiCurr(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function
        
        ''' <summary>
        ''' Double-returning counterpart of GetSpan_Rollorder_MultiCurr. It uses the same
        ''' accode-and-D request, and Nothing converts to 0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading-service.example/ATrader/GetSpan_Rollorder_MultiCurr_BASE_HKD", RequestNamespace:="http://trading-service.example/ATrader/", ResponseNamespace:="http://trading-service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSpan_Rollorder_MultiCurr_BASE_HKD(ByVal accode As String, ByVal D As Integer) As Double
            Dim results() As Object = Me.Invoke("GetSpan_Rollorder_MultiCurr_BASE_HKD", New Object() {accode, D})
            Return CType(results(0),Double)
        End Function
        
        Public Function BeginGetSpan_Rollorder_MultiCurr_BASE_HKD(ByVal accode As String, ByVal D As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous form with the two-element array accode, D in parameter order.
            Return Me.BeginInvoke("GetSpan_Rollorder_MultiCurr_BASE_HKD", New Object() {accode, D}, callback, asyncState)
        End Function
        
        Public Function EndGetSpan_Rollorder_MultiCurr_BASE_HKD(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Takes only accode, with no D argument, and converts the reply to Double.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading-service.example/ATrader/GetSpan1", RequestNamespace:="http://trading-service.example/ATrader/", ResponseNamespace:="http://trading-service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSpan1(ByVal accode As String) As Double
            Dim results() As Object = Me.Invoke("GetSpan1", New Object() {accode})
            Return CType(results(0),Double)
        End Function
        
        Public Function BeginGetSpan1(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous form of GetSpan1 with a one-element array.
            Return Me.BeginInvoke("GetSpan1", New Object() {accode}, callback, asyncState)
        End Function
        
        Public Function EndGetSpan1(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' One-argument Object-returning variant. The caller receives whatever the serializer
        ''' built, or Nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading-service.example/ATrader/GetSpan1_MultiCurr", RequestNamespace:="http://trading-service.example/ATrader/", ResponseNamespace:="http://trading-service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSpan1_MultiCurr(ByVal accode As String) As Object
            Dim results() As Object = Me.Invoke("GetSpan1_MultiCurr", New Object() {accode})
            Return results(0)
        End Function
        
        Public Function BeginGetSpan1_MultiCurr(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous form of GetSpan1_MultiCurr.
            Return Me.BeginInvoke("GetSpan1_MultiCurr", New Object() {accode}, callback, asyncState)
        End Function
        
        Public Function EndGetSpan1_MultiCurr(ByVal asyncResult As System.IAsyncResult) As Object
            ' Returns the raw slot 0, matching GetSpan1_MultiCurr.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function
        
        ''' <summary>
        ''' Sends three strings as elements param1, param2 and param3 and returns the String reply
        ''' unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading-service.example/ATrader/CallBackResult", RequestNamespace:="http://trading-service.example/ATrader/", ResponseNamespace:="http://trading-service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CallBackResult(ByVal param1 As String, ByVal param2 As String, ByVal param3 As String) As String
            ' The three values are sent in the order param1, param2, param3. Reordering the array
            ' would place each value under a different element name.
            Dim results() As Object = Me.Invoke("CallBackResult", New Object() {param1, param2, param3})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the CallBackResult request without blocking. callback runs on completion, and
        ''' asyncState travels in the returned IAsyncResult.
        ''' </summary>
        Public Function BeginCallBackResult(ByVal param1 As String, ByVal param2 As String, ByVal param3 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CallBackResult", New Object() {param1, param2, param3}, callback, asyncState)
        End Function
        
    End Class
    
End Namespace
