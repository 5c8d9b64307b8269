' Routes the values picked in the account and contract search forms into whichever control opened
' the search, and refreshes the P&L and equity/margin grids on the main form. The equity refresh
' splits a comma-separated balance string for the current account into values and writes derived
' equity and margin figures into three grids. It also sets the shared NetCRDR, which the P&L
' refresh adds to PLNetDT, so running the equity refresh first keeps that cell current. Each
' routine logs its exceptions instead of raising them.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports OATS.modADO
Imports OATS.modGlobal
Partial Public Class frmMain
	Inherits System.Windows.Forms.Form
	
	Public WithEvents cmdSetACS As System.Windows.Forms.Button
	Public WithEvents cmdSOOdAcctS As System.Windows.Forms.Button
	Public WithEvents cboSOOdAcct As System.Windows.Forms.ComboBox
	
#Region "Notification Events From Other Form"
	
    ''' <summary>
    ''' The owner string names the button that opened the search. Account codes are upper-cased
    ''' before they are used as acctList keys. For cmdEOAcctS, an S or F status prefixes the name,
    ''' so status S and name X show "(S)X". Cancel changes nothing.
    ''' </summary>
    Private Sub notifiedFromSearchAcct(ByVal formAction As Integer, ByVal AcctSearchOwner As String, ByVal rtnValue As String)
        Dim dblValue As Object
        Try

            Select Case formAction
                Case frmSearchAcct.ACTION_OK

                    Select Case AcctSearchOwner
                        Case "cmdEOAcctS"
                            cboEOAcct.Text = UCase(rtnValue)
                            dblValue = acctList(UCase(cboEOAcct.Text)).Status
                            lblAcctName2.Text = IIf(dblValue = "S" Or dblValue = "F", "(" & dblValue & ")", "") & acctList(UCase(cboEOAcct.Text)).Name
                        Case "cmdSOOdAcctS"
                            cboSOOdAcct.Text = UCase(rtnValue)
                        Case "cmdMDAVAcctS"
                            cboMDAVAcct.Text = UCase(rtnValue)
                        Case "cmdSetACS"
                            ' Unlike the other owners, this value is not upper-cased and goes into
                            ' column 1 of the grid's selected row.
                            fgSetAC(fgSetAC.RowSel, 1) = rtnValue
                        Case "cmdAdvS"
                            cboAdvAcct.Text = UCase(rtnValue)
                    End Select

                Case frmSearchAcct.ACTION_CANCEL
            End Select
        Catch ex As Exception
            Call writeErrorLog("frmMain", "notifiedFromSearchAcct", ex, "", "", False)
        End Try
    End Sub
	
	''' <summary>
	''' Cancel leaves every box unchanged.
	''' </summary>
	Private Sub notifiedFromSearchList(ByVal formAction As Integer, ByVal contSearchOwner As String, ByVal rtnCont As String)
		Try
			Select Case formAction
				Case frmSearchCont.ACTION_OK
					' The stored-order search fills its own box. For the others, if the contract
					' cannot be shown, both boxes go back to ViewingOption.
					If contSearchOwner = "cmdSOOdContS" Then
						txtSOOdCont.Text = rtnCont
					ElseIf Not showContract(rtnCont) Then
						txt5BAID.Text = ViewingOption
						txtEOID.Text = ViewingOption
					Else
						txt5BAID.Text = rtnCont
						txtEOID.Text = rtnCont
					End If
				Case frmSearchCont.ACTION_CANCEL
			End Select
		Catch ex As Exception
			Call writeErrorLog("frmMain", "notifiedFromSearchList", ex, "", "", False)
		End Try
	End Sub
	
#End Region
	
