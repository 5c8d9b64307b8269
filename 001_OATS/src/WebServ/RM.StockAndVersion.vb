' Exposes the operations of a remote SOAP service as ordinary Visual Basic functions on the RM
' proxy class, which gets its HTTP and SOAP handling by inheriting SoapHttpClientProtocol. Each
' operation has a blocking function that calls Invoke, and most operations also have a Begin/End
' pair built on BeginInvoke and EndInvoke, so the caller can receive the reply through a callback.
' Every call packs its arguments into an Object array in the order of the function's parameters.
' Every reply is read from element zero of the returned array and converted with CType to the
' declared return type. The attribute on each blocking function sets the SOAP action, the
' namespaces and the literal wrapped format, and its Begin method reuses these by passing the same
' operation name.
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
        Public Function EndgetAllStockValue(ByVal asyncResult As System.IAsyncResult) As String
            ' Finishes an asynchronous call whose reply is one string. asyncResult must be the
            ' value returned by the Begin call of this same operation, because that result carries
            ' the operation whose reply EndInvoke decodes. EndInvoke blocks until the reply has
            ' arrived. It rethrows any SOAP fault or transport error raised during the call, so
            ' errors appear here and not in the callback.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element zero of the result array holds the operation's return value, and any out
            ' values would follow it. If the decoded value is Nothing, CType to String passes
            ' Nothing through, so callers should check before using the text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetStockInfo", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStockInfo(ByVal version As String) As String
            ' Invoke finds the calling method by the name in this string, so it must match the
            ' function name exactly. It then reads the SoapDocumentMethod attribute above to build
            ' a literal, wrapped request. Inside the request, the child elements follow the order
            ' of this array and take their names from the function's parameter names, so renaming
            ' the function or a parameter changes what is sent.
            Dim results() As Object = Me.Invoke("GetStockInfo", New Object() {version})
            ' The call is synchronous and blocks until the HTTP response has been parsed. A server
            ' fault is raised as a SoapException before this line runs, so reaching here means a
            ' reply was decoded.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetStockInfo(ByVal version As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name passed is the blocking method's name, not this method's, because only
            ' GetStockInfo carries the SOAP attribute that describes the request. The request is
            ' sent without blocking. The callback runs when the reply arrives, and asyncState is
            ' handed back unchanged through the AsyncState property of the returned IAsyncResult.
            Return Me.BeginInvoke("GetStockInfo", New Object() {version}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetStockInfo(ByVal asyncResult As System.IAsyncResult) As String
            ' Pairs with BeginGetStockInfo. Passing a result from a different Begin call would
            ' decode the reply against the wrong operation.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same unpacking as the blocking GetStockInfo, so both paths give the caller identical
            ' values for the same reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getStockAsset3", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getStockAsset3(ByVal inAccode As String) As String
            ' The single account code becomes the only child of the wrapped request element, and
            ' its element name is taken from the parameter name inAccode.
            Dim results() As Object = Me.Invoke("getStockAsset3", New Object() {inAccode})
            ' The reply is returned as raw text. Any structure inside it has to be parsed by the
            ' caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BegingetStockAsset3(ByVal inAccode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request as getStockAsset3 without blocking. The attribute is looked
            ' up through the name "getStockAsset3", so that string must stay in step with the
            ' blocking function.
            Return Me.BeginInvoke("getStockAsset3", New Object() {inAccode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndgetStockAsset3(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the reply for a call begun with BegingetStockAsset3 and waits if the reply
            ' has not yet arrived.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts the reply to String exactly as the blocking call does.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getStockAsset_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getStockAsset_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String) As String
            ' The three strings are sent in the order PoemsID, Acct_no, Pwd. All three are String,
            ' so swapping two of them in this array still compiles but sends the values under the
            ' wrong element names.
            Dim results() As Object = Me.Invoke("getStockAsset_Apps", New Object() {PoemsID, Acct_no, Pwd})
            ' The result is a string, and its meaning is decided by the server.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BegingetStockAsset_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array here must list the same values in the same order as in
            ' getStockAsset_Apps, because both build the same request from the same attribute.
            Return Me.BeginInvoke("getStockAsset_Apps", New Object() {PoemsID, Acct_no, Pwd}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndgetStockAsset_Apps(ByVal asyncResult As System.IAsyncResult) As String
            ' Ends a getStockAsset_Apps call. Any server fault is rethrown here rather than at the
            ' Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element zero is the return value, converted to String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getStockAsset2", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getStockAsset2(ByVal inAccode As String) As Double
            ' This request has the same shape as getStockAsset, one account code, and only the
            ' operation name string decides which server operation runs.
            Dim results() As Object = Me.Invoke("getStockAsset2", New Object() {inAccode})
            ' CType from Object to Double unboxes the decoded number. Under Visual Basic
            ' conversion rules a Nothing value becomes 0, so a zero result cannot be told apart
            ' from a missing one.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Function BegingetStockAsset2(ByVal inAccode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts getStockAsset2 asynchronously. The reply is collected with EndgetStockAsset2.
            Return Me.BeginInvoke("getStockAsset2", New Object() {inAccode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndgetStockAsset2(ByVal asyncResult As System.IAsyncResult) As Double
            ' Blocks until the getStockAsset2 reply is ready and rethrows any error raised while
            ' the call was running.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts the reply to Double, as the blocking version does, so a Nothing reply gives
            ' 0 here too.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getStockAsset", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getStockAsset(ByVal inAccode As String) As Double
            ' Takes the same account code as getStockAsset2 and returns a Double too, yet it calls
            ' a different server operation, chosen by the name string and the action in the
            ' attribute.
            Dim results() As Object = Me.Invoke("getStockAsset", New Object() {inAccode})
            ' For example, a reply element holding 1500.5 is decoded to a boxed Double and
            ' returned as 1500.5, while an absent value returns 0.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Function BegingetStockAsset(ByVal inAccode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form needs only the operation name and the argument. The callback and
            ' state are passed straight to BeginInvoke.
            Return Me.BeginInvoke("getStockAsset", New Object() {inAccode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndgetStockAsset(ByVal asyncResult As System.IAsyncResult) As Double
            ' Ends a getStockAsset call and returns its Double result once the reply is in.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same unboxing as the blocking call.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getNetOutCoverQty", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getNetOutCoverQty(ByVal inAccode As String, ByVal inStock As String) As Integer
            ' Two strings are sent in the order account code, then stock, as two child elements of
            ' the wrapped request.
            Dim results() As Object = Me.Invoke("getNetOutCoverQty", New Object() {inAccode, inStock})
            ' The reply is decoded as an integer and unboxed with CType. A Nothing value becomes
            ' 0.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Function BegingetNetOutCoverQty(ByVal inAccode As String, ByVal inStock As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array order here must match getNetOutCoverQty, because the request is built from
            ' that method's attribute and parameter list.
            Return Me.BeginInvoke("getNetOutCoverQty", New Object() {inAccode, inStock}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndgetNetOutCoverQty(ByVal asyncResult As System.IAsyncResult) As Integer
            ' Finishes getNetOutCoverQty and rethrows any fault raised during the asynchronous
            ' call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts the reply to Integer in the same way as the blocking call.
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getPremium", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getPremium(ByVal inAccode As String) As Double
            ' Sends one account code and expects a numeric reply.
            Dim results() As Object = Me.Invoke("getPremium", New Object() {inAccode})
            ' The Double conversion gives 0 when the reply carries no value.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Function BegingetPremium(ByVal inAccode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts getPremium without blocking the calling thread.
            Return Me.BeginInvoke("getPremium", New Object() {inAccode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndgetPremium(ByVal asyncResult As System.IAsyncResult) As Double
            ' Waits for the getPremium reply if it has not yet arrived.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The unboxing matches the blocking getPremium.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getHedgedMargin", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getHedgedMargin(ByVal inAccode As String) As String
            ' Although the name suggests a number, the reply is declared as String, so any numeric
            ' parsing is left to the caller.
            Dim results() As Object = Me.Invoke("getHedgedMargin", New Object() {inAccode})
            ' Returns the text as received, or Nothing if the reply carried none.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BegingetHedgedMargin(ByVal inAccode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins getHedgedMargin with the same single-argument request as the blocking call.
            Return Me.BeginInvoke("getHedgedMargin", New Object() {inAccode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndgetHedgedMargin(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes a getHedgedMargin call begun above.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element zero is the string reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getHedgedMarginOS", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getHedgedMarginOS(ByVal inAccode As String, ByVal neworderno As Integer) As String
            ' neworderno is boxed into the Object array and sent as an integer element after the
            ' account code. Changing its type would change how it is written in the request.
            Dim results() As Object = Me.Invoke("getHedgedMarginOS", New Object() {inAccode, neworderno})
            ' The reply is text, so the caller interprets its content.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BegingetHedgedMarginOS(ByVal inAccode As String, ByVal neworderno As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array must hold the account code first and the integer second, mirroring
            ' getHedgedMarginOS.
            Return Me.BeginInvoke("getHedgedMarginOS", New Object() {inAccode, neworderno}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndgetHedgedMarginOS(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes getHedgedMarginOS and rethrows any error from the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts element zero to String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getMarginBalance", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getMarginBalance(ByVal inAccode As String) As String
            ' Returns the margin balance as text rather than as a number, unlike the Double-typed
            ' operations in this class.
            Dim results() As Object = Me.Invoke("getMarginBalance", New Object() {inAccode})
            ' Any Nothing value passes through unchanged.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BegingetMarginBalance(ByVal inAccode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts getMarginBalance asynchronously. asyncState comes back through AsyncState.
            Return Me.BeginInvoke("getMarginBalance", New Object() {inAccode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndgetMarginBalance(ByVal asyncResult As System.IAsyncResult) As String
            ' Finishes getMarginBalance.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same conversion as the blocking version.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/NewGetStockInfo", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NewGetStockInfo(ByVal version As String) As String
            ' Has the same signature as GetStockInfo, but the name string and the SOAP action send
            ' it to a separate server operation.
            Dim results() As Object = Me.Invoke("NewGetStockInfo", New Object() {version})
            ' Returns the reply text unchanged.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginNewGetStockInfo(ByVal version As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins NewGetStockInfo. The result must be passed to EndNewGetStockInfo, not
            ' EndGetStockInfo.
            Return Me.BeginInvoke("NewGetStockInfo", New Object() {version}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndNewGetStockInfo(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes a NewGetStockInfo call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element zero is the string result.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getMarginTable", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getMarginTable(ByVal comm As String, ByVal month As String, ByVal pc As String) As String
            ' Sends three strings in the order comm, month, pc, named after these parameters
            ' inside the wrapped request.
            Dim results() As Object = Me.Invoke("getMarginTable", New Object() {comm, month, pc})
            ' Returns the reply as a single string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BegingetMarginTable(ByVal comm As String, ByVal month As String, ByVal pc As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument order must match getMarginTable exactly, because all three values are
            ' strings and a mistake would still compile.
            Return Me.BeginInvoke("getMarginTable", New Object() {comm, month, pc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndgetMarginTable(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes getMarginTable and surfaces any fault from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts the reply to String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetStockAcctDetails", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStockAcctDetails(ByVal accode As String) As String
            ' Sends one account code. The parameter is named accode here, not inAccode, and that
            ' name becomes the request element name.
            Dim results() As Object = Me.Invoke("GetStockAcctDetails", New Object() {accode})
            ' Returns the account details as text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetStockAcctDetails(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins GetStockAcctDetails without blocking.
            Return Me.BeginInvoke("GetStockAcctDetails", New Object() {accode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetStockAcctDetails(ByVal asyncResult As System.IAsyncResult) As String
            ' Ends a GetStockAcctDetails call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The conversion is the same as in the blocking call.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/ResetPWD", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ResetPWD(ByVal userid As String, ByVal admin As String, ByVal pwd As String) As String
            ' Sends userid, admin and pwd in that order, as plain string elements of the request
            ' body.
            Dim results() As Object = Me.Invoke("ResetPWD", New Object() {userid, admin, pwd})
            ' The server's answer comes back as text, and its meaning is set by the server.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginResetPWD(ByVal userid As String, ByVal admin As String, ByVal pwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Must list the three strings in the same order as ResetPWD.
            Return Me.BeginInvoke("ResetPWD", New Object() {userid, admin, pwd}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndResetPWD(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes ResetPWD and rethrows any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts element zero to String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetPrintPWD", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPrintPWD(ByVal userid As String, ByVal admin As String, ByVal pwd As String) As String
            ' Takes the same three parameters as ResetPWD, so the operation name string alone
            ' decides which server operation runs. Copying one call into the other without
            ' changing the name would call the wrong operation.
            Dim results() As Object = Me.Invoke("GetPrintPWD", New Object() {userid, admin, pwd})
            ' Returns the server's text reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetPrintPWD(ByVal userid As String, ByVal admin As String, ByVal pwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins GetPrintPWD with the same argument order as the blocking call.
            Return Me.BeginInvoke("GetPrintPWD", New Object() {userid, admin, pwd}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetPrintPWD(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes GetPrintPWD.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element zero is the string result.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetStockAcctDetails35", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStockAcctDetails35(ByVal accode As String) As String
            ' A separate operation from GetStockAcctDetails with the same single accode argument,
            ' selected by its own name and action.
            Dim results() As Object = Me.Invoke("GetStockAcctDetails35", New Object() {accode})
            ' Returns the reply text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetStockAcctDetails35(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts GetStockAcctDetails35 asynchronously.
            Return Me.BeginInvoke("GetStockAcctDetails35", New Object() {accode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetStockAcctDetails35(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes GetStockAcctDetails35.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same conversion as the blocking version.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetHeartBeat", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHeartBeat() As String
            ' New Object(-1) {} declares an upper bound of -1, so the array has zero elements and
            ' the wrapped request element is sent with no children, which matches a function with
            ' no parameters.
            Dim results() As Object = Me.Invoke("GetHeartBeat", New Object(-1) {})
            ' Element zero still holds the return value even though nothing was sent.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetHeartBeat(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The empty argument array is also needed for the asynchronous form, so that the
            ' request matches the parameterless GetHeartBeat.
            Return Me.BeginInvoke("GetHeartBeat", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetHeartBeat(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes GetHeartBeat. A transport failure during the call is rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the string reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetEXEInfoB2B", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEXEInfoB2B() As String
            ' Sends a request with no arguments, so every call produces the same request body.
            Dim results() As Object = Me.Invoke("GetEXEInfoB2B", New Object(-1) {})
            ' Returns the reply text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetEXEInfoB2B(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins GetEXEInfoB2B with an empty argument array.
            Return Me.BeginInvoke("GetEXEInfoB2B", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetEXEInfoB2B(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes GetEXEInfoB2B.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts element zero to String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetEXEInfo", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEXEInfo() As String
            ' A parameterless operation distinct from GetEXEInfoB2B, chosen by its own name and
            ' action.
            Dim results() As Object = Me.Invoke("GetEXEInfo", New Object(-1) {})
            ' Returns the reply text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetEXEInfo(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins GetEXEInfo without blocking.
            Return Me.BeginInvoke("GetEXEInfo", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetEXEInfo(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes GetEXEInfo.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same conversion as the blocking call.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetLauncherInfoB2B", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLauncherInfoB2B() As String
            ' Sends no arguments, and the reply is a single string.
            Dim results() As Object = Me.Invoke("GetLauncherInfoB2B", New Object(-1) {})
            ' Returns the reply text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetLauncherInfoB2B(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins GetLauncherInfoB2B asynchronously.
            Return Me.BeginInvoke("GetLauncherInfoB2B", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetLauncherInfoB2B(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes GetLauncherInfoB2B.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts element zero to String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetLauncherInfo", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLauncherInfo() As String
            ' A parameterless operation separate from GetLauncherInfoB2B.
            Dim results() As Object = Me.Invoke("GetLauncherInfo", New Object(-1) {})
            ' Returns the reply text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetLauncherInfo(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins GetLauncherInfo without blocking.
            Return Me.BeginInvoke("GetLauncherInfo", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetLauncherInfo(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes GetLauncherInfo.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same conversion as the blocking version.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetInterestRate", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInterestRate() As Double
            ' Takes no input and returns a Double, so every caller receives the same server-side
            ' value for a given moment.
            Dim results() As Object = Me.Invoke("GetInterestRate", New Object(-1) {})
            ' Unboxes the Double. A Nothing reply becomes 0, which callers should not mistake for
            ' a real rate of zero.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Function BeginGetInterestRate(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins GetInterestRate with an empty argument array.
            Return Me.BeginInvoke("GetInterestRate", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetInterestRate(ByVal asyncResult As System.IAsyncResult) As Double
            ' Completes GetInterestRate.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts element zero to Double, as the blocking call does.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetSuvNote", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSuvNote(ByVal accode As String) As String
            ' Sends one account code and returns a text reply.
            Dim results() As Object = Me.Invoke("GetSuvNote", New Object() {accode})
            ' Returns the string, or Nothing if none was sent back.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetSuvNote(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins GetSuvNote asynchronously.
            Return Me.BeginInvoke("GetSuvNote", New Object() {accode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetSuvNote(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes GetSuvNote and rethrows any fault from the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts element zero to String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/InputStockTransfer", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputStockTransfer(ByVal accode As String, ByVal type As Integer, ByVal ifrom As String, ByVal ito As String, ByVal stockno As String, ByVal qty As Integer, ByVal status As String, ByVal inputter As String, ByVal withdrawby As String) As Integer
            ' Packs nine values in parameter order. type and qty are boxed Integers and the rest
            ' are strings, and each becomes a request element named after its parameter. Because
            ' several neighbouring values share a type, such as ifrom and ito, a swap in this
            ' array compiles but sends the values under the wrong element names.
            Dim results() As Object = Me.Invoke("InputStockTransfer", New Object() {accode, type, ifrom, ito, stockno, qty, status, inputter, withdrawby})
            ' The Integer reply is unboxed from element zero, and a Nothing value would become 0.
            Return CType(results(0),Integer)
        End Function
        
    End Class
    
End Namespace
