' Wraps calls to a remote SOAP web service in a client proxy class, so callers can run each remote
' operation as an ordinary method call. Each operation appears up to three ways: a synchronous
' method marked with a SOAP document attribute, and a Begin/End pair that runs the same operation
' asynchronously. Every method packs its arguments into an object array, in parameter order, and
' hands it with the operation name to the inherited Invoke, BeginInvoke or EndInvoke. The first
' element of the returned array is then cast to the declared return type. The instance keeps no
' state of its own beyond what the inherited protocol class holds.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebServ
    
    Partial Public Class RM
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Starts the SetDefinedGroup call without blocking and returns at once with an
        ''' IAsyncResult. Pass that handle to EndSetDefinedGroup to get the reply. The callback, if
        ''' given, runs when the response arrives, and asyncState is passed through to it unchanged.
        ''' </summary>
        Public Function BeginSetDefinedGroup(ByVal list As String, ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The operation name string must match a method on this class that carries the SOAP
            ' attributes, because the inherited protocol looks up the request and response layout
            ' by that name.
            Return Me.BeginInvoke("SetDefinedGroup", New Object() {list, accode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the call started by BeginSetDefinedGroup finishes. It must receive the
        ''' exact IAsyncResult that Begin returned. A SOAP fault or transport error raised during
        ''' the call is thrown here rather than in Begin.
        ''' </summary>
        Public Function EndSetDefinedGroup(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke returns the deserialized out values of the response, with the operation's
            ' return value in element zero.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' If the service sends back no value, element zero is Nothing and the cast yields
            ' Nothing, not an empty string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The attribute sets the SOAP action and the request and response namespaces. Wrapped
        ''' style puts each argument inside an element named after the operation. Literal use sends
        ''' plain XML without SOAP encoding type annotations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/SetDefinedGroup_Poems", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetDefinedGroup_Poems(ByVal list As String, ByVal accode As String, ByVal poemsid As String, ByVal pwd As String) As String
            ' The array order must match the parameter order of the signature, since the wrapped
            ' request writes the child elements in that sequence. For example, list, accode,
            ' poemsid, pwd become four child elements in that order.
            Dim results() As Object = Me.Invoke("SetDefinedGroup_Poems", New Object() {list, accode, poemsid, pwd})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The asynchronous form takes the same four values as SetDefinedGroup_Poems, in the same
        ''' order, plus the callback and state. It reuses the attribute metadata of the synchronous
        ''' method with that name.
        ''' </summary>
        Public Function BeginSetDefinedGroup_Poems(ByVal list As String, ByVal accode As String, ByVal poemsid As String, ByVal pwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SetDefinedGroup_Poems", New Object() {list, accode, poemsid, pwd}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs only with an IAsyncResult from BeginSetDefinedGroup_Poems. It returns the same
        ''' string the synchronous call would have returned.
        ''' </summary>
        Public Function EndSetDefinedGroup_Poems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Here the stock code is declared as an Integer, so it is serialized as an XML integer.
        ''' GetStockPrevClose_Apps takes its stock code as a String instead.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetSnapshotStockPrice", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSnapshotStockPrice(ByVal StockCode As Integer) As String
            ' The one-element array carries the boxed integer stock code. The reply comes back as
            ' a single string that is returned without further parsing.
            Dim results() As Object = Me.Invoke("GetSnapshotStockPrice", New Object() {StockCode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts GetSnapshotStockPrice asynchronously with the same integer stock code. The result
        ''' is collected with EndGetSnapshotStockPrice.
        ''' </summary>
        Public Function BeginGetSnapshotStockPrice(ByVal StockCode As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSnapshotStockPrice", New Object() {StockCode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the snapshot price call and rethrows any fault raised while it ran.
        ''' </summary>
        Public Function EndGetSnapshotStockPrice(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' This variant of the snapshot price call sends the PoemsID and Pwd values ahead of the
        ''' stock code in the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetSnapshotStockPrice_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSnapshotStockPrice_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal StockCode As Integer) As String
            ' The argument order is PoemsID, Pwd, StockCode. Swapping the first two would still
            ' compile, because both are strings, but the values would land in the wrong request
            ' elements.
            Dim results() As Object = Me.Invoke("GetSnapshotStockPrice_Apps", New Object() {PoemsID, Pwd, StockCode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The asynchronous counterpart of GetSnapshotStockPrice_Apps, with an identical argument
        ''' order.
        ''' </summary>
        Public Function BeginGetSnapshotStockPrice_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal StockCode As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSnapshotStockPrice_Apps", New Object() {PoemsID, Pwd, StockCode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the string that EndInvoke placed first in the results array.
        ''' </summary>
        Public Function EndGetSnapshotStockPrice_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes the stock code as a String, unlike the snapshot price calls, so leading zeros or
        ''' non-numeric codes reach the service as written.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetStockPrevClose_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStockPrevClose_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal StockCode As String) As String
            ' Three strings are sent in the order PoemsID, Pwd, StockCode, and one string comes
            ' back.
            Dim results() As Object = Me.Invoke("GetStockPrevClose_Apps", New Object() {PoemsID, Pwd, StockCode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts GetStockPrevClose_Apps without blocking. Finish it with
        ''' EndGetStockPrevClose_Apps.
        ''' </summary>
        Public Function BeginGetStockPrevClose_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal StockCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStockPrevClose_Apps", New Object() {PoemsID, Pwd, StockCode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the previous-close call started by BeginGetStockPrevClose_Apps.
        ''' </summary>
        Public Function EndGetStockPrevClose_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Year, Month and channel are integers and are sent as-is. No range check is done here, so
        ''' values such as a month of 13 reach the service unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetOptionChainList_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOptionChainList_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal CommodityCode As String, ByVal Year As Integer, ByVal Month As Integer, ByVal channel As Integer) As String
            ' Six arguments go into the wrapped request in signature order: PoemsID, Pwd,
            ' CommodityCode, Year, Month, channel.
            Dim results() As Object = Me.Invoke("GetOptionChainList_Apps", New Object() {PoemsID, Pwd, CommodityCode, Year, Month, channel})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The asynchronous form of GetOptionChainList_Apps, taking the same six values in the same
        ''' order.
        ''' </summary>
        Public Function BeginGetOptionChainList_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal CommodityCode As String, ByVal Year As Integer, ByVal Month As Integer, ByVal channel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetOptionChainList_Apps", New Object() {PoemsID, Pwd, CommodityCode, Year, Month, channel}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the option chain call and returns its string reply unchanged.
        ''' </summary>
        Public Function EndGetOptionChainList_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends the user, company code, password and session ID in one request. The outcome is
        ''' returned as a string, not as a Boolean, so callers must interpret its contents
        ''' themselves.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/CheckLoginB2B_2", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckLoginB2B_2(ByVal userid As String, ByVal companyCode As String, ByVal pwd As String, ByVal sessionID As String) As String
            ' The order is userid, companyCode, pwd, sessionID. All four are strings, so a swapped
            ' order would only show up at run time.
            Dim results() As Object = Me.Invoke("CheckLoginB2B_2", New Object() {userid, companyCode, pwd, sessionID})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The asynchronous counterpart of CheckLoginB2B_2, with the same four string arguments.
        ''' </summary>
        Public Function BeginCheckLoginB2B_2(ByVal userid As String, ByVal companyCode As String, ByVal pwd As String, ByVal sessionID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckLoginB2B_2", New Object() {userid, companyCode, pwd, sessionID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the login check and surfaces any fault from the service here.
        ''' </summary>
        Public Function EndCheckLoginB2B_2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends the user ID and company code and returns the service's reply as a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAcctType_B2B", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAcctType_B2B(ByVal userid As String, ByVal companyCode As String) As String
            Dim results() As Object = Me.Invoke("GetAcctType_B2B", New Object() {userid, companyCode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts GetAcctType_B2B asynchronously. Complete it with EndGetAcctType_B2B.
        ''' </summary>
        Public Function BeginGetAcctType_B2B(ByVal userid As String, ByVal companyCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAcctType_B2B", New Object() {userid, companyCode}, callback, asyncState)
        End Function
        
        Public Function EndGetAcctType_B2B(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Uses the same two-string request shape as GetAcctType_B2B but calls a different
        ''' operation, so only the name string and the SOAP action tell the two apart.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAcctMapping_B2B", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAcctMapping_B2B(ByVal userid As String, ByVal companyCode As String) As String
            Dim results() As Object = Me.Invoke("GetAcctMapping_B2B", New Object() {userid, companyCode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The asynchronous form of GetAcctMapping_B2B.
        ''' </summary>
        Public Function BeginGetAcctMapping_B2B(ByVal userid As String, ByVal companyCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAcctMapping_B2B", New Object() {userid, companyCode}, callback, asyncState)
        End Function
        
        Public Function EndGetAcctMapping_B2B(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Another two-argument user and company lookup, returning a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAcctAdvanced_B2B", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAcctAdvanced_B2B(ByVal userid As String, ByVal companyCode As String) As String
            Dim results() As Object = Me.Invoke("GetAcctAdvanced_B2B", New Object() {userid, companyCode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The asynchronous form of GetAcctAdvanced_B2B.
        ''' </summary>
        Public Function BeginGetAcctAdvanced_B2B(ByVal userid As String, ByVal companyCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAcctAdvanced_B2B", New Object() {userid, companyCode}, callback, asyncState)
        End Function
        
        Public Function EndGetAcctAdvanced_B2B(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The parameter is spelled companycode here, and that spelling becomes the wrapped element
        ''' name, because the serializer takes element names from the parameter names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/RequestList_B2B_2", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RequestList_B2B_2(ByVal userid As String, ByVal companycode As String) As String
            Dim results() As Object = Me.Invoke("RequestList_B2B_2", New Object() {userid, companycode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The asynchronous form of RequestList_B2B_2, using the same lower-case companycode
        ''' argument.
        ''' </summary>
        Public Function BeginRequestList_B2B_2(ByVal userid As String, ByVal companycode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RequestList_B2B_2", New Object() {userid, companycode}, callback, asyncState)
        End Function
        
        Public Function EndRequestList_B2B_2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Unlike the other lookups, this one returns an Integer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetMaxDContract_B2B", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMaxDContract_B2B(ByVal userid As String, ByVal companycode As String) As Integer
            Dim results() As Object = Me.Invoke("GetMaxDContract_B2B", New Object() {userid, companycode})
            ' An Integer cast of Nothing gives 0, so a missing return value reads as zero rather
            ' than raising an error.
            Return CType(results(0),Integer)
        End Function
        
        Public Function BeginGetMaxDContract_B2B(ByVal userid As String, ByVal companycode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMaxDContract_B2B", New Object() {userid, companycode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes GetMaxDContract_B2B. Like the synchronous form, it yields 0 when element zero
        ''' is Nothing.
        ''' </summary>
        Public Function EndGetMaxDContract_B2B(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Takes the user ID and company code and returns the service's reply as one string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/RecoverAllOrders_B2B_2", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecoverAllOrders_B2B_2(ByVal userid As String, ByVal companycode As String) As String
            Dim results() As Object = Me.Invoke("RecoverAllOrders_B2B_2", New Object() {userid, companycode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The asynchronous form of RecoverAllOrders_B2B_2.
        ''' </summary>
        Public Function BeginRecoverAllOrders_B2B_2(ByVal userid As String, ByVal companycode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RecoverAllOrders_B2B_2", New Object() {userid, companycode}, callback, asyncState)
        End Function
        
        Public Function EndRecoverAllOrders_B2B_2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes fifteen arguments of mixed types. price is serialized as a double and Qty as a
        ''' 64-bit long, and the result comes back as a Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/InputOrder_B2B_2", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputOrder_B2B_2(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal Qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal openclose As Integer, ByVal companyCode As String) As Boolean
            ' The array must list all fifteen values in signature order, from accode through
            ' companyCode. Several neighbouring arguments share a type, such as m, y and buy, so a
            ' misordering would not be caught at compile time.
            Dim results() As Object = Me.Invoke("InputOrder_B2B_2", New Object() {accode, contract, m, y, exchange, buy, price, Qty, ae, dealer, inputby, delta, pwd, openclose, companyCode})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The asynchronous form of InputOrder_B2B_2, taking the same fifteen values followed by
        ''' the callback and state.
        ''' </summary>
        Public Function BeginInputOrder_B2B_2(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal Qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal openclose As Integer, ByVal companyCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InputOrder_B2B_2", New Object() {accode, contract, m, y, exchange, buy, price, Qty, ae, dealer, inputby, delta, pwd, openclose, companyCode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the order submission. A fault from the service is thrown here instead of being
        ''' turned into False.
        ''' </summary>
        Public Function EndInputOrder_B2B_2(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A Boolean cast of Nothing gives False, so a missing return value reads the same as
            ' an explicit False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The contract comes before the user ID in this request, the reverse of the user-first
        ''' order used by the account lookups.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/QuoteRequest_B2B", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function QuoteRequest_B2B(ByVal contract As String, ByVal userid As String) As String
            Dim results() As Object = Me.Invoke("QuoteRequest_B2B", New Object() {contract, userid})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The asynchronous form of QuoteRequest_B2B, taking contract first and then userid.
        ''' </summary>
        Public Function BeginQuoteRequest_B2B(ByVal contract As String, ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("QuoteRequest_B2B", New Object() {contract, userid}, callback, asyncState)
        End Function
        
        Public Function EndQuoteRequest_B2B(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The only operation here keyed by company code alone, with no user ID.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetCompanyAE_B2B", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCompanyAE_B2B(ByVal companyCode As String) As String
            Dim results() As Object = Me.Invoke("GetCompanyAE_B2B", New Object() {companyCode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The asynchronous form of GetCompanyAE_B2B.
        ''' </summary>
        Public Function BeginGetCompanyAE_B2B(ByVal companyCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCompanyAE_B2B", New Object() {companyCode}, callback, asyncState)
        End Function
        
        Public Function EndGetCompanyAE_B2B(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes no arguments, so the request wrapper element has no children.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetEXEInfoB2B_2", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEXEInfoB2B_2() As String
            ' New Object(-1) {} creates an array with zero elements, because -1 is the upper
            ' bound. Passing Nothing instead would not give the same empty argument list.
            Dim results() As Object = Me.Invoke("GetEXEInfoB2B_2", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetEXEInfoB2B_2(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous form also sends an empty argument array, followed by the callback
            ' and state.
            Return Me.BeginInvoke("GetEXEInfoB2B_2", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes GetEXEInfoB2B_2 and returns the first result element as a string, or Nothing
        ''' if the service sent no value.
        ''' </summary>
        Public Function EndGetEXEInfoB2B_2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
    End Class
    
End Namespace
