''' <summary>
''' Pairs a contract code with its price, both kept as strings.
''' </summary>
Public Class clsContractPrice

    Public contCode As String
    Public price As String

    Public Sub New(ByVal iCont As String, ByVal iPrice As String)
        contCode = iCont
        price = iPrice
    End Sub


End Class
