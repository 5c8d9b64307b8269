''' <summary>
''' Sorts values by a numeric key built from their third and second characters, and places Nothing
''' after every non-null value.
''' </summary>
Public Class clsOptMthCmp
    Implements IComparer

    Public Function Compare(ByVal o1 As Object, ByVal o2 As Object) As Integer _
                Implements IComparer.Compare
        If o1 Is Nothing And o2 Is Nothing Then Return 0
        If o1 Is Nothing Then Return 1
        If o2 Is Nothing Then Return -1
        Dim f1 As Integer = getMthCompareFactor(o1.ToString)
        Dim f2 As Integer = getMthCompareFactor(o2.ToString)
        Return f1.CompareTo(f2)
    End Function

    Public Function getMthCompareFactor(ByVal mth As String) As Double
        Try
            ' The key is the third character as a digit times 1000, plus the index from
            ' getMonthIndexFromCode for the second character, so the third character always
            ' dominates: digit 5 with index 3 gives 5003; short or non-digit strings are logged
            ' and score 0.
            Return (CInt(mth(2).ToString) * 1000) + getMonthIndexFromCode(mth(1))
        Catch ex As Exception
            writeErrorLog("clsOptMthCmp", "getMthCompareFactor", ex)
            Return 0
        End Try
    End Function

End Class
