Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace B2BWebServ
    
    ''' <summary>
    ''' Client proxy that turns each call on this class into a SOAP document/literal HTTP request to
    ''' one remote trading endpoint and hands back the server's reply as a String or Integer, or
    ''' nothing at all for Log. Every remote operation comes as a trio: a blocking method that calls
    ''' Invoke, and a Begin/End pair that calls BeginInvoke and EndInvoke under the same operation
    ''' name. The only state set up here is the inherited Url, assigned in the constructor and read
    ''' again on every call. The class keeps no login, session or company value between calls, so
    ''' every identifier must be passed in again each time.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="PoemsServiceSoap", [Namespace]:="http://www.brokerage.example/TradingService/")>  _
    Public Class PoemsService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Builds a proxy aimed at the fixed endpoint; nothing is sent over the network until one
        ''' of the operation methods is called.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Only the address is fixed here; timeout, credentials and proxy settings keep the
            ' inherited defaults. Because each Invoke reads Url at call time, a caller may
            ' reassign it after construction to point the same methods at another host, and every
            ' later call on that instance follows the new value.
            Me.Url = "http://trading.brokerage.example/TradingService/tradingservice.asmx"
        End Sub
        
        ''' <summary>
        ''' SOAPAction is the first argument and becomes the request header. Wrapped means the
        ''' arguments travel as child elements named after the VB parameters, here POEMSID and
        ''' POEMSPW, inside a Login element in the request namespace, so renaming a parameter
        ''' changes the XML sent. Literal means no SOAP-encoding type annotations are written. The
        ''' Begin/End pair below has no attribute of its own and relies on this one.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.brokerage.example/TradingService/Login", RequestNamespace:="http://www.brokerage.example/TradingService/", ResponseNamespace:="http://www.brokerage.example/TradingService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Login(ByVal POEMSID As String, ByVal POEMSPW As String) As String
            ' The string "Login" must equal this method's own name, because Invoke finds the
            ' attribute and parameter metadata by reflecting on that name. The array must list the
            ' arguments in the same order as the parameter list, since the serializer pairs them
            ' by position, not by name.
            Dim results() As Object = Me.Invoke("Login", New Object() {POEMSID, POEMSPW})
            ' Invoke puts the deserialized return value at index 0, and any out parameters would
            ' follow it. An absent or nil result element leaves Nothing there, which CType passes
            ' through as a Nothing String. A SOAP fault from the server is raised as an exception
            ' by Invoke and never reaches this line.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same Login request without blocking the caller. Passing "Login" makes
        ''' BeginInvoke reuse the synchronous Login method's attribute and parameter list, so
        ''' editing that attribute changes both paths. The callback runs when the reply arrives, and
        ''' asyncState comes back unchanged through IAsyncResult.AsyncState.
        ''' </summary>
        Public Function BeginLogin(ByVal POEMSID As String, ByVal POEMSPW As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Login", New Object() {POEMSID, POEMSPW}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must be given the IAsyncResult returned by BeginLogin on this same instance. If the
        ''' reply is not in yet, EndInvoke blocks until it is, and it rethrows any transport error
        ''' or SOAP fault raised during the call, so skipping End hides failures.
        ''' </summary>
        Public Function EndLogin(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same index-0 conversion as the blocking Login, so both paths return identical values
            ' for the same reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes the same two credential arguments as Login. No state carries over from a Login
        ''' call, so the credentials are sent again in full on every request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.brokerage.example/TradingService/GetEnabledProducts", RequestNamespace:="http://www.brokerage.example/TradingService/", ResponseNamespace:="http://www.brokerage.example/TradingService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEnabledProducts(ByVal POEMSID As String, ByVal POEMSPW As String) As String
            ' Operation name and argument order follow the same rule as Login: the name string
            ' must match this method and the array must match its parameters position by position.
            Dim results() As Object = Me.Invoke("GetEnabledProducts", New Object() {POEMSID, POEMSPW})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Reuses the GetEnabledProducts metadata through the shared operation name; pair every
        ''' call with exactly one EndGetEnabledProducts.
        ''' </summary>
        Public Function BeginGetEnabledProducts(ByVal POEMSID As String, ByVal POEMSPW As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetEnabledProducts", New Object() {POEMSID, POEMSPW}, callback, asyncState)
        End Function
        
        Public Function EndGetEnabledProducts(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The only operation here that sends Product, ComputerName and Channel with no login ID,
        ''' password or session ID. Channel is declared Integer, so it is written as an integer
        ''' element, not text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.brokerage.example/TradingService/GetWatchListContracts", RequestNamespace:="http://www.brokerage.example/TradingService/", ResponseNamespace:="http://www.brokerage.example/TradingService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWatchListContracts(ByVal Product As String, ByVal ComputerName As String, ByVal Channel As Integer) As String
            ' Channel is boxed into the Object array, but the serializer writes it by the Integer
            ' type declared on the parameter above, not by the boxed runtime type.
            Dim results() As Object = Me.Invoke("GetWatchListContracts", New Object() {Product, ComputerName, Channel})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Argument order here must stay identical to the blocking method's parameter order, since
        ''' BeginInvoke maps the array onto that method's metadata by position.
        ''' </summary>
        Public Function BeginGetWatchListContracts(ByVal Product As String, ByVal ComputerName As String, ByVal Channel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetWatchListContracts", New Object() {Product, ComputerName, Channel}, callback, asyncState)
        End Function
        
        Public Function EndGetWatchListContracts(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same three inputs as GetLanguage and CheckFFAccount, but the reply is read as an Integer
        ''' instead of a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.brokerage.example/TradingService/GetCountLanguage", RequestNamespace:="http://www.brokerage.example/TradingService/", ResponseNamespace:="http://www.brokerage.example/TradingService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCountLanguage(ByVal POEMSID As String, ByVal POEMSPW As String, ByVal Channel As Integer) As Integer
            Dim results() As Object = Me.Invoke("GetCountLanguage", New Object() {POEMSID, POEMSPW, Channel})
            ' If the result element is absent, index 0 holds Nothing, and CType(Nothing, Integer)
            ' yields 0 in VB, so a reply without a value cannot be told apart from a real count of
            ' zero.
            Return CType(results(0),Integer)
        End Function
        
        Public Function BeginGetCountLanguage(ByVal POEMSID As String, ByVal POEMSPW As String, ByVal Channel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCountLanguage", New Object() {POEMSID, POEMSPW, Channel}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The asynchronous result goes through the same Integer conversion, including the
        ''' 0-for-Nothing case.
        ''' </summary>
        Public Function EndGetCountLanguage(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Sends the same credential-plus-Channel triple as GetCountLanguage; only the operation
        ''' name and the String reply differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.brokerage.example/TradingService/GetLanguage", RequestNamespace:="http://www.brokerage.example/TradingService/", ResponseNamespace:="http://www.brokerage.example/TradingService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLanguage(ByVal POEMSID As String, ByVal POEMSPW As String, ByVal Channel As Integer) As String
            Dim results() As Object = Me.Invoke("GetLanguage", New Object() {POEMSID, POEMSPW, Channel})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetLanguage(ByVal POEMSID As String, ByVal POEMSPW As String, ByVal Channel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetLanguage", New Object() {POEMSID, POEMSPW, Channel}, callback, asyncState)
        End Function
        
        Public Function EndGetLanguage(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The one language operation that also sends a value to store. LangCode is the fourth and
        ''' last wrapped element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.brokerage.example/TradingService/UpdateLanguage", RequestNamespace:="http://www.brokerage.example/TradingService/", ResponseNamespace:="http://www.brokerage.example/TradingService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateLanguage(ByVal POEMSID As String, ByVal POEMSPW As String, ByVal Channel As Integer, ByVal LangCode As String) As String
            ' Position decides the element each value fills. For example, UpdateLanguage("a", "b",
            ' 2, "c") sends POEMSID=a, POEMSPW=b, Channel=2, LangCode=c in that order, and
            ' swapping two array entries would silently send them under each other's names.
            Dim results() As Object = Me.Invoke("UpdateLanguage", New Object() {POEMSID, POEMSPW, Channel, LangCode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes the same four values plus callback and state; the four must stay in the
        ''' synchronous order for the shared metadata to line up.
        ''' </summary>
        Public Function BeginUpdateLanguage(ByVal POEMSID As String, ByVal POEMSPW As String, ByVal Channel As Integer, ByVal LangCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UpdateLanguage", New Object() {POEMSID, POEMSPW, Channel, LangCode}, callback, asyncState)
        End Function
        
        Public Function EndUpdateLanguage(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same argument shape as GetLanguage; only the action header and the wrapper element name
        ''' differ, both taken from the attribute above.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.brokerage.example/TradingService/CheckFFAccount", RequestNamespace:="http://www.brokerage.example/TradingService/", ResponseNamespace:="http://www.brokerage.example/TradingService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckFFAccount(ByVal POEMSID As String, ByVal POEMSPW As String, ByVal Channel As Integer) As String
            ' Three values in declared order: two strings, then the Integer Channel.
            Dim results() As Object = Me.Invoke("CheckFFAccount", New Object() {POEMSID, POEMSPW, Channel})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginCheckFFAccount(ByVal POEMSID As String, ByVal POEMSPW As String, ByVal Channel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckFFAccount", New Object() {POEMSID, POEMSPW, Channel}, callback, asyncState)
        End Function
        
        Public Function EndCheckFFAccount(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The four-argument login. The company identifier travels as a plain string element
        ''' alongside the ID and password, with Channel as an integer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.brokerage.example/TradingService/B2BLogin", RequestNamespace:="http://www.brokerage.example/TradingService/", ResponseNamespace:="http://www.brokerage.example/TradingService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function B2BLogin(ByVal LoginID As String, ByVal LoginPwd As String, ByVal Channel As Integer, ByVal B2BCompany As String) As String
            ' The array carries the password under the element name LoginPwd, taken from the
            ' parameter name, so the server sees whatever name the parameter carries here.
            Dim results() As Object = Me.Invoke("B2BLogin", New Object() {LoginID, LoginPwd, Channel, B2BCompany})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginB2BLogin(ByVal LoginID As String, ByVal LoginPwd As String, ByVal Channel As Integer, ByVal B2BCompany As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("B2BLogin", New Object() {LoginID, LoginPwd, Channel, B2BCompany}, callback, asyncState)
        End Function
        
        Public Function EndB2BLogin(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Extends B2BLogin's four arguments with five client-description strings, from Application
        ''' through IPAddress, all sent as separate elements after B2BCompany.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.brokerage.example/TradingService/B2BLogin_GMOService", RequestNamespace:="http://www.brokerage.example/TradingService/", ResponseNamespace:="http://www.brokerage.example/TradingService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function B2BLogin_GMOService(ByVal LoginID As String, ByVal LoginPwd As String, ByVal Channel As Integer, ByVal B2BCompany As String, ByVal Application As String, ByVal ApplicationVersion As String, ByVal DeviceID As String, ByVal OsVersion As String, ByVal IPAddress As String) As String
            ' Nine values in exactly the declared order. Adding, removing or reordering a
            ' parameter in the signature means changing this array and the Begin array to match,
            ' because all three are paired with the same metadata by position.
            Dim results() As Object = Me.Invoke("B2BLogin_GMOService", New Object() {LoginID, LoginPwd, Channel, B2BCompany, Application, ApplicationVersion, DeviceID, OsVersion, IPAddress})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginB2BLogin_GMOService(ByVal LoginID As String, ByVal LoginPwd As String, ByVal Channel As Integer, ByVal B2BCompany As String, ByVal Application As String, ByVal ApplicationVersion As String, ByVal DeviceID As String, ByVal OsVersion As String, ByVal IPAddress As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous request mirrors the nine-value array of the blocking call one for
            ' one.
            Return Me.BeginInvoke("B2BLogin_GMOService", New Object() {LoginID, LoginPwd, Channel, B2BCompany, Application, ApplicationVersion, DeviceID, OsVersion, IPAddress}, callback, asyncState)
        End Function
        
        Public Function EndB2BLogin_GMOService(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same as B2BLogin plus a trailing SessionID declared as Integer, so only a numeric
        ''' session value can be sent through this operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.brokerage.example/TradingService/B2BLogin_Web", RequestNamespace:="http://www.brokerage.example/TradingService/", ResponseNamespace:="http://www.brokerage.example/TradingService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function B2BLogin_Web(ByVal LoginID As String, ByVal LoginPwd As String, ByVal Channel As Integer, ByVal B2BCompany As String, ByVal SessionID As Integer) As String
            ' SessionID is boxed as an Integer and written as a numeric element, unlike the String
            ' SessionID used by B2BLogin_Web_ASPNET and the later session-based calls.
            Dim results() As Object = Me.Invoke("B2BLogin_Web", New Object() {LoginID, LoginPwd, Channel, B2BCompany, SessionID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginB2BLogin_Web(ByVal LoginID As String, ByVal LoginPwd As String, ByVal Channel As Integer, ByVal B2BCompany As String, ByVal SessionID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("B2BLogin_Web", New Object() {LoginID, LoginPwd, Channel, B2BCompany, SessionID}, callback, asyncState)
        End Function
        
        Public Function EndB2BLogin_Web(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Differs from B2BLogin_Web only in the operation name and in SessionID being a String, so
        ''' a non-numeric session identifier can be passed here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.brokerage.example/TradingService/B2BLogin_Web_ASPNET", RequestNamespace:="http://www.brokerage.example/TradingService/", ResponseNamespace:="http://www.brokerage.example/TradingService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function B2BLogin_Web_ASPNET(ByVal LoginID As String, ByVal LoginPwd As String, ByVal Channel As Integer, ByVal B2BCompany As String, ByVal SessionID As String) As String
            ' Five values in declared order; SessionID is last and written as text.
            Dim results() As Object = Me.Invoke("B2BLogin_Web_ASPNET", New Object() {LoginID, LoginPwd, Channel, B2BCompany, SessionID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginB2BLogin_Web_ASPNET(ByVal LoginID As String, ByVal LoginPwd As String, ByVal Channel As Integer, ByVal B2BCompany As String, ByVal SessionID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("B2BLogin_Web_ASPNET", New Object() {LoginID, LoginPwd, Channel, B2BCompany, SessionID}, callback, asyncState)
        End Function
        
        Public Function EndB2BLogin_Web_ASPNET(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The widest operation here, with thirteen arguments. It carries the login fields, the
        ''' client-description strings used by B2BLogin_GMOService, and Action first plus Remarks
        ''' and Result last.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.brokerage.example/TradingService/B2BInsertClientAuditTrail", RequestNamespace:="http://www.brokerage.example/TradingService/", ResponseNamespace:="http://www.brokerage.example/TradingService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function B2BInsertClientAuditTrail(ByVal Action As String, ByVal LoginID As String, ByVal LoginPwd As String, ByVal Channel As Integer, ByVal B2BCompany As String, ByVal SessionID As String, ByVal Application As String, ByVal ApplicationVersion As String, ByVal DeviceID As String, ByVal OsVersion As String, ByVal IPAddress As String, ByVal Remarks As String, ByVal Result As String) As String
            ' Thirteen values in exactly the parameter order, Action first and Result last.
            ' Channel is the only non-String entry, in fourth place.
            Dim results() As Object = Me.Invoke("B2BInsertClientAuditTrail", New Object() {Action, LoginID, LoginPwd, Channel, B2BCompany, SessionID, Application, ApplicationVersion, DeviceID, OsVersion, IPAddress, Remarks, Result})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginB2BInsertClientAuditTrail(ByVal Action As String, ByVal LoginID As String, ByVal LoginPwd As String, ByVal Channel As Integer, ByVal B2BCompany As String, ByVal SessionID As String, ByVal Application As String, ByVal ApplicationVersion As String, ByVal DeviceID As String, ByVal OsVersion As String, ByVal IPAddress As String, ByVal Remarks As String, ByVal Result As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Lists the same thirteen values as the blocking call, followed by the callback and
            ' state, which are not part of the request.
            Return Me.BeginInvoke("B2BInsertClientAuditTrail", New Object() {Action, LoginID, LoginPwd, Channel, B2BCompany, SessionID, Application, ApplicationVersion, DeviceID, OsVersion, IPAddress, Remarks, Result}, callback, asyncState)
        End Function
        
        Public Function EndB2BInsertClientAuditTrail(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes a login ID, company and SessionID but no password. The session value must come
        ''' from the caller each time, since this class stores none.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.brokerage.example/TradingService/B2BGetEnabledProducts", RequestNamespace:="http://www.brokerage.example/TradingService/", ResponseNamespace:="http://www.brokerage.example/TradingService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function B2BGetEnabledProducts(ByVal LoginID As String, ByVal B2BCompany As String, ByVal SessionID As String) As String
            ' Three string values in declared order under the B2BGetEnabledProducts wrapper
            ' element.
            Dim results() As Object = Me.Invoke("B2BGetEnabledProducts", New Object() {LoginID, B2BCompany, SessionID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginB2BGetEnabledProducts(ByVal LoginID As String, ByVal B2BCompany As String, ByVal SessionID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("B2BGetEnabledProducts", New Object() {LoginID, B2BCompany, SessionID}, callback, asyncState)
        End Function
        
        Public Function EndB2BGetEnabledProducts(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same three-argument shape as B2BGetEnabledProducts, B2BLogout,
        ''' B2BValidateClientSessionId and B2BGetCompanyInfo; only the operation name differs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.brokerage.example/TradingService/B2BGetAccounts", RequestNamespace:="http://www.brokerage.example/TradingService/", ResponseNamespace:="http://www.brokerage.example/TradingService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function B2BGetAccounts(ByVal LoginID As String, ByVal B2BCompany As String, ByVal SessionID As String) As String
            Dim results() As Object = Me.Invoke("B2BGetAccounts", New Object() {LoginID, B2BCompany, SessionID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginB2BGetAccounts(ByVal LoginID As String, ByVal B2BCompany As String, ByVal SessionID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("B2BGetAccounts", New Object() {LoginID, B2BCompany, SessionID}, callback, asyncState)
        End Function
        
        Public Function EndB2BGetAccounts(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Adds Product as a fourth argument to the B2BGetAccounts shape.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.brokerage.example/TradingService/B2BAEGetAccounts", RequestNamespace:="http://www.brokerage.example/TradingService/", ResponseNamespace:="http://www.brokerage.example/TradingService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function B2BAEGetAccounts(ByVal LoginID As String, ByVal B2BCompany As String, ByVal SessionID As String, ByVal Product As String) As String
            ' Product is last in the array, matching its place in the signature.
            Dim results() As Object = Me.Invoke("B2BAEGetAccounts", New Object() {LoginID, B2BCompany, SessionID, Product})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginB2BAEGetAccounts(ByVal LoginID As String, ByVal B2BCompany As String, ByVal SessionID As String, ByVal Product As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("B2BAEGetAccounts", New Object() {LoginID, B2BCompany, SessionID, Product}, callback, asyncState)
        End Function
        
        Public Function EndB2BAEGetAccounts(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same four-argument shape as B2BAEGetAccounts, with Product last.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.brokerage.example/TradingService/B2BGetClientInfo", RequestNamespace:="http://www.brokerage.example/TradingService/", ResponseNamespace:="http://www.brokerage.example/TradingService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function B2BGetClientInfo(ByVal LoginID As String, ByVal B2BCompany As String, ByVal SessionID As String, ByVal Product As String) As String
            Dim results() As Object = Me.Invoke("B2BGetClientInfo", New Object() {LoginID, B2BCompany, SessionID, Product})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginB2BGetClientInfo(ByVal LoginID As String, ByVal B2BCompany As String, ByVal SessionID As String, ByVal Product As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("B2BGetClientInfo", New Object() {LoginID, B2BCompany, SessionID, Product}, callback, asyncState)
        End Function
        
        Public Function EndB2BGetClientInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes the same login ID, company and session triple as the data calls. Nothing on this
        ''' instance is cleared by it, since the class holds no session state.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.brokerage.example/TradingService/B2BLogout", RequestNamespace:="http://www.brokerage.example/TradingService/", ResponseNamespace:="http://www.brokerage.example/TradingService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function B2BLogout(ByVal LoginID As String, ByVal B2BCompany As String, ByVal SessionID As String) As String
            ' Returns the server's reply string unchanged; any meaning of its contents is up to
            ' the caller.
            Dim results() As Object = Me.Invoke("B2BLogout", New Object() {LoginID, B2BCompany, SessionID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginB2BLogout(ByVal LoginID As String, ByVal B2BCompany As String, ByVal SessionID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("B2BLogout", New Object() {LoginID, B2BCompany, SessionID}, callback, asyncState)
        End Function
        
        Public Function EndB2BLogout(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends NewPassword together with the session triple; no current-password argument exists
        ''' in this operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.brokerage.example/TradingService/B2BChangePassword", RequestNamespace:="http://www.brokerage.example/TradingService/", ResponseNamespace:="http://www.brokerage.example/TradingService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function B2BChangePassword(ByVal LoginID As String, ByVal B2BCompany As String, ByVal SessionID As String, ByVal NewPassword As String) As String
            ' NewPassword is the fourth element, after the three session values.
            Dim results() As Object = Me.Invoke("B2BChangePassword", New Object() {LoginID, B2BCompany, SessionID, NewPassword})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginB2BChangePassword(ByVal LoginID As String, ByVal B2BCompany As String, ByVal SessionID As String, ByVal NewPassword As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("B2BChangePassword", New Object() {LoginID, B2BCompany, SessionID, NewPassword}, callback, asyncState)
        End Function
        
        Public Function EndB2BChangePassword(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same three inputs as B2BLogout, under its own action and wrapper element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.brokerage.example/TradingService/B2BValidateClientSessionId", RequestNamespace:="http://www.brokerage.example/TradingService/", ResponseNamespace:="http://www.brokerage.example/TradingService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function B2BValidateClientSessionId(ByVal LoginID As String, ByVal B2BCompany As String, ByVal SessionID As String) As String
            Dim results() As Object = Me.Invoke("B2BValidateClientSessionId", New Object() {LoginID, B2BCompany, SessionID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginB2BValidateClientSessionId(ByVal LoginID As String, ByVal B2BCompany As String, ByVal SessionID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("B2BValidateClientSessionId", New Object() {LoginID, B2BCompany, SessionID}, callback, asyncState)
        End Function
        
        Public Function EndB2BValidateClientSessionId(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes no password and no session ID. It sends login ID, company, Product and
        ''' PoemsAcctNo, with the last two in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.brokerage.example/TradingService/B2BAuthenticateLoginID", RequestNamespace:="http://www.brokerage.example/TradingService/", ResponseNamespace:="http://www.brokerage.example/TradingService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function B2BAuthenticateLoginID(ByVal LoginID As String, ByVal B2BCompany As String, ByVal Product As String, ByVal PoemsAcctNo As String) As String
            ' Four string values; Product comes before PoemsAcctNo in both the signature and the
            ' array.
            Dim results() As Object = Me.Invoke("B2BAuthenticateLoginID", New Object() {LoginID, B2BCompany, Product, PoemsAcctNo})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginB2BAuthenticateLoginID(ByVal LoginID As String, ByVal B2BCompany As String, ByVal Product As String, ByVal PoemsAcctNo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("B2BAuthenticateLoginID", New Object() {LoginID, B2BCompany, Product, PoemsAcctNo}, callback, asyncState)
        End Function
        
        Public Function EndB2BAuthenticateLoginID(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The B2BAuthenticateLoginID shape without the trailing PoemsAcctNo argument.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.brokerage.example/TradingService/B2BAuthenticateAELoginID", RequestNamespace:="http://www.brokerage.example/TradingService/", ResponseNamespace:="http://www.brokerage.example/TradingService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function B2BAuthenticateAELoginID(ByVal LoginID As String, ByVal B2BCompany As String, ByVal Product As String) As String
            Dim results() As Object = Me.Invoke("B2BAuthenticateAELoginID", New Object() {LoginID, B2BCompany, Product})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginB2BAuthenticateAELoginID(ByVal LoginID As String, ByVal B2BCompany As String, ByVal Product As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("B2BAuthenticateAELoginID", New Object() {LoginID, B2BCompany, Product}, callback, asyncState)
        End Function
        
        Public Function EndB2BAuthenticateAELoginID(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The only operation with lower-case parameter names and a String channel. Since element
        ''' names come from parameter names and XML names are case-sensitive, these are sent as
        ''' channel and versionNo, not as Channel.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.brokerage.example/TradingService/B2BCheckVersion", RequestNamespace:="http://www.brokerage.example/TradingService/", ResponseNamespace:="http://www.brokerage.example/TradingService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function B2BCheckVersion(ByVal channel As String, ByVal versionNo As String) As String
            ' channel is boxed here as a String, so it is written as text, unlike the Integer
            ' Channel elements elsewhere.
            Dim results() As Object = Me.Invoke("B2BCheckVersion", New Object() {channel, versionNo})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginB2BCheckVersion(ByVal channel As String, ByVal versionNo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("B2BCheckVersion", New Object() {channel, versionNo}, callback, asyncState)
        End Function
        
        Public Function EndB2BCheckVersion(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The one operation with no return value, so the proxy method is a Sub rather than a
        ''' Function.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.brokerage.example/TradingService/Log", RequestNamespace:="http://www.brokerage.example/TradingService/", ResponseNamespace:="http://www.brokerage.example/TradingService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub Log(ByVal Message As String)
            ' The array returned by Invoke is ignored here because there is no result to read; a
            ' SOAP fault still surfaces as an exception.
            Me.Invoke("Log", New Object() {Message})
        End Sub
        
        ''' <summary>
        ''' Starts the Log request without blocking. The caller still needs EndLog to finish the
        ''' call and see any failure.
        ''' </summary>
        Public Function BeginLog(ByVal Message As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Log", New Object() {Message}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns nothing, but EndInvoke still blocks until completion and rethrows any fault, so
        ''' it must be called once for each BeginLog.
        ''' </summary>
        Public Sub EndLog(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        ''' <summary>
        ''' Same login ID, company and session triple as the other session-based calls.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.brokerage.example/TradingService/B2BGetCompanyInfo", RequestNamespace:="http://www.brokerage.example/TradingService/", ResponseNamespace:="http://www.brokerage.example/TradingService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function B2BGetCompanyInfo(ByVal LoginID As String, ByVal B2BCompany As String, ByVal SessionID As String) As String
            Dim results() As Object = Me.Invoke("B2BGetCompanyInfo", New Object() {LoginID, B2BCompany, SessionID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginB2BGetCompanyInfo(ByVal LoginID As String, ByVal B2BCompany As String, ByVal SessionID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("B2BGetCompanyInfo", New Object() {LoginID, B2BCompany, SessionID}, callback, asyncState)
        End Function
        
        Public Function EndB2BGetCompanyInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Type is an Integer and comes first, followed by Code and then the session triple. The
        ''' meaning of each Type value is decided by the server, not here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.brokerage.example/TradingService/B2BGetData", RequestNamespace:="http://www.brokerage.example/TradingService/", ResponseNamespace:="http://www.brokerage.example/TradingService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function B2BGetData(ByVal Type As Integer, ByVal Code As String, ByVal LoginID As String, ByVal B2BCompany As String, ByVal SessionID As String) As String
            ' Five values in declared order: the integer Type, then four strings.
            Dim results() As Object = Me.Invoke("B2BGetData", New Object() {Type, Code, LoginID, B2BCompany, SessionID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginB2BGetData(ByVal Type As Integer, ByVal Code As String, ByVal LoginID As String, ByVal B2BCompany As String, ByVal SessionID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("B2BGetData", New Object() {Type, Code, LoginID, B2BCompany, SessionID}, callback, asyncState)
        End Function
        
        Public Function EndB2BGetData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Needs neither a login nor a session. It sends company, Product and Exchange in that
        ''' order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.brokerage.example/TradingService/B2BMatchPlatformProduct", RequestNamespace:="http://www.brokerage.example/TradingService/", ResponseNamespace:="http://www.brokerage.example/TradingService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function B2BMatchPlatformProduct(ByVal B2BCompany As String, ByVal Product As String, ByVal Exchange As String) As String
            Dim results() As Object = Me.Invoke("B2BMatchPlatformProduct", New Object() {B2BCompany, Product, Exchange})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginB2BMatchPlatformProduct(ByVal B2BCompany As String, ByVal Product As String, ByVal Exchange As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("B2BMatchPlatformProduct", New Object() {B2BCompany, Product, Exchange}, callback, asyncState)
        End Function
        
        Public Function EndB2BMatchPlatformProduct(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The only B2B operation that reads its reply as an Integer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.brokerage.example/TradingService/B2BGetPlatformType", RequestNamespace:="http://www.brokerage.example/TradingService/", ResponseNamespace:="http://www.brokerage.example/TradingService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function B2BGetPlatformType(ByVal LoginID As String, ByVal B2BCompany As String, ByVal SessionID As String) As Integer
            Dim results() As Object = Me.Invoke("B2BGetPlatformType", New Object() {LoginID, B2BCompany, SessionID})
            ' A missing result element makes CType(Nothing, Integer) return 0, so 0 is also
            ' returned when the server supplies no value.
            Return CType(results(0),Integer)
        End Function
        
        Public Function BeginB2BGetPlatformType(ByVal LoginID As String, ByVal B2BCompany As String, ByVal SessionID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("B2BGetPlatformType", New Object() {LoginID, B2BCompany, SessionID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Same Integer conversion as the blocking call, including 0 for a missing value.
        ''' </summary>
        Public Function EndB2BGetPlatformType(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Sends CompanyCode, Accode and EnteredCode as three string elements; the check itself
        ''' happens on the server, and its outcome comes back only as the reply string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.brokerage.example/TradingService/TwoFA_VerifyPasscode", RequestNamespace:="http://www.brokerage.example/TradingService/", ResponseNamespace:="http://www.brokerage.example/TradingService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TwoFA_VerifyPasscode(ByVal CompanyCode As String, ByVal Accode As String, ByVal EnteredCode As String) As String
            ' Three values in declared order under the TwoFA_VerifyPasscode wrapper.
            Dim results() As Object = Me.Invoke("TwoFA_VerifyPasscode", New Object() {CompanyCode, Accode, EnteredCode})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginTwoFA_VerifyPasscode(ByVal CompanyCode As String, ByVal Accode As String, ByVal EnteredCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TwoFA_VerifyPasscode", New Object() {CompanyCode, Accode, EnteredCode}, callback, asyncState)
        End Function
        
        Public Function EndTwoFA_VerifyPasscode(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes no arguments, so the request is an empty Test wrapper element, and the reply is
        ''' read as an Integer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.brokerage.example/TradingService/Test", RequestNamespace:="http://www.brokerage.example/TradingService/", ResponseNamespace:="http://www.brokerage.example/TradingService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Test() As Integer
            ' New Object(-1) {} has upper bound -1 and so zero elements, which matches the empty
            ' parameter list.
            Dim results() As Object = Me.Invoke("Test", New Object(-1) {})
            Return CType(results(0),Integer)
        End Function
        
        Public Function BeginTest(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same zero-length argument array asynchronously.
            Return Me.BeginInvoke("Test", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reads the reply as an Integer, giving 0 if the result element is absent.
        ''' </summary>
        Public Function EndTest(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
    End Class
    
End Namespace
