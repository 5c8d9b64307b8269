' Rebuilds the position grid from the day-trade or full position list and keeps the contract
' subscriptions in step with the rows shown. fgMDAVRef first queues every shown contract for
' unmonitoring and unsubscribes them, then clears the rows. It then writes one row per position
' and queues each contract for monitoring, and subscribes them in one call. Ticking chkDT calls it
' again. Clicking a row loads that contract into order entry, and the print button passes the grid
' to the print form.
Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid


Partial Public Class frmMain
  Inherits System.Windows.Forms.Form


  ''' <summary>
  ''' Row i holds list entry i - 1, so the grid is assumed to have exactly one fixed row. Redraw
  ''' stays off until the Finally block, which runs even when the reload throws.
  ''' </summary>
  Public Sub fgMDAVRef()

    Try

      Dim i As Integer
      Dim j As Integer

      fgMDAV.Redraw = False

      Try

        ' When only fixed rows exist, there is nothing to unmonitor or clear.
        If fgMDAV.Rows.Fixed <> fgMDAV.Rows.Count Then

          For i = fgMDAV.Rows.Fixed To fgMDAV.Rows.Count - 1

            Try
              ' Reads raw column 1, not fgMDAVColOrder(1). A failure is shown for that row only,
              ' and the loop goes on to the next row.
              tradeContracts.RmMonitorContractToPendList(fgMDAV(i, 1))

            Catch ex As Exception
              MsgBox("Unmonitor Contract Problems: " & ex.Message)
            End Try

          Next

          Threading.Thread.MemoryBarrier()
          ' The unsubscribe happens once for the whole pending list, after all rows are queued.
          tradeContracts.UnSubContractByPendList()

          ' Deletes every row from index 1 to the end. Each list entry is then added again with
          ' Rows.Add, so it lands at index i.
          fgMDAV.Rows.RemoveRange(1, fgMDAV.Rows.Count - 1)

        End If

      Catch ex As Exception
        writeErrorLog("frmMain", "fgMDAVRef", ex, "Unmonitor contract", "", False)
      End Try

      ' The checkbox picks the source list. Both branches fill the same columns in the same order.
      ' The only difference is column 15: the day-trade list uses "#,##0.000#" and the full list
      ' uses "#,##0.00#".
      If chkDT.Checked = True Then   ''Just for day-trade positions.
        For i = 1 To AVDTList.Count

          Try

            fgMDAV.Rows.Add()

            fgMDAV.Item(i, fgMDAVColOrder(0)) = getStockNum(AVDTList(i - 1).Contract)
            fgMDAV.Item(i, fgMDAVColOrder(1)) = AVDTList(i - 1).Contract
            Dim tmpDtm As Date = AVDTList(i - 1).ExpiryDate
            fgMDAV.Item(i, fgMDAVColOrder(2)) = tmpDtm.ToString("yyyy-MM")
            fgMDAV.Item(i, fgMDAVColOrder(3)) = AVDTList(i - 1).CallPut
            fgMDAV.Item(i, fgMDAVColOrder(4)) = AVDTList(i - 1).Bid
            fgMDAV.Item(i, fgMDAVColOrder(5)) = AVDTList(i - 1).Ask

            fgMDAV.Item(i, fgMDAVColOrder(6)) = AVDTList(i - 1).Net


            ''''''Calculation of bond price display style
            If AVDTList(i - 1).Contract.Chars(0) = "X" Then
              ' Contracts starting with "X" get three fixed decimals and no grouping. For example,
              ' 98.1234 shows as "98.123", while other contracts show 1234.5 as "1,234.50".
              fgMDAV.Item(i, fgMDAVColOrder(7)) = Format(AVDTList(i - 1).LastPrice, "#0.000")
              fgMDAV.Item(i, fgMDAVColOrder(8)) = Format(AVDTList(i - 1).SetPrice, "#0.000")
            Else
              fgMDAV.Item(i, fgMDAVColOrder(7)) = Format(AVDTList(i - 1).LastPrice, "#,##0.00#")
              fgMDAV.Item(i, fgMDAVColOrder(8)) = Format(AVDTList(i - 1).SetPrice, "#,##0.00#")
            End If
            ''''''Calculation of bond price display style

            If AVDTList(i - 1).MV >= 0 Then
              ' Market value is split by sign into two columns, and the other column is left
              ' blank. For example, an MV of -1234.5 leaves column 9 empty and puts "-1,234.50" in
              ' column 10. An MV of 0 goes to column 9.
              fgMDAV.Item(i, fgMDAVColOrder(9)) = Format(AVDTList(i - 1).MV, "#,##0.00#")
              fgMDAV.Item(i, fgMDAVColOrder(10)) = ""
            Else
              fgMDAV.Item(i, fgMDAVColOrder(9)) = ""
              fgMDAV.Item(i, fgMDAVColOrder(10)) = Format(AVDTList(i - 1).MV, "#,##0.00#")
            End If

            fgMDAV.Item(i, fgMDAVColOrder(11)) = Format(AVDTList(i - 1).Margin, "#,##0.00#")
            fgMDAV.Item(i, fgMDAVColOrder(12)) = AVDTList(i - 1).Cover
            fgMDAV.Item(i, fgMDAVColOrder(13)) = Format(AVDTList(i - 1).avgBid, "#,##0.000#")
            fgMDAV.Item(i, fgMDAVColOrder(14)) = Format(AVDTList(i - 1).avgAsk, "#,##0.000#")
            fgMDAV.Item(i, fgMDAVColOrder(15)) = Format(AVDTList(i - 1).PL, "#,##0.000#")
            ' Columns 16 and 17 are set by raw index, not through fgMDAVColOrder. The click
            ' handler reads them as the closable long and short quantities.
            fgMDAV(i, 16) = AVDTList(i - 1).netLongOpen
            fgMDAV(i, 17) = AVDTList(i - 1).netShortOpen

            ' Queues the contract only. The subscription itself happens once, after the loop. A
            ' row that throws before this line is not queued.
            tradeContracts.AddMonitorContractToPendList(AVDTList(i - 1).Contract)

          Catch ex As Exception
            writeErrorLog("frmMain", "fgMDAVRef", ex, "in loading day-trade positions", "", False)
          End Try

        Next

        Threading.Thread.MemoryBarrier()
        ' Subscribes every contract queued by the loop in one batch.
        tradeContracts.SubContractByPendList()

      Else    '' Full-position

        For i = 1 To AVAllList.Count
          Try

            fgMDAV.Rows.Add()

            fgMDAV.Item(i, fgMDAVColOrder(0)) = getStockNum(AVAllList(i - 1).Contract)
            fgMDAV.Item(i, fgMDAVColOrder(1)) = AVAllList(i - 1).Contract

            Dim tmpDtm As Date = AVAllList(i - 1).ExpiryDate
            fgMDAV.Item(i, fgMDAVColOrder(2)) = tmpDtm.ToString("yyyy-MM")
            fgMDAV.Item(i, fgMDAVColOrder(3)) = AVAllList(i - 1).CallPut
            fgMDAV.Item(i, fgMDAVColOrder(4)) = AVAllList(i - 1).Bid
            fgMDAV.Item(i, fgMDAVColOrder(5)) = AVAllList(i - 1).Ask
            fgMDAV.Item(i, fgMDAVColOrder(6)) = AVAllList(i - 1).Net

            ''''''Calculation of bond price display style
            If AVAllList(i - 1).Contract.Chars(0) = "X" Then
              fgMDAV.Item(i, fgMDAVColOrder(7)) = Format(AVAllList(i - 1).LastPrice, "#0.000")
              fgMDAV.Item(i, fgMDAVColOrder(8)) = Format(AVAllList(i - 1).SetPrice, "#0.000")
            Else
              fgMDAV.Item(i, fgMDAVColOrder(7)) = Format(AVAllList(i - 1).LastPrice, "#,##0.00#")
              fgMDAV.Item(i, fgMDAVColOrder(8)) = Format(AVAllList(i - 1).SetPrice, "#,##0.00#")
            End If
            ''''''Calculation of bond price display style

            If AVAllList(i - 1).MV >= 0 Then
              fgMDAV.Item(i, fgMDAVColOrder(9)) = Format(AVAllList(i - 1).MV, "#,##0.00#")
              fgMDAV.Item(i, fgMDAVColOrder(10)) = ""
            Else
              fgMDAV.Item(i, fgMDAVColOrder(9)) = ""
              fgMDAV.Item(i, fgMDAVColOrder(10)) = Format(AVAllList(i - 1).MV, "#,##0.00#")
            End If

            fgMDAV.Item(i, fgMDAVColOrder(11)) = Format(AVAllList(i - 1).Margin, "#,##0.00#")

            fgMDAV.Item(i, fgMDAVColOrder(12)) = AVAllList(i - 1).Cover
            fgMDAV.Item(i, fgMDAVColOrder(13)) = Format(AVAllList(i - 1).avgBid, "#,##0.000#")
            fgMDAV.Item(i, fgMDAVColOrder(14)) = Format(AVAllList(i - 1).avgAsk, "#,##0.000#")
            fgMDAV.Item(i, fgMDAVColOrder(15)) = Format(AVAllList(i - 1).PL, "#,##0.00#")

            fgMDAV(i, 16) = AVAllList(i - 1).netLongOpen
            fgMDAV(i, 17) = AVAllList(i - 1).netShortOpen

            tradeContracts.AddMonitorContractToPendList(AVAllList(i - 1).Contract)

          Catch ex As Exception
            writeErrorLog("frmMain", "fgMDAVRef", ex, "in loading full positions", "", False)
          End Try
        Next

        Threading.Thread.MemoryBarrier()
        tradeContracts.SubContractByPendList()

      End If

    Catch ex As Exception
      writeErrorLog("frmMain", "fgMDAVRef", ex, "", "", False)

    Finally

      ' Sorts by columns 0 to 1 ascending, and only when at least one data row exists.
      If fgMDAV.Rows.Count > 1 Then fgMDAV.Sort(SortFlags.Ascending, 0, 1)

      fgMDAV.Redraw = True
      ' Restores drawing and always-on highlighting, whether the reload succeeded or failed.
      fgMDAV.HighLight = HighLightEnum.Always

    End Try

  End Sub

  Private Sub chkDT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDT.CheckedChanged
    ' Every toggle does a full unsubscribe, clear and reload.
    fgMDAVRef()
  End Sub

  ''' <summary>
  ''' Loads the position's contract into order entry, as a click on an order row does; with the
  ''' closable-quantity setting on, the quantity is what can be closed: the long quantity (column
  ''' 16) of a long position, the short quantity (column 17) of a short one.
  ''' </summary>
  Private Sub fgMDAV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fgMDAV.Click
    Try
      ' Ignores clicks on the header or on a selection past the last row.
      If fgMDAV.RowSel < fgMDAV.Rows.Fixed Or fgMDAV.RowSel >= fgMDAV.Rows.Count Then Exit Sub
      Dim op_code As String = CType(fgMDAV(fgMDAV.RowSel, fgMDAVColOrder(1)), String)
      ' When showContract returns False, both order-entry boxes get ViewingOption instead of the
      ' contract code.
      If Not showContract(op_code) Then
        txt5BAID.Text = ViewingOption
        txtEOID.Text = ViewingOption
      Else
        txt5BAID.Text = op_code
        txtEOID.Text = op_code
      End If

      txtEOPrice.Text = "0"
      If SetQty Then
        ' The sign of the Net column picks the quantity. For example, Net -3 takes column 17 and
        ' Net 5 takes column 16. IIf evaluates both cells before choosing, and CLng throws on a
        ' non-numeric Net value, which ends in the Catch.
        txtEOQty.Text = CStr(IIf(CLng(fgMDAV(fgMDAV.RowSel, fgMDAVColOrder(6))) < 0, fgMDAV(fgMDAV.RowSel, 17), fgMDAV(fgMDAV.RowSel, 16)))
      Else
        txtEOQty.Text = CStr(DefQty)
      End If
      ' Resets the open/close choice and the two checkboxes, so nothing from an earlier order
      ' carries over.
      SetOpenCloseEmpty()
      chkCvPut.Checked = False
      chkAdvisory.Checked = False
    Catch ex As Exception
      writeErrorLog("frmMain", "fgMDAV_Click", ex, "", "", False)
    End Try
  End Sub

  Private Sub cmdMDAVPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMDAVPrint.Click
    Try
      ' Reuses the form returned by getInstance, owned by this form. It receives the grid and a
      ' localized title.
      Dim fPrint As frmPrint = frmPrint.getInstance
      fPrint.Owner = Me
      fPrint.initForm(fgMDAV, LangStr(291))
      fPrint.BringToFront()
      fPrint.Show()
    Catch ex As Exception
      writeErrorLog("frmMain", "cmdMDAVPrint_Click", ex, "", "", False)
    End Try
  End Sub


End Class
