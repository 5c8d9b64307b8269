' Wraps a remote SOAP service so that each of its operations looks like an ordinary method on RM.
' Each operation comes in three forms. The blocking form packs its arguments into an Object array
' and hands them to Invoke. The Begin form starts the same request without waiting, and the End
' form collects the reply. All three forms go through the SoapHttpClientProtocol base class, which
' serializes the arguments as a wrapped, literal document and returns the reply values as an
' Object array. With Option Strict Off, each CType on the reply is checked only at run time, so a
' wrong target type fails when the call returns rather than at compile time.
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
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/InputOrder_B2B_3", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputOrder_B2B_3(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal Qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal openclose As Integer, ByVal companyCode As String, ByVal userID As String) As Boolean
            ' Invoke finds this operation's serialization settings by the method name passed as
            ' the first argument, so that string must equal this method's own name. Renaming the
            ' method without changing the string makes the call fail at run time. The sixteen
            ' values are paired with the declared parameters by position, so a parameter that is
            ' added or moved must move here too. A SOAP fault in the reply is thrown as
            ' SoapException; a network or HTTP failure is thrown as WebException.
            Dim results() As Object = Me.Invoke("InputOrder_B2B_3", New Object() {accode, contract, m, y, exchange, buy, price, Qty, ae, dealer, inputby, delta, pwd, openclose, companyCode, userID})
            ' The reply array holds the return value at index 0, and any ByRef values would follow
            ' it; there are none here. Because Option Strict is off, CType turns a Nothing slot
            ' into False rather than throwing.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginInputOrder_B2B_3(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal Qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal openclose As Integer, ByVal companyCode As String, ByVal userID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke reuses the settings of the attributed InputOrder_B2B_3 found by the same
            ' name, so this method needs no attribute of its own. It returns at once. The callback
            ' runs when the reply arrives, and asyncState comes back as the AsyncState of the
            ' returned IAsyncResult. Its argument array must stay identical in order to the one in
            ' the blocking call.
            Return Me.BeginInvoke("InputOrder_B2B_3", New Object() {accode, contract, m, y, exchange, buy, price, Qty, ae, dealer, inputby, delta, pwd, openclose, companyCode, userID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndInputOrder_B2B_3(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' EndInvoke blocks until the request finishes if it has not finished yet. It throws
            ' here any fault or transport error that happened during the call, so error handling
            ' for the asynchronous path belongs around this call, not around the Begin call. Pass
            ' it the IAsyncResult from BeginInputOrder_B2B_3.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The same unpacking as the blocking form: the return value sits at slot 0 and is
            ' converted to Boolean.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/QuoteRequest_B2B", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function QuoteRequest_B2B(ByVal contract As String, ByVal userid As String) As String
            ' Sends contract before userid. Swapping the two strings would still serialize without
            ' error but would fill the wrong elements of the request.
            Dim results() As Object = Me.Invoke("QuoteRequest_B2B", New Object() {contract, userid})
            ' For a String target, CType leaves Nothing as Nothing; it does not substitute an
            ' empty string, so callers must handle both.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginQuoteRequest_B2B(ByVal contract As String, ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same name and argument order as QuoteRequest_B2B; the reply is read later by
            ' EndQuoteRequest_B2B.
            Return Me.BeginInvoke("QuoteRequest_B2B", New Object() {contract, userid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndQuoteRequest_B2B(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Slot 0 carries the string reply; Nothing passes through unchanged.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetEXEInfoB2B_2", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEXEInfoB2B_2() As String
            ' New Object(-1) {} is a zero-length array: an upper bound of -1 gives 0 elements. The
            ' request therefore carries only the wrapper element for the operation, with nothing
            ' inside it.
            Dim results() As Object = Me.Invoke("GetEXEInfoB2B_2", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetEXEInfoB2B_2(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The empty array must match the blocking form, because the operation declares no
            ' parameters.
            Return Me.BeginInvoke("GetEXEInfoB2B_2", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetEXEInfoB2B_2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts the single reply value to String; no further parsing happens on the client.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAgreement_B2B", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAgreement_B2B(ByVal Version As String, ByVal companyCode As String) As String
            ' Sends Version and companyCode in that order as two string elements; the client does
            ' not check either value.
            Dim results() As Object = Me.Invoke("GetAgreement_B2B", New Object() {Version, companyCode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAgreement_B2B(ByVal Version As String, ByVal companyCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two-element array as GetAgreement_B2B; the reply is collected by
            ' EndGetAgreement_B2B.
            Return Me.BeginInvoke("GetAgreement_B2B", New Object() {Version, companyCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAgreement_B2B(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetLauncherInfo_B2B_2", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLauncherInfo_B2B_2() As String
            ' An operation with no arguments, so the argument array is empty, the same as in
            ' GetEXEInfoB2B_2.
            Dim results() As Object = Me.Invoke("GetLauncherInfo_B2B_2", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetLauncherInfo_B2B_2(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetLauncherInfo_B2B_2", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetLauncherInfo_B2B_2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the reply text as received; any structure inside it has to be parsed by the
            ' caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAvgPrice_Apps_2", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAvgPrice_Apps_2(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal dayTrade As String) As String
            ' GetAvgPrice_Apps_2 and GetAvgPrice_Apps_3 have identical signatures and differ only
            ' in the operation name. Changing the name string therefore silently sends the same
            ' four values to the other remote operation.
            Dim results() As Object = Me.Invoke("GetAvgPrice_Apps_2", New Object() {PoemsID, Acct_no, Pwd, dayTrade})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAvgPrice_Apps_2(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal dayTrade As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the _2 operation asynchronously with the same four strings, in the same
            ' order, as the blocking form.
            Return Me.BeginInvoke("GetAvgPrice_Apps_2", New Object() {PoemsID, Acct_no, Pwd, dayTrade}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAvgPrice_Apps_2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAvgPrice_Apps_3", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAvgPrice_Apps_3(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal dayTrade As String) As String
            ' Same four arguments as GetAvgPrice_Apps_2, but the request goes to the _3 operation
            ' with its own SOAPAction.
            Dim results() As Object = Me.Invoke("GetAvgPrice_Apps_3", New Object() {PoemsID, Acct_no, Pwd, dayTrade})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAvgPrice_Apps_3(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal dayTrade As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAvgPrice_Apps_3", New Object() {PoemsID, Acct_no, Pwd, dayTrade}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAvgPrice_Apps_3(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The reply is converted to String; Nothing is left as Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetDailySuvNote", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDailySuvNote(ByVal accode As String) As String()
            ' This is the only operation in the class with an array result. The serializer builds
            ' the String() from the repeated elements of the reply.
            Dim results() As Object = Me.Invoke("GetDailySuvNote", New Object() {accode})
            ' CType to String() is a reference conversion: it succeeds only if slot 0 already
            ' holds a string array, and Nothing stays Nothing. Check for Nothing before reading
            ' Length.
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Function BeginGetDailySuvNote(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDailySuvNote", New Object() {accode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetDailySuvNote(ByVal asyncResult As System.IAsyncResult) As String()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The asynchronous result goes through the same String() conversion, so the same
            ' Nothing check applies.
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/SetDailySuvNote", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetDailySuvNote(ByVal accode As String, ByVal dailyMsg As String) As Boolean
            ' Sends dailyMsg exactly as given. Any length limit or escaping is left to XML
            ' serialization and to the remote side.
            Dim results() As Object = Me.Invoke("SetDailySuvNote", New Object() {accode, dailyMsg})
            ' Boolean result; a Nothing slot converts to False under Option Strict Off, the same
            ' as in InputOrder_B2B_3.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginSetDailySuvNote(ByVal accode As String, ByVal dailyMsg As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SetDailySuvNote", New Object() {accode, dailyMsg}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSetDailySuvNote(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetNotionalCheckingInfo", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetNotionalCheckingInfo() As String
            ' GetNotionalCheckingInfo, GetNotionalLUT and GetTotNotionalLUT all take no arguments
            ' and return a String. They differ only in the operation name passed here and in their
            ' attributes.
            Dim results() As Object = Me.Invoke("GetNotionalCheckingInfo", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetNotionalCheckingInfo(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetNotionalCheckingInfo", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetNotionalCheckingInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetNotionalLUT", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetNotionalLUT() As String
            ' An empty argument array; the name string must equal GetNotionalLUT so that Invoke
            ' finds this method's settings.
            Dim results() As Object = Me.Invoke("GetNotionalLUT", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetNotionalLUT(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetNotionalLUT", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetNotionalLUT(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetTotNotionalLUT", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTotNotionalLUT() As String
            ' The same no-argument pattern, sent as the GetTotNotionalLUT operation.
            Dim results() As Object = Me.Invoke("GetTotNotionalLUT", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetTotNotionalLUT(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTotNotionalLUT", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTotNotionalLUT(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetOSNotionalValues", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOSNotionalValues(ByVal accode As String, ByVal contract As String) As String
            ' Sends accode followed by contract.
            Dim results() As Object = Me.Invoke("GetOSNotionalValues", New Object() {accode, contract})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetOSNotionalValues(ByVal accode As String, ByVal contract As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetOSNotionalValues", New Object() {accode, contract}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetOSNotionalValues(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The reply is converted to String from slot 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/IsMaintenancePeriod", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsMaintenancePeriod() As String
            ' Although the name reads like a yes/no question, the declared result is a String, not
            ' a Boolean. Callers have to interpret the returned text themselves.
            Dim results() As Object = Me.Invoke("IsMaintenancePeriod", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginIsMaintenancePeriod(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("IsMaintenancePeriod", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndIsMaintenancePeriod(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the text unchanged; no conversion to Boolean happens here.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/ModifyOrder_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ModifyOrder_Apps(ByVal order_no As Long, ByVal reduceQty As Integer, ByVal newPrice As Double, ByVal newQty As Integer, ByVal withdrawBy As String, ByVal PoemsID As String, ByVal pwd As String, ByVal channel As String) As Integer
            ' The arguments mix Long, Integer, Double and String values. Each value type is boxed
            ' into the Object array and written with its declared type, so the array order must
            ' follow the parameter list exactly. A Long placed where an Integer is declared would
            ' break serialization.
            Dim results() As Object = Me.Invoke("ModifyOrder_Apps", New Object() {order_no, reduceQty, newPrice, newQty, withdrawBy, PoemsID, pwd, channel})
            ' An Integer result; CType turns a Nothing slot into 0, which cannot be told apart
            ' from a real 0 reply.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Function BeginModifyOrder_Apps(ByVal order_no As Long, ByVal reduceQty As Integer, ByVal newPrice As Double, ByVal newQty As Integer, ByVal withdrawBy As String, ByVal PoemsID As String, ByVal pwd As String, ByVal channel As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Boxes the same eight values in the same order as ModifyOrder_Apps. The callback and
            ' asyncState are handled by BeginInvoke and are not sent in the request.
            Return Me.BeginInvoke("ModifyOrder_Apps", New Object() {order_no, reduceQty, newPrice, newQty, withdrawBy, PoemsID, pwd, channel}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndModifyOrder_Apps(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' EndInvoke throws any error from the modify request; the Integer comes from slot 0.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetCoveredStockQty", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCoveredStockQty(ByVal accode As String, ByVal orderNo As String) As String
            ' orderNo is sent as a String here, while ModifyOrder_Apps sends order_no as a Long.
            ' Each operation keeps its own declared type.
            Dim results() As Object = Me.Invoke("GetCoveredStockQty", New Object() {accode, orderNo})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetCoveredStockQty(ByVal accode As String, ByVal orderNo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCoveredStockQty", New Object() {accode, orderNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCoveredStockQty(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The reply is converted to String; any quantity inside it arrives as text, not as a
            ' number.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetPOEMSAmdOrders", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPOEMSAmdOrders(ByVal userid As String, ByVal allStatus As Boolean) As String
            ' allStatus is serialized as a schema boolean, written as true or false.
            Dim results() As Object = Me.Invoke("GetPOEMSAmdOrders", New Object() {userid, allStatus})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetPOEMSAmdOrders(ByVal userid As String, ByVal allStatus As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPOEMSAmdOrders", New Object() {userid, allStatus}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetPOEMSAmdOrders(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the reply for GetPOEMSAmdOrders as a String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetMarginCallReport", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMarginCallReport(ByVal userid As String) As String
            ' Takes only userid. GetMarginCallReport_B2B is the same request with a companyCode
            ' added.
            Dim results() As Object = Me.Invoke("GetMarginCallReport", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMarginCallReport(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMarginCallReport", New Object() {userid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMarginCallReport(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetMarginCallReport_B2B", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMarginCallReport_B2B(ByVal userid As String, ByVal companyCode As String) As String
            ' Sends userid before companyCode. The operation name must stay
            ' GetMarginCallReport_B2B so the request does not go to the single-argument operation.
            Dim results() As Object = Me.Invoke("GetMarginCallReport_B2B", New Object() {userid, companyCode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMarginCallReport_B2B(ByVal userid As String, ByVal companyCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMarginCallReport_B2B", New Object() {userid, companyCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMarginCallReport_B2B(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts slot 0 to String, the same way as the other report calls.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/ExtendSession", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExtendSession() As String
            ' Takes no arguments. ExtendSessionByMinute is the variant that passes a number of
            ' minutes.
            Dim results() As Object = Me.Invoke("ExtendSession", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginExtendSession(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ExtendSession", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndExtendSession(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The reply is returned as text; any success indicator inside it must be read by the
            ' caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/ExtendSessionByMinute", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExtendSessionByMinute(ByVal minute As Integer) As String
            ' minute is sent as is. There is no range check on the client, so 0 or a negative
            ' value goes to the server unchanged.
            Dim results() As Object = Me.Invoke("ExtendSessionByMinute", New Object() {minute})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginExtendSessionByMinute(ByVal minute As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Boxes minute into a one-element array, matching the blocking form.
            Return Me.BeginInvoke("ExtendSessionByMinute", New Object() {minute}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndExtendSessionByMinute(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetHeartBeat2", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHeartBeat2() As String
            ' A no-argument request that returns a String.
            Dim results() As Object = Me.Invoke("GetHeartBeat2", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetHeartBeat2(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke returns immediately, so a repeating caller can send this without
            ' blocking its thread. Each IAsyncResult must still be finished with EndGetHeartBeat2.
            Return Me.BeginInvoke("GetHeartBeat2", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetHeartBeat2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns slot 0 as a String; a fault or transport error from the request is thrown by
            ' EndInvoke on the line above.
            Return CType(results(0),String)
        End Function
    End Class
    
End Namespace
