' Stand-in for System.Windows.Forms.DataVisualization.Charting, whose Mono build is an empty shell
' and which no served package brings for net48. It holds only the members that UCWeightDiagram
' uses: DataBind fills the series from the data source, FinancialFormula computes the exponential
' forecast, and OnPaint draws the chart plainly. Members that only carry style are plain properties.

Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace System.Windows.Forms.DataVisualization.Charting

#Region "Enums"
    Public Enum ChartDashStyle
        Solid
        Dash
        DashDot
    End Enum

    Public Enum Docking
        Bottom
    End Enum

    Public Enum LegendStyle
        Row
    End Enum

    Public Enum AreaAlignmentOrientations
        Vertical
    End Enum

    Public Enum GradientStyle
        DiagonalLeft
    End Enum

    Public Enum ChartImageWrapMode
        Unscaled
    End Enum

    Public Enum ChartImageAlignmentStyle
        Center
    End Enum

    Public Enum SeriesChartType
        Line
        Spline
    End Enum

    Public Enum MarkerStyle
        Square
    End Enum

    Public Enum FinancialFormula
        Forecasting
    End Enum
#End Region

#Region "Chart elements"
    Public MustInherit Class ChartNamedElement
        Public Property Name As String
        ' The chart that holds the element, set when it is added to one of the chart's collections.
        Friend Chart As Chart
    End Class

    Public Class ChartElementCollection(Of T As {ChartNamedElement, New})
        Inherits Collection(Of T)

        Private ReadOnly Owner As Chart

        Friend Sub New(ByVal owner As Chart)
            Me.Owner = owner
        End Sub

        Public Overloads Function Add(ByVal name As String) As T
            Dim item As New T With {.Name = name}
            Add(item)
            Return item
        End Function

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As T)
            item.Chart = Owner
            MyBase.InsertItem(index, item)
        End Sub
    End Class

    Public Class Title
        Inherits ChartNamedElement

        Private TitleText As String = ""
        Public Property Text As String
            Get
                Return TitleText
            End Get
            Set(ByVal value As String)
                TitleText = value
                ' A new title is drawn at once, even when no data is bound again.
                Chart?.Invalidate()
            End Set
        End Property
        Public Property Font As New Font("Microsoft Sans Serif", 8)
        Public Property ForeColor As Color = Color.Black
        Public Property BackColor As Color
        Public Property BorderColor As Color
        Public Property Alignment As ContentAlignment
    End Class

    Public Class ElementPosition
        Public Property Auto As Boolean = True
    End Class

    Public Class Legend
        Inherits ChartNamedElement

        Public ReadOnly Property Position As New ElementPosition
        Public Property Docking As Docking
        Public Property Alignment As StringAlignment
        Public Property BackColor As Color
        Public Property IsDockedInsideChartArea As Boolean
        Public Property Font As New Font("Microsoft Sans Serif", 8)
        Public Property LegendStyle As LegendStyle
        Public Property BorderWidth As Integer = 1
        Public Property BorderDashStyle As ChartDashStyle
        Public Property BorderColor As Color
        Public Property ShadowColor As Color
        Public Property ShadowOffset As Integer
    End Class

    Public Class Grid
        Public Property Enabled As Boolean = True
        Public Property LineDashStyle As ChartDashStyle
        Public Property LineColor As Color = Color.Black
    End Class

    Public Class LabelStyle
        Public Property Angle As Integer
        Public Property Format As String = ""
    End Class

    Public Class Axis
        Public ReadOnly Property MajorGrid As New Grid
        Public ReadOnly Property LabelStyle As New LabelStyle
        Public Property Interval As Double
        Public Property Minimum As Double = Double.NaN
        Public Property Maximum As Double = Double.NaN
    End Class

    Public Class Area3DStyle
        Public Property Enable3D As Boolean
    End Class

    Public Class ChartArea
        Inherits ChartNamedElement

        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public ReadOnly Property Area3DStyle As New Area3DStyle
        Public Property AlignmentOrientation As AreaAlignmentOrientations
        Public Property BorderDashStyle As ChartDashStyle
        Public Property BackColor As Color = Color.White
        Public Property BackSecondaryColor As Color
        Public Property BackGradientStyle As GradientStyle
        Public Property ShadowColor As Color
        Public Property ShadowOffset As Integer
        Public Property BackImage As String = ""
        Public Property BackImageWrapMode As ChartImageWrapMode
        Public Property BackImageAlignment As ChartImageAlignmentStyle
    End Class

    Public Class DataPoint
        Public Property XValue As Double
        Public Property YValues As Double()

        Public Sub New(ByVal x As Double, ByVal y As Double)
            XValue = x
            YValues = {y}
        End Sub
    End Class

    Public Class Series
        Inherits ChartNamedElement

        Public ReadOnly Property Points As New List(Of DataPoint)
        Public Property ChartArea As String = ""
        Public Property Legend As String = ""
        Public Property XValueMember As String = ""
        Public Property YValueMembers As String = ""
        Public Property IsVisibleInLegend As Boolean = True
        Public Property LegendText As String = ""
        Public Property ChartType As SeriesChartType
        Public Property Color As Color = Color.SteelBlue
        Public Property ToolTip As String = ""
        Public Property BorderWidth As Integer = 1
        Public Property BorderDashStyle As ChartDashStyle
        Public Property MarkerStyle As MarkerStyle
        Public Property MarkerColor As Color
        Public Property MarkerSize As Integer
        Public Property MarkerBorderWidth As Integer
        Public Property MarkerBorderColor As Color
        Public Property IsValueShownAsLabel As Boolean
        Public Property LabelBackColor As Color
        Public Property LabelForeColor As Color = Color.Black
        Public Property LabelBorderDashStyle As ChartDashStyle
        Public Property LabelBorderColor As Color
        Public Property LabelBorderWidth As Integer
        Public Property LabelFormat As String = ""
        Public Property ShadowColor As Color
        Public Property ShadowOffset As Integer
    End Class
