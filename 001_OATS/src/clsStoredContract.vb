''' <summary>
''' Holds one contract's CallPut value, lot size and long, short, net and cover quantities.
''' </summary>
Public Class clsStoredContract

    Public Contract As String
    Public CallPut As String
    Public LotSize As Integer

    Public LongQty As Integer
    Public ShortQty As Integer
    Public NetQty As Integer
    Public CoverQty As Integer

End Class
