' Exposes a remote SOAP service as ordinary VB functions, with three functions per remote
' operation: a blocking call, and a Begin/End pair for the asynchronous pattern. Each function
' packs its arguments into an Object array in parameter order and passes that array, with the
' operation name, to the inherited Invoke or BeginInvoke of SoapHttpClientProtocol. It then casts
' the first element of the returned array to the declared result type. Only the synchronous
' function of each group carries SoapDocumentMethodAttribute, and the Begin and End functions pass
' that function's name, so they reuse its wire description. All requests go to the inherited Url
' and use document/literal wrapped messages in one request namespace and one response namespace.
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
        ''' The first argument is sent as the SOAPAction HTTP header, and the two namespaces qualify
        ''' the wrapper elements. With the Wrapped style the body is one element named after this
        ''' function, GetAcct, whose children are named after its parameters. Renaming userid
        ''' therefore changes the element the server receives, while VB callers would notice
        ''' nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAcct", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAcct(ByVal userid As String) As String
            ' Invoke serializes userid, posts the request and blocks until the response arrives. A
            ' server fault arrives as a SoapException and a transport failure as a WebException;
            ' neither is caught here, so both reach the caller.
            Dim results() As Object = Me.Invoke("GetAcct", New Object() {userid})
            ' Invoke returns the return value first, followed by any ByRef or out values. None of
            ' these operations has such parameters, so index 0 is the only element read. CType of
            ' a Nothing element gives Nothing for String.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same GetAcct request without blocking and returns at once. callback runs when
        ''' the response has arrived, and asyncState comes back unchanged through the AsyncState
        ''' property of the returned IAsyncResult.
        ''' </summary>
        Public Function BeginGetAcct(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The literal "GetAcct" names the attributed synchronous function, not this one.
            ' BeginInvoke takes the serialization metadata from the method with that name, so this
            ' string must stay identical to that function's name.
            Return Me.BeginInvoke("GetAcct", New Object() {userid}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must be given the IAsyncResult returned by BeginGetAcct. It waits if the request is
        ''' still running, and faults raised by the server surface here rather than in the Begin
        ''' call.
        ''' </summary>
        Public Function EndGetAcct(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The cast matches the synchronous path, so both styles yield the same string for the
            ' same response.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Uses the same binding as GetAcct, but the wrapper holds two child elements, userid then
        ''' Companycode. The capital C is kept on the wire because element names follow the
        ''' parameter names exactly.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAcct_B2B", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAcct_B2B(ByVal userid As String, ByVal Companycode As String) As String
            ' Entries in this array must follow the parameter order of the signature. The
            ' serializer maps them by position, so swapping the two values would send each one
            ' under the other's element name.
            Dim results() As Object = Me.Invoke("GetAcct_B2B", New Object() {userid, Companycode})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAcct_B2B(ByVal userid As String, ByVal Companycode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous request has to build its array in the same order as the synchronous
            ' call, or the two paths would disagree on the wire.
            Return Me.BeginInvoke("GetAcct_B2B", New Object() {userid, Companycode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The result is the same single string that GetAcct_B2B would return, read once the
        ''' request has completed.
        ''' </summary>
        Public Function EndGetAcct_B2B(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Has its own SOAPAction and wrapper element but the same single userid argument and
        ''' string result as GetAcct. The text is returned untouched, so any difference between the
        ''' two lies only in what the server sends back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAcctAdvanced2", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAcctAdvanced2(ByVal userid As String) As String
            Dim results() As Object = Me.Invoke("GetAcctAdvanced2", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAcctAdvanced2(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAcctAdvanced2", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndGetAcctAdvanced2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Each numbered variant is a separate remote operation whose number appears in the
        ''' SOAPAction and the element names. Calling GetAcctAdvanced3 never falls back to
        ''' GetAcctAdvanced or GetAcctAdvanced2 on the client side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAcctAdvanced3", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAcctAdvanced3(ByVal userid As String) As String
            Dim results() As Object = Me.Invoke("GetAcctAdvanced3", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAcctAdvanced3(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAcctAdvanced3", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndGetAcctAdvanced3(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The unnumbered operation is bound exactly like its numbered siblings: one userid element
        ''' in, one string out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAcctAdvanced", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAcctAdvanced(ByVal userid As String) As String
            Dim results() As Object = Me.Invoke("GetAcctAdvanced", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAcctAdvanced(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAcctAdvanced", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndGetAcctAdvanced(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Returns the server's text as written, with no splitting or parsing here. Any structure
        ''' in it is for the caller to decode.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAllTransferLog", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllTransferLog(ByVal userid As String) As String
            Dim results() As Object = Me.Invoke("GetAllTransferLog", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAllTransferLog(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAllTransferLog", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndGetAllTransferLog(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Despite the name, the request carries only userid and no date value from the client, so
        ''' any date in the result comes from the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAllTransferLogWithDate", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllTransferLogWithDate(ByVal userid As String) As String
            Dim results() As Object = Me.Invoke("GetAllTransferLogWithDate", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAllTransferLogWithDate(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAllTransferLogWithDate", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndGetAllTransferLogWithDate(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The argument here is a Long, serialized as an xs:long value, and the response is read as
        ''' a Boolean. A fault still arrives as an exception rather than as a False result.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/ApproveOrder", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ApproveOrder(ByVal orderno As Long) As Boolean
            Dim results() As Object = Me.Invoke("ApproveOrder", New Object() {orderno})
            ' CType converts the deserialized value to Boolean. A Nothing at index 0 would convert
            ' to False, the default Boolean.
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginApproveOrder(ByVal orderno As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ApproveOrder", New Object() {orderno}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Yields the same Boolean that ApproveOrder gives, once the request issued by
        ''' BeginApproveOrder has completed.
        ''' </summary>
        Public Function EndApproveOrder(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The parameter named Version becomes a child element with that capitalised name. Its
        ''' content is sent exactly as given, with no check on the client.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAgreement", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAgreement(ByVal Version As String) As String
            Dim results() As Object = Me.Invoke("GetAgreement", New Object() {Version})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAgreement(ByVal Version As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAgreement", New Object() {Version}, callback, asyncState)
        End Function
        
        Public Function EndGetAgreement(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' GetAllBalance and GetAllBalance2 share one shape, accode in and a string out. On the
        ''' wire they differ only by SOAPAction and wrapper element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAllBalance", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllBalance(ByVal accode As String) As String
            Dim results() As Object = Me.Invoke("GetAllBalance", New Object() {accode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes the same accode element as the synchronous call; completion is reported through
        ''' callback.
        ''' </summary>
        Public Function BeginGetAllBalance(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAllBalance", New Object() {accode}, callback, asyncState)
        End Function
        
        Public Function EndGetAllBalance(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAllBalance2", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllBalance2(ByVal accode As String) As String
            Dim results() As Object = Me.Invoke("GetAllBalance2", New Object() {accode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Builds the same one-element array as GetAllBalance2, so the async and blocking requests
        ''' are identical on the wire.
        ''' </summary>
        Public Function BeginGetAllBalance2(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAllBalance2", New Object() {accode}, callback, asyncState)
        End Function
        
        Public Function EndGetAllBalance2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The operation name starts in lower case, and the SOAPAction, the wrapper element and the
        ''' name passed to Invoke all spell it getStockValue. The lower-case g is therefore part of
        ''' the contract with the server. The parameter is sent as inAccode, not as accode like
        ''' elsewhere.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getStockValue", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getStockValue(ByVal inAccode As String) As String
            Dim results() As Object = Me.Invoke("getStockValue", New Object() {inAccode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The Begin and End names keep the lower-case g, as BegingetStockValue and
        ''' EndgetStockValue. Only the quoted string passed to BeginInvoke has to match the
        ''' synchronous function.
        ''' </summary>
        Public Function BegingetStockValue(ByVal inAccode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getStockValue", New Object() {inAccode}, callback, asyncState)
        End Function
        
        Public Function EndgetStockValue(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends two strings, accode first and dayTrade second. dayTrade travels as plain text, so
        ''' the caller must format whatever values the server expects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAvgPrice", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAvgPrice(ByVal accode As String, ByVal dayTrade As String) As String
            Dim results() As Object = Me.Invoke("GetAvgPrice", New Object() {accode, dayTrade})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Packs accode and dayTrade in the same order as GetAvgPrice before the request starts.
        ''' </summary>
        Public Function BeginGetAvgPrice(ByVal accode As String, ByVal dayTrade As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAvgPrice", New Object() {accode, dayTrade}, callback, asyncState)
        End Function
        
        Public Function EndGetAvgPrice(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAvgPrice2", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAvgPrice2(ByVal accode As String, ByVal dayTrade As String) As String
            Dim results() As Object = Me.Invoke("GetAvgPrice2", New Object() {accode, dayTrade})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAvgPrice2(ByVal accode As String, ByVal dayTrade As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAvgPrice2", New Object() {accode, dayTrade}, callback, asyncState)
        End Function
        
        Public Function EndGetAvgPrice2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Like GetAvgPrice2, GetAvgPrice3 and GetAvgPrice4, this repeats the accode and dayTrade
        ''' request shape. Choosing among them only changes which remote operation runs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAvgPriceM", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAvgPriceM(ByVal accode As String, ByVal dayTrade As String) As String
            Dim results() As Object = Me.Invoke("GetAvgPriceM", New Object() {accode, dayTrade})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAvgPriceM(ByVal accode As String, ByVal dayTrade As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAvgPriceM", New Object() {accode, dayTrade}, callback, asyncState)
        End Function
        
        Public Function EndGetAvgPriceM(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends one accode element and returns a string, the same shape as GetAllBalance but a
        ''' distinct remote operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetShortCall", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetShortCall(ByVal accode As String) As String
            Dim results() As Object = Me.Invoke("GetShortCall", New Object() {accode})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetShortCall(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetShortCall", New Object() {accode}, callback, asyncState)
        End Function
        
        Public Function EndGetShortCall(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Another accode-and-dayTrade operation. Its element names must stay accode and dayTrade
        ''' to match the server's signature.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAvgPrice3", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAvgPrice3(ByVal accode As String, ByVal dayTrade As String) As String
            Dim results() As Object = Me.Invoke("GetAvgPrice3", New Object() {accode, dayTrade})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAvgPrice3(ByVal accode As String, ByVal dayTrade As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAvgPrice3", New Object() {accode, dayTrade}, callback, asyncState)
        End Function
        
        Public Function EndGetAvgPrice3(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The wrapper element and SOAPAction here end in 4; otherwise the request matches the
        ''' other average-price variants.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAvgPrice4", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAvgPrice4(ByVal accode As String, ByVal dayTrade As String) As String
            Dim results() As Object = Me.Invoke("GetAvgPrice4", New Object() {accode, dayTrade})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAvgPrice4(ByVal accode As String, ByVal dayTrade As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAvgPrice4", New Object() {accode, dayTrade}, callback, asyncState)
        End Function
        
        Public Function EndGetAvgPrice4(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends four elements in the order PoemsID, Pwd, accode, contract. The credential values
        ''' are ordinary string elements in the body, encoded like the other arguments.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAvgPriceFinal_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAvgPriceFinal_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal accode As String, ByVal contract As String) As String
            ' All four values are strings, so a mistake in this order still compiles and shows up
            ' only in the server's replies.
            Dim results() As Object = Me.Invoke("GetAvgPriceFinal_Apps", New Object() {PoemsID, Pwd, accode, contract})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The async form repeats the four-element order of the blocking call; callback and
        ''' asyncState are not sent to the server.
        ''' </summary>
        Public Function BeginGetAvgPriceFinal_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal accode As String, ByVal contract As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAvgPriceFinal_Apps", New Object() {PoemsID, Pwd, accode, contract}, callback, asyncState)
        End Function
        
        Public Function EndGetAvgPriceFinal_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes three strings, with contract before isDayTrade. Unlike GetAvgPriceFinal_Apps it
        ''' sends no login values, and its day-trade element is named isDayTrade rather than
        ''' dayTrade.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAvgPriceFinal", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAvgPriceFinal(ByVal accode As String, ByVal contract As String, ByVal isDayTrade As String) As String
            Dim results() As Object = Me.Invoke("GetAvgPriceFinal", New Object() {accode, contract, isDayTrade})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Keeps accode, contract, isDayTrade in signature order for the asynchronous request.
        ''' </summary>
        Public Function BeginGetAvgPriceFinal(ByVal accode As String, ByVal contract As String, ByVal isDayTrade As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAvgPriceFinal", New Object() {accode, contract, isDayTrade}, callback, asyncState)
        End Function
        
        Public Function EndGetAvgPriceFinal(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Has no parameters, so its request body is only the empty GetDefaultContracts wrapper
        ''' element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetDefaultContracts", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDefaultContracts() As String
            ' New Object(-1) {} declares an array with upper bound -1, that is, zero elements,
            ' which matches the empty parameter list of this function.
            Dim results() As Object = Me.Invoke("GetDefaultContracts", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetDefaultContracts(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous call passes the same zero-length array, so both paths send an
            ' identical empty request.
            Return Me.BeginInvoke("GetDefaultContracts", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetDefaultContracts(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Returns the same type as GetDefaultContracts but sends lower-case poemsid and pwd
        ''' elements, unlike the PoemsID and Pwd of GetAvgPriceFinal_Apps. Each operation's element
        ''' names must match its own server signature.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetDefaultContracts_Poems", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDefaultContracts_Poems(ByVal poemsid As String, ByVal pwd As String) As String
            Dim results() As Object = Me.Invoke("GetDefaultContracts_Poems", New Object() {poemsid, pwd})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends poemsid before pwd, the same order as the blocking call.
        ''' </summary>
        Public Function BeginGetDefaultContracts_Poems(ByVal poemsid As String, ByVal pwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDefaultContracts_Poems", New Object() {poemsid, pwd}, callback, asyncState)
        End Function
        
        Public Function EndGetDefaultContracts_Poems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends FeederName then Location as two string elements and returns the server's string
        ''' unchanged. It shares the namespace and the literal wrapped binding of the other
        ''' operations in this class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetWDSIP", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWDSIP(ByVal FeederName As String, ByVal Location As String) As String
            Dim results() As Object = Me.Invoke("GetWDSIP", New Object() {FeederName, Location})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the GetWDSIP request and returns immediately; the caller must later pass the
        ''' result to EndGetWDSIP to get the string.
        ''' </summary>
        Public Function BeginGetWDSIP(ByVal FeederName As String, ByVal Location As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetWDSIP", New Object() {FeederName, Location}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Like the other End functions, it takes index 0 of the completed call's results, so it
        ''' returns what GetWDSIP would have returned.
        ''' </summary>
        Public Function EndGetWDSIP(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
