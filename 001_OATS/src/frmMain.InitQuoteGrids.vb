' Fills the form's captions and the header rows of its FlexGrid controls with strings returned by
' LangStr, so the screen follows the language in languageChosen. setText covers labels, buttons,
' tab pages and combo items. It hides three notification panels and moves them to fixed
' coordinates for each language. Each grid initializer splits a pipe-delimited header string and
' writes one piece per column of row 0, then sets alignment. initfgMDAV also maps header positions
' to physical columns through posGridOrder and rebuilds fgMDAVColOrder on every call. Each routine
' traps its own exceptions and passes its name to writeErrorLog, so a failure partway keeps the
' earlier assignments and skips the rest.
Option Strict Off
Option Explicit On

Imports Microsoft.Office.Interop
Imports C1.Win.C1FlexGrid
Imports System.IO.StringWriter
Imports System.Threading.Timer
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' All assignments share one Try block, so the first failure stops every later caption and the
    ''' panel placement. For example, sstMisc must have tab pages 0 through 7 and fg5BA must have at
    ''' least two rows.
    ''' </summary>
    Public Sub setText()
        Try
            ' StyleNew gives row 1 its own style, creating one if the row has none, so the colour
            ' applies to that row only and not to the grid's shared Normal style.
            fg5BA.Rows(1).StyleNew.BackColor = COLOR_ROW

            ' The three panels are only hidden and repositioned in this routine, never shown.
            panel_notifyOutstand.Hide()
            panel_notifyPend.Hide()
            panel_notifyApproval.Hide()

            lblID.Text = LangStr(314) & ":"
            cmd5BADis.Text = LangStr(38)
            cmdQReq.Text = LangStr(59)
            sstEO.TabPages(0).Text = LangStr(162)
            lblEOID.Text = LangStr(97)
            lblEOPrice.Text = LangStr(156)
            lblEOQty.Text = LangStr(157)
            lblEOAC.Text = LangStr(154)
            optEOOpen.Text = LangStr(42)
            optEOClose.Text = LangStr(43)
            cmdOEBuy.Text = LangStr(44)
            cmdOESell.Text = LangStr(45)

            sstMisc.TabPages(0).Text = LangStr(178)
            sstMisc.TabPages(1).Text = LangStr(179)
            sstMisc.TabPages(2).Text = LangStr(180)

            ' These tab pages are captioned out of index order. Each index gets its own string, so
            ' the order of these statements has no effect.
            sstMisc.TabPages(6).Text = LangStr(181)
            sstMisc.TabPages(7).Text = LangStr(182)
            sstMisc.TabPages(5).Text = LangStr(392)
            sstMisc.TabPages(3).Text = LangStr(183)
            sstMisc.TabPages(4).Text = LangStr(390)

            lblMDMD.Text = LangStr(178)
            cmdMDMDDft.Text = LangStr(38)
            lblMDMDShow.Text = LangStr(39)
            lblMDDft.Text = LangStr(39)
            cmdMDMDUsr.Text = LangStr(38)
            cmdMDMDUs2.Text = LangStr(38)
            cmdMDMDUs3.Text = LangStr(38)
            ' The three user-defined entries reuse one string and append the digits 1 to 3. The
            ' cboDefList items added below follow the same pattern.
            lblMDUD1.Text = LangStr(40) & "1"
            lblMDUD2.Text = LangStr(40) & "2"
            lblMDUD3.Text = LangStr(40) & "3"
            ' The three store buttons share the caption used for sstMisc tab page 6.
            cmdMDMDStUsr.Text = LangStr(181)
            cmdMDMDStUs2.Text = LangStr(181)
            cmdMDMDStUs3.Text = LangStr(181)

            lblMDStkNo.Text = LangStr(184)
            lblMDMonth.Text = LangStr(185)
            lblMDYr.Text = LangStr(186)
            cmdMDShow.Text = LangStr(38)

            lblPLAP.Text = LangStr(187)
            lblPLIndic.Text = LangStr(188)
            lblPLAC.Text = LangStr(134)
            cmdMDAVCng.Text = LangStr(38)
            chkDT.Text = LangStr(189)
            cmdMDAVPrint.Text = LangStr(207)

            lblPLEquity.Text = LangStr(190)
            lblPLPL.Text = LangStr(179)

            lblSOSO.Text = LangStr(180)
            cmdSOCdAmd.Text = LangStr(159)
            cmdSOCdRmv.Text = LangStr(160)
            cmdSOSubmit.Text = LangStr(331)

            fmSetEOS.Text = LangStr(191)
            lblSetDQty.Text = LangStr(192)
            lblSetMaxDQty.Text = LangStr(193)
            lblSetPop.Text = LangStr(194)
            lblSetSound.Text = LangStr(195)
            chkIPWarn.Text = LangStr(196) & " (" & LangStr(213) & ")"
            chkPerWarn.Text = LangStr(196) & " (%)"
            cmdSetEOOK.Text = LangStr(216)
            cmdMonthCode.Text = LangStr(197)
            cmdResetLayout.Text = LangStr(475)
            cmdMDMonTab.Text = LangStr(197)

            fmSetACList.Text = LangStr(198)
            cmdSetACOK.Text = LangStr(216)
            lblMsgMsg.Text = LangStr(199)
            lblMsgAgree.Text = LangStr(200)

            lblSOOrder.Text = LangStr(155)
            lblSetQty.Text = LangStr(373)

            sstOrder.TabPages(0).Text = LangStr(202)
            sstOrder.TabPages(1).Text = LangStr(203)
            sstOrder.TabPages(2).Text = LangStr(204)
            sstOrder.TabPages(3).Text = LangStr(441)

            cmdOOCancel.Text = LangStr(201)
            cmdOPCancel.Text = LangStr(201)

            cmdONMAShow.Text = LangStr(38)
            sstDone.TabPages(0).Text = LangStr(205)

            chkFilterAC.Text = LangStr(154) '"Filter by A/C#"
            chkMyOdrOnly.Text = LangStr(209) 'My Order Only
            chkfgODnOnly.Text = LangStr(79) 'Done Order Only
            chkSave.Text = LangStr(212) 'Save Columns width
            cmdPrintDone.Text = LangStr(207)
            cmdPrintOut.Text = LangStr(394)

            cmd5BASearch.Text = LangStr(206)
            cmdEOIDS.Text = LangStr(206)
            cmdEOAcctS.Text = LangStr(206)
            cmdMDAVAcctS.Text = LangStr(206)
            cmdSetACS.Text = LangStr(206)

            lblSetDefList.Text = LangStr(379)
            ' The combo is cleared first so that calling setText again replaces the four entries
            ' instead of appending a second set. Entry 0 uses the same text as the default-list
            ' label, and entries 1 to 3 match the user-defined labels.
            cboDefList.Items.Clear()
            cboDefList.Items.Add(LangStr(39))
            cboDefList.Items.Add(LangStr(40) & "1")
            cboDefList.Items.Add(LangStr(40) & "2")
            cboDefList.Items.Add(LangStr(40) & "3")

            cmdAdv.Text = LangStr(208)
            cmdOFunc.Text = LangStr(201)

            cmdMDShowTab.Text = LangStr(278)

            lblAdvAC.Text = LangStr(154)
            cmdAdvS.Text = LangStr(206)
            cmdAdvDisplay.Text = LangStr(38)
            lblAdvTitle.Text = LangStr(317)

            lblUpdate.Text = LangStr(313)
            lblSMS.Text = LangStr(388)
            lblDnCnt.Text = LangStr(378)
            sst_Adv2.TabPages(0).Text = LangStr(320)
            sst_Adv2.TabPages(1).Text = LangStr(321)
            sst_Adv2.TabPages(2).Text = LangStr(322)

            rAdvBtn1.Text = LangStr(323)
            rAdvBtn2.Text = LangStr(324)

            lblAdvFrom1.Text = LangStr(325)
            lblAdvFrom2.Text = LangStr(325)
            lblAdvTo1.Text = LangStr(326)
            lblAdvTo2.Text = LangStr(326)
            lblAdvStock1.Text = LangStr(327)
            lblAdvStock2.Text = LangStr(327)
            lblAdvOption1.Text = LangStr(328)
            lblAdvOption2.Text = LangStr(328)
            lblAdvOption3.Text = LangStr(328)
            lblStock1.Text = LangStr(329)
            lblStock2.Text = LangStr(329)
            lblStock3.Text = LangStr(329)
            lblAdvQty1.Text = LangStr(330)
            lblAdvQty2.Text = LangStr(330)
            lblAdvQty3.Text = LangStr(330)
            cmdAdvSubmit1.Text = LangStr(331)
            cmdAdvSubmit2.Text = LangStr(331)
            cmdAdvClear1.Text = LangStr(336)
            cmdAdvClear3.Text = LangStr(336)
            cmdAdvCancel.Text = LangStr(337)

            lblAdvCall.Text = LangStr(333)
            chkAdvFilterAC.Text = LangStr(154)
            chkAdvInput.Text = LangStr(377)
            cmdAdvRefresh.Text = LangStr(38)
            cmdAdvPrt.Text = LangStr(207)

            lblCutOff.Text = LangStr(315)
            ' The 15:00 and 17:00 times are literal text appended to the translated captions. They
            ' are not translated or read from any setting, and the second set of labels repeats
            ' the first.
            lblAdvTransfer.Text = LangStr(320) & ":  15:00"
            lblAdvCover.Text = LangStr(321) & ":  17:00"
            lblCutOff2.Text = LangStr(315)
            lblAdvTransfer2.Text = LangStr(320) & ":  15:00"
            lblAdvCover2.Text = LangStr(321) & ":  17:00"

            lblExecDate.Text = LangStr(477) & ":"

            lblCenter.Text = LangStr(384)
            lblstrike.Text = LangStr(385)

            fmDisplayMode.Text = LangStr(386)

            cmdChart.Text = LangStr(390) 'Chart
            lblFullChart.Text = LangStr(391)
            cmdPLChart.Text = LangStr(413)

            cmdAddCont.Text = LangStr(403)

            ' All three panels sit at y = 228 with height 8. Language 0 gets wider panels, for
            ' example 56 and 80 wide instead of 40 and 50. Languages 1 and 2 use identical
            ' layouts, and any other value leaves the designer positions unchanged.
            Select Case languageChosen
                Case 0
                    panel_notifyOutstand.Location = New Point(658, 228)
                    panel_notifyOutstand.Size = New Size(56, 8)

                    panel_notifyPend.Location = New Point(728, 228)
                    panel_notifyPend.Size = New Size(40, 8)

                    panel_notifyApproval.Location = New Point(776, 228)
                    panel_notifyApproval.Size = New Size(80, 8)

                Case 1
                    panel_notifyOutstand.Location = New Point(658, 228)
                    panel_notifyOutstand.Size = New Size(40, 8)

                    panel_notifyPend.Location = New Point(710, 228)
                    panel_notifyPend.Size = New Size(40, 8)

                    panel_notifyApproval.Location = New Point(765, 228)
                    panel_notifyApproval.Size = New Size(50, 8)
                Case 2
                    panel_notifyOutstand.Location = New Point(658, 228)
                    panel_notifyOutstand.Size = New Size(40, 8)

                    panel_notifyPend.Location = New Point(710, 228)
                    panel_notifyPend.Size = New Size(40, 8)

                    panel_notifyApproval.Location = New Point(765, 228)
                    panel_notifyApproval.Size = New Size(50, 8)
            End Select


            'yield auto pricing
            lblYieldDesc.Text = LangStr(467)
            ' Only language 0 switches the description to 10.5-point bold Arial. Every other
            ' language keeps the font set in the designer.
            If OATS.modSetting.languageChosen = 0 Then
                lblYieldDesc.Font = New Font("Arial", 10.5!, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
            End If
            cmdYieldInfo.Text = LangStr(469)
            cmdCvPutHelp.Text = LangStr(469)

        Catch ex As Exception
            ' The routine name is logged in lower case.
            Call writeErrorLog("frmMain", "settext", ex, "", "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Despite its name, this routine initializes three grids in turn: fgMDEqt2, fgMDEqt1 and
    ''' fgMDEqt3. Each grid must have at least as many columns as its header string has pieces. For
    ''' example, "A|B|C" writes columns 0 to 2, and a missing column throws, which skips every grid
    ''' after it.
    ''' </summary>
    Public Sub initfgMDEqt2()
        Dim pCol As Integer
        Dim sColHeader As String
        Dim strColHeader As String()

        Dim stRange As C1.Win.C1FlexGrid.CellRange
        Try

            'initialize fgMDEqt2
            pCol = 0
            sColHeader = LangStr(167)
            strColHeader = sColHeader.Split("|"c)
            For pCol = 0 To strColHeader.Length - 1
                fgMDEqt2(0, pCol) = strColHeader(pCol)
            Next
            ' Fixed cells such as headers are left aligned, and data cells are right aligned.
            fgMDEqt2.Styles.Fixed.TextAlign = TextAlignEnum.LeftCenter
            fgMDEqt2.Styles.Normal.TextAlign = TextAlignEnum.RightCenter

            'initialize fgMDEqt1
            pCol = 0
            sColHeader = LangStr(376)
            strColHeader = sColHeader.Split("|"c)
            For pCol = 0 To strColHeader.Length - 1
                fgMDEqt1(0, pCol) = strColHeader(pCol)
            Next
            fgMDEqt1.Styles.Fixed.TextAlign = TextAlignEnum.LeftCenter
            fgMDEqt1.Styles.Normal.TextAlign = TextAlignEnum.RightCenter

            ' The range runs from row 0 to row 1 in column 0, so the first cell of the header row
            ' and of the first data row both take the grid's named style "BAL".
            stRange = fgMDEqt1.GetCellRange(0, 0, 1, 0)
            stRange.Style = fgMDEqt1.Styles("BAL")

            'initialize fgMDEqt3
            pCol = 0
            sColHeader = LangStr(437)
            strColHeader = sColHeader.Split("|"c)
            For pCol = 0 To strColHeader.Length - 1
                fgMDEqt3(0, pCol) = strColHeader(pCol)
            Next
            fgMDEqt3.Styles.Fixed.TextAlign = TextAlignEnum.LeftCenter
            fgMDEqt3.Styles.Normal.TextAlign = TextAlignEnum.RightCenter


        Catch ex As Exception
            Call writeErrorLog("frmMain", "initfgMDEqt2", ex, "", "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the price grid: one header row plus a placeholder row in which each column shows "-".
    ''' The grid therefore needs at least two rows.
    ''' </summary>
    Public Sub initPrice()
        Dim pCol As Integer
        Dim sColHeader As String
        Dim strColHeader As String()

        Try
            pCol = 0
            sColHeader = LangStr(166)

            strColHeader = sColHeader.Split("|"c)
            For pCol = 0 To strColHeader.Length - 1
                fgPrice(0, pCol) = strColHeader(pCol)
                ' The "-" marks a column that has no value yet.
                fgPrice(1, pCol) = "-"
            Next
            fgPrice.Styles.Fixed.TextAlign = TextAlignEnum.CenterCenter
            fgPrice.Styles.Normal.TextAlign = TextAlignEnum.CenterCenter

            ' The data row is made 8 pixels taller than the default and the header row 4 pixels
            ' taller.
            fgPrice.Rows(0).Height = fgPrice.Rows.DefaultSize + 4
            fgPrice.Rows(1).Height = fgPrice.Rows.DefaultSize + 8

        Catch ex As Exception
            Call writeErrorLog("frmMain", "initPrice", ex, "", "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the header row and sets the same alignment as the equity grids. The grid needs at
    ''' least as many columns as the header string has pieces.
    ''' </summary>
    Public Sub initfgMDPL2()
        Dim pCol As Integer
        Dim sColHeader As String
        Dim strColHeader As String()

        Try
            pCol = 0
            sColHeader = LangStr(168)
            strColHeader = sColHeader.Split("|"c)
            For pCol = 0 To strColHeader.Length - 1
                fgMDPL2(0, pCol) = strColHeader(pCol)
            Next
            fgMDPL2.Styles.Fixed.TextAlign = TextAlignEnum.LeftCenter
            fgMDPL2.Styles.Normal.TextAlign = TextAlignEnum.RightCenter
        Catch ex As Exception
            Call writeErrorLog("frmMain", "initMDPL2", ex, "", "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Places the headers of fgMDAV according to a saved column order. Any header position not
    ''' covered by posGridOrder keeps its own index. Because Option Strict is Off, the Object
    ''' entries of fgMDAVColOrder and ArrayWidth convert implicitly when used as a column index and
    ''' as a width.
    ''' </summary>
    Public Sub initfgMDAV()
        Dim pCol As Integer
        Dim sColHeader As String
        Dim strColHeader As String()
        Dim ArrayWidth As ArrayList
        Dim PrePosCount As Integer
        Try
            pCol = 0
            sColHeader = LangStr(169)
            strColHeader = sColHeader.Split("|"c)
            ' fgMDAVColOrder is replaced with a new list on every call, so it always reflects the
            ' posGridOrder of the latest call.
            ArrayWidth = New ArrayList
            fgMDAVColOrder = New ArrayList

            PrePosCount = posGridOrder.Count

            ' All widths are read before any column is changed. If they were read while writing, a
            ' column that had already been resized would pass its new width on instead of its
            ' original one.
            For pCol = 0 To strColHeader.Length - 1
                If pCol < PrePosCount Then
                    fgMDAVColOrder.Add(posGridOrder(pCol))
                Else
                    fgMDAVColOrder.Add(pCol)
                End If
                ArrayWidth.Add(fgMDAV.Cols(pCol).Width)
            Next

            ' Each header carries the width its original column had. For example, with
            ' posGridOrder = (1, 0) and three headers, the order becomes 1, 0, 2. Header 0 then
            ' goes to column 1 with column 0's old width, header 1 goes to column 0 with column
            ' 1's old width, and header 2 stays in column 2.
            For pCol = 0 To strColHeader.Length - 1
                fgMDAV(0, fgMDAVColOrder(pCol)) = strColHeader(pCol)
                fgMDAV.Cols(fgMDAVColOrder(pCol)).Width = ArrayWidth(pCol)
            Next
            fgMDAV.Styles.Fixed.TextAlign = TextAlignEnum.LeftCenter
            fgMDAV.Styles.Normal.TextAlign = TextAlignEnum.RightCenter

        Catch ex As Exception
            Call writeErrorLog("frmMain", "initfgMDAV", ex, "", "", False)
        End Try
    End Sub

    ''' <summary>
    ''' The best bid/ask grid gets a header row and two placeholder rows, so it needs at least three
    ''' rows. setText later colours row 1 of this same grid.
    ''' </summary>
    Private Sub init5BA()
        Dim pCol As Integer
        Dim sColHeader As String
        Dim strColHeader As String()

        Try
            pCol = 0
            sColHeader = LangStr(165)
            strColHeader = sColHeader.Split("|"c)
            For pCol = 0 To strColHeader.Length - 1
                fg5BA(0, pCol) = strColHeader(pCol)
                fg5BA(1, pCol) = "-"
                fg5BA(2, pCol) = "-"
            Next
            fg5BA.Styles.Fixed.TextAlign = TextAlignEnum.CenterCenter
            fg5BA.Styles.Normal.TextAlign = TextAlignEnum.CenterCenter

            'initialize
            fg5BA.Rows(0).Height = fg5BA.Rows.DefaultSize + 4

            fg5BA.Rows(1).Height = fg5BA.Rows.DefaultSize + 8
            fg5BA.Rows(2).Height = fg5BA.Rows.DefaultSize + 8

        Catch ex As Exception
            Call writeErrorLog("frmMain", "init5BA", ex, "", "", False)
        End Try
    End Sub
    'yield auto pricing
    Public Sub initYieldBA()
        Dim j As Integer

        ' Unlike the other grids, this one gets no header text from LangStr. Only row 0 is filled,
        ' sized by the grid's own column count rather than by a header string, so it cannot index
        ' past the last column.
        Try
            j = 0
            ' The loop covers every column of the grid, so all columns in row 0 get "-".
            For j = 0 To fgYieldBA.Cols.Count - 1
                fgYieldBA(0, j) = "-"
            Next

            ' Both fixed and normal cells are centred, matching the price and best bid/ask grids.
            fgYieldBA.Styles.Fixed.TextAlign = TextAlignEnum.CenterCenter
            fgYieldBA.Styles.Normal.TextAlign = TextAlignEnum.CenterCenter
        Catch ex As Exception
            Call writeErrorLog("frmMain", "initYieldBA", ex, "", "", False)
        End Try

    End Sub

End Class
