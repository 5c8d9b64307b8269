' Declares a set of the main form's labels, check boxes and buttons as public WithEvents fields;
' Option Strict Off lets this file use late binding and implicit narrowing conversions.
Option Strict Off
Option Explicit On
Imports Advent.pmp.ClientAPI.MSWrapper
Imports C1.Win.C1FlexGrid
Imports VB = Microsoft.VisualBasic
Imports System.Timers
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Because each field is WithEvents, assigning a new control to it moves any Handles-clause
    ''' handlers onto that control, and setting it to Nothing detaches them.
    ''' </summary>
    Public WithEvents lblID As System.Windows.Forms.Label
    Public WithEvents lblYieldDesc As System.Windows.Forms.Label
    Public WithEvents lblDnCnt As System.Windows.Forms.Label
    Public WithEvents chkfgODnOnly As System.Windows.Forms.CheckBox
    Public WithEvents chkMyOdrOnly As System.Windows.Forms.CheckBox
    Public WithEvents cmdPrintDone As System.Windows.Forms.Button
    Public WithEvents chkFilterAC As System.Windows.Forms.CheckBox
    Public WithEvents cmdRecover3 As System.Windows.Forms.Button
    Public WithEvents cmdOPCancel As System.Windows.Forms.Button
    Public WithEvents cmdRecover2 As System.Windows.Forms.Button
    Public WithEvents cmdOOCancel As System.Windows.Forms.Button
    Public WithEvents cmdRecover1 As System.Windows.Forms.Button
    Public WithEvents cmdAdv As System.Windows.Forms.Button

End Class
