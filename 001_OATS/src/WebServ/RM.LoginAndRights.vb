' Client-side calls to a SOAP web service covering order input, server address lookups, login and
' password checks, portfolio import, logout and per-user flag queries. Each operation is offered
' as a blocking method and as a Begin/End pair. All three forms pack the arguments into an object
' array in declared order and pass it, with the operation name, to the inherited Invoke,
' BeginInvoke or EndInvoke of SoapHttpClientProtocol. The base class serializes the request, posts
' it to its Url and deserializes the reply, and element 0 of the returned array is cast to the
' declared result type. No state is held here beyond the inherited settings such as Url and
' Timeout, and each End call needs the IAsyncResult from its own Begin call.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebServ
    
    Partial Public Class RM
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Starts InputOrder_AppsOLD without blocking the caller. When the reply arrives, callback
        ''' (if given) runs with the IAsyncResult, whose AsyncState is the asyncState passed here.
        ''' Neither of those two values is sent to the service.
        ''' </summary>
        Public Function BeginInputOrder_AppsOLD(ByVal PoemsID As String, ByVal acct_no As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal openclose As Integer, ByVal channel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name string must match a method of this class that carries a SoapDocumentMethod
            ' attribute, because the base class takes the action, namespaces and element names
            ' from that method. The sixteen values are serialized by position against its
            ' parameters, so their order must follow that signature exactly.
            Return Me.BeginInvoke("InputOrder_AppsOLD", New Object() {PoemsID, acct_no, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, openclose, channel}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pair this with BeginInputOrder_AppsOLD and pass the same IAsyncResult. It waits if the
        ''' request has not finished. A fault from the service or the transport surfaces here, not
        ''' in the Begin call.
        ''' </summary>
        Public Function EndInputOrder_AppsOLD(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The result array holds the return value at index 0, followed by any ByRef or out
            ' values. Every parameter in these operations is ByVal, so only index 0 is read.
            Return CType(results(0),String)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/InputOrder_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputOrder_Apps(ByVal PoemsID As String, ByVal acct_no As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal openclose As Integer, ByVal channel As Integer) As String
            ' This call blocks the thread until the reply arrives or the inherited Timeout
            ' elapses. With Option Strict Off, a String passed for m, y or qty is converted
            ' implicitly, and non-numeric text throws at run time before anything is sent.
            Dim results() As Object = Me.Invoke("InputOrder_Apps", New Object() {PoemsID, acct_no, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, openclose, channel})
            ' The reply text is returned as received. Its format is set by the service and is not
            ' parsed here.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous form of InputOrder_Apps. It takes the same sixteen values in the same
        ''' order, plus callback and asyncState, which stay on the client.
        ''' </summary>
        Public Function BeginInputOrder_Apps(ByVal PoemsID As String, ByVal acct_no As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal openclose As Integer, ByVal channel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This array must list the same values in the same order as the blocking
            ' InputOrder_Apps. If the two drift apart, the two forms send different requests for
            ' the same arguments.
            Return Me.BeginInvoke("InputOrder_Apps", New Object() {PoemsID, acct_no, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, openclose, channel}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Only accepts the IAsyncResult returned by BeginInputOrder_Apps, and it blocks until that
        ''' request completes.
        ''' </summary>
        Public Function EndInputOrder_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' InputOrderCoverPut_Apps is the InputOrder_Apps parameter list with one extra String,
        ''' coverPut, added as the seventeenth and last value. It has its own SOAPAction, so the
        ''' service receives it as a separate operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/InputOrderCoverPut_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputOrderCoverPut_Apps(ByVal PoemsID As String, ByVal acct_no As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal openclose As Integer, ByVal channel As Integer, ByVal coverPut As String) As String
            ' coverPut must stay last in the array, matching its place in the signature. Inserting
            ' it earlier would pair every later value with the wrong element name and type.
            Dim results() As Object = Me.Invoke("InputOrderCoverPut_Apps", New Object() {PoemsID, acct_no, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, openclose, channel, coverPut})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginInputOrderCoverPut_Apps(ByVal PoemsID As String, ByVal acct_no As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal openclose As Integer, ByVal channel As Integer, ByVal coverPut As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form also keeps coverPut last, just before the client-only callback and
            ' asyncState.
            Return Me.BeginInvoke("InputOrderCoverPut_Apps", New Object() {PoemsID, acct_no, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, openclose, channel, coverPut}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the same kind of reply string as EndInputOrder_Apps, taken from index 0 of the
        ''' completed call.
        ''' </summary>
        Public Function EndInputOrderCoverPut_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' GetWDSIP_Apps sends four strings in the order PoemsID, Pwd, FeederName, Location.
        ''' Because all four are String, a wrong argument order still compiles but sends each value
        ''' under the wrong element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetWDSIP_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWDSIP_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal FeederName As String, ByVal Location As String) As String
            ' The array order here is the wire order, so it must follow the signature above.
            Dim results() As Object = Me.Invoke("GetWDSIP_Apps", New Object() {PoemsID, Pwd, FeederName, Location})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetWDSIP_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal FeederName As String, ByVal Location As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous form sends the same four values, and EndGetWDSIP_Apps later returns
            ' the string reply.
            Return Me.BeginInvoke("GetWDSIP_Apps", New Object() {PoemsID, Pwd, FeederName, Location}, callback, asyncState)
        End Function
        
        Public Function EndGetWDSIP_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' GetPMPIP puts Source and Location first and the user id and password after them, the
        ''' reverse of GetWDSIP_Apps. nChannel is the only non-string value and is sent as an
        ''' integer element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetPMPIP", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPMPIP(ByVal Source As String, ByVal Location As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer) As String
            ' Five values are sent, matching the five parameters one to one.
            Dim results() As Object = Me.Invoke("GetPMPIP", New Object() {Source, Location, UserID, pwd, nChannel})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetPMPIP(ByVal Source As String, ByVal Location As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same five values as GetPMPIP, followed by the client-only callback and state.
            Return Me.BeginInvoke("GetPMPIP", New Object() {Source, Location, UserID, pwd, nChannel}, callback, asyncState)
        End Function
        
        Public Function EndGetPMPIP(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' GetPMPIP_Session sends only Source and Location, with no user id or password, and
        ''' returns a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetPMPIP_Session", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPMPIP_Session(ByVal Source As String, ByVal Location As String) As String
            Dim results() As Object = Me.Invoke("GetPMPIP_Session", New Object() {Source, Location})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetPMPIP_Session(ByVal Source As String, ByVal Location As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Two-value request; the reply string is fetched later with EndGetPMPIP_Session.
            Return Me.BeginInvoke("GetPMPIP_Session", New Object() {Source, Location}, callback, asyncState)
        End Function
        
        Public Function EndGetPMPIP_Session(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Every value of CheckOCByContract_Apps is a String, including qty and openClose, while
        ''' InputOrder_Apps takes openclose as Integer and qty as Long. Under Option Strict Off a
        ''' numeric argument is converted to text first, so a qty of 100 goes out as "100".
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/CheckOCByContract_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckOCByContract_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal contract As String, ByVal side As String, ByVal openClose As String, ByVal qty As String, ByVal acct_no As String) As String
            ' The seven values follow the signature order, PoemsID through acct_no. Because they
            ' are all strings, a swapped argument still compiles.
            Dim results() As Object = Me.Invoke("CheckOCByContract_Apps", New Object() {PoemsID, Pwd, contract, side, openClose, qty, acct_no})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginCheckOCByContract_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal contract As String, ByVal side As String, ByVal openClose As String, ByVal qty As String, ByVal acct_no As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form sends the same seven strings, and EndCheckOCByContract_Apps returns
            ' the reply.
            Return Me.BeginInvoke("CheckOCByContract_Apps", New Object() {PoemsID, Pwd, contract, side, openClose, qty, acct_no}, callback, asyncState)
        End Function
        
        Public Function EndCheckOCByContract_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' PrintTest takes no arguments, so the request carries only the empty wrapper element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/PrintTest", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PrintTest() As String
            ' New Object(-1) {} declares an upper bound of -1, which gives an array of zero
            ' elements. Invoke therefore receives an empty array rather than Nothing.
            Dim results() As Object = Me.Invoke("PrintTest", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginPrintTest(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous form uses the same empty argument array.
            Return Me.BeginInvoke("PrintTest", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndPrintTest(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' setTrust sends admin and pwd, in that order, and returns the service's reply as a
        ''' String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/setTrust", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function setTrust(ByVal admin As String, ByVal pwd As String) As String
            Dim results() As Object = Me.Invoke("setTrust", New Object() {admin, pwd})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginsetTrust(ByVal admin As String, ByVal pwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two values as setTrust; the result comes back through EndsetTrust.
            Return Me.BeginInvoke("setTrust", New Object() {admin, pwd}, callback, asyncState)
        End Function
        
        Public Function EndsetTrust(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' settest follows the same no-argument pattern as PrintTest, with its own action and
        ''' element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/settest", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function settest() As String
            ' Zero-element array, as in PrintTest.
            Dim results() As Object = Me.Invoke("settest", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function Beginsettest(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("settest", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function Endsettest(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' TestLogin sends only the password, with no user id, and returns a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/TestLogin", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TestLogin(ByVal pwd As String) As String
            Dim results() As Object = Me.Invoke("TestLogin", New Object() {pwd})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginTestLogin(ByVal pwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Single-value request; EndTestLogin returns the string from index 0.
            Return Me.BeginInvoke("TestLogin", New Object() {pwd}, callback, asyncState)
        End Function
        
        Public Function EndTestLogin(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' CheckLoginB2B and CheckLoginAuto share the same three-string signature (userid, pwd,
        ''' computerName) and the same return type. Only the action and element names differ, so
        ''' calling one in place of the other compiles but reaches a different operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/CheckLoginB2B", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckLoginB2B(ByVal userid As String, ByVal pwd As String, ByVal computerName As String) As String
            ' userid, pwd and computerName are sent in signature order.
            Dim results() As Object = Me.Invoke("CheckLoginB2B", New Object() {userid, pwd, computerName})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginCheckLoginB2B(ByVal userid As String, ByVal pwd As String, ByVal computerName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckLoginB2B", New Object() {userid, pwd, computerName}, callback, asyncState)
        End Function
        
        Public Function EndCheckLoginB2B(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/CheckLoginAuto", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckLoginAuto(ByVal userid As String, ByVal pwd As String, ByVal computerName As String) As String
            ' Same three values as CheckLoginB2B, but sent under the CheckLoginAuto action.
            Dim results() As Object = Me.Invoke("CheckLoginAuto", New Object() {userid, pwd, computerName})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginCheckLoginAuto(ByVal userid As String, ByVal pwd As String, ByVal computerName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckLoginAuto", New Object() {userid, pwd, computerName}, callback, asyncState)
        End Function
        
        Public Function EndCheckLoginAuto(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' ChangePwd_B2B returns Boolean. Opwd precedes Npwd, and since both are String, swapping
        ''' them at the call site still compiles.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/ChangePwd_B2B", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ChangePwd_B2B(ByVal userid As String, ByVal Opwd As String, ByVal Npwd As String, ByVal companycode As String) As Boolean
            Dim results() As Object = Me.Invoke("ChangePwd_B2B", New Object() {userid, Opwd, Npwd, companycode})
            ' If results(0) were Nothing, CType would yield False, which is indistinguishable here
            ' from a False returned by the service.
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginChangePwd_B2B(ByVal userid As String, ByVal Opwd As String, ByVal Npwd As String, ByVal companycode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ChangePwd_B2B", New Object() {userid, Opwd, Npwd, companycode}, callback, asyncState)
        End Function
        
        Public Function EndChangePwd_B2B(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same Boolean conversion as the blocking form, applied to the completed asynchronous
            ' result.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' ImportUserPortfolio sends the whole list as one String, full_list, alongside userid, and
        ''' returns Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/ImportUserPortfolio", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImportUserPortfolio(ByVal userid As String, ByVal full_list As String) As Boolean
            Dim results() As Object = Me.Invoke("ImportUserPortfolio", New Object() {userid, full_list})
            ' As with ChangePwd_B2B, a Nothing at index 0 would read as False.
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginImportUserPortfolio(ByVal userid As String, ByVal full_list As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ImportUserPortfolio", New Object() {userid, full_list}, callback, asyncState)
        End Function
        
        Public Function EndImportUserPortfolio(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' LogOut is declared As Object, so the reply is handed back exactly as the base class
        ''' deserialized it. Callers must test or cast it themselves.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/LogOut", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LogOut(ByVal userid As String) As Object
            Dim results() As Object = Me.Invoke("LogOut", New Object() {userid})
            ' No CType is applied here, unlike the other operations.
            Return results(0)
        End Function
        
        Public Function BeginLogOut(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LogOut", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndLogOut(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The End form is untyped as well and returns index 0 unchanged.
            Return results(0)
        End Function
        
        ''' <summary>
        ''' CheckEnableSMS, CheckSupervisor, CheckStockPriceFeed, IsFastCheck and CheckBranchManager
        ''' each send only userid and return a String. They differ only in action and element name,
        ''' and the meaning of the returned text is set by the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/CheckEnableSMS", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckEnableSMS(ByVal userid As String) As String
            ' One-value request keyed by userid.
            Dim results() As Object = Me.Invoke("CheckEnableSMS", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginCheckEnableSMS(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckEnableSMS", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndCheckEnableSMS(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same userid-only shape as CheckEnableSMS, under the CheckSupervisor action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/CheckSupervisor", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckSupervisor(ByVal userid As String) As String
            Dim results() As Object = Me.Invoke("CheckSupervisor", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginCheckSupervisor(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckSupervisor", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndCheckSupervisor(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same userid-only shape, under the CheckStockPriceFeed action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/CheckStockPriceFeed", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckStockPriceFeed(ByVal userid As String) As String
            Dim results() As Object = Me.Invoke("CheckStockPriceFeed", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginCheckStockPriceFeed(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckStockPriceFeed", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndCheckStockPriceFeed(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same userid-only shape, under the IsFastCheck action, even though its reply is a String
        ''' rather than a Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/IsFastCheck", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsFastCheck(ByVal userid As String) As String
            Dim results() As Object = Me.Invoke("IsFastCheck", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginIsFastCheck(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("IsFastCheck", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndIsFastCheck(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same userid-only shape, under the CheckBranchManager action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/CheckBranchManager", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckBranchManager(ByVal userid As String) As String
            Dim results() As Object = Me.Invoke("CheckBranchManager", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginCheckBranchManager(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckBranchManager", New Object() {userid}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pair this with BeginCheckBranchManager. Like every End method here, it blocks until
        ''' completion and rethrows any fault from the call.
        ''' </summary>
        Public Function EndCheckBranchManager(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
