' Wraps the operations of a remote SOAP web service as typed methods on a client proxy, with the
' HTTP transport and endpoint settings held by the inherited SoapHttpClientProtocol base. Each
' blocking method packs its arguments into an object array in declared order and hands the
' operation name to the inherited Invoke. Invoke serializes a document/literal wrapped request,
' posts it, and returns the reply values with the return value at index 0, which the method then
' casts. All operations but one also have a Begin/End pair: Begin starts the same request and
' returns an IAsyncResult, and the caller must pass that object to the matching End method to
' collect the converted result. Most operations return a single string whose layout is decided
' entirely by the server.
Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebServ
    
    Partial Public Class RM
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAllTransferLog", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllTransferLog(ByVal userid As String) As String
            ' Invoke uses the name passed in to find this method and read its SoapDocumentMethod
            ' attribute, then builds a wrapped literal request whose one child element carries
            ' userid. It blocks until the reply arrives, and a SOAP fault comes back as a thrown
            ' exception rather than as a return value.
            Dim results() As Object = Me.Invoke("GetAllTransferLog", New Object() {userid})
            ' Element 0 of the reply array is the operation's return value. The cast does not
            ' parse anything, so the caller gets the server's text exactly as sent and must
            ' interpret its layout itself.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAllTransferLog(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name passed here is the synchronous method's, not this Begin method's, because
            ' the base class reads the serialization attributes from the method with that name.
            ' The call returns at once, and callback runs on completion with asyncState reachable
            ' through the IAsyncResult.
            Return Me.BeginInvoke("GetAllTransferLog", New Object() {userid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAllTransferLog(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the request is still running. A transport error or SOAP fault
            ' from the call is thrown here, not from the Begin method. asyncResult must be the
            ' exact object returned by the matching Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts the reply in the same way as the blocking method, so the synchronous and
            ' asynchronous paths give callers identical values.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/ApproveOrder", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ApproveOrder(ByVal orderno As Long) As Boolean
            ' orderno is declared Long, so the serializer writes it as a 64-bit integer element.
            ' The one-element array has to line up with the single parameter declared on this
            ' method.
            Dim results() As Object = Me.Invoke("ApproveOrder", New Object() {orderno})
            ' The reply is unboxed to Boolean. If element 0 were Nothing, VB's conversion would
            ' yield False, and a caller could not tell that apart from a real False answer.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginApproveOrder(ByVal orderno As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The serializer works from ApproveOrder's signature, not from this method's. If
            ' orderno's type changed here alone, the boxed value in the array would no longer
            ' match the type the serializer expects.
            Return Me.BeginInvoke("ApproveOrder", New Object() {orderno}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndApproveOrder(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Mirrors the Boolean conversion in ApproveOrder, including the False result when the
            ' value converts from Nothing.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAgreement", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAgreement(ByVal Version As String) As String
            ' Under the Wrapped parameter style, each VB parameter name becomes the child element
            ' name in the request. Renaming Version therefore changes the XML the server receives,
            ' not just the local code.
            Dim results() As Object = Me.Invoke("GetAgreement", New Object() {Version})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAgreement(ByVal Version As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array must keep the same single element as GetAgreement, because BeginInvoke
            ' maps values to parameters by position.
            Return Me.BeginInvoke("GetAgreement", New Object() {Version}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAgreement(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAllBalance", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllBalance(ByVal accode As String) As String
            ' accode is sent as the only child element. Nothing is checked on the client, so an
            ' empty or Nothing value is serialized and the server's reply governs the outcome.
            Dim results() As Object = Me.Invoke("GetAllBalance", New Object() {accode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAllBalance(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The returned IAsyncResult is the caller's only handle for collecting this result
            ' later through EndGetAllBalance.
            Return Me.BeginInvoke("GetAllBalance", New Object() {accode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAllBalance(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAllBalance2", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllBalance2(ByVal accode As String) As String
            ' GetAllBalance2 takes the same argument as GetAllBalance but is a separate remote
            ' operation. The first attribute argument is sent as the SOAPAction header, so the two
            ' calls reach different server handlers, and only the server decides how their replies
            ' differ.
            Dim results() As Object = Me.Invoke("GetAllBalance2", New Object() {accode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAllBalance2(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pairs with EndGetAllBalance2 only. Passing this IAsyncResult to EndGetAllBalance
            ' would collect the result under the wrong operation's metadata.
            Return Me.BeginInvoke("GetAllBalance2", New Object() {accode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAllBalance2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getStockValue", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getStockValue(ByVal inAccode As String) As String
            ' This operation name starts with a lowercase letter. The string must match the
            ' declared method name exactly, initial case included, because the lookup is done by
            ' that name.
            Dim results() As Object = Me.Invoke("getStockValue", New Object() {inAccode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BegingetStockValue(ByVal inAccode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin prefix is joined directly to the lowercase name, giving
            ' BegingetStockValue. The name passed to BeginInvoke still has to be getStockValue.
            Return Me.BeginInvoke("getStockValue", New Object() {inAccode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndgetStockValue(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAvgPrice", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAvgPrice(ByVal accode As String, ByVal dayTrade As String) As String
            ' Values are matched to parameters by position, so the order accode then dayTrade must
            ' be kept. For example, accode "X" and dayTrade "Z" produce the children accode=X and
            ' dayTrade=Z. Swapping the array would send each value under the other element's name.
            Dim results() As Object = Me.Invoke("GetAvgPrice", New Object() {accode, dayTrade})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAvgPrice(ByVal accode As String, ByVal dayTrade As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two-element array in the same order as GetAvgPrice. The asynchronous request
            ' must be indistinguishable on the wire from the blocking one.
            Return Me.BeginInvoke("GetAvgPrice", New Object() {accode, dayTrade}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAvgPrice(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAvgPrice2", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAvgPrice2(ByVal accode As String, ByVal dayTrade As String) As String
            ' GetAvgPrice2 has the same signature as GetAvgPrice but its own SOAPAction and
            ' operation name. Any difference between the two results comes from the server, not
            ' from this proxy.
            Dim results() As Object = Me.Invoke("GetAvgPrice2", New Object() {accode, dayTrade})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAvgPrice2(ByVal accode As String, ByVal dayTrade As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts GetAvgPrice2 without blocking. The operation name in the string, not the
            ' Begin method's name, selects the remote operation.
            Return Me.BeginInvoke("GetAvgPrice2", New Object() {accode, dayTrade}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAvgPrice2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAvgPriceM", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAvgPriceM(ByVal accode As String, ByVal dayTrade As String) As String
            ' Another two-argument variant with a distinct action. dayTrade is a free-form String,
            ' so the client does not restrict or normalise its value before sending.
            Dim results() As Object = Me.Invoke("GetAvgPriceM", New Object() {accode, dayTrade})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAvgPriceM(ByVal accode As String, ByVal dayTrade As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback may run on a thread other than the caller's, so any shared state it
            ' touches needs its own coordination.
            Return Me.BeginInvoke("GetAvgPriceM", New Object() {accode, dayTrade}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAvgPriceM(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetShortCall", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetShortCall(ByVal accode As String) As String
            ' GetShortCall sends one accode element and returns the server's string unchanged.
            Dim results() As Object = Me.Invoke("GetShortCall", New Object() {accode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetShortCall(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' asyncState is carried unchanged to the callback and to the IAsyncResult, so callers
            ' can use it to identify which account the reply belongs to.
            Return Me.BeginInvoke("GetShortCall", New Object() {accode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetShortCall(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAvgPrice3", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAvgPrice3(ByVal accode As String, ByVal dayTrade As String) As String
            ' A third averaging variant with the same argument order as the others. Only its
            ' operation name and SOAPAction set it apart.
            Dim results() As Object = Me.Invoke("GetAvgPrice3", New Object() {accode, dayTrade})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAvgPrice3(ByVal accode As String, ByVal dayTrade As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keeps the accode, dayTrade order that GetAvgPrice3's signature defines.
            Return Me.BeginInvoke("GetAvgPrice3", New Object() {accode, dayTrade}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAvgPrice3(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAvgPriceFinal_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAvgPriceFinal_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal accode As String, ByVal contract As String) As String
            ' Four strings go out as child elements in the order PoemsID, Pwd, accode, contract.
            ' Any reordering of the array would put each value under a neighbouring element's
            ' name.
            Dim results() As Object = Me.Invoke("GetAvgPriceFinal_Apps", New Object() {PoemsID, Pwd, accode, contract})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAvgPriceFinal_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal accode As String, ByVal contract As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous form repeats the four-value array exactly. A missing element would
            ' leave it shorter than the parameter list the serializer reads from
            ' GetAvgPriceFinal_Apps.
            Return Me.BeginInvoke("GetAvgPriceFinal_Apps", New Object() {PoemsID, Pwd, accode, contract}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAvgPriceFinal_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAvgPriceFinal", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAvgPriceFinal(ByVal accode As String, ByVal contract As String, ByVal isDayTrade As String) As String
            ' isDayTrade is a String rather than a Boolean, so whatever text the caller supplies
            ' is sent verbatim. The client gives no meaning to any particular value.
            Dim results() As Object = Me.Invoke("GetAvgPriceFinal", New Object() {accode, contract, isDayTrade})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAvgPriceFinal(ByVal accode As String, ByVal contract As String, ByVal isDayTrade As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Three values in the order accode, contract, isDayTrade, matching GetAvgPriceFinal's
            ' parameters one for one.
            Return Me.BeginInvoke("GetAvgPriceFinal", New Object() {accode, contract, isDayTrade}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAvgPriceFinal(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetDefaultContracts", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDefaultContracts() As String
            ' New Object(-1) {} has an upper bound of -1, which means zero elements, matching an
            ' operation with no parameters. The wrapper element goes out with no children.
            Dim results() As Object = Me.Invoke("GetDefaultContracts", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetDefaultContracts(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The empty array is still required, because BeginInvoke always takes a parameter
            ' array even when the operation has nothing to send.
            Return Me.BeginInvoke("GetDefaultContracts", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetDefaultContracts(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetDefaultContracts_Poems", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDefaultContracts_Poems(ByVal poemsid As String, ByVal pwd As String) As String
            ' The two strings poemsid and pwd are sent in that order as plain element text,
            ' escaped only as XML serialization requires.
            Dim results() As Object = Me.Invoke("GetDefaultContracts_Poems", New Object() {poemsid, pwd})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetDefaultContracts_Poems(ByVal poemsid As String, ByVal pwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two-value array as GetDefaultContracts_Poems. The order must not change, for
            ' the positional mapping reasons noted above.
            Return Me.BeginInvoke("GetDefaultContracts_Poems", New Object() {poemsid, pwd}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetDefaultContracts_Poems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetWDSIP", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWDSIP(ByVal FeederName As String, ByVal Location As String) As String
            ' FeederName comes before Location in both the signature and the array. Each string is
            ' sent as its own child element named after its parameter.
            Dim results() As Object = Me.Invoke("GetWDSIP", New Object() {FeederName, Location})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetWDSIP(ByVal FeederName As String, ByVal Location As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Async counterpart of GetWDSIP. The reply text is collected through EndGetWDSIP.
            Return Me.BeginInvoke("GetWDSIP", New Object() {FeederName, Location}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetWDSIP(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetLastTradingDate", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLastTradingDate() As String
            ' Sends a parameterless request. Any date in the reply is still a string, and turning
            ' it into a date value is left to the caller.
            Dim results() As Object = Me.Invoke("GetLastTradingDate", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetLastTradingDate(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Empty parameter array, as with the other operations that take no arguments.
            Return Me.BeginInvoke("GetLastTradingDate", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetLastTradingDate(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetMarginFactor", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMarginFactor() As String
            ' No arguments are sent. The factor comes back as text, so any numeric parsing happens
            ' in calling code and fails there if the server's format changes.
            Dim results() As Object = Me.Invoke("GetMarginFactor", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMarginFactor(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the parameterless GetMarginFactor request. It has no input to validate.
            Return Me.BeginInvoke("GetMarginFactor", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMarginFactor(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetExpiryDate", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetExpiryDate() As String
            ' Another parameterless operation whose string result is passed through unconverted.
            Dim results() As Object = Me.Invoke("GetExpiryDate", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetExpiryDate(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Any fault raised by the server for this request surfaces only when EndGetExpiryDate
            ' is called.
            Return Me.BeginInvoke("GetExpiryDate", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetExpiryDate(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetB2BInfo", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetB2BInfo(ByVal Companycode As String) As String
            ' Companycode is sent as the single child element and its reply string is returned as
            ' is.
            Dim results() As Object = Me.Invoke("GetB2BInfo", New Object() {Companycode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetB2BInfo(ByVal Companycode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pairs only with EndGetB2BInfo, through the IAsyncResult returned here.
            Return Me.BeginInvoke("GetB2BInfo", New Object() {Companycode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetB2BInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetLatestVersion", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLatestVersion(ByVal userid As String) As String
            ' userid goes out as the only argument. The version string in the reply is not
            ' compared or parsed here.
            Dim results() As Object = Me.Invoke("GetLatestVersion", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetLatestVersion(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the version request without blocking, for example so the caller can keep
            ' other work running while it waits.
            Return Me.BeginInvoke("GetLatestVersion", New Object() {userid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetLatestVersion(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getMarginReqPerContract", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getMarginReqPerContract(ByVal cont As String) As String
            ' The contract code is taken as a String named cont. Because of the Wrapped style, the
            ' request element is also named cont.
            Dim results() As Object = Me.Invoke("getMarginReqPerContract", New Object() {cont})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BegingetMarginReqPerContract(ByVal cont As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Lowercase operation name again. The string must stay getMarginReqPerContract to
            ' match the declared method.
            Return Me.BeginInvoke("getMarginReqPerContract", New Object() {cont}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndgetMarginReqPerContract(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getMarginByOrderNo", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getMarginByOrderNo(ByVal inOrderNo As String) As String
            ' The order number is passed as a String here, unlike ApproveOrder's Long, so it is
            ' serialized as text and is not checked for being numeric.
            Dim results() As Object = Me.Invoke("getMarginByOrderNo", New Object() {inOrderNo})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BegingetMarginByOrderNo(ByVal inOrderNo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same lowercase-name rule as the other get-prefixed operations. It pairs with
            ' EndgetMarginByOrderNo.
            Return Me.BeginInvoke("getMarginByOrderNo", New Object() {inOrderNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndgetMarginByOrderNo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetMaxDContract", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMaxDContract(ByVal userid As String) As Integer
            ' userid is the only argument. Unlike the string operations, the reply is typed as an
            ' integer by the serializer.
            Dim results() As Object = Me.Invoke("GetMaxDContract", New Object() {userid})
            ' Unboxes to Integer. Should element 0 be Nothing, VB's conversion gives 0, which
            ' callers cannot tell apart from a real zero.
            Return CType(results(0),Integer)
        End Function
        
    End Class
    
End Namespace
