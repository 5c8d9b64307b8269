' Client proxy calls to the remote error-logging operations, each offered as a blocking call and
' as an asynchronous Begin/End pair. A blocking call puts its string arguments in order into an
' object array and passes it, with the operation name, to the base class Invoke. Invoke sends a
' literal, wrapped SOAP request and returns the response parts, of which the first is the result.
' A Begin method starts the same request and returns an IAsyncResult handle, and the matching End
' method takes that handle to collect the result.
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
    Public Function EndUpdateVersion(ByVal asyncResult As System.IAsyncResult) As Object
        ' EndInvoke waits until the call behind asyncResult has finished, and it throws if the
        ' service returned a fault.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), Object)
    End Function

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/WriteErrorLog", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function WriteErrorLog(ByVal userid As String, ByVal ErrorMsg As String, ByVal ErrorTime As String) As Object
        ' The values are matched to this method's parameters by position, so the array order must
        ' follow the signature.
        Dim results() As Object = Me.Invoke("WriteErrorLog", New Object() {userid, ErrorMsg, ErrorTime})
        Return CType(results(0), Object)
    End Function

    '''<remarks/>
    Public Function BeginWriteErrorLog(ByVal userid As String, ByVal ErrorMsg As String, ByVal ErrorTime As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("WriteErrorLog", New Object() {userid, ErrorMsg, ErrorTime}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Function EndWriteErrorLog(ByVal asyncResult As System.IAsyncResult) As Object
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), Object)
    End Function

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RM_OATS/RM/WriteErrorLog1", RequestNamespace:="http://tempuri.org/RM_OATS/RM", ResponseNamespace:="http://tempuri.org/RM_OATS/RM", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function WriteErrorLog1(ByVal userid As String, ByVal ErrorMsg As String, ByVal ErrorTime As String, ByVal Status As String) As Object
        ' WriteErrorLog1 is a separate operation with its own SOAP action. It sends Status as a
        ' fourth element.
        Dim results() As Object = Me.Invoke("WriteErrorLog1", New Object() {userid, ErrorMsg, ErrorTime, Status})
        Return CType(results(0), Object)
    End Function

    '''<remarks/>
    Public Function BeginWriteErrorLog1(ByVal userid As String, ByVal ErrorMsg As String, ByVal ErrorTime As String, ByVal Status As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The callback runs when the response arrives, and asyncState comes back unchanged through
        ' IAsyncResult.AsyncState.
        Return Me.BeginInvoke("WriteErrorLog1", New Object() {userid, ErrorMsg, ErrorTime, Status}, callback, asyncState)
    End Function

    '''<remarks/>
    Public Function EndWriteErrorLog1(ByVal asyncResult As System.IAsyncResult) As Object
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), Object)
    End Function
End Class
End Namespace
