' Declares the main form's designer-managed controls and its form-wide state. The constructor
' builds the base Form first and then calls InitializeComponent. The public Hashtable, ArrayList,
' String and Boolean fields carry the shared state that the form's code reads and writes. Option
' Strict Off permits late binding and implicit narrowing conversions, so values taken out of the
' untyped Hashtable and ArrayList fields can be assigned to typed variables without explicit
' casts, and a wrong type fails only at run time.
Option Strict Off
Option Explicit On

Imports Microsoft.Office.Interop
Imports System.Windows.Forms
Imports System.Timers
Imports System.Math
Imports System.Threading

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The call order matters: MyBase.New must come first in a VB constructor, and
    ''' InitializeComponent follows it. Assigning a control to a WithEvents field is what attaches
    ''' its Handles-clause event handlers, so none of those handlers fire before that call.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Starts as Nothing, like every reference field here, and stays Nothing until something
    ''' assigns it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblSOAC As System.Windows.Forms.Label
    Friend WithEvents lblSOCont As System.Windows.Forms.Label
    Friend WithEvents lblSOPrice As System.Windows.Forms.Label
    Friend WithEvents fg5BA As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents lblSOQty As System.Windows.Forms.Label
    Friend WithEvents lblSOBS As System.Windows.Forms.Label
    Friend WithEvents fgYieldBA As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cmdYieldInfo As System.Windows.Forms.Button
    Friend WithEvents txtSOOdCont As System.Windows.Forms.TextBox
    Friend WithEvents fgPrice As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cmdMDShowTab As System.Windows.Forms.Button
    Friend WithEvents cboSOOdBS As System.Windows.Forms.ComboBox
    Friend WithEvents optSOOdOpen As System.Windows.Forms.RadioButton
    Friend WithEvents fgMDPL2 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents optSOOdClose As System.Windows.Forms.RadioButton
    Friend WithEvents Frame8 As System.Windows.Forms.GroupBox
    Friend WithEvents fmSOOrder As System.Windows.Forms.GroupBox
    Friend WithEvents fgMDAV As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cmdSOCdAdd As System.Windows.Forms.Button
    Friend WithEvents fgMDEqt2 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cmdQReq As System.Windows.Forms.Button
    Friend WithEvents _sstMisc_TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents fgOO As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents fgOP As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents fgONMA As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents lblSetSound As System.Windows.Forms.Label
    Friend WithEvents lblSetPop As System.Windows.Forms.Label
    Friend WithEvents lblSetMaxDQty As System.Windows.Forms.Label
    Friend WithEvents lblSetDQty As System.Windows.Forms.Label
    Friend WithEvents fgODone As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents vsEOQty As System.Windows.Forms.VScrollBar
    Friend WithEvents vsudEOPrice As System.Windows.Forms.VScrollBar
    Friend WithEvents cmdSetEOOK As System.Windows.Forms.Button
    Friend WithEvents txtFilterAC As System.Windows.Forms.TextBox
    Friend WithEvents lblAcctName As System.Windows.Forms.Label
    Friend WithEvents fgSetAC As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents fgSO As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents fgMDPGrid As C1.Win.C1FlexGrid.C1FlexGrid
    ''' <summary>
    ''' A System.Timers.Timer raises Elapsed on a thread-pool thread unless its SynchronizingObject
    ''' is set. A handler that touches controls from that thread must marshal back to the form's
    ''' thread with Invoke or BeginInvoke.
    ''' </summary>
    Friend WithEvents timerRefresh As System.Timers.Timer
    Friend WithEvents vsudSOOP As System.Windows.Forms.VScrollBar
    Friend WithEvents vsudSOOQ As System.Windows.Forms.VScrollBar
    Friend WithEvents panel_notifyOutstand As System.Windows.Forms.Panel
    Friend WithEvents panel_notifyPend As System.Windows.Forms.Panel
    Friend WithEvents panel_notifyApproval As System.Windows.Forms.Panel
    Friend WithEvents fmSetEOS As System.Windows.Forms.GroupBox
    Friend WithEvents cmdOFunc As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents toolTipMain As System.Windows.Forms.ToolTip
    Friend WithEvents cmdSetACOK As System.Windows.Forms.Button
    Friend WithEvents fmSetACList As System.Windows.Forms.GroupBox
    Friend WithEvents chkSave As System.Windows.Forms.CheckBox
    Friend WithEvents lblEO_block As System.Windows.Forms.Label
    Friend WithEvents cmdResetLayout As System.Windows.Forms.Button
    Friend WithEvents cmdMonthCode As System.Windows.Forms.Button
    Friend WithEvents _sstMisc_TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents lblMDMD As System.Windows.Forms.Label
    Friend WithEvents lblLoad As System.Windows.Forms.Label
    Friend WithEvents lblMDDft As System.Windows.Forms.Label
    Friend WithEvents lblMDUD1 As System.Windows.Forms.Label
    Friend WithEvents lblLoadAP As System.Windows.Forms.Label
    Friend WithEvents lblMDUD2 As System.Windows.Forms.Label
    Friend WithEvents lblMDUD3 As System.Windows.Forms.Label
    Friend WithEvents _sstMisc_TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents cmdMDMDDft As System.Windows.Forms.Button
    Friend WithEvents cmdMDMDUsr As System.Windows.Forms.Button
    Friend WithEvents sst_Adv2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents cmdMDMDUs2 As System.Windows.Forms.Button
    Friend WithEvents lblAdvUpTime As System.Windows.Forms.Label
    Friend WithEvents lblUpdate As System.Windows.Forms.Label
    Friend WithEvents txtAdvStockAC2 As System.Windows.Forms.TextBox
    Friend WithEvents cmdMDMDUs3 As System.Windows.Forms.Button
    Friend WithEvents lblAdvStock2 As System.Windows.Forms.Label
    Friend WithEvents cmdMDMDDivDate As System.Windows.Forms.Button
    Friend WithEvents lblAdvTo2 As System.Windows.Forms.Label
    Friend WithEvents txtAdvOptionAC2 As System.Windows.Forms.TextBox
    Friend WithEvents _sstMisc_TabPage0 As System.Windows.Forms.TabPage
    Friend WithEvents lblAdvOption2 As System.Windows.Forms.Label
    Friend WithEvents lblAdvFrom2 As System.Windows.Forms.Label
    Friend WithEvents vsudAdvQty2 As System.Windows.Forms.VScrollBar
    Friend WithEvents txtAdvQty2 As System.Windows.Forms.TextBox
    Friend WithEvents lblAdvQty2 As System.Windows.Forms.Label
    Friend WithEvents lblStock2 As System.Windows.Forms.Label
    Friend WithEvents cmdAdvSubmit1 As System.Windows.Forms.Button
    Friend WithEvents txtAdvOptionAC1 As System.Windows.Forms.TextBox
    Friend WithEvents lblAdvOption1 As System.Windows.Forms.Label
    Friend WithEvents lblAdvTo1 As System.Windows.Forms.Label
    Friend WithEvents txtAdvStockAC1 As System.Windows.Forms.TextBox
    Friend WithEvents lblAdvStock1 As System.Windows.Forms.Label
    Friend WithEvents lblAdvFrom1 As System.Windows.Forms.Label
    Friend WithEvents vsudAdvQty1 As System.Windows.Forms.VScrollBar
    Friend WithEvents txtAdvQty1 As System.Windows.Forms.TextBox
    Friend WithEvents lblAdvQty1 As System.Windows.Forms.Label
    Friend WithEvents lblStock1 As System.Windows.Forms.Label
    Friend WithEvents rAdvBtn2 As System.Windows.Forms.RadioButton
    Friend WithEvents rAdvBtn1 As System.Windows.Forms.RadioButton
    Friend WithEvents cmdAdvSubmit2 As System.Windows.Forms.Button
    Friend WithEvents fgMiniPositions As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents vsudAdvQty3 As System.Windows.Forms.VScrollBar
    Friend WithEvents txtAdvQty3 As System.Windows.Forms.TextBox
    Friend WithEvents lblStock3 As System.Windows.Forms.Label
    Friend WithEvents txtAdvOptionAC3 As System.Windows.Forms.TextBox
    Friend WithEvents lblAdvOption3 As System.Windows.Forms.Label
    Friend WithEvents lblAdvQty3 As System.Windows.Forms.Label
    Friend WithEvents lblAdvCall As System.Windows.Forms.Label
    Friend WithEvents fgInputLog As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents cmdAdvClear1 As System.Windows.Forms.Button
    Friend WithEvents cmdAdvClear3 As System.Windows.Forms.Button
    Friend WithEvents cmdAdvCancel As System.Windows.Forms.Button
    Friend WithEvents btn_WebService As System.Windows.Forms.Button
    Friend WithEvents btn_Order As System.Windows.Forms.Button
    Friend WithEvents btn_Price As System.Windows.Forms.Button
    Friend WithEvents toolTipStatusWeb As System.Windows.Forms.ToolTip
    Friend WithEvents toolTipStatusPrice As System.Windows.Forms.ToolTip
    Friend WithEvents fgMDPStock As C1.Win.C1FlexGrid.C1FlexGrid
