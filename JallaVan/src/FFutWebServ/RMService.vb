' Acts as a client proxy for a SOAP web service, exposing each service operation as a blocking
' method plus a Begin/End pair. The blocking and Begin methods pack their arguments into an object
' array for the SoapHttpClientProtocol base, which serializes it as a document/literal wrapped
' request, posts it to Url and hands back the deserialized reply as an object array whose first
' slot is the operation's result. The only state is what the base class holds, chiefly Url, which
' the constructor sets and a caller may overwrite before making calls. The class attributes name
' the WSDL binding and namespace these operations belong to, make the debugger step over these
' members, and keep designers treating the class as plain code. For the asynchronous form, the
' IAsyncResult returned by a Begin method must be passed to the matching End method, which waits
' for completion and rethrows any failure.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FFutWebServ
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Web.Services.WebServiceBindingAttribute(Name:="RMServiceSoap", [Namespace]:="http://trading.example/ATrader/")> _
    Public Class RMService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor runs first so the inherited protocol settings, such as the
            ' default Timeout, exist before Url is assigned.
            MyBase.New
            ' The target is whatever ServerUrl returns for this fixed default address, and every
            ' call made through this instance goes there unless a caller assigns Url again before
            ' calling.
            Me.Url = ServerUrl("https://192.168.18.67/FFATrader/FFRM.asmx")
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/CheckLogin", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function CheckLogin(ByVal UserID As String, ByVal pwd As String, ByVal ComputerName As String) As String
            ' Invoke finds this method by the name string, reads its SoapDocumentMethod attribute
            ' for the SOAP action and namespaces, and writes the array into the request by
            ' position, so the string must equal the function name and the array must follow the
            ' parameter order; the call blocks for up to the inherited Timeout, and a service
            ' fault is thrown as a SoapException.
            Dim results() As Object = Me.Invoke("CheckLogin", New Object() {UserID, pwd, ComputerName})
            ' No parameter is ByRef, so the reply carries only a return value: results has one
            ' element, and slot 0 is the String the service sent back.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCheckLogin(ByVal UserID As String, ByVal pwd As String, ByVal ComputerName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke uses the same name lookup as Invoke, which is why the Begin and End
            ' methods carry no attribute of their own; it returns at once, and callback, when not
            ' Nothing, runs once the reply arrives, with asyncState available from the
            ' IAsyncResult.
            Return Me.BeginInvoke("CheckLogin", New Object() {UserID, pwd, ComputerName}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCheckLogin(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the reply is still pending and rethrows any failure of the
            ' request here, so errors on the asynchronous path appear only when End is called with
            ' the IAsyncResult from BeginCheckLogin.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Slot 0 holds the same String that the blocking CheckLogin would have returned.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/FFGetAcct", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function FFGetAcct(ByVal Userid As String, ByVal Usertype As Integer) As String
            ' Userid and Usertype become child elements of the wrapped request, named after the
            ' parameters and serialized as a string and an Integer.
            Dim results() As Object = Me.Invoke("FFGetAcct", New Object() {Userid, Usertype})
            ' The reply stays one String; nothing here splits or checks it, so any parsing belongs
            ' to the caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginFFGetAcct(ByVal Userid As String, ByVal Usertype As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array lists Userid before Usertype because the metadata taken from FFGetAcct by
            ' name maps values to parameters by position.
            Return Me.BeginInvoke("FFGetAcct", New Object() {Userid, Usertype}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFFGetAcct(ByVal asyncResult As System.IAsyncResult) As String
            ' The IAsyncResult must come from BeginFFGetAcct so that the reply is read as this
            ' operation's String result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/FFInputOrder", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function FFInputOrder(ByVal accode As String, ByVal raw_contract_code As String, ByVal y As Integer, ByVal order_type As Integer, ByVal buy As Integer, ByVal price As Double, ByVal stopprice As Double, ByVal qty As Long, ByVal pc As Integer, ByVal ae As String, ByVal dealer As Integer, ByVal Submitted_by As String) As Integer
            ' Twelve values travel by position, so reordering the parameters without reordering
            ' this array, or the reverse, sends each value under the wrong element name; price and
            ' stopprice go as doubles, qty as a 64-bit integer, and y, order_type, buy, pc and
            ' dealer as Integers.
            Dim results() As Object = Me.Invoke("FFInputOrder", New Object() {accode, raw_contract_code, y, order_type, buy, price, stopprice, qty, pc, ae, dealer, Submitted_by})
            ' This operation answers with an Integer, so CType unboxes slot 0 instead of
            ' converting it to a String.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Function BeginFFInputOrder(ByVal accode As String, ByVal raw_contract_code As String, ByVal y As Integer, ByVal order_type As Integer, ByVal buy As Integer, ByVal price As Double, ByVal stopprice As Double, ByVal qty As Long, ByVal pc As Integer, ByVal ae As String, ByVal dealer As Integer, ByVal Submitted_by As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' callback and asyncState follow the twelve order values but are not sent; only the
            ' array reaches the service.
            Return Me.BeginInvoke("FFInputOrder", New Object() {accode, raw_contract_code, y, order_type, buy, price, stopprice, qty, pc, ae, dealer, Submitted_by}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFFInputOrder(ByVal asyncResult As System.IAsyncResult) As Integer
            ' No order result exists until this End call returns, so code that needs the Integer
            ' reply must wait for it here or in the callback.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/FFRequestList", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function FFRequestList(ByVal UserID As String, ByVal UserType As Integer) As String
            ' Same two-argument shape as FFGetAcct, but the name string and the SOAP action send
            ' it to the FFRequestList operation instead.
            Dim results() As Object = Me.Invoke("FFRequestList", New Object() {UserID, UserType})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginFFRequestList(ByVal UserID As String, ByVal UserType As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts FFRequestList without blocking; UserID and UserType keep the same order as in
            ' the blocking form.
            Return Me.BeginInvoke("FFRequestList", New Object() {UserID, UserType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFFRequestList(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the request started by BeginFFRequestList and surfaces its fault, if any,
            ' at this point.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/FFGetOpenPosition", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function FFGetOpenPosition(ByVal client_no As String, ByVal type As Integer) As String
            ' client_no is sent first and type second, each as an element named after its
            ' parameter, because the wrapped literal style names elements that way.
            Dim results() As Object = Me.Invoke("FFGetOpenPosition", New Object() {client_no, type})
            ' The reply arrives as a single String and is returned without conversion.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginFFGetOpenPosition(ByVal client_no As String, ByVal type As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Only the array is serialized, so callback and asyncState can be any values without
            ' affecting the request.
            Return Me.BeginInvoke("FFGetOpenPosition", New Object() {client_no, type}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFFGetOpenPosition(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the call begun by BeginFFGetOpenPosition; the result String is read from
            ' the same first slot as in the blocking form.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/FFGetEquity", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function FFGetEquity(ByVal client_no As String) As String
            ' client_no is the only value sent; the reply is a String, so any numbers inside it
            ' must be parsed by the caller.
            Dim results() As Object = Me.Invoke("FFGetEquity", New Object() {client_no})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginFFGetEquity(ByVal client_no As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' asyncState comes back unchanged through the IAsyncResult, so a caller can use it to
            ' tell which client_no a callback answers.
            Return Me.BeginInvoke("FFGetEquity", New Object() {client_no}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFFGetEquity(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/FFWithdrawOrder", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function FFWithdrawOrder(ByVal accode As String, ByVal order_no As Integer) As Integer
            ' The target is named by account code and Integer order number; the Integer reply is
            ' returned unchecked, so its meaning is left to the caller.
            Dim results() As Object = Me.Invoke("FFWithdrawOrder", New Object() {accode, order_no})
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Function BeginFFWithdrawOrder(ByVal accode As String, ByVal order_no As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The request leaves as soon as BeginInvoke returns, and its outcome is known only at
            ' EndFFWithdrawOrder.
            Return Me.BeginInvoke("FFWithdrawOrder", New Object() {accode, order_no}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFFWithdrawOrder(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/FFAllOrder", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function FFAllOrder(ByVal accode As String) As String
            ' Sends only the account code; the whole reply for that account comes back in one
            ' String.
            Dim results() As Object = Me.Invoke("FFAllOrder", New Object() {accode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginFFAllOrder(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same single accode argument as FFAllOrder, sent without waiting for the reply.
            Return Me.BeginInvoke("FFAllOrder", New Object() {accode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFFAllOrder(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/FFGetDefaultContract", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function FFGetDefaultContract() As String
            ' New Object(-1) {} declares an array whose upper bound is -1, that is, one with no
            ' elements, because this operation takes no parameters; the request wrapper element
            ' goes out empty.
            Dim results() As Object = Me.Invoke("FFGetDefaultContract", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginFFGetDefaultContract(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke still needs an argument array when there are no parameters, so the same
            ' empty array is passed.
            Return Me.BeginInvoke("FFGetDefaultContract", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFFGetDefaultContract(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/FFGetTradableContract", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function FFGetTradableContract() As String
            ' Another parameterless operation; only the name string and SOAP action tell it apart
            ' from FFGetDefaultContract, so both must change together if the operation is renamed.
            Dim results() As Object = Me.Invoke("FFGetTradableContract", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginFFGetTradableContract(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FFGetTradableContract", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFFGetTradableContract(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/FFMapContractCode", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function FFMapContractCode(ByVal cd As String, ByVal ex As String) As String
            ' cd and ex are sent in that order as two string elements, and the reply returns as a
            ' String.
            Dim results() As Object = Me.Invoke("FFMapContractCode", New Object() {cd, ex})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginFFMapContractCode(ByVal cd As String, ByVal ex As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' cd and ex keep the same order as in the blocking FFMapContractCode.
            Return Me.BeginInvoke("FFMapContractCode", New Object() {cd, ex}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFFMapContractCode(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/FFGetSpread", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function FFGetSpread() As String
            ' Parameterless like the contract queries above, returning one String built by the
            ' service.
            Dim results() As Object = Me.Invoke("FFGetSpread", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginFFGetSpread(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FFGetSpread", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFFGetSpread(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/FFGetHeartBeat", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function FFGetHeartBeat() As String
            ' No arguments go out and one String comes back, so a failure to reach the endpoint
            ' shows up as an exception from Invoke, not as a special return value.
            Dim results() As Object = Me.Invoke("FFGetHeartBeat", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginFFGetHeartBeat(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback, if given, may run on a different thread from the one that called
            ' Begin, so UI work done there needs marshalling back to the UI thread.
            Return Me.BeginInvoke("FFGetHeartBeat", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFFGetHeartBeat(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/FFGetContractInfo", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function FFGetContractInfo(ByVal version As Integer) As String
            ' version is sent as the single Integer element; the reply returns as one String.
            Dim results() As Object = Me.Invoke("FFGetContractInfo", New Object() {version})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginFFGetContractInfo(ByVal version As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FFGetContractInfo", New Object() {version}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFFGetContractInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/FFGetDoneOrderInfo", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function FFGetDoneOrderInfo(ByVal Userid As String, ByVal Usertype As Integer) As String
            ' Same Userid and Usertype pair as FFGetAcct and FFRequestList, sent to the
            ' FFGetDoneOrderInfo operation.
            Dim results() As Object = Me.Invoke("FFGetDoneOrderInfo", New Object() {Userid, Usertype})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginFFGetDoneOrderInfo(ByVal Userid As String, ByVal Usertype As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FFGetDoneOrderInfo", New Object() {Userid, Usertype}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFFGetDoneOrderInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/FFInputOrder_DDE", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function FFInputOrder_DDE(ByVal accode As String, ByVal raw_contract_code As String, ByVal y As Integer, ByVal order_type As Integer, ByVal buy As Integer, ByVal price As Double, ByVal stopprice As Double, ByVal qty As Long, ByVal pc As Integer, ByVal ae As String, ByVal dealer As Integer, ByVal Submitted_by As String) As Integer
            ' Same twelve values in the same order as FFInputOrder, but the name string and SOAP
            ' action route them to the separate FFInputOrder_DDE operation, so editing one
            ' method's parameters does not update the other.
            Dim results() As Object = Me.Invoke("FFInputOrder_DDE", New Object() {accode, raw_contract_code, y, order_type, buy, price, stopprice, qty, pc, ae, dealer, Submitted_by})
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Function BeginFFInputOrder_DDE(ByVal accode As String, ByVal raw_contract_code As String, ByVal y As Integer, ByVal order_type As Integer, ByVal buy As Integer, ByVal price As Double, ByVal stopprice As Double, ByVal qty As Long, ByVal pc As Integer, ByVal ae As String, ByVal dealer As Integer, ByVal Submitted_by As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array must stay identical in order to the blocking FFInputOrder_DDE.
            Return Me.BeginInvoke("FFInputOrder_DDE", New Object() {accode, raw_contract_code, y, order_type, buy, price, stopprice, qty, pc, ae, dealer, Submitted_by}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFFInputOrder_DDE(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/FFWithdrawOrder_DDE", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function FFWithdrawOrder_DDE(ByVal accode As String, ByVal order_no As Integer) As Integer
            ' Goes through the FFWithdrawOrder_DDE operation with the same accode and order_no
            ' pair as FFWithdrawOrder; the Integer reply is again left to the caller to interpret.
            Dim results() As Object = Me.Invoke("FFWithdrawOrder_DDE", New Object() {accode, order_no})
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Function BeginFFWithdrawOrder_DDE(ByVal accode As String, ByVal order_no As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of FFWithdrawOrder_DDE with the same two arguments.
            Return Me.BeginInvoke("FFWithdrawOrder_DDE", New Object() {accode, order_no}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFFWithdrawOrder_DDE(ByVal asyncResult As System.IAsyncResult) As Integer
            ' Ends the FFWithdrawOrder_DDE call; a fault from the service is raised here rather
            ' than at Begin.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
        
    End Class
    
End Namespace
