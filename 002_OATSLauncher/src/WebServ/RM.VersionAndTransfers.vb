' Maps operations of a SOAP web service onto typed methods of a partial client class built on
' SoapHttpClientProtocol. Each operation has a synchronous method whose SoapDocumentMethod
' attribute fixes the SOAP action, the request and response namespaces, and the literal, wrapped
' message style. Every operation except GetSpecialPositions also has a Begin/End pair that sends
' the same message asynchronously. The synchronous and Begin methods pack their arguments into an
' Object array for the base class to serialize. The synchronous and End methods take element 0 of
' the returned array and convert it to the declared return type. The client state (endpoint,
' credentials, timeouts) lives in the base class and is shared by every call through one instance.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebServ
    
    Partial Public Class RM
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/riskCheck", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function riskCheck(ByVal inAccode As String, ByVal inContract As String, ByVal inLong As Long, ByVal inShort As Long, ByVal isClose As Boolean, ByVal inOrderNo As Long) As Boolean
            ' Invoke writes the array's values into a wrapper element named after the operation
            ' and sends the message. It blocks until the response arrives, and a SOAP fault is
            ' raised as a SoapException instead of a return value. The values are matched by
            ' position to the parameters declared on this method, so the array must keep the
            ' declaration order.
            Dim results() As Object = Me.Invoke("riskCheck", New Object() {inAccode, inContract, inLong, inShort, isClose, inOrderNo})
            ' With the wrapped style the response carries one return element, which the base class
            ' places at index 0. CType unboxes it to Boolean, and a Nothing in that slot would
            ' convert to False rather than throw.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginriskCheck(ByVal inAccode As String, ByVal inContract As String, ByVal inLong As Long, ByVal inShort As Long, ByVal isClose As Boolean, ByVal inOrderNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke returns at once with an IAsyncResult. The name string must equal the
            ' synchronous method's name, because the attributed synchronous method supplies the
            ' action and namespaces used to build this request. callback runs when the reply is
            ' in, and asyncState comes back through the returned IAsyncResult.
            Return Me.BeginInvoke("riskCheck", New Object() {inAccode, inContract, inLong, inShort, isClose, inOrderNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndriskCheck(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Pass the exact IAsyncResult that BeginriskCheck returned. EndInvoke waits if the
            ' call is still running, and any fault or transport error from the request is thrown
            ' here rather than from the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' This uses the same conversion as the synchronous path, so both routes give the same
            ' Boolean for the same reply.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/NewGetStockInfo", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NewGetStockInfo(ByVal version As String) As String
            ' The single version value becomes the only child of the wrapper element. The reply
            ' comes back as raw text, and any structure inside it is left for the caller to parse.
            Dim results() As Object = Me.Invoke("NewGetStockInfo", New Object() {version})
            ' CType of a Nothing slot to String gives Nothing, so callers must be ready for a null
            ' result as well as an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginNewGetStockInfo(ByVal version As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array here must list the same values in the same order as the synchronous call,
            ' or the async route would send a different message for the same inputs.
            Return Me.BeginInvoke("NewGetStockInfo", New Object() {version}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndNewGetStockInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The result is converted exactly as in NewGetStockInfo.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getMarginTable", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getMarginTable(ByVal comm As String, ByVal month As String, ByVal pc As String) As String
            ' All three arguments are String, so swapping two of them in this array would still
            ' compile. The message would then carry comm's value under the month element, and so
            ' on, with no error until the server acts on it.
            Dim results() As Object = Me.Invoke("getMarginTable", New Object() {comm, month, pc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BegingetMarginTable(ByVal comm As String, ByVal month As String, ByVal pc As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Only comm, month and pc go into the array. callback and asyncState stay on the
            ' client and are never sent.
            Return Me.BeginInvoke("getMarginTable", New Object() {comm, month, pc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndgetMarginTable(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' This is the same conversion as the synchronous getMarginTable, so a Nothing reply
            ' becomes a null String here too.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetStockAcctDetails", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStockAcctDetails(ByVal accode As String) As String
            ' accode is the sole argument, and the returned text is passed through unchanged.
            Dim results() As Object = Me.Invoke("GetStockAcctDetails", New Object() {accode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetStockAcctDetails(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Any exception from this request appears in EndGetStockAcctDetails rather than here.
            Return Me.BeginInvoke("GetStockAcctDetails", New Object() {accode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetStockAcctDetails(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The result is read from index 0 and converted to String, the same as the synchronous
            ' call.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/ResetPWD", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ResetPWD(ByVal userid As String, ByVal admin As String, ByVal pwd As String) As String
            ' The values are sent in the order userid, admin, pwd, matching the declaration. They
            ' go as plain String values in the message body, and the string result is returned as
            ' received.
            Dim results() As Object = Me.Invoke("ResetPWD", New Object() {userid, admin, pwd})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginResetPWD(ByVal userid As String, ByVal admin As String, ByVal pwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous form sends the same three values in the same order.
            Return Me.BeginInvoke("ResetPWD", New Object() {userid, admin, pwd}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndResetPWD(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A null reply becomes a null String here, the same as the synchronous ResetPWD.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetPrintPWD", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPrintPWD(ByVal userid As String, ByVal admin As String, ByVal pwd As String) As String
            ' This call takes the same three arguments as ResetPWD but uses its own SOAP action.
            ' The server therefore tells the two operations apart by the action and wrapper name,
            ' not by the shape of the arguments.
            Dim results() As Object = Me.Invoke("GetPrintPWD", New Object() {userid, admin, pwd})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetPrintPWD(ByVal userid As String, ByVal admin As String, ByVal pwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The operation name must stay "GetPrintPWD" to pick up this method's action rather
            ' than ResetPWD's.
            Return Me.BeginInvoke("GetPrintPWD", New Object() {userid, admin, pwd}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetPrintPWD(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetStockAcctDetails35", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStockAcctDetails35(ByVal accode As String) As String
            ' The signature matches GetStockAcctDetails, but the action and wrapper element
            ' differ, so switching a caller between the two changes which server operation runs.
            Dim results() As Object = Me.Invoke("GetStockAcctDetails35", New Object() {accode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetStockAcctDetails35(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name string carries the 35 suffix. Without it this would start a
            ' GetStockAcctDetails call.
            Return Me.BeginInvoke("GetStockAcctDetails35", New Object() {accode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetStockAcctDetails35(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetHeartBeat", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHeartBeat() As String
            ' New Object(-1) {} has an upper bound of -1, so it is a zero-length array, matching a
            ' method with no parameters. The wrapper element is sent with no children.
            Dim results() As Object = Me.Invoke("GetHeartBeat", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetHeartBeat(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same empty argument array is used for the asynchronous call.
            Return Me.BeginInvoke("GetHeartBeat", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetHeartBeat(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A null reply converts to Nothing, so a caller that checks this result should test
            ' for null before reading it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetEXEInfoB2B", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEXEInfoB2B() As String
            ' No arguments are sent. Only the action and wrapper name separate this call from
            ' GetEXEInfo below.
            Dim results() As Object = Me.Invoke("GetEXEInfoB2B", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetEXEInfoB2B(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This runs asynchronously with an empty argument array.
            Return Me.BeginInvoke("GetEXEInfoB2B", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetEXEInfoB2B(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetEXEInfo", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEXEInfo() As String
            ' This is a parameterless request under its own action and returns the reply text
            ' unchanged.
            Dim results() As Object = Me.Invoke("GetEXEInfo", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetEXEInfo(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name string here must be "GetEXEInfo", not the B2B variant, because it selects
            ' the action.
            Return Me.BeginInvoke("GetEXEInfo", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetEXEInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetLauncherInfoB2B", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLauncherInfoB2B() As String
            ' This sends an empty wrapper element and returns the string reply.
            Dim results() As Object = Me.Invoke("GetLauncherInfoB2B", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetLauncherInfoB2B(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous form of GetLauncherInfoB2B follows the same naming rule as the
            ' other Begin calls.
            Return Me.BeginInvoke("GetLauncherInfoB2B", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetLauncherInfoB2B(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetLauncherInfo", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLauncherInfo() As String
            ' This is the parameterless counterpart without the B2B suffix, with a separate
            ' action.
            Dim results() As Object = Me.Invoke("GetLauncherInfo", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetLauncherInfo(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The reply is collected by EndGetLauncherInfo with the IAsyncResult returned here.
            Return Me.BeginInvoke("GetLauncherInfo", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetLauncherInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetInterestRate", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInterestRate() As Double
            ' The reply is unboxed to Double. CType of a Nothing slot yields 0.0, so a zero here
            ' cannot be told apart from a missing value.
            Dim results() As Object = Me.Invoke("GetInterestRate", New Object(-1) {})
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Function BeginGetInterestRate(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' No arguments are sent, and the result is read as Double in EndGetInterestRate.
            Return Me.BeginInvoke("GetInterestRate", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetInterestRate(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The conversion matches the synchronous path, including 0.0 for a Nothing slot.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetSuvNote", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSuvNote(ByVal accode As String) As String
            ' The single accode argument is sent, and the string reply is returned as is.
            Dim results() As Object = Me.Invoke("GetSuvNote", New Object() {accode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetSuvNote(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' As with the other single-argument calls, only accode is serialized.
            Return Me.BeginInvoke("GetSuvNote", New Object() {accode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetSuvNote(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/InputStockTransfer", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputStockTransfer(ByVal accode As String, ByVal type As Integer, ByVal ifrom As String, ByVal ito As String, ByVal stockno As String, ByVal qty As Integer, ByVal status As String, ByVal inputter As String, ByVal withdrawby As String) As Integer
            ' Nine values are boxed into the array in declaration order. type and qty are Integer;
            ' the rest are String. For example, swapping stockno and ito would compile but would
            ' deliver each value under the other element. The Integer result is unboxed, and a
            ' Nothing slot would give 0.
            Dim results() As Object = Me.Invoke("InputStockTransfer", New Object() {accode, type, ifrom, ito, stockno, qty, status, inputter, withdrawby})
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Function BeginInputStockTransfer(ByVal accode As String, ByVal type As Integer, ByVal ifrom As String, ByVal ito As String, ByVal stockno As String, ByVal qty As Integer, ByVal status As String, ByVal inputter As String, ByVal withdrawby As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form takes eleven parameters, but only the first nine go into the message.
            ' callback and asyncState stay local.
            Return Me.BeginInvoke("InputStockTransfer", New Object() {accode, type, ifrom, ito, stockno, qty, status, inputter, withdrawby}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndInputStockTransfer(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The Integer conversion is identical to the synchronous path.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/InputStockTransfer_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputStockTransfer_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal type As Integer, ByVal ifrom As String, ByVal ito As String, ByVal stockno As String, ByVal qty As Integer, ByVal status As String, ByVal inputter As String, ByVal withdrawby As String) As Integer
            ' This operation has its own action. It takes three identifying strings ahead of the
            ' same eight values that follow accode in InputStockTransfer, giving eleven array
            ' elements in declaration order.
            Dim results() As Object = Me.Invoke("InputStockTransfer_Apps", New Object() {PoemsID, Acct_no, Pwd, type, ifrom, ito, stockno, qty, status, inputter, withdrawby})
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Function BeginInputStockTransfer_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal type As Integer, ByVal ifrom As String, ByVal ito As String, ByVal stockno As String, ByVal qty As Integer, ByVal status As String, ByVal inputter As String, ByVal withdrawby As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array must list all eleven values in the same order as the synchronous call.
            Return Me.BeginInvoke("InputStockTransfer_Apps", New Object() {PoemsID, Acct_no, Pwd, type, ifrom, ito, stockno, qty, status, inputter, withdrawby}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndInputStockTransfer_Apps(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/CancelStockTransfer", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelStockTransfer(ByVal ref_no As String, ByVal withdrawby As String) As Boolean
            ' The message carries ref_no and withdrawby. The Boolean result is unboxed, and a
            ' Nothing slot would read as False, the same value a refusal would return.
            Dim results() As Object = Me.Invoke("CancelStockTransfer", New Object() {ref_no, withdrawby})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginCancelStockTransfer(ByVal ref_no As String, ByVal withdrawby As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Both values are sent in declaration order, and the result comes from
            ' EndCancelStockTransfer.
            Return Me.BeginInvoke("CancelStockTransfer", New Object() {ref_no, withdrawby}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCancelStockTransfer(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/CancelStockTransfer_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelStockTransfer_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal ref_no As String, ByVal withdrawby As String) As Boolean
            ' This sends five values: three identifying strings, then ref_no and withdrawby. Their
            ' order must match the declaration.
            Dim results() As Object = Me.Invoke("CancelStockTransfer_Apps", New Object() {PoemsID, Acct_no, Pwd, ref_no, withdrawby})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginCancelStockTransfer_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal ref_no As String, ByVal withdrawby As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This is the asynchronous form of the same five-value message.
            Return Me.BeginInvoke("CancelStockTransfer_Apps", New Object() {PoemsID, Acct_no, Pwd, ref_no, withdrawby}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCancelStockTransfer_Apps(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The Boolean is converted the same way as in the synchronous
            ' CancelStockTransfer_Apps.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetTransferLog", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransferLog(ByVal accode As String) As String
            ' Only accode is sent. The log comes back as one string for the caller to parse.
            Dim results() As Object = Me.Invoke("GetTransferLog", New Object() {accode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetTransferLog(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The reply is collected through EndGetTransferLog.
            Return Me.BeginInvoke("GetTransferLog", New Object() {accode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTransferLog(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetTransferLog_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransferLog_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String) As String
            ' The three strings are sent in declaration order under their own action and wrapper
            ' element.
            Dim results() As Object = Me.Invoke("GetTransferLog_Apps", New Object() {PoemsID, Acct_no, Pwd})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetTransferLog_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous form sends the same three values.
            Return Me.BeginInvoke("GetTransferLog_Apps", New Object() {PoemsID, Acct_no, Pwd}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTransferLog_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/CheckLoginOQ", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckLoginOQ(ByVal userid As String, ByVal pwd As String) As String
            ' userid and pwd are sent in that order. The string result is returned as received,
            ' and any pass or fail meaning inside it is left to the caller.
            Dim results() As Object = Me.Invoke("CheckLoginOQ", New Object() {userid, pwd})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCheckLoginOQ(ByVal userid As String, ByVal pwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The reply and any fault from this request surface in EndCheckLoginOQ.
            Return Me.BeginInvoke("CheckLoginOQ", New Object() {userid, pwd}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCheckLoginOQ(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetActiveAC", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetActiveAC() As String
            ' This sends an empty argument array and returns the reply text.
            Dim results() As Object = Me.Invoke("GetActiveAC", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetActiveAC(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This is the asynchronous call with no arguments.
            Return Me.BeginInvoke("GetActiveAC", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetActiveAC(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetSpecialPositions", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSpecialPositions() As String
            ' This makes a synchronous, parameterless request. A Nothing reply converts to a null
            ' String, the same as the other String operations.
            Dim results() As Object = Me.Invoke("GetSpecialPositions", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
