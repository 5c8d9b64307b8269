Public Class clsOrder

    ' ==========================================================================
    ' Properties
    ' ==========================================================================
    Public order_no As String
    Public a_acno As String
    Public raw_contract_code As String
    Public order_time As String
    Public buy As Long
    Public price As Double
    Public order_qty As Long
    Public part_quan As Long
    Public executed_time As String
    Public status2 As String
    Public c_ae As String
    Public ref_no As String
    Public executed_price As Double
    Public Open_Close_Req As Long
    Public InputBy As String
    Public WithdrawBy As String
    Public Message As String

    ' ==========================================================================
    ' Public Constants
    ' ==========================================================================

    ' Order Status Flags
    Public Const MGMG As String = "MGMG"            'Amendment Sent   Order Amendment Request
    Public Const OPNO As String = "OPNO"            'Order Sent       Order Request
    Public Const PANO As String = "PANO"            'Pending Approval Pending Approval for this Agent Account
    Public Const OPOG As String = "OPOG"            'Pending Cancel   Order Cancel Rejected
    Public Const OSOG As String = "OSOG"            'Order Sent       Order Amend Rejected
    Public Const RJOG As String = "RJOG"            'Rejected         Order Request Rejected by dealer
    Public Const PWOG As String = "PWOG"            'Pending Withdraw Pending withdraw for this agent account
    Public Const WDOG As String = "WDOG"            'Order Cancelled  Order Cancel Accepted
    Public Const PDOG As String = "PDOG"            'Order Sent       Order Amend Accepted
    Public Const DNOG As String = "DNOG"            'Done             Order Matched

    ' ==========================================================================
    ' Protected Constants
    ' ==========================================================================

    ' The character(s) to be used to separate field values
    Protected Const DELIMITER As String = "|"

    Public Const ORD_OUT As Integer = 0
    Public Const ORD_PEN As Integer = 1
    Public Const ORD_APO As Integer = 2
    Public Const ORD_DON As Integer = 3
    Public Const ORD_COM As Integer = 4

    Public Sub New(ByVal value As String)
        Try
            ' Substitute the delimiter with one we know that special character shouldn't appear in the actual data
            value = value.Replace(DELIMITER, vbEOT)
            Dim data() As String = value.Split(vbEOT)

            initFromArray(data)
        Catch ex As Exception
            writeErrorLog("clsOrder", "New", ex, "value")
        End Try
    End Sub
    Public Sub New(ByVal data() As String)
        Try
            initFromArray(data)
        Catch ex As Exception
            writeErrorLog("clsOrder", "New", ex, "data")
        End Try

    End Sub

    ''' <summary>
    ''' Needs at least 17 fields (indices 0 to 16), otherwise every field stays unset. Message reads
    ''' index 17, so a 17-field record raises there and is logged, with the earlier fields already
    ''' assigned.
    ''' </summary>
    Private Sub initFromArray(ByVal data() As String)
        If (UBound(data) < 16) Then Exit Sub
        Dim st As String = ""
        Dim st1 As String = ""
        Try
            order_no = data(0)
            a_acno = data(1)
            raw_contract_code = data(2)
            order_time = data(3)
            buy = CLng(data(4))
            price = CDbl(data(5))
            order_qty = CLng(data(6))
            part_quan = CLng(data(7))
            executed_time = data(8)


            ' Joins field 9 and field 13 into one four-letter status; for example, "OP" and "NO"
            ' give OPNO, which matches the constants above.
            status2 = data(9) & data(13)
            c_ae = data(10)
            ref_no = data(11)
            executed_price = CDbl(data(12))

            InputBy = data(14)
            WithdrawBy = data(15)
            Open_Close_Req = CLng(data(16))
            Message = data(17)

        Catch ex As Exception
            writeErrorLog("clsOrder", "initFromArray", ex)
        End Try


    End Sub

    ''' <summary>
    ''' Maps status2 to the ORD_ values, returned as text: 0 out, 1 pending, 2 awaiting approval, 4
    ''' completed. PANO gives 2 only for a supervisor and 1 otherwise. Any other status, including
    ''' MGMG and PWOG, gives 999.
    ''' </summary>
    Public Function getOrderType() As String
        Dim stsarray As String = status2
        Select Case stsarray
            Case OPNO
                Return 1

            Case PANO
                If IsSupervisor Then
                    Return 2
                Else
                    Return 1
                End If

            Case OPOG
                Return 1

            Case OSOG
                Return 0

            Case RJOG
                Return 4

            Case PDOG
                Return 0

            Case WDOG
                Return 4

            Case DNOG
                Return 4

            Case Else
                Return 999
        End Select

    End Function

End Class
