' Reads key=value settings from a text file into a hashtable and returns them by key. It also
' declares plain public-field holder classes and a comparer that sorts ListView rows by one
' column. In clsConfigFile, loadFile must run before getValue or keyCount return anything, since
' the hashtable they read is filled only by loadFile.
Option Strict On
Option Explicit On 
Public Class clsConfigFile
    Protected fileName As String
    Protected keyValuesPair As Hashtable

    Sub New()
        Me.New("config.txt")
    End Sub
    Sub New(ByVal fileName As String)
        Me.fileName = fileName
        ' The capacity of 20 is only a starting size, and the table grows when more keys are
        ' loaded.
        keyValuesPair = New Hashtable(20)
    End Sub

    ''' <summary>
    ''' Each line is split on every "=", so only the text between the first and second "=" becomes
    ''' the value. A line with no "=" fails on cKeyValue(1), and a repeated key fails in Add. Both
    ''' errors are swallowed, so such lines are dropped and the first occurrence of a key wins.
    ''' </summary>
    Sub loadFile()
        ' read content of file.
        ' split with "=", first token is key, 2nd is value.
        ' ignore line with "#" or "\'" sign
        Dim Str As String
        Dim cKeyValue() As String
        ' A missing file throws here and is not caught, so the error reaches the caller.
        Dim oFile As New System.IO.StreamReader(fileName)

        Str = oFile.ReadLine
        While Not IsNothing(Str)
            If (Not (Str.StartsWith("#") Or Str.StartsWith("\'") Or Trim(Str).Length = 0)) Then
                Try
                    'Add to hashTable
                    cKeyValue = Split(Trim(Str), "=")
                    keyValuesPair.Add(Trim(cKeyValue(0)), Trim(cKeyValue(1)))
                Catch ex As Exception

                End Try
            End If
            Str = oFile.ReadLine
        End While
        oFile.Close()
        oFile = Nothing
    End Sub

    ''' <summary>
    ''' An unknown key gives Nothing rather than an error, and keys are matched case-sensitively.
    ''' </summary>
    Function getValue(ByRef key As String) As String
        'return value based on key
        getValue = CStr(keyValuesPair.Item(key))
    End Function

    Function keyCount() As Integer
        keyCount = keyValuesPair.Count
    End Function

End Class

Public Class clsBCMsg
    Public bcTime As String
    Public bcMsg As String
End Class

Public Class clsAvgPrice
    Public Contract As String
    Public Bid As Integer
    Public Ask As Integer
    Public Net As Integer
    Public LastPrice As Double
    Public SetPrice As Double
    Public LotSize As Double
    Public MV As Double
    Public Margin As Double
    Public Cover As Integer
    Public netLongOpen As Integer
    Public netShortOpen As Integer
    Public avgBid As Double
    Public avgAsk As Double
    Public PL As Double
    Public CallPut As String
    Public ExpiryDate As Date

End Class

Public Class clsAmdOrder
    ''' Account
    ''' Contract
    ''' B or S. (1)
    ''' Price
    ''' Quantity
    ''' Open or Close (Default Closing)
    ''' RefNo
    Public Acct As String
    Public Contract As String
    Public buySell As Integer
    Public Price As Double
    Public Quantity As Long
    Public OpenClose As Integer
    Public RefNo As String
    Public Send As Boolean
    Public CoverPut As Boolean
    Public OrderFlag As Integer
End Class

''' <summary>
''' Orders ListView items by one column: as numbers when both texts are numbers, else as text.
''' </summary>
Public Class ListViewItemComparer
    Implements IComparer

    Private col As Integer
    Private order As SortOrder

    Public Sub New(ByVal column As Integer, ByVal order As SortOrder)
        col = column
        Me.order = order
    End Sub

    ''' <summary>
    ''' The texts are compared as numbers only when both are numeric, so "10" sorts after "9",
    ''' whereas as text "10" would come first. For Descending the result is negated.
    ''' </summary>
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim a As String = CType(x, ListViewItem).SubItems(col).Text
        Dim b As String = CType(y, ListViewItem).SubItems(col).Text
        Dim result As Integer
        If IsNumeric(a) AndAlso IsNumeric(b) Then
            result = CDbl(a).CompareTo(CDbl(b))
        Else
            result = String.Compare(a, b)
        End If
        If order = SortOrder.Descending Then Return -result
        Return result
    End Function
End Class
