''' <summary>
''' Holds a ReqName string and a RejFirst flag, with no behaviour.
''' </summary>
Public Class clsNotification
    Public ReqName As String
    Public RejFirst As Boolean
End Class
