' Wraps a remote SOAP web service in a typed client proxy so callers can invoke its operations
' like ordinary methods. Each operation comes in three forms: a blocking call, a Begin method that
' starts the request and returns an IAsyncResult at once, and an End method that takes that
' IAsyncResult and yields the typed result. All three forms hand the operation name and a
' positional argument array to the base SoapHttpClientProtocol, which serializes the request,
' posts it to the Url set in the constructor, and returns the deserialized response values as an
' Object array. The only per-instance state is what the base class holds, such as Url, timeouts
' and credentials. Callers can change that state between calls, and every call then uses it.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebServ
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="RMSoap", [Namespace]:="http://tempuri.org/RM_OATS/RM")>  _
    Partial Public Class RM
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Inheriting SoapHttpClientProtocol gives this class Invoke, BeginInvoke and EndInvoke,
        ''' plus the Url, Timeout and Credentials properties that every operation below relies on.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Sets a default endpoint on the local machine. Callers that target another server
            ' must assign Url after construction and before the first call, because each Invoke
            ' reads Url at call time.
            Me.Url = "http://localhost/RM_OATS/RM.asmx"
        End Sub
        
        ''' <summary>
        ''' Document/literal, wrapped style: the request body is one element named after the
        ''' operation, in the request namespace, with one child per parameter. The first argument is
        ''' sent as the SOAPAction header. The sync method carrying this attribute is also the
        ''' metadata source for BeginPrintTest and EndPrintTest, so renaming or removing it breaks
        ''' the async pair too.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/PrintTest", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PrintTest() As String
            ' New Object(-1) {} declares an array whose upper bound is -1, which is a zero-length
            ' array, so the wrapper element goes out with no children. Invoke blocks until the
            ' response arrives, and it throws instead of returning if the server sends a SOAP
            ' fault or the HTTP request fails.
            Dim results() As Object = Me.Invoke("PrintTest", New Object(-1) {})
            ' With the wrapped style, the response wrapper holds the return value as its first
            ' child, so the return value lands in slot 0 of the results array.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Has no SOAP attribute of its own. BeginInvoke finds the operation by the string
        ''' "PrintTest" and reads the attribute on the PrintTest function, so that string must match
        ''' the sync method's name exactly.
        ''' </summary>
        Public Function BeginPrintTest(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PrintTest", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' asyncResult must be the object returned by BeginPrintTest on this same proxy instance.
        ''' If the request has not finished yet, EndInvoke waits for it, and any fault or transport
        ''' error from the request is thrown here rather than in Begin.
        ''' </summary>
        Public Function EndPrintTest(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Under literal encoding, each VB parameter name becomes the XML element name, so this
        ''' sends child elements named admin and pwd. Renaming a parameter changes what the server
        ''' receives even though the VB callers still compile.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/setTrust", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function setTrust(ByVal admin As String, ByVal pwd As String) As String
            ' The array is positional: slot 0 is serialized as the first parameter of setTrust and
            ' slot 1 as the second. Swapping {admin, pwd} would send each value under the other
            ' element name.
            Dim results() As Object = Me.Invoke("setTrust", New Object() {admin, pwd})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginsetTrust(ByVal admin As String, ByVal pwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("setTrust", New Object() {admin, pwd}, callback, asyncState)
        End Function
        
        Public Function EndsetTrust(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The operation name is all lower case here. The SOAPAction, the wrapper element and the
        ''' Invoke string must all keep exactly that casing, because XML element names and
        ''' reflection lookups here are case-sensitive.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/settest", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function settest() As String
            Dim results() As Object = Me.Invoke("settest", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Like the other Begin methods, this returns as soon as the request is queued. The
        ''' callback, if given, runs when the response is ready, possibly on a different thread from
        ''' the caller's, and should call Endsettest to collect the result.
        ''' </summary>
        Public Function Beginsettest(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("settest", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function Endsettest(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends a single child element named pwd, with no user element, inside the TestLogin
        ''' wrapper.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/TestLogin", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TestLogin(ByVal pwd As String) As String
            ' Even a single argument must be wrapped in an Object array. Invoke expects one array
            ' slot per parameter of the attributed method, so {pwd} has length 1.
            Dim results() As Object = Me.Invoke("TestLogin", New Object() {pwd})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginTestLogin(ByVal pwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TestLogin", New Object() {pwd}, callback, asyncState)
        End Function
        
        Public Function EndTestLogin(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends three children (userid, pwd, computerName) in that order and returns the server's
        ''' reply as a string. What the string contains is decided by the service, not by this
        ''' proxy.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/CheckLogin", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckLogin(ByVal userid As String, ByVal pwd As String, ByVal computerName As String) As String
            Dim results() As Object = Me.Invoke("CheckLogin", New Object() {userid, pwd, computerName})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The three request values are captured in the array when this call is made. Changing the
        ''' caller's variables afterwards does not alter the request already in flight.
        ''' </summary>
        Public Function BeginCheckLogin(ByVal userid As String, ByVal pwd As String, ByVal computerName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckLogin", New Object() {userid, pwd, computerName}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' If the request has already completed, this returns at once. Otherwise it blocks the
        ''' calling thread until completion, so calling it directly after BeginCheckLogin behaves
        ''' like the sync CheckLogin.
        ''' </summary>
        Public Function EndCheckLogin(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same argument list and string result as CheckLogin, but it is a separate server
        ''' operation with its own SOAPAction and wrapper element named CheckLogin2. The two must
        ''' not be swapped for one another.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/CheckLogin2", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckLogin2(ByVal userid As String, ByVal pwd As String, ByVal computerName As String) As String
            Dim results() As Object = Me.Invoke("CheckLogin2", New Object() {userid, pwd, computerName})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginCheckLogin2(ByVal userid As String, ByVal pwd As String, ByVal computerName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckLogin2", New Object() {userid, pwd, computerName}, callback, asyncState)
        End Function
        
        Public Function EndCheckLogin2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Another three-argument login operation, addressed to the CheckLoginB2B operation on the
        ''' server. Its request has the same shape as CheckLogin, so only the operation name
        ''' distinguishes it on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/CheckLoginB2B", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckLoginB2B(ByVal userid As String, ByVal pwd As String, ByVal computerName As String) As String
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
        
        ''' <summary>
        ''' Same parameter list and string result as the other CheckLogin variants, dispatched to
        ''' the CheckLogin3 operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/CheckLogin3", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckLogin3(ByVal userid As String, ByVal pwd As String, ByVal computerName As String) As String
            Dim results() As Object = Me.Invoke("CheckLogin3", New Object() {userid, pwd, computerName})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginCheckLogin3(ByVal userid As String, ByVal pwd As String, ByVal computerName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckLogin3", New Object() {userid, pwd, computerName}, callback, asyncState)
        End Function
        
        Public Function EndCheckLogin3(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same request shape as CheckLogin, sent to CheckLoginAuto. As with the others, the proxy
        ''' does no validation, so null or empty strings are passed to the server as they are.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/CheckLoginAuto", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckLoginAuto(ByVal userid As String, ByVal pwd As String, ByVal computerName As String) As String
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
        ''' Returns Boolean rather than String, so the response's first element is read as an xsd
        ''' boolean. The old and new values go out under the element names Opwd and Npwd, with that
        ''' casing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/ChangePwd", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ChangePwd(ByVal userid As String, ByVal Opwd As String, ByVal Npwd As String) As Boolean
            Dim results() As Object = Me.Invoke("ChangePwd", New Object() {userid, Opwd, Npwd})
            ' CType on a Boolean target converts a Nothing slot to False rather than throwing, so
            ' a missing return value would look the same as a False reply.
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginChangePwd(ByVal userid As String, ByVal Opwd As String, ByVal Npwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ChangePwd", New Object() {userid, Opwd, Npwd}, callback, asyncState)
        End Function
        
        Public Function EndChangePwd(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Adds a fourth element, companycode, in lower case. GetAcct_B2B spells its equivalent
        ''' parameter Companycode, and each spelling must stay as it is to match what its own
        ''' operation expects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/ChangePwd_B2B", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ChangePwd_B2B(ByVal userid As String, ByVal Opwd As String, ByVal Npwd As String, ByVal companycode As String) As Boolean
            ' The array order follows the signature exactly: userid, Opwd, Npwd, companycode. A
            ' new parameter must be added at the same position in the signature, in this array and
            ' in the Begin overload's array.
            Dim results() As Object = Me.Invoke("ChangePwd_B2B", New Object() {userid, Opwd, Npwd, companycode})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginChangePwd_B2B(ByVal userid As String, ByVal Opwd As String, ByVal Npwd As String, ByVal companycode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ChangePwd_B2B", New Object() {userid, Opwd, Npwd, companycode}, callback, asyncState)
        End Function
        
        Public Function EndChangePwd_B2B(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' full_list travels as one string element. Any list structure inside it is a format agreed
        ''' with the server, and this proxy passes it through unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/ImportUserPortfolio", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImportUserPortfolio(ByVal userid As String, ByVal full_list As String) As Boolean
            Dim results() As Object = Me.Invoke("ImportUserPortfolio", New Object() {userid, full_list})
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
        ''' Declared as returning Object, so the serializer reads the response element untyped.
        ''' Depending on what the server sends, the result can be Nothing or an object whose runtime
        ''' type the caller must inspect before use.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/LogOut", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LogOut(ByVal userid As String) As Object
            Dim results() As Object = Me.Invoke("LogOut", New Object() {userid})
            ' No CType here, because the declared return type is already Object. Slot 0 is
            ' returned exactly as the serializer produced it.
            Return results(0)
        End Function
        
        Public Function BeginLogOut(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LogOut", New Object() {userid}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs with BeginLogOut and, like LogOut, hands back the untyped slot 0 value, so
        ''' asynchronous callers must apply the same runtime-type checks.
        ''' </summary>
        Public Function EndLogOut(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function
        
        ''' <summary>
        ''' Sends userid alone and returns the server's string reply unchanged. Interpreting the
        ''' value, for example as a flag, is left to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/CheckEnableSMS", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckEnableSMS(ByVal userid As String) As String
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
        ''' Single-parameter string operation. Its request and response shapes are the same as
        ''' CheckEnableSMS, differing only in operation name and SOAPAction.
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
        ''' Sends userid to the CheckStockPriceFeed operation and returns its string reply. Like
        ''' every sync method here, it holds the calling thread for the whole network round trip.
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
        ''' Although the name reads like a yes/no query, the declared return type is String. Callers
        ''' receive whatever text the server sends, not a Boolean.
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
        ''' One more userid-only lookup. Adding a similar operation requires copying all three
        ''' methods, with the operation name identical in the attribute, the Invoke string and both
        ''' async strings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/CheckBranchManager", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckBranchManager(ByVal userid As String) As String
            Dim results() As Object = Me.Invoke("CheckBranchManager", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginCheckBranchManager(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckBranchManager", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndCheckBranchManager(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Returns a string for the given userid from the GetAcct operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAcct", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAcct(ByVal userid As String) As String
            Dim results() As Object = Me.Invoke("GetAcct", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAcct(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAcct", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndGetAcct(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends two elements, userid and Companycode, with a capital C. That spelling is what this
        ''' operation's wrapper will contain.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAcct_B2B", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAcct_B2B(ByVal userid As String, ByVal Companycode As String) As String
            Dim results() As Object = Me.Invoke("GetAcct_B2B", New Object() {userid, Companycode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The two request values go in the same order as in GetAcct_B2B. BeginInvoke resolves the
        ''' parameter names from that sync method, not from this one.
        ''' </summary>
        Public Function BeginGetAcct_B2B(ByVal userid As String, ByVal Companycode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAcct_B2B", New Object() {userid, Companycode}, callback, asyncState)
        End Function
        
        Public Function EndGetAcct_B2B(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Separate server operation from GetAcct and GetAcctAdvanced, despite the same userid-only
        ''' input and string output. The numeric suffix is part of the operation name that is sent.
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
        ''' Same request shape as GetAcctAdvanced2, routed by its own SOAPAction and wrapper element
        ''' name to GetAcctAdvanced3.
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
        ''' Unsuffixed sibling of GetAcctAdvanced2 and GetAcctAdvanced3, sending userid and
        ''' returning the reply string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAcctAdvanced", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAcctAdvanced(ByVal userid As String) As String
            Dim results() As Object = Me.Invoke("GetAcctAdvanced", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAcctAdvanced(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAcctAdvanced", New Object() {userid}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Final End method. Like the others, it reads only slot 0 of the results, so any extra
        ''' response values would be ignored here.
        ''' </summary>
        Public Function EndGetAcctAdvanced(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
    End Class
    
End Namespace
