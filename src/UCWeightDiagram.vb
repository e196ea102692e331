' Shows one calendar month of the shared weight records as a line chart with an exponential trend
' curve, chosen through a year and a month combo box. OnLoad fills the combos from the range of
' saved dates, creates a date-sorted DataView over DtWeight, styles the chart and adds the trend
' series; SetWeightsFilter depends on both, so OnLoad must run first. Each committed combo
' selection calls SetWeightsFilter, which narrows the view to that month, fits the y-axis through
' the ModAppData helpers, rebinds the chart and recomputes the trend.
Imports System.Windows.Forms.DataVisualization.Charting

Public Class UCWeightDiagram

    ''' <summary>
    ''' Shares the rows of MyDSWeight.DtWeight; sorting on W_Date keeps the chart points in date
    ''' order, and the RowFilter selects the shown month.
    ''' </summary>
    Dim DvWeights As DataView
    'property for containing controls
    Public Property TitleText As String
        Get
            ' The title properties pass straight through to the LabTitel label so that a
            ' containing form can set them.
            TitleText = LabTitel.Text
        End Get
        Set(value As String)
            LabTitel.Text = value
        End Set
    End Property
    Public Property TitleForeColor As Color
        Get
            TitleForeColor = LabTitel.ForeColor
        End Get
        Set(value As Color)
            LabTitel.ForeColor = value
        End Set
    End Property
    Public Property TitleBackColor As Color
        Get
            TitleBackColor = LabTitel.BackColor
        End Get
        Set(value As Color)
            LabTitel.BackColor = value
        End Set
    End Property

    Sub SetWeightsFilter()
        Dim R As String = "W_Date >= #{0}/01/{1}# AND W_Date <= #{2}/{3}/{4}#"
        ' CbYear.Text is converted to the year number; for February 2024 (SelectedIndex 1) this
        ' gives 29, so the filter becomes W_Date >= #2/01/2024# AND W_Date <= #2/29/2024#.
        Dim Days As Integer = DateTime.DaysInMonth(CbYear.Text, Me.CbMonth.SelectedIndex + 1)
        R = String.Format(R, (Me.CbMonth.SelectedIndex + 1).ToString, CbYear.Text, (Me.CbMonth.SelectedIndex + 1).ToString, Days.ToString, CbYear.Text)
        ' Dates inside # delimiters in a DataView expression are read month first whatever the
        ' culture, which matches the month/day/year layout built above.
        DvWeights.RowFilter = R
        ChtWeight.Titles(0).Text = String.Format(My.Resources.Language.Cht_Recording, CbMonth.Text, CbYear.Text)
        ' The same filter string goes to GetMinimumWeight and GetMaximumWeight, so the axis spans
        ' only the shown month, padded by 0.1 on each side; a month without records gives 0, so
        ' the axis runs from -0.1 to 0.1.
        ChtWeight.ChartAreas(0).AxisY.Minimum = GetMinimumWeight(R) - 0.1
        ChtWeight.ChartAreas(0).AxisY.Maximum = GetMaximumWeight(R) + 0.1
        ' Forecasting needs at least two points. Below that the trend series is emptied.
        ChtWeight.DataBind()
        If DvWeights.Count >= 2 Then
            ' Uses exponential regression to forecast one period ahead, without approximation or
            ' forecast error bands, reading Series(0) and writing the curve into the TrendLine
            ' series.
            ChtWeight.DataManipulator.FinancialFormula(DataVisualization.Charting.FinancialFormula.Forecasting, "Exponential,1,false,false", ChtWeight.Series(0), ChtWeight.Series(1))
        Else
            ChtWeight.Series(1).Points.Clear()
        End If
    End Sub
    Protected Overrides Sub OnLoad(e As EventArgs)
        LabYear.Text = My.Resources.Language.App_Year & ":"
        LabMonth.Text = My.Resources.Language.App_Month & ":"

        ' Month
        CbMonth.Items.AddRange(Application.CurrentCulture.DateTimeFormat.MonthNames)
        'delete empty month
        CbMonth.Items.RemoveAt(12)

        ' With no records the combos offer only the current year and month; otherwise every year
        ' from the first to the last saved date is listed, and the last saved month is
        ' preselected.
        If MyDSWeight.DtWeight.Count = 0 Then
            CbYear.Items.Add(Now.Year)
            CbYear.SelectedIndex = 0
            CbMonth.SelectedIndex = Now.Month - 1
        Else
            Dim D1 As Date = GetFirstSavedDate()
            Dim D2 As Date = GetLastSavedDate()
            For i As Integer = D1.Year To D2.Year
                CbYear.Items.Add(i)
            Next
            CbYear.SelectedIndex = CbYear.Items.Count - 1
            CbMonth.SelectedIndex = D2.Month - 1
        End If

        ' Created after the combos are filled and before the chart is bound, because DataSource
        ' and SetWeightsFilter both use it.
        DvWeights = New DataView With {.Table = MyDSWeight.DtWeight, .Sort = "W_Date"}

        With ChtWeight
            .BackColor = Color.FromArgb(230, 210, 120)
            .BorderlineDashStyle = ChartDashStyle.Solid
            .BorderlineWidth = 1
            .BorderlineColor = SystemColors.WindowText
            'the Title
            .Titles.Add("Working_Hours")
            With .Titles(0)
                .Font = New Font("Microsoft Sans Serif", 16, FontStyle.Regular)
                .ForeColor = Color.Black
                .BackColor = Color.Transparent
                .BorderColor = Color.Transparent
                .Alignment = ContentAlignment.BottomCenter
            End With
            'the legend
            With .Legends(0)
                .Position.Auto = True
                .Docking = DataVisualization.Charting.Docking.Bottom
                .Alignment = StringAlignment.Center
                .BackColor = Color.Transparent
                .IsDockedInsideChartArea = True
                .Font = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
                .LegendStyle = LegendStyle.Row
                .BorderWidth = 1
                .BorderDashStyle = ChartDashStyle.Solid
                .BorderColor = Color.Black
                .ShadowColor = My.Settings.MyShadowColor
                .ShadowOffset = 10
            End With
            'the area
            With .ChartAreas(0)
                'the AreaMain
                .AlignmentOrientation = DataVisualization.Charting.AreaAlignmentOrientations.Vertical
                .BorderDashStyle = ChartDashStyle.Solid
                .BackColor = Color.FromArgb(235, 215, 75)
                .BackSecondaryColor = Color.FromArgb(160, 160, 200)
                .BackGradientStyle = GradientStyle.DiagonalLeft
                'Definitions for the x-axis
                .AxisX.MajorGrid.Enabled = True
                .AxisX.LabelStyle.Angle = -45
                .AxisX.MajorGrid.LineDashStyle = ChartDashStyle.Dash
                .AxisX.MajorGrid.LineColor = SystemColors.ControlDarkDark
                .AxisX.Interval = 2

                'Definitions for the y-axis
                .AxisY.LabelStyle.Format = "0.0 kg"
                .AxisY.MajorGrid.Enabled = True
                .AxisY.MajorGrid.LineDashStyle = ChartDashStyle.Dash
                .AxisY.MajorGrid.LineColor = SystemColors.ControlDarkDark

                .Area3DStyle.Enable3D = False
                'shadow

                .ShadowColor = My.Settings.MyShadowColor
                .ShadowOffset = 10

                ' The background image is loaded from the Resources folder beside the executable,
                ' drawn at its own size and centered.
                .BackImage = My.Application.Info.DirectoryPath & "\Resources\weight3.png"
                .BackImageWrapMode = System.Windows.Forms.DataVisualization.Charting.ChartImageWrapMode.Unscaled
                .BackImageAlignment = System.Windows.Forms.DataVisualization.Charting.ChartImageAlignmentStyle.Center

            End With

            ' Binding to the DataView means the chart shows whichever rows the current filter
            ' admits, in W_Date order.
            .DataSource = DvWeights
            ' Data source members
            With .Series(0)
                .XValueMember = "W_Date"
                .YValueMembers = "W_Weight2"
                .IsVisibleInLegend = True
                .LegendText = My.Resources.Language.Cht_Weight
                .ChartType = SeriesChartType.Line
                .Color = My.Settings.MyDiagramColor
                .ToolTip = "#VAL{0.0 kg#}"

                .BorderWidth = 5
                .MarkerStyle = MarkerStyle.Square
                .MarkerColor = Color.Red
                .MarkerSize = 10

                .MarkerBorderWidth = 2
                .MarkerBorderColor = Color.Black
                .IsValueShownAsLabel = True
                .LabelBackColor = SystemColors.Window
                .LabelForeColor = SystemColors.WindowText
                .LabelBorderDashStyle = ChartDashStyle.Solid
                .LabelBorderColor = SystemColors.WindowText
                .LabelBorderWidth = 1
                .LabelFormat = "0.0"
                .ShadowColor = My.Settings.MyShadowColor
                .ShadowOffset = 10
            End With
            ' The trend series gets no data members; its points come only from the forecasting
            ' call in SetWeightsFilter, which addresses it as Series(1).
            .Series.Add("TrendLine")
            With .Series(1)
                .ChartType = SeriesChartType.Spline
                .BorderWidth = 4
                .BorderDashStyle = ChartDashStyle.DashDot
                .IsVisibleInLegend = True
                .LegendText = My.Resources.Language.Cht_Trend
                .Color = My.Settings.MyTrendColor
                .IsValueShownAsLabel = False
                .ShadowColor = My.Settings.MyShadowColor
                .ShadowOffset = 10
            End With
        End With
        ' The base OnLoad is called last, so Load handlers see the combos and the chart already
        ' set up.
        MyBase.OnLoad(e)
    End Sub

    Private Sub UCWeightDiagram_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        ' The null-conditional call covers a control disposed before OnLoad created the view.
        DvWeights?.Dispose()
    End Sub

    Private Sub CbMonth_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CbMonth.SelectionChangeCommitted
        ' Only committed user selections refilter; setting SelectedIndex in OnLoad does not raise
        ' this event.
        SetWeightsFilter()
    End Sub

    Private Sub CbYear_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CbYear.SelectionChangeCommitted
        SetWeightsFilter()
    End Sub

End Class
