' Exposes each operation of a remote SOAP web service as client methods on RM, which inherits its
' request plumbing from SoapHttpClientProtocol. Each operation appears three times: a blocking
' method that calls Invoke, a Begin method that starts the same call through BeginInvoke, and an
' End method that finishes it through EndInvoke. Only the blocking method carries the
' SoapDocumentMethodAttribute, which fixes the SOAPAction, the namespaces and the wrapped literal
' message shape. The Begin and End methods reach that metadata only through the operation name
' string they pass. Every reply comes back as an Object array whose element 0 is cast to the
' operation's declared return type, and these methods keep nothing from one call to the next.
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
        
        ''' <summary>
        ''' The first argument becomes the SOAPAction HTTP header. Wrapped style puts all parameters
        ''' inside one element named after the operation, in RequestNamespace. With Literal use the
        ''' VB parameter names userid and Companycode become the child element names, so renaming a
        ''' parameter changes the XML the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/RequestList_B2B", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RequestList_B2B(ByVal userid As String, ByVal Companycode As String) As String
            ' Invoke finds this method's metadata by the string "RequestList_B2B", serializes the
            ' array items by position against the declared parameters, posts to Url and blocks
            ' until the reply arrives. The string and the array order must stay in step with the
            ' method name and parameter list. A SOAP fault surfaces here as a SoapException and a
            ' transport failure as a WebException.
            Dim results() As Object = Me.Invoke("RequestList_B2B", New Object() {userid, Companycode})
            ' Element 0 of the result array holds the return value; any out parameters would
            ' follow it, and this operation declares none.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same operation without blocking. The callback runs when the reply arrives,
        ''' and asyncState travels back on the IAsyncResult so the caller can match replies to
        ''' requests.
        ''' </summary>
        Public Function BeginRequestList_B2B(ByVal userid As String, ByVal Companycode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This method has no attribute of its own; BeginInvoke finds the SOAPAction and
            ' namespaces through the name "RequestList_B2B", which points at the blocking method
            ' above.
            Return Me.BeginInvoke("RequestList_B2B", New Object() {userid, Companycode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a call started by BeginRequestList_B2B and must be given that call's
        ''' IAsyncResult.
        ''' </summary>
        Public Function EndRequestList_B2B(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks if the call is still running, and it rethrows any fault or
            ' transport error raised while the call was in flight.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Uses the same unpacking as the blocking form, so both paths return the same value
            ' for the same reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Separate operation with its own SOAPAction and request element; only userid is wrapped
        ''' inside the RequestList element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/RequestList", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RequestList(ByVal userid As String) As String
            ' A one-item array matches the single declared parameter. Adding a parameter to the
            ' signature without adding it here would shift or drop values on the wire.
            Dim results() As Object = Me.Invoke("RequestList", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous start of RequestList; the callback and state behave as in
        ''' BeginRequestList_B2B.
        ''' </summary>
        Public Function BeginRequestList(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name string must match the blocking method exactly, or BeginInvoke cannot find
            ' the attribute metadata.
            Return Me.BeginInvoke("RequestList", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndRequestList(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult returned by BeginRequestList, not one from another
            ' operation.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' UpdateVersion is declared to return Object, so the XmlSerializer decides what runtime
        ''' object to build from the response element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/UpdateVersion", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateVersion(ByVal userid As String, ByVal version As String) As Object
            ' Sends userid and version in that order as two string elements.
            Dim results() As Object = Me.Invoke("UpdateVersion", New Object() {userid, version})
            ' The cast to Object changes nothing. Callers get whatever the serializer produced,
            ' including Nothing, and must test the runtime type themselves.
            Return CType(results(0),Object)
        End Function
        
        Public Function BeginUpdateVersion(ByVal userid As String, ByVal version As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same name string as UpdateVersion, so changing one without the other breaks
            ' the asynchronous path.
            Return Me.BeginInvoke("UpdateVersion", New Object() {userid, version}, callback, asyncState)
        End Function
        
        Public Function EndUpdateVersion(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' As in the blocking form, the result is returned untyped.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' ErrorTime is a String, so whatever date text the caller builds is passed through
        ''' unchanged and is not checked here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/WriteErrorLog", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function WriteErrorLog(ByVal userid As String, ByVal ErrorMsg As String, ByVal ErrorTime As String) As Object
            ' The order userid, ErrorMsg, ErrorTime must match the parameter order; swapping two
            ' entries would send each value under the other's element name.
            Dim results() As Object = Me.Invoke("WriteErrorLog", New Object() {userid, ErrorMsg, ErrorTime})
            ' The reply is untyped, as with UpdateVersion.
            Return CType(results(0),Object)
        End Function
        
        Public Function BeginWriteErrorLog(ByVal userid As String, ByVal ErrorMsg As String, ByVal ErrorTime As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Carries the same three values in the same order as the blocking call.
            Return Me.BeginInvoke("WriteErrorLog", New Object() {userid, ErrorMsg, ErrorTime}, callback, asyncState)
        End Function
        
        Public Function EndWriteErrorLog(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' WriteErrorLog1 is a distinct operation rather than an overload of WriteErrorLog. It adds
        ''' Status as a fourth element, and the two VB names must stay different because Invoke
        ''' looks operations up by name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/WriteErrorLog1", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function WriteErrorLog1(ByVal userid As String, ByVal ErrorMsg As String, ByVal ErrorTime As String, ByVal Status As String) As Object
            ' The four values go in declaration order, with Status last.
            Dim results() As Object = Me.Invoke("WriteErrorLog1", New Object() {userid, ErrorMsg, ErrorTime, Status})
            Return CType(results(0),Object)
        End Function
        
        Public Function BeginWriteErrorLog1(ByVal userid As String, ByVal ErrorMsg As String, ByVal ErrorTime As String, ByVal Status As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback and state are appended after the four request values; they are not sent
            ' to the service.
            Return Me.BeginInvoke("WriteErrorLog1", New Object() {userid, ErrorMsg, ErrorTime, Status}, callback, asyncState)
        End Function
        
        Public Function EndWriteErrorLog1(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' First operation here with a numeric result; the response element is read as a Double.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getCashFlow", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getCashFlow(ByVal inAccode As String) As Double
            ' inAccode is sent as the only element inside getCashFlow.
            Dim results() As Object = Me.Invoke("getCashFlow", New Object() {inAccode})
            ' If element 0 were Nothing, VB converts Nothing to Double as 0, so at this layer a
            ' zero return cannot be told apart from an empty one.
            Return CType(results(0),Double)
        End Function
        
        Public Function BegingetCashFlow(ByVal inAccode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same operation name as the blocking call, so both reach the same server method.
            Return Me.BeginInvoke("getCashFlow", New Object() {inAccode}, callback, asyncState)
        End Function
        
        Public Function EndgetCashFlow(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Applies the same Double conversion as getCashFlow.
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' getLongPremium takes no arguments, so its request element is empty apart from its
        ''' namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getLongPremium", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getLongPremium() As Double
            ' New Object(-1) {} sets an upper bound of -1, which in VB makes an array of zero
            ' elements, matching the empty parameter list.
            Dim results() As Object = Me.Invoke("getLongPremium", New Object(-1) {})
            Return CType(results(0),Double)
        End Function
        
        Public Function BegingetLongPremium(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Also passes an empty array; passing Nothing instead would not match the
            ' zero-parameter signature.
            Return Me.BeginInvoke("getLongPremium", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndgetLongPremium(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The Double result comes back unchanged from the reply.
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Reads the reply as a Boolean, so the service's answer reaches callers as True or False.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/CheckHedgedAccount", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckHedgedAccount(ByVal inAccode As String) As Boolean
            Dim results() As Object = Me.Invoke("CheckHedgedAccount", New Object() {inAccode})
            ' Converting Nothing to Boolean yields False, so an empty reply would look like a
            ' negative answer.
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginCheckHedgedAccount(ByVal inAccode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the hedge check asynchronously with the single account code.
            Return Me.BeginInvoke("CheckHedgedAccount", New Object() {inAccode}, callback, asyncState)
        End Function
        
        Public Function EndCheckHedgedAccount(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Applies the same Boolean conversion as the blocking form.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' isHedged is a String rather than a Boolean, so a CheckHedgedAccount result must be
        ''' turned into text first; for example True.ToString() gives "True". Nothing in this class
        ''' does that conversion.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/MarginCalculator", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MarginCalculator(ByVal userid As String, ByVal full_list As String, ByVal isHedged As String) As Double
            ' full_list goes as one string element, so any list structure inside it is left to the
            ' caller and the service and is not parsed here.
            Dim results() As Object = Me.Invoke("MarginCalculator", New Object() {userid, full_list, isHedged})
            Return CType(results(0),Double)
        End Function
        
        Public Function BeginMarginCalculator(ByVal userid As String, ByVal full_list As String, ByVal isHedged As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same three values in the same order as MarginCalculator.
            Return Me.BeginInvoke("MarginCalculator", New Object() {userid, full_list, isHedged}, callback, asyncState)
        End Function
        
        Public Function EndMarginCalculator(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The margin figure is returned as a Double.
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' getMargin returns text while getMarginTotal and getInitMarginTotal return Double; the
        ''' string is handed back unparsed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getMargin", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getMargin(ByVal inAccode As String) As String
            ' Sends only the account code.
            Dim results() As Object = Me.Invoke("getMargin", New Object() {inAccode})
            Return CType(results(0),String)
        End Function
        
        Public Function BegingetMargin(ByVal inAccode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getMargin", New Object() {inAccode}, callback, asyncState)
        End Function
        
        Public Function EndgetMargin(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same shape as getMargin but the reply is read as a Double.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getMarginTotal", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getMarginTotal(ByVal inAccode As String) As Double
            Dim results() As Object = Me.Invoke("getMarginTotal", New Object() {inAccode})
            ' An empty reply would surface as 0 after the Double conversion.
            Return CType(results(0),Double)
        End Function
        
        Public Function BegingetMarginTotal(ByVal inAccode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getMarginTotal", New Object() {inAccode}, callback, asyncState)
        End Function
        
        Public Function EndgetMarginTotal(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Has the same shape as getMarginTotal; only the name string and SOAPAction differ.
        ''' Copying one to make another means changing both the attribute and every Invoke string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getInitMarginTotal", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getInitMarginTotal(ByVal inAccode As String) As Double
            Dim results() As Object = Me.Invoke("getInitMarginTotal", New Object() {inAccode})
            ' Returns the Double from element 0 of the reply.
            Return CType(results(0),Double)
        End Function
        
        Public Function BegingetInitMarginTotal(ByVal inAccode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getInitMarginTotal", New Object() {inAccode}, callback, asyncState)
        End Function
        
        Public Function EndgetInitMarginTotal(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' The value is returned as a String, unlike getStockAsset and getStockAsset2, which return
        ''' Double.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getAllStockValue", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getAllStockValue(ByVal inAccode As String) As String
            ' Sends only inAccode.
            Dim results() As Object = Me.Invoke("getAllStockValue", New Object() {inAccode})
            Return CType(results(0),String)
        End Function
        
        Public Function BegingetAllStockValue(ByVal inAccode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getAllStockValue", New Object() {inAccode}, callback, asyncState)
        End Function
        
        Public Function EndgetAllStockValue(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes version rather than an account code. The capital G carries into the SOAPAction and
        ''' the wrapper element name, both case-sensitive in XML, so the name string must keep it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetStockInfo", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStockInfo(ByVal version As String) As String
            ' The single version string is the only request element.
            Dim results() As Object = Me.Invoke("GetStockInfo", New Object() {version})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetStockInfo(ByVal version As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The casing in the string must match the blocking method name exactly.
            Return Me.BeginInvoke("GetStockInfo", New Object() {version}, callback, asyncState)
        End Function
        
        Public Function EndGetStockInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' getStockAsset3, getStockAsset_Apps, getStockAsset2 and getStockAsset are four separate
        ''' operations. The first two return String and the last two return Double.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getStockAsset3", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getStockAsset3(ByVal inAccode As String) As String
            ' Sends only inAccode.
            Dim results() As Object = Me.Invoke("getStockAsset3", New Object() {inAccode})
            Return CType(results(0),String)
        End Function
        
        Public Function BegingetStockAsset3(ByVal inAccode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getStockAsset3", New Object() {inAccode}, callback, asyncState)
        End Function
        
        Public Function EndgetStockAsset3(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes PoemsID, Acct_no and Pwd instead of one account code; all three travel as elements
        ''' in the SOAP body, in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getStockAsset_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getStockAsset_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String) As String
            ' The three values must keep this order to land under the right element names.
            Dim results() As Object = Me.Invoke("getStockAsset_Apps", New Object() {PoemsID, Acct_no, Pwd})
            Return CType(results(0),String)
        End Function
        
        Public Function BegingetStockAsset_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous form sends the same three values.
            Return Me.BeginInvoke("getStockAsset_Apps", New Object() {PoemsID, Acct_no, Pwd}, callback, asyncState)
        End Function
        
        Public Function EndgetStockAsset_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The reply is read as a Double, unlike getStockAsset3.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getStockAsset2", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getStockAsset2(ByVal inAccode As String) As Double
            Dim results() As Object = Me.Invoke("getStockAsset2", New Object() {inAccode})
            ' An empty reply would become 0 after the Double conversion.
            Return CType(results(0),Double)
        End Function
        
        Public Function BegingetStockAsset2(ByVal inAccode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getStockAsset2", New Object() {inAccode}, callback, asyncState)
        End Function
        
        Public Function EndgetStockAsset2(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Same parameter and return shape as getStockAsset2, but it is a distinct operation with
        ''' its own SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getStockAsset", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getStockAsset(ByVal inAccode As String) As Double
            Dim results() As Object = Me.Invoke("getStockAsset", New Object() {inAccode})
            ' The Double comes back from element 0 of the reply.
            Return CType(results(0),Double)
        End Function
        
        Public Function BegingetStockAsset(ByVal inAccode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getStockAsset", New Object() {inAccode}, callback, asyncState)
        End Function
        
        Public Function EndgetStockAsset(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Takes an account code and a stock value and returns an Integer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getNetOutCoverQty", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getNetOutCoverQty(ByVal inAccode As String, ByVal inStock As String) As Integer
            ' inAccode goes before inStock; swapping them would put each value under the other's
            ' element name.
            Dim results() As Object = Me.Invoke("getNetOutCoverQty", New Object() {inAccode, inStock})
            ' Converting Nothing to Integer yields 0, so an empty reply would read as a zero
            ' quantity.
            Return CType(results(0),Integer)
        End Function
        
        Public Function BegingetNetOutCoverQty(ByVal inAccode As String, ByVal inStock As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getNetOutCoverQty", New Object() {inAccode, inStock}, callback, asyncState)
        End Function
        
        Public Function EndgetNetOutCoverQty(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Differs from getLongPremium by taking an account code.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getPremium", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getPremium(ByVal inAccode As String) As Double
            Dim results() As Object = Me.Invoke("getPremium", New Object() {inAccode})
            ' Returns the premium as a Double.
            Return CType(results(0),Double)
        End Function
        
        Public Function BegingetPremium(ByVal inAccode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getPremium", New Object() {inAccode}, callback, asyncState)
        End Function
        
        Public Function EndgetPremium(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Returns the hedged margin as unparsed text, unlike the Double totals above.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getHedgedMargin", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getHedgedMargin(ByVal inAccode As String) As String
            ' Sends only the account code.
            Dim results() As Object = Me.Invoke("getHedgedMargin", New Object() {inAccode})
            Return CType(results(0),String)
        End Function
        
        Public Function BegingetHedgedMargin(ByVal inAccode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getHedgedMargin", New Object() {inAccode}, callback, asyncState)
        End Function
        
        Public Function EndgetHedgedMargin(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Adds neworderno as an Integer. It is the only non-string argument in this class and is
        ''' serialized as a numeric element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getHedgedMarginOS", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getHedgedMarginOS(ByVal inAccode As String, ByVal neworderno As Integer) As String
            ' The Integer is boxed into the Object array, and Invoke writes it as digits; for
            ' example 42 becomes the element text 42.
            Dim results() As Object = Me.Invoke("getHedgedMarginOS", New Object() {inAccode, neworderno})
            Return CType(results(0),String)
        End Function
        
        Public Function BegingetHedgedMarginOS(ByVal inAccode As String, ByVal neworderno As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Passes the same two values, so the asynchronous reply matches the blocking one.
            Return Me.BeginInvoke("getHedgedMarginOS", New Object() {inAccode, neworderno}, callback, asyncState)
        End Function
        
        Public Function EndgetHedgedMarginOS(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The result is returned as the same String as the blocking form.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Returns the balance as text rather than a number.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getMarginBalance", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getMarginBalance(ByVal inAccode As String) As String
            ' Sends only inAccode.
            Dim results() As Object = Me.Invoke("getMarginBalance", New Object() {inAccode})
            Return CType(results(0),String)
        End Function
        
        Public Function BegingetMarginBalance(ByVal inAccode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the balance request asynchronously; the reply is collected by
            ' EndgetMarginBalance.
            Return Me.BeginInvoke("getMarginBalance", New Object() {inAccode}, callback, asyncState)
        End Function
        
        Public Function EndgetMarginBalance(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult from BegingetMarginBalance; a fault raised during the
            ' call is rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
    End Class
    
End Namespace
