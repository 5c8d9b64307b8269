' Turns local calls into SOAP requests against a remote service, covering stock transfers and
' their cancellation, transfer logs, a login check, account and market lookups, contract queries,
' watch-list edits and prices, and order input. Each synchronous method packs its arguments into
' an object array in the server's parameter order and passes it to the inherited Invoke. Invoke
' blocks until the reply arrives and returns the decoded outputs, with the return value at index
' 0. Most operations also have a Begin/End pair: Begin sends the same request through BeginInvoke
' and returns at once, and the matching End must later receive that IAsyncResult to collect the
' value. Endpoint, timeout and other connection settings belong to the inherited protocol object,
' so every call made on one instance uses the same settings.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebServ
    
    Partial Public Class RM
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Starts the "InputStockTransfer" request without waiting for it. The name string selects
        ''' which attributed method of this class supplies the SOAP action and the parameter layout,
        ''' so it must match that method's name exactly. The array must list the nine values in that
        ''' method's parameter order, because values are matched to parameter elements by position:
        ''' swapping ifrom and ito would still serialize but would send each value under the other's
        ''' element name. If callback is not Nothing it is called when the reply is in, and
        ''' asyncState comes back unchanged through the returned IAsyncResult.
        ''' </summary>
        Public Function BeginInputStockTransfer(ByVal accode As String, ByVal type As Integer, ByVal ifrom As String, ByVal ito As String, ByVal stockno As String, ByVal qty As Integer, ByVal status As String, ByVal inputter As String, ByVal withdrawby As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InputStockTransfer", New Object() {accode, type, ifrom, ito, stockno, qty, status, inputter, withdrawby}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The argument must be the IAsyncResult returned by BeginInputStockTransfer. EndInvoke
        ''' blocks until that request finishes and rethrows any SOAP fault or transport error, so
        ''' the cast below runs only on a reply that decoded successfully. The Integer returned
        ''' comes from the server, which decides what it means.
        ''' </summary>
        Public Function EndInputStockTransfer(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' The attribute gives the SOAPAction header and the namespace of the request and response
        ''' wrappers. With Literal use and Wrapped style, the body is one element named after the
        ''' operation, with one child per parameter and no SOAP-encoding type data. The Begin/End
        ''' pair below names this method and so reuses this layout. Compared with the plain transfer
        ''' input, this operation adds executeDate as a trailing string. That value is sent as text
        ''' exactly as given, so its format must be one the server accepts.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/InputStockTransferWithDate", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputStockTransferWithDate(ByVal accode As String, ByVal type As Integer, ByVal ifrom As String, ByVal ito As String, ByVal stockno As String, ByVal qty As Integer, ByVal status As String, ByVal inputter As String, ByVal withdrawby As String, ByVal executeDate As String) As Integer
            ' Ten values go out in declaration order, with executeDate last. Only results(0) is
            ' read because the operation has no out parameters.
            Dim results() As Object = Me.Invoke("InputStockTransferWithDate", New Object() {accode, type, ifrom, ito, stockno, qty, status, inputter, withdrawby, executeDate})
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Same ten values as the synchronous version, in the same order. The call returns as soon
        ''' as the request is sent, and the result is collected through
        ''' EndInputStockTransferWithDate.
        ''' </summary>
        Public Function BeginInputStockTransferWithDate(ByVal accode As String, ByVal type As Integer, ByVal ifrom As String, ByVal ito As String, ByVal stockno As String, ByVal qty As Integer, ByVal status As String, ByVal inputter As String, ByVal withdrawby As String, ByVal executeDate As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InputStockTransferWithDate", New Object() {accode, type, ifrom, ito, stockno, qty, status, inputter, withdrawby, executeDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult from BeginInputStockTransferWithDate. It blocks until
        ''' completion and rethrows server faults before casting.
        ''' </summary>
        Public Function EndInputStockTransferWithDate(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' This variant replaces accode with three leading strings, PoemsID, Acct_no and Pwd, and
        ''' otherwise sends the same transfer fields in the same order as the plain input. Which
        ''' account the transfer applies to is therefore resolved by the server from those three
        ''' values.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/InputStockTransfer_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputStockTransfer_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal type As Integer, ByVal ifrom As String, ByVal ito As String, ByVal stockno As String, ByVal qty As Integer, ByVal status As String, ByVal inputter As String, ByVal withdrawby As String) As Integer
            ' Eleven values are sent. The three identifying strings come first, so any caller
            ' switching from the accode form must shift every later argument by two positions.
            Dim results() As Object = Me.Invoke("InputStockTransfer_Apps", New Object() {PoemsID, Acct_no, Pwd, type, ifrom, ito, stockno, qty, status, inputter, withdrawby})
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Asynchronous form of the call above with the same eleven-value order. Its result is read
        ''' by EndInputStockTransfer_Apps.
        ''' </summary>
        Public Function BeginInputStockTransfer_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal type As Integer, ByVal ifrom As String, ByVal ito As String, ByVal stockno As String, ByVal qty As Integer, ByVal status As String, ByVal inputter As String, ByVal withdrawby As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InputStockTransfer_Apps", New Object() {PoemsID, Acct_no, Pwd, type, ifrom, ito, stockno, qty, status, inputter, withdrawby}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the matching Begin call completes, then returns the server's Integer from
        ''' index 0.
        ''' </summary>
        Public Function EndInputStockTransfer_Apps(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' This combines the two variations: the three identifying strings lead, and executeDate
        ''' trails. That gives twelve values in total, and the date is passed as unparsed text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/InputStockTransferWithDate_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputStockTransferWithDate_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal type As Integer, ByVal ifrom As String, ByVal ito As String, ByVal stockno As String, ByVal qty As Integer, ByVal status As String, ByVal inputter As String, ByVal withdrawby As String, ByVal executeDate As String) As Integer
            ' The array order here must match the parameter list exactly. executeDate is the
            ' twelfth and last element.
            Dim results() As Object = Me.Invoke("InputStockTransferWithDate_Apps", New Object() {PoemsID, Acct_no, Pwd, type, ifrom, ito, stockno, qty, status, inputter, withdrawby, executeDate})
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Starts the twelve-value request. The callback and asyncState behave as in the other
        ''' Begin methods.
        ''' </summary>
        Public Function BeginInputStockTransferWithDate_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal type As Integer, ByVal ifrom As String, ByVal ito As String, ByVal stockno As String, ByVal qty As Integer, ByVal status As String, ByVal inputter As String, ByVal withdrawby As String, ByVal executeDate As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InputStockTransferWithDate_Apps", New Object() {PoemsID, Acct_no, Pwd, type, ifrom, ito, stockno, qty, status, inputter, withdrawby, executeDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult from BeginInputStockTransferWithDate_Apps. A fault raised
        ''' during the request surfaces here rather than at Begin time.
        ''' </summary>
        Public Function EndInputStockTransferWithDate_Apps(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Cancels by ref_no, sending withdrawby alongside it. The result is a Boolean, so a False
        ''' reply carries no reason, and any detail of a failure has to come from a SOAP fault
        ''' instead.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/CancelStockTransfer", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelStockTransfer(ByVal ref_no As String, ByVal withdrawby As String) As Boolean
            ' Two values are sent, ref_no then withdrawby. The server receives them under those
            ' element names.
            Dim results() As Object = Me.Invoke("CancelStockTransfer", New Object() {ref_no, withdrawby})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Asynchronous cancel. Nothing is cancelled locally; the request is only sent, and the
        ''' outcome is read by EndCancelStockTransfer.
        ''' </summary>
        Public Function BeginCancelStockTransfer(ByVal ref_no As String, ByVal withdrawby As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CancelStockTransfer", New Object() {ref_no, withdrawby}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks for the cancel reply and casts index 0 to Boolean.
        ''' </summary>
        Public Function EndCancelStockTransfer(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' This cancel variant takes the same three identifying strings as the other _Apps
        ''' operations, followed by ref_no and withdrawby, for five values in total.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/CancelStockTransfer_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CancelStockTransfer_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal ref_no As String, ByVal withdrawby As String) As Boolean
            ' The order is identifying strings first, then ref_no and withdrawby. This mirrors the
            ' non-Apps cancel with the three strings placed in front.
            Dim results() As Object = Me.Invoke("CancelStockTransfer_Apps", New Object() {PoemsID, Acct_no, Pwd, ref_no, withdrawby})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Starts the five-value cancel request. Its result is read by EndCancelStockTransfer_Apps.
        ''' </summary>
        Public Function BeginCancelStockTransfer_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal ref_no As String, ByVal withdrawby As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CancelStockTransfer_Apps", New Object() {PoemsID, Acct_no, Pwd, ref_no, withdrawby}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the Boolean from the matching cancel request once it completes, or rethrows its
        ''' fault.
        ''' </summary>
        Public Function EndCancelStockTransfer_Apps(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Returns the transfer log as one string whose layout the server decides, so callers have
        ''' to parse it themselves. A string result that is absent or nil in the reply decodes as
        ''' Nothing, and CType passes that through, so callers should check for Nothing before
        ''' parsing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetTransferLog", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransferLog(ByVal accode As String) As String
            ' Only accode is sent, as a one-element array.
            Dim results() As Object = Me.Invoke("GetTransferLog", New Object() {accode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous log request. The string result is read by EndGetTransferLog.
        ''' </summary>
        Public Function BeginGetTransferLog(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransferLog", New Object() {accode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks for the log reply; the cast leaves a Nothing result as Nothing.
        ''' </summary>
        Public Function EndGetTransferLog(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes the same single accode argument as GetTransferLog. The two calls differ only in
        ''' the operation name and SOAP action sent, so any difference in the returned text comes
        ''' from the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetTransferLogWithDate", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransferLogWithDate(ByVal accode As String) As String
            ' One value is sent. The operation name string here, not the method name, is what
            ' selects the server operation.
            Dim results() As Object = Me.Invoke("GetTransferLogWithDate", New Object() {accode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the request; the reply is collected with EndGetTransferLogWithDate.
        ''' </summary>
        Public Function BeginGetTransferLogWithDate(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransferLogWithDate", New Object() {accode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult from BeginGetTransferLogWithDate, and returns the server's
        ''' string.
        ''' </summary>
        Public Function EndGetTransferLogWithDate(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Log lookup that identifies the account by the three leading strings instead of accode.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetTransferLog_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTransferLog_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String) As String
            ' The three values are sent in declaration order, with Pwd last.
            Dim results() As Object = Me.Invoke("GetTransferLog_Apps", New Object() {PoemsID, Acct_no, Pwd})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous form with the same three-value order.
        ''' </summary>
        Public Function BeginGetTransferLog_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTransferLog_Apps", New Object() {PoemsID, Acct_no, Pwd}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks for the reply and returns the log string, or Nothing if the reply carries none.
        ''' </summary>
        Public Function EndGetTransferLog_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The login check returns a String rather than a Boolean, so success or failure is encoded
        ''' in text chosen by the server, and callers must compare against whatever values it
        ''' returns.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/CheckLoginOQ", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckLoginOQ(ByVal userid As String, ByVal pwd As String) As String
            ' userid and pwd are sent in that order.
            Dim results() As Object = Me.Invoke("CheckLoginOQ", New Object() {userid, pwd})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the login check without blocking the caller.
        ''' </summary>
        Public Function BeginCheckLoginOQ(ByVal userid As String, ByVal pwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckLoginOQ", New Object() {userid, pwd}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the login result text once the request started by BeginCheckLoginOQ completes.
        ''' </summary>
        Public Function EndCheckLoginOQ(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' An operation with no arguments. Its request wrapper element is sent with no children.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetActiveAC", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetActiveAC() As String
            ' New Object(-1) {} declares an upper bound of -1, which gives a zero-length array.
            ' That is how no arguments are passed to Invoke.
            Dim results() As Object = Me.Invoke("GetActiveAC", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The same empty array is used for the asynchronous form.
        ''' </summary>
        Public Function BeginGetActiveAC(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetActiveAC", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the string from the request started by BeginGetActiveAC.
        ''' </summary>
        Public Function EndGetActiveAC(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Another argument-less lookup returning a single server-formatted string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetSpecialPositions", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSpecialPositions() As String
            ' An empty array is passed because the operation takes no parameters.
            Dim results() As Object = Me.Invoke("GetSpecialPositions", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the request; the result is read by EndGetSpecialPositions.
        ''' </summary>
        Public Function BeginGetSpecialPositions(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSpecialPositions", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the reply arrives and returns index 0 as a String.
        ''' </summary>
        Public Function EndGetSpecialPositions(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' An argument-less status query. Since the result is text, the set of possible values is
        ''' defined by the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetMarketStatus", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMarketStatus() As String
            ' An empty argument array again, so the request body holds only the wrapper element.
            Dim results() As Object = Me.Invoke("GetMarketStatus", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous status request.
        ''' </summary>
        Public Function BeginGetMarketStatus(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMarketStatus", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the status string once the matching request completes.
        ''' </summary>
        Public Function EndGetMarketStatus(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' All four filters, including month and year, are sent as strings. Any number formatting
        ''' or padding is left to the caller, and the proxy does no validation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/NewgetContractsByCondition", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NewgetContractsByCondition(ByVal code As String, ByVal month As String, ByVal year As String, ByVal callPut As String) As String
            ' The order must be code, month, year, callPut, to match the parameter list.
            Dim results() As Object = Me.Invoke("NewgetContractsByCondition", New Object() {code, month, year, callPut})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the contract query with the same four strings.
        ''' </summary>
        Public Function BeginNewgetContractsByCondition(ByVal code As String, ByVal month As String, ByVal year As String, ByVal callPut As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("NewgetContractsByCondition", New Object() {code, month, year, callPut}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the contract list text from the matching request.
        ''' </summary>
        Public Function EndNewgetContractsByCondition(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' page is a String here, so whatever text the caller passes reaches the server unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetWatchList", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWatchList(ByVal userid As String, ByVal page As String) As String
            ' userid then page.
            Dim results() As Object = Me.Invoke("GetWatchList", New Object() {userid, page})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous watch-list fetch.
        ''' </summary>
        Public Function BeginGetWatchList(ByVal userid As String, ByVal page As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetWatchList", New Object() {userid, page}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the matching GetWatchList request finishes and returns its text.
        ''' </summary>
        Public Function EndGetWatchList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The whole contract list travels as one string. Any separator inside it must be one the
        ''' server splits on, because the proxy does not split or check it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetWatchListPrice", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWatchListPrice(ByVal contractList As String) As String
            ' A one-element array holding the list string.
            Dim results() As Object = Me.Invoke("GetWatchListPrice", New Object() {contractList})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the price request for the list.
        ''' </summary>
        Public Function BeginGetWatchListPrice(ByVal contractList As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetWatchListPrice", New Object() {contractList}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the price text for the matching request.
        ''' </summary>
        Public Function EndGetWatchListPrice(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes the same three arguments, in the same order, as AddStockWatchList. Only the
        ''' operation name differs, and both return server-defined text rather than a Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/DeleteStockWatchList", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteStockWatchList(ByVal userid As String, ByVal pageNum As String, ByVal contract As String) As String
            ' userid, pageNum, contract.
            Dim results() As Object = Me.Invoke("DeleteStockWatchList", New Object() {userid, pageNum, contract})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous delete with the same three-value order.
        ''' </summary>
        Public Function BeginDeleteStockWatchList(ByVal userid As String, ByVal pageNum As String, ByVal contract As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteStockWatchList", New Object() {userid, pageNum, contract}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the server's reply text for the delete.
        ''' </summary>
        Public Function EndDeleteStockWatchList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The add counterpart of DeleteStockWatchList, with an identical argument layout, so a
        ''' mistaken operation name would silently perform the opposite change.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/AddStockWatchList", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddStockWatchList(ByVal userid As String, ByVal pageNum As String, ByVal contract As String) As String
            ' userid, pageNum, contract, in that order.
            Dim results() As Object = Me.Invoke("AddStockWatchList", New Object() {userid, pageNum, contract})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous add.
        ''' </summary>
        Public Function BeginAddStockWatchList(ByVal userid As String, ByVal pageNum As String, ByVal contract As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AddStockWatchList", New Object() {userid, pageNum, contract}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the reply text for the add once its request completes.
        ''' </summary>
        Public Function EndAddStockWatchList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' A single contract string in, and one server-formatted price string out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetContract5TickPrice", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetContract5TickPrice(ByVal contract As String) As String
            ' A one-element array holding contract.
            Dim results() As Object = Me.Invoke("GetContract5TickPrice", New Object() {contract})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the price request for one contract.
        ''' </summary>
        Public Function BeginGetContract5TickPrice(ByVal contract As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetContract5TickPrice", New Object() {contract}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the price text from the matching Begin call.
        ''' </summary>
        Public Function EndGetContract5TickPrice(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends thirteen values of mixed types. price goes out as an XML double and Qty as an XML
        ''' long, while the other numeric fields are Integers. The Boolean result gives no detail
        ''' when the order is not accepted.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/InputOrderMobile", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputOrderMobile(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal Qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal openclose As Integer) As Boolean
            ' The array order must follow the declaration exactly. Thirteen positions make a
            ' misplaced Integer easy to miss, because it would still serialize.
            Dim results() As Object = Me.Invoke("InputOrderMobile", New Object() {accode, contract, m, y, exchange, buy, price, Qty, ae, dealer, inputby, delta, openclose})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Asynchronous order input with the same thirteen-value order. The callback and asyncState
        ''' are appended after them.
        ''' </summary>
        Public Function BeginInputOrderMobile(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal Qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal openclose As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InputOrderMobile", New Object() {accode, contract, m, y, exchange, buy, price, Qty, ae, dealer, inputby, delta, openclose}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the order request finishes, rethrows any fault, and returns its Boolean.
        ''' </summary>
        Public Function EndInputOrderMobile(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Every argument, including qty, is passed as a String. Numeric checking and formatting
        ''' are therefore left to the caller and the server, and the result is returned as
        ''' server-defined text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/CheckOCByContractMobile", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckOCByContractMobile(ByVal contract As String, ByVal side As String, ByVal openClose As String, ByVal qty As String, ByVal accode As String) As String
            ' Five values in declaration order, with accode last.
            Dim results() As Object = Me.Invoke("CheckOCByContractMobile", New Object() {contract, side, openClose, qty, accode})
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
