' Acts as a client proxy for a SOAP web service. Each public method turns a call into a
' document/literal request, sends it through the SoapHttpClientProtocol base class, and converts
' the first value of the reply into the declared return type. Most operations have three members
' sharing one operation name: a blocking method that carries the SoapDocumentMethod attribute, and
' a Begin/End pair for asynchronous use. Begin starts the request, and End must later receive the
' same IAsyncResult to collect the reply or the fault. The Begin and End members carry no
' attribute of their own. The base class looks up the blocking method whose name matches the
' string passed in and takes the SOAP action, namespaces and parameter layout from it. Endpoint,
' timeout and credential settings are instance properties of the base class, so every call made
' through one instance shares them.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FutIntranetProduct
    
    Partial Public Class RMService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The attribute supplies the SOAPAction header and the namespaces of the request and
        ''' response wrapper elements. With Wrapped style the body is one element named after the
        ''' operation, holding one child element per parameter. Literal use means no SOAP encoding
        ''' type attributes are written. Every operation below repeats the same namespace pair, so a
        ''' namespace change has to be made in each attribute.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.example/ATrader/IsAutoReconnect_PMP", RequestNamespace:="http://ws.example/ATrader/", ResponseNamespace:="http://ws.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsAutoReconnect_PMP() As String
            ' An array with upper bound -1 has zero elements, which matches an operation without
            ' parameters. Invoke blocks until the reply arrives. It throws SoapException when the
            ' service returns a fault and WebException when the transport fails, so in those cases
            ' nothing is returned.
            Dim results() As Object = Me.Invoke("IsAutoReconnect_PMP", New Object(-1) {})
            ' Invoke returns the deserialized reply values with the operation's return value at
            ' index 0. If that element is Nothing, the cast to String gives Nothing rather than
            ' throwing, so callers must handle a Nothing result.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The callback is invoked when the request
        ''' completes. The asyncState object is handed back unchanged through the returned
        ''' IAsyncResult's AsyncState, so the caller can match the completion to its own context.
        ''' </summary>
        Public Function BeginIsAutoReconnect_PMP(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The operation name string, not this method's own name, selects IsAutoReconnect_PMP
            ' as the source of SOAP metadata. Renaming the blocking method without updating this
            ' string would make the lookup fail at run time, not at compile time.
            Return Me.BeginInvoke("IsAutoReconnect_PMP", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must be given the IAsyncResult returned by BeginIsAutoReconnect_PMP on this same
        ''' instance. Calling it before the request completes blocks until the reply is in.
        ''' </summary>
        Public Function EndIsAutoReconnect_PMP(ByVal asyncResult As System.IAsyncResult) As String
            ' Faults and transport errors from the asynchronous request are raised here rather
            ' than in Begin, so this is where the caller has to catch them.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends three strings and one Integer. nChannel is boxed into the Object array and written
        ''' as an integer element, while the reply comes back as plain text and is left for the
        ''' caller to interpret.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.example/ATrader/CheckGaldetecSingleTradeLimit", RequestNamespace:="http://ws.example/ATrader/", ResponseNamespace:="http://ws.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckGaldetecSingleTradeLimit(ByVal acct As String, ByVal pwd As String, ByVal UserID As String, ByVal nChannel As Integer) As String
            ' A bound of 3 gives four elements. The serializer pairs them by position with the
            ' parameters of CheckGaldetecSingleTradeLimit, so this order must match the declared
            ' parameter order; swapping acct and pwd would send each value under the other element
            ' name.
            Dim results() As Object = Me.Invoke("CheckGaldetecSingleTradeLimit", New Object(3) {acct, pwd, UserID, nChannel})
            ' No parameter of this operation is ByRef, so the reply carries only the return value
            ' and index 0 is the only element read.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes the same four values as the blocking call, followed by callback and asyncState.
        ''' Only the first four go into the request body; the last two stay on the client.
        ''' </summary>
        Public Function BeginCheckGaldetecSingleTradeLimit(ByVal acct As String, ByVal pwd As String, ByVal UserID As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array contents and their order must stay identical to those in
            ' CheckGaldetecSingleTradeLimit. Both arrays are serialized against that method's
            ' parameter list, so a difference here would put values under the wrong element names
            ' only on the asynchronous path.
            Return Me.BeginInvoke("CheckGaldetecSingleTradeLimit", New Object(3) {acct, pwd, UserID, nChannel}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The cast mirrors the blocking version, so synchronous and asynchronous callers see the
        ''' same String result for the same reply.
        ''' </summary>
        Public Function EndCheckGaldetecSingleTradeLimit(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' A separate operation from CheckGaldetecSingleTradeLimit, with its own SOAP action and
        ''' wrapper element name. It takes only the acct value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.example/ATrader/CheckGaldetecSingleTradeLimit_GetAcct", RequestNamespace:="http://ws.example/ATrader/", ResponseNamespace:="http://ws.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckGaldetecSingleTradeLimit_GetAcct(ByVal acct As String) As String
            ' A bound of 0 creates a one-element array, so acct is the single child element of the
            ' request wrapper.
            Dim results() As Object = Me.Invoke("CheckGaldetecSingleTradeLimit_GetAcct", New Object(0) {acct})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginCheckGaldetecSingleTradeLimit_GetAcct(ByVal acct As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckGaldetecSingleTradeLimit_GetAcct", New Object(0) {acct}, callback, asyncState)
        End Function
        
        Public Function EndCheckGaldetecSingleTradeLimit_GetAcct(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Unlike the string-returning operations around it, this one declares a Boolean result, so
        ''' the reply's return element is deserialized as a boolean value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.example/ATrader/SMSMarginCall", RequestNamespace:="http://ws.example/ATrader/", ResponseNamespace:="http://ws.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SMSMarginCall(ByVal Acct As String, ByVal MarginCallValue As String, ByVal Mobile As String, ByVal Inputter As String) As Boolean
            ' The four strings go out in the order Acct, MarginCallValue, Mobile, Inputter.
            ' MarginCallValue is sent as text, so any numeric formatting must be done by the
            ' caller before this call.
            Dim results() As Object = Me.Invoke("SMSMarginCall", New Object(3) {Acct, MarginCallValue, Mobile, Inputter})
            ' CType on an Object that is Nothing yields False rather than throwing, so a missing
            ' return value would be indistinguishable from a false reply.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Same four request values as SMSMarginCall, plus callback and asyncState. The result type
        ''' only becomes known in EndSMSMarginCall.
        ''' </summary>
        Public Function BeginSMSMarginCall(ByVal Acct As String, ByVal MarginCallValue As String, ByVal Mobile As String, ByVal Inputter As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SMSMarginCall", New Object(3) {Acct, MarginCallValue, Mobile, Inputter}, callback, asyncState)
        End Function
        
        Public Function EndSMSMarginCall(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts index 0 with the same Boolean cast as the blocking form, so both paths
            ' treat the reply identically.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' TwoFA_CheckNeed2FA, TwoFA_CheckUserExist and TwoFA_VerifyPasscode all send the same
        ''' FATS_Login value. The proxy keeps no state between these calls, so any order the service
        ''' expects among them has to be enforced by the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.example/ATrader/TwoFA_CheckNeed2FA", RequestNamespace:="http://ws.example/ATrader/", ResponseNamespace:="http://ws.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TwoFA_CheckNeed2FA(ByVal FATS_Login As String) As String
            ' One-element array holding FATS_Login. The string result is passed back unparsed.
            Dim results() As Object = Me.Invoke("TwoFA_CheckNeed2FA", New Object(0) {FATS_Login})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginTwoFA_CheckNeed2FA(ByVal FATS_Login As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TwoFA_CheckNeed2FA", New Object(0) {FATS_Login}, callback, asyncState)
        End Function
        
        Public Function EndTwoFA_CheckNeed2FA(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes the same single login argument as TwoFA_CheckNeed2FA but is a distinct operation
        ''' with its own action and element names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.example/ATrader/TwoFA_CheckUserExist", RequestNamespace:="http://ws.example/ATrader/", ResponseNamespace:="http://ws.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TwoFA_CheckUserExist(ByVal FATS_Login As String) As String
            Dim results() As Object = Me.Invoke("TwoFA_CheckUserExist", New Object(0) {FATS_Login})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginTwoFA_CheckUserExist(ByVal FATS_Login As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TwoFA_CheckUserExist", New Object(0) {FATS_Login}, callback, asyncState)
        End Function
        
        Public Function EndTwoFA_CheckUserExist(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Two strings are sent, and the reply is text that the proxy does not interpret.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.example/ATrader/TwoFA_VerifyPasscode", RequestNamespace:="http://ws.example/ATrader/", ResponseNamespace:="http://ws.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TwoFA_VerifyPasscode(ByVal FATS_Login As String, ByVal EnteredCode As String) As String
            ' A bound of 1 gives two elements, login first and entered code second. This order
            ' must match the declared parameters of TwoFA_VerifyPasscode.
            Dim results() As Object = Me.Invoke("TwoFA_VerifyPasscode", New Object(1) {FATS_Login, EnteredCode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Carries the same two values, in the same order, as the blocking TwoFA_VerifyPasscode, so
        ''' both paths produce identical request bodies.
        ''' </summary>
        Public Function BeginTwoFA_VerifyPasscode(ByVal FATS_Login As String, ByVal EnteredCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TwoFA_VerifyPasscode", New Object(1) {FATS_Login, EnteredCode}, callback, asyncState)
        End Function
        
        Public Function EndTwoFA_VerifyPasscode(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends one ID string and returns the reply text unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.example/ATrader/GetEXEInfo_B2B", RequestNamespace:="http://ws.example/ATrader/", ResponseNamespace:="http://ws.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEXEInfo_B2B(ByVal ID As String) As String
            Dim results() As Object = Me.Invoke("GetEXEInfo_B2B", New Object(0) {ID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetEXEInfo_B2B(ByVal ID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetEXEInfo_B2B", New Object(0) {ID}, callback, asyncState)
        End Function
        
        Public Function EndGetEXEInfo_B2B(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' GetLauncherInfo takes no arguments, while GetLauncherInfo_B2B below sends an ID. They
        ''' are separate SOAP operations with their own actions, not overloads of one method.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.example/ATrader/GetLauncherInfo", RequestNamespace:="http://ws.example/ATrader/", ResponseNamespace:="http://ws.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLauncherInfo() As String
            ' Zero-element array, so the request body is only the empty wrapper element.
            Dim results() As Object = Me.Invoke("GetLauncherInfo", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetLauncherInfo(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetLauncherInfo", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetLauncherInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Requires an ID argument, unlike GetLauncherInfo. Passing Nothing for ID still sends a
        ''' request; how the element is then written depends on the serializer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.example/ATrader/GetLauncherInfo_B2B", RequestNamespace:="http://ws.example/ATrader/", ResponseNamespace:="http://ws.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLauncherInfo_B2B(ByVal ID As String) As String
            Dim results() As Object = Me.Invoke("GetLauncherInfo_B2B", New Object(0) {ID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetLauncherInfo_B2B(ByVal ID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetLauncherInfo_B2B", New Object(0) {ID}, callback, asyncState)
        End Function
        
        Public Function EndGetLauncherInfo_B2B(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends the UserID string as the single child element. The reply is returned as text
        ''' without any parsing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.example/ATrader/GetLatestVersion", RequestNamespace:="http://ws.example/ATrader/", ResponseNamespace:="http://ws.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLatestVersion(ByVal UserID As String) As String
            Dim results() As Object = Me.Invoke("GetLatestVersion", New Object(0) {UserID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetLatestVersion(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetLatestVersion", New Object(0) {UserID}, callback, asyncState)
        End Function
        
        Public Function EndGetLatestVersion(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' orderNo is declared Long, so the request element carries a 64-bit integer value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.example/ATrader/GetSystemMsg", RequestNamespace:="http://ws.example/ATrader/", ResponseNamespace:="http://ws.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSystemMsg(ByVal orderNo As Long) As String
            ' orderNo is boxed into the array. No narrowing happens in the proxy, so a value
            ' beyond the Integer range, for example 3000000000, is sent unchanged.
            Dim results() As Object = Me.Invoke("GetSystemMsg", New Object(0) {orderNo})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The Long parameter is boxed the same way as in GetSystemMsg, so both paths send the same
        ''' value.
        ''' </summary>
        Public Function BeginGetSystemMsg(ByVal orderNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSystemMsg", New Object(0) {orderNo}, callback, asyncState)
        End Function
        
        Public Function EndGetSystemMsg(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Each of GetPermission, AllowLFAdvChart and CalculatedIndexPermission sends one UserID
        ''' and returns a String. The proxy does not interpret that string, so turning it into a
        ''' decision happens in calling code.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.example/ATrader/GetPermission", RequestNamespace:="http://ws.example/ATrader/", ResponseNamespace:="http://ws.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPermission(ByVal UserID As String) As String
            Dim results() As Object = Me.Invoke("GetPermission", New Object(0) {UserID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetPermission(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPermission", New Object(0) {UserID}, callback, asyncState)
        End Function
        
        Public Function EndGetPermission(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The reply type is String, not Boolean, so any comparison against an expected text value
        ''' is the caller's job.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.example/ATrader/AllowLFAdvChart", RequestNamespace:="http://ws.example/ATrader/", ResponseNamespace:="http://ws.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AllowLFAdvChart(ByVal UserID As String) As String
            Dim results() As Object = Me.Invoke("AllowLFAdvChart", New Object(0) {UserID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginAllowLFAdvChart(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AllowLFAdvChart", New Object(0) {UserID}, callback, asyncState)
        End Function
        
        Public Function EndAllowLFAdvChart(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' With no arguments, the request body is only the empty wrapper element. An unreachable
        ''' endpoint shows up as an exception from Invoke, not as a returned string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.example/ATrader/CheckWebServer", RequestNamespace:="http://ws.example/ATrader/", ResponseNamespace:="http://ws.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckWebServer() As String
            ' Like the other parameterless operations, this passes an empty array rather than
            ' Nothing as the parameter list.
            Dim results() As Object = Me.Invoke("CheckWebServer", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginCheckWebServer(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckWebServer", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndCheckWebServer(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes no arguments and returns the reply as a single string, leaving any parsing of its
        ''' contents to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.example/ATrader/GetOpenInterest", RequestNamespace:="http://ws.example/ATrader/", ResponseNamespace:="http://ws.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOpenInterest() As String
            Dim results() As Object = Me.Invoke("GetOpenInterest", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetOpenInterest(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetOpenInterest", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetOpenInterest(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same shape as GetPermission: one UserID in, text out. It has a distinct action and
        ''' wrapper element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.example/ATrader/CalculatedIndexPermission", RequestNamespace:="http://ws.example/ATrader/", ResponseNamespace:="http://ws.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CalculatedIndexPermission(ByVal UserID As String) As String
            Dim results() As Object = Me.Invoke("CalculatedIndexPermission", New Object(0) {UserID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginCalculatedIndexPermission(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CalculatedIndexPermission", New Object(0) {UserID}, callback, asyncState)
        End Function
        
        Public Function EndCalculatedIndexPermission(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Declared as a Sub, so the reply carries no return element. OneWay is not set in the
        ''' attribute, so the call still waits for the service's response before returning.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.example/ATrader/AddStopLimitLog", RequestNamespace:="http://ws.example/ATrader/", ResponseNamespace:="http://ws.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AddStopLimitLog(ByVal LoginID As String, ByVal DoneAction As String, ByVal CmpContract As String, ByVal CmpBAL As String, ByVal CmpValue As String, ByVal CmpLmtPrice As Double, ByVal OdrAccount As String, ByVal OdrContract As String, ByVal OdrPrice As Double, ByVal OdrQty As Long, ByVal OdrBuySell As String, ByVal ResponseTime As Long, ByVal BasicAdvanced As String)
            ' New Object(12) gives 13 elements for the 13 parameters, in declared order.
            ' CmpLmtPrice and OdrPrice go out as double values, OdrQty and ResponseTime as long
            ' values, and the rest as strings. The returned array is discarded because there is
            ' nothing to read.
            Me.Invoke("AddStopLimitLog", New Object(12) {LoginID, DoneAction, CmpContract, CmpBAL, CmpValue, CmpLmtPrice, OdrAccount, OdrContract, OdrPrice, OdrQty, OdrBuySell, ResponseTime, BasicAdvanced})
        End Sub
        
        ''' <summary>
        ''' The parameter list is the 13 values of AddStopLimitLog plus callback and asyncState.
        ''' Adding or reordering a parameter means changing both method signatures and both arrays
        ''' together.
        ''' </summary>
        Public Function BeginAddStopLimitLog(ByVal LoginID As String, ByVal DoneAction As String, ByVal CmpContract As String, ByVal CmpBAL As String, ByVal CmpValue As String, ByVal CmpLmtPrice As Double, ByVal OdrAccount As String, ByVal OdrContract As String, ByVal OdrPrice As Double, ByVal OdrQty As Long, ByVal OdrBuySell As String, ByVal ResponseTime As Long, ByVal BasicAdvanced As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array must match the one in AddStopLimitLog element for element, because the
            ' serializer maps it against that method's parameters.
            Return Me.BeginInvoke("AddStopLimitLog", New Object(12) {LoginID, DoneAction, CmpContract, CmpBAL, CmpValue, CmpLmtPrice, OdrAccount, OdrContract, OdrPrice, OdrQty, OdrBuySell, ResponseTime, BasicAdvanced}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns nothing, but it must still be called to complete the request.
        ''' </summary>
        Public Sub EndAddStopLimitLog(ByVal asyncResult As System.IAsyncResult)
            ' EndInvoke rethrows any fault or transport error from the asynchronous request.
            ' Skipping this call would let such errors go unseen.
            Me.EndInvoke(asyncResult)
        End Sub
        
        ''' <summary>
        ''' Sends three strings and returns nothing. Like AddStopLimitLog, the call waits for the
        ''' empty response before returning.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.example/ATrader/AddUserInOutLog", RequestNamespace:="http://ws.example/ATrader/", ResponseNamespace:="http://ws.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AddUserInOutLog(ByVal UserID As String, ByVal In_Out As String, ByVal ComputerName As String)
            ' A bound of 2 gives three elements: UserID, In_Out and ComputerName, matching the
            ' declared parameter order.
            Me.Invoke("AddUserInOutLog", New Object(2) {UserID, In_Out, ComputerName})
        End Sub
        
        ''' <summary>
        ''' Same three values as AddUserInOutLog, followed by callback and asyncState.
        ''' </summary>
        Public Function BeginAddUserInOutLog(ByVal UserID As String, ByVal In_Out As String, ByVal ComputerName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AddUserInOutLog", New Object(2) {UserID, In_Out, ComputerName}, callback, asyncState)
        End Function
        
        Public Sub EndAddUserInOutLog(ByVal asyncResult As System.IAsyncResult)
            ' Called only to complete the request and surface any fault, since the operation has
            ' no result.
            Me.EndInvoke(asyncResult)
        End Sub
        
        ''' <summary>
        ''' getProdVersion, getProdLink and getProdSize each send one Product string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.example/ATrader/getProdVersion", RequestNamespace:="http://ws.example/ATrader/", ResponseNamespace:="http://ws.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getProdVersion(ByVal Product As String) As String
            Dim results() As Object = Me.Invoke("getProdVersion", New Object(0) {Product})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The asynchronous names are Begin and End prefixed to the lower-case operation name, so
        ''' callers must use BegingetProdVersion and EndgetProdVersion exactly as spelled.
        ''' </summary>
        Public Function BegingetProdVersion(ByVal Product As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getProdVersion", New Object(0) {Product}, callback, asyncState)
        End Function
        
        Public Function EndgetProdVersion(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same one-string request shape as getProdVersion, with its own action and wrapper element
        ''' name. The reply is returned as text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.example/ATrader/getProdLink", RequestNamespace:="http://ws.example/ATrader/", ResponseNamespace:="http://ws.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getProdLink(ByVal Product As String) As String
            Dim results() As Object = Me.Invoke("getProdLink", New Object(0) {Product})
            Return CType(results(0),String)
        End Function
        
        Public Function BegingetProdLink(ByVal Product As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getProdLink", New Object(0) {Product}, callback, asyncState)
        End Function
        
        Public Function EndgetProdLink(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Unlike its siblings, this operation returns an Integer, so the return element is read as
        ''' a 32-bit integer value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.example/ATrader/getProdSize", RequestNamespace:="http://ws.example/ATrader/", ResponseNamespace:="http://ws.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getProdSize(ByVal Product As String) As Integer
            Dim results() As Object = Me.Invoke("getProdSize", New Object(0) {Product})
            ' CType converts the boxed integer. If the value were Nothing, the cast would give 0
            ' instead of throwing, so a missing size would look like a size of zero.
            Return CType(results(0),Integer)
        End Function
        
        Public Function BegingetProdSize(ByVal Product As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getProdSize", New Object(0) {Product}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs with BegingetProdSize and applies the same Integer conversion to the reply.
        ''' </summary>
        Public Function EndgetProdSize(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Takes no arguments and returns the reply text as it comes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ws.example/ATrader/GetAEDataPumpIP", RequestNamespace:="http://ws.example/ATrader/", ResponseNamespace:="http://ws.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAEDataPumpIP() As String
            ' Passes an empty array, so the request body is only the empty wrapper element named
            ' after the operation.
            Dim results() As Object = Me.Invoke("GetAEDataPumpIP", New Object(-1) {})
            ' Index 0 holds the return value. If it is Nothing, the cast passes Nothing through to
            ' the caller.
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
