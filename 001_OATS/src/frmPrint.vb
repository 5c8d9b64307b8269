''' <summary>
''' Shows a dialog that either prints a C1FlexGrid or saves it to a file. The caller gets the one
''' shared instance from getInstance and must call initForm before the user confirms, because
''' cmdConfirm_Click reads fg and docTitle. Printing temporarily autosizes the columns and then
''' restores their widths. Saving writes the grid as comma-separated Unicode text, with the dialog's
''' default path inside a REPORT folder next to the executable. Closing the form clears the shared
''' instance, so the next getInstance call builds a new form. The Load handler reads Owner, so the
''' form must be shown with an owner set, or a NullReferenceException follows.
''' </summary>
Public Class frmPrint
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the one live instance, and is set back to Nothing in frmPrint_Closed.
    ''' </summary>
    Private Shared _form As frmPrint
    Public fg As C1.Win.C1FlexGrid.C1FlexGrid
    Public docTitle As String
    Public Shared PRINT As Integer = 1
    Public Shared FILE As Integer = 2


#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region


    ''' <summary>
    ''' Builds a form only when none is cached, so repeated calls before a close return the same
    ''' form.
    ''' </summary>
    Shared Function getInstance() As frmPrint
        If IsNothing(_form) Then
            _form = New frmPrint
        End If
        getInstance = _form

    End Function

    ''' <summary>
    ''' Only the reference to the caller's grid is stored, so printing and saving act on the live
    ''' grid the user sees.
    ''' </summary>
    Sub initForm(ByRef e As C1.Win.C1FlexGrid.C1FlexGrid, ByVal title As String)
        fg = e
        docTitle = title
    End Sub

    Private Sub cmdConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConfirm.Click
        Try
            Dim strHeader As String
            Dim strFooter As String

            ' Blocks a second click while a print or save is running.
            cmdConfirm.Enabled = False
            If optPrint.Checked = True Then
                Try
                    strHeader = "OATS.NET - " & LoginAcct & " - " & curAcct & " : " & Now.ToLongDateString & " " & Now.ToLongTimeString
                    strFooter = "[" & docTitle & "]"
                    ' Hides the temporary autosizing; the Finally block turns drawing back on.
                    fg.Redraw = False
                    'store original col width
                    Dim cw(fg.Cols.Count - 1) As Integer
                    Dim i As Integer
                    Dim e1 As Exception
                    For i = 0 To fg.Cols.Count - 1
                        Try
                            cw(i) = fg.Cols(i).Width

                        Catch e1

                        End Try
                    Next

                    Try
                        ' Autosizing lets printed cells show their full text; margins and
                        ' landscape are set again on every print.
                        fg.AutoSizeCols()
                        fg.PrintParameters.PrintDocument.DefaultPageSettings.Margins.Left = 0
                        fg.PrintParameters.PrintDocument.DefaultPageSettings.Margins.Right = 50
                        fg.PrintParameters.PrintDocument.DefaultPageSettings.Landscape = True
                        ' strHeader is passed both as the first argument and as the page header
                        ' text.
                        fg.PrintGrid(strHeader, 9, strHeader, strFooter)
                    Finally

                        'retrive original col width
                        Dim e2 As Exception

                        ' Runs in Finally, so the user's widths come back even if PrintGrid
                        ' throws.
                        For i = 0 To fg.Cols.Count - 1
                            Try
                                fg.Cols(i).Width = cw(i)
                            Catch e2

                            End Try
                        Next
                        fg.Redraw = True
                    End Try
                Catch ex As Exception
                    writeErrorLog("frmPrint", "cmdConfirm_Click", ex, "print", "", False)
                End Try
                ' The dialog closes whether or not printing succeeded; failures only reach the
                ' error log.
                Me.Close()
            ElseIf optSave.Checked = True Then
                Try
                    ' Makes sure the default path offered in the dialog exists.
                    If Not System.IO.Directory.Exists(Application.StartupPath & "\REPORT") Then
                        System.IO.Directory.CreateDirectory(Application.StartupPath & "\REPORT")
                    End If
                    Me.SaveFileDialog1.Filter = "CSV files (*.csv)|*.csv|Text files (*.txt)|*.txt"
                    ' For example, account abc and title Orders give abc_Orders_<long date>.CSV
                    ' inside REPORT.
                    Me.SaveFileDialog1.FileName = Application.StartupPath & "\REPORT\" & LoginAcct & "_" & docTitle & "_" & Now.ToLongDateString & ".CSV"
                    Me.SaveFileDialog1.AddExtension = True
                    If Me.SaveFileDialog1.ShowDialog = DialogResult.OK Then
                        If Me.SaveFileDialog1.FileName <> "" Then
                            Dim fileName As String = Me.SaveFileDialog1.FileName
                            ' Writes only visible rows and columns plus the fixed header cells,
                            ' comma separated and Unicode-encoded, even when the .txt filter is
                            ' chosen.
                            fg.SaveGrid(fileName, C1.Win.C1FlexGrid.FileFormatEnum.TextComma, C1.Win.C1FlexGrid.FileFlags.IncludeFixedCells Or C1.Win.C1FlexGrid.FileFlags.VisibleOnly, New System.Text.UnicodeEncoding)
                            MsgBox(LangStr(287) & vbCrLf & fileName)
                        End If
                    End If
                Catch ex As Exception
                    writeErrorLog("frmPrint", "cmdConfirm_Click", ex, "save", "", False)
                End Try
                Me.Close()
            End If
            cmdConfirm.Enabled = True
        Catch ex As Exception
            writeErrorLog("frmPrint", "cmdConfirm_Click", ex, "", "", False)
        End Try
    End Sub


    ''' <summary>
    ''' Clearing _form before Dispose keeps getInstance from ever handing back a disposed form.
    ''' </summary>
    Private Sub frmPrint_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        _form = Nothing
        Me.Dispose()
    End Sub

    Private Sub frmPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.initComponentsLanguage()

        Dim ww As Integer
        Dim wh As Integer
        ' ww is one side border (half the width surplus), and wh is the title bar height. For
        ' example, Width 300 and ClientSize.Width 292 give ww 4; Height 200 and ClientSize.Height
        ' 170 then give wh 22.
        ww = (Me.Width - Me.ClientSize.Width) / 2
        wh = Me.Height - Me.ClientSize.Height - 2 * ww

        Dim fw As Integer
        Dim fh As Integer
        ' Same measurements for the owner window, which must not be Nothing here.
        fw = (Me.Owner.Width - Me.Owner.ClientSize.Width) / 2
        fh = Me.Owner.Height - Me.Owner.ClientSize.Height - 2 * fw

        ' Places the dialog 250 pixels right of and 300 pixels below the owner's corner, shifted
        ' by the border sizes.
        Me.Left = 250 + Me.Owner.Left + fw + ww
        Me.Top = 300 + Me.Owner.Top + fh + ww

    End Sub

    ''' <summary>
    ''' LangStr(287) doubles as the save confirmation text in cmdConfirm_Click.
    ''' </summary>
    Private Sub initComponentsLanguage()
        Me.Text = LangStr(287)
        Me.optPrint.Text = LangStr(288)
        Me.optSave.Text = LangStr(289)
        Me.cmdConfirm.Text = LangStr(290)
    End Sub
End Class
