' Wraps a remote SOAP service as a client class, and every call goes through the inherited
' SoapHttpClientProtocol machinery. Each operation appears three times. The blocking method calls
' Invoke. The Begin method calls BeginInvoke and returns an IAsyncResult. The End method hands
' that IAsyncResult back to EndInvoke. All three look up the operation by the same string name, so
' the Begin and End forms use the message layout from the attribute on the blocking method of that
' name. Requests go to the Url set in the constructor unless the caller changes it, and each reply
' comes back as the first item of an object array, converted with CType.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebServ
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="RMSoap", [Namespace]:="http://tempuri.org/RM_OATS/RM")>  _
    Partial Public Class RM
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' The default endpoint is a local host address, so a caller reaching another server
            ' must assign Url on the instance after construction and before the first call,
            ' because each Invoke or BeginInvoke reads it when sending. One instance applies that
            ' Url, and its other inherited settings such as Timeout, to every operation below.
            Me.Url = "http://localhost/RM_OATS/RM.asmx"
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getMarginReqPerContract_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getMarginReqPerContract_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal contract As String) As String
            ' Invoke finds the operation metadata by this name and pairs the array items with the
            ' declared parameters by position. PoemsID, Pwd and contract therefore become child
            ' elements with those names inside a wrapper element named after the operation.
            ' Reordering the array without reordering the parameters would send values under the
            ' wrong element names. A SOAP fault surfaces as a SoapException and a transport
            ' failure as a WebException, so nothing is returned in those cases.
            Dim results() As Object = Me.Invoke("getMarginReqPerContract_Apps", New Object() {PoemsID, Pwd, contract})
            ' The wrapped response holds one value, the return, at index 0. CType to String leaves
            ' Nothing as Nothing, so an absent result reaches the caller as Nothing rather than an
            ' empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BegingetMarginReqPerContract_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal contract As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same request without blocking. The callback runs when the reply arrives,
            ' and asyncState rides along in the returned IAsyncResult. The caller must pass that
            ' IAsyncResult to EndgetMarginReqPerContract_Apps to get the string or any exception.
            Return Me.BeginInvoke("getMarginReqPerContract_Apps", New Object() {PoemsID, Pwd, contract}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndgetMarginReqPerContract_Apps(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits for the request started by the matching Begin call to finish. Any
            ' fault or transport error from that request is raised here, not inside the callback.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same index 0 and String conversion as the blocking form, so both paths give the
            ' caller identical results for the same reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/ReduceOrder_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReduceOrder_Apps(ByVal order_no As Long, ByVal reduceQty As Integer, ByVal withdrawBy As String, ByVal PoemsID As String, ByVal pwd As String, ByVal channel As String) As Integer
            ' order_no is a Long and reduceQty an Integer, so an order number above 2,147,483,647
            ' still fits while a quantity that large cannot. channel is sent as text here, unlike
            ' the Integer channel of GetOptionChainList_Apps.
            Dim results() As Object = Me.Invoke("ReduceOrder_Apps", New Object() {order_no, reduceQty, withdrawBy, PoemsID, pwd, channel})
            ' CType to Integer follows VB conversion rules, which turn a Nothing result into 0, so
            ' an empty reply would read as 0.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Function BeginReduceOrder_Apps(ByVal order_no As Long, ByVal reduceQty As Integer, ByVal withdrawBy As String, ByVal PoemsID As String, ByVal pwd As String, ByVal channel As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The six values must stay in the same order as the parameters of ReduceOrder_Apps,
            ' because BeginInvoke takes its element names from that method's declaration, not from
            ' this one.
            Return Me.BeginInvoke("ReduceOrder_Apps", New Object() {order_no, reduceQty, withdrawBy, PoemsID, pwd, channel}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndReduceOrder_Apps(ByVal asyncResult As System.IAsyncResult) As Integer
            ' Must receive the IAsyncResult returned by BeginReduceOrder_Apps. The Integer
            ' conversion on the next line then behaves exactly as in the blocking call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/QuoteRequest_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function QuoteRequest_Apps(ByVal PoemsID As String, ByVal pwd As String, ByVal contract As String, ByVal acct_no As String) As String
            ' Sends four strings in the order PoemsID, pwd, contract, acct_no. All four are
            ' String, so a swapped pair still compiles and is only noticed when the server
            ' answers; acct_no must stay last here and in BeginQuoteRequest_Apps.
            Dim results() As Object = Me.Invoke("QuoteRequest_Apps", New Object() {PoemsID, pwd, contract, acct_no})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginQuoteRequest_Apps(ByVal PoemsID As String, ByVal pwd As String, ByVal contract As String, ByVal acct_no As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same four strings in the same positions as QuoteRequest_Apps, followed by the
            ' callback and state that only the asynchronous path uses.
            Return Me.BeginInvoke("QuoteRequest_Apps", New Object() {PoemsID, pwd, contract, acct_no}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndQuoteRequest_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the same String the blocking call would, taken from index 0 of the completed
            ' reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/CheckLogin_Poems", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckLogin_Poems(ByVal userid As String, ByVal pwd As String) As Boolean
            ' Only a user id and password are sent. Under CType, a Nothing result would read as
            ' False, the same value a refused login gives, so the caller sees only the Boolean.
            Dim results() As Object = Me.Invoke("CheckLogin_Poems", New Object() {userid, pwd})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginCheckLogin_Poems(ByVal userid As String, ByVal pwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the login check without blocking. The Boolean is available only after
            ' EndCheckLogin_Poems is called with the returned IAsyncResult.
            Return Me.BeginInvoke("CheckLogin_Poems", New Object() {userid, pwd}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCheckLogin_Poems(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts with the same rule as the blocking form, so Nothing becomes False here as
            ' well.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetDefinedGroup", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDefinedGroup(ByVal accode As String) As String
            ' Takes only accode, while GetDefinedGroup_Poems sends the same accode plus poemsid
            ' and pwd. Both return the group as a String whose content is decided by the server.
            Dim results() As Object = Me.Invoke("GetDefinedGroup", New Object() {accode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetDefinedGroup(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' One-element array matching the single accode parameter of GetDefinedGroup.
            Return Me.BeginInvoke("GetDefinedGroup", New Object() {accode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetDefinedGroup(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetDefinedGroup_Poems", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDefinedGroup_Poems(ByVal accode As String, ByVal poemsid As String, ByVal pwd As String) As String
            ' accode comes first, then poemsid and pwd. This is the reverse of the apps-style
            ' methods above, which put PoemsID before the other values, so copying an argument
            ' list from one of those would misplace the credentials.
            Dim results() As Object = Me.Invoke("GetDefinedGroup_Poems", New Object() {accode, poemsid, pwd})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetDefinedGroup_Poems(ByVal accode As String, ByVal poemsid As String, ByVal pwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same three values in the same order as GetDefinedGroup_Poems.
            Return Me.BeginInvoke("GetDefinedGroup_Poems", New Object() {accode, poemsid, pwd}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetDefinedGroup_Poems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/SetDefinedGroup", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetDefinedGroup(ByVal list As String, ByVal accode As String) As String
            ' list goes first and accode second. Both are String, so swapping them compiles
            ' without warning and would store the account code as the list.
            Dim results() As Object = Me.Invoke("SetDefinedGroup", New Object() {list, accode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSetDefinedGroup(ByVal list As String, ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Array order list, accode must mirror SetDefinedGroup so the elements carry the right
            ' names.
            Return Me.BeginInvoke("SetDefinedGroup", New Object() {list, accode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSetDefinedGroup(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/SetDefinedGroup_Poems", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetDefinedGroup_Poems(ByVal list As String, ByVal accode As String, ByVal poemsid As String, ByVal pwd As String) As String
            ' Four strings in the order list, accode, poemsid, pwd. The extra pair follows the
            ' same trailing position as in GetDefinedGroup_Poems.
            Dim results() As Object = Me.Invoke("SetDefinedGroup_Poems", New Object() {list, accode, poemsid, pwd})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSetDefinedGroup_Poems(ByVal list As String, ByVal accode As String, ByVal poemsid As String, ByVal pwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same four values as SetDefinedGroup_Poems, followed by the asynchronous callback and
            ' state.
            Return Me.BeginInvoke("SetDefinedGroup_Poems", New Object() {list, accode, poemsid, pwd}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSetDefinedGroup_Poems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetSnapshotStockPrice", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSnapshotStockPrice(ByVal StockCode As Integer) As String
            ' StockCode is an Integer here, so a code written with leading zeros, such as 0005, is
            ' sent as 5. GetStockPrevClose_Apps takes its StockCode as a String and sends whatever
            ' text is passed.
            Dim results() As Object = Me.Invoke("GetSnapshotStockPrice", New Object() {StockCode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetSnapshotStockPrice(ByVal StockCode As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Integer StockCode is boxed into the array and serialized the same way as in the
            ' blocking call.
            Return Me.BeginInvoke("GetSnapshotStockPrice", New Object() {StockCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetSnapshotStockPrice(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetSnapshotStockPrice_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSnapshotStockPrice_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal StockCode As Integer) As String
            ' Same lookup as GetSnapshotStockPrice, with PoemsID and Pwd placed before the Integer
            ' StockCode.
            Dim results() As Object = Me.Invoke("GetSnapshotStockPrice_Apps", New Object() {PoemsID, Pwd, StockCode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetSnapshotStockPrice_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal StockCode As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Three values in the order PoemsID, Pwd, StockCode, as declared on
            ' GetSnapshotStockPrice_Apps.
            Return Me.BeginInvoke("GetSnapshotStockPrice_Apps", New Object() {PoemsID, Pwd, StockCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetSnapshotStockPrice_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetStockPrevClose_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStockPrevClose_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal StockCode As String) As String
            ' StockCode is a String in this operation, so callers holding the Integer code used by
            ' the snapshot methods must convert it, and any formatting such as leading zeros is
            ' kept as given.
            Dim results() As Object = Me.Invoke("GetStockPrevClose_Apps", New Object() {PoemsID, Pwd, StockCode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetStockPrevClose_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal StockCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Passes the String StockCode unchanged, matching the blocking form.
            Return Me.BeginInvoke("GetStockPrevClose_Apps", New Object() {PoemsID, Pwd, StockCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetStockPrevClose_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetOptionChainList_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOptionChainList_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal CommodityCode As String, ByVal Year As Integer, ByVal Month As Integer, ByVal channel As Integer) As String
            ' Year and Month are separate Integers with no check here, so a value such as Month 13
            ' reaches the server unchanged. channel is an Integer in this operation.
            Dim results() As Object = Me.Invoke("GetOptionChainList_Apps", New Object() {PoemsID, Pwd, CommodityCode, Year, Month, channel})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetOptionChainList_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal CommodityCode As String, ByVal Year As Integer, ByVal Month As Integer, ByVal channel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Six values in the declared order. Year before Month must be kept, since both are
            ' Integer and a swap would not be caught when compiling.
            Return Me.BeginInvoke("GetOptionChainList_Apps", New Object() {PoemsID, Pwd, CommodityCode, Year, Month, channel}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetOptionChainList_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/CheckLoginB2B_2", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckLoginB2B_2(ByVal userid As String, ByVal companyCode As String, ByVal pwd As String, ByVal sessionID As String) As String
            ' sessionID travels with userid, companyCode and pwd. The answer is a String rather
            ' than the Boolean of CheckLogin_Poems, so callers must read its text to learn the
            ' outcome.
            Dim results() As Object = Me.Invoke("CheckLoginB2B_2", New Object() {userid, companyCode, pwd, sessionID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCheckLoginB2B_2(ByVal userid As String, ByVal companyCode As String, ByVal pwd As String, ByVal sessionID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same four strings in the same order as CheckLoginB2B_2.
            Return Me.BeginInvoke("CheckLoginB2B_2", New Object() {userid, companyCode, pwd, sessionID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCheckLoginB2B_2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAcctType_B2B", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAcctType_B2B(ByVal userid As String, ByVal companyCode As String) As String
            ' GetAcctType_B2B, GetAcctMapping_B2B and GetAcctAdvanced_B2B share the same two
            ' String parameters and String result. They differ only in the operation name passed
            ' to Invoke, which alone selects the SOAP action and the request element.
            Dim results() As Object = Me.Invoke("GetAcctType_B2B", New Object() {userid, companyCode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAcctType_B2B(ByVal userid As String, ByVal companyCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAcctType_B2B", New Object() {userid, companyCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAcctType_B2B(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAcctMapping_B2B", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAcctMapping_B2B(ByVal userid As String, ByVal companyCode As String) As String
            ' Only the name string separates this from GetAcctType_B2B, so copying that method and
            ' forgetting to change the name would silently call the other operation.
            Dim results() As Object = Me.Invoke("GetAcctMapping_B2B", New Object() {userid, companyCode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAcctMapping_B2B(ByVal userid As String, ByVal companyCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAcctMapping_B2B", New Object() {userid, companyCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAcctMapping_B2B(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAcctAdvanced_B2B", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAcctAdvanced_B2B(ByVal userid As String, ByVal companyCode As String) As String
            ' Same two-string request as the other account lookups, sent under its own operation
            ' name.
            Dim results() As Object = Me.Invoke("GetAcctAdvanced_B2B", New Object() {userid, companyCode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAcctAdvanced_B2B(ByVal userid As String, ByVal companyCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAcctAdvanced_B2B", New Object() {userid, companyCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAcctAdvanced_B2B(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/RequestList_B2B_2", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RequestList_B2B_2(ByVal userid As String, ByVal companycode As String) As String
            ' The parameter here is spelled companycode, so the request element is named
            ' companycode, unlike companyCode in GetAcctType_B2B. XML element names are
            ' case-sensitive, so renaming the parameter on either side changes what the server
            ' receives.
            Dim results() As Object = Me.Invoke("RequestList_B2B_2", New Object() {userid, companycode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginRequestList_B2B_2(ByVal userid As String, ByVal companycode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RequestList_B2B_2", New Object() {userid, companycode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRequestList_B2B_2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetMaxDContract_B2B", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMaxDContract_B2B(ByVal userid As String, ByVal companycode As String) As Integer
            ' Returns an Integer. Through CType, a Nothing result becomes 0, which the caller
            ' cannot tell apart from a real zero.
            Dim results() As Object = Me.Invoke("GetMaxDContract_B2B", New Object() {userid, companycode})
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMaxDContract_B2B(ByVal userid As String, ByVal companycode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Request identical in shape to RequestList_B2B_2, differing only in the operation
            ' name and the Integer reply read by EndGetMaxDContract_B2B.
            Return Me.BeginInvoke("GetMaxDContract_B2B", New Object() {userid, companycode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMaxDContract_B2B(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/RecoverAllOrders_B2B_2", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecoverAllOrders_B2B_2(ByVal userid As String, ByVal companycode As String) As String
            ' Same userid and companycode pair as RequestList_B2B_2, with the lowercase element
            ' name kept.
            Dim results() As Object = Me.Invoke("RecoverAllOrders_B2B_2", New Object() {userid, companycode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginRecoverAllOrders_B2B_2(ByVal userid As String, ByVal companycode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RecoverAllOrders_B2B_2", New Object() {userid, companycode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRecoverAllOrders_B2B_2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/InputOrder_B2B_2", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputOrder_B2B_2(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal Qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal openclose As Integer, ByVal companyCode As String) As Boolean
            ' Fifteen values must match the declared order exactly: accode, contract, m, y,
            ' exchange, buy, price, Qty, ae, dealer, inputby, delta, pwd, openclose, companyCode.
            ' Several neighbours share a type, so swapping m and y, or buy and dealer, compiles
            ' and sends each value under the other's element name.
            Dim results() As Object = Me.Invoke("InputOrder_B2B_2", New Object() {accode, contract, m, y, exchange, buy, price, Qty, ae, dealer, inputby, delta, pwd, openclose, companyCode})
            ' The Boolean outcome comes from the server. A Nothing result would read as False, the
            ' same as a refused order.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginInputOrder_B2B_2(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal Qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal openclose As Integer, ByVal companyCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Repeats the fifteen values in the same order as InputOrder_B2B_2, then callback and
            ' asyncState. Any change to the parameter list must be made in both methods together.
            Return Me.BeginInvoke("InputOrder_B2B_2", New Object() {accode, contract, m, y, exchange, buy, price, Qty, ae, dealer, inputby, delta, pwd, openclose, companyCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndInputOrder_B2B_2(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Must receive the IAsyncResult from BeginInputOrder_B2B_2. Errors from the request
            ' surface here, and the Boolean is converted as in the blocking call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
    End Class
End Namespace
