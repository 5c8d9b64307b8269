Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports System.Math
Imports C1.Win.C1FlexGrid
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' WithEvents lets handlers attach through Handles clauses. Assigning another control to any of
    ''' these fields moves those handlers to the new control and unhooks the old one, so don't
    ''' reassign a field except on purpose.
    ''' </summary>
    Public WithEvents cmdSOCdRmv As System.Windows.Forms.Button
    ''' <summary>
    ''' Being Public, each control field can be read or replaced from any code holding a frmMain
    ''' reference, and each stays Nothing until a control is assigned, so touching one earlier
    ''' throws NullReferenceException.
    ''' </summary>
    Public WithEvents cmdSOCdAmd As System.Windows.Forms.Button
    Public WithEvents lblSOOrder As System.Windows.Forms.Label
    Public WithEvents lblSOSO As System.Windows.Forms.Label

#Region "Misc Tab Variables and Properties"
   

#End Region
    ''' <summary>
    ''' Declaring a TabPage doesn't display it; it appears only once added to a TabControl's
    ''' TabPages collection, and its index there sets where its tab sits.
    ''' </summary>
    Public WithEvents _sstMisc_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents lblPLAP As System.Windows.Forms.Label
    Public WithEvents lblPLAC As System.Windows.Forms.Label
    Public WithEvents lblPLEquity As System.Windows.Forms.Label
    Public WithEvents lblPLPL As System.Windows.Forms.Label
    Public WithEvents lblPLIndic As System.Windows.Forms.Label
    ''' <summary>
    ''' Checked returns true for both the Checked and Indeterminate states, so read CheckState when
    ''' a third state matters.
    ''' </summary>
    Public WithEvents chkDT As System.Windows.Forms.CheckBox
    Public WithEvents cmdMDAVAcctS As System.Windows.Forms.Button
    Public WithEvents cmdMDAVCng As System.Windows.Forms.Button
    Public WithEvents cmdRTMarRpt As System.Windows.Forms.Button
    Public WithEvents cboMDAVAcct As System.Windows.Forms.ComboBox
    Public WithEvents cmdMDAVPrint As System.Windows.Forms.Button
    Public WithEvents _sstMisc_TabPage4 As System.Windows.Forms.TabPage
    Public WithEvents txtAgreement As System.Windows.Forms.TextBox
    Public WithEvents txtBCMsg As System.Windows.Forms.TextBox
    Public WithEvents lblMsgAgree As System.Windows.Forms.Label
    Public WithEvents lblMsgMsg As System.Windows.Forms.Label

    ''' <summary>
    ''' SelectedIndex is -1 while the control has no pages, and changing it raises
    ''' SelectedIndexChanged, so handlers on this field also run when code switches tabs.
    ''' </summary>
    Public WithEvents sstOrder As System.Windows.Forms.TabControl
    Public WithEvents _sstOrder_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents _sstOrder_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents _sstOrder_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents cmdONMAShow As System.Windows.Forms.Button


    Public WithEvents sstDone As System.Windows.Forms.TabControl
    Public WithEvents _sstDone_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents lblDnCount As System.Windows.Forms.Label
    Public WithEvents sstEO As System.Windows.Forms.TabControl
    Public WithEvents _sstEO_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents lblEOAC As System.Windows.Forms.Label
    Public WithEvents lblEOQty As System.Windows.Forms.Label
    Public WithEvents lblEOPrice As System.Windows.Forms.Label
    Public WithEvents lblEOID As System.Windows.Forms.Label
    Public WithEvents fmOC As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' RadioButtons with the same parent container uncheck each other automatically, so the
    ''' container these two are added to decides whether they behave as one choice.
    ''' </summary>
    Public WithEvents optEOClose As System.Windows.Forms.RadioButton
    Public WithEvents optEOOpen As System.Windows.Forms.RadioButton
    Public WithEvents cmdOESell As System.Windows.Forms.Button
    Public WithEvents cmdOEBuy As System.Windows.Forms.Button
    ''' <summary>
    ''' Option Strict is off, so the Text of these boxes can go into a numeric variable without an
    ''' explicit conversion. Such an assignment throws InvalidCastException when the text isn't a
    ''' number.
    ''' </summary>
    Public WithEvents txtEOQty As System.Windows.Forms.TextBox
    Public WithEvents txtEOPrice As System.Windows.Forms.TextBox
    Public WithEvents txtEOID As System.Windows.Forms.TextBox
    Public WithEvents cmdEOIDS As System.Windows.Forms.Button
    Public WithEvents cmdEOAcctS As System.Windows.Forms.Button
    ''' <summary>
    ''' When the DropDownStyle lets the user type, Text can hold a value that isn't in Items, and
    ''' SelectedItem is then Nothing.
    ''' </summary>
    Public WithEvents cboEOAcct As System.Windows.Forms.ComboBox
    Public WithEvents cmdEOQtyP As System.Windows.Forms.Button
    Public WithEvents cmdEOQtyM As System.Windows.Forms.Button
    Public WithEvents cboEOSetQty As System.Windows.Forms.ComboBox
    Public WithEvents cmd5BADis As System.Windows.Forms.Button
    Public WithEvents cmd5BASearch As System.Windows.Forms.Button
    ''' <summary>
    ''' Unless MaxLength is changed, a TextBox accepts up to 32767 characters, so any shorter length
    ''' rule has to be checked in code.
    ''' </summary>
    Public WithEvents txt5BAID As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Setting a Label's Text from code still raises TextChanged, so a handler on this field fires
    ''' on programmatic updates too.
    ''' </summary>
    Public WithEvents lbl5BADesc As System.Windows.Forms.Label


End Class
