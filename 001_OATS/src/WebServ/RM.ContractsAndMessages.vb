' Wraps a remote SOAP service as a client class, with each method mapping one named web operation
' onto the inherited SoapHttpClientProtocol machinery. Every operation comes as a triple. A
' blocking method packs its arguments into an Object array and hands them to Invoke, and a
' Begin/End pair does the same through BeginInvoke and EndInvoke so the caller can keep working
' while the request is in flight. All calls go through the instance's inherited settings such as
' Url and Timeout, so a change to those affects every later call. Each reply's first result
' element is converted to the declared return type with CType.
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
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetLastTradingDate", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLastTradingDate() As String
            ' Invoke uses reflection to find this class's public method named "GetLastTradingDate"
            ' and reads its SoapDocumentMethodAttribute, so the string must match the method name
            ' exactly. The empty array (upper bound -1, zero elements) sends a wrapped request
            ' element with no children. Invoke blocks until the reply arrives and raises a
            ' SoapException for a server fault or a WebException for a transport failure.
            Dim results() As Object = Me.Invoke("GetLastTradingDate", New Object(-1) {})
            ' results holds the return value first, followed by any out parameters. There are none
            ' here, so index 0 is the only element read. If that element is Nothing, CType passes
            ' Nothing through rather than producing an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetLastTradingDate(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke returns at once. The callback, which may be Nothing, runs when the reply
            ' or an error arrives. asyncState comes back as the IAsyncResult's AsyncState, so one
            ' callback can tell several pending calls apart.
            Return Me.BeginInvoke("GetLastTradingDate", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetLastTradingDate(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke must receive the IAsyncResult that BeginGetLastTradingDate returned. It
            ' waits if the call has not finished yet, and any fault from the exchange is rethrown
            ' here rather than at Begin, so error handling belongs around the End call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Uses the same conversion as the blocking form, so both paths yield identical values
            ' for the same reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetMarginFactor", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMarginFactor() As String
            ' Follows the same zero-argument pattern as GetLastTradingDate, differing only in the
            ' operation name that Invoke uses to locate the attribute and build the SOAP action.
            Dim results() As Object = Me.Invoke("GetMarginFactor", New Object(-1) {})
            ' The result arrives as a String, so any numeric meaning is left to the caller to
            ' parse; nothing here checks its format.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMarginFactor(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The operation name passed here must match the blocking method GetMarginFactor,
            ' because the asynchronous path takes the message shape from that method's attribute.
            Return Me.BeginInvoke("GetMarginFactor", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMarginFactor(ByVal asyncResult As System.IAsyncResult) As String
            ' Pairs only with an IAsyncResult from BeginGetMarginFactor. Passing one from a
            ' different Begin method would decode the reply against the wrong operation.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetExpiryDate", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetExpiryDate() As String
            ' Like the other zero-argument calls, it sends an empty wrapped element and waits for
            ' the reply.
            Dim results() As Object = Me.Invoke("GetExpiryDate", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetExpiryDate(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request as GetExpiryDate without blocking. The caller must later
            ' call EndGetExpiryDate to collect the value or the fault.
            Return Me.BeginInvoke("GetExpiryDate", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetExpiryDate(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the reply arrives if it has not already, then yields the one-element
            ' result array.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetB2BInfo", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetB2BInfo(ByVal Companycode As String) As String
            ' Companycode is the only array entry and becomes the single child of the wrapped
            ' request. That child is named after the method's parameter, so renaming the parameter
            ' changes the request the server receives.
            Dim results() As Object = Me.Invoke("GetB2BInfo", New Object() {Companycode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetB2BInfo(ByVal Companycode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Even on the asynchronous path, the operation is resolved by name against the
            ' blocking method GetB2BInfo, whose attribute defines the message. The array must
            ' therefore carry the same values in the same order.
            Return Me.BeginInvoke("GetB2BInfo", New Object() {Companycode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetB2BInfo(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns whatever the server sent as the first result element, converted with CType
            ' as in the blocking call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetLatestVersion", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLatestVersion(ByVal userid As String) As String
            ' userid is sent as the only parameter; Invoke pairs each array entry with the
            ' method's parameters by position.
            Dim results() As Object = Me.Invoke("GetLatestVersion", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetLatestVersion(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Mirrors GetLatestVersion exactly, with callback and asyncState forwarded untouched.
            Return Me.BeginInvoke("GetLatestVersion", New Object() {userid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetLatestVersion(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The reply is taken as a String; comparing it with another version value is left to
            ' the caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getMarginReqPerContract", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getMarginReqPerContract(ByVal cont As String) As String
            ' The operation name keeps its lowercase first letter. Invoke looks up the method by
            ' that exact name, so the string must stay spelled as the method
            ' getMarginReqPerContract is declared.
            Dim results() As Object = Me.Invoke("getMarginReqPerContract", New Object() {cont})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BegingetMarginReqPerContract(ByVal cont As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BegingetMarginReqPerContract still passes "getMarginReqPerContract", the name of the
            ' blocking method, and not its own name.
            Return Me.BeginInvoke("getMarginReqPerContract", New Object() {cont}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndgetMarginReqPerContract(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts the first result element to String, matching the blocking overload.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getMarginByOrderNo", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getMarginByOrderNo(ByVal inOrderNo As String) As String
            ' inOrderNo is sent as a String, so an order number held as a number must be formatted
            ' by the caller before the call.
            Dim results() As Object = Me.Invoke("getMarginByOrderNo", New Object() {inOrderNo})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BegingetMarginByOrderNo(ByVal inOrderNo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin methods carry no state of their own. Several can be outstanding on one
            ' instance, each tracked by its own IAsyncResult.
            Return Me.BeginInvoke("getMarginByOrderNo", New Object() {inOrderNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndgetMarginByOrderNo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the converted first element once the matching Begin call has completed.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetMaxDContract", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMaxDContract(ByVal userid As String) As Integer
            ' This is the only integer-returning call in the file that takes just a user id.
            Dim results() As Object = Me.Invoke("GetMaxDContract", New Object() {userid})
            ' CType unboxes the result to Integer. If results(0) were Nothing, CType would yield
            ' 0, so at this level a zero limit cannot be told apart from an empty reply.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMaxDContract(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMaxDContract", New Object() {userid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMaxDContract(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Uses the same Integer conversion as GetMaxDContract, including the 0 result for
            ' Nothing.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/SetMaxDContract", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetMaxDContract(ByVal userid As String, ByVal maxDContract As Integer) As String
            ' The array order, userid then maxDContract, must match the parameter order because
            ' Invoke pairs array entries with parameters by position. Swapping them would send the
            ' user id under the integer element.
            Dim results() As Object = Me.Invoke("SetMaxDContract", New Object() {userid, maxDContract})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSetMaxDContract(ByVal userid As String, ByVal maxDContract As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Integer is boxed into the Object array here; the serializer writes it back out
            ' as an int element.
            Return Me.BeginInvoke("SetMaxDContract", New Object() {userid, maxDContract}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSetMaxDContract(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/SetMaxDContract_Poems", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetMaxDContract_Poems(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal maxDContract As Integer) As String
            ' Four values are sent in declared order. maxDContract is an Integer on the way in,
            ' while the server's answer comes back as a String.
            Dim results() As Object = Me.Invoke("SetMaxDContract_Poems", New Object() {PoemsID, Acct_no, Pwd, maxDContract})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSetMaxDContract_Poems(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal maxDContract As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous form sends the same four-value array as SetMaxDContract_Poems.
            Return Me.BeginInvoke("SetMaxDContract_Poems", New Object() {PoemsID, Acct_no, Pwd, maxDContract}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSetMaxDContract_Poems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetMaxDContract_Poems", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMaxDContract_Poems(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String) As String
            ' Takes the same three identifying values as SetMaxDContract_Poems, but no limit
            ' value.
            Dim results() As Object = Me.Invoke("GetMaxDContract_Poems", New Object() {PoemsID, Acct_no, Pwd})
            ' Unlike GetMaxDContract, which returns Integer, this variant returns String, so a
            ' caller switching between the two must parse. For example, a reply of "5" stays text
            ' here but would already be 5 in the other call.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMaxDContract_Poems(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMaxDContract_Poems", New Object() {PoemsID, Acct_no, Pwd}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMaxDContract_Poems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/SetPriceWarn_Poems", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetPriceWarn_Poems(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal priceWarnPT As Decimal, ByVal priceWarnPC As Decimal, ByVal enablePxWarnPT As String, ByVal enablePxWarnPC As String) As String
            ' Seven values are sent. The two Decimal thresholds keep exact decimal digits in the
            ' request; for example, 0.1 stays 0.1 rather than the binary approximation a Double
            ' would carry. The enable flags are Strings, not Booleans, so the server decides which
            ' values they accept.
            Dim results() As Object = Me.Invoke("SetPriceWarn_Poems", New Object() {PoemsID, Acct_no, Pwd, priceWarnPT, priceWarnPC, enablePxWarnPT, enablePxWarnPC})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSetPriceWarn_Poems(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal priceWarnPT As Decimal, ByVal priceWarnPC As Decimal, ByVal enablePxWarnPT As String, ByVal enablePxWarnPC As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same seven-value array in the same order. Misplacing a Decimal and a
            ' String here would fail only at serialization or on the server, not at compile time,
            ' because the array is typed Object.
            Return Me.BeginInvoke("SetPriceWarn_Poems", New Object() {PoemsID, Acct_no, Pwd, priceWarnPT, priceWarnPC, enablePxWarnPT, enablePxWarnPC}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSetPriceWarn_Poems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetClientSetting_Poems", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetClientSetting_Poems(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String) As String
            ' Sends the same three identifying values, in the same order, as
            ' GetMaxDContract_Poems.
            Dim results() As Object = Me.Invoke("GetClientSetting_Poems", New Object() {PoemsID, Acct_no, Pwd})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetClientSetting_Poems(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetClientSetting_Poems", New Object() {PoemsID, Acct_no, Pwd}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetClientSetting_Poems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetContractInfo_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetContractInfo_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal contract As String) As String
            ' The argument order here is PoemsID, Pwd, contract, with no Acct_no. Copying the
            ' array from a neighbouring _Poems call would misalign the values.
            Dim results() As Object = Me.Invoke("GetContractInfo_Apps", New Object() {PoemsID, Pwd, contract})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetContractInfo_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal contract As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same three-value order as GetContractInfo_Apps; only the callback and state
            ' are added.
            Return Me.BeginInvoke("GetContractInfo_Apps", New Object() {PoemsID, Pwd, contract}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetContractInfo_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetMessage", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMessage(ByVal MsgNo As Integer, ByVal version As String) As String
            ' MsgNo is an Integer and goes first, then version. Their positions must match the
            ' signature for the wrapped elements to carry the right values.
            Dim results() As Object = Me.Invoke("GetMessage", New Object() {MsgNo, version})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMessage(ByVal MsgNo As Integer, ByVal version As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts GetMessage asynchronously with the same two arguments.
            Return Me.BeginInvoke("GetMessage", New Object() {MsgNo, version}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMessage(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetMessage_B2B", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMessage_B2B(ByVal MsgNo As Integer, ByVal version As String, ByVal companyCode As String) As String
            ' Extends GetMessage with companyCode as a third value. The first two positions keep
            ' the same meaning, so only the appended element differs.
            Dim results() As Object = Me.Invoke("GetMessage_B2B", New Object() {MsgNo, version, companyCode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMessage_B2B(ByVal MsgNo As Integer, ByVal version As String, ByVal companyCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Carries all three values, in order, into the asynchronous request.
            Return Me.BeginInvoke("GetMessage_B2B", New Object() {MsgNo, version, companyCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMessage_B2B(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetOutPre", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOutPre(ByVal accode As String) As String
            ' accode is the only argument. The same name is used as the leading parameter of
            ' SendMarginCallSMS and SendSMS.
            Dim results() As Object = Me.Invoke("GetOutPre", New Object() {accode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetOutPre(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Forwards accode unchanged to the asynchronous invocation.
            Return Me.BeginInvoke("GetOutPre", New Object() {accode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetOutPre(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/SendMarginCallSMS", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendMarginCallSMS(ByVal accode As String, ByVal aecode As String, ByVal margin As Double, ByVal mobile As String) As String
            ' margin is a Double, so fractional amounts are sent in binary floating-point form,
            ' unlike the Decimal thresholds in SetPriceWarn_Poems.
            Dim results() As Object = Me.Invoke("SendMarginCallSMS", New Object() {accode, aecode, margin, mobile})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSendMarginCallSMS(ByVal accode As String, ByVal aecode As String, ByVal margin As Double, ByVal mobile As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same four-value array as SendMarginCallSMS, in the same order.
            Return Me.BeginInvoke("SendMarginCallSMS", New Object() {accode, aecode, margin, mobile}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSendMarginCallSMS(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/SendSMS", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendSMS(ByVal order_ref As String, ByVal order_side As String, ByVal open_close As String, ByVal contract As String, ByVal month As String, ByVal call_put As String, ByVal price As Double, ByVal Qty As Long, ByVal accode As String, ByVal aecode As String, ByVal mobile As String) As String
            ' Sends eleven values. price is seventh and Qty eighth, and Qty is a 64-bit Long.
            ' Inserting a value anywhere in the list would shift every later element onto the
            ' wrong parameter.
            Dim results() As Object = Me.Invoke("SendSMS", New Object() {order_ref, order_side, open_close, contract, month, call_put, price, Qty, accode, aecode, mobile})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSendSMS(ByVal order_ref As String, ByVal order_side As String, ByVal open_close As String, ByVal contract As String, ByVal month As String, ByVal call_put As String, ByVal price As Double, ByVal Qty As Long, ByVal accode As String, ByVal aecode As String, ByVal mobile As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Must list the same eleven values in the same order as SendSMS, or the server
            ' receives shifted fields.
            Return Me.BeginInvoke("SendSMS", New Object() {order_ref, order_side, open_close, contract, month, call_put, price, Qty, accode, aecode, mobile}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSendSMS(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/validateprice", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function validateprice(ByVal contract As String, ByVal inprice As Double, ByVal order_side As Integer) As Integer
            ' order_side is an Integer here, while SendSMS takes order_side as a String. Callers
            ' must supply the form each call expects.
            Dim results() As Object = Me.Invoke("validateprice", New Object() {contract, inprice, order_side})
            ' The Integer result passes through CType, so a Nothing reply would read as 0 rather
            ' than raising an error.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Function Beginvalidateprice(ByVal contract As String, ByVal inprice As Double, ByVal order_side As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts validateprice asynchronously; the result is only available through
            ' Endvalidateprice.
            Return Me.BeginInvoke("validateprice", New Object() {contract, inprice, order_side}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function Endvalidateprice(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Uses the same Integer conversion as the blocking call, including 0 for Nothing.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/InputOrder", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputOrder(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal Qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal openclose As Integer) As Boolean
            ' Sends fourteen values in declared order. Month and year travel as separate Integers
            ' m and y, and buy, dealer, delta and openclose are Integers, so their encodings are
            ' set by the server. Reordering any entry would silently attach values to the wrong
            ' elements.
            Dim results() As Object = Me.Invoke("InputOrder", New Object() {accode, contract, m, y, exchange, buy, price, Qty, ae, dealer, inputby, delta, pwd, openclose})
            ' The result is unboxed to Boolean. A Nothing value would become False through CType,
            ' the same as a negative answer.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginInputOrder(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal Qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal openclose As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Repeats the fourteen-value array exactly as InputOrder builds it; the callback fires
            ' once the order reply or a fault arrives.
            Return Me.BeginInvoke("InputOrder", New Object() {accode, contract, m, y, exchange, buy, price, Qty, ae, dealer, inputby, delta, pwd, openclose}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndInputOrder(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Waits for the matching BeginInputOrder call if needed, and rethrows any fault raised
            ' during that exchange.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Uses the same Boolean conversion as the blocking InputOrder.
            Return CType(results(0),Boolean)
        End Function
    End Class
    
End Namespace
