Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FutIntranetProduct

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="RMServiceSoap", [Namespace]:="http://trading.example/ATrader/")>  _
    Public Class RMService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        Public Sub New()
            MyBase.New
            Me.Url = ServerUrl("https://203.0.113.92/ATrader/RM.asmx")
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetClientWatchLists", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetClientWatchLists(ByVal login As String, ByVal password As String, ByVal channel As Integer) As String
            Dim results() As Object = Me.Invoke("GetClientWatchLists", New Object() {login, password, channel})
            Return CType(results(0),String)
        End Function

        Public Function BeginGetClientWatchLists(ByVal login As String, ByVal password As String, ByVal channel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetClientWatchLists", New Object() {login, password, channel}, callback, asyncState)
        End Function

        Public Function EndGetClientWatchLists(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetWatchListContracts", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWatchListContracts(ByVal login As String, ByVal password As String, ByVal channel As Integer, ByVal WatchlistID As Integer) As String
            Dim results() As Object = Me.Invoke("GetWatchListContracts", New Object() {login, password, channel, WatchlistID})
            Return CType(results(0),String)
        End Function

        Public Function BeginGetWatchListContracts(ByVal login As String, ByVal password As String, ByVal channel As Integer, ByVal WatchlistID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetWatchListContracts", New Object() {login, password, channel, WatchlistID}, callback, asyncState)
        End Function

        Public Function EndGetWatchListContracts(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/InsertClientWatchlist", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InsertClientWatchlist(ByVal strWatchlistName As String, ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer) As String
            Dim results() As Object = Me.Invoke("InsertClientWatchlist", New Object() {strWatchlistName, UserID, Pwd, nChannel})
            Return CType(results(0),String)
        End Function

        Public Function BeginInsertClientWatchlist(ByVal strWatchlistName As String, ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InsertClientWatchlist", New Object() {strWatchlistName, UserID, Pwd, nChannel}, callback, asyncState)
        End Function

        Public Function EndInsertClientWatchlist(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/DeleteClientWatchlist", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteClientWatchlist(ByVal nWatchlistID As Integer, ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer) As String
            Dim results() As Object = Me.Invoke("DeleteClientWatchlist", New Object() {nWatchlistID, UserID, Pwd, nChannel})
            Return CType(results(0),String)
        End Function

        Public Function BeginDeleteClientWatchlist(ByVal nWatchlistID As Integer, ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteClientWatchlist", New Object() {nWatchlistID, UserID, Pwd, nChannel}, callback, asyncState)
        End Function

        Public Function EndDeleteClientWatchlist(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/InsertWatchlistContract", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InsertWatchlistContract(ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal nWatchlistID As Integer, ByVal strContract As String) As String
            Dim results() As Object = Me.Invoke("InsertWatchlistContract", New Object() {UserID, Pwd, nChannel, nWatchlistID, strContract})
            Return CType(results(0),String)
        End Function

        Public Function BeginInsertWatchlistContract(ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal nWatchlistID As Integer, ByVal strContract As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InsertWatchlistContract", New Object() {UserID, Pwd, nChannel, nWatchlistID, strContract}, callback, asyncState)
        End Function

        Public Function EndInsertWatchlistContract(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/DeleteWatchlistContract", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteWatchlistContract(ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal nWatchlistID As Integer, ByVal strContract As String) As String
            Dim results() As Object = Me.Invoke("DeleteWatchlistContract", New Object() {UserID, Pwd, nChannel, nWatchlistID, strContract})
            Return CType(results(0),String)
        End Function

        Public Function BeginDeleteWatchlistContract(ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal nWatchlistID As Integer, ByVal strContract As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteWatchlistContract", New Object() {UserID, Pwd, nChannel, nWatchlistID, strContract}, callback, asyncState)
        End Function

        Public Function EndDeleteWatchlistContract(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/UpdateClientWatchlistName", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateClientWatchlistName(ByVal nWatchlistID As Integer, ByVal strWatchlistName As String, ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer) As String
            Dim results() As Object = Me.Invoke("UpdateClientWatchlistName", New Object() {nWatchlistID, strWatchlistName, UserID, Pwd, nChannel})
            Return CType(results(0),String)
        End Function

        Public Function BeginUpdateClientWatchlistName(ByVal nWatchlistID As Integer, ByVal strWatchlistName As String, ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UpdateClientWatchlistName", New Object() {nWatchlistID, strWatchlistName, UserID, Pwd, nChannel}, callback, asyncState)
        End Function

        Public Function EndUpdateClientWatchlistName(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetExchList", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetExchList(ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer) As String
            Dim results() As Object = Me.Invoke("GetExchList", New Object() {UserID, Pwd, nChannel})
            Return CType(results(0),String)
        End Function

        Public Function BeginGetExchList(ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetExchList", New Object() {UserID, Pwd, nChannel}, callback, asyncState)
        End Function

        Public Function EndGetExchList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetCommodityList", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCommodityList(ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal strExch As String) As String
            Dim results() As Object = Me.Invoke("GetCommodityList", New Object() {UserID, Pwd, nChannel, strExch})
            Return CType(results(0),String)
        End Function

        Public Function BeginGetCommodityList(ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal strExch As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCommodityList", New Object() {UserID, Pwd, nChannel, strExch}, callback, asyncState)
        End Function

        Public Function EndGetCommodityList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetContractTypeList", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetContractTypeList(ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal strExch As String, ByVal strCommodityCode As String) As String
            Dim results() As Object = Me.Invoke("GetContractTypeList", New Object() {UserID, Pwd, nChannel, strExch, strCommodityCode})
            Return CType(results(0),String)
        End Function

        Public Function BeginGetContractTypeList(ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal strExch As String, ByVal strCommodityCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetContractTypeList", New Object() {UserID, Pwd, nChannel, strExch, strCommodityCode}, callback, asyncState)
        End Function

        Public Function EndGetContractTypeList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetExpiryDateList", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetExpiryDateList(ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal strExch As String, ByVal strCommodityCode As String, ByVal strContractType As String) As String
            Dim results() As Object = Me.Invoke("GetExpiryDateList", New Object() {UserID, Pwd, nChannel, strExch, strCommodityCode, strContractType})
            Return CType(results(0),String)
        End Function

        Public Function BeginGetExpiryDateList(ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal strExch As String, ByVal strCommodityCode As String, ByVal strContractType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetExpiryDateList", New Object() {UserID, Pwd, nChannel, strExch, strCommodityCode, strContractType}, callback, asyncState)
        End Function

        Public Function EndGetExpiryDateList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetStrikePriceList", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStrikePriceList(ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal strExch As String, ByVal strCommodityCode As String, ByVal strContractType As String, ByVal nYear As Integer, ByVal nMonth As Integer, ByVal dStrikePrice As Double, ByVal nStrikePriceMode As Integer) As String
            Dim results() As Object = Me.Invoke("GetStrikePriceList", New Object() {UserID, Pwd, nChannel, strExch, strCommodityCode, strContractType, nYear, nMonth, dStrikePrice, nStrikePriceMode})
            Return CType(results(0),String)
        End Function

        Public Function BeginGetStrikePriceList(ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal strExch As String, ByVal strCommodityCode As String, ByVal strContractType As String, ByVal nYear As Integer, ByVal nMonth As Integer, ByVal dStrikePrice As Double, ByVal nStrikePriceMode As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStrikePriceList", New Object() {UserID, Pwd, nChannel, strExch, strCommodityCode, strContractType, nYear, nMonth, dStrikePrice, nStrikePriceMode}, callback, asyncState)
        End Function

        Public Function EndGetStrikePriceList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetContractCode", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetContractCode(ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal strExch As String, ByVal strCommodityCode As String, ByVal strContractType As String, ByVal nYear As Integer, ByVal nMonth As Integer, ByVal dStrikePrice As Double) As String
            Dim results() As Object = Me.Invoke("GetContractCode", New Object() {UserID, Pwd, nChannel, strExch, strCommodityCode, strContractType, nYear, nMonth, dStrikePrice})
            Return CType(results(0),String)
        End Function

        Public Function BeginGetContractCode(ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal strExch As String, ByVal strCommodityCode As String, ByVal strContractType As String, ByVal nYear As Integer, ByVal nMonth As Integer, ByVal dStrikePrice As Double, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetContractCode", New Object() {UserID, Pwd, nChannel, strExch, strCommodityCode, strContractType, nYear, nMonth, dStrikePrice}, callback, asyncState)
        End Function

        Public Function EndGetContractCode(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetContractDetailFromContractCode", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetContractDetailFromContractCode(ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal strContractCode As String) As String
            Dim results() As Object = Me.Invoke("GetContractDetailFromContractCode", New Object() {UserID, Pwd, nChannel, strContractCode})
            Return CType(results(0),String)
        End Function

        Public Function BeginGetContractDetailFromContractCode(ByVal UserID As String, ByVal Pwd As String, ByVal nChannel As Integer, ByVal strContractCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetContractDetailFromContractCode", New Object() {UserID, Pwd, nChannel, strContractCode}, callback, asyncState)
        End Function

        Public Function EndGetContractDetailFromContractCode(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/GetUrl", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUrl(ByVal strID As String) As String
            Dim results() As Object = Me.Invoke("GetUrl", New Object() {strID})
            Return CType(results(0),String)
        End Function

        Public Function BeginGetUrl(ByVal strID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetUrl", New Object() {strID}, callback, asyncState)
        End Function

        Public Function EndGetUrl(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/CheckContractIsTradableOnMobile", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckContractIsTradableOnMobile(ByVal contract As String) As Boolean
            Dim results() As Object = Me.Invoke("CheckContractIsTradableOnMobile", New Object() {contract})
            Return CType(results(0),Boolean)
        End Function

        Public Function BeginCheckContractIsTradableOnMobile(ByVal contract As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckContractIsTradableOnMobile", New Object() {contract}, callback, asyncState)
        End Function

        Public Function EndCheckContractIsTradableOnMobile(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/CheckContractIsCalendarSpread", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckContractIsCalendarSpread(ByVal contract As String) As Boolean
            Dim results() As Object = Me.Invoke("CheckContractIsCalendarSpread", New Object() {contract})
            Return CType(results(0),Boolean)
        End Function

        Public Function BeginCheckContractIsCalendarSpread(ByVal contract As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckContractIsCalendarSpread", New Object() {contract}, callback, asyncState)
        End Function

        Public Function EndCheckContractIsCalendarSpread(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/RecoverOrders_FATS", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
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

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://trading.example/ATrader/RecoverOrders_FATS_AHFT", RequestNamespace:="http://trading.example/ATrader/", ResponseNamespace:="http://trading.example/ATrader/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecoverOrders_FATS_AHFT(ByVal UserID As String) As String
            Dim results() As Object = Me.Invoke("RecoverOrders_FATS_AHFT", New Object() {UserID})
            Return CType(results(0),String)
        End Function

        Public Function BeginRecoverOrders_FATS_AHFT(ByVal UserID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RecoverOrders_FATS_AHFT", New Object() {UserID}, callback, asyncState)
        End Function

        Public Function EndRecoverOrders_FATS_AHFT(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

    End Class

End Namespace
