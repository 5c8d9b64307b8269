''' <summary>
''' The chart forms through their own code on the browser and chart stand-ins.
''' </summary>
Public Class ChartTests

    <Fact>
    Public Sub ChartFormSendsItsBrowserToTheChartAddress()
        UI.Run(Sub()
                   Dim f = OATS.frmChart.getInstance()
                   f.initForm(5, "HSBC")
                   f.Show()
                   ' The expected address carries the stock code passed to initForm (5) and a
                   ' black colour; the name passed beside it does not appear in the address.
                   Assert.Equal("http://www.chartvendor.example/FlashChart/stock_oats.asp?code=5&color=black", f.AxWebBrowser.Text)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub PLChartDrawsTheSummedProfitAndLossOfItsContracts()
        UI.Run(Sub()
                   Dim f As New OATS.frmPLChart
                   f.Show()
                   ' 2 calls at 100 bought for 3 and 1 put at 90 sold for 2; the ends are 90 * 0.85 and 100 * 1.15.
                   f.PassValue(New ArrayList From {New OATS.ContractInfo("C100", 2, 3, 100, "Call"), New OATS.ContractInfo("P90", -1, 2, 90, "Put")})
                   Dim s = f.PLChart.Series(0)
                   ' Pairs of x and y: at 76.5 the calls give 2 * (0 - 3) = -6 and the short put
                   ' gives -(13.5 - 2) = -11.5, so -17.5; at 90 and 100 it is -6 + 2 = -4; at 115
                   ' it is 2 * (15 - 3) + 2 = 26.
                   Dim points = {76.5, -17.5, 90, -4, 100, -4, 115, 26}
                   Assert.Equal(4, s.Count)
                   For i = 0 To 3
                       Assert.Equal(points(2 * i), s.XValues.Value(i), 6)
                       Assert.Equal(points(2 * i + 1), s.YValues.Value(i), 6)
                   Next
                   ' 107.5 lies halfway between the points at 100 and 115, so the value is -4 +
                   ' (26 - (-4)) / 2 = 11.
                   Assert.Equal(11, f.InterpolateSeries(0, 107.5), 6)
                   ' The line passes through (107.5, 11), between (100, -4) and (115, 26).
                   Using bmp As New Bitmap(f.PLChart.Width, f.PLChart.Height)
                       f.PLChart.DrawToBitmap(bmp, New Rectangle(Point.Empty, bmp.Size))
                       ' The data point is turned into pixel positions through the chart's own
                       ' axes, so the check does not depend on the chart's size or margins.
                       Dim x = f.PLChart.Axis.Bottom.CalcXPosValue(107.5), y = f.PLChart.Axis.Left.CalcYPosValue(11)
                       ' A 5 by 5 square around the point is searched, so the line passes when
                       ' blue lands within two pixels of the computed spot.
                       Assert.Contains(Color.Blue.ToArgb(), From dx In Enumerable.Range(-2, 5), dy In Enumerable.Range(-2, 5) Select bmp.GetPixel(x + dx, y + dy).ToArgb())
                   End Using
                   f.Close()
               End Sub)
    End Sub
End Class
