''' <summary>
''' Holds the program-wide constants and a few shared settings: number formats, one-letter login and
''' office-mode codes, column indexes for two grid layouts, row colours and style names, folder and
''' file names, and size limits. Being module members, they are reachable anywhere in the project
''' without qualification, and the non-Const fields (the colours and programMode) can be reassigned
''' at run time by any caller.
''' </summary>
Module modConst
#Region "constants"
    Public Const APP_NAME As String = "OATS.NET"
    Public Const FULL_HEIGHT As Integer = 612
    Public Const FULL_WIDTH As Integer = 478
    ''' <summary>
    ''' These are fields rather than Const because a VB Const cannot hold a structure such as Color,
    ''' so nothing stops code from overwriting them.
    ''' </summary>
    Public constStatusOKColour As System.Drawing.Color = System.Drawing.Color.GreenYellow
    Public constStatusFailColour As System.Drawing.Color = System.Drawing.Color.Red
    ''' <summary>
    ''' 1234.5 formats as "1,234.50", and 1234.5678 rounds to "1,234.568". STRIKE_FORMAT drops the
    ''' group separator, so 12500 gives "12500.00". QTY_FORMAT shows no decimals, so 1234567 gives
    ''' "1,234,567".
    ''' </summary>
    Public Const PRC_FORMAT As String = "#,##0.00#"
    Public Const QTY_FORMAT As String = "#,##0"
    Public Const STRIKE_FORMAT As String = "###0.00#"

    ''' <summary>
    ''' Each login code is a distinct single letter.
    ''' </summary>
    Public Const LOGIN_PASS As String = "P"
    Public Const LOGIN_FAIL As String = "F"
    Public Const LOGIN_DOUBLE As String = "X"
    Public Const LOGIN_SUSPEND As String = "S"
    Public Const LOGIN_PW_EXP As String = "I"
    Public Const LOGIN_SMS_VERIFY As String = "E"
    Public Const LOGIN_2FA_ACCT_NOT_EXIST As String = "D"

    ''' <summary>
    ''' "I" and "S" here match LOGIN_PW_EXP and LOGIN_SUSPEND, so a mode value must never be
    ''' compared against the login codes.
    ''' </summary>
    Public Const MODE_HOME_OFFICE As String = "H"
    Public Const MODE_BRANCH_OFFICE As String = "B"
    Public Const MODE_BRANCH_SHATIN As String = "S"
    Public Const MODE_BRANCH_CENTRAL As String = "C"
    Public Const MODE_INTERNET As String = "I"
    ''' <summary>
    ''' The mode defaults to internet until something reassigns it.
    ''' </summary>
    Public programMode As String = MODE_INTERNET

    'nth col for recordset as the master code (data consists col of contract, expiry, price, bqty, aqty, accode, an & ae)
    'Purpose : define the col with sender for OATS completion connection & the col with money related and thus make it underline
    Public Const TRD_COL_CONTRACT As Integer = 0
    Public Const TRD_COL_PRICE As Integer = 1
    Public Const TRD_COL_BQTY As Integer = 2
    Public Const TRD_COL_AQTY As Integer = 3
    Public Const TRD_COL_SIDE As Integer = 4
    Public Const TRD_COL_ACCODE As Integer = 5
    Public Const TRD_COL_STATUS As Integer = 6
    Public Const TRD_COL_INPUTER As Integer = 8
    Public Const TRD_COL_TIME As Integer = 9
    Public Const TRD_COL_ORDER_NO As Integer = 10
    ''' <summary>
    ''' AE takes index 7, the gap between STATUS (6) and INPUTER (8), so indexes 0 to 10 are each
    ''' used once.
    ''' </summary>
    Public Const TRD_COL_AE As Integer = 7

    ''' <summary>
    ''' This layout inserts EXPRICE at 1, so the same field has a different index than in the TRD
    ''' layout (for example, price is 2 here but 1 there).
    ''' </summary>
    Public Const COM_COL_CONTRACT As Integer = 0
    Public Const COM_COL_EXPRICE As Integer = 1
    Public Const COM_COL_PRICE As Integer = 2
    Public Const COM_COL_BQTY As Integer = 3
    Public Const COM_COL_AQTY As Integer = 4
    Public Const COM_COL_SIDE As Integer = 5
    Public Const COM_COL_ACCODE As Integer = 6
    Public Const COM_COL_NAME As Integer = 7
    Public Const COM_COL_STATUS As Integer = 8
    Public Const COM_COL_INPUTER As Integer = 10
    Public Const COM_COL_WITHDRAW As Integer = 11
    Public Const COM_COL_ORDTIME As Integer = 12
    Public Const COM_COL_EXTIME As Integer = 13
    Public Const COM_COL_ORDNO As Integer = 14
    Public Const COM_COL_REFNO As Integer = 15

    ''' <summary>
    ''' AE fills the gap at 9, and MSG at 16 closes the run, so indexes 0 to 16 are each used once.
    ''' </summary>
    Public Const COM_COL_AE As Integer = 9  'nth col for recordset as the master code
    Public Const COM_COL_MSG As Integer = 16  'nth col


    ''' <summary>
    ''' Each partial colour lowers the non-red components of its base colour (for example, 192 drops
    ''' to 128), giving a stronger shade of the same hue.
    ''' </summary>
    Public COLOR_BID As System.Drawing.Color = System.Drawing.Color.FromArgb(255, 192, 192)
    Public COLOR_BID_PARTIAL As System.Drawing.Color = System.Drawing.Color.FromArgb(255, 128, 128)
    Public COLOR_ASK As System.Drawing.Color = System.Drawing.Color.FromArgb(255, 255, 192)
    Public COLOR_ASK_PARTIAL As System.Drawing.Color = System.Drawing.Color.FromArgb(255, 255, 128)
    Public COLOR_ROW As System.Drawing.Color = System.Drawing.Color.FromArgb(230, 250, 200)

    ''' <summary>
    ''' Every bid, ask, reduced and rejected style has a matching "Sub" name; only OTHER and CONT
    ''' have none.
    ''' </summary>
    Public Const C1FGSTYLE_BID As String = "Bid"
    Public Const C1FGSTYLE_BID_SUB As String = "BidSub"
    Public Const C1FGSTYLE_ASK As String = "Ask"
    Public Const C1FGSTYLE_ASK_SUB As String = "AskSub"
    Public Const C1FGSTYLE_BID_PARTIAL As String = "BidPartial"
    Public Const C1FGSTYLE_BID_PARTIAL_SUB As String = "BidPartialSub"
    Public Const C1FGSTYLE_ASK_PARTIAL As String = "AskPartial"
    Public Const C1FGSTYLE_ASK_PARTIAL_SUB As String = "AskPartialSub"
    Public Const C1FGSTYLE_REDUCED As String = "Reduced"
    Public Const C1FGSTYLE_REJECTED As String = "Rejected"
    Public Const C1FGSTYLE_REDUCED_SUB As String = "ReducedSub"
    Public Const C1FGSTYLE_REJECTED_SUB As String = "RejectedSub"
    Public Const C1FGSTYLE_OTHER As String = "Other"
    Public Const C1FGSTYLE_CONT As String = "Contract"

    ''' <summary>
    ''' Folder names start with a backslash so they can be appended to a directory path that has no
    ''' trailing separator, while file names carry none.
    ''' </summary>
    Public Const PATH_REPORT As String = "\REPORT"
    Public Const PATH_CONFIG As String = "\CONFIG"
    Public Const PATH_CUSTOMPRICE As String = "\CUSTOMPRICE"
    Public Const FILE_PRICE As String = "CONTPRICE.TXT"
    Public Const FILE_ACCOUNT As String = "ACCOUNT.TXT"
    Public Const FILE_SETTING As String = "SETTING.TXT"
    Public Const FILE_GLOBAL As String = "globeSetting.txt"
    Public Const FILE_SO As String = "so.txt"
    Public Const FILE_LAYOUT As String = "layoutSetting.txt"

    Public Const ALMax As Integer = 200

    ''' <summary>
    ''' The delimiter is three characters long, so it must be split on as a whole string; splitting
    ''' on any one of its characters would also break fields that contain "~" or ":".
    ''' </summary>
    Public Const DELIMITER As String = "~:~"
    Public Const EXCEL_CONT_LIMIT As Integer = 10
    Public Const EXCEL_CHART_POINTS As Integer = 40
    Public Const NUMBOX_MAX_LENGTH As Integer = 8
    Public Const PL_CONT_LIMIT As Integer = 15
    Public Const EXCEL_VERSION As Integer = 11
    Public Const EXCEL_SPREAD As Double = 0.25
    Public Const CONT_LIMIT_HEDGE As Integer = 150
    Public Const CONT_LIMIT_COMMON As Integer = 30

    Public Const LANG_ENG As Integer = 0
    ''' <summary>
    ''' Open/close of an order as clsStoredOrder.OOC and the server hold it.
    ''' </summary>
    Public Const pubCONST_OC_Open As Integer = 1
    Public Const pubCONST_OC_Close As Integer = 2
    ''' <summary>
    ''' End of transmission: a character that never occurs in the data.
    ''' </summary>
    Public Const vbEOT As String = ChrW(4)
#End Region

End Module
