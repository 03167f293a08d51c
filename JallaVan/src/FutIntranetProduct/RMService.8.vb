' Sends order-entry and order re-entry requests, plus one lookup, to a SOAP web service through
' the SoapHttpClientProtocol base class. Each remote operation is offered three ways. A blocking
' method calls Invoke and waits for the reply. A Begin method starts the same call with
' BeginInvoke and returns an IAsyncResult at once. An End method takes that IAsyncResult to finish
' the call and read the reply. Every method packs its arguments into an object array whose order
' must match the operation's parameter order, and each blocking or End method reads the single
' return value from element 0 of the results. Several operations also have an overload that adds
' UserID and nChannel, told apart on the wire by its own message name, request element and SOAP
' action.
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
        ''' Finishes an asynchronous call on this proxy and returns its first result as a String.
        ''' EndInvoke blocks until the call completes if it has not yet done so. It also rethrows
        ''' any SOAP fault or transport error raised during the call, so callers see failures here
        ''' rather than at the Begin call.
        ''' </summary>
        Public Function EndCallBackResult(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' If the deserialized result is Nothing, CType passes Nothing through instead of
            ' producing an empty string, so callers must test for Nothing before using the text.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The attribute fixes the SOAPAction header and the document/literal wrapped layout: the
        ''' arguments travel as child elements of a wrapper element named after the operation in the
        ''' request namespace, and the reply is read from the matching response wrapper. Changing
        ''' the action string or either namespace breaks the match with the service contract.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://orders.example/ATrader/InputOrder", RequestNamespace:="http://orders.example/ATrader/", ResponseNamespace:="http://orders.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputOrder(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String) As Long
            ' Invoke finds this call's serialization metadata by the name string it is given, not
            ' by the calling method, so the string must equal the method's message name. The array
            ' holds the 16 arguments in declared order. Swapping two entries of the same type,
            ' such as m and y, would still serialize but would send each value under the other's
            ' element name.
            Dim results() As Object = Me.Invoke("InputOrder", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource})
            ' The serializer builds the return value from the declared Long return type, so
            ' results(0) holds a boxed Long that CType unboxes. A reply whose result element
            ' cannot be read as a long fails inside Invoke, before this line runs.
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Starts the InputOrder call without blocking and returns at once. The callback, if given,
        ''' runs when the reply arrives. asyncState comes back through the returned IAsyncResult's
        ''' AsyncState, which lets one callback tell several pending calls apart. The argument array
        ''' must match the blocking version entry for entry.
        ''' </summary>
        Public Function BeginInputOrder(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InputOrder", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Takes the IAsyncResult returned by BeginInputOrder, waits for completion if needed,
        ''' rethrows any fault the call raised, and unboxes element 0 as the Long result, the same
        ''' way the blocking InputOrder does.
        ''' </summary>
        Public Function EndInputOrder(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' This overload shares the .NET name InputOrder, so WebMethodAttribute gives it the
        ''' message name InputOrder1 to keep the two apart in the client's metadata.
        ''' RequestElementName and ResponseElementName put InputOrder_Apps and
        ''' InputOrder_AppsResponse on the wire, and the return-value attribute names the result
        ''' element InputOrder_AppsResult.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://orders.example/ATrader/InputOrder_Apps", RequestElementName:="InputOrder_Apps", RequestNamespace:="http://orders.example/ATrader/", ResponseElementName:="InputOrder_AppsResponse", ResponseNamespace:="http://orders.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), System.Web.Services.WebMethodAttribute(MessageName:="InputOrder1")>  _
        Public Function InputOrder(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal UserID As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("InputOrder_AppsResult")> Long
            ' Passing "InputOrder" here instead of "InputOrder1" would make Invoke use the
            ' 16-parameter operation's metadata for these 18 values. UserID sits at index 16 and
            ' nChannel at index 17, after inputsource.
            Dim results() As Object = Me.Invoke("InputOrder1", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, UserID, nChannel})
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' The 1 suffix follows the message name, and the matching finisher is EndInputOrder1. Both
        ''' End methods only call EndInvoke and unbox a Long, so the choice of End method does not
        ''' change the value returned for a given IAsyncResult.
        ''' </summary>
        Public Function BeginInputOrder1(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal UserID As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InputOrder1", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, UserID, nChannel}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a call begun by BeginInputOrder1 and rethrows any error it hit; the result is
        ''' read from element 0 as a Long, like every other InputOrder form.
        ''' </summary>
        Public Function EndInputOrder1(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Takes the same 16 parameters in the same order as InputOrder but uses a distinct SOAP
        ''' action and wrapper element, so the service treats it as a separate operation. On the
        ''' client side only the action string and element names differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://orders.example/ATrader/InputOrder_MultiCurr", RequestNamespace:="http://orders.example/ATrader/", ResponseNamespace:="http://orders.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputOrder_MultiCurr(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String) As Long
            ' The argument order is identical to InputOrder, so a caller can switch between the
            ' two operations by changing only the method called.
            Dim results() As Object = Me.Invoke("InputOrder_MultiCurr", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource})
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Asynchronous start of InputOrder_MultiCurr. Finish it with EndInputOrder_MultiCurr,
        ''' which waits if needed and rethrows any error the call raised.
        ''' </summary>
        Public Function BeginInputOrder_MultiCurr(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InputOrder_MultiCurr", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource}, callback, asyncState)
        End Function
        
        Public Function EndInputOrder_MultiCurr(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' This overload adds UserID and nChannel. The message name InputOrder_MultiCurr1 separates
        ''' it from the 16-argument form, while the wire uses InputOrder_MultiCurr_Apps as the
        ''' request element and InputOrder_MultiCurr_AppsResult as the result element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://orders.example/ATrader/InputOrder_MultiCurr_Apps", RequestElementName:="InputOrder_MultiCurr_Apps", RequestNamespace:="http://orders.example/ATrader/", ResponseElementName:="InputOrder_MultiCurr_AppsResponse", ResponseNamespace:="http://orders.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), System.Web.Services.WebMethodAttribute(MessageName:="InputOrder_MultiCurr1")>  _
        Public Function InputOrder_MultiCurr(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal UserID As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("InputOrder_MultiCurr_AppsResult")> Long
            ' The array holds 18 values: the 16 shared arguments at indexes 0 through 15, then
            ' UserID at 16 and nChannel at 17, the same positions used by the InputOrder_Apps
            ' overload.
            Dim results() As Object = Me.Invoke("InputOrder_MultiCurr1", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, UserID, nChannel})
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Begin form of the 18-argument overload; callback and asyncState are not sent to the
        ''' service and only steer completion on the client.
        ''' </summary>
        Public Function BeginInputOrder_MultiCurr1(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal UserID As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InputOrder_MultiCurr1", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, UserID, nChannel}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs with BeginInputOrder_MultiCurr1 and returns the Long read from element 0 of the
        ''' reply.
        ''' </summary>
        Public Function EndInputOrder_MultiCurr1(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Adds one Integer, AHFT, after inputsource. It travels as the 17th child element of the
        ''' wrapper, at index 16 of the argument array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://orders.example/ATrader/InputOrder_MultiCurr_AHFT", RequestNamespace:="http://orders.example/ATrader/", ResponseNamespace:="http://orders.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputOrder_MultiCurr_AHFT(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal AHFT As Integer) As Long
            Dim results() As Object = Me.Invoke("InputOrder_MultiCurr_AHFT", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, AHFT})
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' AHFT stays between inputsource and callback, so the array passed to BeginInvoke matches
        ''' the blocking call's array exactly.
        ''' </summary>
        Public Function BeginInputOrder_MultiCurr_AHFT(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal AHFT As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InputOrder_MultiCurr_AHFT", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, AHFT}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes a call started by BeginInputOrder_MultiCurr_AHFT and unboxes the Long result.
        ''' </summary>
        Public Function EndInputOrder_MultiCurr_AHFT(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' The full form carries AHFT, UserID and nChannel in that order, 19 values at indexes 0
        ''' through 18. The message name InputOrder_MultiCurr_AHFT1 separates it from the
        ''' 17-argument overload of the same .NET name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://orders.example/ATrader/InputOrder_MultiCurr_AHFT_Apps", RequestElementName:="InputOrder_MultiCurr_AHFT_Apps", RequestNamespace:="http://orders.example/ATrader/", ResponseElementName:="InputOrder_MultiCurr_AHFT_AppsResponse", ResponseNamespace:="http://orders.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), System.Web.Services.WebMethodAttribute(MessageName:="InputOrder_MultiCurr_AHFT1")>  _
        Public Function InputOrder_MultiCurr_AHFT(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal AHFT As Integer, ByVal UserID As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("InputOrder_MultiCurr_AHFT_AppsResult")> Long
            ' Index 16 is AHFT, 17 is UserID and 18 is nChannel. Moving AHFT after the two added
            ' values would put each value under the wrong element name in the wrapped request.
            Dim results() As Object = Me.Invoke("InputOrder_MultiCurr_AHFT1", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, AHFT, UserID, nChannel})
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Begin form of the 19-argument overload. The 1 suffix mirrors the message name used in
        ''' the BeginInvoke call.
        ''' </summary>
        Public Function BeginInputOrder_MultiCurr_AHFT1(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal AHFT As Integer, ByVal UserID As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InputOrder_MultiCurr_AHFT1", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, AHFT, UserID, nChannel}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the 19-argument call and returns element 0 of the reply as a Long.
        ''' </summary>
        Public Function EndInputOrder_MultiCurr_AHFT1(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Extends the AHFT form with Method, AccTime and mobile, for 20 values in all. It has its
        ''' own .NET name, so unlike the _Apps overloads it needs no message name to stay unique.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://orders.example/ATrader/InputOrder_MultiCurr_AHFT_NonOffice", RequestNamespace:="http://orders.example/ATrader/", ResponseNamespace:="http://orders.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputOrder_MultiCurr_AHFT_NonOffice(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal AHFT As Integer, ByVal Method As String, ByVal AccTime As Date, ByVal mobile As String) As Long
            ' AccTime is a Date. XmlSerializer writes it as an xsd:dateTime whose zone suffix
            ' follows the value's Kind: a Local value carries the machine's offset, a Utc value
            ' carries Z, and an Unspecified one carries none, so the Kind decides how the service
            ' reads the time.
            Dim results() As Object = Me.Invoke("InputOrder_MultiCurr_AHFT_NonOffice", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, AHFT, Method, AccTime, mobile})
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Asynchronous start of the 20-argument call. AccTime is serialized only when the request
        ''' is sent, so its Kind matters here just as in the blocking form.
        ''' </summary>
        Public Function BeginInputOrder_MultiCurr_AHFT_NonOffice(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal AHFT As Integer, ByVal Method As String, ByVal AccTime As Date, ByVal mobile As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InputOrder_MultiCurr_AHFT_NonOffice", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, AHFT, Method, AccTime, mobile}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes the NonOffice call and unboxes its Long result from element 0.
        ''' </summary>
        Public Function EndInputOrder_MultiCurr_AHFT_NonOffice(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Sends the same 16 parameters as InputOrder to a separate ReInputOrder operation; the
        ''' client builds the request the same way and differs only in action and element names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://orders.example/ATrader/ReInputOrder", RequestNamespace:="http://orders.example/ATrader/", ResponseNamespace:="http://orders.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReInputOrder(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String) As Long
            ' Argument order matches InputOrder one for one, so the two calls accept the same
            ' prepared values.
            Dim results() As Object = Me.Invoke("ReInputOrder", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource})
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Begin form of ReInputOrder; its result is read through EndReInputOrder.
        ''' </summary>
        Public Function BeginReInputOrder(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ReInputOrder", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for the ReInputOrder call if needed, rethrows any fault it raised, and returns
        ''' element 0 as a Long.
        ''' </summary>
        Public Function EndReInputOrder(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' ReInputOrder counterpart of InputOrder_MultiCurr, with the same 16 parameters under its
        ''' own action and wrapper element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://orders.example/ATrader/ReInputOrder_MultiCurr", RequestNamespace:="http://orders.example/ATrader/", ResponseNamespace:="http://orders.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReInputOrder_MultiCurr(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String) As Long
            Dim results() As Object = Me.Invoke("ReInputOrder_MultiCurr", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource})
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Begin form of ReInputOrder_MultiCurr, finished with EndReInputOrder_MultiCurr.
        ''' </summary>
        Public Function BeginReInputOrder_MultiCurr(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ReInputOrder_MultiCurr", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource}, callback, asyncState)
        End Function
        
        Public Function EndReInputOrder_MultiCurr(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Overload adding UserID and nChannel. The message name ReInputOrder_MultiCurr1 keeps it
        ''' apart from the 16-argument form, while the wire names are ReInputOrder_MultiCurr_Apps
        ''' and ReInputOrder_MultiCurr_AppsResult.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://orders.example/ATrader/ReInputOrder_MultiCurr_Apps", RequestElementName:="ReInputOrder_MultiCurr_Apps", RequestNamespace:="http://orders.example/ATrader/", ResponseElementName:="ReInputOrder_MultiCurr_AppsResponse", ResponseNamespace:="http://orders.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), System.Web.Services.WebMethodAttribute(MessageName:="ReInputOrder_MultiCurr1")>  _
        Public Function ReInputOrder_MultiCurr(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal UserID As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("ReInputOrder_MultiCurr_AppsResult")> Long
            ' As in the other _Apps overloads, UserID is at index 16 and nChannel at index 17 of
            ' the 18-value array.
            Dim results() As Object = Me.Invoke("ReInputOrder_MultiCurr1", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, UserID, nChannel})
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Begin form of the 18-argument re-entry overload, paired with EndReInputOrder_MultiCurr1.
        ''' </summary>
        Public Function BeginReInputOrder_MultiCurr1(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal UserID As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ReInputOrder_MultiCurr1", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, UserID, nChannel}, callback, asyncState)
        End Function
        
        Public Function EndReInputOrder_MultiCurr1(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Re-entry form carrying AHFT as a 17th value. No UserID/nChannel overload of it appears
        ''' here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://orders.example/ATrader/ReInputOrder_MultiCurr_AHFT", RequestNamespace:="http://orders.example/ATrader/", ResponseNamespace:="http://orders.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReInputOrder_MultiCurr_AHFT(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal AHFT As Integer) As Long
            ' AHFT sits at index 16, after inputsource, as in InputOrder_MultiCurr_AHFT.
            Dim results() As Object = Me.Invoke("ReInputOrder_MultiCurr_AHFT", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, AHFT})
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Begin form of ReInputOrder_MultiCurr_AHFT, finished with EndReInputOrder_MultiCurr_AHFT.
        ''' </summary>
        Public Function BeginReInputOrder_MultiCurr_AHFT(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal AHFT As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ReInputOrder_MultiCurr_AHFT", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, AHFT}, callback, asyncState)
        End Function
        
        Public Function EndReInputOrder_MultiCurr_AHFT(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Takes no arguments and returns the service's reply as a String. The client does not
        ''' parse or check the text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://orders.example/ATrader/GetContractMultiplier", RequestNamespace:="http://orders.example/ATrader/", ResponseNamespace:="http://orders.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetContractMultiplier() As String
            ' New Object(-1) {} declares an array with upper bound -1, which holds zero elements,
            ' so the request wrapper is sent with no child elements.
            Dim results() As Object = Me.Invoke("GetContractMultiplier", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the lookup without blocking, using the same empty argument array as the blocking
        ''' form.
        ''' </summary>
        Public Function BeginGetContractMultiplier(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetContractMultiplier", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the lookup text, or Nothing if the reply's result deserialized to Nothing, after
        ''' rethrowing any error from the call.
        ''' </summary>
        Public Function EndGetContractMultiplier(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
    End Class
    
End Namespace
