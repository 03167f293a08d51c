' Client-side SOAP proxy calls that send order entry, order re-entry, order reduction,
' contract-multiplier and login requests to a remote web service, each returning the single value
' its reply carries. Every operation comes as a blocking call plus a Begin/End pair. Begin sends
' the request and returns an IAsyncResult at once. The matching End must later receive that same
' object to collect the reply or surface its failure. Overloads that share a VB name are told
' apart on the wire by the message name handed to Invoke, which must equal the WebMethodAttribute
' MessageName, and by the SOAP action and element names in their attributes.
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
        
        '''<remarks/>
        Public Function EndInputOrder1(ByVal asyncResult As System.IAsyncResult) As Long
            ' EndInvoke blocks until the request started by the matching Begin call on this same
            ' proxy instance has finished. Any SOAP fault or transport error raised during that
            ' request is thrown here, not from the Begin call, so error handling for the async
            ' path belongs around the End call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The reply's return value is always at index 0 of the results array, ahead of any out
            ' parameters; CType unboxes it to Long.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/InputOrder_MultiCurr", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputOrder_MultiCurr(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String) As Long
            ' Invoke serializes the array by position against this method's parameter list, so the
            ' array must list the values in signature order. Swapping m and y, both Integer, would
            ' still compile but send each value in the other's element.
            Dim results() As Object = Me.Invoke("InputOrder_MultiCurr", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource})
            ' Invoke blocks the calling thread until the reply arrives. A server-side fault
            ' surfaces as a SoapException, so callers that want a Long on every path must catch
            ' it.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Function BeginInputOrder_MultiCurr(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns without waiting. The callback, if not Nothing, runs when the reply is ready,
            ' and asyncState comes back unchanged through the IAsyncResult.AsyncState property so
            ' the caller can match the reply to its request.
            Return Me.BeginInvoke("InputOrder_MultiCurr", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndInputOrder_MultiCurr(ByVal asyncResult As System.IAsyncResult) As Long
            ' Takes the IAsyncResult from BeginInputOrder_MultiCurr. Invoke and End calls read the
            ' reply through the same route, so both paths give the same Long for the same server
            ' answer.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Index 0 holds the deserialized return element, cast to Long as in the blocking
            ' overload.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/InputOrder_MultiCurr_Apps", RequestElementName:="InputOrder_MultiCurr_Apps", RequestNamespace:="http://trading.example/ATrader/", ResponseElementName:="InputOrder_MultiCurr_AppsResponse", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <System.Web.Services.WebMethodAttribute(MessageName:="InputOrder_MultiCurr1")>  _
        Public Function InputOrder_MultiCurr(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal UserID As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("InputOrder_MultiCurr_AppsResult")> Long
            ' The name passed is InputOrder_MultiCurr1, not the VB method name, because this
            ' overload shares its name with the 16-parameter version. The framework resolves the
            ' method through the MessageName in the WebMethodAttribute, so renaming one without
            ' the other breaks the lookup. On the wire the wrapper element is
            ' InputOrder_MultiCurr_Apps, and UserID and nChannel follow inputsource as the 17th
            ' and 18th values.
            Dim results() As Object = Me.Invoke("InputOrder_MultiCurr1", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, UserID, nChannel})
            ' The return value is read from the InputOrder_MultiCurr_AppsResult element named by
            ' the XmlElementAttribute on the return type, not from a name derived from the method.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Function BeginInputOrder_MultiCurr1(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal UserID As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same InputOrder_MultiCurr1 message name as the blocking overload, so both
            ' paths reach the same operation and serialize the 18 values identically.
            Return Me.BeginInvoke("InputOrder_MultiCurr1", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, UserID, nChannel}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndInputOrder_MultiCurr1(ByVal asyncResult As System.IAsyncResult) As Long
            ' Must receive the IAsyncResult from BeginInputOrder_MultiCurr1. An IAsyncResult from
            ' a Begin call of another operation on this proxy is not rejected by the shown code
            ' and would be read as this reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same index-0 read as the other End methods. The element name used is the one
            ' declared on the overloaded blocking method.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/InputOrder_MultiCurr_AHFT", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputOrder_MultiCurr_AHFT(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal AHFT As Integer) As Long
            ' AHFT is appended after inputsource, making 17 values. The wrapper and action both
            ' use the InputOrder_MultiCurr_AHFT name because no element-name override is given.
            Dim results() As Object = Me.Invoke("InputOrder_MultiCurr_AHFT", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, AHFT})
            ' Return value taken from index 0 and cast to Long.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Function BeginInputOrder_MultiCurr_AHFT(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal AHFT As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same 17-value order as the blocking call. Adding a parameter means changing the
            ' signature, this array and the matching blocking method together.
            Return Me.BeginInvoke("InputOrder_MultiCurr_AHFT", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, AHFT}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndInputOrder_MultiCurr_AHFT(ByVal asyncResult As System.IAsyncResult) As Long
            ' Completes BeginInputOrder_MultiCurr_AHFT. Faults from the server appear here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The Long at index 0 is the only value the reply carries.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/InputOrder_MultiCurr_AHFT_Apps", RequestElementName:="InputOrder_MultiCurr_AHFT_Apps", RequestNamespace:="http://trading.example/ATrader/", ResponseElementName:="InputOrder_MultiCurr_AHFT_AppsResponse", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <System.Web.Services.WebMethodAttribute(MessageName:="InputOrder_MultiCurr_AHFT1")>  _
        Public Function InputOrder_MultiCurr_AHFT(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal AHFT As Integer, ByVal UserID As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("InputOrder_MultiCurr_AHFT_AppsResult")> Long
            ' Message name InputOrder_MultiCurr_AHFT1 picks this overload over the 17-parameter
            ' one. The 19 values keep AHFT before UserID and nChannel, exactly as in the
            ' signature. The request wrapper on the wire is InputOrder_MultiCurr_AHFT_Apps.
            Dim results() As Object = Me.Invoke("InputOrder_MultiCurr_AHFT1", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, AHFT, UserID, nChannel})
            ' Deserialized from the InputOrder_MultiCurr_AHFT_AppsResult element declared on the
            ' return type.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Function BeginInputOrder_MultiCurr_AHFT1(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal AHFT As Integer, ByVal UserID As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Reuses the AHFT1 message name, so async and blocking calls share one serializer
            ' mapping.
            Return Me.BeginInvoke("InputOrder_MultiCurr_AHFT1", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, AHFT, UserID, nChannel}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndInputOrder_MultiCurr_AHFT1(ByVal asyncResult As System.IAsyncResult) As Long
            ' Pairs only with BeginInputOrder_MultiCurr_AHFT1.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Index 0 cast to Long, as for every order call in this class.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/InputOrder_MultiCurr_AHFT_NonOffice", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputOrder_MultiCurr_AHFT_NonOffice(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal AHFT As Integer, ByVal Method As String, ByVal AccTime As Date, ByVal mobile As String) As Long
            ' Twenty values. Method, AccTime and mobile follow AHFT. AccTime is a Date, a value
            ' type, so it always sends a date-time value and cannot be left empty the way the
            ' string parameters can be Nothing.
            Dim results() As Object = Me.Invoke("InputOrder_MultiCurr_AHFT_NonOffice", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, AHFT, Method, AccTime, mobile})
            ' Cast of index 0 to Long; the reply carries no other result.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Function BeginInputOrder_MultiCurr_AHFT_NonOffice(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal AHFT As Integer, ByVal Method As String, ByVal AccTime As Date, ByVal mobile As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same 20-value order as the blocking method. Moving AccTime relative to the strings
            ' would be caught only at run time, if at all.
            Return Me.BeginInvoke("InputOrder_MultiCurr_AHFT_NonOffice", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, AHFT, Method, AccTime, mobile}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndInputOrder_MultiCurr_AHFT_NonOffice(ByVal asyncResult As System.IAsyncResult) As Long
            ' Completes BeginInputOrder_MultiCurr_AHFT_NonOffice and rethrows any error from that
            ' request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Long result at index 0.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/ReInputOrder", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReInputOrder(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String) As Long
            ' Takes the same 16 parameters as the first InputOrder_MultiCurr overload. The two are
            ' told apart only by the ReInputOrder action and wrapper name, so the service, not
            ' this proxy, decides how the handling differs.
            Dim results() As Object = Me.Invoke("ReInputOrder", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource})
            ' Index 0 cast to Long.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Function BeginReInputOrder(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the ReInputOrder name. Calling it with InputOrder arguments would compile,
            ' because the signatures match, but would reach the other operation.
            Return Me.BeginInvoke("ReInputOrder", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndReInputOrder(ByVal asyncResult As System.IAsyncResult) As Long
            ' Completes BeginReInputOrder.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the single Long from the reply.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/ReInputOrder_MultiCurr", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReInputOrder_MultiCurr(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String) As Long
            ' Its own ReInputOrder_MultiCurr action and wrapper, with the same 16-value positional
            ' layout as ReInputOrder.
            Dim results() As Object = Me.Invoke("ReInputOrder_MultiCurr", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource})
            ' Long read from index 0.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Function BeginReInputOrder_MultiCurr(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array must stay in step with the blocking ReInputOrder_MultiCurr signature,
            ' since both serialize through the same method mapping.
            Return Me.BeginInvoke("ReInputOrder_MultiCurr", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndReInputOrder_MultiCurr(ByVal asyncResult As System.IAsyncResult) As Long
            ' Completes BeginReInputOrder_MultiCurr.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Index 0 cast to Long.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        <System.Web.Services.WebMethodAttribute(MessageName:="ReInputOrder_MultiCurr1")>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/ReInputOrder_MultiCurr_Apps", RequestElementName:="ReInputOrder_MultiCurr_Apps", RequestNamespace:="http://trading.example/ATrader/", ResponseElementName:="ReInputOrder_MultiCurr_AppsResponse", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReInputOrder_MultiCurr(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal UserID As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("ReInputOrder_MultiCurr_AppsResult")> Long
            ' Here the WebMethodAttribute is listed before the SoapDocumentMethodAttribute.
            ' Attribute order has no effect, so resolution still runs through the
            ' ReInputOrder_MultiCurr1 message name, and the request is wrapped in
            ' ReInputOrder_MultiCurr_Apps.
            Dim results() As Object = Me.Invoke("ReInputOrder_MultiCurr1", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, UserID, nChannel})
            ' Read from the ReInputOrder_MultiCurr_AppsResult element named on the return type.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Function BeginReInputOrder_MultiCurr1(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal UserID As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Shares the ReInputOrder_MultiCurr1 message name with the overloaded blocking method,
            ' giving 18 values in signature order.
            Return Me.BeginInvoke("ReInputOrder_MultiCurr1", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, UserID, nChannel}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndReInputOrder_MultiCurr1(ByVal asyncResult As System.IAsyncResult) As Long
            ' Completes BeginReInputOrder_MultiCurr1.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Long taken from index 0.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/ReInputOrder_MultiCurr_AHFT", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReInputOrder_MultiCurr_AHFT(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal AHFT As Integer) As Long
            ' Seventeen values with AHFT last. There is no Apps overload of this operation in this
            ' class.
            Dim results() As Object = Me.Invoke("ReInputOrder_MultiCurr_AHFT", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, AHFT})
            ' Index 0 cast to Long.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Function BeginReInputOrder_MultiCurr_AHFT(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal AHFT As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same 17-value order as the blocking call.
            Return Me.BeginInvoke("ReInputOrder_MultiCurr_AHFT", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, AHFT}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndReInputOrder_MultiCurr_AHFT(ByVal asyncResult As System.IAsyncResult) As Long
            ' Completes BeginReInputOrder_MultiCurr_AHFT.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Long read from index 0.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetContractMultiplier", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetContractMultiplier() As String
            ' New Object(-1) {} is an empty array, because a VB array bound is the upper index, so
            ' -1 gives zero elements; the request wrapper is sent with no child values.
            Dim results() As Object = Me.Invoke("GetContractMultiplier", New Object(-1) {})
            ' The multiplier data comes back as one String; any splitting or parsing happens in
            ' the caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetContractMultiplier(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Passes the same empty argument array as the blocking call.
            Return Me.BeginInvoke("GetContractMultiplier", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetContractMultiplier(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes BeginGetContractMultiplier.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts index 0 to String rather than Long, unlike the order calls.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/ReduceOrder", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReduceOrder(ByVal order_no As Long, ByVal reduceQty As Integer, ByVal withdrawBy As String) As Long
            ' Three values: order_no is a Long, while reduceQty is an Integer, so a reduction
            ' larger than Integer.MaxValue cannot be expressed through this call.
            Dim results() As Object = Me.Invoke("ReduceOrder", New Object() {order_no, reduceQty, withdrawBy})
            ' Index 0 cast to Long.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Function BeginReduceOrder(ByVal order_no As Long, ByVal reduceQty As Integer, ByVal withdrawBy As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same three-value order as the blocking ReduceOrder.
            Return Me.BeginInvoke("ReduceOrder", New Object() {order_no, reduceQty, withdrawBy}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndReduceOrder(ByVal asyncResult As System.IAsyncResult) As Long
            ' Completes BeginReduceOrder.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Long read from index 0.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        <System.Web.Services.WebMethodAttribute(MessageName:="ReduceOrder1")>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/ReduceOrder_Apps", RequestElementName:="ReduceOrder_Apps", RequestNamespace:="http://trading.example/ATrader/", ResponseElementName:="ReduceOrder_AppsResponse", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReduceOrder(ByVal order_no As Long, ByVal reduceQty As Integer, ByVal withdrawBy As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("ReduceOrder_AppsResult")> Long
            ' Message name ReduceOrder1 selects this six-parameter overload, with wrapper element
            ' ReduceOrder_Apps. pwd comes after UserID here, unlike the order calls where it sits
            ' between delta and ordertype, so the array order must follow this signature.
            Dim results() As Object = Me.Invoke("ReduceOrder1", New Object() {order_no, reduceQty, withdrawBy, UserID, pwd, nChannel})
            ' Read from the ReduceOrder_AppsResult element.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Function BeginReduceOrder1(ByVal order_no As Long, ByVal reduceQty As Integer, ByVal withdrawBy As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same ReduceOrder1 message name and six-value order as the blocking overload.
            Return Me.BeginInvoke("ReduceOrder1", New Object() {order_no, reduceQty, withdrawBy, UserID, pwd, nChannel}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndReduceOrder1(ByVal asyncResult As System.IAsyncResult) As Long
            ' Completes BeginReduceOrder1.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Long taken from index 0.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/CheckLogin", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckLogin(ByVal UserID As String, ByVal pwd As String, ByVal ComputerName As String) As String
            ' Sends UserID, pwd and ComputerName in that order. The reply is a String whose
            ' meaning is set by the service, so success or failure must be read from its content
            ' or from a thrown fault.
            Dim results() As Object = Me.Invoke("CheckLogin", New Object() {UserID, pwd, ComputerName})
            ' Index 0 cast to String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCheckLogin(ByVal UserID As String, ByVal pwd As String, ByVal ComputerName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same three-value order as the blocking CheckLogin.
            Return Me.BeginInvoke("CheckLogin", New Object() {UserID, pwd, ComputerName}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCheckLogin(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes BeginCheckLogin. Transport or SOAP errors from the login request are
            ' thrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the login reply string from index 0.
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
