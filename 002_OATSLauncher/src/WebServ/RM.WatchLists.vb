' Client-side proxy calls for a SOAP web service covering market status, contract lookup, watch
' lists, price queries and order input, with every operation exposed in three forms. The
' synchronous form packs its arguments, in parameter order, into an object array and passes it to
' the inherited Invoke. Invoke posts a document/literal wrapped request and returns the reply
' values as an array whose element 0 is the operation's result. The Begin form hands the same
' array to BeginInvoke along with a callback and caller state, and the matching End form must
' later receive that IAsyncResult to collect the result the same way. Nothing here holds state;
' the endpoint URL, timeout and credentials are all read from the inherited protocol object, so
' one instance serves every operation.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebServ
    
    Partial Public Class RM
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Function BeginGetSpecialPositions(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Dispatch is by the operation name string alone. BeginInvoke resolves the SOAP
            ' action, the namespaces and the message shape from the proxy method of that name that
            ' carries the SoapDocumentMethod attribute, so this string must match that method
            ' exactly. New Object(-1) {} is a zero-length array, so the request wrapper carries no
            ' parameter elements.
            Return Me.BeginInvoke("GetSpecialPositions", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetSpecialPositions(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until the exchange started by BeginGetSpecialPositions finishes. It
            ' raises any SOAP fault or transport error here, not inside the callback, so callers
            ' must wrap the End call rather than the Begin call. The IAsyncResult passed in must
            ' be the one that Begin call returned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The reply is unwrapped into an array with the return value at index 0. The explicit
            ' CType converts it to String, and a Nothing element yields a Nothing string rather
            ' than an exception.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetMarketStatus", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMarketStatus() As String
            ' Synchronous round trip: Invoke blocks the calling thread until the reply arrives or
            ' the inherited Timeout elapses. It throws on a SOAP fault or a transport failure
            ' instead of returning a value.
            Dim results() As Object = Me.Invoke("GetMarketStatus", New Object(-1) {})
            ' Element 0 of the unwrapped reply is the operation's single return value; nothing
            ' here parses or validates the string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMarketStatus(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same operation name and empty argument array as GetMarketStatus, so both
            ' forms send an identical request. The callback runs on completion, and asyncState
            ' comes back through IAsyncResult.AsyncState.
            Return Me.BeginInvoke("GetMarketStatus", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMarketStatus(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult from BeginGetMarketStatus; this call waits if the
            ' reply has not arrived yet.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/NewgetContractsByCondition", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NewgetContractsByCondition(ByVal code As String, ByVal month As String, ByVal year As String, ByVal callPut As String) As String
            ' The wrapped parameter style writes each array value as a child element named after
            ' the parameter at the same position in this method. Renaming a parameter or
            ' reordering the array therefore changes the request the service receives. Here month
            ' and year travel as strings, so a value such as "03" keeps its leading zero exactly
            ' as passed.
            Dim results() As Object = Me.Invoke("NewgetContractsByCondition", New Object() {code, month, year, callPut})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginNewgetContractsByCondition(ByVal code As String, ByVal month As String, ByVal year As String, ByVal callPut As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array must list code, month, year and callPut in the same order as the
            ' synchronous form so that both paths send the same body.
            Return Me.BeginInvoke("NewgetContractsByCondition", New Object() {code, month, year, callPut}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndNewgetContractsByCondition(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the raw reply string from index 0, exactly as the synchronous form does.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetWatchList", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWatchList(ByVal userid As String, ByVal page As String) As String
            ' Both userid and page are sent as strings, so a numeric page such as 2 must be
            ' formatted by the caller. The reply string is returned unparsed.
            Dim results() As Object = Me.Invoke("GetWatchList", New Object() {userid, page})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetWatchList(ByVal userid As String, ByVal page As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Argument order matches GetWatchList; the result is collected later through
            ' EndGetWatchList.
            Return Me.BeginInvoke("GetWatchList", New Object() {userid, page}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetWatchList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Blocks until the GetWatchList reply is available, then returns element 0 as a
            ' string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetWatchListPrice", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWatchListPrice(ByVal contractList As String) As String
            ' contractList goes out as one string element. Any separators inside it are passed
            ' through untouched, because nothing here splits or checks the list.
            Dim results() As Object = Me.Invoke("GetWatchListPrice", New Object() {contractList})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetWatchListPrice(ByVal contractList As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same single-element array as GetWatchListPrice, with completion reported
            ' through the callback.
            Return Me.BeginInvoke("GetWatchListPrice", New Object() {contractList}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetWatchListPrice(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Any fault from the price request surfaces here rather than in
            ' BeginGetWatchListPrice.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/DeleteStockWatchList", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteStockWatchList(ByVal userid As String, ByVal pageNum As String, ByVal contract As String) As String
            ' The removal is described entirely by three string arguments. The returned string is
            ' the service's reply, and nothing here tests it for success, so callers must inspect
            ' it themselves.
            Dim results() As Object = Me.Invoke("DeleteStockWatchList", New Object() {userid, pageNum, contract})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteStockWatchList(ByVal userid As String, ByVal pageNum As String, ByVal contract As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same userid, pageNum, contract order as the synchronous delete.
            Return Me.BeginInvoke("DeleteStockWatchList", New Object() {userid, pageNum, contract}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteStockWatchList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the delete reply string from element 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/AddStockWatchList", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddStockWatchList(ByVal userid As String, ByVal pageNum As String, ByVal contract As String) As String
            ' Takes the same userid, pageNum, contract parameters in the same order as
            ' DeleteStockWatchList. On the wire, only the operation name, which sets the wrapper
            ' element and SOAP action, tells the two requests apart.
            Dim results() As Object = Me.Invoke("AddStockWatchList", New Object() {userid, pageNum, contract})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginAddStockWatchList(ByVal userid As String, ByVal pageNum As String, ByVal contract As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array order must stay identical to AddStockWatchList so that each value lands
            ' under the matching element name.
            Return Me.BeginInvoke("AddStockWatchList", New Object() {userid, pageNum, contract}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndAddStockWatchList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns element 0 of the add reply; a fault raised by the service is thrown here.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetContract5TickPrice", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetContract5TickPrice(ByVal contract As String) As String
            ' Sends one string contract element; the reply is returned as a single unparsed
            ' string.
            Dim results() As Object = Me.Invoke("GetContract5TickPrice", New Object() {contract})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetContract5TickPrice(ByVal contract As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same single-element argument array as GetContract5TickPrice.
            Return Me.BeginInvoke("GetContract5TickPrice", New Object() {contract}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetContract5TickPrice(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Collects the tick-price reply once the asynchronous exchange completes.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/InputOrderMobile", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputOrderMobile(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal Qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal openclose As Integer) As Boolean
            ' Thirteen positional values are sent, each serialized by its declared type: m, y,
            ' buy, dealer, delta and openclose as Integer, price as Double, Qty as Long, and the
            ' rest as strings. Values are matched to element names by position, so swapping m and
            ' y in this array would still serialize without error but would send each under the
            ' other's element.
            Dim results() As Object = Me.Invoke("InputOrderMobile", New Object() {accode, contract, m, y, exchange, buy, price, Qty, ae, dealer, inputby, delta, openclose})
            ' Unlike most operations here, the result is Boolean. CType of a Nothing element gives
            ' False, so a missing value cannot be told apart from a False reply.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginInputOrderMobile(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal Qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal openclose As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array must repeat the thirteen values in exactly the order of InputOrderMobile,
            ' followed by the callback and caller state as separate arguments.
            Return Me.BeginInvoke("InputOrderMobile", New Object() {accode, contract, m, y, exchange, buy, price, Qty, ae, dealer, inputby, delta, openclose}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndInputOrderMobile(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts element 0 to Boolean, with the same Nothing-to-False conversion as the
            ' synchronous form.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/CheckOCByContractMobile", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckOCByContractMobile(ByVal contract As String, ByVal side As String, ByVal openClose As String, ByVal qty As String, ByVal accode As String) As String
            ' qty is sent as a string here, whereas InputOrderMobile sends Qty as a Long, so
            ' callers must convert between the two representations themselves.
            Dim results() As Object = Me.Invoke("CheckOCByContractMobile", New Object() {contract, side, openClose, qty, accode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCheckOCByContractMobile(ByVal contract As String, ByVal side As String, ByVal openClose As String, ByVal qty As String, ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Five string values, in the same order as CheckOCByContractMobile.
            Return Me.BeginInvoke("CheckOCByContractMobile", New Object() {contract, side, openClose, qty, accode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCheckOCByContractMobile(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the check reply string from element 0 once the exchange completes.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetCommodityList_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCommodityList_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal Lang As String) As String
            ' Each _Apps operation takes PoemsID and Pwd as ordinary string parameters. Nothing in
            ' this class stores them, so every call must pass them again.
            Dim results() As Object = Me.Invoke("GetCommodityList_Apps", New Object() {PoemsID, Pwd, Lang})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetCommodityList_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal Lang As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same three-element array as GetCommodityList_Apps, including the credential values.
            Return Me.BeginInvoke("GetCommodityList_Apps", New Object() {PoemsID, Pwd, Lang}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCommodityList_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the commodity list reply as the raw string from element 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetExpiryDateList_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetExpiryDateList_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal CommodityCode As String, ByVal ContractType As String) As String
            ' CommodityCode and ContractType follow the credentials as plain strings; their
            ' accepted values are decided by the service, not checked here.
            Dim results() As Object = Me.Invoke("GetExpiryDateList_Apps", New Object() {PoemsID, Pwd, CommodityCode, ContractType})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetExpiryDateList_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal CommodityCode As String, ByVal ContractType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keeps the four-value order of GetExpiryDateList_Apps so that each value maps to the
            ' right element.
            Return Me.BeginInvoke("GetExpiryDateList_Apps", New Object() {PoemsID, Pwd, CommodityCode, ContractType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetExpiryDateList_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Any fault from the expiry lookup is thrown here.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetStrikePriceList_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStrikePriceList_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal CommodityCode As String, ByVal ContractType As String, ByVal Year As Integer, ByVal Month As Integer) As String
            ' Year and Month are Integers here, so they serialize as plain numeric text with no
            ' padding. For example, Month 3 is sent as 3, not 03, unlike the string month of
            ' NewgetContractsByCondition.
            Dim results() As Object = Me.Invoke("GetStrikePriceList_Apps", New Object() {PoemsID, Pwd, CommodityCode, ContractType, Year, Month})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetStrikePriceList_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal CommodityCode As String, ByVal ContractType As String, ByVal Year As Integer, ByVal Month As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Six values in the same order as the synchronous strike list call.
            Return Me.BeginInvoke("GetStrikePriceList_Apps", New Object() {PoemsID, Pwd, CommodityCode, ContractType, Year, Month}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetStrikePriceList_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the strike list reply string from element 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetContractCode_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetContractCode_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal CommodityCode As String, ByVal ContractType As String, ByVal Year As Integer, ByVal Month As Integer, ByVal StrikePrice As Decimal) As String
            ' Seven positional values are sent, ending with StrikePrice as a Decimal. A Decimal is
            ' written without binary floating-point rounding, so 12.5 goes out as 12.5.
            Dim results() As Object = Me.Invoke("GetContractCode_Apps", New Object() {PoemsID, Pwd, CommodityCode, ContractType, Year, Month, StrikePrice})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetContractCode_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal CommodityCode As String, ByVal ContractType As String, ByVal Year As Integer, ByVal Month As Integer, ByVal StrikePrice As Decimal, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Decimal strike stays last in the array, matching the parameter order of
            ' GetContractCode_Apps.
            Return Me.BeginInvoke("GetContractCode_Apps", New Object() {PoemsID, Pwd, CommodityCode, ContractType, Year, Month, StrikePrice}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetContractCode_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the contract code reply from element 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetContractDetailFromContractCode_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetContractDetailFromContractCode_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal ContractCode As String) As String
            ' Takes only the credentials and one ContractCode string; the detail comes back as a
            ' single string.
            Dim results() As Object = Me.Invoke("GetContractDetailFromContractCode_Apps", New Object() {PoemsID, Pwd, ContractCode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetContractDetailFromContractCode_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal ContractCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same three-element array as the synchronous detail lookup.
            Return Me.BeginInvoke("GetContractDetailFromContractCode_Apps", New Object() {PoemsID, Pwd, ContractCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetContractDetailFromContractCode_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Collects the detail reply after completion; a service fault is raised here.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetClientWatchLists_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetClientWatchLists_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String) As String
            ' In this operation Acct_no comes before Pwd, and UpdateClientWatchlistName_Apps uses
            ' a different order again, so argument order must be copied from each method's own
            ' signature rather than assumed across the _Apps family.
            Dim results() As Object = Me.Invoke("GetClientWatchLists_Apps", New Object() {PoemsID, Acct_no, Pwd})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetClientWatchLists_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keeps the PoemsID, Acct_no, Pwd order of GetClientWatchLists_Apps.
            Return Me.BeginInvoke("GetClientWatchLists_Apps", New Object() {PoemsID, Acct_no, Pwd}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetClientWatchLists_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the watch list reply string from element 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetWatchListContracts_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWatchListContracts_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal WatchlistID As String) As String
            ' WatchlistID is sent as a string even when it holds a number, so it must be formatted
            ' by the caller.
            Dim results() As Object = Me.Invoke("GetWatchListContracts_Apps", New Object() {PoemsID, Acct_no, Pwd, WatchlistID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetWatchListContracts_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal WatchlistID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Four values in the same order as GetWatchListContracts_Apps.
            Return Me.BeginInvoke("GetWatchListContracts_Apps", New Object() {PoemsID, Acct_no, Pwd, WatchlistID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetWatchListContracts_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the contracts reply from element 0 after the exchange completes.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/UpdateClientWatchlistName_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateClientWatchlistName_Apps(ByVal PoemsID As String, ByVal WatchlistID As String, ByVal WatchlistName As String, ByVal Acct_no As String, ByVal Pwd As String) As String
            ' Here WatchlistID and WatchlistName come before Acct_no and Pwd, an order that
            ' differs from the other watch list operations. Swapping values here would send an
            ' account number under the name element without any local error.
            Dim results() As Object = Me.Invoke("UpdateClientWatchlistName_Apps", New Object() {PoemsID, WatchlistID, WatchlistName, Acct_no, Pwd})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginUpdateClientWatchlistName_Apps(ByVal PoemsID As String, ByVal WatchlistID As String, ByVal WatchlistName As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Five values in exactly the order of UpdateClientWatchlistName_Apps.
            Return Me.BeginInvoke("UpdateClientWatchlistName_Apps", New Object() {PoemsID, WatchlistID, WatchlistName, Acct_no, Pwd}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUpdateClientWatchlistName_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the rename reply string; nothing here checks whether the rename succeeded.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/DeleteWatchlistContract_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteWatchlistContract_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal WatchlistID As String, ByVal Contract As String) As String
            ' Delete and insert share an identical five-parameter list and order; only the
            ' operation name distinguishes them on the wire.
            Dim results() As Object = Me.Invoke("DeleteWatchlistContract_Apps", New Object() {PoemsID, Acct_no, Pwd, WatchlistID, Contract})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteWatchlistContract_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal WatchlistID As String, ByVal Contract As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same five-element array as DeleteWatchlistContract_Apps.
            Return Me.BeginInvoke("DeleteWatchlistContract_Apps", New Object() {PoemsID, Acct_no, Pwd, WatchlistID, Contract}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteWatchlistContract_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the delete reply string from element 0, and a fault is thrown here.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/InsertWatchlistContract_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InsertWatchlistContract_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal WatchlistID As String, ByVal Contract As String) As String
            ' The argument layout matches DeleteWatchlistContract_Apps, so reusing one set of
            ' values for both calls sends the same contract to each.
            Dim results() As Object = Me.Invoke("InsertWatchlistContract_Apps", New Object() {PoemsID, Acct_no, Pwd, WatchlistID, Contract})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginInsertWatchlistContract_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal WatchlistID As String, ByVal Contract As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Five values in the same order as InsertWatchlistContract_Apps.
            Return Me.BeginInvoke("InsertWatchlistContract_Apps", New Object() {PoemsID, Acct_no, Pwd, WatchlistID, Contract}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndInsertWatchlistContract_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the insert reply string from element 0 once the asynchronous exchange has
            ' finished.
            Return CType(results(0),String)
        End Function
    End Class
End Namespace