#End Region

#Region "Data manipulator"
    Public Class DataManipulator
        ''' <summary>
        ''' Forecasting with "Exponential,period,..." fits y = a·e^(b·x) to the input by least squares
        ''' on ln y and writes the fitted values at the input's X values and period steps further,
        ''' one step being the mean spacing of the input's X values. The error-band flags are not
        ''' used, so the output has no bands.
        ''' </summary>
        Public Sub FinancialFormula(ByVal formulaName As FinancialFormula, ByVal parameters As String, ByVal inputSeries As Series, ByVal outputSeries As Series)
            Dim Args As String() = parameters.Split(","c)
            ' The library's Forecasting also takes Linear, Polynomial, Logarithmic and Power
            ' regression, while this stub throws for every name but Exponential.
            If Args(0).Trim <> "Exponential" Then Throw New ArgumentException("Only the exponential regression is available.", NameOf(parameters))
            Dim Period As Integer = If(Args.Length > 1, CInt(Args(1)), 1)

            Dim Points As List(Of DataPoint) = inputSeries.Points
            Dim N As Integer = Points.Count
            Dim MeanX, MeanLnY As Double
            For Each P As DataPoint In Points
                MeanX += P.XValue / N
                MeanLnY += Math.Log(P.YValues(0)) / N
            Next
            Dim Sxy, Sxx As Double
            For Each P As DataPoint In Points
                Sxy += (P.XValue - MeanX) * (Math.Log(P.YValues(0)) - MeanLnY)
                Sxx += (P.XValue - MeanX) ^ 2
            Next
            Dim B As Double = If(Sxx > 0, Sxy / Sxx, 0)
            Dim FirstX As Double = Points(0).XValue
            Dim LastX As Double = Points(N - 1).XValue
            Dim StepX As Double = If(N > 1, (LastX - FirstX) / (N - 1), 1)

            ' ln a + b·x is written as mean(ln y) + b·(x - mean x), which keeps date numbers small.
            outputSeries.Points.Clear()
            For Each P As DataPoint In Points
                outputSeries.Points.Add(New DataPoint(P.XValue, Math.Exp(MeanLnY + B * (P.XValue - MeanX))))
            Next
            For i As Integer = 1 To Period
                Dim X As Double = LastX + i * StepX
                outputSeries.Points.Add(New DataPoint(X, Math.Exp(MeanLnY + B * (X - MeanX))))
            Next
            outputSeries.Chart?.Invalidate()
        End Sub
    End Class
