' Turns the operations of a remote SOAP service (order entry, reduction and rejection, order
' recovery, contract lists, messages, SMS sends and stock-transfer checks) into client calls on
' the SoapHttpClientProtocol base. Each operation has a blocking method that calls Invoke, or a
' Begin/End pair that wraps BeginInvoke and EndInvoke for the callback-based asynchronous pattern.
' Every call packs its arguments into an Object array in declaration order. The base class
' serializes that array as a document/literal wrapped request, and the code casts element 0 of the
' returned array back to the declared return type. The Begin and End halves share no field in this
' class: the IAsyncResult from a Begin method carries the pending call and goes to the End method
' of the same operation.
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
        ''' BeginInvoke reads the SOAP metadata of the method whose name matches the string, so
        ''' "GetMaxDContract" must name a method on this class that carries the SOAP attribute. The
        ''' callback fires when the response arrives, and asyncState comes back unchanged through
        ''' IAsyncResult.AsyncState.
        ''' </summary>
        Public Function BeginGetMaxDContract(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMaxDContract", New Object() {userid}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Takes the IAsyncResult returned by BeginGetMaxDContract. EndInvoke waits if the call is
        ''' still running and rethrows any SOAP fault or transport error from the call, so failures
        ''' appear here rather than in the Begin method.
        ''' </summary>
        Public Function EndGetMaxDContract(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' In a wrapped response the return value is element 0, and any out values would follow
            ' it. CType converts the boxed value to Integer, and a Nothing element would become 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' The first attribute argument is the SOAPAction header, and the two namespaces qualify
        ''' the request and response wrapper elements. In Wrapped style the body element is named
        ''' after the operation and each child element after a VB parameter, so renaming MsgNo or
        ''' version changes the XML the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetMessage", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMessage(ByVal MsgNo As Integer, ByVal version As String) As String
            ' The base class maps array element i to parameter i of this method when it serializes
            ' the request, so the array must keep the parameter list's order.
            Dim results() As Object = Me.Invoke("GetMessage", New Object() {MsgNo, version})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends the same request as GetMessage without blocking. The metadata still comes from the
        ''' GetMessage method named in the string.
        ''' </summary>
        Public Function BeginGetMessage(ByVal MsgNo As Integer, ByVal version As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMessage", New Object() {MsgNo, version}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' A nothing-valued String element stays Nothing after CType, so callers cannot count on a
        ''' non-empty string.
        ''' </summary>
        Public Function EndGetMessage(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes one String and returns the service's String unchanged; no parsing happens on the
        ''' client side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetOutPre", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOutPre(ByVal accode As String) As String
            Dim results() As Object = Me.Invoke("GetOutPre", New Object() {accode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes the same single argument as GetOutPre, followed by the standard callback and state
        ''' arguments.
        ''' </summary>
        Public Function BeginGetOutPre(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetOutPre", New Object() {accode}, callback, asyncState)
        End Function
        
        Public Function EndGetOutPre(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends margin as an XML double and returns the service's String reply as it is. The
        ''' meaning of that reply is left to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/SendMarginCallSMS", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendMarginCallSMS(ByVal accode As String, ByVal aecode As String, ByVal margin As Double, ByVal mobile As String) As String
            ' The element order accode, aecode, margin, mobile has to match the parameter list.
            ' Because three of the four are Strings, swapping them still compiles but puts each
            ' value under the wrong element name.
            Dim results() As Object = Me.Invoke("SendMarginCallSMS", New Object() {accode, aecode, margin, mobile})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Mirrors the SendMarginCallSMS signature. Any parameter added there has to be added here
        ''' and to this array too, because BeginInvoke serializes against that method's signature.
        ''' </summary>
        Public Function BeginSendMarginCallSMS(ByVal accode As String, ByVal aecode As String, ByVal margin As Double, ByVal mobile As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SendMarginCallSMS", New Object() {accode, aecode, margin, mobile}, callback, asyncState)
        End Function
        
        Public Function EndSendMarginCallSMS(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes eleven parameters. price goes out as a Double, Qty as a 64-bit Long, and
        ''' order_side, open_close, month and call_put as plain Strings with no check or conversion
        ''' here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/SendSMS", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendSMS(ByVal order_ref As String, ByVal order_side As String, ByVal open_close As String, ByVal contract As String, ByVal month As String, ByVal call_put As String, ByVal price As Double, ByVal Qty As Long, ByVal accode As String, ByVal aecode As String, ByVal mobile As String) As String
            ' With eight String values in the array, a change in their order is not caught at
            ' compile time, and values would be sent under another parameter's element name.
            Dim results() As Object = Me.Invoke("SendSMS", New Object() {order_ref, order_side, open_close, contract, month, call_put, price, Qty, accode, aecode, mobile})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Repeats the eleven SendSMS parameters in the same order before callback and asyncState,
        ''' and builds an identical array.
        ''' </summary>
        Public Function BeginSendSMS(ByVal order_ref As String, ByVal order_side As String, ByVal open_close As String, ByVal contract As String, ByVal month As String, ByVal call_put As String, ByVal price As Double, ByVal Qty As Long, ByVal accode As String, ByVal aecode As String, ByVal mobile As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SendSMS", New Object() {order_ref, order_side, open_close, contract, month, call_put, price, Qty, accode, aecode, mobile}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the same String reply that the blocking SendSMS would give, once the pending
        ''' call finishes.
        ''' </summary>
        Public Function EndSendSMS(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' order_side is an Integer here but a String in SendSMS. Each operation serializes it as
        ''' its own declared type, so a value from one cannot be passed to the other without
        ''' conversion.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/validateprice", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function validateprice(ByVal contract As String, ByVal inprice As Double, ByVal order_side As Integer) As Integer
            ' contract, inprice and order_side are packed in declaration order, giving a
            ' three-element array.
            Dim results() As Object = Me.Invoke("validateprice", New Object() {contract, inprice, order_side})
            Return CType(results(0),Integer)
        End Function
        
        Public Function Beginvalidateprice(ByVal contract As String, ByVal inprice As Double, ByVal order_side As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("validateprice", New Object() {contract, inprice, order_side}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Takes only an IAsyncResult from Beginvalidateprice, and yields the same Integer as the
        ''' blocking validateprice.
        ''' </summary>
        Public Function Endvalidateprice(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Takes fourteen parameters. Month and year go as separate Integers m and y; buy, dealer,
        ''' delta and openclose are Integers; Qty is a Long; and the result is a single Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/InputOrder", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputOrder(ByVal accode As String, ByVal contract As String, ByVal m As Integer, _
                    ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, _
                    ByVal price As Double, ByVal Qty As Long, ByVal ae As String, _
                    ByVal dealer As Integer, ByVal inputby As String, _
                    ByVal delta As Integer, ByVal pwd As String, _
                    ByVal openclose As Integer) As Boolean
            ' The fourteen values follow the signature exactly. Reordering the Integers m, y, buy,
            ' dealer, delta and openclose would compile and still send wrong values.
            Dim results() As Object = Me.Invoke("InputOrder", New Object() {accode, contract, m, y, exchange, buy, price, Qty, ae, dealer, inputby, delta, pwd, openclose})
            ' CType of Nothing to Boolean gives False, so a response with no value reads the same
            ' as an explicit False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Duplicates the InputOrder parameter list and then appends callback and asyncState. A
        ''' change to InputOrder's parameters has to be repeated here and in the array below.
        ''' </summary>
        Public Function BeginInputOrder(ByVal accode As String, ByVal contract As String, ByVal m As Integer, _
                    ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, _
                    ByVal price As Double, ByVal Qty As Long, ByVal ae As String, _
                    ByVal dealer As Integer, ByVal inputby As String, _
                    ByVal delta As Integer, ByVal pwd As String, _
                    ByVal openclose As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InputOrder", New Object() {accode, contract, m, y, exchange, buy, price, Qty, ae, dealer, inputby, delta, pwd, openclose}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Takes the IAsyncResult from BeginInputOrder and returns the same Boolean as the blocking
        ''' InputOrder.
        ''' </summary>
        Public Function EndInputOrder(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Has the same signature as InputOrder but its own operation name and SOAPAction.
        ''' Switching a caller between the two changes which remote operation runs, even though the
        ''' arguments are identical.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/InputOrder_B2B", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function InputOrder_B2B(ByVal accode As String, ByVal contract As String, ByVal m As Integer, _
                    ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, _
                    ByVal price As Double, ByVal Qty As Long, ByVal ae As String, _
                    ByVal dealer As Integer, ByVal inputby As String, _
                    ByVal delta As Integer, ByVal pwd As String, _
                    ByVal openclose As Integer) As Boolean
            ' The string must match this method's name, "InputOrder_B2B". Pointing it at
            ' "InputOrder" would send the request with the other method's metadata.
            Dim results() As Object = Me.Invoke("InputOrder_B2B", New Object() {accode, contract, m, y, exchange, buy, price, Qty, ae, dealer, inputby, delta, pwd, openclose})
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Same fourteen parameters as InputOrder_B2B, followed by callback and asyncState, in the
        ''' same order.
        ''' </summary>
        Public Function BeginInputOrder_B2B(ByVal accode As String, ByVal contract As String, ByVal m As Integer, _
                    ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, _
                    ByVal price As Double, ByVal Qty As Long, ByVal ae As String, _
                    ByVal dealer As Integer, ByVal inputby As String, _
                    ByVal delta As Integer, ByVal pwd As String, _
                    ByVal openclose As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InputOrder_B2B", New Object() {accode, contract, m, y, exchange, buy, price, Qty, ae, dealer, inputby, delta, pwd, openclose}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Takes the IAsyncResult from BeginInputOrder_B2B and returns the same Boolean as the
        ''' blocking InputOrder_B2B.
        ''' </summary>
        Public Function EndInputOrder_B2B(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Takes the order number as a String, while GetSystemMsg takes its order number as a Long,
        ''' so callers convert differently for each.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getOrderMessage", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function getOrderMessage(ByVal inOrderNo As String) As String
            Dim results() As Object = Me.Invoke("getOrderMessage", New Object() {inOrderNo})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Takes one String argument, then callback and state, following the same pattern as the
        ''' other single-argument operations.
        ''' </summary>
        Public Function BegingetOrderMessage(ByVal inOrderNo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getOrderMessage", New Object() {inOrderNo}, callback, asyncState)
        End Function

        Public Function EndgetOrderMessage(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function
        
        ''' <summary>
        ''' Takes a user id and returns the service's String as received.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetPassOCWarn", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPassOCWarn(ByVal userid As String) As String
            Dim results() As Object = Me.Invoke("GetPassOCWarn", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Returns immediately; the String reply is read through EndGetPassOCWarn.
        ''' </summary>
        Public Function BeginGetPassOCWarn(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPassOCWarn", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndGetPassOCWarn(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' orderNo is a Long, serialized as a 64-bit integer element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetSystemMsg", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSystemMsg(ByVal orderNo As Long) As String
            Dim results() As Object = Me.Invoke("GetSystemMsg", New Object() {orderNo})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The Long argument is boxed into the Object array just as in the blocking call.
        ''' </summary>
        Public Function BeginGetSystemMsg(ByVal orderNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSystemMsg", New Object() {orderNo}, callback, asyncState)
        End Function
        
        Public Function EndGetSystemMsg(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes no arguments and returns the whole reply as one String. Any structure inside that
        ''' string has to be parsed by the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/NewgetContracts", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NewgetContracts() As String
            ' New Object(-1) {} has an upper bound of -1, so it holds zero elements. Invoke
            ' receives an empty parameter array that matches a method with no parameters.
            Dim results() As Object = Me.Invoke("NewgetContracts", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Only callback and asyncState are passed, because the operation has no parameters of its
        ''' own.
        ''' </summary>
        Public Function BeginNewgetContracts(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("NewgetContracts", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The String reply arrives whole, as in NewgetContracts.
        ''' </summary>
        Public Function EndNewgetContracts(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same zero-argument shape as NewgetContracts but a separate operation name and
        ''' SOAPAction, so the two cannot share one Invoke string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/NewgetNewContracts", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NewgetNewContracts() As String
            ' The empty array again matches the parameterless signature.
            Dim results() As Object = Me.Invoke("NewgetNewContracts", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginNewgetNewContracts(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("NewgetNewContracts", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndNewgetNewContracts(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends contract first and userid second. Both are Strings, so only the array order keeps
        ''' them under the right element names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/QuoteRequest", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function QuoteRequest(ByVal contract As String, ByVal userid As String) As String
            Dim results() As Object = Me.Invoke("QuoteRequest", New Object() {contract, userid})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Follows the same argument order as QuoteRequest.
        ''' </summary>
        Public Function BeginQuoteRequest(ByVal contract As String, ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("QuoteRequest", New Object() {contract, userid}, callback, asyncState)
        End Function
        
        Public Function EndQuoteRequest(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Recovery here is keyed by account code. RecoverAllOrders and RecoverAllOrdersB2B are
        ''' keyed by user id instead.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/RecoverOrders", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecoverOrders(ByVal accode As String) As String
            Dim results() As Object = Me.Invoke("RecoverOrders", New Object() {accode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The single accode argument is wrapped in a one-element array.
        ''' </summary>
        Public Function BeginRecoverOrders(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RecoverOrders", New Object() {accode}, callback, asyncState)
        End Function
        
        Public Function EndRecoverOrders(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes a user id rather than an account code, and returns the reply as one String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/RecoverAllOrders", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecoverAllOrders(ByVal userid As String) As String
            Dim results() As Object = Me.Invoke("RecoverAllOrders", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginRecoverAllOrders(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RecoverAllOrders", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndRecoverAllOrders(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Has the same signature as RecoverAllOrders; only the operation name and SOAPAction
        ''' differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/RecoverAllOrdersB2B", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecoverAllOrdersB2B(ByVal userid As String) As String
            Dim results() As Object = Me.Invoke("RecoverAllOrdersB2B", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The string names RecoverAllOrdersB2B, so the asynchronous call uses that method's SOAP
        ''' metadata.
        ''' </summary>
        Public Function BeginRecoverAllOrdersB2B(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RecoverAllOrdersB2B", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndRecoverAllOrdersB2B(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' order_no is a Long but reduceQty is a 32-bit Integer, so a reduction larger than
        ''' Integer.MaxValue cannot be expressed even though SendSMS and InputOrder carry Qty as
        ''' Long.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/ReduceOrder", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReduceOrder(ByVal order_no As Long, ByVal reduceQty As Integer, ByVal withdrawby As String) As Boolean
            ' The three values go in declaration order: order number, quantity, then withdrawby.
            Dim results() As Object = Me.Invoke("ReduceOrder", New Object() {order_no, reduceQty, withdrawby})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginReduceOrder(ByVal order_no As Long, ByVal reduceQty As Integer, ByVal withdrawby As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ReduceOrder", New Object() {order_no, reduceQty, withdrawby}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The Boolean result follows the same Nothing-to-False conversion as the blocking
        ''' ReduceOrder.
        ''' </summary>
        Public Function EndReduceOrder(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' qty and stocknum are Strings rather than numbers, so no numeric check or formatting
        ''' happens before sending. The Integer result is returned unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/checkStockTransfer", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function checkStockTransfer(ByVal accode As String, ByVal type As Integer, ByVal objFrom As String, ByVal objTo As String, ByVal stocknum As String, ByVal qty As String) As Integer
            ' The six values keep declaration order. objFrom and objTo are both Strings, so
            ' swapping them would still compile.
            Dim results() As Object = Me.Invoke("checkStockTransfer", New Object() {accode, type, objFrom, objTo, stocknum, qty})
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Repeats the six checkStockTransfer parameters in the same order before callback and
        ''' asyncState.
        ''' </summary>
        Public Function BegincheckStockTransfer(ByVal accode As String, ByVal type As Integer, ByVal objFrom As String, ByVal objTo As String, ByVal stocknum As String, ByVal qty As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("checkStockTransfer", New Object() {accode, type, objFrom, objTo, stocknum, qty}, callback, asyncState)
        End Function
        
        Public Function EndcheckStockTransfer(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Takes the same transfer arguments as checkStockTransfer, preceded by PoemsID, Acct_no
        ''' and Pwd. Each of these is sent as its own element in the request body.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/checkStockTransfer_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function checkStockTransfer_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal type As Integer, ByVal objFrom As String, ByVal objTo As String, ByVal stocknum As String, ByVal qty As String) As Integer
            ' The eight values follow the signature. The first three Strings come before type, so
            ' the positions match the declaration rather than checkStockTransfer's array.
            Dim results() As Object = Me.Invoke("checkStockTransfer_Apps", New Object() {PoemsID, Acct_no, Pwd, type, objFrom, objTo, stocknum, qty})
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Same eight parameters as checkStockTransfer_Apps, followed by callback and asyncState.
        ''' </summary>
        Public Function BegincheckStockTransfer_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal type As Integer, ByVal objFrom As String, ByVal objTo As String, ByVal stocknum As String, ByVal qty As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("checkStockTransfer_Apps", New Object() {PoemsID, Acct_no, Pwd, type, objFrom, objTo, stocknum, qty}, callback, asyncState)
        End Function
        
        Public Function EndcheckStockTransfer_Apps(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Sends the order number as a Long together with a free-text message and withdrawby, and
        ''' returns a Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/RejectOrder", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RejectOrder(ByVal order_no As Long, ByVal msg As String, ByVal withdrawby As String) As Boolean
            ' msg and withdrawby are both Strings, so only their positions in this array decide
            ' which element each one fills.
            Dim results() As Object = Me.Invoke("RejectOrder", New Object() {order_no, msg, withdrawby})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Same three parameters as RejectOrder, in the same order, followed by callback and
        ''' asyncState.
        ''' </summary>
        Public Function BeginRejectOrder(ByVal order_no As Long, ByVal msg As String, ByVal withdrawby As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RejectOrder", New Object() {order_no, msg, withdrawby}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Takes the IAsyncResult from BeginRejectOrder and casts element 0 to Boolean, as the
        ''' blocking RejectOrder does.
        ''' </summary>
        Public Function EndRejectOrder(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
    End Class
    
End Namespace
