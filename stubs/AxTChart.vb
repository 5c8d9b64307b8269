' Stands in for the chart ActiveX control AxTeeChart.AxTChart and the TeeChart enums and objects reached
' through it, which need COM. It keeps the series, axes, header and tools the code sets up, draws the
' series as lines on their axes, and moves a cursor with the mouse, reporting the x value under it.
Namespace AxTeeChart

    Public Class AxTChart
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Private Shared ReadOnly palette As Color() = {Color.Blue, Color.Green, Color.Red, Color.Orange}
        Private ReadOnly seriesList As New List(Of TeeChart.Series)
        Private cursorX As Integer = -1

        ''' <summary>Saved control state; the designer reads it from resources, where there is none.</summary>
        Public Property OcxState As AxHost.State
        Public ReadOnly Property Axis As TeeChart.Axes
        Public ReadOnly Property Header As New TeeChart.Titles
        Public ReadOnly Property Tools As New TeeChart.ToolList

        Public Event OnCursorToolChange(ByVal sender As Object, ByVal e As ITChartEvents_OnCursorToolChangeEvent)

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
            BackColor = Color.White
            _Axis = New TeeChart.Axes(Me)
        End Sub

        ''' <summary>
        ''' SeriesClass is ignored in this stub, so every series is a line; TeeChart builds a series
        ''' of the class that is asked for.
        ''' </summary>
        Public Function AddSeries(ByVal SeriesClass As TeeChart.ESeriesClass) As Integer
            seriesList.Add(New TeeChart.Series(Me, palette(seriesList.Count Mod palette.Length)))
            Invalidate()
            Return seriesList.Count - 1
        End Function

        Public Sub RemoveAllSeries()
            seriesList.Clear()
            Invalidate()
        End Sub

        Public Function Series(ByVal SeriesIndex As Integer) As TeeChart.Series
            Return seriesList(SeriesIndex)
        End Function

        ''' <summary>The rectangle the axes span, inside room for the header and the axis labels.</summary>
        Friend Function PlotArea() As Rectangle
            Return New Rectangle(60, 30, Math.Max(1, Width - 80), Math.Max(1, Height - 60))
        End Function

        ''' <summary>The smallest and largest x (or y) value over all series.</summary>
        Friend Sub DataRange(ByVal horizontal As Boolean, ByRef min As Double, ByRef max As Double)
            min = Double.MaxValue
            max = Double.MinValue
            For Each s In seriesList
                For Each v In If(horizontal, s.XValues, s.YValues).Items
                    min = Math.Min(min, v)
                    max = Math.Max(max, v)
                Next
            Next
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If Not PlotArea().Contains(e.Location) Then Return
            For Each t In Tools.All
                If t.asTeeCursor IsNot Nothing AndAlso t.asTeeCursor.FollowMouse Then
                    cursorX = e.X
                    RaiseEvent OnCursorToolChange(Me, New ITChartEvents_OnCursorToolChangeEvent(Axis.Bottom.ValueAt(e.X)))
                    Invalidate()
                    Exit For
                End If
            Next
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            Dim plot = PlotArea()
            TextRenderer.DrawText(g, String.Join(vbCrLf, Header.Text.Lines), Font, New Rectangle(0, 4, Width, plot.Top - 4), ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.NoPrefix)
            g.DrawRectangle(Pens.Gray, plot)
            For Each ax In Axis.All
                ax.Draw(g, Font)
            Next
            g.SetClip(plot)
            For Each s In seriesList
                For i = 1 To s.Count - 1
                    Dim c = If(s.Colors(i) = TeeChart.EConstants.clTeeColor, s.SeriesColor, ColorTranslator.FromOle(CInt(s.Colors(i))))
                    Using p As New Pen(c, 2)
                        g.DrawLine(p, Axis.Bottom.CalcXPosValue(s.XValues.Value(i - 1)), Axis.Left.CalcYPosValue(s.YValues.Value(i - 1)),
                                   Axis.Bottom.CalcXPosValue(s.XValues.Value(i)), Axis.Left.CalcYPosValue(s.YValues.Value(i)))
                    End Using
                Next
                For i = 0 To s.Count - 1
                    If s.Labels(i) <> "" Then g.DrawString(s.Labels(i), Font, Brushes.Black, Axis.Bottom.CalcXPosValue(s.XValues.Value(i)), Axis.Left.CalcYPosValue(s.YValues.Value(i)))
                Next
            Next
            If cursorX >= 0 Then g.DrawLine(Pens.DimGray, cursorX, plot.Top, cursorX, plot.Bottom)
            g.ResetClip()
            For Each t In Tools.All
                If t.asAnnotation IsNot Nothing AndAlso t.asAnnotation.Text <> "" Then
                    Dim shape = t.asAnnotation.Shape
                    Dim size = TextRenderer.MeasureText(t.asAnnotation.Text, Font)
                    Dim box = New Rectangle(If(shape.CustomPosition, shape.Left, plot.Left + 4), If(shape.CustomPosition, shape.Top, plot.Top + 4), size.Width + 6, size.Height + 4)
                    Using b As New SolidBrush(ColorTranslator.FromOle(CInt(shape.Color)))
                        g.FillRectangle(b, box)
                    End Using
                    g.DrawRectangle(Pens.Black, box)
                    TextRenderer.DrawText(g, t.asAnnotation.Text, Font, New Point(box.Left + 3, box.Top + 2), Color.Black, TextFormatFlags.NoPrefix)
                End If
            Next
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' This stub's event carries only xVal; TeeChart's OnCursorToolChange also passes the cursor
    ''' tool, the pixel position, the y value, the series and the value index.
    ''' </summary>
    Public Class ITChartEvents_OnCursorToolChangeEvent
        Inherits EventArgs
        Public xVal As Double

        Public Sub New(ByVal xVal As Double)
            Me.xVal = xVal
        End Sub
    End Class
End Namespace

Namespace TeeChart

    Public Enum ESeriesClass
        scLine
    End Enum

    Public Enum EToolClass
        tcCursor
        tcAnnotate
    End Enum

    Public Enum ECursorToolStyle
        cssVertical
    End Enum

    Public Enum EConstants
        ' Above every RGB colour: a point drawn in its series' colour.
        clTeeColor = &H1000000
    End Enum

    Public Class Axes
        Private ReadOnly chart As AxTeeChart.AxTChart
        Private ReadOnly customAxes As New List(Of Axis)
        Public ReadOnly Property Left As Axis
        Public ReadOnly Property Bottom As Axis

        Friend Sub New(ByVal chart As AxTeeChart.AxTChart)
            Me.chart = chart
            _Left = New Axis(chart, False)
            _Bottom = New Axis(chart, True)
        End Sub

        Public Function AddCustom(ByVal Horizontal As Boolean) As Integer
            customAxes.Add(New Axis(chart, Horizontal))
            chart.Invalidate()
            Return customAxes.Count - 1
        End Function

        Public Function Custom(ByVal Index As Integer) As Axis
            Return customAxes(Index)
        End Function

        Friend ReadOnly Property All As IEnumerable(Of Axis)
            Get
                Return {Left, Bottom}.Concat(customAxes)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' An axis spans StartPosition..EndPosition percent of the plot's width (or height, from the top)
    ''' and lies PositionPercent percent in from the plot's bottom (or left) edge.
    ''' </summary>
    Public Class Axis
        Private ReadOnly chart As AxTeeChart.AxTChart
        Private ReadOnly horizontal As Boolean
        Private automatic As Boolean = True
        Private minimum As Double
        Private maximum As Double
        Public Property StartPosition As Double = 0
        Public Property EndPosition As Double = 100
        Public Property PositionPercent As Double

        Friend Sub New(ByVal chart As AxTeeChart.AxTChart, ByVal horizontal As Boolean)
            Me.chart = chart
            Me.horizontal = horizontal
        End Sub

        Public Sub SetMinMax(ByVal AMin As Double, ByVal AMax As Double)
            automatic = False
            minimum = AMin
            maximum = AMax
            chart.Invalidate()
        End Sub

        ''' <summary>The pixel the axis line lies on: a y for a horizontal axis, an x for a vertical one.</summary>
        Public ReadOnly Property Position As Integer
            Get
                Dim r = chart.PlotArea()
                If horizontal Then Return r.Bottom - CInt(r.Height * PositionPercent / 100)
                Return r.Left + CInt(r.Width * PositionPercent / 100)
            End Get
        End Property

        Public Function CalcXPosValue(ByVal Value As Double) As Integer
            Return CalcPos(Value)
        End Function

        Public Function CalcYPosValue(ByVal Value As Double) As Integer
            Return CalcPos(Value)
        End Function

        Private Sub Range(ByRef min As Double, ByRef max As Double)
            If automatic Then chart.DataRange(horizontal, min, max) Else min = minimum : max = maximum
            If min > max Then min = 0 : max = 0
            If min = max Then min -= 1 : max += 1
        End Sub

        Private Sub Span(ByRef first As Double, ByRef length As Double)
            Dim r = chart.PlotArea()
            Dim full As Integer = If(horizontal, r.Width, r.Height)
            first = If(horizontal, r.Left, r.Top) + full * StartPosition / 100
            length = full * (EndPosition - StartPosition) / 100
        End Sub

        Private Function CalcPos(ByVal value As Double) As Integer
            Dim min, max, first, length As Double
            Range(min, max)
            Span(first, length)
            Dim part = (value - min) / (max - min)
            Return CInt(If(horizontal, first + part * length, first + length - part * length))
        End Function

        Friend Function ValueAt(ByVal pixel As Integer) As Double
            Dim min, max, first, length As Double
            Range(min, max)
            Span(first, length)
            Dim part = (pixel - first) / length
            Return min + If(horizontal, part, 1 - part) * (max - min)
        End Function

        Friend Sub Draw(ByVal g As Graphics, ByVal font As Font)
            Dim min, max, first, length As Double
            Range(min, max)
            Span(first, length)
            Dim p = Position
            ' The axis always gets five evenly spaced labels from min to max in this stub;
            ' TeeChart picks the label step itself from the range and the room it has.
            For k = 0 To 4
                Dim v = min + k * (max - min) / 4
                Dim at = CalcPos(v)
                Dim label = v.ToString("0.##")
                If horizontal Then
                    g.DrawLine(Pens.Black, at, p, at, p + 4)
                    TextRenderer.DrawText(g, label, font, New Point(at - TextRenderer.MeasureText(label, font).Width \ 2, p + 5), Color.Black)
                Else
                    g.DrawLine(Pens.Black, p - 4, at, p, at)
                    TextRenderer.DrawText(g, label, font, New Point(p - 6 - TextRenderer.MeasureText(label, font).Width, at - font.Height \ 2), Color.Black)
                End If
            Next
            If horizontal Then
                g.DrawLine(Pens.Black, CInt(first), p, CInt(first + length), p)
            Else
                g.DrawLine(Pens.Black, p, CInt(first), p, CInt(first + length))
            End If
        End Sub
    End Class

    ''' <summary>A line series; its points are kept in x order, so the line runs from left to right.</summary>
    Public Class Series
        Private ReadOnly chart As AxTeeChart.AxTChart
        Friend ReadOnly SeriesColor As Color
        Friend ReadOnly Colors As New List(Of UInteger)
        Friend ReadOnly Labels As New List(Of String)
        Public ReadOnly Property XValues As New ValueList
        Public ReadOnly Property YValues As New ValueList

        Friend Sub New(ByVal chart As AxTeeChart.AxTChart, ByVal color As Color)
            Me.chart = chart
            SeriesColor = color
        End Sub

        Public Function AddXY(ByVal AX As Double, ByVal AY As Double, ByVal AXLabel As String, ByVal Value As UInteger) As Integer
            Dim i = XValues.Items.Count
            While i > 0 AndAlso XValues.Items(i - 1) > AX
                i -= 1
            End While
            XValues.Items.Insert(i, AX)
            YValues.Items.Insert(i, AY)
            Labels.Insert(i, AXLabel)
            Colors.Insert(i, Value)
            chart.Invalidate()
            Return i
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return XValues.Items.Count
            End Get
        End Property

        Public ReadOnly Property FirstValueIndex As Integer
            Get
                Return If(Count = 0, -1, 0)
            End Get
        End Property

        Public ReadOnly Property LastValueIndex As Integer
            Get
                Return Count - 1
            End Get
        End Property
    End Class

    Public Class ValueList
        Friend ReadOnly Items As New List(Of Double)

        Public Function Value(ByVal Index As Integer) As Double
            Return Items(Index)
        End Function
    End Class

    Public Class ToolList
        Friend ReadOnly All As New List(Of Tool)

        Public Function Add(ByVal ToolClass As EToolClass) As Integer
            All.Add(New Tool(ToolClass))
            Return All.Count - 1
        End Function

        Public Function Items(ByVal Index As Integer) As Tool
            Return All(Index)
        End Function
    End Class

    Public Class Tool
        Public ReadOnly Property asTeeCursor As CursorTool
        Public ReadOnly Property asAnnotation As AnnotationTool

        Friend Sub New(ByVal toolClass As EToolClass)
            If toolClass = EToolClass.tcCursor Then _asTeeCursor = New CursorTool Else _asAnnotation = New AnnotationTool
        End Sub
    End Class

    Public Class CursorTool
        Public Property FollowMouse As Boolean
        Public Property Style As ECursorToolStyle
    End Class

    Public Class AnnotationTool
        Public Property Text As String = ""
        Public ReadOnly Property Shape As New ShapePanel
    End Class

    ''' <summary>The annotation's box; colours are OLE colours (&amp;HBBGGRR).</summary>
    Public Class ShapePanel
        Public Property Color As UInteger = &HFFFFFFUI
        Public Property CustomPosition As Boolean
        Public Property Left As Integer
        Public Property Top As Integer

        Public ReadOnly Property vbRed As UInteger
            Get
                Return &HFFUI
            End Get
        End Property
    End Class

    Public Class Titles
        Public ReadOnly Property Text As New Strings
    End Class

    Public Class Strings
        Friend ReadOnly Lines As New List(Of String)

        Public Property ControlDefault(ByVal Index As Integer) As String
            Get
                Return Lines(Index)
            End Get
            Set(ByVal value As String)
                While Lines.Count <= Index
                    Lines.Add("")
                End While
                Lines(Index) = value
            End Set
        End Property
    End Class
End Namespace
