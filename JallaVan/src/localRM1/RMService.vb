' Wraps a remote SOAP web service that reports account equity, margin limits and span figures,
' checks long-options accounts and submits orders. Each remote operation has three members: a
' blocking call plus a Begin/End pair for the asynchronous form. All of them hand a parameter
' array to the inherited SoapHttpClientProtocol machinery, which reads the SOAP attributes on the
' blocking method to build the request and parse the response. The only state is the inherited
' connection settings, chiefly Url, which every call on an instance uses. Option Strict Off
' permits the implicit conversions used when unboxing results.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace localRM1
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="RMServiceSoap", [Namespace]:="http://trader.example/ATrader/")>  _
    Partial Public Class RMService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Creates a proxy pointed at a fixed endpoint; nothing is sent until an operation is
        ''' called, so a caller can still change Url or credentials on the instance first.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Every Invoke and BeginInvoke on this instance posts to this address unless the
            ' caller reassigns Url afterwards.
            Me.Url = "http://192.168.18.67/ATrader/RM.asmx"
        End Sub
        
        ''' <summary>
        ''' Document/literal, wrapped style: the request body is one element named after the
        ''' operation in the service namespace, with one child per parameter in declaration order,
        ''' and the SOAP action header is the first attribute argument.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/Equity", RequestNamespace:="http://trader.example/ATrader/", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Equity(ByVal accode As String) As Double
            ' Invoke finds this method's SOAP mapping by the name string, serializes the array
            ' positionally against the parameter list, sends synchronously and returns the
            ' deserialized response parts; a server fault arrives as a SoapException and a
            ' transport failure as a WebException.
            Dim results() As Object = Me.Invoke("Equity", New Object() {accode})
            ' The wrapped response carries a single return element, so results(0) is the boxed
            ' Double; if it deserializes to Nothing, CType yields 0 instead of throwing.
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' The Begin method has no SOAP attribute of its own; passing "Equity" makes BeginInvoke
        ''' reuse the mapping of the attributed Equity function. It returns immediately, and the
        ''' callback, if any, runs when the response arrives.
        ''' </summary>
        Public Function BeginEquity(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' asyncState travels unchanged to the IAsyncResult.AsyncState seen by the callback,
            ' which lets one handler tell concurrent requests apart.
            Return Me.BeginInvoke("Equity", New Object() {accode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Needs the IAsyncResult returned by BeginEquity on this same instance; it blocks if the
        ''' call is still running and rethrows any fault from the server.
        ''' </summary>
        Public Function EndEquity(ByVal asyncResult As System.IAsyncResult) As Double
            ' EndInvoke returns the same parts array that Invoke would, so the unboxing below
            ' matches the synchronous path.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' This single-argument form is the base overload; its request element is named
        ''' Equity_MultiCurr and it is found under that plain name, unlike the four-argument
        ''' overload further down.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/Equity_MultiCurr", RequestNamespace:="http://trader.example/ATrader/", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Equity_MultiCurr(ByVal accode As String) As Double
            ' The string is both the lookup key and, with no MessageName set, the name that
            ' separates this overload from Equity_MultiCurr1.
            Dim results() As Object = Me.Invoke("Equity_MultiCurr", New Object() {accode})
            Return CType(results(0),Double)
        End Function
        
        Public Function BeginEquity_MultiCurr(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Equity_MultiCurr", New Object() {accode}, callback, asyncState)
        End Function
        
        Public Function EndEquity_MultiCurr(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Follows the same one-account pattern: an account code goes out and a Double comes back,
        ''' with no client-side check on the account code string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/GetMarginLimit", RequestNamespace:="http://trader.example/ATrader/", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMarginLimit(ByVal accode As String) As Double
            Dim results() As Object = Me.Invoke("GetMarginLimit", New Object() {accode})
            Return CType(results(0),Double)
        End Function
        
        Public Function BeginGetMarginLimit(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMarginLimit", New Object() {accode}, callback, asyncState)
        End Function
        
        Public Function EndGetMarginLimit(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Two overloads share the name Equity_MultiCurr, so MessageName gives this one the
        ''' distinct key Equity_MultiCurr1. RequestElementName and ResponseElementName make the wire
        ''' operation Equity_MultiCurr_Apps, so the key and the element names on the wire differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/Equity_MultiCurr_Apps", RequestElementName:="Equity_MultiCurr_Apps", RequestNamespace:="http://trader.example/ATrader/", ResponseElementName:="Equity_MultiCurr_AppsResponse", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.WebMethodAttribute(MessageName:="Equity_MultiCurr1")>  _
        Public Function Equity_MultiCurr(ByVal accode As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("Equity_MultiCurr_AppsResult")> Double
            ' The key must be the MessageName, not the method name; for example,
            ' Equity_MultiCurr(a, u, p, 2) sends Equity_MultiCurr_Apps with children accode,
            ' UserID, pwd and nChannel in that order.
            Dim results() As Object = Me.Invoke("Equity_MultiCurr1", New Object() {accode, UserID, pwd, nChannel})
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' This Begin method carries the suffix 1 in its own name because a Begin overload would
        ''' clash with the two-argument one, and the key passed below ties it to the attributed
        ''' four-argument overload.
        ''' </summary>
        Public Function BeginEquity_MultiCurr1(ByVal accode As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Equity_MultiCurr1", New Object() {accode, UserID, pwd, nChannel}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Unboxes the single result in the same way as the blocking four-argument overload, so
        ''' both paths give 0 when the element is empty.
        ''' </summary>
        Public Function EndEquity_MultiCurr1(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' A one-account request with a Double reply; from the client's view it differs from Equity
        ''' only in the operation name and the SOAP action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/Equity_LongOptions", RequestNamespace:="http://trader.example/ATrader/", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Equity_LongOptions(ByVal accode As String) As Double
            Dim results() As Object = Me.Invoke("Equity_LongOptions", New Object() {accode})
            Return CType(results(0),Double)
        End Function
        
        Public Function BeginEquity_LongOptions(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Equity_LongOptions", New Object() {accode}, callback, asyncState)
        End Function
        
        Public Function EndEquity_LongOptions(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Base overload of a pair; the four-argument overload with the Apps wire names comes after
        ''' this method's Begin/End pair.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/Equity_LongOptions_MultiCurr", RequestNamespace:="http://trader.example/ATrader/", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Equity_LongOptions_MultiCurr(ByVal accode As String) As Double
            Dim results() As Object = Me.Invoke("Equity_LongOptions_MultiCurr", New Object() {accode})
            Return CType(results(0),Double)
        End Function
        
        Public Function BeginEquity_LongOptions_MultiCurr(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Equity_LongOptions_MultiCurr", New Object() {accode}, callback, asyncState)
        End Function
        
        Public Function EndEquity_LongOptions_MultiCurr(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Same overload scheme as Equity_MultiCurr: MessageName Equity_LongOptions_MultiCurr1 is
        ''' the lookup key, and the request and response elements are renamed to the _Apps
        ''' operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/Equity_LongOptions_MultiCurr_Apps", RequestElementName:="Equity_LongOptions_MultiCurr_Apps", RequestNamespace:="http://trader.example/ATrader/", ResponseElementName:="Equity_LongOptions_MultiCurr_AppsResponse", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.WebMethodAttribute(MessageName:="Equity_LongOptions_MultiCurr1")>  _
        Public Function Equity_LongOptions_MultiCurr(ByVal accode As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("Equity_LongOptions_MultiCurr_AppsResult")> Double
            ' The array order must follow the parameter list exactly, because the serializer maps
            ' items by position and not by name.
            Dim results() As Object = Me.Invoke("Equity_LongOptions_MultiCurr1", New Object() {accode, UserID, pwd, nChannel})
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Paired with EndEquity_LongOptions_MultiCurr1; calling the base overload's End method on
        ''' this IAsyncResult would parse the response against the wrong mapping.
        ''' </summary>
        Public Function BeginEquity_LongOptions_MultiCurr1(ByVal accode As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Equity_LongOptions_MultiCurr1", New Object() {accode, UserID, pwd, nChannel}, callback, asyncState)
        End Function
        
        Public Function EndEquity_LongOptions_MultiCurr1(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' The only Boolean operation; the parameter is named Acct here rather than accode, so the
        ''' child element in the request is Acct.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/IsLongOptionsAcct", RequestNamespace:="http://trader.example/ATrader/", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsLongOptionsAcct(ByVal Acct As String) As Boolean
            Dim results() As Object = Me.Invoke("IsLongOptionsAcct", New Object() {Acct})
            ' An absent or empty return element unboxes to False, which a caller cannot tell apart
            ' from a genuine negative answer.
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginIsLongOptionsAcct(ByVal Acct As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("IsLongOptionsAcct", New Object() {Acct}, callback, asyncState)
        End Function
        
        Public Function EndIsLongOptionsAcct(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Five arguments of mixed types; price is sent as an XML double, and EditPrice and
        ''' WithOSOrder go as plain integers without any check on their range here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/GetSpan_LongOptionsPositions", RequestNamespace:="http://trader.example/ATrader/", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSpan_LongOptionsPositions(ByVal accode As String, ByVal contract As String, ByVal price As Double, ByVal EditPrice As Integer, ByVal WithOSOrder As Integer) As Double
            ' The Double price is boxed into the array and serialized in invariant XML number
            ' format, whatever the client's regional settings are.
            Dim results() As Object = Me.Invoke("GetSpan_LongOptionsPositions", New Object() {accode, contract, price, EditPrice, WithOSOrder})
            Return CType(results(0),Double)
        End Function
        
        Public Function BeginGetSpan_LongOptionsPositions(ByVal accode As String, ByVal contract As String, ByVal price As Double, ByVal EditPrice As Integer, ByVal WithOSOrder As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSpan_LongOptionsPositions", New Object() {accode, contract, price, EditPrice, WithOSOrder}, callback, asyncState)
        End Function
        
        Public Function EndGetSpan_LongOptionsPositions(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' The Integer D is sent as given; the proxy applies no meaning or range check, and the
        ''' server decides how it is used.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/GetSpan", RequestNamespace:="http://trader.example/ATrader/", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSpan(ByVal accode As String, ByVal D As Integer) As Double
            ' Two-element array matching (accode, D); swapping them would serialize a string where
            ' an integer is expected and fail on one side or the other.
            Dim results() As Object = Me.Invoke("GetSpan", New Object() {accode, D})
            Return CType(results(0),Double)
        End Function
        
        Public Function BeginGetSpan(ByVal accode As String, ByVal D As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSpan", New Object() {accode, D}, callback, asyncState)
        End Function
        
        Public Function EndGetSpan(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Declared As Object, so the response element is typed loosely and the returned value is
        ''' whatever the XML serializer built from it; callers must check its runtime type before
        ''' use.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/GetSpan_MultiCurr", RequestNamespace:="http://trader.example/ATrader/", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSpan_MultiCurr(ByVal accode As String, ByVal D As Integer) As Object
            Dim results() As Object = Me.Invoke("GetSpan_MultiCurr", New Object() {accode, D})
            ' Returned without conversion, unlike the Double operations, so no default of 0
            ' applies when the element is empty.
            Return results(0)
        End Function
        
        Public Function BeginGetSpan_MultiCurr(ByVal accode As String, ByVal D As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSpan_MultiCurr", New Object() {accode, D}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Passes the raw result through as well, so the asynchronous caller has the same
        ''' type-checking duty as the synchronous one.
        ''' </summary>
        Public Function EndGetSpan_MultiCurr(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function
        
        ''' <summary>
        ''' Takes the same arguments as GetSpan_MultiCurr but declares a Double result, so this path
        ''' yields a number and 0 when the element is empty.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/GetSpan_MultiCurr_BASE_HKD", RequestNamespace:="http://trader.example/ATrader/", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSpan_MultiCurr_BASE_HKD(ByVal accode As String, ByVal D As Integer) As Double
            Dim results() As Object = Me.Invoke("GetSpan_MultiCurr_BASE_HKD", New Object() {accode, D})
            Return CType(results(0),Double)
        End Function
        
        Public Function BeginGetSpan_MultiCurr_BASE_HKD(ByVal accode As String, ByVal D As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSpan_MultiCurr_BASE_HKD", New Object() {accode, D}, callback, asyncState)
        End Function
        
        Public Function EndGetSpan_MultiCurr_BASE_HKD(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Another (accode, D) operation returning Double, under its own SOAP action and request
        ''' element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/GetSpan_RollOrder", RequestNamespace:="http://trader.example/ATrader/", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSpan_RollOrder(ByVal accode As String, ByVal D As Integer) As Double
            Dim results() As Object = Me.Invoke("GetSpan_RollOrder", New Object() {accode, D})
            Return CType(results(0),Double)
        End Function
        
        Public Function BeginGetSpan_RollOrder(ByVal accode As String, ByVal D As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSpan_RollOrder", New Object() {accode, D}, callback, asyncState)
        End Function
        
        Public Function EndGetSpan_RollOrder(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' The lower-case o in Rollorder is part of the operation name and SOAP action, so it must
        ''' stay as written to match the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/GetSpan_Rollorder_MultiCurr", RequestNamespace:="http://trader.example/ATrader/", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSpan_Rollorder_MultiCurr(ByVal accode As String, ByVal D As Integer) As Object
            Dim results() As Object = Me.Invoke("GetSpan_Rollorder_MultiCurr", New Object() {accode, D})
            ' Loosely typed result, handled like GetSpan_MultiCurr.
            Return results(0)
        End Function
        
        Public Function BeginGetSpan_Rollorder_MultiCurr(ByVal accode As String, ByVal D As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSpan_Rollorder_MultiCurr", New Object() {accode, D}, callback, asyncState)
        End Function
        
        Public Function EndGetSpan_Rollorder_MultiCurr(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function
        
        ''' <summary>
        ''' The Double-typed sibling of GetSpan_Rollorder_MultiCurr, with the same arguments.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/GetSpan_Rollorder_MultiCurr_BASE_HKD", RequestNamespace:="http://trader.example/ATrader/", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSpan_Rollorder_MultiCurr_BASE_HKD(ByVal accode As String, ByVal D As Integer) As Double
            Dim results() As Object = Me.Invoke("GetSpan_Rollorder_MultiCurr_BASE_HKD", New Object() {accode, D})
            Return CType(results(0),Double)
        End Function
        
        Public Function BeginGetSpan_Rollorder_MultiCurr_BASE_HKD(ByVal accode As String, ByVal D As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSpan_Rollorder_MultiCurr_BASE_HKD", New Object() {accode, D}, callback, asyncState)
        End Function
        
        Public Function EndGetSpan_Rollorder_MultiCurr_BASE_HKD(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Takes only the account code, with no D argument, and returns a Double.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/GetSpan1", RequestNamespace:="http://trader.example/ATrader/", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSpan1(ByVal accode As String) As Double
            Dim results() As Object = Me.Invoke("GetSpan1", New Object() {accode})
            Return CType(results(0),Double)
        End Function
        
        Public Function BeginGetSpan1(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSpan1", New Object() {accode}, callback, asyncState)
        End Function
        
        Public Function EndGetSpan1(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Single-argument counterpart returning Object; callers must inspect the runtime type of
        ''' what comes back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/GetSpan1_MultiCurr", RequestNamespace:="http://trader.example/ATrader/", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSpan1_MultiCurr(ByVal accode As String) As Object
            Dim results() As Object = Me.Invoke("GetSpan1_MultiCurr", New Object() {accode})
            Return results(0)
        End Function
        
        Public Function BeginGetSpan1_MultiCurr(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSpan1_MultiCurr", New Object() {accode}, callback, asyncState)
        End Function
        
        Public Function EndGetSpan1_MultiCurr(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function
        
        ''' <summary>
        ''' The three parameters are opaque strings to the proxy and are sent in positional order as
        ''' param1, param2 and param3.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/CallBackResult", RequestNamespace:="http://trader.example/ATrader/", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CallBackResult(ByVal param1 As String, ByVal param2 As String, ByVal param3 As String) As String
            Dim results() As Object = Me.Invoke("CallBackResult", New Object() {param1, param2, param3})
            ' A missing string element becomes Nothing, not an empty string, so callers should
            ' check for both.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginCallBackResult(ByVal param1 As String, ByVal param2 As String, ByVal param3 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CallBackResult", New Object() {param1, param2, param3}, callback, asyncState)
        End Function
        
        Public Function EndCallBackResult(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sixteen arguments. qty is Long and price is Double, and the Integer fields m, y, buy,
        ''' dealer, delta and ordertype go as plain numbers with no client-side check. The Long
        ''' reply is whatever the service returns for the submitted order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/InputOrder", RequestNamespace:="http://trader.example/ATrader/", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputOrder(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String) As Long
            ' The array order must match the signature item by item; inserting or reordering a
            ' parameter without changing the array would send values under the wrong element
            ' names.
            Dim results() As Object = Me.Invoke("InputOrder", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource})
            ' Unboxes the Long result; an empty element gives 0.
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Same sixteen values as the blocking call, followed by the usual callback and state
        ''' object.
        ''' </summary>
        Public Function BeginInputOrder(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InputOrder", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult from BeginInputOrder; it rethrows any server fault at this
        ''' point, not in the callback.
        ''' </summary>
        Public Function EndInputOrder(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Overload of InputOrder that adds UserID and nChannel at the end. MessageName InputOrder1
        ''' is its lookup key, and the wire operation is InputOrder_Apps with result element
        ''' InputOrder_AppsResult.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trader.example/ATrader/InputOrder_Apps", RequestElementName:="InputOrder_Apps", RequestNamespace:="http://trader.example/ATrader/", ResponseElementName:="InputOrder_AppsResponse", ResponseNamespace:="http://trader.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.WebMethodAttribute(MessageName:="InputOrder1")>  _
        Public Function InputOrder(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal UserID As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("InputOrder_AppsResult")> Long
            ' Eighteen items: the base sixteen in the same order, then UserID and nChannel,
            ' matching the order of the overload's parameters.
            Dim results() As Object = Me.Invoke("InputOrder1", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, UserID, nChannel})
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Named with the suffix 1 to avoid clashing with BeginInputOrder. Its response is read by
        ''' giving the returned IAsyncResult to the protocol's EndInvoke, whose first element is the
        ''' Long result.
        ''' </summary>
        Public Function BeginInputOrder1(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal UserID As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the InputOrder1 key, so the asynchronous request has the same InputOrder_Apps
            ' shape as the blocking overload.
            Return Me.BeginInvoke("InputOrder1", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, UserID, nChannel}, callback, asyncState)
        End Function
        
    End Class
    
End Namespace
