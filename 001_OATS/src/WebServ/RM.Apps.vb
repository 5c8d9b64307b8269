' Wraps a remote SOAP web service as client methods on the partial class RM, which inherits
' SoapHttpClientProtocol, so callers can query commodities, expiry dates, strike prices, contract
' codes, watch lists, orders, balances, accounts and positions, and get each answer back as one
' string. Each attributed synchronous method packs its arguments into an object array and hands it
' to Invoke, which blocks until the reply arrives. Each Begin/End pair sends the same array
' through BeginInvoke and unwraps the reply through EndInvoke, and the two halves share nothing
' but the IAsyncResult handle. The endpoint and timeout are whatever the inherited Url and Timeout
' properties hold at the moment of each call.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace WebServ
Partial Public Class RM
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

    ''' <summary>
    ''' Starts the CheckOCByContractMobile request without blocking. BeginInvoke finds the client
    ''' method registered under this name string, so the string must match the attributed
    ''' synchronous method exactly, or the call fails before anything is sent. qty is passed as
    ''' text, not as a number, so the service receives whatever formatting the caller used.
    ''' </summary>
    Public Function BeginCheckOCByContractMobile(ByVal contract As String, ByVal side As String, ByVal openClose As String, ByVal qty As String, ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' callback fires when the response is in, possibly on a different thread from the caller.
        ' asyncState comes back through IAsyncResult.AsyncState, so one callback can tell several
        ' outstanding calls apart.
        Return Me.BeginInvoke("CheckOCByContractMobile", New Object() {contract, side, openClose, qty, accode}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Call this once per handle, either from the callback or after waiting on the handle.
    ''' EndInvoke blocks until the reply is complete and rethrows a SoapException for a server fault
    ''' or a WebException for a transport failure, so error handling belongs around this call, not
    ''' around the Begin call.
    ''' </summary>
    Public Function EndCheckOCByContractMobile(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' If the service sends a nil result, results(0) is Nothing and CType passes Nothing
        ' through, so callers must handle a Nothing string as well as an empty one.
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' The attribute supplies the SOAPAction header and the request and response namespaces.
    ''' Literal with Wrapped means the body is one element named after the method, and its child
    ''' elements are named exactly like the VB parameters. Renaming PoemsID, Pwd or Lang therefore
    ''' changes the XML the server receives.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetCommodityList_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetCommodityList_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal Lang As String) As String
        ' Invoke blocks the calling thread until the HTTP reply returns or Timeout elapses. It
        ' then deserializes the response element into results. The method has no ByRef parameters,
        ' so the array holds just the String return value at index 0.
        Dim results() As Object = Me.Invoke("GetCommodityList_Apps", New Object() {PoemsID, Pwd, Lang})
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Reuses the name and argument array of GetCommodityList_Apps. The SOAP action, namespaces and
    ''' Literal/Wrapped settings for this asynchronous request therefore come from that method's
    ''' attribute; nothing here declares them.
    ''' </summary>
    Public Function BeginGetCommodityList_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal Lang As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetCommodityList_Apps", New Object() {PoemsID, Pwd, Lang}, callback, asyncState)
    End Function

    ''' <summary>
    ''' EndInvoke works from the state stored inside asyncResult, not from this method's name. The
    ''' string returned therefore belongs to whichever Begin call produced the handle.
    ''' </summary>
    Public Function EndGetCommodityList_Apps(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' CommodityCode and ContractType are plain strings. The client checks neither of them, so only
    ''' the service decides which codes and types are valid.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetExpiryDateList_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetExpiryDateList_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal CommodityCode As String, ByVal ContractType As String) As String
        ' The four values go out in signature order: PoemsID, Pwd, CommodityCode, ContractType.
        ' Changing this order without changing the signature would silently swap element contents.
        Dim results() As Object = Me.Invoke("GetExpiryDateList_Apps", New Object() {PoemsID, Pwd, CommodityCode, ContractType})
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Mirrors the four-value array of GetExpiryDateList_Apps. Any change to that synchronous
    ''' signature has to be repeated here in the same order.
    ''' </summary>
    Public Function BeginGetExpiryDateList_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal CommodityCode As String, ByVal ContractType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetExpiryDateList_Apps", New Object() {PoemsID, Pwd, CommodityCode, ContractType}, callback, asyncState)
    End Function

    Public Function EndGetExpiryDateList_Apps(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Year and Month are Integers and travel as xs:int elements after ContractType. Year comes
    ''' before Month, which is the opposite of the m, y order in InputOrder_AppsOLD.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetStrikePriceList_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetStrikePriceList_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal CommodityCode As String, ByVal ContractType As String, ByVal Year As Integer, ByVal Month As Integer) As String
        ' The array is matched by position against this method's parameter list, not by name. If
        ' Year and Month were swapped here, the Year element would carry a value such as 12 and no
        ' error would be raised on the client.
        Dim results() As Object = Me.Invoke("GetStrikePriceList_Apps", New Object() {PoemsID, Pwd, CommodityCode, ContractType, Year, Month})
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' BeginInvoke applies the parameter list of GetStrikePriceList_Apps to this six-value array.
    ''' Edits to the synchronous signature must be mirrored here entry for entry.
    ''' </summary>
    Public Function BeginGetStrikePriceList_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal CommodityCode As String, ByVal ContractType As String, ByVal Year As Integer, ByVal Month As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetStrikePriceList_Apps", New Object() {PoemsID, Pwd, CommodityCode, ContractType, Year, Month}, callback, asyncState)
    End Function

    Public Function EndGetStrikePriceList_Apps(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' StrikePrice is Decimal and serialized as xs:decimal, so a value such as 1.5 or 1234.25 is
    ''' written exactly. A Double, like the price in InputOrder_AppsOLD, holds those values only as
    ''' binary approximations.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetContractCode_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetContractCode_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal CommodityCode As String, ByVal ContractType As String, ByVal Year As Integer, ByVal Month As Integer, ByVal StrikePrice As Decimal) As String
        ' Sends the four filters of GetStrikePriceList_Apps plus StrikePrice, seven values in
        ' signature order, and returns the service's answer for that combination as text.
        Dim results() As Object = Me.Invoke("GetContractCode_Apps", New Object() {PoemsID, Pwd, CommodityCode, ContractType, Year, Month, StrikePrice})
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Same seven-value array as GetContractCode_Apps. A Decimal boxed into the Object array keeps
    ''' its exact value until serialization.
    ''' </summary>
    Public Function BeginGetContractCode_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal CommodityCode As String, ByVal ContractType As String, ByVal Year As Integer, ByVal Month As Integer, ByVal StrikePrice As Decimal, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetContractCode_Apps", New Object() {PoemsID, Pwd, CommodityCode, ContractType, Year, Month, StrikePrice}, callback, asyncState)
    End Function

    Public Function EndGetContractCode_Apps(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Pwd sits second and no Acct_no is sent, so this lookup carries only PoemsID, Pwd and the
    ''' ContractCode string.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetContractDetailFromContractCode_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetContractDetailFromContractCode_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal ContractCode As String) As String
        Dim results() As Object = Me.Invoke("GetContractDetailFromContractCode_Apps", New Object() {PoemsID, Pwd, ContractCode})
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Completes through EndGetContractDetailFromContractCode_Apps with the handle returned here.
    ''' The three-value array must stay in the order of the synchronous signature.
    ''' </summary>
    Public Function BeginGetContractDetailFromContractCode_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal ContractCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetContractDetailFromContractCode_Apps", New Object() {PoemsID, Pwd, ContractCode}, callback, asyncState)
    End Function

    Public Function EndGetContractDetailFromContractCode_Apps(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' From here on, most calls place Acct_no between PoemsID and Pwd. All three are strings, so
    ''' the compiler will not catch a swap in the array; only the order in the signature protects
    ''' it.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetClientWatchLists_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetClientWatchLists_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String) As String
        ' Returns the service's watch-list answer unchanged as a string. Any parsing is left to
        ' the caller.
        Dim results() As Object = Me.Invoke("GetClientWatchLists_Apps", New Object() {PoemsID, Acct_no, Pwd})
        Return CType(results(0), String)
    End Function

    Public Function BeginGetClientWatchLists_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetClientWatchLists_Apps", New Object() {PoemsID, Acct_no, Pwd}, callback, asyncState)
    End Function

    Public Function EndGetClientWatchLists_Apps(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' WatchlistID is sent as a string even though it identifies a list, so any numeric formatting
    ''' is the caller's job.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetWatchListContracts_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetWatchListContracts_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal WatchlistID As String) As String
        Dim results() As Object = Me.Invoke("GetWatchListContracts_Apps", New Object() {PoemsID, Acct_no, Pwd, WatchlistID})
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Four strings in the same order as GetWatchListContracts_Apps.
    ''' </summary>
    Public Function BeginGetWatchListContracts_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal WatchlistID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetWatchListContracts_Apps", New Object() {PoemsID, Acct_no, Pwd, WatchlistID}, callback, asyncState)
    End Function

    Public Function EndGetWatchListContracts_Apps(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Unlike the neighbouring watch-list calls, WatchlistID and WatchlistName come before Acct_no
    ''' and Pwd here. Code copied from another call's argument list would pass the wrong values
    ''' without any error.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/UpdateClientWatchlistName_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function UpdateClientWatchlistName_Apps(ByVal PoemsID As String, ByVal WatchlistID As String, ByVal WatchlistName As String, ByVal Acct_no As String, ByVal Pwd As String) As String
        ' The five values must follow this signature exactly: PoemsID, WatchlistID, WatchlistName,
        ' Acct_no, Pwd.
        Dim results() As Object = Me.Invoke("UpdateClientWatchlistName_Apps", New Object() {PoemsID, WatchlistID, WatchlistName, Acct_no, Pwd})
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Keeps the same unusual order as UpdateClientWatchlistName_Apps.
    ''' </summary>
    Public Function BeginUpdateClientWatchlistName_Apps(ByVal PoemsID As String, ByVal WatchlistID As String, ByVal WatchlistName As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("UpdateClientWatchlistName_Apps", New Object() {PoemsID, WatchlistID, WatchlistName, Acct_no, Pwd}, callback, asyncState)
    End Function

    Public Function EndUpdateClientWatchlistName_Apps(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Delete and Insert have identical signatures. Only the method name string, and the SOAP
    ''' action it selects, decides which operation the service performs, so a slip in that string
    ''' would run the other operation.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/DeleteWatchlistContract_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function DeleteWatchlistContract_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal WatchlistID As String, ByVal Contract As String) As String
        Dim results() As Object = Me.Invoke("DeleteWatchlistContract_Apps", New Object() {PoemsID, Acct_no, Pwd, WatchlistID, Contract})
        Return CType(results(0), String)
    End Function

    Public Function BeginDeleteWatchlistContract_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal WatchlistID As String, ByVal Contract As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The name string here must read DeleteWatchlistContract_Apps. The identical
        ' InsertWatchlistContract_Apps array would be accepted just as well.
        Return Me.BeginInvoke("DeleteWatchlistContract_Apps", New Object() {PoemsID, Acct_no, Pwd, WatchlistID, Contract}, callback, asyncState)
    End Function

    Public Function EndDeleteWatchlistContract_Apps(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' The same five strings as DeleteWatchlistContract_Apps, sent under the
    ''' InsertWatchlistContract_Apps action.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/InsertWatchlistContract_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function InsertWatchlistContract_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal WatchlistID As String, ByVal Contract As String) As String
        Dim results() As Object = Me.Invoke("InsertWatchlistContract_Apps", New Object() {PoemsID, Acct_no, Pwd, WatchlistID, Contract})
        Return CType(results(0), String)
    End Function

    Public Function BeginInsertWatchlistContract_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal WatchlistID As String, ByVal Contract As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Must keep the name InsertWatchlistContract_Apps; the argument array alone cannot tell
        ' this request from a delete.
        Return Me.BeginInvoke("InsertWatchlistContract_Apps", New Object() {PoemsID, Acct_no, Pwd, WatchlistID, Contract}, callback, asyncState)
    End Function

    Public Function EndInsertWatchlistContract_Apps(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' nView, nMode and nOrder are Integers, and lRefNo is a Long sent as xs:long. A reference
    ''' number such as 3000000000, beyond the Int32 range, therefore reaches the service intact.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/RecoverOrders_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function RecoverOrders_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal nView As Integer, ByVal nMode As Integer, ByVal nOrder As Integer, _
                                       ByVal lRefNo As Long) As String
        ' The seven values are boxed in signature order. lRefNo stays a Long in the array, so its
        ' full 64-bit value is serialized.
        Dim results() As Object = Me.Invoke("RecoverOrders_Apps", New Object() {PoemsID, Acct_no, Pwd, nView, nMode, nOrder, lRefNo})
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' BeginInvoke looks up the RecoverOrders_Apps attribute by name, so this pair shares that
    ''' method's SOAP action and namespaces.
    ''' </summary>
    Public Function BeginRecoverOrders_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal nView As Integer, ByVal nMode As Integer, ByVal nOrder As Integer, _
                                            ByVal lRefNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("RecoverOrders_Apps", New Object() {PoemsID, Acct_no, Pwd, nView, nMode, nOrder, lRefNo}, callback, asyncState)
    End Function

    Public Function EndRecoverOrders_Apps(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Same parameters as RecoverOrders_Apps, but its own method name and SOAP action. The service
    ''' tells the two apart only by that name, so the trailing 1 must also appear in the Begin/End
    ''' pair below.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/RecoverOrders_Apps1", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function RecoverOrders_Apps1(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal nView As Integer, ByVal nMode As Integer, ByVal nOrder As Integer, _
                                        ByVal lRefNo As Long) As String
        Dim results() As Object = Me.Invoke("RecoverOrders_Apps1", New Object() {PoemsID, Acct_no, Pwd, nView, nMode, nOrder, lRefNo})
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' The name string must be RecoverOrders_Apps1. Without the 1, the request would go out under
    ''' the RecoverOrders_Apps action.
    ''' </summary>
    Public Function BeginRecoverOrders_Apps1(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal nView As Integer, ByVal nMode As Integer, ByVal nOrder As Integer, _
                                            ByVal lRefNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("RecoverOrders_Apps1", New Object() {PoemsID, Acct_no, Pwd, nView, nMode, nOrder, lRefNo}, callback, asyncState)
    End Function

    Public Function EndRecoverOrders_Apps1(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' dayTrade is passed as a string and sent untouched. The client does not interpret it.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAvgPrice_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetAvgPrice_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal dayTrade As String) As String
        Dim results() As Object = Me.Invoke("GetAvgPrice_Apps", New Object() {PoemsID, Acct_no, Pwd, dayTrade})
        Return CType(results(0), String)
    End Function

    Public Function BeginGetAvgPrice_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal dayTrade As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetAvgPrice_Apps", New Object() {PoemsID, Acct_no, Pwd, dayTrade}, callback, asyncState)
    End Function

    Public Function EndGetAvgPrice_Apps(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Same shape as GetAvgPrice_Apps but a separate method name and SOAP action, so the two
    ''' requests reach different operations on the service.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAvgPriceOLD_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetAvgPriceOLD_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal dayTrade As String) As String
        Dim results() As Object = Me.Invoke("GetAvgPriceOLD_Apps", New Object() {PoemsID, Acct_no, Pwd, dayTrade})
        Return CType(results(0), String)
    End Function

    Public Function BeginGetAvgPriceOLD_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal dayTrade As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Completes through EndGetAvgPriceOLD_Apps. The four strings keep the PoemsID, Acct_no,
        ' Pwd, dayTrade order.
        Return Me.BeginInvoke("GetAvgPriceOLD_Apps", New Object() {PoemsID, Acct_no, Pwd, dayTrade}, callback, asyncState)
    End Function

    Public Function EndGetAvgPriceOLD_Apps(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Takes only the three identifying strings and returns the service's balance answer as text.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAllBalance_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetAllBalance_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String) As String
        Dim results() As Object = Me.Invoke("GetAllBalance_Apps", New Object() {PoemsID, Acct_no, Pwd})
        Return CType(results(0), String)
    End Function

    Public Function BeginGetAllBalance_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetAllBalance_Apps", New Object() {PoemsID, Acct_no, Pwd}, callback, asyncState)
    End Function

    Public Function EndGetAllBalance_Apps(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' The second parameter is spelled pwd in lower case. Under Wrapped literal style the element
    ''' is named after the parameter, and XML names are case-sensitive, so this request sends a pwd
    ''' element where most other calls send Pwd.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAcct_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetAcct_Apps(ByVal PoemsID As String, ByVal pwd As String, ByVal ComputerName As String, ByVal Channel As String) As String
        ' ComputerName and Channel are strings here. Channel is an Integer in InputOrder_AppsOLD,
        ' so the same name carries different wire types in the two calls.
        Dim results() As Object = Me.Invoke("GetAcct_Apps", New Object() {PoemsID, pwd, ComputerName, Channel})
        Return CType(results(0), String)
    End Function

    Public Function BeginGetAcct_Apps(ByVal PoemsID As String, ByVal pwd As String, ByVal ComputerName As String, ByVal Channel As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetAcct_Apps", New Object() {PoemsID, pwd, ComputerName, Channel}, callback, asyncState)
    End Function

    Public Function EndGetAcct_Apps(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Pwd comes before Acct_no here, the reverse of the watch-list and balance calls. Both are
    ''' strings, so the signature order is the only guard.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetPositionByContractCode_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetPositionByContractCode_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal Acct_no As String, ByVal ContractCode As String) As String
        ' The four values are sent in exactly the order PoemsID, Pwd, Acct_no, ContractCode.
        Dim results() As Object = Me.Invoke("GetPositionByContractCode_Apps", New Object() {PoemsID, Pwd, Acct_no, ContractCode})
        Return CType(results(0), String)
    End Function

    Public Function BeginGetPositionByContractCode_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal Acct_no As String, ByVal ContractCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetPositionByContractCode_Apps", New Object() {PoemsID, Pwd, Acct_no, ContractCode}, callback, asyncState)
    End Function

    Public Function EndGetPositionByContractCode_Apps(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Sixteen values make up one request. m, y, buy, dealer, delta, openclose and channel are
    ''' Integers, price is a Double sent as xs:double, and qty is a Long. Month comes before year
    ''' here, the reverse of GetStrikePriceList_Apps.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/InputOrder_AppsOLD", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function InputOrder_AppsOLD(ByVal PoemsID As String, ByVal acct_no As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal openclose As Integer, ByVal channel As Integer) As String
        ' The array must list all sixteen values in signature order. Strings and Integers are
        ' interleaved (ae, dealer, inputby, delta, pwd), so a shifted entry mixes types, and the
        ' mismatch surfaces only when the request is serialized, not at compile time.
        Dim results() As Object = Me.Invoke("InputOrder_AppsOLD", New Object() {PoemsID, acct_no, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, openclose, channel})
        Return CType(results(0), String)
    End Function

End Class
End Namespace
