' Calls a remote SOAP service for logins, account lookups, balance queries, order approval and
' rejection, password changes and contract lists. Each operation comes as a blocking method and a
' Begin/End pair. All of them pass a string key and a positional argument array to the base
' class's Invoke, BeginInvoke and EndInvoke, which find the attributed method by that key to build
' the SOAP action, wrapper element and result element. Overloads that add user, password and
' channel arguments use MessageName keys ending in "1" and request elements ending in "_Apps".
' Each result is the first element of the returned object array, cast to the declared type; the
' shown code declares no fields of its own.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace localRM1
    
    Partial Public Class RMService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <System.Web.Services.WebMethodAttribute(MessageName:="CheckLogin1"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://fats.galdetec.com.hk/ATrader/CheckLogin_Apps", RequestElementName:="CheckLogin_Apps", RequestNamespace:="http://fats.galdetec.com.hk/ATrader/", ResponseElementName:="CheckLogin_AppsResponse", ResponseNamespace:="http://fats.galdetec.com.hk/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckLogin(ByVal UserID As String, ByVal pwd As String, ByVal ComputerName As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("CheckLogin_AppsResult")> String
            ' "CheckLogin1" must equal the MessageName on the WebMethodAttribute above, because
            ' the base class looks up this method's SOAP description by that key. Under the
            ' wrapped literal style, each argument becomes a child element of CheckLogin_Apps
            ' named after its parameter, so renaming a parameter changes the XML the server
            ' receives. Server faults are thrown as SoapException and transport failures as
            ' WebException, not returned as values.
            Dim results() As Object = Me.Invoke("CheckLogin1", New Object() {UserID, pwd, ComputerName, nChannel})
            ' Invoke returns the return value first, then any ByRef values; there are none here,
            ' so only index 0 is read. Its value comes from the CheckLogin_AppsResult element
            ' named on the return type. A Nothing there stays Nothing after the cast to String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCheckLogin1(ByVal UserID As String, ByVal pwd As String, ByVal ComputerName As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same request as CheckLogin without blocking. The callback runs when the
            ' response arrives, and asyncState comes back as the AsyncState of the returned
            ' IAsyncResult. This method takes its name from the MessageName, not from the
            ' synchronous method.
            Return Me.BeginInvoke("CheckLogin1", New Object() {UserID, pwd, ComputerName, nChannel}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCheckLogin1(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call hasn't finished and rethrows here any fault or transport
            ' error from the request. Pass it the IAsyncResult returned by BeginCheckLogin1.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The cast assumes the String result of this operation. Pairing this End with another
            ' operation's Begin would read that other operation's result through this cast.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://fats.galdetec.com.hk/ATrader/CheckLogin_MetaStock", RequestNamespace:="http://fats.galdetec.com.hk/ATrader/", ResponseNamespace:="http://fats.galdetec.com.hk/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckLogin_MetaStock(ByVal UserID As String, ByVal Accode As String, ByVal pwd As String, ByVal ComputerName As String, ByVal Version As String) As String
            ' No MessageName is set, so the key is the method name itself and the wrapper element
            ' is CheckLogin_MetaStock. The five values go in declared order, and Version is sent
            ' as text.
            Dim results() As Object = Me.Invoke("CheckLogin_MetaStock", New Object() {UserID, Accode, pwd, ComputerName, Version})
            ' Index 0 holds the text of the CheckLogin_MetaStockResult element; any meaning in
            ' that text is up to the caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCheckLogin_MetaStock(ByVal UserID As String, ByVal Accode As String, ByVal pwd As String, ByVal ComputerName As String, ByVal Version As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same key and argument order as the blocking call; any change to one must be
            ' made to both.
            Return Me.BeginInvoke("CheckLogin_MetaStock", New Object() {UserID, Accode, pwd, ComputerName, Version}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCheckLogin_MetaStock(ByVal asyncResult As System.IAsyncResult) As String
            ' Exceptions raised during the asynchronous request surface here, not in the Begin
            ' call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A Nothing here passes through as Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://fats.galdetec.com.hk/ATrader/ApproveOrder", RequestNamespace:="http://fats.galdetec.com.hk/ATrader/", ResponseNamespace:="http://fats.galdetec.com.hk/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ApproveOrder(ByVal order_no As Long, ByVal msg As String) As Boolean
            ' order_no is declared Long, so it is serialized as a 64-bit XML integer. msg follows
            ' it as the second child element.
            Dim results() As Object = Me.Invoke("ApproveOrder", New Object() {order_no, msg})
            ' The response text is deserialized to a Boolean before this cast. If results(0) were
            ' Nothing, the VB conversion would give False, so a missing value cannot be told apart
            ' from a False reply.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginApproveOrder(ByVal order_no As Long, ByVal msg As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asyncState object is only carried through to the callback; it is not sent to the
            ' server.
            Return Me.BeginInvoke("ApproveOrder", New Object() {order_no, msg}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndApproveOrder(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Call this once the callback fires, or call it directly to block until the reply
            ' comes.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same Boolean conversion as ApproveOrder, including False for Nothing.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://fats.galdetec.com.hk/ATrader/RejectOrder", RequestNamespace:="http://fats.galdetec.com.hk/ATrader/", ResponseNamespace:="http://fats.galdetec.com.hk/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RejectOrder(ByVal order_no As Long, ByVal msg As String, ByVal withdrawBy As String) As Boolean
            ' withdrawBy is the third element, after msg. Because arguments are matched by
            ' position in this array, reordering it without reordering the parameters would send
            ' values under the wrong element names.
            Dim results() As Object = Me.Invoke("RejectOrder", New Object() {order_no, msg, withdrawBy})
            ' True or False comes straight from the server; no local check is made on order_no.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginRejectOrder(ByVal order_no As Long, ByVal msg As String, ByVal withdrawBy As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Must list the same three values, in the same order, as RejectOrder.
            Return Me.BeginInvoke("RejectOrder", New Object() {order_no, msg, withdrawBy}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRejectOrder(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Pass the IAsyncResult returned by BeginRejectOrder.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://fats.galdetec.com.hk/ATrader/GetAcct", RequestNamespace:="http://fats.galdetec.com.hk/ATrader/", ResponseNamespace:="http://fats.galdetec.com.hk/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAcct(ByVal UserID As String) As String
            ' This GetAcct has no MessageName, so its key is "GetAcct". The overload below shares
            ' the .NET name, so the Invoke string is the only link from each overload to its own
            ' attributes.
            Dim results() As Object = Me.Invoke("GetAcct", New Object() {UserID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAcct(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous single-argument form; its pair is EndGetAcct, not EndGetAcct1.
            Return Me.BeginInvoke("GetAcct", New Object() {UserID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAcct(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the GetAcctResult text once the call completes.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://fats.galdetec.com.hk/ATrader/GetAcct_Apps", RequestElementName:="GetAcct_Apps", RequestNamespace:="http://fats.galdetec.com.hk/ATrader/", ResponseElementName:="GetAcct_AppsResponse", ResponseNamespace:="http://fats.galdetec.com.hk/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.WebMethodAttribute(MessageName:="GetAcct1")>  _
        Public Function GetAcct(ByVal POEMSID As String, ByVal Pwd As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetAcct_AppsResult")> String
            ' The key "GetAcct1" selects the GetAcct_Apps message and its GetAcct_AppsResult
            ' element. The element names come from POEMSID and Pwd; XML names are case-sensitive,
            ' so Pwd here differs from pwd in the other operations and must not be made consistent
            ' with them.
            Dim results() As Object = Me.Invoke("GetAcct1", New Object() {POEMSID, Pwd, nChannel})
            ' Index 0 is the GetAcct_AppsResult text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAcct1(ByVal POEMSID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same key and argument order as the three-argument GetAcct.
            Return Me.BeginInvoke("GetAcct1", New Object() {POEMSID, Pwd, nChannel}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAcct1(ByVal asyncResult As System.IAsyncResult) As String
            ' Pair only with BeginGetAcct1.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://fats.galdetec.com.hk/ATrader/GetAllBalance", RequestNamespace:="http://fats.galdetec.com.hk/ATrader/", ResponseNamespace:="http://fats.galdetec.com.hk/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllBalance(ByVal accode As String) As String
            ' The single-argument balance query; it sends only accode.
            Dim results() As Object = Me.Invoke("GetAllBalance", New Object() {accode})
            ' The returned text is passed to callers unparsed.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAllBalance(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous form of the one-argument GetAllBalance.
            Return Me.BeginInvoke("GetAllBalance", New Object() {accode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAllBalance(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Rethrows any failure from the request before the cast is reached.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.WebMethodAttribute(MessageName:="GetAllBalance1"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://fats.galdetec.com.hk/ATrader/GetAllBalance_Apps", RequestElementName:="GetAllBalance_Apps", RequestNamespace:="http://fats.galdetec.com.hk/ATrader/", ResponseElementName:="GetAllBalance_AppsResponse", ResponseNamespace:="http://fats.galdetec.com.hk/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllBalance(ByVal accode As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetAllBalance_AppsResult")> String
            ' accode comes first, then the credentials and nChannel. The key "GetAllBalance1" maps
            ' to the GetAllBalance_Apps wrapper.
            Dim results() As Object = Me.Invoke("GetAllBalance1", New Object() {accode, UserID, pwd, nChannel})
            ' Read from the GetAllBalance_AppsResult element, not GetAllBalanceResult.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAllBalance1(ByVal accode As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Carries the same four values, in the same order, as the overload above.
            Return Me.BeginInvoke("GetAllBalance1", New Object() {accode, UserID, pwd, nChannel}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAllBalance1(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Pair only with BeginGetAllBalance1.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://fats.galdetec.com.hk/ATrader/GetAllBalance_MultiCurr", RequestNamespace:="http://fats.galdetec.com.hk/ATrader/", ResponseNamespace:="http://fats.galdetec.com.hk/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllBalance_MultiCurr(ByVal accode As String) As String
            ' Same arguments as GetAllBalance, sent under a different SOAP action and wrapper
            ' element.
            Dim results() As Object = Me.Invoke("GetAllBalance_MultiCurr", New Object() {accode})
            ' Index 0 holds the GetAllBalance_MultiCurrResult text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAllBalance_MultiCurr(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the plain key, with no "1" suffix.
            Return Me.BeginInvoke("GetAllBalance_MultiCurr", New Object() {accode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAllBalance_MultiCurr(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the string result of the one-argument multi-currency query.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.WebMethodAttribute(MessageName:="GetAllBalance_MultiCurr1"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://fats.galdetec.com.hk/ATrader/GetAllBalance_MultiCurr_Apps", RequestElementName:="GetAllBalance_MultiCurr_Apps", RequestNamespace:="http://fats.galdetec.com.hk/ATrader/", ResponseElementName:="GetAllBalance_MultiCurr_AppsResponse", ResponseNamespace:="http://fats.galdetec.com.hk/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllBalance_MultiCurr(ByVal accode As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetAllBalance_MultiCurr_AppsResult")> String
            ' The key "GetAllBalance_MultiCurr1" matches the MessageName above and leads to the
            ' GetAllBalance_MultiCurr_Apps request element.
            Dim results() As Object = Me.Invoke("GetAllBalance_MultiCurr1", New Object() {accode, UserID, pwd, nChannel})
            ' Read from GetAllBalance_MultiCurr_AppsResult.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAllBalance_MultiCurr1(ByVal accode As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Must mirror the four-argument overload's array.
            Return Me.BeginInvoke("GetAllBalance_MultiCurr1", New Object() {accode, UserID, pwd, nChannel}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAllBalance_MultiCurr1(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Pair only with BeginGetAllBalance_MultiCurr1.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://fats.galdetec.com.hk/ATrader/SGetAllBalance", RequestNamespace:="http://fats.galdetec.com.hk/ATrader/", ResponseNamespace:="http://fats.galdetec.com.hk/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SGetAllBalance(ByVal accode As String, ByVal delta As Integer) As String
            ' delta is an Integer sent as the second element. Its value is passed through
            ' unchanged, with no local range check.
            Dim results() As Object = Me.Invoke("SGetAllBalance", New Object() {accode, delta})
            ' Index 0 holds the SGetAllBalanceResult text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSGetAllBalance(ByVal accode As String, ByVal delta As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends accode and delta in that order.
            Return Me.BeginInvoke("SGetAllBalance", New Object() {accode, delta}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSGetAllBalance(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Blocks until the reply arrives if called before the callback.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://fats.galdetec.com.hk/ATrader/SGetAllBalance_MultiCurr", RequestNamespace:="http://fats.galdetec.com.hk/ATrader/", ResponseNamespace:="http://fats.galdetec.com.hk/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SGetAllBalance_MultiCurr(ByVal accode As String, ByVal delta As Integer) As String
            ' Same two arguments as SGetAllBalance, under the multi-currency action.
            Dim results() As Object = Me.Invoke("SGetAllBalance_MultiCurr", New Object() {accode, delta})
            ' Returns the SGetAllBalance_MultiCurrResult text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSGetAllBalance_MultiCurr(ByVal accode As String, ByVal delta As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The plain key, not the "_Apps" overload.
            Return Me.BeginInvoke("SGetAllBalance_MultiCurr", New Object() {accode, delta}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSGetAllBalance_MultiCurr(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Pair only with BeginSGetAllBalance_MultiCurr.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.WebMethodAttribute(MessageName:="SGetAllBalance_MultiCurr1"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://fats.galdetec.com.hk/ATrader/SGetAllBalance_MultiCurr_Apps", RequestElementName:="SGetAllBalance_MultiCurr_Apps", RequestNamespace:="http://fats.galdetec.com.hk/ATrader/", ResponseElementName:="SGetAllBalance_MultiCurr_AppsResponse", ResponseNamespace:="http://fats.galdetec.com.hk/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SGetAllBalance_MultiCurr(ByVal accode As String, ByVal delta As Integer, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("SGetAllBalance_MultiCurr_AppsResult")> String
            ' The five values keep the base order, accode then delta, and append the credentials.
            ' Inserting a parameter in the middle would shift every later position.
            Dim results() As Object = Me.Invoke("SGetAllBalance_MultiCurr1", New Object() {accode, delta, UserID, pwd, nChannel})
            ' Read from SGetAllBalance_MultiCurr_AppsResult.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSGetAllBalance_MultiCurr1(ByVal accode As String, ByVal delta As Integer, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Must match the five-value array of the overload above.
            Return Me.BeginInvoke("SGetAllBalance_MultiCurr1", New Object() {accode, delta, UserID, pwd, nChannel}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSGetAllBalance_MultiCurr1(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Pair only with BeginSGetAllBalance_MultiCurr1.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://fats.galdetec.com.hk/ATrader/SGetAllBalance_Roll", RequestNamespace:="http://fats.galdetec.com.hk/ATrader/", ResponseNamespace:="http://fats.galdetec.com.hk/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SGetAllBalance_Roll(ByVal accode As String, ByVal delta As Integer, ByVal Ref As String) As String
            ' Ref is sent as the third element, after delta, as an element named Ref.
            Dim results() As Object = Me.Invoke("SGetAllBalance_Roll", New Object() {accode, delta, Ref})
            ' Returns the SGetAllBalance_RollResult text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSGetAllBalance_Roll(ByVal accode As String, ByVal delta As Integer, ByVal Ref As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same three values in the same order.
            Return Me.BeginInvoke("SGetAllBalance_Roll", New Object() {accode, delta, Ref}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSGetAllBalance_Roll(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Rethrows any SOAP fault raised by the Roll request.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://fats.galdetec.com.hk/ATrader/SGetAllBalance_Roll_MultiCurr", RequestNamespace:="http://fats.galdetec.com.hk/ATrader/", ResponseNamespace:="http://fats.galdetec.com.hk/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SGetAllBalance_Roll_MultiCurr(ByVal accode As String, ByVal delta As Integer, ByVal Ref As String) As String
            ' Same arguments as SGetAllBalance_Roll, under the multi-currency action.
            Dim results() As Object = Me.Invoke("SGetAllBalance_Roll_MultiCurr", New Object() {accode, delta, Ref})
            ' Index 0 holds SGetAllBalance_Roll_MultiCurrResult.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSGetAllBalance_Roll_MultiCurr(ByVal accode As String, ByVal delta As Integer, ByVal Ref As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Plain key, paired with EndSGetAllBalance_Roll_MultiCurr.
            Return Me.BeginInvoke("SGetAllBalance_Roll_MultiCurr", New Object() {accode, delta, Ref}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSGetAllBalance_Roll_MultiCurr(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the string once the asynchronous call ends.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://fats.galdetec.com.hk/ATrader/SGetAllBalance_Roll_MultiCurr_Apps", RequestElementName:="SGetAllBalance_Roll_MultiCurr_Apps", RequestNamespace:="http://fats.galdetec.com.hk/ATrader/", ResponseElementName:="SGetAllBalance_Roll_MultiCurr_AppsResponse", ResponseNamespace:="http://fats.galdetec.com.hk/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.WebMethodAttribute(MessageName:="SGetAllBalance_Roll_MultiCurr1")>  _
        Public Function SGetAllBalance_Roll_MultiCurr(ByVal accode As String, ByVal delta As Integer, ByVal Ref As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("SGetAllBalance_Roll_MultiCurr_AppsResult")> String
            ' Six values: accode, delta, Ref, UserID, pwd, nChannel. Here the WebMethodAttribute
            ' comes after the SOAP attribute; attribute order does not matter, but the MessageName
            ' must still equal this key.
            Dim results() As Object = Me.Invoke("SGetAllBalance_Roll_MultiCurr1", New Object() {accode, delta, Ref, UserID, pwd, nChannel})
            ' Read from SGetAllBalance_Roll_MultiCurr_AppsResult.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSGetAllBalance_Roll_MultiCurr1(ByVal accode As String, ByVal delta As Integer, ByVal Ref As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Must mirror the six-value array above.
            Return Me.BeginInvoke("SGetAllBalance_Roll_MultiCurr1", New Object() {accode, delta, Ref, UserID, pwd, nChannel}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSGetAllBalance_Roll_MultiCurr1(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Pair only with BeginSGetAllBalance_Roll_MultiCurr1.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://fats.galdetec.com.hk/ATrader/GetMaxDContract", RequestNamespace:="http://fats.galdetec.com.hk/ATrader/", ResponseNamespace:="http://fats.galdetec.com.hk/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMaxDContract(ByVal UserID As String) As Integer
            ' The server's reply is deserialized as an integer.
            Dim results() As Object = Me.Invoke("GetMaxDContract", New Object() {UserID})
            ' If results(0) were Nothing, the VB conversion would give 0, so zero also stands for
            ' a missing value.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMaxDContract(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends only UserID.
            Return Me.BeginInvoke("GetMaxDContract", New Object() {UserID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMaxDContract(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same Integer conversion as GetMaxDContract, including 0 for Nothing.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://fats.galdetec.com.hk/ATrader/ChangePwd", RequestNamespace:="http://fats.galdetec.com.hk/ATrader/", ResponseNamespace:="http://fats.galdetec.com.hk/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ChangePwd(ByVal UserID As String, ByVal Opwd As String, ByVal Npwd As String) As String
            ' The old password goes before the new one; swapping Opwd and Npwd would send each
            ' under the other's element name.
            Dim results() As Object = Me.Invoke("ChangePwd", New Object() {UserID, Opwd, Npwd})
            ' The outcome comes back as text, not as a Boolean or an exception.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginChangePwd(ByVal UserID As String, ByVal Opwd As String, ByVal Npwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same argument order as ChangePwd.
            Return Me.BeginInvoke("ChangePwd", New Object() {UserID, Opwd, Npwd}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndChangePwd(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Pair only with BeginChangePwd.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://fats.galdetec.com.hk/ATrader/GetContracts", RequestNamespace:="http://fats.galdetec.com.hk/ATrader/", ResponseNamespace:="http://fats.galdetec.com.hk/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetContracts() As String
            ' New Object(-1) {} is an array with upper bound -1, so it has zero elements; the
            ' GetContracts wrapper is sent with no children.
            Dim results() As Object = Me.Invoke("GetContracts", New Object(-1) {})
            ' Index 0 holds the GetContractsResult text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetContracts(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Also sends an empty argument array; only the callback and state differ from the
            ' blocking call.
            Return Me.BeginInvoke("GetContracts", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetContracts(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the contract text once the call completes.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://fats.galdetec.com.hk/ATrader/GetDefaultContracts", RequestNamespace:="http://fats.galdetec.com.hk/ATrader/", ResponseNamespace:="http://fats.galdetec.com.hk/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDefaultContracts() As String
            ' Takes no arguments, like GetContracts, but sends a different SOAP action.
            Dim results() As Object = Me.Invoke("GetDefaultContracts", New Object(-1) {})
            ' Index 0 holds the GetDefaultContractsResult text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetDefaultContracts(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Empty array again; the request body holds only the wrapper element.
            Return Me.BeginInvoke("GetDefaultContracts", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetDefaultContracts(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Pair only with BeginGetDefaultContracts.
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
