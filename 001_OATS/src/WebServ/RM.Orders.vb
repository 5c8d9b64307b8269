' Client-side SOAP proxy for an order service: each remote operation is exposed as a blocking call
' plus a Begin/End pair for asynchronous use. Each method packs its arguments, in declared order,
' into an object array. It hands that array and the operation name to the inherited Invoke or
' BeginInvoke, which serializes a document/literal wrapped request, posts it to the proxy's Url
' and deserializes the reply into an object array. The first element of that array is the
' operation's return value, which most methods cast to their declared type. Begin methods carry no
' attribute of their own: the framework finds the operation metadata through the name string, so
' the synchronous method with that name and attribute must stay. Inherited settings such as Url,
' Timeout and Credentials are shared by every call made on one instance.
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
        ''' The attribute sets the SOAPAction value and the request and response element namespaces.
        ''' Literal use with Wrapped style means the body is a single element named after the
        ''' operation, with one child element per parameter, named after that parameter. Renaming a
        ''' parameter here therefore renames the element sent on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/InputOrderCoverPut", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputOrderCoverPut(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal Qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal openclose As Integer, ByVal coverPut As String) As Boolean
            ' Invoke matches the array to this method's parameters by position, so all fifteen
            ' values must appear in declared order. Swapping m and y, both Integer, would still
            ' compile and serialize, but each value would go out under the other's element name.
            Dim results() As Object = Me.Invoke("InputOrderCoverPut", New Object() {accode, contract, m, y, exchange, buy, price, Qty, ae, dealer, inputby, delta, pwd, openclose, coverPut})
            ' A SOAP fault never reaches this line, because Invoke throws SoapException first. If
            ' the return element deserialized to Nothing, CType turns it into False, so a False
            ' result does not by itself tell a refusal from an empty reply.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Sends the same request without blocking the caller. The callback, which may be Nothing,
        ''' runs when the call completes, and asyncState comes back unchanged through
        ''' IAsyncResult.AsyncState. Without a callback, the caller waits on the returned
        ''' IAsyncResult and then calls EndInputOrderCoverPut.
        ''' </summary>
        Public Function BeginInputOrderCoverPut(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal Qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal openclose As Integer, ByVal coverPut As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The string, not this method's own name, selects the operation metadata, so it has to
            ' equal the synchronous method's name exactly. The argument array must keep the same
            ' order as in the blocking call.
            Return Me.BeginInvoke("InputOrderCoverPut", New Object() {accode, contract, m, y, exchange, buy, price, Qty, ae, dealer, inputby, delta, pwd, openclose, coverPut}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pass the IAsyncResult returned by BeginInputOrderCoverPut. This call blocks until the
        ''' reply is in, and any transport error or SOAP fault from the request is thrown here
        ''' rather than from Begin.
        ''' </summary>
        Public Function EndInputOrderCoverPut(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same conversion as the blocking call, so an absent value again surfaces as False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Same argument list as InputOrderCoverPut plus one trailing Integer, orderFlag, which is
        ''' sent as its own element after coverPut.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/InputOrderWithFlag", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputOrderWithFlag(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal Qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal openclose As Integer, ByVal coverPut As String, ByVal orderFlag As Integer) As Boolean
            ' Sixteen elements: orderFlag sits at index 15, directly after coverPut at index 14.
            ' Inserting a new argument anywhere but the end shifts every later value onto the
            ' wrong element.
            Dim results() As Object = Me.Invoke("InputOrderWithFlag", New Object() {accode, contract, m, y, exchange, buy, price, Qty, ae, dealer, inputby, delta, pwd, openclose, coverPut, orderFlag})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The extra orderFlag parameter comes before callback and asyncState, which are always the
        ''' last two parameters of a Begin method.
        ''' </summary>
        Public Function BeginInputOrderWithFlag(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal Qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal openclose As Integer, ByVal coverPut As String, ByVal orderFlag As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array here must match the one built in InputOrderWithFlag element for element,
            ' or the asynchronous and blocking paths would send different requests.
            Return Me.BeginInvoke("InputOrderWithFlag", New Object() {accode, contract, m, y, exchange, buy, price, Qty, ae, dealer, inputby, delta, pwd, openclose, coverPut, orderFlag}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Use only with the result of BeginInputOrderWithFlag. An IAsyncResult from another Begin
        ''' method of this class would not produce this operation's Boolean.
        ''' </summary>
        Public Function EndInputOrderWithFlag(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Fourteen arguments: the InputOrderCoverPut list without coverPut, ending at openclose.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/InputOrder_B2B", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputOrder_B2B(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal Qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal openclose As Integer) As Boolean
            ' openclose is index 13 and the last element. No coverPut or orderFlag element is sent
            ' for this operation.
            Dim results() As Object = Me.Invoke("InputOrder_B2B", New Object() {accode, contract, m, y, exchange, buy, price, Qty, ae, dealer, inputby, delta, pwd, openclose})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Mirrors InputOrder_B2B's parameters, followed by callback and asyncState.
        ''' </summary>
        Public Function BeginInputOrder_B2B(ByVal accode As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal Qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal openclose As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InputOrder_B2B", New Object() {accode, contract, m, y, exchange, buy, price, Qty, ae, dealer, inputby, delta, pwd, openclose}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the same Boolean the blocking InputOrder_B2B would, converted the same way.
        ''' </summary>
        Public Function EndInputOrder_B2B(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The order number is taken as a String here, whereas GetSystemMsg takes a Long. Callers
        ''' holding a numeric order number must convert it for this call only.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getOrderMessage", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getOrderMessage(ByVal inOrderNo As String) As String
            ' The one-element array carries inOrderNo, and a Nothing value is passed through to
            ' the serializer as given.
            Dim results() As Object = Me.Invoke("getOrderMessage", New Object() {inOrderNo})
            ' CType to String leaves Nothing as Nothing, so callers must handle a null message as
            ' well as text.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Note the lower-case operation name: the Begin/End names follow the operation name
        ''' exactly, giving BegingetOrderMessage.
        ''' </summary>
        Public Function BegingetOrderMessage(ByVal inOrderNo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getOrderMessage", New Object() {inOrderNo}, callback, asyncState)
        End Function
        
        Public Function EndgetOrderMessage(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke rethrows any fault from the call started by BegingetOrderMessage before
            ' results is assigned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' One String in, one String out; the reply text is returned without any parsing on this
        ''' side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetPassOCWarn", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPassOCWarn(ByVal userid As String) As String
            ' The array holds only userid, sent under the element named userid.
            Dim results() As Object = Me.Invoke("GetPassOCWarn", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same single-argument request as GetPassOCWarn, started without blocking.
        ''' </summary>
        Public Function BeginGetPassOCWarn(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPassOCWarn", New Object() {userid}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the same String, or Nothing, that GetPassOCWarn would have returned.
        ''' </summary>
        Public Function EndGetPassOCWarn(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' orderNo is a 64-bit Long, so values beyond Integer.MaxValue (2,147,483,647) can be
        ''' passed without overflow.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetSystemMsg", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSystemMsg(ByVal orderNo As Long) As String
            ' The Long is boxed into the array and serialized as a long element.
            Dim results() As Object = Me.Invoke("GetSystemMsg", New Object() {orderNo})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The Begin form keeps the Long type, so both paths accept the same range of order
        ''' numbers.
        ''' </summary>
        Public Function BeginGetSystemMsg(ByVal orderNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSystemMsg", New Object() {orderNo}, callback, asyncState)
        End Function
        
        Public Function EndGetSystemMsg(ByVal asyncResult As System.IAsyncResult) As String
            ' Exceptions from the request surface here, not from BeginGetSystemMsg.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Parameterless operation: the request is just the empty wrapper element, and the reply is
        ''' one String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/NewgetContracts", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NewgetContracts() As String
            ' New Object(-1) {} is a zero-length array, because -1 is its upper bound. It gives
            ' Invoke an argument list that matches a method with no parameters.
            Dim results() As Object = Me.Invoke("NewgetContracts", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' With no operation arguments, callback and asyncState are the only parameters.
        ''' </summary>
        Public Function BeginNewgetContracts(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name string and the empty array must match NewgetContracts, whose attribute
            ' supplies the metadata.
            Return Me.BeginInvoke("NewgetContracts", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndNewgetContracts(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The String result may be Nothing if the reply carried no value.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Also parameterless, and a separate operation from NewgetContracts, with its own
        ''' SOAPAction and element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/NewgetNewContracts", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NewgetNewContracts() As String
            ' Uses the same zero-length argument array as NewgetContracts.
            Dim results() As Object = Me.Invoke("NewgetNewContracts", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginNewgetNewContracts(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the NewgetNewContracts operation; the name string decides which of the two
            ' similar operations runs.
            Return Me.BeginInvoke("NewgetNewContracts", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndNewgetNewContracts(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts to String exactly as the blocking call does.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' A third parameterless String operation, identified only by its own name and SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetNewContractsInfo", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetNewContractsInfo() As String
            ' The empty argument array means no child elements are written inside the request
            ' wrapper.
            Dim results() As Object = Me.Invoke("GetNewContractsInfo", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetNewContractsInfo(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Because the Begin method reuses the metadata of the method named in this string,
            ' that string must stay identical to the synchronous method's name.
            Return Me.BeginInvoke("GetNewContractsInfo", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetNewContractsInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A fault raised by the remote operation is thrown by EndInvoke above, before this
            ' cast runs.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Two Strings in a fixed order, contract then userid; the reply comes back as a single
        ''' String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/QuoteRequest", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function QuoteRequest(ByVal contract As String, ByVal userid As String) As String
            ' contract is index 0 and userid is index 1. Because both are Strings, swapping them
            ' would go unnoticed by the compiler.
            Dim results() As Object = Me.Invoke("QuoteRequest", New Object() {contract, userid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginQuoteRequest(ByVal contract As String, ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keeps the contract-then-userid order of the blocking call.
            Return Me.BeginInvoke("QuoteRequest", New Object() {contract, userid}, callback, asyncState)
        End Function
        
        Public Function EndQuoteRequest(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the reply text, or Nothing, exactly as QuoteRequest would.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Keyed by accode, whereas the RecoverAll operations below take a userid.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/RecoverOrders", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecoverOrders(ByVal accode As String) As String
            ' The single element is sent under the name accode.
            Dim results() As Object = Me.Invoke("RecoverOrders", New Object() {accode})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginRecoverOrders(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same one-argument request, started asynchronously.
            Return Me.BeginInvoke("RecoverOrders", New Object() {accode}, callback, asyncState)
        End Function
        
        Public Function EndRecoverOrders(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts the first reply element to String, leaving Nothing as Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes only userid; RecoverAllOrders_2 and RecoverAllOrdersB2B have the same shape but
        ''' are separate operations chosen by name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/RecoverAllOrders", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecoverAllOrders(ByVal userid As String) As String
            ' Only the operation name string tells this request apart from RecoverAllOrders_2 and
            ' RecoverAllOrdersB2B.
            Dim results() As Object = Me.Invoke("RecoverAllOrders", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginRecoverAllOrders(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' A name typo here would select different metadata or none at all, so it must stay
            ' identical to the blocking method's name.
            Return Me.BeginInvoke("RecoverAllOrders", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndRecoverAllOrders(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Gives back the String reply of the call started by BeginRecoverAllOrders.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Separate operation with the same signature as RecoverAllOrders; the suffix is part of
        ''' the wire name and SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/RecoverAllOrders_2", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecoverAllOrders_2(ByVal userid As String) As String
            ' The name string must include the _2 suffix, or the other recover operation would run
            ' instead.
            Dim results() As Object = Me.Invoke("RecoverAllOrders_2", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginRecoverAllOrders_2(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same name string and argument as the blocking RecoverAllOrders_2.
            Return Me.BeginInvoke("RecoverAllOrders_2", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndRecoverAllOrders_2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same String conversion as the other recover operations.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' A third recover operation with a userid argument and a String reply, distinguished only
        ''' by its name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/RecoverAllOrdersB2B", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecoverAllOrdersB2B(ByVal userid As String) As String
            ' One-element array under the name userid.
            Dim results() As Object = Me.Invoke("RecoverAllOrdersB2B", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginRecoverAllOrdersB2B(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name string ties this Begin call to the metadata of RecoverAllOrdersB2B.
            Return Me.BeginInvoke("RecoverAllOrdersB2B", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndRecoverAllOrdersB2B(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Faults from the asynchronous call are rethrown by EndInvoke before this cast.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' reduceQty is an Integer, while the order-input methods take Qty as a Long. Quantities
        ''' above 2,147,483,647 cannot be expressed here, and a caller narrowing a Long with CInt
        ''' would get an OverflowException first.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/ReduceOrder", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReduceOrder(ByVal order_no As Long, ByVal reduceQty As Integer, ByVal withdrawby As String) As Boolean
            ' Positional order: order_no at index 0, reduceQty at index 1, withdrawby at index 2.
            Dim results() As Object = Me.Invoke("ReduceOrder", New Object() {order_no, reduceQty, withdrawby})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginReduceOrder(ByVal order_no As Long, ByVal reduceQty As Integer, ByVal withdrawby As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Must build the same three-element array as ReduceOrder.
            Return Me.BeginInvoke("ReduceOrder", New Object() {order_no, reduceQty, withdrawby}, callback, asyncState)
        End Function
        
        Public Function EndReduceOrder(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A reply without a value gives False here, as in the blocking form.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Returns an Integer rather than a Boolean. qty is taken as a String, unlike the numeric
        ''' quantities elsewhere in this class, so the caller's text is sent without any parsing on
        ''' this side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/checkStockTransfer", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function checkStockTransfer(ByVal accode As String, ByVal type As Integer, ByVal objFrom As String, ByVal objTo As String, ByVal stocknum As String, ByVal qty As String) As Integer
            ' Six elements in declared order. objFrom and objTo are both Strings, so reversing
            ' them would compile and send each value under the other's element name.
            Dim results() As Object = Me.Invoke("checkStockTransfer", New Object() {accode, type, objFrom, objTo, stocknum, qty})
            Return CType(results(0),Integer)
        End Function
        
        Public Function BegincheckStockTransfer(ByVal accode As String, ByVal type As Integer, ByVal objFrom As String, ByVal objTo As String, ByVal stocknum As String, ByVal qty As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keeps the six-argument order of the blocking call.
            Return Me.BeginInvoke("checkStockTransfer", New Object() {accode, type, objFrom, objTo, stocknum, qty}, callback, asyncState)
        End Function
        
        Public Function EndcheckStockTransfer(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' CType turns a Nothing result into 0, so 0 cannot be read as a definite answer from
            ' the service.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' The same check as checkStockTransfer, but taking PoemsID, Acct_no and Pwd in place of
        ''' accode, for eight arguments in all.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/checkStockTransfer_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function checkStockTransfer_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal type As Integer, ByVal objFrom As String, ByVal objTo As String, ByVal stocknum As String, ByVal qty As String) As Integer
            ' Pwd is index 2 and is serialized as an ordinary string element like the others;
            ' type, objFrom, objTo, stocknum and qty follow in the order used by
            ' checkStockTransfer.
            Dim results() As Object = Me.Invoke("checkStockTransfer_Apps", New Object() {PoemsID, Acct_no, Pwd, type, objFrom, objTo, stocknum, qty})
            Return CType(results(0),Integer)
        End Function
        
        Public Function BegincheckStockTransfer_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal type As Integer, ByVal objFrom As String, ByVal objTo As String, ByVal stocknum As String, ByVal qty As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Must list the eight values in the same order as checkStockTransfer_Apps.
            Return Me.BeginInvoke("checkStockTransfer_Apps", New Object() {PoemsID, Acct_no, Pwd, type, objFrom, objTo, stocknum, qty}, callback, asyncState)
        End Function
        
        Public Function EndcheckStockTransfer_Apps(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same Integer conversion, so a missing value again reads as 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Same order_no and withdrawby arguments as ReduceOrder, with a String msg in the middle
        ''' position instead of a quantity.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/RejectOrder", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RejectOrder(ByVal order_no As Long, ByVal msg As String, ByVal withdrawby As String) As Boolean
            ' msg is index 1, between the order number and withdrawby.
            Dim results() As Object = Me.Invoke("RejectOrder", New Object() {order_no, msg, withdrawby})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginRejectOrder(ByVal order_no As Long, ByVal msg As String, ByVal withdrawby As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Builds the same three-element array as RejectOrder.
            Return Me.BeginInvoke("RejectOrder", New Object() {order_no, msg, withdrawby}, callback, asyncState)
        End Function
        
        Public Function EndRejectOrder(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts the reply to Boolean, with Nothing becoming False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Adds Companycode after userid; RequestList takes userid alone.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/RequestList_B2B", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RequestList_B2B(ByVal userid As String, ByVal Companycode As String) As String
            ' userid then Companycode; both are Strings, so their order is not checked by the
            ' compiler.
            Dim results() As Object = Me.Invoke("RequestList_B2B", New Object() {userid, Companycode})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginRequestList_B2B(ByVal userid As String, ByVal Companycode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two-element array as RequestList_B2B, started asynchronously.
            Return Me.BeginInvoke("RequestList_B2B", New Object() {userid, Companycode}, callback, asyncState)
        End Function
        
        Public Function EndRequestList_B2B(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Gives back the String reply of the B2B list request.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Single userid argument; the reply is one String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/RequestList", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RequestList(ByVal userid As String) As String
            ' The one-element array is sent under the element name userid.
            Dim results() As Object = Me.Invoke("RequestList", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginRequestList(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same request as RequestList, without blocking.
            Return Me.BeginInvoke("RequestList", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndRequestList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A Nothing reply stays Nothing through this cast.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The declared return type is Object, so the reply is passed back without any conversion.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/UpdateVersion", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateVersion(ByVal userid As String, ByVal version As String) As Object
            Dim results() As Object = Me.Invoke("UpdateVersion", New Object() {userid, version})
            ' results(0) is returned as deserialized, possibly Nothing, and it is left to the
            ' caller to test or cast it.
            Return results(0)
        End Function
        
        ''' <summary>
        ''' Starts UpdateVersion asynchronously with userid then version, in the same order as the
        ''' blocking call.
        ''' </summary>
        Public Function BeginUpdateVersion(ByVal userid As String, ByVal version As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name string selects the metadata declared on UpdateVersion above.
            Return Me.BeginInvoke("UpdateVersion", New Object() {userid, version}, callback, asyncState)
        End Function
        
    End Class
    
End Namespace
