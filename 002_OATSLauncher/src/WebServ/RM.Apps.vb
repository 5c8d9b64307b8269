' Provides a typed SOAP client, built on SoapHttpClientProtocol, for a remote service that handles
' orders, balances, positions, groups and login checks, all under one request and response
' namespace. Most remote operations come in three forms. A blocking method calls Invoke. A Begin
' method starts the same request through BeginInvoke and returns an IAsyncResult. An End method
' waits on that IAsyncResult and unpacks the reply. Begin and End depend on the blocking method,
' because the base protocol finds the SOAP action, namespaces and parameter names on the method
' whose name is passed as the first argument. All calls on one instance share that instance's
' base-class settings, such as its Url.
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
        ''' Document/literal wrapped style: the request body is one element named after the
        ''' operation, with one child element per parameter, named after the parameters of the
        ''' method below. Renaming a parameter therefore changes the XML the server receives. The
        ''' action string is sent as the SOAPAction header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/RecoverOrders_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecoverOrders_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal nView As Integer, ByVal nMode As Integer, ByVal nOrder As Integer, ByVal lRefNo As Long) As String
            ' Arguments are matched to parameters by position, so the array must follow the
            ' method's parameter order. Invoke blocks until the reply arrives and throws a
            ' SoapException if the server returns a fault.
            Dim results() As Object = Me.Invoke("RecoverOrders_Apps", New Object() {PoemsID, Acct_no, Pwd, nView, nMode, nOrder, lRefNo})
            ' No parameter is ByRef, so the reply unpacks to a one-element array whose first slot
            ' holds the operation's return value.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends the same request without blocking. The callback runs when the reply or an error
        ''' arrives, and asyncState comes back as the AsyncState of the returned IAsyncResult.
        ''' </summary>
        Public Function BeginRecoverOrders_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal nView As Integer, ByVal nMode As Integer, ByVal nOrder As Integer, ByVal lRefNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name passed is that of the synchronous method, not this one, so the attribute
            ' and parameter names declared there are reused for the asynchronous request.
            Return Me.BeginInvoke("RecoverOrders_Apps", New Object() {PoemsID, Acct_no, Pwd, nView, nMode, nOrder, lRefNo}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult returned by BeginRecoverOrders_Apps on this same instance.
        ''' It waits if the call has not finished and rethrows any fault or transport error raised
        ''' during the call.
        ''' </summary>
        Public Function EndRecoverOrders_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes the same four arguments, in the same order, as GetAvgPriceOLD_Apps, but the action
        ''' URI and wrapper element differ, so the server treats them as two separate operations.
        ''' dayTrade is sent as text, not as a Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAvgPrice_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAvgPrice_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal dayTrade As String) As String
            Dim results() As Object = Me.Invoke("GetAvgPrice_Apps", New Object() {PoemsID, Acct_no, Pwd, dayTrade})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The credential strings are copied into the argument array when this method is called, so
        ''' changing the caller's variables later does not alter the request in flight.
        ''' </summary>
        Public Function BeginGetAvgPrice_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal dayTrade As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAvgPrice_Apps", New Object() {PoemsID, Acct_no, Pwd, dayTrade}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The result is returned as a string exactly as the server sent it; any parsing is left to
        ''' the caller.
        ''' </summary>
        Public Function EndGetAvgPrice_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAvgPriceOLD_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAvgPriceOLD_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal dayTrade As String) As String
            ' Only this name string tells this request apart from GetAvgPrice_Apps. If the two
            ' names were swapped by mistake, the other operation would be called with no error
            ' raised.
            Dim results() As Object = Me.Invoke("GetAvgPriceOLD_Apps", New Object() {PoemsID, Acct_no, Pwd, dayTrade})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAvgPriceOLD_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal dayTrade As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAvgPriceOLD_Apps", New Object() {PoemsID, Acct_no, Pwd, dayTrade}, callback, asyncState)
        End Function
        
        Public Function EndGetAvgPriceOLD_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes its credentials in the order PoemsID, Acct_no, Pwd. Other operations in this class
        ''' order the same values differently, so each call must follow its own signature.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAllBalance_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllBalance_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String) As String
            Dim results() As Object = Me.Invoke("GetAllBalance_Apps", New Object() {PoemsID, Acct_no, Pwd})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin and End for this operation follow the same pairing as the other operations: one
        ''' End call for each Begin, using the IAsyncResult that Begin returned.
        ''' </summary>
        Public Function BeginGetAllBalance_Apps(ByVal PoemsID As String, ByVal Acct_no As String, ByVal Pwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAllBalance_Apps", New Object() {PoemsID, Acct_no, Pwd}, callback, asyncState)
        End Function
        
        Public Function EndGetAllBalance_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes no account number. ComputerName and Channel are sent as strings, whereas
        ''' InputOrder_Apps sends its channel as an Integer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetAcct_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAcct_Apps(ByVal PoemsID As String, ByVal pwd As String, ByVal ComputerName As String, ByVal Channel As String) As String
            Dim results() As Object = Me.Invoke("GetAcct_Apps", New Object() {PoemsID, pwd, ComputerName, Channel})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetAcct_Apps(ByVal PoemsID As String, ByVal pwd As String, ByVal ComputerName As String, ByVal Channel As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAcct_Apps", New Object() {PoemsID, pwd, ComputerName, Channel}, callback, asyncState)
        End Function
        
        Public Function EndGetAcct_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes its arguments in the order PoemsID, Pwd, Acct_no. Reusing GetAllBalance_Apps's
        ''' order here, for example passing an account number as the second argument, would send
        ''' that account number in the Pwd element and the password in the Acct_no element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetPositionByContractCode_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPositionByContractCode_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal Acct_no As String, ByVal ContractCode As String) As String
            Dim results() As Object = Me.Invoke("GetPositionByContractCode_Apps", New Object() {PoemsID, Pwd, Acct_no, ContractCode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' ContractCode goes last, so the callback and asyncState still follow the four request
        ''' values, as in every Begin method here.
        ''' </summary>
        Public Function BeginGetPositionByContractCode_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal Acct_no As String, ByVal ContractCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPositionByContractCode_Apps", New Object() {PoemsID, Pwd, Acct_no, ContractCode}, callback, asyncState)
        End Function
        
        Public Function EndGetPositionByContractCode_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Has the same sixteen-parameter list as InputOrder_Apps and differs from it only in the
        ''' action URI and element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/InputOrder_AppsOLD", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputOrder_AppsOLD(ByVal PoemsID As String, ByVal acct_no As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal openclose As Integer, ByVal channel As Integer) As String
            ' price is serialized as an XML double and qty as an XML long; m, y, buy, dealer,
            ' delta, openclose and channel go as integers. Passing 5 for qty produces a qty
            ' element with the text 5.
            Dim results() As Object = Me.Invoke("InputOrder_AppsOLD", New Object() {PoemsID, acct_no, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, openclose, channel})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Argument order is the synchronous order followed by callback and asyncState. Keeping
        ''' this array in step with the synchronous one matters, because a mismatch would send
        ''' values under the wrong element names.
        ''' </summary>
        Public Function BeginInputOrder_AppsOLD(ByVal PoemsID As String, ByVal acct_no As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal openclose As Integer, ByVal channel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InputOrder_AppsOLD", New Object() {PoemsID, acct_no, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, openclose, channel}, callback, asyncState)
        End Function
        
        Public Function EndInputOrder_AppsOLD(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Returns the server's reply as a string. The proxy does not interpret that string, so any
        ''' order number or error text inside it must be parsed by the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/InputOrder_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InputOrder_Apps(ByVal PoemsID As String, ByVal acct_no As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal openclose As Integer, ByVal channel As Integer) As String
            ' The sixteen values are positional: for example, swapping price and qty would still
            ' compile, since both convert implicitly, but the service would receive the wrong
            ' quantity and price.
            Dim results() As Object = Me.Invoke("InputOrder_Apps", New Object() {PoemsID, acct_no, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, openclose, channel})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginInputOrder_Apps(ByVal PoemsID As String, ByVal acct_no As String, ByVal contract As String, ByVal m As Integer, ByVal y As Integer, ByVal exchange As String, ByVal buy As Integer, ByVal price As Double, ByVal qty As Long, ByVal ae As String, ByVal dealer As Integer, ByVal inputby As String, ByVal delta As Integer, ByVal pwd As String, ByVal openclose As Integer, ByVal channel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InputOrder_Apps", New Object() {PoemsID, acct_no, contract, m, y, exchange, buy, price, qty, ae, dealer, inputby, delta, pwd, openclose, channel}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInputOrder_Apps must receive the IAsyncResult from BeginInputOrder_Apps, not from
        ''' BeginInputOrder_AppsOLD. The two requests share a signature, so a wrong pairing is not
        ''' caught when the code compiles.
        ''' </summary>
        Public Function EndInputOrder_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends PoemsID and Pwd first, then FeederName and Location, all as strings. The reply
        ''' string is returned unparsed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetWDSIP_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWDSIP_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal FeederName As String, ByVal Location As String) As String
            Dim results() As Object = Me.Invoke("GetWDSIP_Apps", New Object() {PoemsID, Pwd, FeederName, Location})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetWDSIP_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal FeederName As String, ByVal Location As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetWDSIP_Apps", New Object() {PoemsID, Pwd, FeederName, Location}, callback, asyncState)
        End Function
        
        Public Function EndGetWDSIP_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Source and Location come before the user credentials, unlike the operations that start
        ''' with PoemsID. nChannel is sent as an Integer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetPMPIP", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPMPIP(ByVal Source As String, ByVal Location As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer) As String
            Dim results() As Object = Me.Invoke("GetPMPIP", New Object() {Source, Location, UserID, pwd, nChannel})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetPMPIP(ByVal Source As String, ByVal Location As String, ByVal UserID As String, ByVal pwd As String, ByVal nChannel As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPMPIP", New Object() {Source, Location, UserID, pwd, nChannel}, callback, asyncState)
        End Function
        
        Public Function EndGetPMPIP(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends only Source and Location, with no user id or password, unlike GetPMPIP.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetPMPIP_Session", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPMPIP_Session(ByVal Source As String, ByVal Location As String) As String
            Dim results() As Object = Me.Invoke("GetPMPIP_Session", New Object() {Source, Location})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' With just two request values, the callback and asyncState are the third and fourth
        ''' arguments.
        ''' </summary>
        Public Function BeginGetPMPIP_Session(ByVal Source As String, ByVal Location As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPMPIP_Session", New Object() {Source, Location}, callback, asyncState)
        End Function
        
        Public Function EndGetPMPIP_Session(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' side, openClose and qty are all strings here, so a quantity of 100 is passed as "100".
        ''' In InputOrder_Apps the same quantity is the Long 100, so callers must convert it for
        ''' this call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/CheckOCByContract_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckOCByContract_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal contract As String, ByVal side As String, ByVal openClose As String, ByVal qty As String, ByVal acct_no As String) As String
            Dim results() As Object = Me.Invoke("CheckOCByContract_Apps", New Object() {PoemsID, Pwd, contract, side, openClose, qty, acct_no})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginCheckOCByContract_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal contract As String, ByVal side As String, ByVal openClose As String, ByVal qty As String, ByVal acct_no As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckOCByContract_Apps", New Object() {PoemsID, Pwd, contract, side, openClose, qty, acct_no}, callback, asyncState)
        End Function
        
        Public Function EndCheckOCByContract_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The operation name starts with a lower-case g, and the Begin and End methods keep that
        ''' spelling after their prefix. The name string passed to Invoke must match the synchronous
        ''' method's name as written.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/getMarginReqPerContract_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getMarginReqPerContract_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal contract As String) As String
            Dim results() As Object = Me.Invoke("getMarginReqPerContract_Apps", New Object() {PoemsID, Pwd, contract})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The method name is BegingetMarginReqPerContract_Apps, with the lower-case g kept after
        ''' Begin, so searching for BeginGetMarginReqPerContract_Apps will not find it.
        ''' </summary>
        Public Function BegingetMarginReqPerContract_Apps(ByVal PoemsID As String, ByVal Pwd As String, ByVal contract As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("getMarginReqPerContract_Apps", New Object() {PoemsID, Pwd, contract}, callback, asyncState)
        End Function
        
        Public Function EndgetMarginReqPerContract_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' order_no is a Long and reduceQty an Integer. channel is a String here, although
        ''' InputOrder_Apps takes channel as an Integer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/ReduceOrder_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReduceOrder_Apps(ByVal order_no As Long, ByVal reduceQty As Integer, ByVal withdrawBy As String, ByVal PoemsID As String, ByVal pwd As String, ByVal channel As String) As Integer
            Dim results() As Object = Me.Invoke("ReduceOrder_Apps", New Object() {order_no, reduceQty, withdrawBy, PoemsID, pwd, channel})
            ' The returned Object is converted to Integer. If results(0) were Nothing, CType would
            ' yield 0, so a 0 result alone does not show that the server sent 0.
            Return CType(results(0),Integer)
        End Function
        
        Public Function BeginReduceOrder_Apps(ByVal order_no As Long, ByVal reduceQty As Integer, ByVal withdrawBy As String, ByVal PoemsID As String, ByVal pwd As String, ByVal channel As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ReduceOrder_Apps", New Object() {order_no, reduceQty, withdrawBy, PoemsID, pwd, channel}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Converts the result the same way as the synchronous method, so both forms return the
        ''' same Integer for the same reply.
        ''' </summary>
        Public Function EndReduceOrder_Apps(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Takes the contract before the account number, the reverse of
        ''' GetPositionByContractCode_Apps, which sends Acct_no before ContractCode.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/QuoteRequest_Apps", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function QuoteRequest_Apps(ByVal PoemsID As String, ByVal pwd As String, ByVal contract As String, ByVal acct_no As String) As String
            Dim results() As Object = Me.Invoke("QuoteRequest_Apps", New Object() {PoemsID, pwd, contract, acct_no})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginQuoteRequest_Apps(ByVal PoemsID As String, ByVal pwd As String, ByVal contract As String, ByVal acct_no As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("QuoteRequest_Apps", New Object() {PoemsID, pwd, contract, acct_no}, callback, asyncState)
        End Function
        
        Public Function EndQuoteRequest_Apps(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Returns the server's Boolean. If results(0) were Nothing, CType would yield False, so a
        ''' failed check and a missing value would look the same to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/CheckLogin_Poems", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckLogin_Poems(ByVal userid As String, ByVal pwd As String) As Boolean
            Dim results() As Object = Me.Invoke("CheckLogin_Poems", New Object() {userid, pwd})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Sends only userid and pwd. The Boolean is available only after EndCheckLogin_Poems is
        ''' called with the returned IAsyncResult.
        ''' </summary>
        Public Function BeginCheckLogin_Poems(ByVal userid As String, ByVal pwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckLogin_Poems", New Object() {userid, pwd}, callback, asyncState)
        End Function
        
        Public Function EndCheckLogin_Poems(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Sends only accode and no credentials. GetDefinedGroup_Poems is the variant that adds
        ''' poemsid and pwd after accode.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetDefinedGroup", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDefinedGroup(ByVal accode As String) As String
            Dim results() As Object = Me.Invoke("GetDefinedGroup", New Object() {accode})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetDefinedGroup(ByVal accode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDefinedGroup", New Object() {accode}, callback, asyncState)
        End Function
        
        Public Function EndGetDefinedGroup(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' accode comes first here, before poemsid and pwd, while most other operations begin with
        ''' the user id.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/GetDefinedGroup_Poems", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDefinedGroup_Poems(ByVal accode As String, ByVal poemsid As String, ByVal pwd As String) As String
            Dim results() As Object = Me.Invoke("GetDefinedGroup_Poems", New Object() {accode, poemsid, pwd})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetDefinedGroup_Poems(ByVal accode As String, ByVal poemsid As String, ByVal pwd As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDefinedGroup_Poems", New Object() {accode, poemsid, pwd}, callback, asyncState)
        End Function
        
        Public Function EndGetDefinedGroup_Poems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' list goes first and accode second, so accode sits in a different position than in the
        ''' two GetDefinedGroup operations. The reply string is returned unparsed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/SetDefinedGroup", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetDefinedGroup(ByVal list As String, ByVal accode As String) As String
            Dim results() As Object = Me.Invoke("SetDefinedGroup", New Object() {list, accode})
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
