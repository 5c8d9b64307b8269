' Declares small enums, two string-pair structures and clsAccount, whose three constructors each
' fill a different subset of its public fields.
Option Strict On
Option Explicit On

Public Enum CustomMsgBtnType
    CLOSE
    OK
End Enum

Public Structure PMPFieldPair
    Dim fieldID As String
    Dim fieldValue As String
End Structure

Public Structure PMPtopic
    Dim topicName As String
    Dim fidJson As String
End Structure

Public Class clsAccount

    Public AcctCode As String
    Public Name As String
    Public Status As String
    Public AECode As String
    Public HaveOrder As Boolean
    Public pBalance As Double
    Public ACAlias As String
    Public telephone As String
    Public mobile As String
    Public isHedged As Boolean


    ''' <summary>
    ''' Only an exact "T" sets HaveOrder or isHedged, so "t", "" or Nothing all give False. An
    ''' exception is logged and leaves the object partly filled. ACAlias and telephone stay Nothing.
    ''' </summary>
    Sub New(ByVal cc As String, ByVal ss As String, ByVal ho As String, ByVal nn As String, ByVal ae As String, ByVal bal As Double, ByVal mob As String, ByVal hedge As String)
        Try

            AcctCode = cc : Status = ss : Name = nn : AECode = ae
            HaveOrder = CType(IIf(ho = "T", True, False), Boolean)
            pBalance = bal : mobile = mob
            isHedged = CType(IIf(hedge = "T", True, False), Boolean)
        Catch ex As Exception
            writeErrorLog("clsAccount", "New", ex, "", "", False)
        End Try

    End Sub

    ''' <summary>
    ''' Only the code, alias and telephone are set, and errors are silently ignored.
    ''' </summary>
    Sub New(ByVal cc As String, ByVal ccalias As String, ByVal tel As String)
        Try

            AcctCode = cc : ACAlias = ccalias : telephone = tel
        Catch ex As Exception

        End Try
    End Sub

    Sub New()
    End Sub


End Class

''' <summary>
''' Bits of an order's flag, combined with Or.
''' </summary>
<Flags()> Public Enum OrderFlagMask
    ''' <summary>
    ''' The value 1 is the lowest bit, so test it with And rather than equality, which fails once
    ''' other bits are set.
    ''' </summary>
    Advisory = 1
End Enum

''' <summary>
''' Side of an order as clsOrder.buy and clsStoredOrder.OBuySell hold it.
''' </summary>
Public Enum o_b_s
    ''' <summary>
    ''' Since sell is 0, a zero or unset value reads as sell.
    ''' </summary>
    sell = 0
    buy = 1
End Enum

''' <summary>
''' What the account search looks up.
''' </summary>
Public Enum SearchFor
    AcctNo = 0
End Enum
