' Gives callers a client for remote SOAP operations through a partial proxy class that derives
' from SoapHttpClientProtocol. Each operation comes in three forms: a blocking method that calls
' Invoke, and a Begin/End pair that calls BeginInvoke and EndInvoke. The base class finds each
' operation by the string name passed in and serializes the argument array in order as a wrapped,
' literal, document-style request. It then posts the request to the proxy's Url and returns an
' object array whose first element is the reply value. A Begin method returns an IAsyncResult at
' once, and that same object must later be handed to the matching End method, which waits if
' needed, rethrows any fault and casts the reply to the declared type.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FutIntranetProduct
    
    Partial Public Class RMService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Starts the operation without waiting for the reply. It sends no arguments, because New
        ''' Object(-1) {} is an array with upper bound -1 and so zero elements. The callback, if not
        ''' Nothing, runs once the reply has arrived. It receives the IAsyncResult, whose AsyncState
        ''' property carries back the asyncState object given here.
        ''' </summary>
        Public Function BeginGetDefaultContracts_PAPI(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The base class resolves the operation's SOAP metadata from a method of this class
            ' carrying SoapDocumentMethodAttribute with this exact name. A name that matches no
            ' such method compiles but fails only when the call is made.
            Return Me.BeginInvoke("GetDefaultContracts_PAPI", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes a call begun by BeginGetDefaultContracts_PAPI and must be given the
        ''' IAsyncResult that method returned. EndInvoke blocks until the reply is in, and any SOAP
        ''' fault or transport error is thrown here rather than inside the callback.
        ''' </summary>
        Public Function EndGetDefaultContracts_PAPI(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 of the result array is the operation's return value. If the reply carries
            ' no value it is Nothing, and CType passes that through as a Nothing string, so
            ' callers must not assume a non-empty result.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingdesk.example/ATrader/AllowAccumQuickTrade", RequestNamespace:="http://tradingdesk.example/ATrader/", ResponseNamespace:="http://tradingdesk.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AllowAccumQuickTrade(ByVal UserID As String) As String
            ' Invoke blocks the calling thread until the response arrives or the proxy's Timeout
            ' elapses, in which case it throws. UserID is serialized as the only child of the
            ' wrapped request element.
            Dim results() As Object = Me.Invoke("AllowAccumQuickTrade", New Object() {UserID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginAllowAccumQuickTrade(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array must hold the same values in the same order as the blocking
            ' AllowAccumQuickTrade. Both forms are serialized against that one method's parameter
            ' metadata, looked up by the name string.
            Return Me.BeginInvoke("AllowAccumQuickTrade", New Object() {UserID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndAllowAccumQuickTrade(ByVal asyncResult As System.IAsyncResult) As String
            ' Pass only the IAsyncResult from BeginAllowAccumQuickTrade. A result from a different
            ' Begin call would be read against the wrong operation's reply shape.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingdesk.example/ATrader/SynTime", RequestNamespace:="http://tradingdesk.example/ATrader/", ResponseNamespace:="http://tradingdesk.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SynTime() As String
            ' Sends an empty argument array and hands back the reply as raw text. Any parsing of
            ' that text into a time value is left to the caller.
            Dim results() As Object = Me.Invoke("SynTime", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSynTime(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The zero-element array matches the blocking SynTime, which sends no parameters
            ' either. The call returns immediately, and the reply is collected with EndSynTime.
            Return Me.BeginInvoke("SynTime", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSynTime(ByVal asyncResult As System.IAsyncResult) As String
            ' If the asynchronous request failed, EndInvoke rethrows the failure at this line.
            ' Callers that only watch the callback must still call this method to see the error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingdesk.example/ATrader/GetPromotion", RequestNamespace:="http://tradingdesk.example/ATrader/", ResponseNamespace:="http://tradingdesk.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPromotion(ByVal version As String) As String
            ' The version string is placed unchanged in the request, and the service's answer
            ' comes back as text with no parsing on this side.
            Dim results() As Object = Me.Invoke("GetPromotion", New Object() {version})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetPromotion(ByVal version As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keeps version as the single array element, matching the blocking GetPromotion so the
            ' same parameter metadata applies.
            Return Me.BeginInvoke("GetPromotion", New Object() {version}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetPromotion(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingdesk.example/ATrader/Game_CheckCyrirelClient", RequestNamespace:="http://tradingdesk.example/ATrader/", ResponseNamespace:="http://tradingdesk.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Game_CheckCyrirelClient(ByVal Acct As String) As String
            ' Acct is the only value sent. The string reply is returned as the service produced
            ' it.
            Dim results() As Object = Me.Invoke("Game_CheckCyrirelClient", New Object() {Acct})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGame_CheckCyrirelClient(ByVal Acct As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same single-argument request without blocking. The result is collected
            ' with EndGame_CheckCyrirelClient.
            Return Me.BeginInvoke("Game_CheckCyrirelClient", New Object() {Acct}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGame_CheckCyrirelClient(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingdesk.example/ATrader/GetAntennaPassword", RequestNamespace:="http://tradingdesk.example/ATrader/", ResponseNamespace:="http://tradingdesk.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAntennaPassword(ByVal Acct As String) As String
            ' Sends Acct as the one parameter and returns the string reply. No transformation of
            ' the value happens on this side.
            Dim results() As Object = Me.Invoke("GetAntennaPassword", New Object() {Acct})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAntennaPassword(ByVal Acct As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAntennaPassword", New Object() {Acct}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAntennaPassword(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingdesk.example/ATrader/GetStockFutureLotSize", RequestNamespace:="http://tradingdesk.example/ATrader/", ResponseNamespace:="http://tradingdesk.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStockFutureLotSize() As String
            ' Sends no parameters, so the reply does not depend on the caller. It is returned as
            ' one string for the caller to interpret.
            Dim results() As Object = Me.Invoke("GetStockFutureLotSize", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetStockFutureLotSize(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStockFutureLotSize", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetStockFutureLotSize(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingdesk.example/ATrader/RejectOrder_WithLimit", RequestNamespace:="http://tradingdesk.example/ATrader/", ResponseNamespace:="http://tradingdesk.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RejectOrder_WithLimit(ByVal order_no As Long, ByVal msg As String, ByVal withdrawBy As String) As Boolean
            ' The array maps onto the parameters by position. For order 1001 the request carries
            ' order_no 1001 first, then msg, then withdrawBy. Swapping the two strings would still
            ' compile but would send each under the other's element.
            Dim results() As Object = Me.Invoke("RejectOrder_WithLimit", New Object() {order_no, msg, withdrawBy})
            ' CType of Nothing to Boolean yields False in VB. A reply with no value therefore
            ' reads the same as an explicit False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginRejectOrder_WithLimit(ByVal order_no As Long, ByVal msg As String, ByVal withdrawBy As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same three-value order as RejectOrder_WithLimit. order_no is boxed as a
            ' Long, so it is serialized with that type.
            Return Me.BeginInvoke("RejectOrder_WithLimit", New Object() {order_no, msg, withdrawBy}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRejectOrder_WithLimit(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' The Boolean cast here follows the same rule as the blocking form, so a missing value
            ' comes back as False.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingdesk.example/ATrader/ApproveOrder_WIthLimit", RequestNamespace:="http://tradingdesk.example/ATrader/", ResponseNamespace:="http://tradingdesk.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ApproveOrder_WIthLimit(ByVal order_no As Long, ByVal msg As String, ByVal InputBy As String) As Boolean
            ' The mixed-case "WIth" in the name string must match the method name exactly, because
            ' the base class finds the operation by this string. The Begin call below uses the
            ' same spelling.
            Dim results() As Object = Me.Invoke("ApproveOrder_WIthLimit", New Object() {order_no, msg, InputBy})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginApproveOrder_WIthLimit(ByVal order_no As Long, ByVal msg As String, ByVal InputBy As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Mirrors the blocking call's argument order: order_no, then msg, then InputBy.
            ' Reordering the array would misplace values without any compile error.
            Return Me.BeginInvoke("ApproveOrder_WIthLimit", New Object() {order_no, msg, InputBy}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndApproveOrder_WIthLimit(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingdesk.example/ATrader/GetSupervisorEquity", RequestNamespace:="http://tradingdesk.example/ATrader/", ResponseNamespace:="http://tradingdesk.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSupervisorEquity(ByVal UserID As String) As String
            ' UserID is the only argument. The reply string is returned unparsed, so any numeric
            ' reading of it is up to the caller.
            Dim results() As Object = Me.Invoke("GetSupervisorEquity", New Object() {UserID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetSupervisorEquity(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSupervisorEquity", New Object() {UserID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetSupervisorEquity(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingdesk.example/ATrader/GetAvgPrice_6838", RequestNamespace:="http://tradingdesk.example/ATrader/", ResponseNamespace:="http://tradingdesk.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAvgPrice_6838(ByVal accode As String, ByVal dayTrade As String) As String
            ' dayTrade is declared as a String, not a Boolean, so the flag text the caller
            ' supplies is sent exactly as given.
            Dim results() As Object = Me.Invoke("GetAvgPrice_6838", New Object() {accode, dayTrade})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAvgPrice_6838(ByVal accode As String, ByVal dayTrade As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Both accode and dayTrade must stay in this order to match the blocking
            ' GetAvgPrice_6838.
            Return Me.BeginInvoke("GetAvgPrice_6838", New Object() {accode, dayTrade}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAvgPrice_6838(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingdesk.example/ATrader/InsertPosition_6838", RequestNamespace:="http://tradingdesk.example/ATrader/", ResponseNamespace:="http://tradingdesk.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InsertPosition_6838(ByVal accode As String, ByVal contract As String, ByVal Side As String, ByVal Qty As Integer, ByVal price As Integer) As String
            ' Qty and price are Integers, so a fractional price cannot be sent directly. For
            ' example, converting 12.5 with CInt gives 12, because VB rounds halves to the nearest
            ' even number.
            Dim results() As Object = Me.Invoke("InsertPosition_6838", New Object() {accode, contract, Side, Qty, price})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginInsertPosition_6838(ByVal accode As String, ByVal contract As String, ByVal Side As String, ByVal Qty As Integer, ByVal price As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Carries the same five values in the same order as InsertPosition_6838. The caller's
            ' state object is returned untouched through the IAsyncResult.
            Return Me.BeginInvoke("InsertPosition_6838", New Object() {accode, contract, Side, Qty, price}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndInsertPosition_6838(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingdesk.example/ATrader/GetAllowance_ClientList", RequestNamespace:="http://tradingdesk.example/ATrader/", ResponseNamespace:="http://tradingdesk.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllowance_ClientList() As String
            ' Takes no input and returns the whole reply as one string. Splitting it into
            ' individual entries is left to the caller.
            Dim results() As Object = Me.Invoke("GetAllowance_ClientList", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAllowance_ClientList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAllowance_ClientList", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAllowance_ClientList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingdesk.example/ATrader/SMSNotify", RequestNamespace:="http://tradingdesk.example/ATrader/", ResponseNamespace:="http://tradingdesk.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SMSNotify(ByVal OrderRef As String, ByVal OrderSide As String, ByVal Contract As String, ByVal donePrice As Double, ByVal doneQty As Long, ByVal ACCode As String, ByVal Inputer As String, ByVal Mobile As String) As Boolean
            ' Sends eight values in this fixed order. donePrice is a Double and doneQty a Long,
            ' unlike the Integer price and quantity of InsertPosition_6838, so a fill price such
            ' as 12.5 travels without rounding.
            Dim results() As Object = Me.Invoke("SMSNotify", New Object() {OrderRef, OrderSide, Contract, donePrice, doneQty, ACCode, Inputer, Mobile})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginSMSNotify(ByVal OrderRef As String, ByVal OrderSide As String, ByVal Contract As String, ByVal donePrice As Double, ByVal doneQty As Long, ByVal ACCode As String, ByVal Inputer As String, ByVal Mobile As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' All eight values must follow the order used by SMSNotify. Mobile comes last, after
            ' Inputer.
            Return Me.BeginInvoke("SMSNotify", New Object() {OrderRef, OrderSide, Contract, donePrice, doneQty, ACCode, Inputer, Mobile}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSMSNotify(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingdesk.example/ATrader/WriteApproveLog", RequestNamespace:="http://tradingdesk.example/ATrader/", ResponseNamespace:="http://tradingdesk.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function WriteApproveLog(ByVal action As String, ByVal status As String, ByVal orderno As Integer, ByVal contract As String, ByVal buy As Integer, ByVal qty As Integer, ByVal acct As String, ByVal inputby As String, ByVal MarginDeficit As Decimal, ByVal ApprovedBy As String, ByVal reason As String) As Object
            ' Sends eleven values in this fixed order. orderno is an Integer, so an order number
            ' above 2147483647, which fits the Long order_no of RejectOrder_WithLimit, cannot be
            ' passed here. MarginDeficit is a Decimal and keeps its exact decimal digits.
            Dim results() As Object = Me.Invoke("WriteApproveLog", New Object() {action, status, orderno, contract, buy, qty, acct, inputby, MarginDeficit, ApprovedBy, reason})
            ' Returned without a cast because the method is typed Object. Callers get whatever the
            ' serializer produced, or Nothing when the reply has no value, and must check its type
            ' themselves.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginWriteApproveLog(ByVal action As String, ByVal status As String, ByVal orderno As Integer, ByVal contract As String, ByVal buy As Integer, ByVal qty As Integer, ByVal acct As String, ByVal inputby As String, ByVal MarginDeficit As Decimal, ByVal ApprovedBy As String, ByVal reason As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keeps the same eleven-value order as WriteApproveLog. buy is sent as an Integer, not
            ' a Boolean.
            Return Me.BeginInvoke("WriteApproveLog", New Object() {action, status, orderno, contract, buy, qty, acct, inputby, MarginDeficit, ApprovedBy, reason}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndWriteApproveLog(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' As in the blocking form, the first element is returned as an uncast Object.
            Return results(0)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingdesk.example/ATrader/AllowSMSNotif", RequestNamespace:="http://tradingdesk.example/ATrader/", ResponseNamespace:="http://tradingdesk.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AllowSMSNotif(ByVal UserID As String) As String
            ' UserID is the single argument, and the service's text reply is returned unchanged.
            Dim results() As Object = Me.Invoke("AllowSMSNotif", New Object() {UserID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginAllowSMSNotif(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AllowSMSNotif", New Object() {UserID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndAllowSMSNotif(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingdesk.example/ATrader/CheckDKSurvey", RequestNamespace:="http://tradingdesk.example/ATrader/", ResponseNamespace:="http://tradingdesk.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckDKSurvey(ByVal ACCode As String) As String
            ' Takes an account code alone, whereas IsDKSurveyPassed also needs the user ID.
            Dim results() As Object = Me.Invoke("CheckDKSurvey", New Object() {ACCode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCheckDKSurvey(ByVal ACCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckDKSurvey", New Object() {ACCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCheckDKSurvey(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingdesk.example/ATrader/IsDKSurveyPassed", RequestNamespace:="http://tradingdesk.example/ATrader/", ResponseNamespace:="http://tradingdesk.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsDKSurveyPassed(ByVal UserID As String, ByVal Acct As String) As String
            ' UserID comes before Acct here, whereas single-account calls such as
            ' Game_CheckCyrirelClient take only Acct. Keep the two values in this order.
            Dim results() As Object = Me.Invoke("IsDKSurveyPassed", New Object() {UserID, Acct})
            ' The reply is a string, not a Boolean, so any pass or fail test on it is done by the
            ' caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginIsDKSurveyPassed(ByVal UserID As String, ByVal Acct As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form must keep UserID before Acct, exactly as the blocking call does.
            Return Me.BeginInvoke("IsDKSurveyPassed", New Object() {UserID, Acct}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndIsDKSurveyPassed(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingdesk.example/ATrader/GetSurveyInfo", RequestNamespace:="http://tradingdesk.example/ATrader/", ResponseNamespace:="http://tradingdesk.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSurveyInfo(ByVal UserID As String) As String
            ' Sends only UserID and returns the reply as a single string.
            Dim results() As Object = Me.Invoke("GetSurveyInfo", New Object() {UserID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetSurveyInfo(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSurveyInfo", New Object() {UserID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetSurveyInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingdesk.example/ATrader/GetSurveyDetail", RequestNamespace:="http://tradingdesk.example/ATrader/", ResponseNamespace:="http://tradingdesk.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSurveyDetail(ByVal lang As Integer) As String
            ' lang is an Integer, so it is serialized as an XML integer value rather than as a
            ' text tag.
            Dim results() As Object = Me.Invoke("GetSurveyDetail", New Object() {lang})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetSurveyDetail(ByVal lang As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Passes lang boxed as an Integer, matching the parameter type of the blocking
            ' GetSurveyDetail.
            Return Me.BeginInvoke("GetSurveyDetail", New Object() {lang}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetSurveyDetail(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingdesk.example/ATrader/GetEstablishClient_BlackList", RequestNamespace:="http://tradingdesk.example/ATrader/", ResponseNamespace:="http://tradingdesk.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEstablishClient_BlackList() As String
            ' Takes no parameters and returns the whole reply as one string for the caller to
            ' split or parse.
            Dim results() As Object = Me.Invoke("GetEstablishClient_BlackList", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetEstablishClient_BlackList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetEstablishClient_BlackList", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetEstablishClient_BlackList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingdesk.example/ATrader/GetPassword", RequestNamespace:="http://tradingdesk.example/ATrader/", ResponseNamespace:="http://tradingdesk.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPassword(ByVal CompanyID As String, ByVal CompanyPW As String, ByVal ClientID As String) As String
            ' CompanyID and CompanyPW come before ClientID in the array. The service reads the
            ' values by position within the wrapped element, so this order must be kept.
            Dim results() As Object = Me.Invoke("GetPassword", New Object() {CompanyID, CompanyPW, ClientID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetPassword(ByVal CompanyID As String, ByVal CompanyPW As String, ByVal ClientID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same three-string order as GetPassword, because both are serialized against
            ' that method's metadata.
            Return Me.BeginInvoke("GetPassword", New Object() {CompanyID, CompanyPW, ClientID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetPassword(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingdesk.example/ATrader/isB2BAcct", RequestNamespace:="http://tradingdesk.example/ATrader/", ResponseNamespace:="http://tradingdesk.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function isB2BAcct(ByVal UserID As String) As String
            ' The lowercase leading "is" in the name string must match the method name exactly.
            ' The Begin and End methods follow it as BeginisB2BAcct and EndisB2BAcct.
            Dim results() As Object = Me.Invoke("isB2BAcct", New Object() {UserID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginisB2BAcct(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("isB2BAcct", New Object() {UserID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndisB2BAcct(ByVal asyncResult As System.IAsyncResult) As String
            ' The reply is a string rather than a Boolean, so callers compare its text themselves.
            ' A reply with no value arrives as Nothing.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
    End Class
    
End Namespace
