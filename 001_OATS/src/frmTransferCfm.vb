' Shows a confirmation dialog for a stock or money transfer and submits it on confirm. A caller
' gets the single shared instance from getInstance, fills it with initForm, then shows it with an
' owner form. Load runs after initForm, so captions and the confirm/display mode come from the
' values initForm stored. Confirming sends the transfer through rmOATS.InputStockTransferWithDate,
' reports ACTION_OK and the type through whenThisFormClose, and closes. Closing clears the shared
' instance, so the next getInstance builds a new form.
Option Strict Off
Option Explicit On
Imports stdole
Public Class frmTransferCfm
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds the one live dialog; the Closed handler resets it to Nothing.
    ''' </summary>
    Protected Shared _form As frmTransferCfm
    ''' <summary>
    ''' Passed as orderAction to whenThisFormClose; only cmdConfirm_Click invokes the delegate.
    ''' </summary>
    Public Shared ACTION_OK As Integer = 1
    Public Shared ACTION_CANCEL As Integer = 0
    '***************************************************'
    'Declare New Event type for handling close Event
    'Event typeName(parameter: orderAction, form type)
    Public Delegate Sub onFormConfirmationClose(ByVal orderAction As Integer, ByVal formType As Integer)
    'Declare New whenThisFormClose for interact with calling class
    Public whenThisFormClose As onFormConfirmationClose
    '***************************************************'


    '0=QUERY MONEY TRANSFER
    '1=INPUT MONEY TRANSFER
    Dim accode As String
    ''' <summary>
    ''' Values 0 and 1 swap the account captions, 2 uses address captions; any other value leaves
    ''' the captions as designed.
    ''' </summary>
    Dim type As Integer = 1
    Dim advFrom As String
    Dim advTo As String
    Dim stock As String
    Dim qty As Integer
    ''' <summary>
    ''' A nonzero value switches the dialog to display-only mode, hiding the confirm button.
    ''' </summary>
    Public refNo As Integer = 0
    Dim execDate As Date
    '----------------------------------------------###########################################
    'add delegate to hanlde close Event
    Public Overloads Shared Function getInstance() As frmTransferCfm
        If IsNothing(_form) Then
            _form = New frmTransferCfm
        End If
        Return _form
    End Function
    '###################################################################

    Public Overloads Sub initForm(ByVal itype As Integer, ByVal iaccode As String, ByVal iname As String, ByVal iadvFrom As String, ByVal iadvTo As String, ByVal istock As String, ByVal iqty As String, ByVal ref As Integer, ByVal iExecuteDate As Date)
        ' Must run before the form is shown, because Load reads type and refNo to set captions and
        ' mode.
        accode = iaccode
        Me.type = itype
        ' An empty account shows as "-" and is also sent as "-" when the transfer is submitted.
        advFrom = IIf(iadvFrom = "", "-", iadvFrom)
        advTo = IIf(iadvTo = "", "-", iadvTo)
        stock = istock
        ' CInt raises an error if iqty is not numeric, so the labels below stay unset.
        qty = CInt(iqty)
        refNo = ref
        execDate = iExecuteDate
        lblName.Text = iname
        lblFrom.Text = advFrom
        lblTo.Text = advTo
        lblStock.Text = stock
        ' For example 12500 displays as "12,500".
        lblQty.Text = Format(qty, "#,##0")
        lblExecDate.Text = iExecuteDate.ToString("yyyy-MM-dd")
    End Sub

    Private Sub frmTransferCfm_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Cleared before Dispose so getInstance never returns a disposed form.
        _form = Nothing
        Me.Dispose()
    End Sub

    Private Sub frmTransferCfm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        initComponentsLanguage()
        Dim formGap, screenHeight, centerX, centerY As Integer
        ' Border width per side: a Width of 400 with a client width of 384 gives 8.
        formGap = (Me.Width - Me.ClientSize.Width) / 2
        screenHeight = Me.Height - Me.ClientSize.Height - 2 * formGap
        ' Reads the owner form, so the dialog must be shown with an owner set.
        centerX = (Me.Owner.Width - Me.Owner.ClientSize.Width) / 2
        centerY = Me.Owner.Height - Me.Owner.ClientSize.Height - 2 * centerX
        ' Places the dialog just inside the owner's client area, offset 8 and 10 pixels past its
        ' border and title bar.
        Me.Left = 8 + Me.Owner.Left + centerX + formGap
        Me.Top = 10 + Me.Owner.Top + centerY + formGap
    End Sub

    Private Sub initComponentsLanguage()
        If type = 0 Then
            Me.Text = LangStr(320) + LangStr(350)
            lblCName.Text = LangStr(267)   'Name
            lblCFrom.Text = LangStr(327) & "(" & LangStr(325) & ")" 'Debit A/C
            lblCTo.Text = LangStr(328) & "(" & LangStr(326) & ")"  'Credit A/C
            lblCStock.Text = LangStr(329) ' "Stock"
            lblCQty.Text = LangStr(330) 'Quantity
        ElseIf type = 1 Then
            Me.Text = LangStr(320) + LangStr(350)
            lblCName.Text = LangStr(267)   'Name
            lblCFrom.Text = LangStr(328) & "(" & LangStr(325) & ")" 'Debit A/C
            lblCTo.Text = LangStr(327) & "(" & LangStr(326) & ")"  'Credit A/C
            lblCStock.Text = LangStr(329) ' "Stock"
            lblCQty.Text = LangStr(330) 'Quantity
        ElseIf type = 2 Then
            Me.Text = LangStr(321) & LangStr(350)
            lblCName.Text = LangStr(267)   'Name
            lblCFrom.Text = LangStr(335)   'Debit Address:
            lblCTo.Text = LangStr(334)   'Credit Address:
            lblCStock.Text = LangStr(329) ' "Stock"
            lblCQty.Text = LangStr(330) 'Quantity
        End If

        'Button
        cmdConfirm.Text = LangStr(270)    'CONFIRM
        cmdCancel.Text = LangStr(271)  'CANCEL

        'Input money transfer refNo check
        If refNo <> 0 Then
            Me.Text = LangStr(347)
            Me.BackColor = System.Drawing.Color.White
            lblDRef.Text = LangStr(348) & " " & refNo
            cmdConfirm.Visible = False
            lblDRef.Visible = True
        Else
            cmdConfirm.Visible = True
            lblDRef.Visible = False
        End If

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdConfirm_Click(ByVal sender As Object, ByVal eventArgs As System.EventArgs) Handles cmdConfirm.Click
        Dim transferType As String = IIf(type = 2, 2, 1)
        ' The service takes the execution date as compact yyyyMMdd, unlike the dashed display
        ' format.
        Dim exDateStr As String = execDate.ToString("yyyyMMdd")
        refNo = rmOATS.InputStockTransferWithDate(accode, type, advFrom, advTo, stock, qty, "OP", LoginAcct, "-", exDateStr)
        ' Both buttons are disabled so nothing can be clicked again while the callback runs.
        cmdConfirm.Enabled = False
        cmdCancel.Enabled = False
        Try
            If Not IsNothing(whenThisFormClose) Then
                whenThisFormClose(ACTION_OK, type)
            End If
        Catch ex As Exception
            writeErrorLog("frmTransferCfm", "cmdConfirm_Click", ex, "", "", False)
        Finally
            Me.Close()
        End Try

    End Sub
End Class
