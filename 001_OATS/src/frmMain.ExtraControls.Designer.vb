Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid
Imports System.Drawing.Printing
Partial Public Class frmMain
	Inherits System.Windows.Forms.Form
    Friend WithEvents cmdAddCont As System.Windows.Forms.Button
	Friend WithEvents lblAcctType As System.Windows.Forms.Label
    Friend WithEvents cmdDelayShow As System.Windows.Forms.Button
    Friend WithEvents lblDelayStock As System.Windows.Forms.Label
	Friend WithEvents cmdExcelRT As System.Windows.Forms.Button
	Friend WithEvents dtpEffDate As System.Windows.Forms.DateTimePicker
	Friend WithEvents lblEffDate As System.Windows.Forms.Label
    Friend WithEvents _sstOrder_TabPage3 As TabPage
    Friend WithEvents fgPOEMSAmdOrd As C1FlexGrid
    Friend WithEvents chkCvPut As CheckBox
    Public WithEvents cmdCvPutHelp As Button
    Friend WithEvents chkAdvisory As CheckBox
End Class