#End Region

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property ChartAreas As ChartElementCollection(Of ChartArea)
        Public ReadOnly Property Legends As ChartElementCollection(Of Legend)
        Public ReadOnly Property Series As ChartElementCollection(Of Series)
        Public ReadOnly Property Titles As ChartElementCollection(Of Title)
        Public ReadOnly Property DataManipulator As New DataManipulator
        Public Property DataSource As Object
        Public Property BorderlineDashStyle As ChartDashStyle
        Public Property BorderlineWidth As Integer = 1
        Public Property BorderlineColor As Color = Color.Black

        Public Sub New()
            ChartAreas = New ChartElementCollection(Of ChartArea)(Me)
            Legends = New ChartElementCollection(Of Legend)(Me)
            Series = New ChartElementCollection(Of Series)(Me)
            Titles = New ChartElementCollection(Of Title)(Me)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>
        ''' Each series that names YValueMembers gets one point per row of DataSource: X from
        ''' XValueMember (a date becomes its OLE automation number), Y from YValueMembers.
        ''' </summary>
        Public Sub DataBind()
            For Each S As Series In Series
                If S.YValueMembers = "" Then Continue For
                S.Points.Clear()
                ' The library also binds an IListSource such as a DataTable, but here DataSource
                ' must itself be IEnumerable, and Nothing makes the loop throw.
                For Each Row As Object In CType(DataSource, IEnumerable)
                    Dim X As Object = TypeDescriptor.GetProperties(Row)(S.XValueMember).GetValue(Row)
                    ' YValueMembers is used as one property name here, while the library splits a
                    ' comma-separated list into several Y values per point.
                    Dim Y As Object = TypeDescriptor.GetProperties(Row)(S.YValueMembers).GetValue(Row)
                    S.Points.Add(New DataPoint(If(TypeOf X Is Date, CDate(X).ToOADate, CDbl(X)), CDbl(Y)))
                Next
            Next
            Invalidate()
        End Sub

#Region "Painting"
        Private Shared Function MakePen(ByVal color As Color, ByVal width As Integer, ByVal style As ChartDashStyle) As Pen
            Dim P As New Pen(color, Math.Max(width, 1))
            If style = ChartDashStyle.Dash Then P.DashStyle = DashStyle.Dash
            If style = ChartDashStyle.DashDot Then P.DashStyle = DashStyle.DashDot
            Return P
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim G As Graphics = e.Graphics
            G.SmoothingMode = SmoothingMode.AntiAlias
            G.Clear(BackColor)
            Using BorderPen As Pen = MakePen(BorderlineColor, BorderlineWidth, BorderlineDashStyle)
                G.DrawRectangle(BorderPen, 0, 0, Width - 1, Height - 1)
            End Using

            Dim Top As Single = 5
            ' Only the first title is drawn, while the library draws every title in Titles.
            If Titles.Count > 0 Then
                With Titles(0)
                    Dim TitleSize As SizeF = G.MeasureString(.Text, .Font)
                    Using TitleBrush As New SolidBrush(.ForeColor)
                        G.DrawString(.Text, .Font, TitleBrush, (Width - TitleSize.Width) / 2, Top)
                    End Using
                    Top += TitleSize.Height + 5
                End With
            End If
            If ChartAreas.Count = 0 Then Return

            ' Only the first chart area is drawn, and every series is drawn into it.
            ' Series.ChartArea and Series.Legend are never read here, unlike the library, which
            ' places each series in the area it names.
            Dim Area As ChartArea = ChartAreas(0)
            Dim Plot As New RectangleF(75, Top + 5, Width - 95, Height - Top - 90)
            If Plot.Width < 10 OrElse Plot.Height < 10 Then Return
            Using AreaBrush As New SolidBrush(Area.BackColor)
                G.FillRectangle(AreaBrush, Plot)
            End Using
            DrawBackImage(G, Area.BackImage, Plot)

            ' The ranges: Y from the axis when it is set, else from the points; X from all points.
            Dim AllPoints As New List(Of DataPoint)
            For Each S As Series In Series
                AllPoints.AddRange(S.Points)
            Next
            Dim MinY As Double = Area.AxisY.Minimum
            Dim MaxY As Double = Area.AxisY.Maximum
            If Double.IsNaN(MinY) Then MinY = If(AllPoints.Count > 0, AllPoints.Min(Function(P) P.YValues(0)), 0)
            If Double.IsNaN(MaxY) Then MaxY = If(AllPoints.Count > 0, AllPoints.Max(Function(P) P.YValues(0)), 1)
            If MaxY <= MinY Then MaxY = MinY + 1
            Dim MinX As Double = If(AllPoints.Count > 0, AllPoints.Min(Function(P) P.XValue), 0)
            Dim MaxX As Double = If(AllPoints.Count > 0, AllPoints.Max(Function(P) P.XValue), 1)
            If MaxX <= MinX Then MinX -= 1 : MaxX += 1
            Dim ToScreen As Func(Of Double, Double, PointF) =
                Function(X, Y) New PointF(CSng(Plot.Left + (X - MinX) / (MaxX - MinX) * Plot.Width),
                                          CSng(Plot.Bottom - (Y - MinY) / (MaxY - MinY) * Plot.Height))

            DrawAxes(G, Area, Plot, MinX, MaxX, MinY, MaxY, ToScreen)
            ' Lines first, inside the area; then markers and value labels of the points in the Y range.
            G.SetClip(Plot)
            For Each S As Series In Series
                Dim Screen As PointF() = S.Points.Select(Function(P) ToScreen(P.XValue, P.YValues(0))).ToArray
                Using LinePen As Pen = MakePen(S.Color, S.BorderWidth, S.BorderDashStyle)
                    ' Spline series are drawn as straight segments here, where the library draws a
                    ' smoothed curve.
                    If Screen.Length > 1 Then G.DrawLines(LinePen, Screen)
                End Using
            Next
            G.ResetClip()
            For Each S As Series In Series
                Dim Shown As List(Of DataPoint) = S.Points.Where(Function(P) P.YValues(0) >= MinY AndAlso P.YValues(0) <= MaxY).ToList
                If S.MarkerSize > 0 Then DrawMarkers(G, S, Shown.Select(Function(P) ToScreen(P.XValue, P.YValues(0))).ToArray)
                If S.IsValueShownAsLabel Then DrawValueLabels(G, S, Shown, ToScreen)
            Next
            If Legends.Count > 0 Then DrawLegend(G, Legends(0), Plot)
        End Sub

        ''' <summary>
        ''' The path may be built with "\", so it is opened through a FileStream, which Mono maps
        ''' with MONO_IOMAP, rather than through Image.FromFile. A file that cannot be read is left out.
        ''' </summary>
        Private Shared Sub DrawBackImage(ByVal g As Graphics, ByVal path As String, ByVal plot As RectangleF)
            If path = "" Then Return
            Try
                Using Stream As New IO.FileStream(path, IO.FileMode.Open, IO.FileAccess.Read), Img As Image = Image.FromStream(Stream)
                    g.DrawImage(Img, plot.Left + (plot.Width - Img.Width) / 2, plot.Top + (plot.Height - Img.Height) / 2, Img.Width, Img.Height)
                End Using
            Catch ex As Exception When TypeOf ex Is IO.IOException OrElse TypeOf ex Is ArgumentException OrElse TypeOf ex Is UnauthorizedAccessException
            End Try
        End Sub

        Private Sub DrawAxes(ByVal g As Graphics, ByVal area As ChartArea, ByVal plot As RectangleF, ByVal minX As Double, ByVal maxX As Double, ByVal minY As Double, ByVal maxY As Double, ByVal toScreen As Func(Of Double, Double, PointF))
            Using AxisPen As New Pen(ForeColor), TextBrush As New SolidBrush(ForeColor)
                ' Y is labelled at the first round step of 1, 2, 5 or 10 times a power of ten that
                ' gives at most five steps.
                Dim StepY As Double = 10 ^ Math.Floor(Math.Log10((maxY - minY) / 5))
                Dim Ratio As Double = (maxY - minY) / 5 / StepY
                StepY *= If(Ratio <= 1, 1, If(Ratio <= 2, 2, If(Ratio <= 5, 5, 10)))
                Using GridPen As Pen = MakePen(area.AxisY.MajorGrid.LineColor, 1, area.AxisY.MajorGrid.LineDashStyle)
                    ' AxisY.Interval is never read, so the Y step is always the computed one; the
                    ' library uses an interval that is set.
                    For Y As Double = Math.Ceiling(minY / StepY - 0.000001) * StepY To maxY + StepY / 1000 Step StepY
                        Dim P As PointF = toScreen(minX, Y)
                        If area.AxisY.MajorGrid.Enabled Then g.DrawLine(GridPen, plot.Left, P.Y, plot.Right, P.Y)
                        Dim Label As String = Y.ToString(area.AxisY.LabelStyle.Format)
                        Dim LabelSize As SizeF = g.MeasureString(Label, Font)
                        g.DrawString(Label, Font, TextBrush, plot.Left - LabelSize.Width - 3, P.Y - LabelSize.Height / 2)
                    Next
                End Using
                ' X labels with the dates, one every Interval days, turned by the label angle.
                Using GridPen As Pen = MakePen(area.AxisX.MajorGrid.LineColor, 1, area.AxisX.MajorGrid.LineDashStyle)
                    Dim StepX As Double = If(area.AxisX.Interval > 0, area.AxisX.Interval, 1)
                    Dim X As Double = minX
                    Do While X <= maxX + 0.001
                        Dim P As PointF = toScreen(X, minY)
                        If area.AxisX.MajorGrid.Enabled Then g.DrawLine(GridPen, P.X, plot.Top, P.X, plot.Bottom)
                        ' X labels are always read as OLE dates, and AxisX.LabelStyle.Format is
                        ' ignored, while the library formats them with that format string.
                        Dim Label As String = Date.FromOADate(X).ToShortDateString
                        Dim LabelSize As SizeF = g.MeasureString(Label, Font)
                        g.TranslateTransform(P.X, plot.Bottom + 3)
                        g.RotateTransform(area.AxisX.LabelStyle.Angle)
                        g.DrawString(Label, Font, TextBrush, If(area.AxisX.LabelStyle.Angle < 0, -LabelSize.Width, -LabelSize.Width / 2), 0)
                        g.ResetTransform()
                        X += StepX
                    Loop
                End Using
                g.DrawRectangle(AxisPen, plot.X, plot.Y, plot.Width, plot.Height)
            End Using
        End Sub

        Private Shared Sub DrawMarkers(ByVal g As Graphics, ByVal s As Series, ByVal screen As PointF())
            Using MarkerBrush As New SolidBrush(s.MarkerColor), MarkerPen As New Pen(s.MarkerBorderColor, Math.Max(s.MarkerBorderWidth, 1))
                For Each P As PointF In screen
                    g.FillRectangle(MarkerBrush, P.X - s.MarkerSize / 2.0F, P.Y - s.MarkerSize / 2.0F, s.MarkerSize, s.MarkerSize)
                    If s.MarkerBorderWidth > 0 Then g.DrawRectangle(MarkerPen, P.X - s.MarkerSize / 2.0F, P.Y - s.MarkerSize / 2.0F, s.MarkerSize, s.MarkerSize)
                Next
            End Using
        End Sub

        Private Sub DrawValueLabels(ByVal g As Graphics, ByVal s As Series, ByVal points As List(Of DataPoint), ByVal toScreen As Func(Of Double, Double, PointF))
            Using BackBrush As New SolidBrush(s.LabelBackColor), TextBrush As New SolidBrush(s.LabelForeColor), BorderPen As Pen = MakePen(s.LabelBorderColor, s.LabelBorderWidth, s.LabelBorderDashStyle)
                For Each Point As DataPoint In points
                    Dim P As PointF = toScreen(Point.XValue, Point.YValues(0))
                    Dim Label As String = Point.YValues(0).ToString(s.LabelFormat)
                    Dim LabelSize As SizeF = g.MeasureString(Label, Font)
                    Dim Box As New RectangleF(P.X - LabelSize.Width / 2, P.Y - s.MarkerSize - LabelSize.Height - 2, LabelSize.Width, LabelSize.Height)
                    g.FillRectangle(BackBrush, Box)
                    If s.LabelBorderWidth > 0 Then g.DrawRectangle(BorderPen, Box.X, Box.Y, Box.Width, Box.Height)
                    g.DrawString(Label, Font, TextBrush, Box.Location)
                Next
            End Using
        End Sub

        Private Sub DrawLegend(ByVal g As Graphics, ByVal legend As Legend, ByVal plot As RectangleF)
            Dim Shown As List(Of Series) = Series.Where(Function(S) S.IsVisibleInLegend).ToList
            If Shown.Count = 0 Then Return
            Dim ItemWidths As List(Of Single) = Shown.Select(Function(S) g.MeasureString(S.LegendText, legend.Font).Width + 35).ToList
            Dim RowHeight As Single = legend.Font.GetHeight(g) + 6
            ' The legend is always one centred row at the bottom of the plot, so Docking,
            ' Alignment and IsDockedInsideChartArea do not move it as they would in the library.
            Dim Box As New RectangleF(plot.Left + (plot.Width - ItemWidths.Sum) / 2, plot.Bottom - RowHeight - 5, ItemWidths.Sum, RowHeight)
            Using BackBrush As New SolidBrush(legend.BackColor), BorderPen As Pen = MakePen(legend.BorderColor, legend.BorderWidth, legend.BorderDashStyle), TextBrush As New SolidBrush(ForeColor)
                g.FillRectangle(BackBrush, Box)
                g.DrawRectangle(BorderPen, Box.X, Box.Y, Box.Width, Box.Height)
                Dim X As Single = Box.Left + 5
                For i As Integer = 0 To Shown.Count - 1
                    Using SwatchBrush As New SolidBrush(Shown(i).Color)
                        g.FillRectangle(SwatchBrush, X, Box.Top + RowHeight / 2 - 3, 22, 6)
                    End Using
                    g.DrawString(Shown(i).LegendText, legend.Font, TextBrush, X + 27, Box.Top + 3)
                    X += ItemWidths(i)
                Next
            End Using
        End Sub
#End Region

    End Class

End Namespace
