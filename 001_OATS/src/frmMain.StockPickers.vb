' Declares three public combo boxes and one button on the main form with WithEvents, so that
' handlers in the class can attach to their events through Handles clauses.
#Region " Imports "
Imports System.Data.SqlClient
Imports System.Web.Services.Protocols
Imports C1.Win.C1FlexGrid
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.ComponentModel
Imports Microsoft.VisualBasic.DateAndTime
Imports InstReader
#End Region
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Being Public, these controls can be read and set from outside the form as well as by its own
    ''' code.
    ''' </summary>
    Public WithEvents cboAdvStock2 As System.Windows.Forms.ComboBox
    Public WithEvents cboAdvStock1 As System.Windows.Forms.ComboBox
    Public WithEvents cboAdvStock3 As System.Windows.Forms.ComboBox
    Public WithEvents cmdSOSubmit As System.Windows.Forms.Button
#End Region


End Class
