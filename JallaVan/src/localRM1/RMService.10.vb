' Calls a remote SOAP web service over HTTP, exposing each remote operation as a blocking method
' and as a Begin/End pair for asynchronous use. Every method packs its parameters into an Object
' array in declared order and passes it, with an operation name, to the inherited
' SoapHttpClientProtocol. That base class reads the method's SoapDocumentMethodAttribute to build
' a document/literal request with bare parameters, sends it and deserializes the reply into an
' array whose first element is the return value. All calls share the connection settings held by
' the inherited base instance. An asynchronous call must start with a Begin method, and its result
' can be read only by passing the returned IAsyncResult to the matching End method.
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
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetMarginCallReport", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetMarginCallReport(ByVal Userid As String, ByVal Usertype As Integer) As String
            ' Invoke blocks until the reply arrives and sends the attribute's action URI as the
            ' SOAPAction header. Because ParameterStyle is Bare, Userid and Usertype each become
            ' their own element directly in the SOAP body, in array order, so the array must
            ' follow the parameter list exactly. A SOAP fault from the server is raised here as a
            ' SoapException.
            Dim results() As Object = Me.Invoke("GetMarginCallReport", New Object() {Userid, Usertype})
            ' Element 0 is the deserialized return value; no parameter is ByRef, so no further
            ' elements carry data back. If the reply has no result, CType turns Nothing into a
            ' Nothing String rather than throwing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMarginCallReport(ByVal Userid As String, ByVal Usertype As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once with the same argument array as the blocking call; when the reply
            ' arrives the callback gets the IAsyncResult, whose AsyncState holds the asyncState
            ' passed here.
            Return Me.BeginInvoke("GetMarginCallReport", New Object() {Userid, Usertype}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMarginCallReport(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks if the request is still running and rethrows any exception the
            ' request raised, so errors surface here, not in the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 is converted the same way as in the blocking GetMarginCallReport, so both
            ' paths return the same value for the same reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/AllowTPlus1Session", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function AllowTPlus1Session() As String
            ' New Object(-1) {} has an upper bound of -1 and so holds no elements, matching an
            ' operation without parameters; the request body carries no parameter elements.
            Dim results() As Object = Me.Invoke("AllowTPlus1Session", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginAllowTPlus1Session(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same empty argument array as AllowTPlus1Session; the callback fires once
            ' the reply is read.
            Return Me.BeginInvoke("AllowTPlus1Session", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndAllowTPlus1Session(ByVal asyncResult As System.IAsyncResult) As String
            ' Must be given the IAsyncResult from BeginAllowTPlus1Session; passing one from
            ' another Begin call mixes up replies.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/SMSNotify_NonCompany", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SMSNotify_NonCompany(ByVal OrderRef As String, ByVal OrderSide As String, ByVal Contract As String, ByVal donePrice As Double, ByVal doneQty As Long, ByVal ACCode As String, ByVal Mobile As String, ByVal Method As String, ByVal RecTime As Date) As Boolean
            ' All nine values go in declared order; the XmlSerializer writes donePrice as a
            ' double, doneQty as a 64-bit integer and RecTime as an xs:dateTime element.
            Dim results() As Object = Me.Invoke("SMSNotify_NonCompany", New Object() {OrderRef, OrderSide, Contract, donePrice, doneQty, ACCode, Mobile, Method, RecTime})
            ' In Visual Basic, CType of a Nothing Object to Boolean gives False, so a reply with
            ' no result reads as False rather than raising an error.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginSMSNotify_NonCompany(ByVal OrderRef As String, ByVal OrderSide As String, ByVal Contract As String, ByVal donePrice As Double, ByVal doneQty As Long, ByVal ACCode As String, ByVal Mobile As String, ByVal Method As String, ByVal RecTime As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Builds the same nine-element array as SMSNotify_NonCompany; a change to the
            ' parameter list has to be made in both places.
            Return Me.BeginInvoke("SMSNotify_NonCompany", New Object() {OrderRef, OrderSide, Contract, donePrice, doneQty, ACCode, Mobile, Method, RecTime}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSMSNotify_NonCompany(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Uses the same Boolean conversion as the blocking call, so Nothing becomes False here
            ' as well.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/CheckTPlus1", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function CheckTPlus1() As String
            ' Sends an empty argument array, so the request body holds no parameter elements, and
            ' returns the reply's result element as text.
            Dim results() As Object = Me.Invoke("CheckTPlus1", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCheckTPlus1(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback may run on a different thread from the caller, so any UI work it does
            ' must be marshalled back.
            Return Me.BeginInvoke("CheckTPlus1", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCheckTPlus1(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 is cast to String; the reply text is passed to the caller without parsing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/SUV_GetAllLogin_AHFT", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SUV_GetAllLogin_AHFT() As String
            ' No parameters are sent, so the result depends only on the service's state at the
            ' moment of the call.
            Dim results() As Object = Me.Invoke("SUV_GetAllLogin_AHFT", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSUV_GetAllLogin_AHFT(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same parameterless request asynchronously; pair it with
            ' EndSUV_GetAllLogin_AHFT.
            Return Me.BeginInvoke("SUV_GetAllLogin_AHFT", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSUV_GetAllLogin_AHFT(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the string result, or Nothing if the reply held no result element.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetFATSLocationInfo", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetFATSLocationInfo() As String
            ' Sends an empty argument array and returns the service's result text unchanged.
            Dim results() As Object = Me.Invoke("GetFATSLocationInfo", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFATSLocationInfo(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns an IAsyncResult that must reach EndGetFATSLocationInfo to collect the reply
            ' or its error.
            Return Me.BeginInvoke("GetFATSLocationInfo", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFATSLocationInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 is the result; parameterless operations still return an array of one
            ' element.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetFATSLocationInfo_PMP", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetFATSLocationInfo_PMP() As String
            ' Calls a separate remote operation from GetFATSLocationInfo, with its own action URI,
            ' even though neither sends any argument.
            Dim results() As Object = Me.Invoke("GetFATSLocationInfo_PMP", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFATSLocationInfo_PMP(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same parameterless request asynchronously; pair it with
            ' EndGetFATSLocationInfo_PMP.
            Return Me.BeginInvoke("GetFATSLocationInfo_PMP", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFATSLocationInfo_PMP(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the reply's result text or Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/getFuturePrices_App", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function getFuturePrices_App(ByVal GaldetecID As String, ByVal pwd As String, ByVal ContractCode As String, ByVal period As Double, ByVal nChannel As Integer) As String
            ' The five arguments go as bare body elements in this order; period is serialized as a
            ' double and nChannel as an int, so their types must match what the service's schema
            ' expects.
            Dim results() As Object = Me.Invoke("getFuturePrices_App", New Object() {GaldetecID, pwd, ContractCode, period, nChannel})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BegingetFuturePrices_App(ByVal GaldetecID As String, ByVal pwd As String, ByVal ContractCode As String, ByVal period As Double, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same five-element array and order as getFuturePrices_App; the lower-case g
            ' is kept in the Begin and End names to match the operation.
            Return Me.BeginInvoke("getFuturePrices_App", New Object() {GaldetecID, pwd, ContractCode, period, nChannel}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndgetFuturePrices_App(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts element 0 to String exactly as the blocking call does.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/InsertLoginHist", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function InsertLoginHist(ByVal Userid As String, ByVal nChannel As Integer) As Object
            ' Returns the result without conversion, so the caller gets whatever object the
            ' serializer produced for the reply, possibly Nothing, and must cast it itself.
            Dim results() As Object = Me.Invoke("InsertLoginHist", New Object() {Userid, nChannel})
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginInsertLoginHist(ByVal Userid As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same two arguments as InsertLoginHist; the callback gets the IAsyncResult
            ' to pass to EndInsertLoginHist.
            Return Me.BeginInvoke("InsertLoginHist", New Object() {Userid, nChannel}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndInsertLoginHist(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Like InsertLoginHist, hands back element 0 as a raw Object with no cast.
            Return results(0)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/InputStopOrder_MultiCurr_AHFT_Apps", RequestElementName:="InputStopOrder_MultiCurr_AHFT_Apps", RequestNamespace:="http://trading.example/ATrader/", ResponseElementName:="InputStopOrder_MultiCurr_AHFT_AppsResponse", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        <System.Web.Services.WebMethodAttribute(MessageName:="InputStopOrder_MultiCurr_AHFT1")>  _
        Public Function InputStopOrder_MultiCurr_AHFT(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal AHFT As Integer, ByVal markup As Double, ByVal UserID As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("InputStopOrder_MultiCurr_AHFT_AppsResult")> Long
            ' The name given to Invoke is the MessageName from WebMethodAttribute, which the
            ' client protocol uses as the key for this method's metadata; the Visual Basic method
            ' name is not used, so changing one without the other breaks the lookup. The request
            ' element on the wire is InputStopOrder_MultiCurr_AHFT_Apps, set by
            ' RequestElementName, and the twenty arguments go in declared order.
            Dim results() As Object = Me.Invoke("InputStopOrder_MultiCurr_AHFT1", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, AHFT, markup, UserID, nChannel})
            ' The result is read from the InputStopOrder_MultiCurr_AHFT_AppsResult element named
            ' on the return type; CType of Nothing to Long gives 0 rather than an error.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Function BeginInputStopOrder_MultiCurr_AHFT1(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal AHFT As Integer, ByVal markup As Double, ByVal UserID As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin method is named after the MessageName, with the trailing 1, and passes
            ' that same name to BeginInvoke along with the twenty arguments in the order used by
            ' the blocking call.
            Return Me.BeginInvoke("InputStopOrder_MultiCurr_AHFT1", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, AHFT, markup, UserID, nChannel}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndInputStopOrder_MultiCurr_AHFT1(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the Long result of the asynchronous order call, with Nothing converted to 0.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/RecoverStopOrders_AHFT_Apps", RequestElementName:="RecoverStopOrders_AHFT_Apps", RequestNamespace:="http://trading.example/ATrader/", ResponseElementName:="RecoverStopOrders_AHFT_AppsResponse", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        <System.Web.Services.WebMethodAttribute(MessageName:="RecoverStopOrders_AHFT1")>  _
        Public Function RecoverStopOrders_AHFT(ByVal Accode As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("RecoverStopOrders_AHFT_AppsResult")> String
            ' Looked up by the MessageName RecoverStopOrders_AHFT1, while the body element is
            ' RecoverStopOrders_AHFT_Apps and the result comes from
            ' RecoverStopOrders_AHFT_AppsResult; all three names must stay consistent with the
            ' attributes.
            Dim results() As Object = Me.Invoke("RecoverStopOrders_AHFT1", New Object() {Accode, UserID, pwd, nChannel})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginRecoverStopOrders_AHFT1(ByVal Accode As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the MessageName-based operation name, matching the blocking
            ' RecoverStopOrders_AHFT call.
            Return Me.BeginInvoke("RecoverStopOrders_AHFT1", New Object() {Accode, UserID, pwd, nChannel}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRecoverStopOrders_AHFT1(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts element 0 to String; the reply text is not interpreted.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/WithdrawMonitorStopOrder_AHFT_Apps", RequestElementName:="WithdrawMonitorStopOrder_AHFT_Apps", RequestNamespace:="http://trading.example/ATrader/", ResponseElementName:="WithdrawMonitorStopOrder_AHFT_AppsResponse", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        <System.Web.Services.WebMethodAttribute(MessageName:="WithdrawMonitorStopOrder1")>  _
        Public Function WithdrawMonitorStopOrder(ByVal OrderNo As Long, ByVal Acct As String, ByVal Contract As String, ByVal WithdrawBy As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("WithdrawMonitorStopOrder_AHFT_AppsResult")> String
            ' Invoked under the MessageName WithdrawMonitorStopOrder1, though the wire element is
            ' WithdrawMonitorStopOrder_AHFT_Apps. OrderNo goes first, as a 64-bit integer, and the
            ' other six arguments follow in declared order.
            Dim results() As Object = Me.Invoke("WithdrawMonitorStopOrder1", New Object() {OrderNo, Acct, Contract, WithdrawBy, UserID, pwd, nChannel})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginWithdrawMonitorStopOrder1(ByVal OrderNo As Long, ByVal Acct As String, ByVal Contract As String, ByVal WithdrawBy As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same seven arguments, in the same order, as WithdrawMonitorStopOrder.
            Return Me.BeginInvoke("WithdrawMonitorStopOrder1", New Object() {OrderNo, Acct, Contract, WithdrawBy, UserID, pwd, nChannel}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndWithdrawMonitorStopOrder1(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the result read from the WithdrawMonitorStopOrder_AHFT_AppsResult element as
            ' a String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/IsAutoReconnect_PMP", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function IsAutoReconnect_PMP() As String
            ' Sends no parameters, and the result comes back as a String even though the name
            ' reads as a yes/no question, so callers compare the text themselves.
            Dim results() As Object = Me.Invoke("IsAutoReconnect_PMP", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginIsAutoReconnect_PMP(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the parameterless request asynchronously; pair it with
            ' EndIsAutoReconnect_PMP.
            Return Me.BeginInvoke("IsAutoReconnect_PMP", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndIsAutoReconnect_PMP(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the reply text unchanged, or Nothing if no result element was present.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/CheckGaldetecSingleTradeLimit", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function CheckGaldetecSingleTradeLimit(ByVal acct As String, ByVal pwd As String, ByVal UserID As String, ByVal nChannel As Integer) As String
            ' Sends four bare body elements in the order acct, pwd, UserID, nChannel, and returns
            ' the service's answer as text.
            Dim results() As Object = Me.Invoke("CheckGaldetecSingleTradeLimit", New Object() {acct, pwd, UserID, nChannel})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCheckGaldetecSingleTradeLimit(ByVal acct As String, ByVal pwd As String, ByVal UserID As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Builds the same four-element array as CheckGaldetecSingleTradeLimit for the
            ' asynchronous path.
            Return Me.BeginInvoke("CheckGaldetecSingleTradeLimit", New Object() {acct, pwd, UserID, nChannel}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCheckGaldetecSingleTradeLimit(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 is cast to String, as in the blocking call.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/CheckGaldetecSingleTradeLimit_GetAcct", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function CheckGaldetecSingleTradeLimit_GetAcct(ByVal acct As String) As String
            ' Only the account is sent, with no password or channel, unlike
            ' CheckGaldetecSingleTradeLimit.
            Dim results() As Object = Me.Invoke("CheckGaldetecSingleTradeLimit_GetAcct", New Object() {acct})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCheckGaldetecSingleTradeLimit_GetAcct(ByVal acct As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same one-element array as CheckGaldetecSingleTradeLimit_GetAcct; the
            ' result is collected by EndCheckGaldetecSingleTradeLimit_GetAcct.
            Return Me.BeginInvoke("CheckGaldetecSingleTradeLimit_GetAcct", New Object() {acct}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCheckGaldetecSingleTradeLimit_GetAcct(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the String result of the asynchronous account lookup.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/SMSMarginCall", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SMSMarginCall(ByVal Acct As String, ByVal MarginCallValue As String, ByVal Mobile As String, ByVal Inputter As String) As Boolean
            ' MarginCallValue is declared as a String, so it is sent as text exactly as the caller
            ' formatted it; the service does no numeric conversion on this side.
            Dim results() As Object = Me.Invoke("SMSMarginCall", New Object() {Acct, MarginCallValue, Mobile, Inputter})
            ' A missing result converts to False, the same outcome as a failed notification, so
            ' False alone does not tell the two apart.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginSMSMarginCall(ByVal Acct As String, ByVal MarginCallValue As String, ByVal Mobile As String, ByVal Inputter As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same four arguments as SMSMarginCall; the Boolean result is read in
            ' EndSMSMarginCall.
            Return Me.BeginInvoke("SMSMarginCall", New Object() {Acct, MarginCallValue, Mobile, Inputter}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSMSMarginCall(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts element 0 to Boolean, with Nothing becoming False as in the blocking call.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/TwoFA_CheckNeed2FA", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function TwoFA_CheckNeed2FA(ByVal FATS_Login As String) As String
            ' Sends only the login as a single bare element and returns the service's answer as
            ' text, which the caller must interpret.
            Dim results() As Object = Me.Invoke("TwoFA_CheckNeed2FA", New Object() {FATS_Login})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginTwoFA_CheckNeed2FA(ByVal FATS_Login As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same one-argument request asynchronously; pair it with
            ' EndTwoFA_CheckNeed2FA.
            Return Me.BeginInvoke("TwoFA_CheckNeed2FA", New Object() {FATS_Login}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTwoFA_CheckNeed2FA(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the String answer of the asynchronous check.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/TwoFA_CheckUserExist", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function TwoFA_CheckUserExist(ByVal FATS_Login As String) As String
            ' Sends the login alone and returns the result as a String, not a Boolean, so
            ' existence is signalled by the text the service sends.
            Dim results() As Object = Me.Invoke("TwoFA_CheckUserExist", New Object() {FATS_Login})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginTwoFA_CheckUserExist(ByVal FATS_Login As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same one-element array as TwoFA_CheckUserExist.
            Return Me.BeginInvoke("TwoFA_CheckUserExist", New Object() {FATS_Login}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTwoFA_CheckUserExist(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 is cast to String as in the blocking call.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/TwoFA_VerifyPasscode", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function TwoFA_VerifyPasscode(ByVal FATS_Login As String, ByVal EnteredCode As String) As String
            ' Sends the login first and the entered code second; swapping them in the array would
            ' swap the body elements the service reads.
            Dim results() As Object = Me.Invoke("TwoFA_VerifyPasscode", New Object() {FATS_Login, EnteredCode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginTwoFA_VerifyPasscode(ByVal FATS_Login As String, ByVal EnteredCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Passes the login and code in the same order as TwoFA_VerifyPasscode.
            Return Me.BeginInvoke("TwoFA_VerifyPasscode", New Object() {FATS_Login, EnteredCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTwoFA_VerifyPasscode(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the verification answer as text, or Nothing if the reply had no result
            ' element.
            Return CType(results(0),String)
        End Function
    End Class
    
End Namespace
