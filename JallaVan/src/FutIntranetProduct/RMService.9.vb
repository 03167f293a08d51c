' Exposes a remote trading service as ordinary Visual Basic calls: each request is sent as a
' document/literal SOAP message through the inherited SoapHttpClientProtocol, and the method
' returns the first element of the parsed reply. Every remote operation appears three times. There
' is a blocking call, a Begin method that starts the same request and returns an IAsyncResult, and
' an End method that takes that IAsyncResult and returns the typed result. Several operations also
' have an app variant, written as an overload. That overload carries a MessageName ending in 1, so
' Invoke and BeginInvoke can tell it apart from the base overload and route it to the matching
' _Apps action with user, password and channel arguments appended. The class keeps no state of its
' own; each call depends only on its arguments and the inherited proxy settings such as Url and
' Timeout.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FutIntranetProduct

    Partial Public Class RMService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/ReduceOrder", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function ReduceOrder(ByVal order_no As Long, ByVal reduceQty As Integer, ByVal withdrawBy As String) As Long
            ' Invoke finds this method's SOAP attributes by the name "ReduceOrder" and serializes
            ' the array as the wrapped ReduceOrder request, matching values to parameters by
            ' position. It then posts the request and blocks until the reply is parsed. The array
            ' must follow the parameter list, or values land in the wrong elements. A SOAP fault
            ' from the server comes out of this line as an exception, not as a return value.
            Dim results() As Object = Me.Invoke("ReduceOrder", New Object() {order_no, reduceQty, withdrawBy})
            ' The reply array holds the return value at index zero. CType unboxes it from Object
            ' to Long, so a server result of 42 comes back as 42L.
            Return CType(results(0), Long)
        End Function

        '''<remarks/>
        Public Function BeginReduceOrder(ByVal order_no As Long, ByVal reduceQty As Integer, ByVal withdrawBy As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same ReduceOrder request without blocking. The three values are copied
            ' into the array at call time, so changing the caller's variables afterwards does not
            ' affect the request. The callback runs when the reply arrives, and asyncState comes
            ' back on the IAsyncResult so concurrent requests can be told apart.
            Return Me.BeginInvoke("ReduceOrder", New Object() {order_no, reduceQty, withdrawBy}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndReduceOrder(ByVal asyncResult As System.IAsyncResult) As Long
            ' EndInvoke waits if the request is still running, then returns the parsed reply or
            ' rethrows the failure the request hit. The IAsyncResult should come from
            ' BeginReduceOrder. One from another Begin method would yield that method's reply, and
            ' the cast below could reject it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same unwrap as the blocking call: element zero is the Long result.
            Return CType(results(0), Long)
        End Function

        '''<remarks/>
        <System.Web.Services.WebMethodAttribute(MessageName:="ReduceOrder1"), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/ReduceOrder_Apps", RequestElementName:="ReduceOrder_Apps", RequestNamespace:="http://trading.example/ATrader/", ResponseElementName:="ReduceOrder_AppsResponse", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function ReduceOrder(ByVal order_no As Long, ByVal reduceQty As Integer, ByVal withdrawBy As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("ReduceOrder_AppsResult")> Long
            ' The key "ReduceOrder1" is the MessageName declared above, which is how Invoke picks
            ' this six-argument overload instead of the three-argument one. The request goes out
            ' as ReduceOrder_Apps with the order arguments first, then UserID, pwd and nChannel.
            ' Renaming the MessageName without changing this string would break the lookup.
            Dim results() As Object = Me.Invoke("ReduceOrder1", New Object() {order_no, reduceQty, withdrawBy, UserID, pwd, nChannel})
            ' The value is read from the ReduceOrder_AppsResult element named on the return type,
            ' then unboxed to Long like the base overload.
            Return CType(results(0), Long)
        End Function

        '''<remarks/>
        Public Function BeginReduceOrder1(ByVal order_no As Long, ByVal reduceQty As Integer, ByVal withdrawBy As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same "ReduceOrder1" key as the blocking overload, so both paths produce an
            ' identical ReduceOrder_Apps request.
            Return Me.BeginInvoke("ReduceOrder1", New Object() {order_no, reduceQty, withdrawBy, UserID, pwd, nChannel}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndReduceOrder1(ByVal asyncResult As System.IAsyncResult) As Long
            ' Completes a request begun by BeginReduceOrder1. The reply uses the _Apps element
            ' names, but index zero still holds the Long result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), Long)
        End Function

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/CheckLogin", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function CheckLogin(ByVal UserID As String, ByVal pwd As String, ByVal ComputerName As String) As String
            ' Sends UserID, pwd and ComputerName as the wrapped CheckLogin request and waits for
            ' the reply. The result is text whose content and format are set by the server, so
            ' callers must parse it themselves.
            Dim results() As Object = Me.Invoke("CheckLogin", New Object() {UserID, pwd, ComputerName})
            ' The reply value is already a string, so the cast only changes its static type from
            ' Object.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginCheckLogin(ByVal UserID As String, ByVal pwd As String, ByVal ComputerName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous form of CheckLogin. Argument order in the array matches the blocking
            ' call so both serialize the same request.
            Return Me.BeginInvoke("CheckLogin", New Object() {UserID, pwd, ComputerName}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndCheckLogin(ByVal asyncResult As System.IAsyncResult) As String
            ' Finishes a BeginCheckLogin request, waiting if needed and rethrowing any transport
            ' or SOAP failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        <System.Web.Services.WebMethodAttribute(MessageName:="CheckLogin1"), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/CheckLogin_Apps", RequestElementName:="CheckLogin_Apps", RequestNamespace:="http://trading.example/ATrader/", ResponseElementName:="CheckLogin_AppsResponse", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function CheckLogin(ByVal UserID As String, ByVal pwd As String, ByVal ComputerName As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("CheckLogin_AppsResult")> String
            ' "CheckLogin1" selects the four-argument overload, sent as CheckLogin_Apps with
            ' nChannel appended after ComputerName. The result is read from CheckLogin_AppsResult.
            Dim results() As Object = Me.Invoke("CheckLogin1", New Object() {UserID, pwd, ComputerName, nChannel})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginCheckLogin1(ByVal UserID As String, ByVal pwd As String, ByVal ComputerName As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the CheckLogin_Apps request using the same MessageName key as the blocking
            ' overload.
            Return Me.BeginInvoke("CheckLogin1", New Object() {UserID, pwd, ComputerName, nChannel}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndCheckLogin1(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the CheckLogin_Apps result as a string once the request from
            ' BeginCheckLogin1 has completed.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/CheckLogin_MetaStock", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function CheckLogin_MetaStock(ByVal UserID As String, ByVal Accode As String, ByVal pwd As String, ByVal ComputerName As String, ByVal Version As String) As String
            ' CheckLogin_MetaStock has no overload, so the method name itself is the lookup key.
            ' Five values go out in parameter order, with Accode between UserID and pwd and
            ' Version last.
            Dim results() As Object = Me.Invoke("CheckLogin_MetaStock", New Object() {UserID, Accode, pwd, ComputerName, Version})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginCheckLogin_MetaStock(ByVal UserID As String, ByVal Accode As String, ByVal pwd As String, ByVal ComputerName As String, ByVal Version As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of CheckLogin_MetaStock; the argument array must keep the same
            ' order as the blocking form.
            Return Me.BeginInvoke("CheckLogin_MetaStock", New Object() {UserID, Accode, pwd, ComputerName, Version}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndCheckLogin_MetaStock(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes CheckLogin_MetaStock and returns index zero of the reply as a string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/ApproveOrder", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function ApproveOrder(ByVal order_no As Long, ByVal msg As String) As Boolean
            ' Sends the order number and a message, then returns the service's Boolean answer. The
            ' shown code does not assign a meaning to True or False beyond what the server
            ' returns.
            Dim results() As Object = Me.Invoke("ApproveOrder", New Object() {order_no, msg})
            ' Unboxes the first reply element to Boolean.
            Return CType(results(0), Boolean)
        End Function

        '''<remarks/>
        Public Function BeginApproveOrder(ByVal order_no As Long, ByVal msg As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts ApproveOrder asynchronously with the same two-element argument array.
            Return Me.BeginInvoke("ApproveOrder", New Object() {order_no, msg}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndApproveOrder(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Completes ApproveOrder and unboxes its Boolean result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), Boolean)
        End Function

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/RejectOrder", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function RejectOrder(ByVal order_no As Long, ByVal msg As String, ByVal withdrawBy As String) As Boolean
            ' RejectOrder sends the same two values as ApproveOrder plus withdrawBy as a third
            ' element, in that order.
            Dim results() As Object = Me.Invoke("RejectOrder", New Object() {order_no, msg, withdrawBy})
            Return CType(results(0), Boolean)
        End Function

        '''<remarks/>
        Public Function BeginRejectOrder(ByVal order_no As Long, ByVal msg As String, ByVal withdrawBy As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start of RejectOrder; the array order must match the blocking method's
            ' parameters.
            Return Me.BeginInvoke("RejectOrder", New Object() {order_no, msg, withdrawBy}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndRejectOrder(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Completes RejectOrder and returns the server's Boolean result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), Boolean)
        End Function

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetAcct", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetAcct(ByVal UserID As String) As String
            ' The base GetAcct sends only UserID and returns the server's text reply.
            Dim results() As Object = Me.Invoke("GetAcct", New Object() {UserID})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginGetAcct(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts GetAcct without blocking. The single-element array still has to be an array
            ' because BeginInvoke takes parameters positionally.
            Return Me.BeginInvoke("GetAcct", New Object() {UserID}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetAcct(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes GetAcct and returns the reply string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        <System.Web.Services.WebMethodAttribute(MessageName:="GetAcct1"), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetAcct_Apps", RequestElementName:="GetAcct_Apps", RequestNamespace:="http://trading.example/ATrader/", ResponseElementName:="GetAcct_AppsResponse", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetAcct(ByVal POEMSID As String, ByVal Pwd As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetAcct_AppsResult")> String
            ' "GetAcct1" picks the overload sent as GetAcct_Apps. Wrapped literal requests use
            ' parameter names as element names, so this overload sends POEMSID, Pwd and nChannel
            ' rather than UserID.
            Dim results() As Object = Me.Invoke("GetAcct1", New Object() {POEMSID, Pwd, nChannel})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginGetAcct1(ByVal POEMSID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the GetAcct_Apps request under the GetAcct1 key.
            Return Me.BeginInvoke("GetAcct1", New Object() {POEMSID, Pwd, nChannel}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetAcct1(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the GetAcct_Apps request and returns its string result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetAllBalance", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetAllBalance(ByVal accode As String) As String
            ' Requests the balance text for one account code and blocks until the server replies.
            Dim results() As Object = Me.Invoke("GetAllBalance", New Object() {accode})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginGetAllBalance(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of GetAllBalance.
            Return Me.BeginInvoke("GetAllBalance", New Object() {accode}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetAllBalance(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes GetAllBalance and returns the reply string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        <System.Web.Services.WebMethodAttribute(MessageName:="GetAllBalance1"), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetAllBalance_Apps", RequestElementName:="GetAllBalance_Apps", RequestNamespace:="http://trading.example/ATrader/", ResponseElementName:="GetAllBalance_AppsResponse", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetAllBalance(ByVal accode As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetAllBalance_AppsResult")> String
            ' The GetAllBalance1 key routes this overload to GetAllBalance_Apps. It keeps accode
            ' first, then appends UserID, pwd and nChannel.
            Dim results() As Object = Me.Invoke("GetAllBalance1", New Object() {accode, UserID, pwd, nChannel})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginGetAllBalance1(ByVal accode As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts GetAllBalance_Apps asynchronously with the same four values in the same
            ' order.
            Return Me.BeginInvoke("GetAllBalance1", New Object() {accode, UserID, pwd, nChannel}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetAllBalance1(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes GetAllBalance_Apps and returns its string result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetAllBalance_MultiCurr", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetAllBalance_MultiCurr(ByVal accode As String) As String
            ' Same shape as GetAllBalance, one accode argument and a string result, but sent to
            ' the GetAllBalance_MultiCurr action.
            Dim results() As Object = Me.Invoke("GetAllBalance_MultiCurr", New Object() {accode})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginGetAllBalance_MultiCurr(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start of GetAllBalance_MultiCurr.
            Return Me.BeginInvoke("GetAllBalance_MultiCurr", New Object() {accode}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetAllBalance_MultiCurr(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes GetAllBalance_MultiCurr and returns the reply string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        <System.Web.Services.WebMethodAttribute(MessageName:="GetAllBalance_MultiCurr1"), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetAllBalance_MultiCurr_Apps", RequestElementName:="GetAllBalance_MultiCurr_Apps", RequestNamespace:="http://trading.example/ATrader/", ResponseElementName:="GetAllBalance_MultiCurr_AppsResponse", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetAllBalance_MultiCurr(ByVal accode As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetAllBalance_MultiCurr_AppsResult")> String
            ' The GetAllBalance_MultiCurr1 key selects the overload sent as
            ' GetAllBalance_MultiCurr_Apps, adding UserID, pwd and nChannel after accode.
            Dim results() As Object = Me.Invoke("GetAllBalance_MultiCurr1", New Object() {accode, UserID, pwd, nChannel})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginGetAllBalance_MultiCurr1(ByVal accode As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the GetAllBalance_MultiCurr_Apps request under the same key as the blocking
            ' overload.
            Return Me.BeginInvoke("GetAllBalance_MultiCurr1", New Object() {accode, UserID, pwd, nChannel}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetAllBalance_MultiCurr1(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes GetAllBalance_MultiCurr_Apps and returns its string result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/SGetAllBalance", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SGetAllBalance(ByVal accode As String, ByVal delta As Integer) As String
            ' Sends accode and an Integer delta. The delta is passed through unchanged, and its
            ' effect is decided by the server.
            Dim results() As Object = Me.Invoke("SGetAllBalance", New Object() {accode, delta})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginSGetAllBalance(ByVal accode As String, ByVal delta As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of SGetAllBalance; delta must stay the second element to match
            ' the parameter order.
            Return Me.BeginInvoke("SGetAllBalance", New Object() {accode, delta}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndSGetAllBalance(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes SGetAllBalance and returns the reply string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/SGetAllBalance_MultiCurr", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SGetAllBalance_MultiCurr(ByVal accode As String, ByVal delta As Integer) As String
            ' Multi-currency counterpart of SGetAllBalance with the same two arguments.
            Dim results() As Object = Me.Invoke("SGetAllBalance_MultiCurr", New Object() {accode, delta})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginSGetAllBalance_MultiCurr(ByVal accode As String, ByVal delta As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start of SGetAllBalance_MultiCurr.
            Return Me.BeginInvoke("SGetAllBalance_MultiCurr", New Object() {accode, delta}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndSGetAllBalance_MultiCurr(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes SGetAllBalance_MultiCurr and returns its string result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/SGetAllBalance_MultiCurr_Apps", RequestElementName:="SGetAllBalance_MultiCurr_Apps", RequestNamespace:="http://trading.example/ATrader/", ResponseElementName:="SGetAllBalance_MultiCurr_AppsResponse", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         System.Web.Services.WebMethodAttribute(MessageName:="SGetAllBalance_MultiCurr1")> _
        Public Function SGetAllBalance_MultiCurr(ByVal accode As String, ByVal delta As Integer, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("SGetAllBalance_MultiCurr_AppsResult")> String
            ' Here the SoapDocumentMethod attribute is listed before WebMethodAttribute. Attribute
            ' order has no effect, so Invoke still finds this overload by MessageName
            ' SGetAllBalance_MultiCurr1 and sends SGetAllBalance_MultiCurr_Apps. The five values
            ' are accode, delta, UserID, pwd and nChannel, in that order.
            Dim results() As Object = Me.Invoke("SGetAllBalance_MultiCurr1", New Object() {accode, delta, UserID, pwd, nChannel})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginSGetAllBalance_MultiCurr1(ByVal accode As String, ByVal delta As Integer, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the SGetAllBalance_MultiCurr_Apps request using the same key as the blocking
            ' overload.
            Return Me.BeginInvoke("SGetAllBalance_MultiCurr1", New Object() {accode, delta, UserID, pwd, nChannel}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndSGetAllBalance_MultiCurr1(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes SGetAllBalance_MultiCurr_Apps and returns index zero of the reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/SGetAllBalance_Roll", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SGetAllBalance_Roll(ByVal accode As String, ByVal delta As Integer, ByVal Ref As String) As String
            ' Extends SGetAllBalance with a Ref string sent as the third element after accode and
            ' delta.
            Dim results() As Object = Me.Invoke("SGetAllBalance_Roll", New Object() {accode, delta, Ref})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginSGetAllBalance_Roll(ByVal accode As String, ByVal delta As Integer, ByVal Ref As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start of SGetAllBalance_Roll with the same three-element array.
            Return Me.BeginInvoke("SGetAllBalance_Roll", New Object() {accode, delta, Ref}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndSGetAllBalance_Roll(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes SGetAllBalance_Roll and returns the reply string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/SGetAllBalance_Roll_MultiCurr", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SGetAllBalance_Roll_MultiCurr(ByVal accode As String, ByVal delta As Integer, ByVal Ref As String) As String
            ' Multi-currency form of SGetAllBalance_Roll, taking the same accode, delta and Ref
            ' arguments.
            Dim results() As Object = Me.Invoke("SGetAllBalance_Roll_MultiCurr", New Object() {accode, delta, Ref})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginSGetAllBalance_Roll_MultiCurr(ByVal accode As String, ByVal delta As Integer, ByVal Ref As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of SGetAllBalance_Roll_MultiCurr.
            Return Me.BeginInvoke("SGetAllBalance_Roll_MultiCurr", New Object() {accode, delta, Ref}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndSGetAllBalance_Roll_MultiCurr(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes SGetAllBalance_Roll_MultiCurr and returns its string result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        <System.Web.Services.WebMethodAttribute(MessageName:="SGetAllBalance_Roll_MultiCurr1"), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/SGetAllBalance_Roll_MultiCurr_Apps", RequestElementName:="SGetAllBalance_Roll_MultiCurr_Apps", RequestNamespace:="http://trading.example/ATrader/", ResponseElementName:="SGetAllBalance_Roll_MultiCurr_AppsResponse", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SGetAllBalance_Roll_MultiCurr(ByVal accode As String, ByVal delta As Integer, ByVal Ref As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("SGetAllBalance_Roll_MultiCurr_AppsResult")> String
            ' The SGetAllBalance_Roll_MultiCurr1 key routes this six-argument overload to the
            ' _Apps action. The three balance arguments come first, followed by UserID, pwd and
            ' nChannel.
            Dim results() As Object = Me.Invoke("SGetAllBalance_Roll_MultiCurr1", New Object() {accode, delta, Ref, UserID, pwd, nChannel})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginSGetAllBalance_Roll_MultiCurr1(ByVal accode As String, ByVal delta As Integer, ByVal Ref As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the SGetAllBalance_Roll_MultiCurr_Apps request. The key and argument order
            ' must stay in step with the blocking overload above.
            Return Me.BeginInvoke("SGetAllBalance_Roll_MultiCurr1", New Object() {accode, delta, Ref, UserID, pwd, nChannel}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndSGetAllBalance_Roll_MultiCurr1(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the _Apps request begun by BeginSGetAllBalance_Roll_MultiCurr1. It
            ' rethrows any failure, otherwise the cast below returns the string result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

    End Class

End Namespace
