''' <summary>
''' Pairs a contract code with a Date value set at construction.
''' </summary>
Public Class clsQuoteReq

    Public ContCode As String
    Public LReqTime As Date

    Public Sub New(ByVal iCont As String, ByVal reqtime As Date)
        ContCode = iCont
        LReqTime = reqtime
    End Sub
End Class
