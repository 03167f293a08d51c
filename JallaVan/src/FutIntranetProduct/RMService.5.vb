' Client-side SOAP proxy methods for a remote trading service that enters, re-enters, monitors,
' withdraws and recovers stop orders, plus a few lookups (server stop permission, an encrypted
' string, margin, default contracts). Every operation has a blocking method built on
' SoapHttpClientProtocol.Invoke, and most also have a Begin/End pair built on BeginInvoke and
' EndInvoke. The attributes set the SOAPAction header, namespaces and wrapped literal XML. Each
' method packs its arguments into an object array in declared order, and takes its typed result
' from the first element of the returned array. No state is kept here beyond what the inherited
' protocol object holds, such as the URL and credentials, which all calls on an instance share.
Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FutIntranetProduct
    Partial Public Class RMService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The SOAPAction URI goes into the HTTP header. Wrapped literal style means the body holds
        ''' one element named after the operation, in the given namespace, with one child element
        ''' per parameter in declaration order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/InputStopOrder", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputStopOrder(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String) As Long
            ' Invoke blocks until the response arrives and serializes the array positionally
            ' against this method's parameters, so the array must keep the same order and count as
            ' the signature. A SOAP fault from the server surfaces as a SoapException here, not as
            ' a return value.
            Dim results() As Object = Me.Invoke("InputStopOrder", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource})
            ' The first element of the response array is the deserialized return value. It is
            ' narrowed to Long to match the declared return type.
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Sends the same request as InputStopOrder without blocking. The callback runs when the
        ''' response completes, and asyncState is handed back unchanged through the IAsyncResult.
        ''' </summary>
        Public Function BeginInputStopOrder(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InputStopOrder", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult returned by BeginInputStopOrder. It waits if the call is
        ''' still running and rethrows any fault or transport error raised during the call.
        ''' </summary>
        Public Function EndInputStopOrder(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Same sixteen parameters and order as InputStopOrder, but it uses a separate SOAPAction
        ''' and request element, so the server treats it as a different operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/InputStopOrder_MultiCurr", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputStopOrder_MultiCurr(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String) As Long
            ' The operation name here is the plain method name, because this overload carries no
            ' MessageName attribute.
            Dim results() As Object = Me.Invoke("InputStopOrder_MultiCurr", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource})
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Pairs with the sixteen-parameter InputStopOrder_MultiCurr. The eighteen-parameter
        ''' overload has its own Begin/End methods with a trailing 1.
        ''' </summary>
        Public Function BeginInputStopOrder_MultiCurr(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InputStopOrder_MultiCurr", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the Long result of the sixteen-parameter variant started by
        ''' BeginInputStopOrder_MultiCurr.
        ''' </summary>
        Public Function EndInputStopOrder_MultiCurr(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' This overload shares its .NET name with the sixteen-parameter InputStopOrder_MultiCurr.
        ''' RequestElementName and ResponseElementName keep the wire names as
        ''' InputStopOrder_MultiCurr_Apps. The MessageName below gives the proxy a distinct key for
        ''' this overload.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/InputStopOrder_MultiCurr_Apps", RequestElementName:="InputStopOrder_MultiCurr_Apps", RequestNamespace:="http://trading.example/ATrader/", ResponseElementName:="InputStopOrder_MultiCurr_AppsResponse", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <System.Web.Services.WebMethodAttribute(MessageName:="InputStopOrder_MultiCurr1")>  _
        Public Function InputStopOrder_MultiCurr(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal UserID As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("InputStopOrder_MultiCurr_AppsResult")> Long
            ' The name passed to Invoke is the MessageName, not the method name, so the proxy uses
            ' this overload's metadata. With "InputStopOrder_MultiCurr" it would use the
            ' sixteen-parameter operation, and the eighteen values would not match its parameter
            ' list. UserID and nChannel are appended after the sixteen shared values.
            Dim results() As Object = Me.Invoke("InputStopOrder_MultiCurr1", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, UserID, nChannel})
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Named after the MessageName so that it pairs with the eighteen-parameter overload. It
        ''' passes the same "InputStopOrder_MultiCurr1" key to BeginInvoke.
        ''' </summary>
        Public Function BeginInputStopOrder_MultiCurr1(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal UserID As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InputStopOrder_MultiCurr1", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, UserID, nChannel}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Gives the result of the _Apps request. Its response element is
        ''' InputStopOrder_MultiCurr_AppsResponse, and the result element is named by the
        ''' XmlElementAttribute on the synchronous overload's return type.
        ''' </summary>
        Public Function EndInputStopOrder_MultiCurr1(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' The wire element names stay InputStopOrder_MultiCurr_AHFT, while the proxy key is
        ''' InputStopOrder_MultiCurr_AHFT1. The synchronous method, the Begin method and the Invoke
        ''' strings all have to agree on that key.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/InputStopOrder_MultiCurr_AHFT", RequestElementName:="InputStopOrder_MultiCurr_AHFT", RequestNamespace:="http://trading.example/ATrader/", ResponseElementName:="InputStopOrder_MultiCurr_AHFTResponse", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <System.Web.Services.WebMethodAttribute(MessageName:="InputStopOrder_MultiCurr_AHFT1")>  _
        Public Function InputStopOrder_MultiCurr_AHFT(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal AHFT As Integer) As <System.Xml.Serialization.XmlElementAttribute("InputStopOrder_MultiCurr_AHFTResult")> Long
            ' AHFT is sent as the seventeenth value, after the sixteen values shared with
            ' InputStopOrder.
            Dim results() As Object = Me.Invoke("InputStopOrder_MultiCurr_AHFT1", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, AHFT})
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Uses the same AHFT1 key as the synchronous method, so both paths produce the same
        ''' request shape.
        ''' </summary>
        Public Function BeginInputStopOrder_MultiCurr_AHFT1(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal AHFT As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InputStopOrder_MultiCurr_AHFT1", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, AHFT}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the Long result of the AHFT request.
        ''' </summary>
        Public Function EndInputStopOrder_MultiCurr_AHFT1(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' The request carries an existing order number plus a second set of o_ values for the
        ''' related order. It returns a String instead of an order number. The server defines what
        ''' that string contains.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/MonitorStopOrder", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MonitorStopOrder(ByVal OrderNo As Long, ByVal Acct As String, ByVal Contract As String, ByVal price As Double, ByVal Comp_Side As String, ByVal Comp_Target As String, ByVal o_contract As String, ByVal o_price As Double, ByVal o_qty As Integer, ByVal o_buy As Integer, ByVal InputBy As String) As String
            ' The declared parameter types fix the XML schema types on the wire: OrderNo is Long,
            ' while o_qty is Integer, unlike qty in the input methods. Changing either type in the
            ' signature changes the request.
            Dim results() As Object = Me.Invoke("MonitorStopOrder", New Object() {OrderNo, Acct, Contract, price, Comp_Side, Comp_Target, o_contract, o_price, o_qty, o_buy, InputBy})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The asynchronous form of MonitorStopOrder, with the same eleven values in the same
        ''' order.
        ''' </summary>
        Public Function BeginMonitorStopOrder(ByVal OrderNo As Long, ByVal Acct As String, ByVal Contract As String, ByVal price As Double, ByVal Comp_Side As String, ByVal Comp_Target As String, ByVal o_contract As String, ByVal o_price As Double, ByVal o_qty As Integer, ByVal o_buy As Integer, ByVal InputBy As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MonitorStopOrder", New Object() {OrderNo, Acct, Contract, price, Comp_Side, Comp_Target, o_contract, o_price, o_qty, o_buy, InputBy}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The response is cast to String. If the server sends an empty result element, that cast
        ''' yields whatever the serializer produced for it.
        ''' </summary>
        Public Function EndMonitorStopOrder(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes only an account code and returns the server's String answer unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/RecoverStopOrders", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecoverStopOrders(ByVal Accode As String) As String
            Dim results() As Object = Me.Invoke("RecoverStopOrders", New Object() {Accode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The Accode value is the single element of the request array.
        ''' </summary>
        Public Function BeginRecoverStopOrders(ByVal Accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RecoverStopOrders", New Object() {Accode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a BeginRecoverStopOrders call and gives its String result.
        ''' </summary>
        Public Function EndRecoverStopOrders(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' RecoverStopOrders_AHFT sends the same single Accode parameter as RecoverStopOrders, but
        ''' uses a different action and element, and the proxy keys it by the MessageName
        ''' RecoverStopOrders_AHFT1.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/RecoverStopOrders_AHFT", RequestElementName:="RecoverStopOrders_AHFT", RequestNamespace:="http://trading.example/ATrader/", ResponseElementName:="RecoverStopOrders_AHFTResponse", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <System.Web.Services.WebMethodAttribute(MessageName:="RecoverStopOrders_AHFT1")>  _
        Public Function RecoverStopOrders_AHFT(ByVal Accode As String) As <System.Xml.Serialization.XmlElementAttribute("RecoverStopOrders_AHFTResult")> String
            ' The key passed to Invoke is the MessageName, which matches the attribute above.
            Dim results() As Object = Me.Invoke("RecoverStopOrders_AHFT1", New Object() {Accode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Uses the same RecoverStopOrders_AHFT1 key, so it sends an identical request
        ''' asynchronously.
        ''' </summary>
        Public Function BeginRecoverStopOrders_AHFT1(ByVal Accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RecoverStopOrders_AHFT1", New Object() {Accode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the String from RecoverStopOrders_AHFTResponse, read from the
        ''' RecoverStopOrders_AHFTResult element.
        ''' </summary>
        Public Function EndRecoverStopOrders_AHFT1(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The wire element names stay WithdrawMonitorStopOrder, while WithdrawMonitorStopOrder1 is
        ''' the proxy key used by Invoke and BeginInvoke.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/WithdrawMonitorStopOrder", RequestElementName:="WithdrawMonitorStopOrder", RequestNamespace:="http://trading.example/ATrader/", ResponseElementName:="WithdrawMonitorStopOrderResponse", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <System.Web.Services.WebMethodAttribute(MessageName:="WithdrawMonitorStopOrder1")>  _
        Public Function WithdrawMonitorStopOrder(ByVal OrderNo As Long, ByVal Acct As String, ByVal Contract As String, ByVal WithdrawBy As String) As <System.Xml.Serialization.XmlElementAttribute("WithdrawMonitorStopOrderResult")> String
            ' Four values are sent in order: the order number, account, contract and the
            ' withdrawing user.
            Dim results() As Object = Me.Invoke("WithdrawMonitorStopOrder1", New Object() {OrderNo, Acct, Contract, WithdrawBy})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Uses the same key and four-value array as the synchronous withdraw call.
        ''' </summary>
        Public Function BeginWithdrawMonitorStopOrder1(ByVal OrderNo As Long, ByVal Acct As String, ByVal Contract As String, ByVal WithdrawBy As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("WithdrawMonitorStopOrder1", New Object() {OrderNo, Acct, Contract, WithdrawBy}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the withdraw started by BeginWithdrawMonitorStopOrder1 and returns the
        ''' server's String answer.
        ''' </summary>
        Public Function EndWithdrawMonitorStopOrder1(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' DelOrderNo comes first. The remaining sixteen parameters match InputStopOrder exactly,
        ''' so the request is one value longer than the input call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/ReInputStopOrder", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReInputStopOrder(ByVal DelOrderNo As Long, ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String) As Long
            ' The array must begin with DelOrderNo. Moving it would shift every later value into
            ' the wrong child element.
            Dim results() As Object = Me.Invoke("ReInputStopOrder", New Object() {DelOrderNo, accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource})
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' The asynchronous form, with the same seventeen values.
        ''' </summary>
        Public Function BeginReInputStopOrder(ByVal DelOrderNo As Long, ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ReInputStopOrder", New Object() {DelOrderNo, accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the Long result from the ReInputStopOrder response.
        ''' </summary>
        Public Function EndReInputStopOrder(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' The seventeen-parameter multi-currency re-input. It has no MessageName, so the proxy
        ''' keys it by its method name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/ReInputStopOrder_MultiCurr", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReInputStopOrder_MultiCurr(ByVal DelOrderNo As Long, ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String) As Long
            ' Sends DelOrderNo followed by the sixteen input values.
            Dim results() As Object = Me.Invoke("ReInputStopOrder_MultiCurr", New Object() {DelOrderNo, accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource})
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Pairs only with the seventeen-parameter ReInputStopOrder_MultiCurr, not with the
        ''' nineteen-parameter overload.
        ''' </summary>
        Public Function BeginReInputStopOrder_MultiCurr(ByVal DelOrderNo As Long, ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ReInputStopOrder_MultiCurr", New Object() {DelOrderNo, accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the Long result of the seventeen-parameter re-input.
        ''' </summary>
        Public Function EndReInputStopOrder_MultiCurr(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Attribute order has no effect. This overload shares its name with the
        ''' seventeen-parameter ReInputStopOrder_MultiCurr, and is told apart by the MessageName
        ''' ReInputStopOrder_MultiCurr1. Its wire elements are named ..._Apps.
        ''' </summary>
        <System.Web.Services.WebMethodAttribute(MessageName:="ReInputStopOrder_MultiCurr1")>  _
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/ReInputStopOrder_MultiCurr_Apps", RequestElementName:="ReInputStopOrder_MultiCurr_Apps", RequestNamespace:="http://trading.example/ATrader/", ResponseElementName:="ReInputStopOrder_MultiCurr_AppsResponse", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReInputStopOrder_MultiCurr(ByVal DelOrderNo As Long, ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal UserID As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("ReInputStopOrder_MultiCurr_AppsResult")> Long
            ' Nineteen values are sent: DelOrderNo, the sixteen input values, then UserID and
            ' nChannel. This is the same layout as the input _Apps call with DelOrderNo in front.
            Dim results() As Object = Me.Invoke("ReInputStopOrder_MultiCurr1", New Object() {DelOrderNo, accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, UserID, nChannel})
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Named with the trailing 1 so that it matches the nineteen-parameter overload's key.
        ''' </summary>
        Public Function BeginReInputStopOrder_MultiCurr1(ByVal DelOrderNo As Long, ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal UserID As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ReInputStopOrder_MultiCurr1", New Object() {DelOrderNo, accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, UserID, nChannel}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the Long result, which is carried in ReInputStopOrder_MultiCurr_AppsResult.
        ''' </summary>
        Public Function EndReInputStopOrder_MultiCurr1(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        ''' <summary>
        ''' Sends a single UserID and returns the server's String reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/AllowServerStop", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AllowServerStop(ByVal UserID As String) As String
            ' The reply string is returned without any local interpretation.
            Dim results() As Object = Me.Invoke("AllowServerStop", New Object() {UserID})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The asynchronous form of AllowServerStop.
        ''' </summary>
        Public Function BeginAllowServerStop(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AllowServerStop", New Object() {UserID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a BeginAllowServerStop call and gives its String result.
        ''' </summary>
        Public Function EndAllowServerStop(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The proxy does no local work. The input is sent as is, and the string comes back from
        ''' the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetEncryptStr", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEncryptStr(ByVal userid As String) As String
            ' A single-element argument array holding userid.
            Dim results() As Object = Me.Invoke("GetEncryptStr", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The asynchronous form of GetEncryptStr, with the same single argument.
        ''' </summary>
        Public Function BeginGetEncryptStr(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetEncryptStr", New Object() {userid}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a BeginGetEncryptStr call and returns the server's string.
        ''' </summary>
        Public Function EndGetEncryptStr(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends an account code and a contract string, and receives the margin as a Double
        ''' computed by the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetMarginByMarginCalculator", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMarginByMarginCalculator(ByVal accode As String, ByVal contractString As String) As Double
            Dim results() As Object = Me.Invoke("GetMarginByMarginCalculator", New Object() {accode, contractString})
            ' The result is narrowed to Double to match the xsd:double return.
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' The asynchronous form of the margin lookup, with the same two values in order.
        ''' </summary>
        Public Function BeginGetMarginByMarginCalculator(ByVal accode As String, ByVal contractString As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMarginByMarginCalculator", New Object() {accode, contractString}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the margin request and gives the Double value.
        ''' </summary>
        Public Function EndGetMarginByMarginCalculator(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' An operation with no parameters: the wrapped request element is sent with no child
        ''' elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetDefaultContracts_PAPI", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDefaultContracts_PAPI() As String
            ' New Object(-1) {} creates a zero-length array. This matches the empty parameter
            ' list, so Invoke serializes no arguments.
            Dim results() As Object = Me.Invoke("GetDefaultContracts_PAPI", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