#Region "PL and Equity Subroutine"
	
	
	Public Sub fgMDPLRef()
		Try
			fgMDPL2(1, 0) = Format(PLLongOpt, "#,##0")
			fgMDPL2(1, 1) = Format(PLShortOpt, "#,##0")
			fgMDPL2(1, 2) = Format(PLNetAll, "#,##0.00#")
			fgMDPL2(1, 3) = Format(PLNetP1, "#,##0.00#")
			' NetCRDR is set by fgMDEqtRef, so this cell reflects the most recent equity refresh.
			fgMDPL2(1, 5) = Format(NetCRDR + PLNetDT, "#,##0")
			fgMDPL2(1, 6) = Format(PLNewAll, "#,##0.00#")
			
		Catch ex As Exception
			Call writeErrorLog("frmMain", "fgMDPLRef", ex, "", "", False)
		End Try
	End Sub
	
	Public Sub fgMDEqtRef()
		Dim v2, v3, v4, v5, v6, v7, v8, v9, v10, v11, Equity As Double
		Dim array1 As Object
		Dim rtnStr As String
		Try
			
			' Fields are positional: index 0 is the IM requirement, indexes 1–3 and 5–7 are cash
			' figures, and 8–10 are optional. Index 4 is never read.
			rtnStr = rmOATS.GetAllBalance2(curAcct)
			
			array1 = Split(rtnStr, ",")
			
			' With fewer than eight fields, every value and Equity stay zero, and zeros are
			' displayed.
			If UBound(array1) >= 7 Then
				v2 = array1(0)
				v3 = array1(1)
				v4 = array1(2)
				NetCRDR = array1(2)
				' The fourth field is stored negated.
				v5 = -array1(3)
				v6 = array1(5)
				v7 = array1(6)
				v8 = array1(7)
				
				' Missing trailing fields default to 0, so a string of eight fields gives v9, v10
				' and v11 of 0.
				If UBound(array1) >= 8 Then
					v9 = array1(8)
				Else
					v9 = 0
				End If
				
				If UBound(array1) >= 9 Then
					v10 = array1(9)
				Else
					v10 = 0
				End If
				If UBound(array1) >= 10 Then
					v11 = array1(10)
				Else
					v11 = 0
				End If
				
				' Equity is the sum of the cash 13, 15, 20 and 30 values.
				Equity = v5 + v3 + v4 + v6
				
			End If
			
			fgMDEqt2(1, 0) = Format(v3, "#,##0.00#") ' cash 13
			fgMDEqt2(1, 1) = Format(v4, "#,##0.00#") 'cash 15
			fgMDEqt2(1, 2) = Format(v5, "#,##0.00#") 'cash 20
			fgMDEqt2(1, 3) = Format(v6, "#,##0.00#") 'cash 30
			fgMDEqt2(1, 4) = Format(Equity, "#,##0.00#") 'cash 40
			fgMDEqt2(1, 5) = Format(v7, "#,##0.00#") 'cash net
			
			fgMDEqt3(1, 0) = Format(v2, "#,##0.00#") 'IM Requirement
			fgMDEqt3(1, 1) = Format(v11, "#,##0.00#") 'collateral margin
			
			' MM and IM scale v9, and v10 is added. For example, MM 0.5, v9 100 and v10 10 give 60
			' for the gap cell, and Equity less v6 less 60 for the first cell.
			fgMDEqt1(1, 0) = Format(((Equity - v6) - MM * v9 - v10), "#,##0.00#") 'MM Requirement
			fgMDEqt1(1, 1) = Format((MM * v9 + v10), "#,##0.00#") 'Margin Gap
			fgMDEqt1(1, 2) = Format((IM * v9 + v10), "#,##0.00#") 'Margin Coverage
			
			
		Catch ex As Exception
			Call writeErrorLog("frmMain", "fgMDEqtRef", ex, "", "", False)
		End Try
	End Sub
	
	''' <summary>
	''' Returns the StockNum of the last stock in tradeStock.sList whose OptCode equals the
	''' contract's first three characters. It returns 0 when the contract is empty or no stock
	''' matches. A contract shorter than three characters throws, which is logged, and 0 is
	''' returned.
	''' </summary>
	Private Function getStockNum(ByVal contract As String) As Integer
		Try
			getStockNum = 0
			Dim tStock As String
			If contract <> "" Then
				tStock = contract.Substring(0, 3)
				For Each stk As Object In tradeStock.sList
					If tStock = stk.OptCode Then
						getStockNum = stk.StockNum
					End If
				Next
			End If
			
		Catch ex As Exception
			Call writeErrorLog("frmMain", "getStockNum", ex, "", "", False)
		End Try
	End Function

#End Region
	
End Class
