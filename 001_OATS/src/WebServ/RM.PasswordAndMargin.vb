' Client-side SOAP proxy members that send password, login, two-factor, cover-put, order-check,
' cash-flow and margin requests to a remote service and convert each reply to a .NET type. Each
' operation has a blocking form built on the inherited Invoke and a Begin form built on
' BeginInvoke, and End forms built on EndInvoke finish those asynchronous calls. Arguments are
' packed into an Object array in declaration order. The base class serializes them as a wrapped,
' literal document under the service namespace, and element 0 of the returned array holds the
' reply value. All forms share the endpoint, timeout and credential settings held by the inherited
' protocol object, and a Begin call must be finished by passing its IAsyncResult to the matching
' End call.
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
        ''' The SOAP action URI and the request and response namespaces fixed here must match the
        ''' service contract. The base class finds this attribute through the method name string
        ''' given to Invoke, so the Begin and End pair below reuse it without carrying an attribute
        ''' of their own.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/ValidatePwd", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ValidatePwd(ByVal userid As String, ByVal Opwd As String, ByVal Npwd As String) As String
            ' The serializer binds array positions to this method's parameter list, so the old
            ' password must come before the new one; reordering the array would send values under
            ' the wrong element names. A SOAP fault from the server surfaces here as a
            ' SoapException, and a network failure as a WebException.
            Dim results() As Object = Me.Invoke("ValidatePwd", New Object() {userid, Opwd, Npwd})
            ' Element 0 is the deserialized result element; this operation has no ByRef
            ' parameters, so nothing follows it in the array.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Returns at once without waiting for the reply; callback runs when the reply arrives, and
        ''' asyncState comes back through the IAsyncResult so a caller can tell concurrent requests
        ''' apart.
        ''' </summary>
        Public Function BeginValidatePwd(ByVal userid As String, ByVal Opwd As String, ByVal Npwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ValidatePwd", New Object() {userid, Opwd, Npwd}, callback, asyncState)
        End Function
        
        Public Function EndValidatePwd(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks if the request is still running and rethrows any fault or transport
            ' error raised while it ran, so errors from the asynchronous path appear here rather
            ' than in BeginValidatePwd.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The reply is read as a Double, so the CType below only unboxes it; if the result were
        ''' ever Nothing, CType would give 0 rather than throw.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetSettleCoverPutAmount", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSettleCoverPutAmount(ByVal inAccode As String) As Double
            ' The account code is passed through unchecked; an empty or Nothing value is handed to
            ' the serializer exactly as received.
            Dim results() As Object = Me.Invoke("GetSettleCoverPutAmount", New Object() {inAccode})
            Return CType(results(0),Double)
        End Function
        
        Public Function BeginGetSettleCoverPutAmount(ByVal inAccode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same operation name string as the blocking form, so both paths share one
            ' SOAP action and one message shape.
            Return Me.BeginInvoke("GetSettleCoverPutAmount", New Object() {inAccode}, callback, asyncState)
        End Function
        
        Public Function EndGetSettleCoverPutAmount(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Unlike GetSettleCoverPutAmount, this reply is declared as String, so any numeric
        ''' handling of the value is left to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetCvPutAmtPerContract", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCvPutAmtPerContract(ByVal cont As String) As String
            Dim results() As Object = Me.Invoke("GetCvPutAmtPerContract", New Object() {cont})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetCvPutAmtPerContract(ByVal cont As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCvPutAmtPerContract", New Object() {cont}, callback, asyncState)
        End Function
        
        Public Function EndGetCvPutAmtPerContract(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends the same cont value as GetCvPutAmtPerContract, but with PoemsID and Pwd placed
        ''' ahead of it in the request; the order of the three array entries must follow the
        ''' parameter list.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetCvPutAmtPerContract_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCvPutAmtPerContract_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal cont As String) As String
            ' The password goes into the request body as a plain string element like every other
            ' argument; the proxy adds no encoding of its own.
            Dim results() As Object = Me.Invoke("GetCvPutAmtPerContract_Apps", New Object() {PoemsID, Pwd, cont})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetCvPutAmtPerContract_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal cont As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCvPutAmtPerContract_Apps", New Object() {PoemsID, Pwd, cont}, callback, asyncState)
        End Function
        
        Public Function EndGetCvPutAmtPerContract_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' ref_no is a Long, so it is boxed as Int64 and written as an XML long, yet the reply is a
        ''' String rather than a Boolean, so callers must compare text to read the answer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/IsCoverPutOrder", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsCoverPutOrder(ByVal ref_no As Long) As String
            Dim results() As Object = Me.Invoke("IsCoverPutOrder", New Object() {ref_no})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginIsCoverPutOrder(ByVal ref_no As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Long is boxed into the Object array at this point, so later changes to the
            ' caller's variable do not affect the request already started.
            Return Me.BeginInvoke("IsCoverPutOrder", New Object() {ref_no}, callback, asyncState)
        End Function
        
        Public Function EndIsCoverPutOrder(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Follows the same shape as IsCoverPutOrder, with a Long order number in and a String out,
        ''' under its own SOAP action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/IsAdvisoryOrder", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsAdvisoryOrder(ByVal ord_no As Long) As String
            Dim results() As Object = Me.Invoke("IsAdvisoryOrder", New Object() {ord_no})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginIsAdvisoryOrder(ByVal ord_no As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("IsAdvisoryOrder", New Object() {ord_no}, callback, asyncState)
        End Function
        
        Public Function EndIsAdvisoryOrder(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The three strings are sent in the order user ID, password, computer name; the outcome of
        ''' the check comes back as text, not as a Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/CheckLogin_2FA", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckLogin_2FA(ByVal userid As String, ByVal pwd As String, ByVal computerName As String) As String
            Dim results() As Object = Me.Invoke("CheckLogin_2FA", New Object() {userid, pwd, computerName})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginCheckLogin_2FA(ByVal userid As String, ByVal pwd As String, ByVal computerName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckLogin_2FA", New Object() {userid, pwd, computerName}, callback, asyncState)
        End Function
        
        Public Function EndCheckLogin_2FA(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes the same three leading arguments as CheckLogin_2FA, with sessionID added last;
        ''' keeping that order in the array is required for the elements to be named correctly.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/ResumeSession", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ResumeSession(ByVal userid As String, ByVal pwd As String, ByVal computerName As String, ByVal sessionID As String) As String
            Dim results() As Object = Me.Invoke("ResumeSession", New Object() {userid, pwd, computerName, sessionID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginResumeSession(ByVal userid As String, ByVal pwd As String, ByVal computerName As String, ByVal sessionID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The four login values are captured when the request starts, so the matching
            ' EndResumeSession needs only the IAsyncResult.
            Return Me.BeginInvoke("ResumeSession", New Object() {userid, pwd, computerName, sessionID}, callback, asyncState)
        End Function
        
        Public Function EndResumeSession(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends the user ID and the entered code; the reply is a String, so any pass or fail
        ''' meaning must be read from its text by the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/TwoFA_VerifyPasscode", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TwoFA_VerifyPasscode(ByVal userID As String, ByVal EnteredCode As String) As String
            Dim results() As Object = Me.Invoke("TwoFA_VerifyPasscode", New Object() {userID, EnteredCode})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginTwoFA_VerifyPasscode(ByVal userID As String, ByVal EnteredCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TwoFA_VerifyPasscode", New Object() {userID, EnteredCode}, callback, asyncState)
        End Function
        
        Public Function EndTwoFA_VerifyPasscode(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes no arguments; the request element for this action is still sent, just with no
        ''' child elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/Get2FAGuidingAddress", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get2FAGuidingAddress() As String
            ' New Object(-1) {} builds a zero-length array, the upper bound -1 giving no elements,
            ' which tells Invoke there are no parameters to serialize.
            Dim results() As Object = Me.Invoke("Get2FAGuidingAddress", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGet2FAGuidingAddress(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous form also needs the empty array; passing Nothing instead would not
            ' describe the same zero-argument message.
            Return Me.BeginInvoke("Get2FAGuidingAddress", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGet2FAGuidingAddress(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same reply type as Get2FAGuidingAddress, but it sends one B2BCompany string, so it is a
        ''' separate operation with its own action and request element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/Get2FAGuidingAddress_B2B", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get2FAGuidingAddress_B2B(ByVal B2BCompany As String) As String
            Dim results() As Object = Me.Invoke("Get2FAGuidingAddress_B2B", New Object() {B2BCompany})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGet2FAGuidingAddress_B2B(ByVal B2BCompany As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Get2FAGuidingAddress_B2B", New Object() {B2BCompany}, callback, asyncState)
        End Function
        
        Public Function EndGet2FAGuidingAddress_B2B(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes the same three strings in the same order as ValidatePwd but returns a Boolean; a
        ''' missing value would become False through CType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/ChangePwd_2", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ChangePwd_2(ByVal userid As String, ByVal Opwd As String, ByVal Npwd As String) As Boolean
            Dim results() As Object = Me.Invoke("ChangePwd_2", New Object() {userid, Opwd, Npwd})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginChangePwd_2(ByVal userid As String, ByVal Opwd As String, ByVal Npwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument order here must stay identical to the blocking ChangePwd_2 call above.
            Return Me.BeginInvoke("ChangePwd_2", New Object() {userid, Opwd, Npwd}, callback, asyncState)
        End Function
        
        Public Function EndChangePwd_2(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Sends only the user ID and returns a String status; ResetPwReminder below has the same
        ''' signature, so the operation name string is what decides which action runs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/ChkPwReminder", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ChkPwReminder(ByVal userID As String) As String
            Dim results() As Object = Me.Invoke("ChkPwReminder", New Object() {userID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginChkPwReminder(ByVal userID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ChkPwReminder", New Object() {userID}, callback, asyncState)
        End Function
        
        Public Function EndChkPwReminder(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Paired by name with ChkPwReminder; the same single userID argument is sent under a
        ''' different SOAP action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/ResetPwReminder", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ResetPwReminder(ByVal userID As String) As String
            Dim results() As Object = Me.Invoke("ResetPwReminder", New Object() {userID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginResetPwReminder(ByVal userID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ResetPwReminder", New Object() {userID}, callback, asyncState)
        End Function
        
        Public Function EndResetPwReminder(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends one user ID and returns the answer as a String rather than a Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/CheckInternetAE", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckInternetAE(ByVal userid As String) As String
            Dim results() As Object = Me.Invoke("CheckInternetAE", New Object() {userid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginCheckInternetAE(ByVal userid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckInternetAE", New Object() {userid}, callback, asyncState)
        End Function
        
        Public Function EndCheckInternetAE(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The operation name starts in lower case, and the SOAP action, the Invoke string and the
        ''' Begin and End names all keep that exact casing; XML element names are case-sensitive, so
        ''' the casing must not be changed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getCashFlow", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getCashFlow(ByVal inAccode As String) As Double
            Dim results() As Object = Me.Invoke("getCashFlow", New Object() {inAccode})
            ' A Double reply; CType on Nothing would give 0, so a zero result cannot be told apart
            ' from an absent value at this level.
            Return CType(results(0),Double)
        End Function
        
        Public Function BegingetCashFlow(ByVal inAccode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getCashFlow", New Object() {inAccode}, callback, asyncState)
        End Function
        
        Public Function EndgetCashFlow(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Needs no account or user argument, so it sends an empty parameter array and returns one
        ''' Double for the whole request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getLongPremium", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getLongPremium() As Double
            Dim results() As Object = Me.Invoke("getLongPremium", New Object(-1) {})
            Return CType(results(0),Double)
        End Function
        
        Public Function BegingetLongPremium(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getLongPremium", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndgetLongPremium(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' The answer arrives as a real Boolean here, unlike IsCoverPutOrder and IsAdvisoryOrder,
        ''' which return text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/CheckHedgedAccount", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckHedgedAccount(ByVal inAccode As String) As Boolean
            Dim results() As Object = Me.Invoke("CheckHedgedAccount", New Object() {inAccode})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginCheckHedgedAccount(ByVal inAccode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckHedgedAccount", New Object() {inAccode}, callback, asyncState)
        End Function
        
        Public Function EndCheckHedgedAccount(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' isHedged is sent as a String, not a Boolean, so a value taken from CheckHedgedAccount
        ''' must be converted to text first; full_list is passed through as one string without being
        ''' parsed here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/MarginCalculator", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MarginCalculator(ByVal userid As String, ByVal full_list As String, ByVal isHedged As String) As Double
            Dim results() As Object = Me.Invoke("MarginCalculator", New Object() {userid, full_list, isHedged})
            Return CType(results(0),Double)
        End Function
        
        Public Function BeginMarginCalculator(ByVal userid As String, ByVal full_list As String, ByVal isHedged As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The three strings are boxed in the same order as the blocking call, so the two forms
            ' produce the same request body.
            Return Me.BeginInvoke("MarginCalculator", New Object() {userid, full_list, isHedged}, callback, asyncState)
        End Function
        
        Public Function EndMarginCalculator(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Returns the margin as a String, while getMarginTotal and getInitMarginTotal return
        ''' Doubles for the same kind of account code input.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getMargin", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getMargin(ByVal inAccode As String) As String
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
        ''' Takes the account code and returns a Double, so arithmetic can use the result directly
        ''' without parsing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getMarginTotal", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getMarginTotal(ByVal inAccode As String) As Double
            Dim results() As Object = Me.Invoke("getMarginTotal", New Object() {inAccode})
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
        ''' Same argument and reply types as getMarginTotal; only the operation name string and SOAP
        ''' action differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getInitMarginTotal", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getInitMarginTotal(ByVal inAccode As String) As Double
            Dim results() As Object = Me.Invoke("getInitMarginTotal", New Object() {inAccode})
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
        ''' Sends one account code and returns the stock value as a String, leaving its
        ''' interpretation to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getAllStockValue", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getAllStockValue(ByVal inAccode As String) As String
            Dim results() As Object = Me.Invoke("getAllStockValue", New Object() {inAccode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts getAllStockValue without blocking; the reply must be collected by passing the
        ''' returned IAsyncResult to EndInvoke with this same operation.
        ''' </summary>
        Public Function BegingetAllStockValue(ByVal inAccode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getAllStockValue", New Object() {inAccode}, callback, asyncState)
        End Function
        
    End Class
    
End Namespace
