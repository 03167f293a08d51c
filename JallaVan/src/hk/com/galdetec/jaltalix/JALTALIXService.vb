' Exposes a remote SOAP web service as a client proxy, with each server operation offered as a
' blocking method plus a Begin/End pair for asynchronous use. Each blocking method passes its
' arguments, in declared order, to the inherited Invoke. Invoke writes them as child elements of
' one request element, posts it, and returns the reply as an object array whose first element is
' cast to the method's return type. Each Begin method hands the same arguments to BeginInvoke and
' returns at once, and its End method must later be given that IAsyncResult to collect the value
' or the error. The only state is what the base protocol class holds, such as the endpoint URL set
' in the constructor.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace hk.com.galdetec.jaltalix
    
    ''' <summary>
    ''' The binding namespace matches the RequestNamespace and ResponseNamespace given on every
    ''' operation below, so requests are written and replies are read in that one namespace.
    ''' DebuggerStepThrough makes the debugger step over every member here, so to trace a call put a
    ''' breakpoint inside the method. DesignerCategory("code") keeps the file opening as code rather
    ''' than in a component designer.
    ''' </summary>
    <System.Web.Services.WebServiceBindingAttribute(Name:="JALTALIXServiceSoap",  [Namespace]:="http://quotes.example/MSRTNET/JALTALIXService"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class JALTALIXService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The endpoint, timeout and credentials live in the base class, so one instance can serve
        ''' many calls. To change them, set Url, Timeout or Credentials after construction and
        ''' before the first call.
        ''' </summary>
        Public Sub New()
            ' The base constructor has to run first, because it sets up the protocol defaults that
            ' the Url assignment and every later Invoke depend on.
            MyBase.New
            ' The default address goes through ServerUrl, and whatever that returns becomes the
            ' endpoint for every operation below. Nothing else in this class sets Url.
            Me.Url = ServerUrl("https://quotes.example/MSRTNET/JALTALIXService.asmx")
        End Sub
        
        ''' <summary>
        ''' Document/literal, wrapped. The request body is one element named LoginJALTALIX, with
        ''' children named after the parameters (loginID, pwd). Renaming a parameter renames the
        ''' element on the wire, and the server then misses that value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.example/MSRTNET/JALTALIXService/LoginJALTALIX", RequestNamespace:="http://quotes.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://quotes.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoginJALTALIX(ByVal loginID As String, ByVal pwd As String) As String
            ' Invoke finds this method's SOAP attributes by the name given here, so the string
            ' must match the method name exactly. Array order must match parameter order, since
            ' each value is written under the parameter in the same position. The call blocks
            ' until the reply arrives or Timeout expires. A SOAP fault surfaces as SoapException
            ' and a transport failure as WebException.
            Dim results() As Object = Me.Invoke("LoginJALTALIX", New Object() {loginID, pwd})
            ' The array holds the return value followed by any out or ByRef values, and none are
            ' declared here, so only index 0 is read. The serializer has already built it from the
            ' declared String return type, so the cast changes only the static type, and a nil
            ' reply element comes back as Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Returns at once, with the call in flight. Errors are not raised here. They appear when
        ''' EndLoginJALTALIX is called.
        ''' </summary>
        Public Function BeginLoginJALTALIX(ByVal loginID As String, ByVal pwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin methods carry no SOAP attribute of their own. BeginInvoke uses this name to
            ' take the action, namespaces and element names from the synchronous method, so both
            ' must stay in step. asyncState comes back unchanged as the result's AsyncState. A
            ' callback that is not Nothing runs once the reply is in, possibly on another thread.
            Return Me.BeginInvoke("LoginJALTALIX", New Object() {loginID, pwd}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pass only the IAsyncResult returned by BeginLoginJALTALIX. A fault or network error from the
        ''' call is thrown from here. Until End returns, the result is not read.
        ''' </summary>
        Public Function EndLoginJALTALIX(ByVal asyncResult As System.IAsyncResult) As String
            ' If the call has not finished yet, EndInvoke waits for it, so calling End straight
            ' after Begin behaves like the blocking method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The first attribute argument is sent as the SOAPAction header. The server routes on it,
        ''' so it has to change together with the operation name and the Invoke string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.example/MSRTNET/JALTALIXService/LoginJALTALIX2", RequestNamespace:="http://quotes.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://quotes.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoginJALTALIX2(ByVal loginID As String, ByVal pwd As String, ByVal ComputerName As String) As String
            ' ComputerName travels as a third child element. LoginJALTALIX sends the same request
            ' without it, so the two are separate operations on the server, not overloads.
            Dim results() As Object = Me.Invoke("LoginJALTALIX2", New Object() {loginID, pwd, ComputerName})
            ' The reply string is returned as the server sent it, and its format is not checked
            ' here.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The three values go in the same order as LoginJALTALIX2's parameters. Swapping two of
        ''' them would send each value under the other's element name.
        ''' </summary>
        Public Function BeginLoginJALTALIX2(ByVal loginID As String, ByVal pwd As String, ByVal ComputerName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LoginJALTALIX2", New Object() {loginID, pwd, ComputerName}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke reads the reply of whichever operation the result was started for, so the cast
        ''' to String holds only for a result from BeginLoginJALTALIX2.
        ''' </summary>
        Public Function EndLoginJALTALIX2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Unlike the login calls, this operation answers with an integer, so the reply element is
        ''' read as xs:int.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.example/MSRTNET/JALTALIXService/LogoutJALTALIX", RequestNamespace:="http://quotes.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://quotes.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LogoutJALTALIX(ByVal loginID As String) As Integer
            Dim results() As Object = Me.Invoke("LogoutJALTALIX", New Object() {loginID})
            ' The boxed Integer is unboxed here. A reply whose text is not a valid integer has
            ' already failed inside Invoke, before this line.
            Return CType(results(0),Integer)
        End Function
        
        Public Function BeginLogoutJALTALIX(ByVal loginID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' A one-element array is still required, because the argument list is always an array
            ' even when it holds a single value.
            Return Me.BeginInvoke("LogoutJALTALIX", New Object() {loginID}, callback, asyncState)
        End Function
        
        Public Function EndLogoutJALTALIX(ByVal asyncResult As System.IAsyncResult) As Integer
            ' The cast unboxes the integer built by EndInvoke. The number is passed through
            ' without any check on its value.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' version is an Integer, so it is written as xs:int text. For example, 3 is sent as a
        ''' child element named version holding the digit 3.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.example/MSRTNET/JALTALIXService/FFGetContractInfo", RequestNamespace:="http://quotes.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://quotes.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FFGetContractInfo(ByVal version As Integer) As String
            ' The Integer is boxed into the Object array, and the serializer uses this method's
            ' parameter type to write it back out as a number.
            Dim results() As Object = Me.Invoke("FFGetContractInfo", New Object() {version})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginFFGetContractInfo(ByVal version As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The boxed version value goes into the same single-element array as in the blocking
            ' form, so both paths send an identical request.
            Return Me.BeginInvoke("FFGetContractInfo", New Object() {version}, callback, asyncState)
        End Function
        
        Public Function EndFFGetContractInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The element names cd and ex come straight from these parameter names. Keep them as they
        ''' stand, because the server reads the values by those names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.example/MSRTNET/JALTALIXService/FFMapContractCode", RequestNamespace:="http://quotes.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://quotes.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FFMapContractCode(ByVal cd As String, ByVal ex As String) As String
            ' cd goes first and ex second, matching the parameter order, so each value lands under
            ' its own element.
            Dim results() As Object = Me.Invoke("FFMapContractCode", New Object() {cd, ex})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginFFMapContractCode(ByVal cd As String, ByVal ex As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two values in the same order as FFMapContractCode. If the parameters are
            ' reordered there, this array must be reordered too.
            Return Me.BeginInvoke("FFMapContractCode", New Object() {cd, ex}, callback, asyncState)
        End Function
        
        Public Function EndFFMapContractCode(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' GetSymbols, GetSymbolsNew and GetSymbolsNew_PMP each send one loginID element but carry
        ''' different SOAPAction values and request element names, so the server treats them as
        ''' three operations. This class never falls back from one to another, so the caller decides
        ''' which to use.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.example/MSRTNET/JALTALIXService/GetSymbols", RequestNamespace:="http://quotes.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://quotes.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSymbols(ByVal loginID As String) As String
            ' loginID is the only child of the request element. The symbol data comes back as one
            ' string that this method does not parse.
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
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.example/MSRTNET/JALTALIXService/GetSymbolsNew", RequestNamespace:="http://quotes.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://quotes.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSymbolsNew(ByVal loginID As String) As String
            ' The request matches GetSymbols except for the operation name, so the reply may
            ' differ only because the server handles the two names differently.
            Dim results() As Object = Me.Invoke("GetSymbolsNew", New Object() {loginID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetSymbolsNew(ByVal loginID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSymbolsNew", New Object() {loginID}, callback, asyncState)
        End Function
        
        Public Function EndGetSymbolsNew(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.example/MSRTNET/JALTALIXService/GetSymbolsNew_PMP", RequestNamespace:="http://quotes.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://quotes.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSymbolsNew_PMP(ByVal loginID As String) As String
            ' The underscore is part of the operation name and appears in the SOAPAction and the
            ' request element, so it cannot be dropped from the name.
            Dim results() As Object = Me.Invoke("GetSymbolsNew_PMP", New Object() {loginID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetSymbolsNew_PMP(ByVal loginID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSymbolsNew_PMP", New Object() {loginID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' As with every End method, an error from the server during GetSymbolsNew_PMP is thrown
        ''' here, not from the Begin call.
        ''' </summary>
        Public Function EndGetSymbolsNew_PMP(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' An operation with no parameters still sends a request element, just one with no
        ''' children.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.example/MSRTNET/JALTALIXService/GetFeedType", RequestNamespace:="http://quotes.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://quotes.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFeedType() As String
            ' New Object(-1) {} is an empty array. In Visual Basic the bound is the highest index,
            ' so -1 gives zero elements, matching this method's zero parameters.
            Dim results() As Object = Me.Invoke("GetFeedType", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetFeedType(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke takes the same argument list as Invoke, so the empty array is passed
            ' here as well.
            Return Me.BeginInvoke("GetFeedType", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetFeedType(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' GetSSFeederName and GetPMPFeederName, like GetSS2IP and GetPMPIP below, differ only in
        ''' the operation they name. Each returns the server's string untouched.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.example/MSRTNET/JALTALIXService/GetSSFeederName", RequestNamespace:="http://quotes.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://quotes.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSSFeederName() As String
            Dim results() As Object = Me.Invoke("GetSSFeederName", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetSSFeederName(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSSFeederName", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetSSFeederName(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.example/MSRTNET/JALTALIXService/GetPMPFeederName", RequestNamespace:="http://quotes.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://quotes.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPMPFeederName() As String
            ' Same empty request shape as GetSSFeederName, and only the action and element name
            ' differ.
            Dim results() As Object = Me.Invoke("GetPMPFeederName", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetPMPFeederName(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPMPFeederName", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetPMPFeederName(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The result is a plain String, not an address type, so any parsing or validation falls to
        ''' the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.example/MSRTNET/JALTALIXService/GetSS2IP", RequestNamespace:="http://quotes.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://quotes.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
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
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.example/MSRTNET/JALTALIXService/GetPMPIP", RequestNamespace:="http://quotes.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://quotes.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPMPIP() As String
            ' Parameterless like GetSS2IP, and returns the server's text exactly as sent.
            Dim results() As Object = Me.Invoke("GetPMPIP", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetPMPIP(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPMPIP", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetPMPIP(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The reply is returned as a string, so it is not parsed into a version structure here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.example/MSRTNET/JALTALIXService/GetVersion", RequestNamespace:="http://quotes.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://quotes.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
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
        ''' GetTimeTable and GetTimeTable_New are separate operations, and calling one never calls
        ''' the other.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.example/MSRTNET/JALTALIXService/GetTimeTable", RequestNamespace:="http://quotes.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://quotes.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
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
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.example/MSRTNET/JALTALIXService/GetTimeTable_New", RequestNamespace:="http://quotes.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://quotes.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTimeTable_New() As String
            ' The _New suffix is part of the wire name. The request is the same empty element
            ' shape as GetTimeTable.
            Dim results() As Object = Me.Invoke("GetTimeTable_New", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetTimeTable_New(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTimeTable_New", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetTimeTable_New(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' StartTime and EndTime are written as xs:dateTime. Local Dates carry a time-zone offset,
        ''' UTC Dates end in Z and Unspecified ones carry neither, so each Date's Kind changes what
        ''' the server receives. StartSeq is sent as xs:int.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.example/MSRTNET/JALTALIXService/GetHisData", RequestNamespace:="http://quotes.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://quotes.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHisData(ByVal Symbol As String, ByVal STypeNo As String, ByVal StartTime As Date, ByVal EndTime As Date, ByVal StartSeq As Integer) As String
            ' The five values must stay in parameter order, because each is written under the
            ' element name taken from the parameter in the same position.
            Dim results() As Object = Me.Invoke("GetHisData", New Object() {Symbol, STypeNo, StartTime, EndTime, StartSeq})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetHisData(ByVal Symbol As String, ByVal STypeNo As String, ByVal StartTime As Date, ByVal EndTime As Date, ByVal StartSeq As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array must mirror the one in GetHisData element for element, including the two
            ' Date values, or the asynchronous path sends a different request.
            Return Me.BeginInvoke("GetHisData", New Object() {Symbol, STypeNo, StartTime, EndTime, StartSeq}, callback, asyncState)
        End Function
        
        Public Function EndGetHisData(ByVal asyncResult As System.IAsyncResult) As String
            ' The String result is read only once the call has completed, and any fault from
            ' GetHisData is thrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' This returns an Integer, like the other logging calls below. The server defines what the
        ''' number means, and this method passes it back untouched.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.example/MSRTNET/JALTALIXService/LogError", RequestNamespace:="http://quotes.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://quotes.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LogError(ByVal loginID As String, ByVal Desc As String) As Integer
            ' loginID comes first and Desc second, and the Desc text is sent as given, with no
            ' trimming or length limit here.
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
        ''' langNum travels as xs:int alongside the two strings, in the order loginID, ProgVer,
        ''' langNum.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.example/MSRTNET/JALTALIXService/LogProgVer", RequestNamespace:="http://quotes.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://quotes.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LogProgVer(ByVal loginID As String, ByVal ProgVer As String, ByVal langNum As Integer) As Integer
            ' The Integer langNum is boxed into the array with the two strings, and its type is
            ' taken back from the parameter when the request is written.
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
        ''' LogReqObj sends three string elements in the order loginID, Symbol, ReqRel and returns
        ''' an Integer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.example/MSRTNET/JALTALIXService/LogReqObj", RequestNamespace:="http://quotes.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://quotes.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LogReqObj(ByVal loginID As String, ByVal Symbol As String, ByVal ReqRel As String) As Integer
            ' Swapping Symbol and ReqRel here would send each value under the other's element name
            ' without any error.
            Dim results() As Object = Me.Invoke("LogReqObj", New Object() {loginID, Symbol, ReqRel})
            Return CType(results(0),Integer)
        End Function
        
        Public Function BeginLogReqObj(ByVal loginID As String, ByVal Symbol As String, ByVal ReqRel As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LogReqObj", New Object() {loginID, Symbol, ReqRel}, callback, asyncState)
        End Function
        
        Public Function EndLogReqObj(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' This operation answers with xs:dateTime, so the reply is parsed into a Date inside
        ''' Invoke before the cast.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.example/MSRTNET/JALTALIXService/GetDate", RequestNamespace:="http://quotes.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://quotes.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDate() As Date
            Dim results() As Object = Me.Invoke("GetDate", New Object(-1) {})
            ' The cast unboxes the Date built by the serializer. A reply that is not a valid
            ' dateTime has already failed inside Invoke.
            Return CType(results(0),Date)
        End Function
        
        Public Function BeginGetDate(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDate", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetDate(ByVal asyncResult As System.IAsyncResult) As Date
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Date)
        End Function
        
        ''' <summary>
        ''' GetTime sends an STypeNo string, the same element name GetHisData uses, and returns a
        ''' Date instead of a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.example/MSRTNET/JALTALIXService/GetTime", RequestNamespace:="http://quotes.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://quotes.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTime(ByVal STypeNo As String) As Date
            ' The single STypeNo value is the only child of the request element.
            Dim results() As Object = Me.Invoke("GetTime", New Object() {STypeNo})
            Return CType(results(0),Date)
        End Function
        
        Public Function BeginGetTime(ByVal STypeNo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTime", New Object() {STypeNo}, callback, asyncState)
        End Function
        
        Public Function EndGetTime(ByVal asyncResult As System.IAsyncResult) As Date
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Date)
        End Function
        
        ''' <summary>
        ''' The reply is read as an Integer, and its limit or meaning is not checked here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.example/MSRTNET/JALTALIXService/GetMaxSymbol", RequestNamespace:="http://quotes.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://quotes.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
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
        ''' Although the name suggests an action, the call is an ordinary request and reply that
        ''' returns an Integer, and the blocking form waits for that reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.example/MSRTNET/JALTALIXService/SendTelReq", RequestNamespace:="http://quotes.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://quotes.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendTelReq(ByVal loginID As String) As Integer
            Dim results() As Object = Me.Invoke("SendTelReq", New Object() {loginID})
            Return CType(results(0),Integer)
        End Function
        
        Public Function BeginSendTelReq(ByVal loginID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SendTelReq", New Object() {loginID}, callback, asyncState)
        End Function
        
        Public Function EndSendTelReq(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Holiday data arrives as one string that is not parsed here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.example/MSRTNET/JALTALIXService/GetHoliday", RequestNamespace:="http://quotes.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://quotes.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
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
        ''' ChangePwd sends loginID, oPwd and nPwd as three plain string elements in that order.
        ''' Swapping the last two would send the new value as the old one.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.example/MSRTNET/JALTALIXService/ChangePwd", RequestNamespace:="http://quotes.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://quotes.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ChangePwd(ByVal loginID As String, ByVal oPwd As String, ByVal nPwd As String) As String
            ' Both password values go into the request body exactly as passed.
            Dim results() As Object = Me.Invoke("ChangePwd", New Object() {loginID, oPwd, nPwd})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginChangePwd(ByVal loginID As String, ByVal oPwd As String, ByVal nPwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keep the same loginID, oPwd, nPwd order as the blocking form, since BeginInvoke
            ' writes elements by position too.
            Return Me.BeginInvoke("ChangePwd", New Object() {loginID, oPwd, nPwd}, callback, asyncState)
        End Function
        
        Public Function EndChangePwd(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' HeartBeat takes no arguments and returns a String. Each call is a full request and
        ''' reply, so the blocking form can wait up to Timeout like any other operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://quotes.example/MSRTNET/JALTALIXService/HeartBeat", RequestNamespace:="http://quotes.example/MSRTNET/JALTALIXService", ResponseNamespace:="http://quotes.example/MSRTNET/JALTALIXService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HeartBeat() As String
            Dim results() As Object = Me.Invoke("HeartBeat", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginHeartBeat(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Empty argument array, as for every parameterless operation in this class.
            Return Me.BeginInvoke("HeartBeat", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Like the other End methods, this one rethrows any fault from the call and expects the
        ''' IAsyncResult returned by BeginHeartBeat.
        ''' </summary>
        Public Function EndHeartBeat(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
    End Class
    
End Namespace
