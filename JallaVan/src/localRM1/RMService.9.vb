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
        
        ''' <summary>
        ''' EndInvoke blocks until the call started by the matching Begin method finishes. Any SOAP
        ''' fault or transport error raised during that call is thrown here, not from the Begin
        ''' method.
        ''' </summary>
        Public Function EndUpdateClientWatchlistName(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke returns the array that the response deserializer built for this operation.
            ' Index 0 is the return value, and any ByRef or out parameters would follow it. This
            ' signature declares none, so the array carries only the result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Under Option Strict Off this CType is a run-time conversion from Object. An empty
            ' result element gives an empty string, while a missing one gives Nothing, so callers
            ' should handle both before using string members.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The action URI goes out in the SOAPAction header and must match the service's operation
        ''' exactly. With Literal/Wrapped, the request element is named after the method and each
        ''' child element after a VB parameter. Renaming a parameter therefore changes the XML the
        ''' service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/ATrader/GetExchList", RequestNamespace:="http://service.example/ATrader/", ResponseNamespace:="http://service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetExchList(ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer) As String
            ' Invoke serializes the array by position against the method's declared parameters.
            ' The array must list every parameter in signature order. Invoke blocks the calling
            ' thread until the response arrives, so a call from the Windows Forms UI thread
            ' freezes the form for that time.
            Dim results() As Object = Me.Invoke("GetExchList", New Object() {UserID, Pwd, nChannel})
            ' With no ByRef parameters the results array has one element, so results(0) is the
            ' whole answer. Invoke throws a SoapException when the service returns a fault and a
            ' WebException on transport failure, so this Return runs only after a successful
            ' response.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin builds the same three-element array, in the same order, as GetExchList. A change
        ''' to one argument list has to be made in both. It returns once the request is started, and
        ''' the result and any error appear only when EndGetExchList is called.
        ''' </summary>
        Public Function BeginGetExchList(ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback runs on a worker thread, not the UI thread. Any form update from it has
            ' to be marshalled back with Control.Invoke or BeginInvoke. asyncState is handed back
            ' unchanged through IAsyncResult.AsyncState.
            Return Me.BeginInvoke("GetExchList", New Object() {UserID, Pwd, nChannel}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Call this once for each handle from BeginGetExchList. If the call has not finished,
        ''' EndInvoke waits for it, so calling it straight after Begin blocks just as the
        ''' synchronous method does.
        ''' </summary>
        Public Function EndGetExchList(ByVal asyncResult As System.IAsyncResult) As String
            ' results(0) holds the operation's return value. With Option Strict Off, CType
            ' converts it at run time, and a missing result element comes back as Nothing.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' GetCommodityList sends GetExchList's three arguments unchanged at indexes 0 to 2 and
        ''' adds strExch at index 3. The SOAPAction header and the wrapper element differ between
        ''' the two operations even though their leading arguments match.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/ATrader/GetCommodityList", RequestNamespace:="http://service.example/ATrader/", ResponseNamespace:="http://service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCommodityList(ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal strExch As String) As String
            ' The list comes back as one string. This proxy does no parsing, so callers must
            ' handle the format and the case of Nothing.
            Dim results() As Object = Me.Invoke("GetCommodityList", New Object() {UserID, Pwd, nChannel, strExch})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' callback and asyncState are kept out of the argument array. Only the four service
        ''' arguments are serialized, in the order UserID, Pwd, nChannel, strExch.
        ''' </summary>
        Public Function BeginGetCommodityList(ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal strExch As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCommodityList", New Object() {UserID, Pwd, nChannel, strExch}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Once the call tied to asyncResult completes, this returns the same string the
        ''' synchronous GetCommodityList would give for the same arguments.
        ''' </summary>
        Public Function EndGetCommodityList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' GetContractTypeList extends GetCommodityList's arguments by one, with strCommodityCode
        ''' at index 4 after strExch at index 3, for five elements in all. The proxy does not check
        ''' that the strings agree with any earlier result; it sends what it receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/ATrader/GetContractTypeList", RequestNamespace:="http://service.example/ATrader/", ResponseNamespace:="http://service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetContractTypeList(ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal strExch As String, ByVal strCommodityCode As String) As String
            Dim results() As Object = Me.Invoke("GetContractTypeList", New Object() {UserID, Pwd, nChannel, strExch, strCommodityCode})
            ' Each synchronous call is one HTTP round trip limited by the proxy's Timeout
            ' property. When that expires, Invoke throws instead of reaching this Return.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' This uses the same five-element array as the synchronous method, so keep the two in step
        ''' when arguments change.
        ''' </summary>
        Public Function BeginGetContractTypeList(ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal strExch As String, ByVal strCommodityCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetContractTypeList", New Object() {UserID, Pwd, nChannel, strExch, strCommodityCode}, callback, asyncState)
        End Function
        
        Public Function EndGetContractTypeList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' GetExpiryDateList adds strContractType at index 5, giving six elements: UserID, Pwd and
        ''' nChannel, then strExch, strCommodityCode and strContractType in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/ATrader/GetExpiryDateList", RequestNamespace:="http://service.example/ATrader/", ResponseNamespace:="http://service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetExpiryDateList(ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal strExch As String, ByVal strCommodityCode As String, ByVal strContractType As String) As String
            Dim results() As Object = Me.Invoke("GetExpiryDateList", New Object() {UserID, Pwd, nChannel, strExch, strCommodityCode, strContractType})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The Begin array matches the six positions of GetExpiryDateList exactly. callback and
        ''' asyncState are appended to the BeginInvoke call, not to the array.
        ''' </summary>
        Public Function BeginGetExpiryDateList(ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal strExch As String, ByVal strCommodityCode As String, ByVal strContractType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetExpiryDateList", New Object() {UserID, Pwd, nChannel, strExch, strCommodityCode, strContractType}, callback, asyncState)
        End Function
        
        Public Function EndGetExpiryDateList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' GetStrikePriceList carries ten elements. Indexes 0 to 5 repeat GetExpiryDateList's
        ''' arguments, 6 and 7 are nYear and nMonth, 8 is dStrikePrice and 9 is nStrikePriceMode.
        ''' The Integer and Double values are value types, so they are always written into the
        ''' request, even when zero.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/ATrader/GetStrikePriceList", RequestNamespace:="http://service.example/ATrader/", ResponseNamespace:="http://service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStrikePriceList(ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal strExch As String, ByVal strCommodityCode As String, ByVal strContractType As String, ByVal nYear As Integer, ByVal nMonth As Integer, ByVal dStrikePrice As Double, ByVal nStrikePriceMode As Integer) As String
            ' dStrikePrice is sent as a double. Callers comparing returned strike prices against
            ' it should not rely on exact decimal equality.
            Dim results() As Object = Me.Invoke("GetStrikePriceList", New Object() {UserID, Pwd, nChannel, strExch, strCommodityCode, strContractType, nYear, nMonth, dStrikePrice, nStrikePriceMode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin serializes the same ten values. XmlSerializer writes dStrikePrice in
        ''' invariant-culture form, so 1234.5 goes out as 1234.5 even on a machine whose decimal
        ''' separator is a comma.
        ''' </summary>
        Public Function BeginGetStrikePriceList(ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal strExch As String, ByVal strCommodityCode As String, ByVal strContractType As String, ByVal nYear As Integer, ByVal nMonth As Integer, ByVal dStrikePrice As Double, ByVal nStrikePriceMode As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStrikePriceList", New Object() {UserID, Pwd, nChannel, strExch, strCommodityCode, strContractType, nYear, nMonth, dStrikePrice, nStrikePriceMode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' results(0) here is the same unparsed list string the synchronous GetStrikePriceList
        ''' returns.
        ''' </summary>
        Public Function EndGetStrikePriceList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' GetContractCode takes GetStrikePriceList's first nine arguments, stopping at
        ''' dStrikePrice, with no nStrikePriceMode. An array copied from GetStrikePriceList must
        ''' drop its last element to fit this signature's nine positions.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/ATrader/GetContractCode", RequestNamespace:="http://service.example/ATrader/", ResponseNamespace:="http://service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetContractCode(ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal strExch As String, ByVal strCommodityCode As String, ByVal strContractType As String, ByVal nYear As Integer, ByVal nMonth As Integer, ByVal dStrikePrice As Double) As String
            Dim results() As Object = Me.Invoke("GetContractCode", New Object() {UserID, Pwd, nChannel, strExch, strCommodityCode, strContractType, nYear, nMonth, dStrikePrice})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' This has nine service values, then callback and asyncState. The order must match
        ''' GetContractCode so that both paths send identical requests.
        ''' </summary>
        Public Function BeginGetContractCode(ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal strExch As String, ByVal strCommodityCode As String, ByVal strContractType As String, ByVal nYear As Integer, ByVal nMonth As Integer, ByVal dStrikePrice As Double, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetContractCode", New Object() {UserID, Pwd, nChannel, strExch, strCommodityCode, strContractType, nYear, nMonth, dStrikePrice}, callback, asyncState)
        End Function
        
        Public Function EndGetContractCode(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' GetContractDetailFromContractCode needs only the three leading arguments plus
        ''' strContractCode at index 3. The proxy sends the code string as given and does not
        ''' compare it with anything GetContractCode returned.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/ATrader/GetContractDetailFromContractCode", RequestNamespace:="http://service.example/ATrader/", ResponseNamespace:="http://service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetContractDetailFromContractCode(ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal strContractCode As String) As String
            Dim results() As Object = Me.Invoke("GetContractDetailFromContractCode", New Object() {UserID, Pwd, nChannel, strContractCode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin sends the same four elements as the synchronous method, in the same order.
        ''' </summary>
        Public Function BeginGetContractDetailFromContractCode(ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal strContractCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetContractDetailFromContractCode", New Object() {UserID, Pwd, nChannel, strContractCode}, callback, asyncState)
        End Function
        
        Public Function EndGetContractDetailFromContractCode(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A fault from the service surfaces here as a SoapException thrown by EndInvoke, not
            ' as a returned string. Its Message carries the fault text.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' GetUrl sends a single strID element, so the request carries no UserID, Pwd or nChannel.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/ATrader/GetUrl", RequestNamespace:="http://service.example/ATrader/", ResponseNamespace:="http://service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUrl(ByVal strID As String) As String
            Dim results() As Object = Me.Invoke("GetUrl", New Object() {strID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetUrl(ByVal strID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetUrl", New Object() {strID}, callback, asyncState)
        End Function
        
        Public Function EndGetUrl(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The string is returned as received. It is not checked to be a well-formed URI before
            ' the caller uses it.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The response element is read as xs:boolean, which accepts true, false, 1 and 0, so a
        ''' reply of 1 comes back as True. Like CheckContractIsCalendarSpread, the request carries
        ''' only the contract string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/ATrader/CheckContractIsTradableOnMobile", RequestNamespace:="http://service.example/ATrader/", ResponseNamespace:="http://service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckContractIsTradableOnMobile(ByVal contract As String) As Boolean
            Dim results() As Object = Me.Invoke("CheckContractIsTradableOnMobile", New Object() {contract})
            ' CType(Nothing, Boolean) yields False, so an empty result element is
            ' indistinguishable from a "not tradable" answer.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' A single-element array, matching the one contract parameter of the synchronous method.
        ''' </summary>
        Public Function BeginCheckContractIsTradableOnMobile(ByVal contract As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckContractIsTradableOnMobile", New Object() {contract}, callback, asyncState)
        End Function
        
        Public Function EndCheckContractIsTradableOnMobile(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' The same Nothing-to-False conversion applies on the async path.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' CheckContractIsCalendarSpread has the same one-string shape as
        ''' CheckContractIsTradableOnMobile and differs only in its action URI and wrapper element.
        ''' Copying one to make the other means changing both the attribute and the name string
        ''' given to Invoke.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/ATrader/CheckContractIsCalendarSpread", RequestNamespace:="http://service.example/ATrader/", ResponseNamespace:="http://service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckContractIsCalendarSpread(ByVal contract As String) As Boolean
            Dim results() As Object = Me.Invoke("CheckContractIsCalendarSpread", New Object() {contract})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginCheckContractIsCalendarSpread(ByVal contract As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckContractIsCalendarSpread", New Object() {contract}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pass only a handle from BeginCheckContractIsCalendarSpread, and call this once per
        ''' handle.
        ''' </summary>
        Public Function EndCheckContractIsCalendarSpread(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' RecoverOrders_FATS sends only UserID. Unlike the lookup methods, no Pwd or nChannel
        ''' element is included in the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/ATrader/RecoverOrders_FATS", RequestNamespace:="http://service.example/ATrader/", ResponseNamespace:="http://service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecoverOrders_FATS(ByVal UserID As String) As String
            Dim results() As Object = Me.Invoke("RecoverOrders_FATS", New Object() {UserID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginRecoverOrders_FATS(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RecoverOrders_FATS", New Object() {UserID}, callback, asyncState)
        End Function
        
        Public Function EndRecoverOrders_FATS(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' RecoverOrders_FATS_AHFT has the identical one-string signature. If the name passed to
        ''' Invoke were swapped with RecoverOrders_FATS's, both would still serialize without error
        ''' and the request would reach the other operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/ATrader/RecoverOrders_FATS_AHFT", RequestNamespace:="http://service.example/ATrader/", ResponseNamespace:="http://service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecoverOrders_FATS_AHFT(ByVal UserID As String) As String
            Dim results() As Object = Me.Invoke("RecoverOrders_FATS_AHFT", New Object() {UserID})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The name string here must stay "RecoverOrders_FATS_AHFT", so the async path targets the
        ''' same operation as the synchronous one.
        ''' </summary>
        Public Function BeginRecoverOrders_FATS_AHFT(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RecoverOrders_FATS_AHFT", New Object() {UserID}, callback, asyncState)
        End Function
        
        Public Function EndRecoverOrders_FATS_AHFT(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' GetAgreement_B2B sends one string, version, and no UserID or Pwd.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/ATrader/GetAgreement_B2B", RequestNamespace:="http://service.example/ATrader/", ResponseNamespace:="http://service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAgreement_B2B(ByVal version As String) As String
            Dim results() As Object = Me.Invoke("GetAgreement_B2B", New Object() {version})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAgreement_B2B(ByVal version As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAgreement_B2B", New Object() {version}, callback, asyncState)
        End Function
        
        Public Function EndGetAgreement_B2B(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' GetAgreement_B2B_New keeps version at index 0 and appends CompanyID at index 1. Because
        ''' CompanyID is an Integer, it is always serialized, so passing 0 sends an element with
        ''' value 0 instead of leaving it out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/ATrader/GetAgreement_B2B_New", RequestNamespace:="http://service.example/ATrader/", ResponseNamespace:="http://service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAgreement_B2B_New(ByVal version As String, ByVal CompanyID As Integer) As String
            Dim results() As Object = Me.Invoke("GetAgreement_B2B_New", New Object() {version, CompanyID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAgreement_B2B_New(ByVal version As String, ByVal CompanyID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAgreement_B2B_New", New Object() {version, CompanyID}, callback, asyncState)
        End Function
        
        Public Function EndGetAgreement_B2B_New(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' GetMessage_B2B puts MsgNo first and version second, the reverse of the Agreement methods
        ''' where version leads. The array order must follow this signature, not the Agreement
        ''' pattern.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/ATrader/GetMessage_B2B", RequestNamespace:="http://service.example/ATrader/", ResponseNamespace:="http://service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMessage_B2B(ByVal MsgNo As Integer, ByVal version As String) As String
            Dim results() As Object = Me.Invoke("GetMessage_B2B", New Object() {MsgNo, version})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetMessage_B2B(ByVal MsgNo As Integer, ByVal version As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMessage_B2B", New Object() {MsgNo, version}, callback, asyncState)
        End Function
        
        Public Function EndGetMessage_B2B(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' GetMessage_B2B_New keeps MsgNo and version at indexes 0 and 1 and appends CompanyID at
        ''' index 2. It extends GetMessage_B2B the same way GetAgreement_B2B_New extends
        ''' GetAgreement_B2B.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/ATrader/GetMessage_B2B_New", RequestNamespace:="http://service.example/ATrader/", ResponseNamespace:="http://service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMessage_B2B_New(ByVal MsgNo As Integer, ByVal version As String, ByVal CompanyID As Integer) As String
            Dim results() As Object = Me.Invoke("GetMessage_B2B_New", New Object() {MsgNo, version, CompanyID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetMessage_B2B_New(ByVal MsgNo As Integer, ByVal version As String, ByVal CompanyID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMessage_B2B_New", New Object() {MsgNo, version, CompanyID}, callback, asyncState)
        End Function
        
        Public Function EndGetMessage_B2B_New(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' GetExchRate's request is just the SOAPAction header and an empty wrapper element. The
        ''' returned string is passed through as received, so any format handling falls to the
        ''' caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/ATrader/GetExchRate", RequestNamespace:="http://service.example/ATrader/", ResponseNamespace:="http://service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetExchRate() As String
            ' New Object(-1) {} is a zero-length array, since -1 is the upper bound. The request
            ' element is sent with no children, because the operation takes no arguments.
            Dim results() As Object = Me.Invoke("GetExchRate", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetExchRate(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The async call also needs the empty array. Passing Nothing instead of a zero-length
            ' array does not describe "no arguments".
            Return Me.BeginInvoke("GetExchRate", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Even though the request had no arguments, results still holds one element, the return
        ''' value.
        ''' </summary>
        Public Function EndGetExchRate(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Parameter names here are pwd, Year, Month and channel, not the Pwd and nChannel used
        ''' elsewhere. XML element names are case-sensitive, so these must stay as written to match
        ''' this operation's request element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/ATrader/GetOptionChainList_Apps", RequestNamespace:="http://service.example/ATrader/", ResponseNamespace:="http://service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOptionChainList_Apps(ByVal UserID As String, ByVal pwd As String, ByVal CommodityCode As String, ByVal Year As Integer, ByVal Month As Integer, ByVal channel As Integer) As String
            ' Channel is the last element here, not the third as in the other lookups. Keep this
            ' order aligned with the signature.
            Dim results() As Object = Me.Invoke("GetOptionChainList_Apps", New Object() {UserID, pwd, CommodityCode, Year, Month, channel})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin repeats the synchronous array exactly, with channel last. A reordering made in one
        ''' method but not the other would send different XML on the two paths.
        ''' </summary>
        Public Function BeginGetOptionChainList_Apps(ByVal UserID As String, ByVal pwd As String, ByVal CommodityCode As String, ByVal Year As Integer, ByVal Month As Integer, ByVal channel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetOptionChainList_Apps", New Object() {UserID, pwd, CommodityCode, Year, Month, channel}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pass only a handle from BeginGetOptionChainList_Apps. EndInvoke reads the result using
        ''' the operation that started the call.
        ''' </summary>
        Public Function EndGetOptionChainList_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Source and Location are the only inputs, and no credentials are sent. The five-argument
        ''' overload below adds UserID, pwd and nChannel and targets a different operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/ATrader/GetPMPIP", RequestNamespace:="http://service.example/ATrader/", ResponseNamespace:="http://service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPMPIP(ByVal Source As String, ByVal Location As String) As String
            ' "GetPMPIP" here resolves to this two-argument operation. The overload must keep
            ' using its own message name "GetPMPIP1" so the two do not collide.
            Dim results() As Object = Me.Invoke("GetPMPIP", New Object() {Source, Location})
            ' This overload has no ResponseElementName and no XmlElementAttribute, so the result
            ' is read from the default GetPMPIPResult element inside GetPMPIPResponse. The
            ' five-argument overload reads GetPMPIP_AppsResult instead.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' BeginGetPMPIP passes "GetPMPIP", so it starts the two-argument operation. Its handle
        ''' pairs only with EndGetPMPIP.
        ''' </summary>
        Public Function BeginGetPMPIP(ByVal Source As String, ByVal Location As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPMPIP", New Object() {Source, Location}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' This reads GetPMPIPResult as the synchronous two-argument method does, and is valid only
        ''' for handles from BeginGetPMPIP.
        ''' </summary>
        Public Function EndGetPMPIP(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' This overload shares the VB name GetPMPIP with the two-argument version, and SOAP cannot
        ''' tell overloads apart by signature. MessageName "GetPMPIP1" gives it a distinct key, and
        ''' the element and action attributes map that key onto the service's GetPMPIP_Apps
        ''' operation. The result is read from the GetPMPIP_AppsResult element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://service.example/ATrader/GetPMPIP_Apps", RequestElementName:="GetPMPIP_Apps", RequestNamespace:="http://service.example/ATrader/", ResponseElementName:="GetPMPIP_AppsResponse", ResponseNamespace:="http://service.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <System.Web.Services.WebMethodAttribute(MessageName:="GetPMPIP1")>  _
        Public Function GetPMPIP(ByVal Source As String, ByVal Location As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer) As <System.Xml.Serialization.XmlElementAttribute("GetPMPIP_AppsResult")> String
            ' The name passed to Invoke must be the MessageName "GetPMPIP1", not the VB name.
            ' Passing "GetPMPIP" would select the two-argument operation and fail on the
            ' five-element argument array.
            Dim results() As Object = Me.Invoke("GetPMPIP1", New Object() {Source, Location, UserID, pwd, nChannel})
            ' results(0) was deserialized from GetPMPIP_AppsResult because of the
            ' XmlElementAttribute on the return type. That attribute and ResponseElementName must
            ' stay aligned with what the GetPMPIP_Apps operation returns.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The async pair is named BeginGetPMPIP1/EndGetPMPIP1 so it does not clash with
        ''' BeginGetPMPIP. The string passed to BeginInvoke must again be the MessageName.
        ''' </summary>
        Public Function BeginGetPMPIP1(ByVal Source As String, ByVal Location As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array has five elements, with the two-argument inputs Source and Location first,
            ' followed by UserID, pwd and nChannel, the same order as the synchronous overload.
            Return Me.BeginInvoke("GetPMPIP1", New Object() {Source, Location, UserID, pwd, nChannel}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pass only an IAsyncResult returned by BeginGetPMPIP1. A handle from BeginGetPMPIP
        ''' belongs to a different operation, and its result would not be read from
        ''' GetPMPIP_AppsResult.
        ''' </summary>
        Public Function EndGetPMPIP1(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' This converts results(0) the same way as the synchronous overload, so both paths
            ' return identical values for the same response.
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
