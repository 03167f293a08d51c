' Sends requests to a remote SOAP web service and returns each reply as a plain .NET value, using
' the document/literal wrapped message style that each operation's attribute declares. Every
' operation has three members: a blocking method that calls the inherited Invoke, a Begin method
' that starts the same request through BeginInvoke and returns at once, and an End method that
' collects the reply through EndInvoke. All of them share the inherited protocol state on the
' instance, such as Url, Timeout and credentials, so a setting changed there applies to every
' later call. An End method must receive the IAsyncResult from its own Begin call, and it blocks
' until that request finishes.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FutIntranetProduct

    Partial Public Class RMService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' The attribute sets the SOAP action and wraps the request in an element named after the
        ''' operation in the given namespace. Because the style is Wrapped, each argument becomes a
        ''' child element named after its Visual Basic parameter, so renaming a parameter changes
        ''' the message the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingservice.example/ATrader/GetAgreement_B2B", RequestNamespace:="http://tradingservice.example/ATrader/", ResponseNamespace:="http://tradingservice.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetAgreement_B2B(ByVal version As String) As String
            ' Invoke finds this method's serialization mapping by the name string, writes the
            ' array in the order of the parameter list, posts the request and blocks until the
            ' reply arrives. A SOAP fault or transport error surfaces here as an exception. The
            ' string must match the method's name exactly, or the lookup fails at run time.
            Dim results() As Object = Me.Invoke("GetAgreement_B2B", New Object() {version})
            ' Element 0 of the results array holds the operation's return value. If the reply
            ' carries no value for it, the element is Nothing, and CType passes that on as a
            ' Nothing string rather than an empty one.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Begin and End methods carry no SOAP attribute of their own. BeginInvoke reuses the
        ''' metadata of the synchronous method named by the string, so the request on the wire is
        ''' identical to GetAgreement_B2B's. The callback, if given, runs when the reply arrives,
        ''' and asyncState comes back through the returned IAsyncResult.
        ''' </summary>
        Public Function BeginGetAgreement_B2B(ByVal version As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAgreement_B2B", New Object() {version}, callback, asyncState)
        End Function

        ''' <summary>
        ''' EndInvoke waits for the request started by BeginGetAgreement_B2B and rethrows any fault
        ''' or transport error here, not in the Begin call. The argument must be the IAsyncResult
        ''' that call returned.
        ''' </summary>
        Public Function EndGetAgreement_B2B(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' The request element is named from the operation, so this method reaches a separate
        ''' server operation rather than an overload of GetAgreement_B2B. It differs by the extra
        ''' CompanyID element sent after version.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingservice.example/ATrader/GetAgreement_B2B_New", RequestNamespace:="http://tradingservice.example/ATrader/", ResponseNamespace:="http://tradingservice.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetAgreement_B2B_New(ByVal version As String, ByVal CompanyID As Integer) As String
            ' The array order (version, CompanyID) mirrors the parameter list. Swapping the two
            ' entries would put a String where the Integer mapping expects a number, and the call
            ' would fail during serialization.
            Dim results() As Object = Me.Invoke("GetAgreement_B2B_New", New Object() {version, CompanyID})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' This array must stay identical to the one in GetAgreement_B2B_New, because BeginInvoke
        ''' serializes it with that method's mapping.
        ''' </summary>
        Public Function BeginGetAgreement_B2B_New(ByVal version As String, ByVal CompanyID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAgreement_B2B_New", New Object() {version, CompanyID}, callback, asyncState)
        End Function

        Public Function EndGetAgreement_B2B_New(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' MsgNo comes before version both in the parameter list and in the Invoke array, so the
        ''' request element's children appear in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingservice.example/ATrader/GetMessage_B2B", RequestNamespace:="http://tradingservice.example/ATrader/", ResponseNamespace:="http://tradingservice.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetMessage_B2B(ByVal MsgNo As Integer, ByVal version As String) As String
            Dim results() As Object = Me.Invoke("GetMessage_B2B", New Object() {MsgNo, version})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' This uses the same name string and argument order as GetMessage_B2B. If either array
        ''' changes, the other must change with it.
        ''' </summary>
        Public Function BeginGetMessage_B2B(ByVal MsgNo As Integer, ByVal version As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMessage_B2B", New Object() {MsgNo, version}, callback, asyncState)
        End Function

        Public Function EndGetMessage_B2B(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' This repeats GetMessage_B2B with CompanyID appended as a third child element of a
        ''' separately named request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingservice.example/ATrader/GetMessage_B2B_New", RequestNamespace:="http://tradingservice.example/ATrader/", ResponseNamespace:="http://tradingservice.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetMessage_B2B_New(ByVal MsgNo As Integer, ByVal version As String, ByVal CompanyID As Integer) As String
            ' Positions are fixed by the parameter list. For example, GetMessage_B2B_New(5, "v",
            ' 12) sends 5 as MsgNo, "v" as version and 12 as CompanyID, which are the first,
            ' second and third children of the request element.
            Dim results() As Object = Me.Invoke("GetMessage_B2B_New", New Object() {MsgNo, version, CompanyID})
            Return CType(results(0), String)
        End Function

        Public Function BeginGetMessage_B2B_New(ByVal MsgNo As Integer, ByVal version As String, ByVal CompanyID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMessage_B2B_New", New Object() {MsgNo, version, CompanyID}, callback, asyncState)
        End Function

        Public Function EndGetMessage_B2B_New(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' The operation takes no arguments, so the wrapped request element is sent with no
        ''' children.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingservice.example/ATrader/GetExchRate", RequestNamespace:="http://tradingservice.example/ATrader/", ResponseNamespace:="http://tradingservice.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetExchRate() As String
            ' New Object(-1) {} is a zero-length array in Visual Basic, because the upper bound is
            ' -1. It matches the empty parameter list, which Invoke requires when it binds values
            ' by position.
            Dim results() As Object = Me.Invoke("GetExchRate", New Object(-1) {})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' This passes the same empty array as the synchronous call, so both paths send the same
        ''' empty request element.
        ''' </summary>
        Public Function BeginGetExchRate(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetExchRate", New Object(-1) {}, callback, asyncState)
        End Function

        Public Function EndGetExchRate(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Year and Month travel as two separate Integer elements. Nothing here checks Month
        ''' against 1 to 12 or validates any other argument, so every value reaches the server as
        ''' given.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingservice.example/ATrader/GetOptionChainList_Apps", RequestNamespace:="http://tradingservice.example/ATrader/", ResponseNamespace:="http://tradingservice.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetOptionChainList_Apps(ByVal UserID As String, ByVal pwd As String, ByVal CommodityCode As String, ByVal Year As Integer, ByVal Month As Integer, ByVal channel As Integer) As String
            ' There are six values in parameter order. Adding a parameter means inserting its
            ' value at the same position here and in BeginGetOptionChainList_Apps.
            Dim results() As Object = Me.Invoke("GetOptionChainList_Apps", New Object() {UserID, pwd, CommodityCode, Year, Month, channel})
            Return CType(results(0), String)
        End Function

        Public Function BeginGetOptionChainList_Apps(ByVal UserID As String, ByVal pwd As String, ByVal CommodityCode As String, ByVal Year As Integer, ByVal Month As Integer, ByVal channel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetOptionChainList_Apps", New Object() {UserID, pwd, CommodityCode, Year, Month, channel}, callback, asyncState)
        End Function

        Public Function EndGetOptionChainList_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' This is the two-argument GetPMPIP. Its Visual Basic name is shared with the
        ''' five-argument overload below, and it keeps the default message name GetPMPIP, which its
        ''' Invoke string relies on.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingservice.example/ATrader/GetPMPIP", RequestNamespace:="http://tradingservice.example/ATrader/", ResponseNamespace:="http://tradingservice.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetPMPIP(ByVal Source As String, ByVal Location As String) As String
            Dim results() As Object = Me.Invoke("GetPMPIP", New Object() {Source, Location})
            Return CType(results(0), String)
        End Function

        Public Function BeginGetPMPIP(ByVal Source As String, ByVal Location As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPMPIP", New Object() {Source, Location}, callback, asyncState)
        End Function

        Public Function EndGetPMPIP(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' MessageName GetPMPIP1 gives this overload its own name inside the proxy, so Invoke and
        ''' BeginInvoke can tell it apart from the two-argument GetPMPIP. RequestElementName and
        ''' ResponseElementName still put GetPMPIP_Apps and GetPMPIP_AppsResponse on the wire. The
        ''' XmlElement attribute on the return value reads the result from the GetPMPIP_AppsResult
        ''' element.
        ''' </summary>
        <System.Web.Services.WebMethodAttribute(MessageName:="GetPMPIP1"), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingservice.example/ATrader/GetPMPIP_Apps", RequestElementName:="GetPMPIP_Apps", RequestNamespace:="http://tradingservice.example/ATrader/", ResponseElementName:="GetPMPIP_AppsResponse", ResponseNamespace:="http://tradingservice.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetPMPIP(ByVal Source As String, ByVal Location As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetPMPIP_AppsResult")> String
            ' The string is GetPMPIP1, not GetPMPIP. Passing GetPMPIP would select the
            ' two-argument mapping, and this five-element array would not fit it.
            Dim results() As Object = Me.Invoke("GetPMPIP1", New Object() {Source, Location, UserID, pwd, nChannel})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' The asynchronous pair carries the suffix 1 and passes GetPMPIP1, so it uses the same
        ''' mapping and wire element names as the five-argument synchronous overload.
        ''' </summary>
        Public Function BeginGetPMPIP1(ByVal Source As String, ByVal Location As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPMPIP1", New Object() {Source, Location, UserID, pwd, nChannel}, callback, asyncState)
        End Function

        ''' <summary>
        ''' The End method for the five-argument overload returns the value read from the
        ''' GetPMPIP_AppsResult element.
        ''' </summary>
        Public Function EndGetPMPIP1(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Userid is sent as text and Usertype as an Integer element, in that order. The reply is
        ''' returned as one string, which this class does not parse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingservice.example/ATrader/GetMarginCallReport", RequestNamespace:="http://tradingservice.example/ATrader/", ResponseNamespace:="http://tradingservice.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetMarginCallReport(ByVal Userid As String, ByVal Usertype As Integer) As String
            Dim results() As Object = Me.Invoke("GetMarginCallReport", New Object() {Userid, Usertype})
            Return CType(results(0), String)
        End Function

        Public Function BeginGetMarginCallReport(ByVal Userid As String, ByVal Usertype As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMarginCallReport", New Object() {Userid, Usertype}, callback, asyncState)
        End Function

        Public Function EndGetMarginCallReport(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' This takes no arguments, like GetExchRate, and returns the server's answer as a string
        ''' without interpreting it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingservice.example/ATrader/AllowTPlus1Session", RequestNamespace:="http://tradingservice.example/ATrader/", ResponseNamespace:="http://tradingservice.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function AllowTPlus1Session() As String
            Dim results() As Object = Me.Invoke("AllowTPlus1Session", New Object(-1) {})
            Return CType(results(0), String)
        End Function

        Public Function BeginAllowTPlus1Session(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AllowTPlus1Session", New Object(-1) {}, callback, asyncState)
        End Function

        Public Function EndAllowTPlus1Session(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Unlike the string operations, this one returns Boolean. RecTime is sent as an XML
        ''' dateTime, so the Kind of the Date value decides whether a time-zone offset is written
        ''' with it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingservice.example/ATrader/SMSNotify_NonCompany", RequestNamespace:="http://tradingservice.example/ATrader/", ResponseNamespace:="http://tradingservice.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SMSNotify_NonCompany(ByVal OrderRef As String, ByVal OrderSide As String, ByVal Contract As String, ByVal donePrice As Double, ByVal doneQty As Long, ByVal ACCode As String, ByVal Mobile As String, ByVal Method As String, ByVal RecTime As Date) As Boolean
            Dim results() As Object = Me.Invoke("SMSNotify_NonCompany", New Object() {OrderRef, OrderSide, Contract, donePrice, doneQty, ACCode, Mobile, Method, RecTime})
            ' If results(0) is Nothing, CType yields False. A reply without a value therefore
            ' looks the same to the caller as a reported False.
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' There are nine values in parameter order, with donePrice as Double and doneQty as Long.
        ''' Their types must keep matching the synchronous signature, because its mapping serializes
        ''' them.
        ''' </summary>
        Public Function BeginSMSNotify_NonCompany(ByVal OrderRef As String, ByVal OrderSide As String, ByVal Contract As String, ByVal donePrice As Double, ByVal doneQty As Long, ByVal ACCode As String, ByVal Mobile As String, ByVal Method As String, ByVal RecTime As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SMSNotify_NonCompany", New Object() {OrderRef, OrderSide, Contract, donePrice, doneQty, ACCode, Mobile, Method, RecTime}, callback, asyncState)
        End Function

        ''' <summary>
        ''' This returns False under the same Nothing-to-False conversion as the synchronous method.
        ''' </summary>
        Public Function EndSMSNotify_NonCompany(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' This is a parameterless query whose string result is passed through unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingservice.example/ATrader/CheckTPlus1", RequestNamespace:="http://tradingservice.example/ATrader/", ResponseNamespace:="http://tradingservice.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function CheckTPlus1() As String
            Dim results() As Object = Me.Invoke("CheckTPlus1", New Object(-1) {})
            Return CType(results(0), String)
        End Function

        Public Function BeginCheckTPlus1(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckTPlus1", New Object(-1) {}, callback, asyncState)
        End Function

        Public Function EndCheckTPlus1(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' This is another parameterless operation. It sends an empty request element and returns
        ''' the result element as a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingservice.example/ATrader/SUV_GetAllLogin_AHFT", RequestNamespace:="http://tradingservice.example/ATrader/", ResponseNamespace:="http://tradingservice.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SUV_GetAllLogin_AHFT() As String
            Dim results() As Object = Me.Invoke("SUV_GetAllLogin_AHFT", New Object(-1) {})
            Return CType(results(0), String)
        End Function

        Public Function BeginSUV_GetAllLogin_AHFT(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SUV_GetAllLogin_AHFT", New Object(-1) {}, callback, asyncState)
        End Function

        Public Function EndSUV_GetAllLogin_AHFT(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' This takes no arguments and returns the server's text as is.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingservice.example/ATrader/GetFATSLocationInfo", RequestNamespace:="http://tradingservice.example/ATrader/", ResponseNamespace:="http://tradingservice.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetFATSLocationInfo() As String
            Dim results() As Object = Me.Invoke("GetFATSLocationInfo", New Object(-1) {})
            Return CType(results(0), String)
        End Function

        Public Function BeginGetFATSLocationInfo(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFATSLocationInfo", New Object(-1) {}, callback, asyncState)
        End Function

        Public Function EndGetFATSLocationInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' This is a separate parameterless operation from GetFATSLocationInfo, reached through its
        ''' own SOAP action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingservice.example/ATrader/GetFATSLocationInfo_PMP", RequestNamespace:="http://tradingservice.example/ATrader/", ResponseNamespace:="http://tradingservice.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetFATSLocationInfo_PMP() As String
            Dim results() As Object = Me.Invoke("GetFATSLocationInfo_PMP", New Object(-1) {})
            Return CType(results(0), String)
        End Function

        Public Function BeginGetFATSLocationInfo_PMP(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFATSLocationInfo_PMP", New Object(-1) {}, callback, asyncState)
        End Function

        Public Function EndGetFATSLocationInfo_PMP(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' period is sent as a Double element, and nChannel as an Integer after pwd and
        ''' ContractCode, following the parameter order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingservice.example/ATrader/getFuturePrices_App", RequestNamespace:="http://tradingservice.example/ATrader/", ResponseNamespace:="http://tradingservice.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function getFuturePrices_App(ByVal GaldetecID As String, ByVal pwd As String, ByVal ContractCode As String, ByVal period As Double, ByVal nChannel As Integer) As String
            Dim results() As Object = Me.Invoke("getFuturePrices_App", New Object() {GaldetecID, pwd, ContractCode, period, nChannel})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' The Begin name keeps the lower-case g of the operation (BegingetFuturePrices_App), and
        ''' the string passed must match getFuturePrices_App exactly.
        ''' </summary>
        Public Function BegingetFuturePrices_App(ByVal GaldetecID As String, ByVal pwd As String, ByVal ContractCode As String, ByVal period As Double, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getFuturePrices_App", New Object() {GaldetecID, pwd, ContractCode, period, nChannel}, callback, asyncState)
        End Function

        Public Function EndgetFuturePrices_App(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' The return type is Object, so the result element is not bound to a fixed .NET type. The
        ''' caller gets whatever the deserializer produced for it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingservice.example/ATrader/InsertLoginHist", RequestNamespace:="http://tradingservice.example/ATrader/", ResponseNamespace:="http://tradingservice.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function InsertLoginHist(ByVal Userid As String, ByVal nChannel As Integer) As Object
            Dim results() As Object = Me.Invoke("InsertLoginHist", New Object() {Userid, nChannel})
            ' No CType is applied here. The value may be Nothing or any deserialized object, so
            ' callers must check its type before using it.
            Return results(0)
        End Function

        Public Function BeginInsertLoginHist(ByVal Userid As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InsertLoginHist", New Object() {Userid, nChannel}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Like the synchronous method, this returns results(0) uncast.
        ''' </summary>
        Public Function EndInsertLoginHist(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function

        ''' <summary>
        ''' The Visual Basic name has no _Apps suffix, but the SOAP action, RequestElementName and
        ''' ResponseElementName all use the _Apps names. Invoke needs the Visual Basic name, while
        ''' the server sees only the _Apps elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingservice.example/ATrader/InputStopOrder_MultiCurr_AHFT_Apps", RequestElementName:="InputStopOrder_MultiCurr_AHFT_Apps", RequestNamespace:="http://tradingservice.example/ATrader/", ResponseElementName:="InputStopOrder_MultiCurr_AHFT_AppsResponse", ResponseNamespace:="http://tradingservice.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function InputStopOrder_MultiCurr_AHFT(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal AHFT As Integer, ByVal markup As Double, ByVal UserID As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("InputStopOrder_MultiCurr_AHFT_AppsResult")> Long
            ' This passes twenty values positionally in exactly the parameter order. Inserting or
            ' moving a parameter means changing this array and the Begin array at the same index,
            ' or values land in the wrong elements.
            Dim results() As Object = Me.Invoke("InputStopOrder_MultiCurr_AHFT", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, AHFT, markup, UserID, nChannel})
            ' The result is read from the InputStopOrder_MultiCurr_AHFT_AppsResult element. If it
            ' is Nothing, CType returns 0.
            Return CType(results(0), Long)
        End Function

        ''' <summary>
        ''' This array must stay identical in order and length to the synchronous one, because
        ''' BeginInvoke serializes it with that method's mapping.
        ''' </summary>
        Public Function BeginInputStopOrder_MultiCurr_AHFT(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal ordertype As Integer, ByVal uniquekey As String, ByVal inputsource As String, ByVal AHFT As Integer, ByVal markup As Double, ByVal UserID As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InputStopOrder_MultiCurr_AHFT", New Object() {accode, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, ordertype, uniquekey, inputsource, AHFT, markup, UserID, nChannel}, callback, asyncState)
        End Function

        ''' <summary>
        ''' This returns the Long result under the same conversion as the synchronous call, where
        ''' Nothing becomes 0.
        ''' </summary>
        Public Function EndInputStopOrder_MultiCurr_AHFT(ByVal asyncResult As System.IAsyncResult) As Long
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), Long)
        End Function

        ''' <summary>
        ''' As with the stop-order input, the Visual Basic name drops _Apps while the wire element
        ''' and result names keep it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingservice.example/ATrader/RecoverStopOrders_AHFT_Apps", RequestElementName:="RecoverStopOrders_AHFT_Apps", RequestNamespace:="http://tradingservice.example/ATrader/", ResponseElementName:="RecoverStopOrders_AHFT_AppsResponse", ResponseNamespace:="http://tradingservice.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function RecoverStopOrders_AHFT(ByVal Accode As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("RecoverStopOrders_AHFT_AppsResult")> String
            ' There are four values in order (Accode, UserID, pwd, nChannel). The string result is
            ' read from the RecoverStopOrders_AHFT_AppsResult element.
            Dim results() As Object = Me.Invoke("RecoverStopOrders_AHFT", New Object() {Accode, UserID, pwd, nChannel})
            Return CType(results(0), String)
        End Function

        Public Function BeginRecoverStopOrders_AHFT(ByVal Accode As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RecoverStopOrders_AHFT", New Object() {Accode, UserID, pwd, nChannel}, callback, asyncState)
        End Function

        Public Function EndRecoverStopOrders_AHFT(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' The Visual Basic method WithdrawMonitorStopOrder maps to the
        ''' WithdrawMonitorStopOrder_AHFT_Apps element and action. OrderNo is a Long and is sent as
        ''' the first child.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tradingservice.example/ATrader/WithdrawMonitorStopOrder_AHFT_Apps", RequestElementName:="WithdrawMonitorStopOrder_AHFT_Apps", RequestNamespace:="http://tradingservice.example/ATrader/", ResponseElementName:="WithdrawMonitorStopOrder_AHFT_AppsResponse", ResponseNamespace:="http://tradingservice.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function WithdrawMonitorStopOrder(ByVal OrderNo As Long, ByVal Acct As String, ByVal Contract As String, ByVal WithdrawBy As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("WithdrawMonitorStopOrder_AHFT_AppsResult")> String
            ' The name string is the Visual Basic method name, not the _AHFT_Apps wire name. Using
            ' the wire name would fail the mapping lookup.
            Dim results() As Object = Me.Invoke("WithdrawMonitorStopOrder", New Object() {OrderNo, Acct, Contract, WithdrawBy, UserID, pwd, nChannel})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' This starts the same withdraw request without blocking. The seven-value array mirrors
        ''' the synchronous call.
        ''' </summary>
        Public Function BeginWithdrawMonitorStopOrder(ByVal OrderNo As Long, ByVal Acct As String, ByVal Contract As String, ByVal WithdrawBy As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("WithdrawMonitorStopOrder", New Object() {OrderNo, Acct, Contract, WithdrawBy, UserID, pwd, nChannel}, callback, asyncState)
        End Function

        ''' <summary>
        ''' This blocks until the withdraw reply arrives, rethrows any fault, and returns the
        ''' GetType-free string read from the result element.
        ''' </summary>
        Public Function EndWithdrawMonitorStopOrder(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

    End Class

End Namespace
