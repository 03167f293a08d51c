Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace localJALTALIX

    ''' <summary>
    ''' This proxy serves the JALTALIXServiceSoap binding. Every operation appears three times: a
    ''' blocking method and a Begin/End pair. All three reach the server through the operation name
    ''' string they pass in. That string must equal the name of the blocking method, because the
    ''' base class finds the SOAP attribute by looking up the method of that name in this class.
    ''' Renaming a blocking method without changing the strings also breaks its Begin/End pair.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="JALTALIXServiceSoap", [Namespace]:="http://jaltalix.example/MSRTNET/JALTALIXService")>  _
    Public Class JALTALIXService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Each proxy instance keeps its own Url, Timeout and Credentials, inherited from
        ''' SoapHttpClientProtocol. Changing them on one instance leaves every other instance of
        ''' this class untouched, so code that creates a fresh proxy must set them again.
        ''' </summary>
        Public Sub New()
            ' Visual Basic requires the base constructor call to come first. The base class
            ' therefore finishes its own setup before the Url below is assigned, and a Url set by
            ' the caller afterwards overrides both.
            MyBase.New
            ' This is only the default endpoint. To reach a real server, callers must set Url
            ' after construction and before the first call. Otherwise every request goes to the
            ' local machine.
            Me.Url = "http://localhost/MSRTNET/MSRTservice.asmx"
        End Sub

        ''' <summary>
        ''' The SOAPAction and the request and response namespaces must match the service
        ''' description exactly, because the request is matched on them. With Wrapped literal style,
        ''' each argument becomes a child element named after its parameter. Renaming loginID or pwd
        ''' therefore changes the XML the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://jaltalix.example/MSRTNET/JALTALIXService/LoginJALTALIX", RequestNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoginJALTALIX(ByVal loginID As String, ByVal pwd As String) As String
            ' The argument array is matched by position, not by name, so its order must follow the
            ' parameters of the attributed method. The call blocks the calling thread until the
            ' response or a fault arrives. On the Windows Forms UI thread, that freezes the window
            ' for the whole round trip.
            Dim results() As Object = Me.Invoke("LoginJALTALIX", New Object() {loginID, pwd})
            ' The return value is always the first element of the results array. If the result
            ' element is absent, the String conversion passes Nothing through, so check for
            ' Nothing before parsing the text.
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' This starts the same LoginJALTALIX operation without blocking. The callback runs on a worker
        ''' thread, so it must not touch form controls directly. Marshal back to the UI thread with
        ''' Control.Invoke or Control.BeginInvoke first.
        ''' </summary>
        Public Function BeginLoginJALTALIX(ByVal loginID As String, ByVal pwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin methods carry no SOAP attribute of their own. Passing the string LoginJALTALIX
            ' makes the base class use the attribute on the blocking LoginJALTALIX, and the values
            ' must be packed in that method's parameter order, loginID then pwd. The call returns
            ' as soon as the request is started. asyncState is not sent to the server; it is
            ' handed back as AsyncState on the returned IAsyncResult for use in the callback or in
            ' EndLoginJALTALIX.
            Return Me.BeginInvoke("LoginJALTALIX", New Object() {loginID, pwd}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Call this once for each Begin call, passing the IAsyncResult that BeginLoginJALTALIX
        ''' returned. SOAP faults and network errors from the call are thrown here, not from the
        ''' Begin method.
        ''' </summary>
        Public Function EndLoginJALTALIX(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke returns the same results layout as Invoke, so index 0 is again the return
            ' value.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' results(0) holds the deserialized return element, so for the same response this
            ' returns exactly what the blocking LoginJALTALIX would have returned, including
            ' Nothing when the element is absent.
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' LoginJALTALIX2 is a separate operation with its own SOAPAction. It adds ComputerName as a
        ''' third request element and otherwise follows the same rules as LoginJALTALIX.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://jaltalix.example/MSRTNET/JALTALIXService/LoginJALTALIX2", RequestNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoginJALTALIX2(ByVal loginID As String, ByVal pwd As String, ByVal ComputerName As String) As String
            ' LoginJALTALIX2 needs its own name string so the base class reads the LoginJALTALIX2
            ' attribute and its SOAPAction. All three values are String, so writing {loginID,
            ' ComputerName, pwd} would still compile, yet the computer name would then travel in
            ' the pwd element.
            Dim results() As Object = Me.Invoke("LoginJALTALIX2", New Object() {loginID, pwd, ComputerName})
            ' As in LoginJALTALIX, the reply is read from index 0, and an absent result element
            ' comes back as Nothing rather than as an empty string.
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' callback and asyncState follow the three operation arguments and are not part of the
        ''' request. Only the array built in the body reaches the server.
        ''' </summary>
        Public Function BeginLoginJALTALIX2(ByVal loginID As String, ByVal pwd As String, ByVal ComputerName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This array must list the same three values in the same order as the blocking
            ' LoginJALTALIX2, because both calls are serialized against the parameter list of that
            ' attributed method.
            Return Me.BeginInvoke("LoginJALTALIX2", New Object() {loginID, pwd, ComputerName}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Pass the IAsyncResult that BeginLoginJALTALIX2 returned. SOAP faults and transport
        ''' errors from that request are raised by this call.
        ''' </summary>
        Public Function EndLoginJALTALIX2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Unlike the login operations, the reply is deserialized as a 32-bit integer, so the
        ''' Integer return type has to stay in step with the service description. Reply text that is
        ''' not a valid integer fails during deserialization instead of reaching the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://jaltalix.example/MSRTNET/JALTALIXService/LogoutJALTALIX", RequestNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LogoutJALTALIX(ByVal loginID As String) As Integer
            ' Only loginID is sent, as a one-element array, so the logout request carries no
            ' password.
            Dim results() As Object = Me.Invoke("LogoutJALTALIX", New Object() {loginID})
            ' If the response carries no value, CType turns Nothing into 0. An absent value and a
            ' returned 0 therefore look the same to the caller.
            Return CType(results(0),Integer)
        End Function

        ''' <summary>
        ''' This returns before the server replies. The Integer result is only available from
        ''' EndLogoutJALTALIX, called with the IAsyncResult returned here.
        ''' </summary>
        Public Function BeginLogoutJALTALIX(ByVal loginID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The single-element array matches the one parameter of the attributed LogoutJALTALIX.
            Return Me.BeginInvoke("LogoutJALTALIX", New Object() {loginID}, callback, asyncState)
        End Function

        ''' <summary>
        ''' This applies the same conversion as the blocking call. A boxed 3 in results(0) returns
        ''' 3, and a missing value returns 0.
        ''' </summary>
        Public Function EndLogoutJALTALIX(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function

        ''' <summary>
        ''' version is a value type, so it is boxed into the Object array and always written into
        ''' the request. An Integer that was never set goes out as 0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://jaltalix.example/MSRTNET/JALTALIXService/FFGetContractInfo", RequestNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FFGetContractInfo(ByVal version As Integer) As String
            ' A boxed version of 2, for example, is written as the text 2 inside the version
            ' element, and the string reply is read back from index 0.
            Dim results() As Object = Me.Invoke("FFGetContractInfo", New Object() {version})
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' The Begin form boxes version the same way, so the asynchronous request carries the same
        ''' element as the blocking one.
        ''' </summary>
        Public Function BeginFFGetContractInfo(ByVal version As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FFGetContractInfo", New Object() {version}, callback, asyncState)
        End Function

        Public Function EndFFGetContractInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' The request elements take these names, cd and ex, in this order. The reply is a single
        ''' string that the proxy passes on without inspecting it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://jaltalix.example/MSRTNET/JALTALIXService/FFMapContractCode", RequestNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FFMapContractCode(ByVal cd As String, ByVal ex As String) As String
            ' Swapping cd and ex in this array still compiles because both are String, but each
            ' value then lands in the other element.
            Dim results() As Object = Me.Invoke("FFMapContractCode", New Object() {cd, ex})
            Return CType(results(0),String)
        End Function

        Public Function BeginFFMapContractCode(ByVal cd As String, ByVal ex As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form must keep cd before ex, the same as FFMapContractCode, or the
            ' asynchronous request sends them swapped.
            Return Me.BeginInvoke("FFMapContractCode", New Object() {cd, ex}, callback, asyncState)
        End Function

        Public Function EndFFMapContractCode(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' GetSymbols and GetSymbolsNew have identical signatures but different SOAPActions. The
        ''' compiler cannot catch a call to the wrong one, and each reaches a different server
        ''' operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://jaltalix.example/MSRTNET/JALTALIXService/GetSymbols", RequestNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSymbols(ByVal loginID As String) As String
            Dim results() As Object = Me.Invoke("GetSymbols", New Object() {loginID})
            Return CType(results(0),String)
        End Function

        Public Function BeginGetSymbols(ByVal loginID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSymbols", New Object() {loginID}, callback, asyncState)
        End Function

        Public Function EndGetSymbols(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' The name string GetSymbolsNew selects this attribute. If it were changed to GetSymbols,
        ''' the request would use the GetSymbols attribute and go to that operation instead.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://jaltalix.example/MSRTNET/JALTALIXService/GetSymbolsNew", RequestNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSymbolsNew(ByVal loginID As String) As String
            Dim results() As Object = Me.Invoke("GetSymbolsNew", New Object() {loginID})
            Return CType(results(0),String)
        End Function

        Public Function BeginGetSymbolsNew(ByVal loginID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form passes GetSymbolsNew as well, so it reaches the same operation as the
            ' blocking call.
            Return Me.BeginInvoke("GetSymbolsNew", New Object() {loginID}, callback, asyncState)
        End Function

        Public Function EndGetSymbolsNew(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' GetFeedType takes no parameters. The request body holds only an empty GetFeedType
        ''' element, and the SOAPAction identifies the operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://jaltalix.example/MSRTNET/JALTALIXService/GetFeedType", RequestNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFeedType() As String
            ' New Object(-1) {} is an empty array with an upper bound of -1. It matches an
            ' operation that takes no parameters.
            Dim results() As Object = Me.Invoke("GetFeedType", New Object(-1) {})
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' The Begin form still passes an empty array. Its length is -1 + 1 = 0, which matches the
        ''' zero parameters of the attributed GetFeedType.
        ''' </summary>
        Public Function BeginGetFeedType(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFeedType", New Object(-1) {}, callback, asyncState)
        End Function

        ''' <summary>
        ''' The reply string is read from index 0, the same as in the blocking GetFeedType, and may
        ''' be Nothing when the element is absent.
        ''' </summary>
        Public Function EndGetFeedType(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Like GetFeedType, GetSSFeederName sends no arguments and reads one string from the
        ''' response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://jaltalix.example/MSRTNET/JALTALIXService/GetSSFeederName", RequestNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSSFeederName() As String
            Dim results() As Object = Me.Invoke("GetSSFeederName", New Object(-1) {})
            Return CType(results(0),String)
        End Function

        Public Function BeginGetSSFeederName(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The empty array is required even with no arguments, because BeginInvoke expects one
            ' value for each parameter of the attributed method, and here there are none.
            Return Me.BeginInvoke("GetSSFeederName", New Object(-1) {}, callback, asyncState)
        End Function

        Public Function EndGetSSFeederName(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' GetSS2IP also takes no arguments. Its result is returned as plain text with no parsing
        ''' or validation in the proxy.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://jaltalix.example/MSRTNET/JALTALIXService/GetSS2IP", RequestNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSS2IP() As String
            Dim results() As Object = Me.Invoke("GetSS2IP", New Object(-1) {})
            Return CType(results(0),String)
        End Function

        Public Function BeginGetSS2IP(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSS2IP", New Object(-1) {}, callback, asyncState)
        End Function

        Public Function EndGetSS2IP(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' The version comes back as a String. Comparing two such strings ordinally places "10"
        ''' before "9", so numeric parts have to be parsed before any ordering.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://jaltalix.example/MSRTNET/JALTALIXService/GetVersion", RequestNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVersion() As String
            Dim results() As Object = Me.Invoke("GetVersion", New Object(-1) {})
            Return CType(results(0),String)
        End Function

        Public Function BeginGetVersion(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVersion", New Object(-1) {}, callback, asyncState)
        End Function

        Public Function EndGetVersion(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' The whole timetable arrives as one string. The proxy does no parsing, so an empty or
        ''' Nothing result passes straight through to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://jaltalix.example/MSRTNET/JALTALIXService/GetTimeTable", RequestNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTimeTable() As String
            Dim results() As Object = Me.Invoke("GetTimeTable", New Object(-1) {})
            Return CType(results(0),String)
        End Function

        Public Function BeginGetTimeTable(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTimeTable", New Object(-1) {}, callback, asyncState)
        End Function

        Public Function EndGetTimeTable(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Both Date arguments are written as xs:dateTime, and the Kind of each value decides how
        ''' its time zone appears. Build StartTime and EndTime the same way so the range is read
        ''' consistently.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://jaltalix.example/MSRTNET/JALTALIXService/GetHisData", RequestNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHisData(ByVal Symbol As String, ByVal STypeNo As String, ByVal StartTime As Date, ByVal EndTime As Date, ByVal StartSeq As Integer) As String
            ' The array holds five elements in declared order: Symbol, STypeNo, StartTime,
            ' EndTime, StartSeq. Swapping StartTime and EndTime still compiles because both are
            ' Date, but the range is then sent reversed.
            Dim results() As Object = Me.Invoke("GetHisData", New Object() {Symbol, STypeNo, StartTime, EndTime, StartSeq})
            ' GetHisData returns its data as one string at index 0. The proxy does no splitting or
            ' paging, so StartSeq is just another value handed to the server.
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' callback and asyncState come after the five data arguments. Only those five enter the
        ''' array below.
        ''' </summary>
        Public Function BeginGetHisData(ByVal Symbol As String, ByVal STypeNo As String, ByVal StartTime As Date, ByVal EndTime As Date, ByVal StartSeq As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This array must keep the same five-element order as the blocking GetHisData, with
            ' StartTime before EndTime, or the asynchronous request sends a different range.
            Return Me.BeginInvoke("GetHisData", New Object() {Symbol, STypeNo, StartTime, EndTime, StartSeq}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Faults from the history request, including any the server raises for an unusable range,
        ''' are thrown here rather than from BeginGetHisData.
        ''' </summary>
        Public Function EndGetHisData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' LogError returns Integer, so an absent reply becomes 0, exactly as in LogoutJALTALIX.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://jaltalix.example/MSRTNET/JALTALIXService/LogError", RequestNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LogError(ByVal loginID As String, ByVal Desc As String) As Integer
            ' loginID comes first and Desc second. Both are String, so reversing them still
            ' compiles but files the description under the wrong element.
            Dim results() As Object = Me.Invoke("LogError", New Object() {loginID, Desc})
            Return CType(results(0),Integer)
        End Function

        Public Function BeginLogError(ByVal loginID As String, ByVal Desc As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LogError", New Object() {loginID, Desc}, callback, asyncState)
        End Function

        Public Function EndLogError(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function

        ''' <summary>
        ''' LogProgVer mixes types: loginID and ProgVer are String, and langNum is Integer. A
        ''' langNum of 0 is therefore sent as 0 and never left out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://jaltalix.example/MSRTNET/JALTALIXService/LogProgVer", RequestNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LogProgVer(ByVal loginID As String, ByVal ProgVer As String, ByVal langNum As Integer) As Integer
            ' The array order loginID, ProgVer, langNum must match the parameter order. Moving
            ' langNum would change which value is boxed into which element.
            Dim results() As Object = Me.Invoke("LogProgVer", New Object() {loginID, ProgVer, langNum})
            Return CType(results(0),Integer)
        End Function

        Public Function BeginLogProgVer(ByVal loginID As String, ByVal ProgVer As String, ByVal langNum As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LogProgVer", New Object() {loginID, ProgVer, langNum}, callback, asyncState)
        End Function

        Public Function EndLogProgVer(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function

        ''' <summary>
        ''' All three arguments of LogReqObj are String, and the array order loginID, Symbol, ReqRel
        ''' decides which element each value fills.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://jaltalix.example/MSRTNET/JALTALIXService/LogReqObj", RequestNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LogReqObj(ByVal loginID As String, ByVal Symbol As String, ByVal ReqRel As String) As Integer
            Dim results() As Object = Me.Invoke("LogReqObj", New Object() {loginID, Symbol, ReqRel})
            Return CType(results(0),Integer)
        End Function

        Public Function BeginLogReqObj(ByVal loginID As String, ByVal Symbol As String, ByVal ReqRel As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form must use the same three-value order as LogReqObj.
            Return Me.BeginInvoke("LogReqObj", New Object() {loginID, Symbol, ReqRel}, callback, asyncState)
        End Function

        Public Function EndLogReqObj(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function

        ''' <summary>
        ''' A Date cannot be Nothing in Visual Basic. An absent value converts to Date.MinValue (1
        ''' January 0001), which callers may need to treat as no date rather than a real one.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://jaltalix.example/MSRTNET/JALTALIXService/GetDate", RequestNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDate() As Date
            ' GetDate sends an empty argument array of length 0, and the Date result is unboxed
            ' from results(0).
            Dim results() As Object = Me.Invoke("GetDate", New Object(-1) {})
            Return CType(results(0),Date)
        End Function

        Public Function BeginGetDate(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDate", New Object(-1) {}, callback, asyncState)
        End Function

        ''' <summary>
        ''' The Date.MinValue rule described for GetDate applies to this asynchronous result as
        ''' well.
        ''' </summary>
        Public Function EndGetDate(ByVal asyncResult As System.IAsyncResult) As Date
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Date)
        End Function

        ''' <summary>
        ''' GetTime sends STypeNo as a String and reads a Date back, so an absent reply again
        ''' arrives as Date.MinValue.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://jaltalix.example/MSRTNET/JALTALIXService/GetTime", RequestNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTime(ByVal STypeNo As String) As Date
            Dim results() As Object = Me.Invoke("GetTime", New Object() {STypeNo})
            Return CType(results(0),Date)
        End Function

        Public Function BeginGetTime(ByVal STypeNo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTime", New Object() {STypeNo}, callback, asyncState)
        End Function

        ''' <summary>
        ''' If the callback calls this, the Date it returns is the same value the blocking GetTime
        ''' would have produced for that response.
        ''' </summary>
        Public Function EndGetTime(ByVal asyncResult As System.IAsyncResult) As Date
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Date)
        End Function

        ''' <summary>
        ''' The reply is read as an Integer. If the element is absent, the caller sees 0, the same
        ''' as a server that returned 0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://jaltalix.example/MSRTNET/JALTALIXService/GetMaxSymbol", RequestNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMaxSymbol(ByVal loginID As String) As Integer
            Dim results() As Object = Me.Invoke("GetMaxSymbol", New Object() {loginID})
            Return CType(results(0),Integer)
        End Function

        Public Function BeginGetMaxSymbol(ByVal loginID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMaxSymbol", New Object() {loginID}, callback, asyncState)
        End Function

        Public Function EndGetMaxSymbol(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function

        ''' <summary>
        ''' SendTelReq sends only loginID and reads an Integer reply, with the same 0-for-absent
        ''' rule as the other Integer operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://jaltalix.example/MSRTNET/JALTALIXService/SendTelReq", RequestNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendTelReq(ByVal loginID As String) As Integer
            Dim results() As Object = Me.Invoke("SendTelReq", New Object() {loginID})
            Return CType(results(0),Integer)
        End Function

        Public Function BeginSendTelReq(ByVal loginID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form uses the same single-element array as the blocking SendTelReq.
            Return Me.BeginInvoke("SendTelReq", New Object() {loginID}, callback, asyncState)
        End Function

        Public Function EndSendTelReq(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function

        ''' <summary>
        ''' GetHoliday takes no arguments and returns the reply text unparsed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://jaltalix.example/MSRTNET/JALTALIXService/GetHoliday", RequestNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHoliday() As String
            Dim results() As Object = Me.Invoke("GetHoliday", New Object(-1) {})
            Return CType(results(0),String)
        End Function

        Public Function BeginGetHoliday(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetHoliday", New Object(-1) {}, callback, asyncState)
        End Function

        Public Function EndGetHoliday(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' The order is loginID, oPwd, nPwd. The old and new passwords are both String, so swapping
        ''' them still compiles but sends them reversed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://jaltalix.example/MSRTNET/JALTALIXService/ChangePwd", RequestNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ChangePwd(ByVal loginID As String, ByVal oPwd As String, ByVal nPwd As String) As String
            Dim results() As Object = Me.Invoke("ChangePwd", New Object() {loginID, oPwd, nPwd})
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' The Begin form must pack loginID, oPwd and nPwd in the same order as ChangePwd.
        ''' </summary>
        Public Function BeginChangePwd(ByVal loginID As String, ByVal oPwd As String, ByVal nPwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ChangePwd", New Object() {loginID, oPwd, nPwd}, callback, asyncState)
        End Function

        ''' <summary>
        ''' The reply is a String that the proxy does not inspect, so whatever text the server
        ''' returns, or Nothing, reaches the caller.
        ''' </summary>
        Public Function EndChangePwd(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Each heartbeat is a full blocking round trip. Calling it from a timer on the UI thread
        ''' stalls the form while the request is in flight, and BeginHeartBeat avoids that stall.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://jaltalix.example/MSRTNET/JALTALIXService/HeartBeat", RequestNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://jaltalix.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HeartBeat() As String
            ' HeartBeat sends no arguments, so the request carries only its SOAPAction and an
            ' empty HeartBeat element.
            Dim results() As Object = Me.Invoke("HeartBeat", New Object(-1) {})
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' If a timer starts a new heartbeat before the previous one has completed, both requests
        ''' are in flight at once. Each needs its own EndHeartBeat call with its own IAsyncResult.
        ''' </summary>
        Public Function BeginHeartBeat(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("HeartBeat", New Object(-1) {}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Calling this from the callback returns the reply string. A timeout or SOAP fault is
        ''' thrown here, so the callback needs its own exception handling.
        ''' </summary>
        Public Function EndHeartBeat(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
    End Class

End Namespace
