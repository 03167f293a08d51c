' Client-side SOAP proxy members that forward calls to a remote web service, each operation
' offered as a blocking method plus a Begin/End pair for asynchronous use. Every method packs its
' arguments, in declared order, into an Object array and passes it with the operation name to the
' inherited Invoke or BeginInvoke. The base class serializes a document/literal wrapped request
' and returns the response values as an Object array whose first element is the operation's return
' value. The Begin methods carry no attribute of their own, because the base class looks up SOAP
' settings by the name string, which must match the attributed synchronous method. An IAsyncResult
' from a Begin call must be handed to the End method of the same operation, which waits for
' completion and throws any exception the call raised.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace localRM1

    Partial Public Class RMService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Completes an asynchronous call for this operation; the asyncResult must be the one
        ''' returned by the matching Begin method, or EndInvoke cannot pair it with its request.
        ''' </summary>
        Public Function EndGetAllowance_ClientList(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until the response arrives if it has not yet, and throws here any
            ' SOAP fault or transport error from the call, not in the Begin method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 holds the deserialized return value; CType to String passes Nothing
            ' through unchanged, so callers must handle a missing result.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Wrapped parameter style puts the eight arguments as child elements of one request
        ''' element named after the operation, in the same order as the array below; reordering
        ''' either side changes the wire message.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.broker.example/ATrader/SMSNotify", RequestNamespace:="http://ws.broker.example/ATrader/", ResponseNamespace:="http://ws.broker.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SMSNotify(ByVal OrderRef As String, ByVal OrderSide As String, ByVal Contract As String, ByVal donePrice As Double, ByVal doneQty As Long, ByVal ACCode As String, ByVal Inputer As String, ByVal Mobile As String) As Boolean
            ' donePrice as Double and doneQty as Long are serialized with their .NET types, so the
            ' service contract must expect a double and a 64-bit integer at those positions.
            Dim results() As Object = Me.Invoke("SMSNotify", New Object() {OrderRef, OrderSide, Contract, donePrice, doneQty, ACCode, Inputer, Mobile})
            ' CType to Boolean turns a Nothing element into False, so an absent value reads the
            ' same as a false reply.
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Same argument order as SMSNotify; callback runs when the response arrives and asyncState
        ''' is handed back unchanged through the IAsyncResult.
        ''' </summary>
        Public Function BeginSMSNotify(ByVal OrderRef As String, ByVal OrderSide As String, ByVal Contract As String, ByVal donePrice As Double, ByVal doneQty As Long, ByVal ACCode As String, ByVal Inputer As String, ByVal Mobile As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SMSNotify", New Object() {OrderRef, OrderSide, Contract, donePrice, doneQty, ACCode, Inputer, Mobile}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Pair with BeginSMSNotify only; an IAsyncResult from another operation would be decoded
        ''' with the wrong response metadata.
        ''' </summary>
        Public Function EndSMSNotify(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same Boolean conversion as the blocking call, so a Nothing result again becomes
            ' False.
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Eleven arguments are sent in this order; buy and qty go as 32-bit integers and
        ''' MarginDeficit as a Decimal, so the remote contract must match these types position by
        ''' position.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.broker.example/ATrader/WriteApproveLog", RequestNamespace:="http://ws.broker.example/ATrader/", ResponseNamespace:="http://ws.broker.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function WriteApproveLog(ByVal action As String, ByVal status As String, ByVal orderno As Integer, ByVal contract As String, ByVal buy As Integer, ByVal qty As Integer, ByVal acct As String, ByVal inputby As String, ByVal MarginDeficit As Decimal, ByVal ApprovedBy As String, ByVal reason As String) As Object
            ' The operation name string ties this call to the attribute above; renaming the method
            ' without the string breaks the lookup in the base class.
            Dim results() As Object = Me.Invoke("WriteApproveLog", New Object() {action, status, orderno, contract, buy, qty, acct, inputby, MarginDeficit, ApprovedBy, reason})
            ' The return type is Object, so the value is passed back exactly as the serializer
            ' produced it with no cast; callers must test its runtime type before use.
            Return results(0)
        End Function

        ''' <summary>
        ''' Uses the eleven-argument order of WriteApproveLog; any change to one array must be made
        ''' to the other.
        ''' </summary>
        Public Function BeginWriteApproveLog(ByVal action As String, ByVal status As String, ByVal orderno As Integer, ByVal contract As String, ByVal buy As Integer, ByVal qty As Integer, ByVal acct As String, ByVal inputby As String, ByVal MarginDeficit As Decimal, ByVal ApprovedBy As String, ByVal reason As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("WriteApproveLog", New Object() {action, status, orderno, contract, buy, qty, acct, inputby, MarginDeficit, ApprovedBy, reason}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the raw first result with no conversion, matching the Object return of the
        ''' blocking call.
        ''' </summary>
        Public Function EndWriteApproveLog(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' No cast is applied, so Nothing or any deserialized object reaches the caller as is.
            Return results(0)
        End Function

        ''' <summary>
        ''' One string argument; the reply comes back as a string and is cast without parsing,
        ''' leaving its meaning to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.broker.example/ATrader/AllowSMSNotif", RequestNamespace:="http://ws.broker.example/ATrader/", ResponseNamespace:="http://ws.broker.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function AllowSMSNotif(ByVal UserID As String) As String
            ' A single-element array still wraps the argument as a child of the request element
            ' under wrapped style.
            Dim results() As Object = Me.Invoke("AllowSMSNotif", New Object() {UserID})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' callback and asyncState are not sent to the service; they only route completion back to
        ''' the caller.
        ''' </summary>
        Public Function BeginAllowSMSNotif(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AllowSMSNotif", New Object() {UserID}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Must receive the IAsyncResult from BeginAllowSMSNotif; the string result may be Nothing.
        ''' </summary>
        Public Function EndAllowSMSNotif(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Takes an account code and returns the service's string answer unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.broker.example/ATrader/CheckDKSurvey", RequestNamespace:="http://ws.broker.example/ATrader/", ResponseNamespace:="http://ws.broker.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function CheckDKSurvey(ByVal ACCode As String) As String
            Dim results() As Object = Me.Invoke("CheckDKSurvey", New Object() {ACCode})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts the same request without blocking; completion is collected with EndCheckDKSurvey.
        ''' </summary>
        Public Function BeginCheckDKSurvey(ByVal ACCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckDKSurvey", New Object() {ACCode}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Throws any error from the asynchronous call at this point rather than in the callback
        ''' registration.
        ''' </summary>
        Public Function EndCheckDKSurvey(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' UserID is sent before Acct; swapping the array order would send each value under the
        ''' other's element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.broker.example/ATrader/IsDKSurveyPassed", RequestNamespace:="http://ws.broker.example/ATrader/", ResponseNamespace:="http://ws.broker.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function IsDKSurveyPassed(ByVal UserID As String, ByVal Acct As String) As String
            ' Two arguments go in declared order into the wrapped request element.
            Dim results() As Object = Me.Invoke("IsDKSurveyPassed", New Object() {UserID, Acct})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Argument order must stay identical to IsDKSurveyPassed so both paths send the same
        ''' message.
        ''' </summary>
        Public Function BeginIsDKSurveyPassed(ByVal UserID As String, ByVal Acct As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("IsDKSurveyPassed", New Object() {UserID, Acct}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Collects the string reply started by BeginIsDKSurveyPassed.
        ''' </summary>
        Public Function EndIsDKSurveyPassed(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Single UserID argument; the string reply is returned without interpretation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.broker.example/ATrader/GetSurveyInfo", RequestNamespace:="http://ws.broker.example/ATrader/", ResponseNamespace:="http://ws.broker.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetSurveyInfo(ByVal UserID As String) As String
            Dim results() As Object = Me.Invoke("GetSurveyInfo", New Object() {UserID})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Non-blocking form of GetSurveyInfo; the request body is the same.
        ''' </summary>
        Public Function BeginGetSurveyInfo(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSurveyInfo", New Object() {UserID}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Waits for and returns the first response value as a string.
        ''' </summary>
        Public Function EndGetSurveyInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' lang is an Integer sent as a numeric element; the proxy applies no range check, so any
        ''' value reaches the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.broker.example/ATrader/GetSurveyDetail", RequestNamespace:="http://ws.broker.example/ATrader/", ResponseNamespace:="http://ws.broker.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetSurveyDetail(ByVal lang As Integer) As String
            ' Boxing the Integer into the Object array is required because Invoke takes Object
            ' values.
            Dim results() As Object = Me.Invoke("GetSurveyDetail", New Object() {lang})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Same single integer argument as the blocking call.
        ''' </summary>
        Public Function BeginGetSurveyDetail(ByVal lang As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSurveyDetail", New Object() {lang}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the string result of BeginGetSurveyDetail, or throws its error.
        ''' </summary>
        Public Function EndGetSurveyDetail(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Operation with no inputs; the request element is sent empty.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.broker.example/ATrader/GetEstablishClient_BlackList", RequestNamespace:="http://ws.broker.example/ATrader/", ResponseNamespace:="http://ws.broker.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetEstablishClient_BlackList() As String
            ' New Object(-1) {} builds a zero-length array, so Invoke still receives an array and
            ' serializes no child elements.
            Dim results() As Object = Me.Invoke("GetEstablishClient_BlackList", New Object(-1) {})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Also passes a zero-length array; only the callback and state vary per call.
        ''' </summary>
        Public Function BeginGetEstablishClient_BlackList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetEstablishClient_BlackList", New Object(-1) {}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Completes the parameterless call and casts its single result to String.
        ''' </summary>
        Public Function EndGetEstablishClient_BlackList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Three string arguments in the order CompanyID, CompanyPW, ClientID; the proxy sends them
        ''' as given in the request body.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.broker.example/ATrader/GetPassword", RequestNamespace:="http://ws.broker.example/ATrader/", ResponseNamespace:="http://ws.broker.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetPassword(ByVal CompanyID As String, ByVal CompanyPW As String, ByVal ClientID As String) As String
            ' Values are written into the SOAP message as plain element content in this order.
            Dim results() As Object = Me.Invoke("GetPassword", New Object() {CompanyID, CompanyPW, ClientID})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Order must match GetPassword exactly, since positions map to element names.
        ''' </summary>
        Public Function BeginGetPassword(ByVal CompanyID As String, ByVal CompanyPW As String, ByVal ClientID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPassword", New Object() {CompanyID, CompanyPW, ClientID}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the string reply of BeginGetPassword; a fault surfaces here as an exception.
        ''' </summary>
        Public Function EndGetPassword(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Lower-case operation name is part of the contract; the string here and the attribute's
        ''' action must keep that exact casing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.broker.example/ATrader/isB2BAcct", RequestNamespace:="http://ws.broker.example/ATrader/", ResponseNamespace:="http://ws.broker.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function isB2BAcct(ByVal UserID As String) As String
            Dim results() As Object = Me.Invoke("isB2BAcct", New Object() {UserID})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' The Begin prefix joins the lower-case name as is, and the name string passed on stays
        ''' isB2BAcct.
        ''' </summary>
        Public Function BeginisB2BAcct(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("isB2BAcct", New Object() {UserID}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Collects the string reply; Nothing passes through if the service returns none.
        ''' </summary>
        Public Function EndisB2BAcct(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' One UserID argument; returns the service's string reply unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.broker.example/ATrader/isFirstLogin", RequestNamespace:="http://ws.broker.example/ATrader/", ResponseNamespace:="http://ws.broker.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function isFirstLogin(ByVal UserID As String) As String
            Dim results() As Object = Me.Invoke("isFirstLogin", New Object() {UserID})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Non-blocking form; the name string must match the synchronous method for attribute
        ''' lookup.
        ''' </summary>
        Public Function BeginisFirstLogin(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("isFirstLogin", New Object() {UserID}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Must be given the IAsyncResult from BeginisFirstLogin.
        ''' </summary>
        Public Function EndisFirstLogin(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' UserID then Password are sent in that order as child elements of the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.broker.example/ATrader/checkValidPassword", RequestNamespace:="http://ws.broker.example/ATrader/", ResponseNamespace:="http://ws.broker.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function checkValidPassword(ByVal UserID As String, ByVal Password As String) As String
            Dim results() As Object = Me.Invoke("checkValidPassword", New Object() {UserID, Password})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Argument order mirrors checkValidPassword so both paths produce the same message.
        ''' </summary>
        Public Function BegincheckValidPassword(ByVal UserID As String, ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("checkValidPassword", New Object() {UserID, Password}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the string result or throws the call's error.
        ''' </summary>
        Public Function EndcheckValidPassword(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Separate operation from isFirstLogin with its own action and element name, though it
        ''' takes the same argument.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.broker.example/ATrader/isFirstLogin_new", RequestNamespace:="http://ws.broker.example/ATrader/", ResponseNamespace:="http://ws.broker.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function isFirstLogin_new(ByVal UserID As String) As String
            Dim results() As Object = Me.Invoke("isFirstLogin_new", New Object() {UserID})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Passes the name isFirstLogin_new, so settings come from that method's attribute, not
        ''' from isFirstLogin.
        ''' </summary>
        Public Function BeginisFirstLogin_new(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("isFirstLogin_new", New Object() {UserID}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Completes only calls started by BeginisFirstLogin_new.
        ''' </summary>
        Public Function EndisFirstLogin_new(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Single UserID argument; returns the string reply without conversion.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.broker.example/ATrader/getePasswordKey", RequestNamespace:="http://ws.broker.example/ATrader/", ResponseNamespace:="http://ws.broker.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function getePasswordKey(ByVal UserID As String) As String
            Dim results() As Object = Me.Invoke("getePasswordKey", New Object() {UserID})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts the same request asynchronously under the name getePasswordKey.
        ''' </summary>
        Public Function BegingetePasswordKey(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getePasswordKey", New Object() {UserID}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Waits for and casts the first response value.
        ''' </summary>
        Public Function EndgetePasswordKey(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' login, password and channel are sent in this order; channel goes as a 32-bit integer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.broker.example/ATrader/GetClientWatchLists", RequestNamespace:="http://ws.broker.example/ATrader/", ResponseNamespace:="http://ws.broker.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetClientWatchLists(ByVal login As String, ByVal password As String, ByVal channel As Integer) As String
            ' These three values lead the argument lists of GetWatchListContracts too, though
            ' later watchlist calls order them differently.
            Dim results() As Object = Me.Invoke("GetClientWatchLists", New Object() {login, password, channel})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Same three-argument order as GetClientWatchLists.
        ''' </summary>
        Public Function BeginGetClientWatchLists(ByVal login As String, ByVal password As String, ByVal channel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetClientWatchLists", New Object() {login, password, channel}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the string reply of BeginGetClientWatchLists.
        ''' </summary>
        Public Function EndGetClientWatchLists(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Adds WatchlistID after the three leading arguments; an identifier is needed to select
        ''' which list's contracts come back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.broker.example/ATrader/GetWatchListContracts", RequestNamespace:="http://ws.broker.example/ATrader/", ResponseNamespace:="http://ws.broker.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetWatchListContracts(ByVal login As String, ByVal password As String, ByVal channel As Integer, ByVal WatchlistID As Integer) As String
            ' Four values in declared order; both integers are boxed into the Object array.
            Dim results() As Object = Me.Invoke("GetWatchListContracts", New Object() {login, password, channel, WatchlistID})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Order must stay login, password, channel, WatchlistID to match the blocking call.
        ''' </summary>
        Public Function BeginGetWatchListContracts(ByVal login As String, ByVal password As String, ByVal channel As Integer, ByVal WatchlistID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetWatchListContracts", New Object() {login, password, channel, WatchlistID}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Collects the string result started by BeginGetWatchListContracts.
        ''' </summary>
        Public Function EndGetWatchListContracts(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Here the list name comes first and the credentials follow as UserID, Pwd, nChannel,
        ''' unlike GetClientWatchLists; callers must respect each operation's own order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.broker.example/ATrader/InsertClientWatchlist", RequestNamespace:="http://ws.broker.example/ATrader/", ResponseNamespace:="http://ws.broker.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function InsertClientWatchlist(ByVal strWatchlistName As String, ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer) As String
            ' Sends the name, then UserID, Pwd and nChannel, matching the signature above.
            Dim results() As Object = Me.Invoke("InsertClientWatchlist", New Object() {strWatchlistName, UserID, Pwd, nChannel})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Keeps the insert argument order so the asynchronous message equals the synchronous one.
        ''' </summary>
        Public Function BeginInsertClientWatchlist(ByVal strWatchlistName As String, ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InsertClientWatchlist", New Object() {strWatchlistName, UserID, Pwd, nChannel}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the string reply; the proxy does not parse it, so any identifier or status
        ''' inside it is left to the caller.
        ''' </summary>
        Public Function EndInsertClientWatchlist(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' nWatchlistID leads, followed by UserID, Pwd and nChannel; the same integer identifier
        ''' used by the contract calls selects the list.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.broker.example/ATrader/DeleteClientWatchlist", RequestNamespace:="http://ws.broker.example/ATrader/", ResponseNamespace:="http://ws.broker.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function DeleteClientWatchlist(ByVal nWatchlistID As Integer, ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer) As String
            ' Four values go in this order as child elements of the request.
            Dim results() As Object = Me.Invoke("DeleteClientWatchlist", New Object() {nWatchlistID, UserID, Pwd, nChannel})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Same order as DeleteClientWatchlist, with callback and state appended for completion.
        ''' </summary>
        Public Function BeginDeleteClientWatchlist(ByVal nWatchlistID As Integer, ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteClientWatchlist", New Object() {nWatchlistID, UserID, Pwd, nChannel}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Completes only calls started by BeginDeleteClientWatchlist.
        ''' </summary>
        Public Function EndDeleteClientWatchlist(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Credentials come first here, then nWatchlistID and strContract, the reverse of
        ''' DeleteClientWatchlist's placement of the identifier.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.broker.example/ATrader/InsertWatchlistContract", RequestNamespace:="http://ws.broker.example/ATrader/", ResponseNamespace:="http://ws.broker.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function InsertWatchlistContract(ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal nWatchlistID As Integer, ByVal strContract As String) As String
            ' Five values in declared order; strContract last names the entry to add.
            Dim results() As Object = Me.Invoke("InsertWatchlistContract", New Object() {UserID, Pwd, nChannel, nWatchlistID, strContract})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Argument order mirrors InsertWatchlistContract exactly.
        ''' </summary>
        Public Function BeginInsertWatchlistContract(ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal nWatchlistID As Integer, ByVal strContract As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InsertWatchlistContract", New Object() {UserID, Pwd, nChannel, nWatchlistID, strContract}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the string reply or throws the call's error.
        ''' </summary>
        Public Function EndInsertWatchlistContract(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Same five-argument layout as InsertWatchlistContract, so a caller can reuse one set of
        ''' values for adding and removing an entry.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.broker.example/ATrader/DeleteWatchlistContract", RequestNamespace:="http://ws.broker.example/ATrader/", ResponseNamespace:="http://ws.broker.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function DeleteWatchlistContract(ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal nWatchlistID As Integer, ByVal strContract As String) As String
            ' Sends UserID, Pwd, nChannel, nWatchlistID, strContract in that order.
            Dim results() As Object = Me.Invoke("DeleteWatchlistContract", New Object() {UserID, Pwd, nChannel, nWatchlistID, strContract})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Uses the same order as DeleteWatchlistContract for the asynchronous request.
        ''' </summary>
        Public Function BeginDeleteWatchlistContract(ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal nWatchlistID As Integer, ByVal strContract As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteWatchlistContract", New Object() {UserID, Pwd, nChannel, nWatchlistID, strContract}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Collects the string result started by BeginDeleteWatchlistContract.
        ''' </summary>
        Public Function EndDeleteWatchlistContract(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' nWatchlistID and the new name come first, then UserID, Pwd and nChannel; the list is
        ''' chosen by identifier, not by its old name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.broker.example/ATrader/UpdateClientWatchlistName", RequestNamespace:="http://ws.broker.example/ATrader/", ResponseNamespace:="http://ws.broker.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function UpdateClientWatchlistName(ByVal nWatchlistID As Integer, ByVal strWatchlistName As String, ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer) As String
            ' Five values in declared order form the wrapped request body.
            Dim results() As Object = Me.Invoke("UpdateClientWatchlistName", New Object() {nWatchlistID, strWatchlistName, UserID, Pwd, nChannel})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts the rename without blocking; its IAsyncResult is later passed to the matching End
        ''' method to obtain the reply.
        ''' </summary>
        Public Function BeginUpdateClientWatchlistName(ByVal nWatchlistID As Integer, ByVal strWatchlistName As String, ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UpdateClientWatchlistName", New Object() {nWatchlistID, strWatchlistName, UserID, Pwd, nChannel}, callback, asyncState)
        End Function

    End Class

End Namespace