#End Region

#Region "Overall site variables"
    ''' <summary>
    ''' These three untyped Hashtables are Nothing until assigned, so any lookup before then throws
    ''' NullReferenceException. Once created, reading a missing key returns Nothing instead of
    ''' throwing. Hashtable.Add throws ArgumentException on a duplicate key, while assigning through
    ''' the indexer overwrites the existing entry.
    ''' </summary>
    Public vsfid2col As Hashtable
    Public voafid2col As Hashtable
    Public vobfid2col As Hashtable
    '-------------------------
    'Added on 05-10-2013
    Public ViewingStock As String
    ''' <summary>
    ''' Like ViewingStock, this String is Nothing until set, so string methods called on it before
    ''' assignment throw.
    ''' </summary>
    Public ViewingOption As String
    ''' <summary>
    ''' Keys and values are Object. Under Option Strict Off a value read from here converts
    ''' implicitly, so a value of the wrong type raises an InvalidCastException only at the point of
    ''' use.
    ''' </summary>
    Public ViewingCall As Hashtable
    Public ViewingPut As Hashtable
    '-------------------------
    Public AVDTList As ArrayList   ' Account View DefTab List
    ''' <summary>
    ''' ArrayList accepts mixed element types and duplicate entries, so the uniqueness and element
    ''' type of the account entries depend entirely on the code that fills it.
    ''' </summary>
    Public AVAllList As ArrayList  ' Account View Account List
    Public AVCurAcct As String     ' Account View Current Account
    ''' <summary>
    ''' Untyped list, Nothing until created; counting or indexing it before creation throws
    ''' NullReferenceException.
    ''' </summary>
    Public AVPrev As ArrayList
    ''' <summary>
    ''' Four separate object-to-row lookup tables. Each is keyed independently, so the same key may
    ''' appear in more than one table without conflict.
    ''' </summary>
    Public outobj2row As Hashtable
    Public penobj2row As Hashtable
    Public naobj2row As Hashtable
    Public comobj2row As Hashtable
    Public ordList As Hashtable ' this is to store a list of orders (BS..CN..CS..A..partial..A..amend..qty request)
    ''' <summary>
    ''' A Boolean field starts as False. A plain field gives no memory barrier, so if it is read and
    ''' written from both the timer thread and the form's thread, those threads can observe stale
    ''' values.
    ''' </summary>
    Public updatelock As Boolean
    ''' <summary>
    ''' Defaults to False until some code sets it.
    ''' </summary>
    Public viewRisk As Boolean

    ' DC = 0
    ' DS = 1
    ' PC = 2
    ' PS = 3
    ' cell is selected on bid/ask/last
    ' row is selected on call / put

    Public formPLExcelChart As frmPLExcelChart
#End Region

#Region "Performance settings"
    ''' <summary>
    ''' A class-level Dim is Private. This list is Nothing until created, and its element order is
    ''' whatever order it is filled in.
    ''' </summary>
    Dim fgMDAVColOrder As ArrayList
#End Region

    ''' <summary>
    ''' Private flag, False at construction.
    ''' </summary>
    Private IsLayoutUpdated As Boolean

    ''' <summary>
    ''' Private flag, False at construction; only this class can read or set it.
    ''' </summary>
    Private initiateByMe As Boolean

End Class
