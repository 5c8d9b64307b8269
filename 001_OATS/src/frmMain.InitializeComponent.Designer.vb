Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.sstMisc = New System.Windows.Forms.TabControl()
        Me._sstMisc_TabPage0 = New System.Windows.Forms.TabPage()
        Me.lblDelayStock = New System.Windows.Forms.Label()
        Me.cmdDelayShow = New System.Windows.Forms.Button()
        Me.cmdPLChart = New System.Windows.Forms.Button()
        Me.cmdChart = New System.Windows.Forms.Button()
        Me.cboPrRiskSel = New System.Windows.Forms.ComboBox()
        Me.fmDisplayMode = New System.Windows.Forms.GroupBox()
        Me.lblMDMonth = New System.Windows.Forms.Label()
        Me.cboOptSel = New System.Windows.Forms.ComboBox()
        Me.cmdMDShow = New System.Windows.Forms.Button()
        Me.cboMDSC = New System.Windows.Forms.ComboBox()
        Me.lblMDYr = New System.Windows.Forms.Label()
        Me.lblMDStkNo = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtCenStrikeNo = New System.Windows.Forms.TextBox()
        Me.lblstrike = New System.Windows.Forms.Label()
        Me.cboCenPrice = New System.Windows.Forms.ComboBox()
        Me.lblCenter = New System.Windows.Forms.Label()
        Me.cmdMDMonTab = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.fgMDPGrid = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.cmdMDShowTab = New System.Windows.Forms.Button()
        Me.fgMDPStock = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.cmdMDMDDivDate = New System.Windows.Forms.Button()
        Me.cmdMDMDUs3 = New System.Windows.Forms.Button()
        Me.cmdMDMDStUs3 = New System.Windows.Forms.Button()
        Me.cmdMDMDUs2 = New System.Windows.Forms.Button()
        Me.cmdMDMDStUs2 = New System.Windows.Forms.Button()
        Me.cmdMDMDUsr = New System.Windows.Forms.Button()
        Me.cmdMDMDDft = New System.Windows.Forms.Button()
        Me.cmdMDMDStUsr = New System.Windows.Forms.Button()
        Me.lblMDUD3 = New System.Windows.Forms.Label()
        Me.lblMDUD2 = New System.Windows.Forms.Label()
        Me.lblMDUD1 = New System.Windows.Forms.Label()
        Me.lblMDDft = New System.Windows.Forms.Label()
        Me.lblMDStockName = New System.Windows.Forms.Label()
        Me.lblMDMDShow = New System.Windows.Forms.Label()
        Me.lblMDMD = New System.Windows.Forms.Label()
        Me._sstMisc_TabPage1 = New System.Windows.Forms.TabPage()
        Me.lblAcctType = New System.Windows.Forms.Label()
        Me.fgMDEqt1 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.fgMDEqt3 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.lblLoadAP = New System.Windows.Forms.Label()
        Me.lblAcctName = New System.Windows.Forms.Label()
        Me.fgMDPL2 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.fgMDAV = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.fgMDEqt2 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.lblPLAP = New System.Windows.Forms.Label()
        Me.lblPLAC = New System.Windows.Forms.Label()
        Me.lblPLEquity = New System.Windows.Forms.Label()
        Me.lblPLPL = New System.Windows.Forms.Label()
        Me.lblPLIndic = New System.Windows.Forms.Label()
        Me.chkDT = New System.Windows.Forms.CheckBox()
        Me.cmdMDAVAcctS = New System.Windows.Forms.Button()
        Me.cmdMDAVCng = New System.Windows.Forms.Button()
        Me.cmdRTMarRpt = New System.Windows.Forms.Button()
        Me.cboMDAVAcct = New System.Windows.Forms.ComboBox()
        Me.cmdMDAVPrint = New System.Windows.Forms.Button()
        Me._sstMisc_TabPage2 = New System.Windows.Forms.TabPage()
        Me.cmdSOSubmit = New System.Windows.Forms.Button()
        Me.fgSO = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.fmSOOrder = New System.Windows.Forms.GroupBox()
        Me.vsudSOOQ = New System.Windows.Forms.VScrollBar()
        Me.vsudSOOP = New System.Windows.Forms.VScrollBar()
        Me.Frame8 = New System.Windows.Forms.GroupBox()
        Me.optSOOdClose = New System.Windows.Forms.RadioButton()
        Me.optSOOdOpen = New System.Windows.Forms.RadioButton()
        Me.cboSOOdBS = New System.Windows.Forms.ComboBox()
        Me.txtSOOdQty = New System.Windows.Forms.TextBox()
        Me.txtSOOdPrice = New System.Windows.Forms.TextBox()
        Me.cmdSOOdAcctS = New System.Windows.Forms.Button()
        Me.txtSOOdCont = New System.Windows.Forms.TextBox()
        Me.cmdSOOdContS = New System.Windows.Forms.Button()
        Me.cboSOOdAcct = New System.Windows.Forms.ComboBox()
        Me.lblSOBS = New System.Windows.Forms.Label()
        Me.lblSOQty = New System.Windows.Forms.Label()
        Me.lblSOPrice = New System.Windows.Forms.Label()
        Me.lblSOCont = New System.Windows.Forms.Label()
        Me.lblSOAC = New System.Windows.Forms.Label()
        Me.cmdSOCdAdd = New System.Windows.Forms.Button()
        Me.cmdSOCdRmv = New System.Windows.Forms.Button()
        Me.cmdSOCdAmd = New System.Windows.Forms.Button()
        Me.lblSOOrder = New System.Windows.Forms.Label()
        Me.lblSOSO = New System.Windows.Forms.Label()
        Me._sstMisc_TabPage5 = New System.Windows.Forms.TabPage()
        Me.lblAdvTitle = New System.Windows.Forms.Label()
        Me.lblAdvName = New System.Windows.Forms.Label()
        Me.cmdAdvDisplay = New System.Windows.Forms.Button()
        Me.cmdAdvS = New System.Windows.Forms.Button()
        Me.cboAdvAcct = New System.Windows.Forms.ComboBox()
        Me.lblAdvAC = New System.Windows.Forms.Label()
        Me.fgStk = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.lblAdvUpTime = New System.Windows.Forms.Label()
        Me.lblUpdate = New System.Windows.Forms.Label()
        Me.sst_Adv2 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.lblAdvCover = New System.Windows.Forms.Label()
        Me.lblAdvTransfer = New System.Windows.Forms.Label()
        Me.lblCutOff = New System.Windows.Forms.Label()
        Me.lblExecDate = New System.Windows.Forms.Label()
        Me.dtpTranExecDate = New System.Windows.Forms.DateTimePicker()
        Me.cmdAdvClear1 = New System.Windows.Forms.Button()
        Me.txtAdvStockAC2 = New System.Windows.Forms.TextBox()
        Me.lblAdvStock2 = New System.Windows.Forms.Label()
        Me.lblAdvTo2 = New System.Windows.Forms.Label()
        Me.txtAdvOptionAC2 = New System.Windows.Forms.TextBox()
        Me.lblAdvOption2 = New System.Windows.Forms.Label()
        Me.lblAdvFrom2 = New System.Windows.Forms.Label()
        Me.vsudAdvQty2 = New System.Windows.Forms.VScrollBar()
        Me.txtAdvQty2 = New System.Windows.Forms.TextBox()
        Me.lblAdvQty2 = New System.Windows.Forms.Label()
        Me.cboAdvStock2 = New System.Windows.Forms.ComboBox()
        Me.lblStock2 = New System.Windows.Forms.Label()
        Me.cmdAdvSubmit1 = New System.Windows.Forms.Button()
        Me.txtAdvOptionAC1 = New System.Windows.Forms.TextBox()
        Me.lblAdvOption1 = New System.Windows.Forms.Label()
        Me.lblAdvTo1 = New System.Windows.Forms.Label()
        Me.txtAdvStockAC1 = New System.Windows.Forms.TextBox()
        Me.lblAdvStock1 = New System.Windows.Forms.Label()
        Me.lblAdvFrom1 = New System.Windows.Forms.Label()
        Me.vsudAdvQty1 = New System.Windows.Forms.VScrollBar()
        Me.txtAdvQty1 = New System.Windows.Forms.TextBox()
        Me.lblAdvQty1 = New System.Windows.Forms.Label()
        Me.cboAdvStock1 = New System.Windows.Forms.ComboBox()
        Me.lblStock1 = New System.Windows.Forms.Label()
        Me.rAdvBtn2 = New System.Windows.Forms.RadioButton()
        Me.rAdvBtn1 = New System.Windows.Forms.RadioButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.lblAdvCover2 = New System.Windows.Forms.Label()
        Me.lblAdvTransfer2 = New System.Windows.Forms.Label()
        Me.lblCutOff2 = New System.Windows.Forms.Label()
        Me.cmdAdvClear3 = New System.Windows.Forms.Button()
        Me.cmdAdvSubmit2 = New System.Windows.Forms.Button()
        Me.lblAdvCall = New System.Windows.Forms.Label()
        Me.fgMiniPositions = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.vsudAdvQty3 = New System.Windows.Forms.VScrollBar()
        Me.txtAdvQty3 = New System.Windows.Forms.TextBox()
        Me.lblAdvQty3 = New System.Windows.Forms.Label()
        Me.cboAdvStock3 = New System.Windows.Forms.ComboBox()
        Me.lblStock3 = New System.Windows.Forms.Label()
        Me.txtAdvOptionAC3 = New System.Windows.Forms.TextBox()
        Me.lblAdvOption3 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.txtAdvFilterAC = New System.Windows.Forms.TextBox()
        Me.cmdAdvRefresh = New System.Windows.Forms.Button()
        Me.chkAdvInput = New System.Windows.Forms.CheckBox()
        Me.cmdAdvPrt = New System.Windows.Forms.Button()
        Me.chkAdvFilterAC = New System.Windows.Forms.CheckBox()
        Me.cmdAdvCancel = New System.Windows.Forms.Button()
        Me.fgInputLog = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me._sstMisc_TabPage6 = New System.Windows.Forms.TabPage()
        Me.AxWebBrowser2 = New AxSHDocVw.AxWebBrowser()
        Me._sstMisc_TabPage7 = New System.Windows.Forms.TabPage()
        Me.AxWebBrowser3 = New AxSHDocVw.AxWebBrowser()
        Me._sstMisc_TabPage3 = New System.Windows.Forms.TabPage()
        Me.panel_serverAddress = New System.Windows.Forms.Panel()
        Me.lblOPTADVIP = New System.Windows.Forms.Label()
        Me.lblSEHKFeedIP = New System.Windows.Forms.Label()
        Me.lblHKFEFeedIP = New System.Windows.Forms.Label()
        Me.lblWebservices = New System.Windows.Forms.Label()
        Me.cmdMonthCode = New System.Windows.Forms.Button()
        Me.cmdResetLayout = New System.Windows.Forms.Button()
        Me.fmSetACList = New System.Windows.Forms.GroupBox()
        Me.fgSetAC = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.cmdSetACOK = New System.Windows.Forms.Button()
        Me.cmdSetACS = New System.Windows.Forms.Button()
        Me.fmSetEOS = New System.Windows.Forms.GroupBox()
        Me.cboDefList = New System.Windows.Forms.ComboBox()
        Me.lblSetDefList = New System.Windows.Forms.Label()
        Me.chkSetEOQty = New System.Windows.Forms.CheckBox()
        Me.lblSetQty = New System.Windows.Forms.Label()
        Me.chkPerWarn = New System.Windows.Forms.CheckBox()
        Me.txtPerWarn = New System.Windows.Forms.TextBox()
        Me.txtSetEODfQty = New System.Windows.Forms.TextBox()
        Me.txtSetEOMDfQty = New System.Windows.Forms.TextBox()
        Me.chkSetEODnPop = New System.Windows.Forms.CheckBox()
        Me.chkSetEODnSnd = New System.Windows.Forms.CheckBox()
        Me.cmdSetEOOK = New System.Windows.Forms.Button()
        Me.txtIPDevWarn = New System.Windows.Forms.TextBox()
        Me.chkIPWarn = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblSetDQty = New System.Windows.Forms.Label()
        Me.lblSetMaxDQty = New System.Windows.Forms.Label()
        Me.lblSetPop = New System.Windows.Forms.Label()
        Me.lblSetSound = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me._sstMisc_TabPage4 = New System.Windows.Forms.TabPage()
        Me.txtAgreement = New System.Windows.Forms.TextBox()
        Me.txtBCMsg = New System.Windows.Forms.TextBox()
        Me.lblMsgAgree = New System.Windows.Forms.Label()
        Me.lblMsgMsg = New System.Windows.Forms.Label()
        Me.lblFullChart = New System.Windows.Forms.Label()
        Me.cmdFullChart = New System.Windows.Forms.Button()
        Me.sstOrder = New System.Windows.Forms.TabControl()
        Me._sstOrder_TabPage0 = New System.Windows.Forms.TabPage()
        Me.fgOO = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.cmdOOCancel = New System.Windows.Forms.Button()
        Me.cmdRecover1 = New System.Windows.Forms.Button()
        Me._sstOrder_TabPage1 = New System.Windows.Forms.TabPage()
        Me.fgOP = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.cmdOPCancel = New System.Windows.Forms.Button()
        Me.cmdRecover2 = New System.Windows.Forms.Button()
        Me._sstOrder_TabPage2 = New System.Windows.Forms.TabPage()
        Me.fgONMA = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.cmdONMAShow = New System.Windows.Forms.Button()
        Me.cmdRecover3 = New System.Windows.Forms.Button()
        Me._sstOrder_TabPage3 = New System.Windows.Forms.TabPage()
        Me.fgPOEMSAmdOrd = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.sstDone = New System.Windows.Forms.TabControl()
        Me._sstDone_TabPage0 = New System.Windows.Forms.TabPage()
        Me.fgODone = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.lblDnCnt = New System.Windows.Forms.Label()
        Me.lblDnCount = New System.Windows.Forms.Label()
        Me.chkfgODnOnly = New System.Windows.Forms.CheckBox()
        Me.chkMyOdrOnly = New System.Windows.Forms.CheckBox()
        Me.cmdPrintDone = New System.Windows.Forms.Button()
        Me.sstEO = New System.Windows.Forms.TabControl()
        Me._sstEO_TabPage0 = New System.Windows.Forms.TabPage()
        Me.dtpEffDate = New System.Windows.Forms.DateTimePicker()
        Me.lblEffDate = New System.Windows.Forms.Label()
        Me.lblAcctName2 = New System.Windows.Forms.Label()
        Me.lblEO_block = New System.Windows.Forms.Label()
        Me.chkSave = New System.Windows.Forms.CheckBox()
        Me.vsEOQty = New System.Windows.Forms.VScrollBar()
        Me.vsudEOPrice = New System.Windows.Forms.VScrollBar()
        Me.lblEOAC = New System.Windows.Forms.Label()
        Me.lblEOQty = New System.Windows.Forms.Label()
        Me.lblEOPrice = New System.Windows.Forms.Label()
        Me.lblEOID = New System.Windows.Forms.Label()
        Me.fmOC = New System.Windows.Forms.GroupBox()
        Me.optEOClose = New System.Windows.Forms.RadioButton()
        Me.optEOOpen = New System.Windows.Forms.RadioButton()
        Me.cmdOESell = New System.Windows.Forms.Button()
        Me.cmdOEBuy = New System.Windows.Forms.Button()
        Me.txtEOQty = New System.Windows.Forms.TextBox()
        Me.txtEOPrice = New System.Windows.Forms.TextBox()
        Me.txtEOID = New System.Windows.Forms.TextBox()
        Me.cmdEOIDS = New System.Windows.Forms.Button()
        Me.cmdEOAcctS = New System.Windows.Forms.Button()
        Me.cboEOAcct = New System.Windows.Forms.ComboBox()
        Me.cmdEOQtyP = New System.Windows.Forms.Button()
        Me.cmdEOQtyM = New System.Windows.Forms.Button()
        Me.cboEOSetQty = New System.Windows.Forms.ComboBox()
        Me.fg5BA = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.fgYieldBA = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.lblYieldDesc = New System.Windows.Forms.Label()
        Me.cmdYieldInfo = New System.Windows.Forms.Button()
        Me.fgPrice = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.cmdQReq = New System.Windows.Forms.Button()
        Me.cmd5BADis = New System.Windows.Forms.Button()
        Me.cmd5BASearch = New System.Windows.Forms.Button()
        Me.txt5BAID = New System.Windows.Forms.TextBox()
        Me.lbl5BADesc = New System.Windows.Forms.Label()
        Me.lblID = New System.Windows.Forms.Label()
        Me.chkFilterAC = New System.Windows.Forms.CheckBox()
        Me.txtFilterAC = New System.Windows.Forms.TextBox()
        Me.timerRefresh = New System.Timers.Timer()
        Me.panel_notifyOutstand = New System.Windows.Forms.Panel()
        Me.panel_notifyPend = New System.Windows.Forms.Panel()
        Me.panel_notifyApproval = New System.Windows.Forms.Panel()
        Me.cmdOFunc = New System.Windows.Forms.Button()
        Me.toolTipMain = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdAdv = New System.Windows.Forms.Button()
        Me.lblLoad = New System.Windows.Forms.Label()
        Me.btn_WebService = New System.Windows.Forms.Button()
        Me.btn_Order = New System.Windows.Forms.Button()
        Me.btn_Price = New System.Windows.Forms.Button()
        Me.toolTipStatusWeb = New System.Windows.Forms.ToolTip(Me.components)
        Me.toolTipStatusPrice = New System.Windows.Forms.ToolTip(Me.components)
        Me.toolTipStatusOrder = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblSMS = New System.Windows.Forms.Label()
        Me.cmdPrintOut = New System.Windows.Forms.Button()
        Me.cmdAddCont = New System.Windows.Forms.Button()
        Me.cmdExcelRT = New System.Windows.Forms.Button()
        Me.chkCvPut = New System.Windows.Forms.CheckBox()
        Me.cmdCvPutHelp = New System.Windows.Forms.Button()
        Me.chkAdvisory = New System.Windows.Forms.CheckBox()
        Me.sstMisc.SuspendLayout()
        Me._sstMisc_TabPage0.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.fgMDPGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgMDPStock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._sstMisc_TabPage1.SuspendLayout()
        CType(Me.fgMDEqt1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgMDEqt3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgMDPL2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgMDAV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgMDEqt2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._sstMisc_TabPage2.SuspendLayout()
        CType(Me.fgSO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmSOOrder.SuspendLayout()
        Me.Frame8.SuspendLayout()
        Me._sstMisc_TabPage5.SuspendLayout()
        CType(Me.fgStk, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sst_Adv2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.fgMiniPositions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.fgInputLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._sstMisc_TabPage6.SuspendLayout()
        CType(Me.AxWebBrowser2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._sstMisc_TabPage7.SuspendLayout()
        CType(Me.AxWebBrowser3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._sstMisc_TabPage3.SuspendLayout()
        Me.fmSetACList.SuspendLayout()
        CType(Me.fgSetAC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmSetEOS.SuspendLayout()
        Me._sstMisc_TabPage4.SuspendLayout()
        Me.sstOrder.SuspendLayout()
        Me._sstOrder_TabPage0.SuspendLayout()
        CType(Me.fgOO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._sstOrder_TabPage1.SuspendLayout()
        CType(Me.fgOP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._sstOrder_TabPage2.SuspendLayout()
        CType(Me.fgONMA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._sstOrder_TabPage3.SuspendLayout()
        CType(Me.fgPOEMSAmdOrd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sstDone.SuspendLayout()
        Me._sstDone_TabPage0.SuspendLayout()
        CType(Me.fgODone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sstEO.SuspendLayout()
        Me._sstEO_TabPage0.SuspendLayout()
        Me.fmOC.SuspendLayout()
        CType(Me.fg5BA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgYieldBA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fgPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timerRefresh, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'sstMisc
        '
        Me.sstMisc.Controls.Add(Me._sstMisc_TabPage0)
        Me.sstMisc.Controls.Add(Me._sstMisc_TabPage1)
        Me.sstMisc.Controls.Add(Me._sstMisc_TabPage2)
        Me.sstMisc.Controls.Add(Me._sstMisc_TabPage5)
        Me.sstMisc.Controls.Add(Me._sstMisc_TabPage6)
        Me.sstMisc.Controls.Add(Me._sstMisc_TabPage7)
        Me.sstMisc.Controls.Add(Me._sstMisc_TabPage3)
        Me.sstMisc.Controls.Add(Me._sstMisc_TabPage4)
        Me.sstMisc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sstMisc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sstMisc.ItemSize = New System.Drawing.Size(42, 18)
        Me.sstMisc.Location = New System.Drawing.Point(2, 196)
        Me.sstMisc.Name = "sstMisc"
        Me.sstMisc.SelectedIndex = 0
        Me.sstMisc.Size = New System.Drawing.Size(650, 516)
        Me.sstMisc.TabIndex = 24
        '
        '_sstMisc_TabPage0
        '
        Me._sstMisc_TabPage0.Controls.Add(Me.lblDelayStock)
        Me._sstMisc_TabPage0.Controls.Add(Me.cmdDelayShow)
        Me._sstMisc_TabPage0.Controls.Add(Me.cmdPLChart)
        Me._sstMisc_TabPage0.Controls.Add(Me.cmdChart)
        Me._sstMisc_TabPage0.Controls.Add(Me.cboPrRiskSel)
        Me._sstMisc_TabPage0.Controls.Add(Me.fmDisplayMode)
        Me._sstMisc_TabPage0.Controls.Add(Me.lblMDMonth)
        Me._sstMisc_TabPage0.Controls.Add(Me.cboOptSel)
        Me._sstMisc_TabPage0.Controls.Add(Me.cmdMDShow)
        Me._sstMisc_TabPage0.Controls.Add(Me.cboMDSC)
        Me._sstMisc_TabPage0.Controls.Add(Me.lblMDYr)
        Me._sstMisc_TabPage0.Controls.Add(Me.lblMDStkNo)
        Me._sstMisc_TabPage0.Controls.Add(Me.GroupBox1)
        Me._sstMisc_TabPage0.Controls.Add(Me.cmdMDMonTab)
        Me._sstMisc_TabPage0.Controls.Add(Me.Button5)
        Me._sstMisc_TabPage0.Controls.Add(Me.fgMDPGrid)
        Me._sstMisc_TabPage0.Controls.Add(Me.cmdMDShowTab)
        Me._sstMisc_TabPage0.Controls.Add(Me.fgMDPStock)
        Me._sstMisc_TabPage0.Controls.Add(Me.cmdMDMDDivDate)
        Me._sstMisc_TabPage0.Controls.Add(Me.cmdMDMDUs3)
        Me._sstMisc_TabPage0.Controls.Add(Me.cmdMDMDStUs3)
        Me._sstMisc_TabPage0.Controls.Add(Me.cmdMDMDUs2)
        Me._sstMisc_TabPage0.Controls.Add(Me.cmdMDMDStUs2)
        Me._sstMisc_TabPage0.Controls.Add(Me.cmdMDMDUsr)
        Me._sstMisc_TabPage0.Controls.Add(Me.cmdMDMDDft)
        Me._sstMisc_TabPage0.Controls.Add(Me.cmdMDMDStUsr)
        Me._sstMisc_TabPage0.Controls.Add(Me.lblMDUD3)
        Me._sstMisc_TabPage0.Controls.Add(Me.lblMDUD2)
        Me._sstMisc_TabPage0.Controls.Add(Me.lblMDUD1)
        Me._sstMisc_TabPage0.Controls.Add(Me.lblMDDft)
        Me._sstMisc_TabPage0.Controls.Add(Me.lblMDStockName)
        Me._sstMisc_TabPage0.Controls.Add(Me.lblMDMDShow)
        Me._sstMisc_TabPage0.Controls.Add(Me.lblMDMD)
        Me._sstMisc_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._sstMisc_TabPage0.Name = "_sstMisc_TabPage0"
        Me._sstMisc_TabPage0.Size = New System.Drawing.Size(642, 510)
        Me._sstMisc_TabPage0.TabIndex = 0
        Me._sstMisc_TabPage0.Text = "Mkt Data"
        Me._sstMisc_TabPage0.Visible = False
        '
        'lblDelayStock
        '
        Me.lblDelayStock.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDelayStock.Location = New System.Drawing.Point(320, 133)
        Me.lblDelayStock.Name = "lblDelayStock"
        Me.lblDelayStock.Size = New System.Drawing.Size(128, 14)
        Me.lblDelayStock.TabIndex = 302
        Me.lblDelayStock.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmdDelayShow
        '
        Me.cmdDelayShow.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDelayShow.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdDelayShow.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelayShow.ForeColor = System.Drawing.Color.Red
        Me.cmdDelayShow.Location = New System.Drawing.Point(448, 132)
        Me.cmdDelayShow.Name = "cmdDelayShow"
        Me.cmdDelayShow.Size = New System.Drawing.Size(48, 16)
        Me.cmdDelayShow.TabIndex = 301
        Me.cmdDelayShow.Text = "Refresh"
        '
        'cmdPLChart
        '
        Me.cmdPLChart.Location = New System.Drawing.Point(168, 48)
        Me.cmdPLChart.Name = "cmdPLChart"
        Me.cmdPLChart.Size = New System.Drawing.Size(96, 21)
        Me.cmdPLChart.TabIndex = 300
        Me.cmdPLChart.Text = "P/L Chart"
        '
        'cmdChart
        '
        Me.cmdChart.BackColor = System.Drawing.Color.Peru
        Me.cmdChart.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdChart.Location = New System.Drawing.Point(536, 65)
        Me.cmdChart.Name = "cmdChart"
        Me.cmdChart.Size = New System.Drawing.Size(88, 24)
        Me.cmdChart.TabIndex = 299
        Me.cmdChart.Text = "Chart"
        Me.cmdChart.Visible = False
        '
        'cboPrRiskSel
        '
        Me.cboPrRiskSel.BackColor = System.Drawing.SystemColors.Window
        Me.cboPrRiskSel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboPrRiskSel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPrRiskSel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPrRiskSel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboPrRiskSel.ItemHeight = 14
        Me.cboPrRiskSel.Location = New System.Drawing.Point(16, 148)
        Me.cboPrRiskSel.Name = "cboPrRiskSel"
        Me.cboPrRiskSel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboPrRiskSel.Size = New System.Drawing.Size(80, 22)
        Me.cboPrRiskSel.TabIndex = 283
        '
        'fmDisplayMode
        '
        Me.fmDisplayMode.Location = New System.Drawing.Point(8, 132)
        Me.fmDisplayMode.Name = "fmDisplayMode"
        Me.fmDisplayMode.Size = New System.Drawing.Size(104, 48)
        Me.fmDisplayMode.TabIndex = 298
        Me.fmDisplayMode.TabStop = False
        Me.fmDisplayMode.Text = "Display Mode"
        '
        'lblMDMonth
        '
        Me.lblMDMonth.BackColor = System.Drawing.Color.Transparent
        Me.lblMDMonth.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMDMonth.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMDMonth.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblMDMonth.Location = New System.Drawing.Point(168, 108)
        Me.lblMDMonth.Name = "lblMDMonth"
        Me.lblMDMonth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMDMonth.Size = New System.Drawing.Size(45, 17)
        Me.lblMDMonth.TabIndex = 295
        Me.lblMDMonth.Text = "Months"
        Me.lblMDMonth.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboOptSel
        '
        Me.cboOptSel.BackColor = System.Drawing.SystemColors.Window
        Me.cboOptSel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboOptSel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOptSel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOptSel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOptSel.Location = New System.Drawing.Point(248, 108)
        Me.cboOptSel.Name = "cboOptSel"
        Me.cboOptSel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboOptSel.Size = New System.Drawing.Size(96, 22)
        Me.cboOptSel.TabIndex = 292
        '
        'cmdMDShow
        '
        Me.cmdMDShow.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.cmdMDShow.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMDShow.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdMDShow.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMDShow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMDShow.Location = New System.Drawing.Point(512, 140)
        Me.cmdMDShow.Name = "cmdMDShow"
        Me.cmdMDShow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMDShow.Size = New System.Drawing.Size(112, 40)
        Me.cmdMDShow.TabIndex = 293
        Me.cmdMDShow.Text = "Show"
        '
        'cboMDSC
        '
        Me.cboMDSC.BackColor = System.Drawing.SystemColors.Window
        Me.cboMDSC.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboMDSC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMDSC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMDSC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboMDSC.Location = New System.Drawing.Point(72, 108)
        Me.cboMDSC.Name = "cboMDSC"
        Me.cboMDSC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboMDSC.Size = New System.Drawing.Size(88, 22)
        Me.cboMDSC.TabIndex = 291
        '
        'lblMDYr
        '
        Me.lblMDYr.BackColor = System.Drawing.Color.Transparent
        Me.lblMDYr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMDYr.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMDYr.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblMDYr.Location = New System.Drawing.Point(192, 108)
        Me.lblMDYr.Name = "lblMDYr"
        Me.lblMDYr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMDYr.Size = New System.Drawing.Size(48, 17)
        Me.lblMDYr.TabIndex = 296
        Me.lblMDYr.Text = "Year"
        Me.lblMDYr.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMDStkNo
        '
        Me.lblMDStkNo.BackColor = System.Drawing.Color.Transparent
        Me.lblMDStkNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMDStkNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMDStkNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblMDStkNo.Location = New System.Drawing.Point(8, 108)
        Me.lblMDStkNo.Name = "lblMDStkNo"
        Me.lblMDStkNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMDStkNo.Size = New System.Drawing.Size(56, 17)
        Me.lblMDStkNo.TabIndex = 294
        Me.lblMDStkNo.Text = "Stock No."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtCenStrikeNo)
        Me.GroupBox1.Controls.Add(Me.lblstrike)
        Me.GroupBox1.Controls.Add(Me.cboCenPrice)
        Me.GroupBox1.Controls.Add(Me.lblCenter)
        Me.GroupBox1.Location = New System.Drawing.Point(360, 92)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(272, 40)
        Me.GroupBox1.TabIndex = 290
        Me.GroupBox1.TabStop = False
        '
        'txtCenStrikeNo
        '
        Me.txtCenStrikeNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCenStrikeNo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCenStrikeNo.Location = New System.Drawing.Point(224, 12)
        Me.txtCenStrikeNo.MaxLength = 2
        Me.txtCenStrikeNo.Name = "txtCenStrikeNo"
        Me.txtCenStrikeNo.Size = New System.Drawing.Size(40, 22)
        Me.txtCenStrikeNo.TabIndex = 293
        Me.txtCenStrikeNo.Text = "5"
        Me.txtCenStrikeNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblstrike
        '
        Me.lblstrike.Location = New System.Drawing.Point(136, 16)
        Me.lblstrike.Name = "lblstrike"
        Me.lblstrike.Size = New System.Drawing.Size(88, 16)
        Me.lblstrike.TabIndex = 292
        Me.lblstrike.Text = "Range of strikes"
        Me.lblstrike.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboCenPrice
        '
        Me.cboCenPrice.BackColor = System.Drawing.SystemColors.Window
        Me.cboCenPrice.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboCenPrice.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCenPrice.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboCenPrice.Location = New System.Drawing.Point(72, 10)
        Me.cboCenPrice.Name = "cboCenPrice"
        Me.cboCenPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboCenPrice.Size = New System.Drawing.Size(64, 24)
        Me.cboCenPrice.TabIndex = 291
        '
        'lblCenter
        '
        Me.lblCenter.Location = New System.Drawing.Point(8, 16)
        Me.lblCenter.Name = "lblCenter"
        Me.lblCenter.Size = New System.Drawing.Size(64, 16)
        Me.lblCenter.TabIndex = 290
        Me.lblCenter.Text = "Center"
        Me.lblCenter.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmdMDMonTab
        '
        Me.cmdMDMonTab.Location = New System.Drawing.Point(88, 48)
        Me.cmdMDMonTab.Name = "cmdMDMonTab"
        Me.cmdMDMonTab.Size = New System.Drawing.Size(80, 21)
        Me.cmdMDMonTab.TabIndex = 285
        Me.cmdMDMonTab.Text = "Month Code"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(184, 16)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(24, 24)
        Me.Button5.TabIndex = 284
        Me.Button5.Text = "V"
        Me.Button5.Visible = False
        '
        'fgMDPGrid
        '
        Me.fgMDPGrid.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.fgMDPGrid.AllowEditing = False
        Me.fgMDPGrid.AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.Free
        Me.fgMDPGrid.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.fgMDPGrid.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.fgMDPGrid.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.fgMDPGrid.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.fgMDPGrid.ColumnInfo = "16,0,0,0,0,85,Columns:0{Width:41;AllowSorting:False;AllowDragging:False;AllowResiz" & _
            "ing:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:CenterCente" & _
            "r;"";StyleFixed:""TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:51;AllowSorting:False;" & _
            "AllowDragging:False;AllowResizing:False;AllowEditing:False;Style:""DataType:Syst" & _
            "em.String;TextAlign:CenterCenter;"";StyleFixed:""TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{" & _
            "Width:40;AllowSorting:False;AllowDragging:False;AllowResizing:False;AllowEditing" & _
            ":False;Style:""DataType:System.String;TextAlign:CenterCenter;"";StyleFixed:""TextA" & _
            "lign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:41;AllowSorting:False;AllowDragging:False;Allow" & _
            "Resizing:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:Cent" & _
            "erCenter;"";StyleFixed:""TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:41;AllowSorting:" & _
            "False;AllowDragging:False;AllowResizing:False;AllowEditing:False;Style:""DataTyp" & _
            "e:System.String;TextAlign:CenterCenter;"";StyleFixed:""TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{" & _
            "Width:40;AllowSorting:False;AllowDragging:False;AllowResizing:False;AllowEditing" & _
            ":False;Style:""DataType:System.String;TextAlign:CenterCenter;"";StyleFixed:""TextA" & _
            "lign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "6{Width:41;AllowSorting:False;AllowDragging:False;Allow" & _
            "Resizing:False;AllowEditing:False;Style:""DataType:System.String;TextAlign:Cent" & _
            "erCenter;"";StyleFixed:""TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "7{Width:40;AllowSorting:F" & _
            "alse;AllowDragging:False;AllowResizing:False;AllowEditing:False;Style:""DataType" & _
            ":System.String;TextAlign:CenterCenter;"";StyleFixed:""TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "8{W" & _
            "idth:41;}" & Global.Microsoft.VisualBasic.ChrW(9) & "9{Width:41;}" & Global.Microsoft.VisualBasic.ChrW(9) & "10{Width:40;}" & Global.Microsoft.VisualBasic.ChrW(9) & "11{Width:51;}" & Global.Microsoft.VisualBasic.ChrW(9) & "12{Width:41;}" & Global.Microsoft.VisualBasic.ChrW(9) & "13{Visible:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "14{Visible:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "15{Vi" & _
            "sible:False;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.fgMDPGrid.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.fgMDPGrid.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.fgMDPGrid.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fgMDPGrid.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.fgMDPGrid.Location = New System.Drawing.Point(0, 188)
        Me.fgMDPGrid.Name = "fgMDPGrid"
        Me.fgMDPGrid.Rows.Count = 2
        Me.fgMDPGrid.Rows.DefaultSize = 17
        Me.fgMDPGrid.Rows.Fixed = 2
        Me.fgMDPGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.fgMDPGrid.ScrollOptions = C1.Win.C1FlexGrid.ScrollFlags.DelayedScroll
        Me.fgMDPGrid.ShowSort = False
        Me.fgMDPGrid.Size = New System.Drawing.Size(644, 304)
        Me.fgMDPGrid.StyleInfo = "Normal{Font:Arial, 8.25pt;BackColor:235, 255, 200;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{BackColor:Window;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixed{BackColor:Control;ForeColor:" & _
            "ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout:Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{Back" & _
            "Color:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Search{BackColor:H" & _
            "ighlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{" & _
            "BackColor:AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTotal{" & _
            "BackColor:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:ControlDarkDa" & _
            "rk;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlD" & _
            "arkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDa" & _
            "rk;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Bid{Font:Arial, 8.25pt;ForeColor:Red;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Ask{Font:Arial, 8.25pt;ForeColor:Blue;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Oth" & _
            "er{Font:Arial, 8.25pt;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Contract{BackColor:WhiteSmoke;}" & Global.Microsoft.VisualBasic.ChrW(9) & "CRowBid{BackColor:Khaki;ForeColor:Re" & _
            "d;}" & Global.Microsoft.VisualBasic.ChrW(9) & "CRowAsk{BackColor:Khaki;ForeColor:Blue;}" & Global.Microsoft.VisualBasic.ChrW(9) & "CRowOther{BackColor:Khaki;}" & Global.Microsoft.VisualBasic.ChrW(9) & "InMoneyRowBid{BackColor:P" & _
            "owderBlue;ForeColor:Red;}" & Global.Microsoft.VisualBasic.ChrW(9) & "InMoneyRowAsk{BackColor:PowderBlue;ForeColor:Blue;}" & Global.Microsoft.VisualBasic.ChrW(9) & "InMoneyRowOther{BackColor:PowderBlue;" & _
            "}" & Global.Microsoft.VisualBasic.ChrW(9) & "OutMoneyRowBid{BackColor:PaleGreen;ForeColor:Red;}" & Global.Microsoft.VisualBasic.ChrW(9) & "OutMoneyRowAsk{BackColor:PaleGreen;ForeColor:Blu" & _
            "e;}" & Global.Microsoft.VisualBasic.ChrW(9) & "OutMoneyRowOther{BackColor:PaleGreen;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.fgMDPGrid.TabIndex = 282
        '
        'cmdMDShowTab
        '
        Me.cmdMDShowTab.Location = New System.Drawing.Point(8, 48)
        Me.cmdMDShowTab.Name = "cmdMDShowTab"
        Me.cmdMDShowTab.Size = New System.Drawing.Size(80, 21)
        Me.cmdMDShowTab.TabIndex = 179
        Me.cmdMDShowTab.Text = "Margin Table"
        '
        'fgMDPStock
        '
        Me.fgMDPStock.AllowEditing = False
        Me.fgMDPStock.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.fgMDPStock.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.fgMDPStock.ColumnInfo = "6,0,0,0,0,85,Columns:0{Width:72;AllowSorting:False;AllowDragging:False;AllowResiz" & _
            "ing:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Width:72;AllowSorting:False;AllowDragging:Fals" & _
            "e;AllowResizing:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:72;AllowSorting:False;AllowD" & _
            "ragging:False;AllowResizing:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:80;AllowSorting:Fals" & _
            "e;AllowDragging:False;AllowResizing:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:72;Allow" & _
            "Sorting:False;AllowDragging:False;AllowResizing:False;AllowEditing:False;}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Visi" & _
            "ble:False;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.fgMDPStock.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        Me.fgMDPStock.ForeColor = System.Drawing.Color.Red
        Me.fgMDPStock.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.fgMDPStock.Location = New System.Drawing.Point(128, 148)
        Me.fgMDPStock.Name = "fgMDPStock"
        Me.fgMDPStock.Rows.Count = 2
        Me.fgMDPStock.Rows.DefaultSize = 17
        Me.fgMDPStock.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.fgMDPStock.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
        Me.fgMDPStock.Size = New System.Drawing.Size(372, 38)
        Me.fgMDPStock.StyleInfo = "Normal{Font:Arial, 8pt;BackColor:255, 255, 192;ForeColor:Red;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Alternate{Font:Ar" & _
            "ial, 8.25pt;ForeColor:Black;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Fixed{Font:Arial, 8pt, style=Bold;BackColor:Con" & _
            "trol;ForeColor:ControlText;Border:Flat,1,ControlDark,Both;BackgroundImageLayout" & _
            ":Hide;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Highlight{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Focus{}" & Global.Microsoft.VisualBasic.ChrW(9) & "Editor{}" & Global.Microsoft.VisualBasic.ChrW(9) & _
            "Search{BackColor:Highlight;ForeColor:HighlightText;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Frozen{BackColor:Beige;}" & Global.Microsoft.VisualBasic.ChrW(9) & "NewRow{}" & Global.Microsoft.VisualBasic.ChrW(9) & "EmptyArea{BackColor" & _
            ":AppWorkspace;Border:Flat,1,ControlDarkDark,Both;}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedColumnHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "SelectedRowHeader{}" & Global.Microsoft.VisualBasic.ChrW(9) & "GrandTotal{Back" & _
            "Color:Black;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal0{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal1{BackColor:ControlDarkDark" & _
            ";ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal2{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal3{BackColor:ControlDarkD" & _
            "ark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal4{BackColor:ControlDarkDark;ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9) & "Subtotal5{BackColor:ControlDarkDark" & _
            ";ForeColor:White;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.fgMDPStock.TabIndex = 178
        '
        'cmdMDMDDivDate
        '
        Me.cmdMDMDDivDate.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMDMDDivDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMDMDDivDate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMDMDDivDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMDMDDivDate.Location = New System.Drawing.Point(64, 48)
        Me.cmdMDMDDivDate.Name = "cmdMDMDDivDate"
        Me.cmdMDMDDivDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMDMDDivDate.Size = New System.Drawing.Size(104, 21)
        Me.cmdMDMDDivDate.TabIndex = 176
        Me.cmdMDMDDivDate.Text = "Dividend Date"
        Me.cmdMDMDDivDate.Visible = False
        '
        'cmdMDMDUs3
        '
        Me.cmdMDMDUs3.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMDMDUs3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMDMDUs3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMDMDUs3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMDMDUs3.Location = New System.Drawing.Point(544, 48)
        Me.cmdMDMDUs3.Name = "cmdMDMDUs3"
        Me.cmdMDMDUs3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMDMDUs3.Size = New System.Drawing.Size(90, 21)
        Me.cmdMDMDUs3.TabIndex = 30
        Me.cmdMDMDUs3.Text = "Show"
        '
        'cmdMDMDStUs3
        '
        Me.cmdMDMDStUs3.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMDMDStUs3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMDMDStUs3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMDMDStUs3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMDMDStUs3.Location = New System.Drawing.Point(544, 32)
        Me.cmdMDMDStUs3.Name = "cmdMDMDStUs3"
        Me.cmdMDMDStUs3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMDMDStUs3.Size = New System.Drawing.Size(90, 21)
        Me.cmdMDMDStUs3.TabIndex = 29
        Me.cmdMDMDStUs3.Text = "Set"
        '
        'cmdMDMDUs2
        '
        Me.cmdMDMDUs2.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMDMDUs2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMDMDUs2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
    End Sub

End Class
