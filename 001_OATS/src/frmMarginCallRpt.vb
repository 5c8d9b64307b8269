' Builds a margin call report for the logged-in account and lets the user filter, sort and export
' it. UpdateDataSource asks the remote service for one delimited string, parses it into ListView
' rows and caches them in masterItemList. UpdateLvMarginCall then shows the subset of those rows
' that Filter accepts. Load and the update button run both steps in that order. Each filter
' checkbox, threshold text box and account box change runs only the second step against the cached
' rows. getInstance hands out one shared form, which is cleared when the form closes.
Partial Public Class frmMarginCallRpt

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region " Member Variables "

    ''' <summary>
    ''' The single shared form. It is set back to Nothing on Closed, so the next getInstance call
    ''' builds a new form instead of returning the disposed one.
    ''' </summary>
    Protected Shared _form As frmMarginCallRpt

#End Region

#Region " Public Methods "

    Public Shared Function getInstance() As frmMarginCallRpt
        If IsNothing(_form) Then
            _form = New frmMarginCallRpt()
        End If
        Return _form
    End Function

#End Region

#Region " Member Variables "

    ''' <summary>
    ''' Every row parsed by the last fetch. Filter reads this list but never changes it, so the
    ''' displayed list can be rebuilt without calling the service again.
    ''' </summary>
    Private masterItemList As ArrayList
    ''' <summary>
    ''' -1 matches no column, so the first click on any column counts as picking a new column.
    ''' </summary>
    Private sortColumn As Integer = -1
    Private ord As SortOrder = SortOrder.None

#End Region

    Private Sub frmMarginCallRpt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            masterItemList = New ArrayList()
            updateTimeLbl.Text = String.Empty

            AddHandler lvMarginCall.ColumnClick, AddressOf lvMarginCall_ColumnClick

            'load acctCBox
            Dim acctListKeys(modGlobal.acctList.Keys.Count()) As String

            modGlobal.acctList.Keys.CopyTo(acctListKeys, 0)
            Array.Sort(acctListKeys)

            Dim acct As String
            For Each acct In acctListKeys
                ' The array is declared with the key count as its upper bound, so it has one more
                ' slot than there are keys. The leftover Nothing element is skipped here.
                If (Not (acct Is Nothing)) Then
                    acctCBox.Items.Add(acct)
                End If
            Next

            ' Typing in the account box also refilters, not only picking an item from its list.
            AddHandler acctCBox.TextChanged, AddressOf AcctCBox_TextChanged

        Catch ex As Exception
            ' A failure is only logged, and the report is still fetched and shown below.
            writeErrorLog("frmMarginCallRpt", "Ctor", ex, "", "", False)
        End Try

        'refresh list
        UpdateDataSource()
        UpdateLvMarginCall()

    End Sub

    Private Sub UpdateDataSource()
        Try
            Dim tickerstr As String
            ' Records are separated by "~%~" and fields by "~:~". Each record needs at least 12
            ' fields because index 11 is read. Field 9 holds a timestamp that is parsed but not
            ' shown as a column.
            tickerstr = modGlobal.rmOATS.GetMarginCallReport(modGlobal.LoginAcct)

            Dim tickers As String() = Split(tickerstr, "~%~")
            Dim tickerFields As String()

            Dim maxDate As DateTime = DateTime.MinValue
            Dim CultureVr As System.Globalization.CultureInfo = System.Globalization.CultureInfo.InvariantCulture
            Dim mydate As DateTime

            ' Any bad record (too few fields, a non-numeric value or an unparsable date) ends the
            ' loop in the Catch. The rows added before it stay in the list, and the time label is
            ' not updated.
            masterItemList.Clear()
            Dim t As String
            For Each t In tickers
                tickerFields = Split(t, "~:~")
                Dim item As ListViewItem = New ListViewItem(tickerFields(0)) 'ACNO
                item.SubItems.Add(tickerFields(10))
                item.SubItems.Add(tickerFields(1))
                item.SubItems.Add(tickerFields(2))
                item.SubItems.Add(tickerFields(4))
                item.SubItems.Add(tickerFields(11))
                item.SubItems.Add(tickerFields(5))
                item.SubItems.Add(tickerFields(6))
                item.SubItems.Add(tickerFields(7))

                ' Column 9 is field 2 divided by field 6, rounded to 3 decimals. For example, 150
                ' and 120 give "1.250". A zero divisor gives 0.000 instead of raising an error.
                If CDec(tickerFields(6)) = 0 Then
                    item.SubItems.Add(FormatNumber(0D, 3))
                Else
                    item.SubItems.Add(FormatNumber(CDec(tickerFields(2)) / CDec(tickerFields(6)), 3))

                End If


                item.SubItems.Add(tickerFields(8))

                masterItemList.Add(item)

                ' Dates are parsed with the invariant culture. The latest one across all records
                ' becomes the displayed update time.
                mydate = DateTime.Parse(tickerFields(9), CultureVr)
                If (mydate.CompareTo(maxDate) > 0) Then
                    maxDate = mydate
                End If

            Next

            updateTimeLbl.Text = maxDate.ToString

        Catch ex As Exception
            writeErrorLog("frmMarginCallRpt", "UpdateDataSource", ex, "", "", False)
        End Try
    End Sub

    Private Sub UpdateLvMarginCall()
        Try
            Dim lvList As ArrayList = Filter(masterItemList)

            lvMarginCall.SuspendLayout()
            ' Layout and painting are paused so that clearing and adding many rows repaints only
            ' once.
            lvMarginCall.BeginUpdate()

            If (lvMarginCall.Items.Count > 0) Then
                lvMarginCall.Items.Clear()
            End If

            Dim itemArray() As ListViewItem
            ' The cached row objects themselves are put back into the list, so sorting or
            ' exporting sees the same objects that masterItemList holds.
            itemArray = lvList.ToArray(GetType(ListViewItem))
            lvMarginCall.Items.AddRange(itemArray)

            lvMarginCall.Refresh()
            lvMarginCall.EndUpdate()
            lvMarginCall.ResumeLayout()
        Catch ex As Exception
            writeErrorLog("frmMarginCallRpt", "UpdateLvMarginCall", ex, "", "", False)
        End Try

    End Sub

    Private Sub lvMarginCall_ColumnClick(ByVal sender As Object, ByVal e As ColumnClickEventArgs)
        Me.SuspendLayout()
        lvMarginCall.BeginUpdate()


        ' Clicking a new column starts it descending if it is column 4 or 5 and ascending
        ' otherwise. Clicking the same column again flips the order.
        If e.Column <> sortColumn Then
            sortColumn = e.Column
            If sortColumn = 4 OrElse sortColumn = 5 Then
                ord = SortOrder.Descending
            Else
                ord = SortOrder.Ascending
            End If

        Else

            If ord = SortOrder.Ascending Then
                ord = SortOrder.Descending
            Else
                ord = SortOrder.Ascending
            End If

        End If
        ' Assigning a new comparer makes the ListView sort its rows again with that column and
        ' order.
        lvMarginCall.ListViewItemSorter = New ListViewItemComparer( _
            e.Column, ord)

        lvMarginCall.EndUpdate()
        Me.ResumeLayout()
    End Sub

    ''' <summary>
    ''' A row is kept only if it passes every checked filter. Account compares column 0 with the
    ''' upper-cased box text. The three number filters keep rows whose value in column 9, 4 or 8 is
    ''' below the typed threshold. For example, with "1.2" entered and the ratio filter checked, a
    ''' row with 1.250 is dropped.
    ''' </summary>
    Private Function Filter(ByVal orgList As ArrayList) As ArrayList

        Dim returnList As New ArrayList()

        Dim acct As Boolean = acctCB.Checked
        Dim emR As Boolean = emCb.Checked
        Dim Eq As Boolean = eqCb.Checked
        Dim AvaB As Boolean = avaBalCb.Checked

        Dim acctTB As String = acctCBox.Text.ToUpper()
        Dim emT As String = emTb.Text
        Dim emVal As Decimal
        Dim eqT As String = equityTb.Text
        Dim eqVal As Decimal

        Dim AvaT As String = avaBalTb.Text
        Dim AVaVal As Decimal


        ' Text that is not a plain signed decimal, including empty text, becomes Decimal.MaxValue.
        ' Almost every row is then below it, so that filter in effect keeps everything.
        If System.Text.RegularExpressions.Regex.IsMatch(emT, "^-?(\d+|\d*\.\d+)$") Then
            emVal = CDec(emT)
        Else
            emVal = Decimal.MaxValue
        End If

        If System.Text.RegularExpressions.Regex.IsMatch(eqT, "^-?(\d+|\d*\.\d+)$") Then
            eqVal = CDec(eqT)
        Else
            eqVal = Decimal.MaxValue
        End If

        If System.Text.RegularExpressions.Regex.IsMatch(AvaT, "^-?(\d+|\d*\.\d+)$") Then
            AVaVal = CDec(AvaT)
        Else
            AVaVal = Decimal.MaxValue
        End If

        Dim item As ListViewItem
        For Each item In orgList
            'if not match (acct && item != acct) continue
            If ((acct) AndAlso (Not (item.SubItems(0).Text = acctTB))) Then
                Continue For
            End If

            ' If a cell cannot be read by CDec, the exception ends Filter and is logged by
            ' UpdateLvMarginCall. The displayed rows are then left as they were.
            If ((emR) AndAlso (CDec(item.SubItems(9).Text) >= emVal)) Then
                Continue For
            End If

            If ((Eq) AndAlso (CDec(item.SubItems(4).Text) >= eqVal)) Then
                Continue For
            End If

            If ((AvaB) AndAlso (CDec(item.SubItems(8).Text) >= AVaVal)) Then
                Continue For
            End If

            returnList.Add(item)

        Next

        Return returnList
    End Function

    Private Sub frmMarginCallRpt_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        _form = Nothing
        Me.Dispose()

    End Sub

    Private Sub UpdateBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updateBtn.Click
        ' The label stays "Updating" if the fetch fails, because UpdateDataSource only sets the
        ' time after every record has parsed.
        updateTimeLbl.Text = "Updating"
        UpdateDataSource()
        UpdateLvMarginCall()
    End Sub

    Private Sub acctCBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles acctCBox.SelectedIndexChanged
        If (acctCB.Checked) Then
            UpdateLvMarginCall()
        End If
    End Sub

    Private Sub emTb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles emTb.TextChanged
        ' This looser pattern also accepts "" and "-". Filter treats both as no threshold, so
        ' clearing the box shows all rows again.
        If ((emCb.Checked) AndAlso (System.Text.RegularExpressions.Regex.IsMatch(emTb.Text, "^-?\d*(\.\d+)?$"))) Then
            UpdateLvMarginCall()
        End If

    End Sub

    Private Sub EquityTb_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles equityTb.TextChanged
        If ((eqCb.Checked) AndAlso (System.Text.RegularExpressions.Regex.IsMatch(equityTb.Text, "^-?\d*(\.\d+)?$"))) Then
            UpdateLvMarginCall()
        End If
    End Sub

    Private Sub avaBalTb_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles avaBalTb.TextChanged
        If ((avaBalCb.Checked) AndAlso (System.Text.RegularExpressions.Regex.IsMatch(avaBalTb.Text, "^-?\d*(\.\d+)?$"))) Then
            UpdateLvMarginCall()
        End If
    End Sub

    Private Sub acctCB_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles acctCB.CheckedChanged
        UpdateLvMarginCall()
    End Sub

    Private Sub emCb_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles emCb.CheckedChanged
        UpdateLvMarginCall()
    End Sub

    Private Sub eqCb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles eqCb.CheckedChanged
        UpdateLvMarginCall()
    End Sub

    Private Sub avaBalCb_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles avaBalCb.CheckedChanged
        UpdateLvMarginCall()
    End Sub

    Private Sub exportBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exportBtn.Click
        Dim fileDialog As New SaveFileDialog()
        fileDialog.Filter = "CSV|*.csv"
        fileDialog.Title = "Save as CSV File"
        fileDialog.OverwritePrompt = True

        If (System.Windows.Forms.DialogResult.OK = fileDialog.ShowDialog()) _
            AndAlso (Not (fileDialog.FileName = "")) Then

            ' Only the encoded CSV bytes are written, and they replace whatever the chosen file
            ' held.
            Dim fStream As System.IO.Stream = fileDialog.OpenFile()
            Dim csvStr As String = CreateCSVString()
            Dim content() As Byte = New System.Text.UTF8Encoding(True).GetBytes(csvStr)
            fStream.Write(content, 0, content.Length)
            fStream.Close()
        End If

    End Sub

    ''' <summary>
    ''' Exports the rows as they are currently shown, in their current filter and sort order,
    ''' without a header row. Each cell is quoted, and inner quotes are doubled, so a"b becomes
    ''' "a""b". An empty list gives an empty string.
    ''' </summary>
    Private Function CreateCSVString() As String
        Dim strBuilder As New Text.StringBuilder()

        Dim item As ListViewItem
        For Each item In lvMarginCall.Items

            Dim subItem As ListViewItem.ListViewSubItem
            For Each subItem In item.SubItems()
                'quotify string
                strBuilder.Append(Chr(34))
                strBuilder.Append(subItem.Text().Replace(Chr(34), Chr(34) & Chr(34)))
                strBuilder.Append(Chr(34)).Append(",")
            Next

            ' Drops the trailing comma of the row just written before ending the line.
            If (strBuilder.Length > 0) Then
                'remove last ','
                strBuilder.Length = strBuilder.Length - 1
                'append line break
                strBuilder.Append(Environment.NewLine)
            End If
        Next

        ' Removes the final line break, so the file does not end with an empty line.
        If (strBuilder.Length > 0) Then
            'remove last line break
            strBuilder.Length = strBuilder.Length - Environment.NewLine.Length
        End If

        Return strBuilder.ToString()
    End Function

    ''' <summary>
    ''' Attached in Load rather than by Handles. It refilters only while the account filter is
    ''' checked.
    ''' </summary>
    Private Sub AcctCBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If (acctCB.Checked) Then
            UpdateLvMarginCall()
        End If
    End Sub
End Class
