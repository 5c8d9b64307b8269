Public Class frmPLChart
    Inherits System.Windows.Forms.Form

    Public Highest As Double
    Public Lowest As Double
    Public HighestY As Double
    Public XCursorValue As Double
    Public xAxisArray As ArrayList

    Public Sub New()

        InitializeComponent()

    End Sub

    Public Sub New(ByVal item As String)

        InitializeComponent()

        MsgBox(item)
    End Sub
    ''' <summary>
    ''' Plots the summed CalPL of every ContractInfo in temp at each strike and at both extended
    ''' ends. Highest, Lowest and HighestY carry over between calls; only Load resets them.
    ''' </summary>
    Public Sub PassValue(ByVal temp As ArrayList)
        Dim i As Integer
        Dim j As Integer
        xAxisArray = New ArrayList
        For i = 0 To temp.Count - 1
            Dim contractDetail As ContractInfo = CType(temp(i), ContractInfo)

            xAxisArray.Add(contractDetail.strikePrice)
            If contractDetail.strikePrice > Highest Then
                Highest = contractDetail.strikePrice
            End If
            ' Zero stands for "no value yet", so the first strike always sets Lowest; Highest
            ' starts at zero and rises with each larger strike.
            If ((Lowest = 0) Or (contractDetail.strikePrice < Lowest)) Then
                Lowest = contractDetail.strikePrice
            End If

        Next i
        ' Extend the range

        Dim topEnd As Double = Highest * 1.15
        ' Pads the range 15% each side, e.g. strikes 100 to 120 give ends 85 and 138.
        Dim botEnd As Double = Lowest * 0.85
        xAxisArray.Add(topEnd)
        xAxisArray.Add(botEnd)
        With PLChart

            Dim rangeOfX As Double = topEnd - botEnd
            Dim incrementOfX As Double = rangeOfX / 10

            ' Clearing first keeps the new line at series index 0, which AddLine and the
            ' interpolation read.
            .RemoveAllSeries()

            ' Add a line series
            .AddSeries(TeeChart.ESeriesClass.scLine)

            'Calculate Y values for the array
            For j = 0 To xAxisArray.Count - 1
                Dim xValue As Double = xAxisArray(j)
                Dim yValue As Double = 0
                For i = 0 To temp.Count - 1
                    Dim contractDetail As ContractInfo = CType(temp(i), ContractInfo)
                    yValue += contractDetail.CalPL(xValue)
                Next
                AddLine(xValue, yValue)
                ' The largest absolute P/L sets the y-axis so losses and profits share one scale.
                If HighestY < Math.Abs(yValue) Then
                    HighestY = Math.Abs(yValue)
                End If
            Next j
            'Setting the minimum and maximum values of the y-axis
            Dim tenPercent As Object = HighestY * 1.2
            ' A symmetric range, e.g. HighestY 50 gives -60 to 60, puts zero mid-height.
            .Axis.Left.SetMinMax(-tenPercent, tenPercent)
            'Add a custom axis and set axis properties
            Dim customIndex As Object = .Axis.AddCustom(True)
            With .Axis.Custom(customIndex)
                .StartPosition = 0
                .EndPosition = 100
                .PositionPercent = 0.5
            End With
            ' With the symmetric range, 50% places the bottom axis on the zero P/L line.
            .Axis.Bottom.PositionPercent = 50

        End With
    End Sub
    Public Sub AddLine(ByVal X, ByVal Y)
        Dim Tc As New System.ComponentModel.UInt32Converter
        With PLChart
            .Series(0).AddXY(CDbl(X), CDbl(CDbl(Y)), "", CType(Tc.ConvertTo(TeeChart.EConstants.clTeeColor, GetType(UInteger)), UInteger))
        End With
    End Sub

    Private Sub frmPLChart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting default value
        Highest = 0
        Lowest = 0
        HighestY = 0

        With PLChart
            'Adding cursor tool to Tools collection
            .Tools.Add(TeeChart.EToolClass.tcCursor)
            'Setting FollowMouse to true
            .Tools.Items(0).asTeeCursor.FollowMouse = True
            .Tools.Items(0).asTeeCursor.Style = TeeChart.ECursorToolStyle.cssVertical 'Setting Style to vertical
            'Adding annotation tool to Tools collection
            .Tools.Add(TeeChart.EToolClass.tcAnnotate)
            'Setting Text Caption:
            .Header.Text.ControlDefault(0) = "Profit/Loss"
        End With

    End Sub

    Private Sub AxTChart1_OnCursorToolChange(ByVal sender As Object, ByVal e As AxTeeChart.ITChartEvents_OnCursorToolChangeEvent) Handles PLChart.OnCursorToolChange
        XCursorValue = e.xVal
        InterpolateLineSeries(0, PLChart.Series(0).FirstValueIndex, PLChart.Series(0).LastValueIndex, e.xVal)
        Dim xxx As Double = PLChart.Axis.Bottom.CalcXPosValue(Me.XCursorValue)
        Dim yyy As Double = InterpolateSeries(0, Me.XCursorValue)
        Dim zzz As Double = PLChart.Axis.Left.CalcYPosValue(yyy)
        ' Item 1 is the annotation added second in Load; item 0 is the cursor.
        With PLChart.Tools.Items(1).asAnnotation
            .Text = Format(XCursorValue, "0.00") & ", " & Format(yyy, "0.00")
            .Shape.Color = .Shape.vbRed
            .Shape.CustomPosition = True
            .Shape.Left = PLChart.Axis.Left.Position - 40
            ' Offsets keep the label left of the axis and level with the interpolated P/L.
            .Shape.Top = zzz - 10
        End With
    End Sub

    Public Function InterpolateSeries(ByVal SeriesIndex As Long, ByVal XValue As Double) As Double
        InterpolateSeries = InterpolateLineSeries(SeriesIndex, PLChart.Series(Int(SeriesIndex)).FirstValueIndex, PLChart.Series(Int(SeriesIndex)).LastValueIndex, XValue)
    End Function

    Public Function InterpolateLineSeries(ByVal SeriesIndex As Long, ByVal FirstIndex As Integer, ByVal LastIndex As Integer, ByVal XValue As Double) As Double
        Dim i As Integer
        Dim SeriesDeltaX As Double
        Dim SeriesDeltaY As Double

        With PLChart.Series(Int(SeriesIndex))

            'Find the two series points that enclose the specified X page coordinate
            i = FirstIndex
            Do While .XValues.Value(i) <= XValue And i < LastIndex
                i = i + 1
            Loop

            'Set the index to the first index if XValue is less than the min series XValue
            If i < 1 Then i = 1

            'Set the index to the last index if XValue is greater than the max series XValue
            If i >= .Count Then i = .Count - 1

            'Calculate components of the series line segment
            SeriesDeltaX = .XValues.Value(i) - .XValues.Value(i - 1)
            SeriesDeltaY = .YValues.Value(i) - .YValues.Value(i - 1)

            'Calculate the y-value for the specified XValue x-value
            If SeriesDeltaX <> 0 Then
                ' E.g. points (100, -5) and (110, 15) at X 105 give 20 * 5 / 10 - 5 = 5.
                InterpolateLineSeries = (SeriesDeltaY * (XValue - .XValues.Value(i - 1)) / SeriesDeltaX) + .YValues.Value(i - 1)
            Else
                InterpolateLineSeries = 0
            End If
        End With
    End Function
End Class
