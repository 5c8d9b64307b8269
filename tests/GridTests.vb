''' <summary>
''' The forms that fill a grid (dividend dates, month codes) and the print form saving a grid, through the grid stand-in.
''' </summary>
Public Class GridTests

    ''' <summary>
    ''' Four stocks are added out of number order. Stocks 700 and 388 have dividend dates, and
    ''' stocks 5 and 11 keep the default Date.
    ''' </summary>
    Private Shared Function Stocks() As OATS.clsStock
        Dim s As New OATS.clsStock
        Dim none As Date
        s.addStock(700, "Tencent", "TCH", 300, 100, #3/15/2024#, False)
        s.addStock(5, "HSBC Holdings, plc", "HKB", 60, 400, none, False)
        s.addStock(388, "HKEX", "HEX", 250, 100, #4/2/2024#, False)
        s.addStock(11, "Hang Seng Bank", "HSB", 110, 100, none, False)
        Return s
    End Function

    ''' <summary>
    ''' Reads column c of every row as text, header row 0 included.
    ''' </summary>
    Private Shared Function Column(g As C1.Win.C1FlexGrid.C1FlexGrid, c As Integer) As String()
        Return Enumerable.Range(0, g.Rows.Count).Select(Function(r) CStr(g(r, c))).ToArray()
    End Function

    <Fact>
    Public Sub DividendDatesListTheStocksInOrderWithShadedPairs()
        UI.Run(Sub()
                   Dim f As New OATS.frmDivDate
                   f.initForm(Stocks().sList)
                   Dim g = f.fgDivDate
                   ' Rows follow the stock number as a number (5, 11, 388, 700), not the order of
                   ' adding and not text order, which would put 11 first.
                   Assert.Equal({"Stock code", "5", "11", "388", "700"}, Column(g, 0))
                   ' A default Date shows as an empty cell, and set dates use the day-month
                   ' name-year form.
                   Assert.Equal({"Dividend Date", "", "", "02-Apr-2024", "15-Mar-2024"}, Column(g, 3))
                   ' Rows 3 and 4 are shaded; the header is painted in the fixed style.
                   Using bmp As New Bitmap(g.Width, g.Height)
                       ' Each y of 17 * row + 8 falls inside one 17-pixel row. Row 0 is the
                       ' header, row 2 has the plain window colour, and rows 3 and 4 have
                       ' COLOR_ROW.
                       g.DrawToBitmap(bmp, New Rectangle(0, 0, g.Width, g.Height))
                       Assert.Equal(SystemColors.Control.ToArgb(), bmp.GetPixel(350, 8).ToArgb())
                       Assert.Equal(SystemColors.Window.ToArgb(), bmp.GetPixel(350, 17 * 2 + 8).ToArgb())
                       Assert.Equal(OATS.COLOR_ROW.ToArgb(), bmp.GetPixel(350, 17 * 3 + 8).ToArgb())
                       Assert.Equal(OATS.COLOR_ROW.ToArgb(), bmp.GetPixel(350, 17 * 4 + 8).ToArgb())
                   End Using
                   f.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub MonthCodeTableHasTheOptionAndFuturesCodeOfEachMonth()
        ' English strings are loaded so the LangStr values compared below match what the form
        ' shows.
        OATS.modSetting.languageChosen = 0
        OATS.InitLangStr()
        Dim L = OATS.LangStr
        UI.Run(Sub()
                   Dim owner As New Form
                   Dim f = OATS.frmMonthCode.getInstance()
                   f.Owner = owner
                   f.Show()
                   Dim g = f.fgMonthCode
                   ' Column 0 holds the month names LangStr(21) to LangStr(32) under an empty
                   ' corner. Columns 1 and 2 hold the option codes A to L and M to X, and column 3
                   ' holds the futures codes F to Z, under the headers LangStr 19, 20 and 33.
                   Assert.Equal({"", L(21), L(22), L(32)}, {Column(g, 0)(0), Column(g, 0)(1), Column(g, 0)(2), Column(g, 0)(12)})
                   Assert.Equal({L(19), "A", "B", "L"}, {Column(g, 1)(0), Column(g, 1)(1), Column(g, 1)(2), Column(g, 1)(12)})
                   Assert.Equal({L(20), "M", "N", "X"}, {Column(g, 2)(0), Column(g, 2)(1), Column(g, 2)(2), Column(g, 2)(12)})
                   Assert.Equal({L(33), "F", "G", "Z"}, {Column(g, 3)(0), Column(g, 3)(1), Column(g, 3)(2), Column(g, 3)(12)})
                   ' The grid height is split over its 13 rows (header plus 12 months) by integer
                   ' division, and the last row gets that share.
                   Assert.Equal(g.Height \ 13, g.Rows(12).Height)
                   f.Close()
                   owner.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub PrintFormSavesTheGridAsCommaSeparatedUnicodeText()
        OATS.modSetting.languageChosen = 0
        OATS.InitLangStr()
        ' Saved report names begin with the login account, which is why the test looks for
        ' U1_DivDate_ files.
        OATS.LoginAcct = "U1"
        ' A file left by an earlier run would make the save dialog ask before overwriting it.
        Dim reports = Path.Combine(Application.StartupPath, "REPORT")
        If Directory.Exists(reports) Then Array.ForEach(Directory.GetFiles(reports, "U1_DivDate_*"), AddressOf File.Delete)
        ' From here on, every dialog is searched for its Save button, which accepts the suggested
        ' file name.
        UI.OnDialog = Sub(d) PressSave(d)
        Try
            Dim messages As List(Of String) = Nothing
            Dim owner As New Form, dates As New OATS.frmDivDate, p As OATS.frmPrint = Nothing
            UI.Run(Sub()
                       dates.initForm(Stocks().sList)
                       p = OATS.frmPrint.getInstance()
                       p.Owner = owner
                       p.Show()
                       p.initForm(dates.fgDivDate, "DivDate")
                       p.optSave.Checked = True
                   End Sub)
            ' The click shows one message, with LangStr(287) on the first line and the saved
            ' file's path on the second.
            messages = UI.MessagesDuring(Sub() p.cmdConfirm.PerformClick())
            Dim text = messages.Single().Split({vbCrLf}, StringSplitOptions.None)
            Assert.Equal(OATS.LangStr(287), text(0))
            Assert.Contains("U1_DivDate_", text(1))
            ' The header row comes first. A name that holds a comma is quoted, and an empty date
            ' leaves an empty last field.
            Assert.Equal({"Stock code,Option Code,Stock Name,Dividend Date", "5,HKB,""HSBC Holdings, plc"",", "11,HSB,Hang Seng Bank,",
                          "388,HEX,HKEX,02-Apr-2024", "700,TCH,Tencent,15-Mar-2024"}, File.ReadAllLines(text(1), System.Text.Encoding.Unicode))
            UI.Run(Sub()
                       dates.Dispose()
                       owner.Dispose()
                   End Sub)
        Finally
            ' Clearing the hook stops dialogs in later tests from being pressed.
            UI.OnDialog = Nothing
        End Try
    End Sub

    <Fact>
    Public Sub PrintFormPrintsTheGridsPageAndLeavesTheGridAsItWas()
        OATS.LoginAcct = "U1"
        Dim folder = Path.Combine(Application.StartupPath, "PRINT")
        ' Pages already in PRINT are noted so that only the page this print makes is counted
        ' afterwards.
        Dim known = If(Directory.Exists(folder), Directory.GetFiles(folder), {})
        Dim owner As New Form, dates As New OATS.frmDivDate
        UI.Run(Sub()
                   dates.initForm(Stocks().sList)
                   Dim g = dates.fgDivDate
                   ' Column widths are captured before printing so the test can check that
                   ' printing restores them.
                   Dim widths = Enumerable.Range(0, g.Cols.Count).Select(Function(c) g.Cols(c).Width).ToArray()
                   Dim p = OATS.frmPrint.getInstance()
                   p.Owner = owner
                   p.Show()
                   p.initForm(g, "DivDate")
                   p.optPrint.Checked = True
                   p.cmdConfirm.PerformClick()
                   ' After printing, every column width is back and Redraw is on again.
                   Assert.Equal(widths, Enumerable.Range(0, g.Cols.Count).Select(Function(c) g.Cols(c).Width))
                   Assert.True(g.Redraw)
                   dates.Dispose()
                   owner.Dispose()
               End Sub)
        Dim pages = Directory.GetFiles(folder, "*.png").Except(known).ToList()
        ' Exactly one new PNG page is expected, and it is deleted so the next run counts from the
        ' same start.
        Assert.Single(pages)
        File.Delete(pages(0))
    End Sub

    ' Presses the Save button of the save dialog, as a user accepting the suggested file would.
    Private Shared Sub PressSave(c As Control)
        ' Searches depth first through nested controls, stripping the mnemonic ampersand before
        ' comparing the caption.
        For Each k As Control In c.Controls
            If TypeOf k Is Button AndAlso k.Text.Replace("&", "") = "Save" Then CType(k, Button).PerformClick() : Return
            PressSave(k)
        Next
    End Sub
End Class
