<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SalaryChart
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SalaryChart))
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea2 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend2 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea3 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend3 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea4 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend4 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim LegendItem1 As System.Windows.Forms.DataVisualization.Charting.LegendItem = New System.Windows.Forms.DataVisualization.Charting.LegendItem()
        Dim LegendCell1 As System.Windows.Forms.DataVisualization.Charting.LegendCell = New System.Windows.Forms.DataVisualization.Charting.LegendCell()
        Dim Series4 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim ChartArea5 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend5 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series5 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.SalarySumParameterChart = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.SalarySumParameterChartBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DatasetSalaryChartBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DatasetSalaryChart = New CYVOVO.DatasetSalaryChart()
        Me.SalaryParameterChart = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.SalaryParameterChartBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SalaryMonthChart = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.SalaryMonthChartBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SalaryGroupChart = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.SalaryGroupChartBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SalaryPayChart = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.SalaryPayChartBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label9 = New System.Windows.Forms.Label()
        CType(Me.SalarySumParameterChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SalarySumParameterChartBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DatasetSalaryChartBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DatasetSalaryChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SalaryParameterChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SalaryParameterChartBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SalaryMonthChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SalaryMonthChartBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SalaryGroupChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SalaryGroupChartBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SalaryPayChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SalaryPayChartBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SalarySumParameterChart
        '
        resources.ApplyResources(Me.SalarySumParameterChart, "SalarySumParameterChart")
        Me.SalarySumParameterChart.BackColor = System.Drawing.Color.Transparent
        Me.SalarySumParameterChart.BorderSkin.BackColor = System.Drawing.Color.White
        Me.SalarySumParameterChart.BorderSkin.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.LeftRight
        Me.SalarySumParameterChart.BorderSkin.BackImageAlignment = System.Windows.Forms.DataVisualization.Charting.ChartImageAlignmentStyle.Center
        Me.SalarySumParameterChart.BorderSkin.BackImageWrapMode = System.Windows.Forms.DataVisualization.Charting.ChartImageWrapMode.Unscaled
        Me.SalarySumParameterChart.BorderSkin.BackSecondaryColor = System.Drawing.Color.Black
        Me.SalarySumParameterChart.BorderSkin.BorderColor = System.Drawing.Color.Transparent
        Me.SalarySumParameterChart.BorderSkin.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        Me.SalarySumParameterChart.BorderSkin.BorderWidth = 0
        Me.SalarySumParameterChart.BorderSkin.PageColor = System.Drawing.Color.Transparent
        Me.SalarySumParameterChart.CausesValidation = False
        ChartArea1.AlignmentOrientation = CType((System.Windows.Forms.DataVisualization.Charting.AreaAlignmentOrientations.Vertical Or System.Windows.Forms.DataVisualization.Charting.AreaAlignmentOrientations.Horizontal), System.Windows.Forms.DataVisualization.Charting.AreaAlignmentOrientations)
        ChartArea1.AxisX.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[True]
        ChartArea1.AxisX.InterlacedColor = System.Drawing.Color.Transparent
        ChartArea1.AxisX.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        ChartArea1.AxisX.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea1.AxisX.IsLabelAutoFit = False
        ChartArea1.AxisX.LabelAutoFitStyle = CType((((System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.StaggeredLabels) _
            Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.LabelsAngleStep30) _
            Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.WordWrap), System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles)
        ChartArea1.AxisX.LabelStyle.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        ChartArea1.AxisX.LineWidth = 2
        ChartArea1.AxisX.LogarithmBase = 100
        ChartArea1.AxisX.MajorGrid.Enabled = False
        ChartArea1.AxisX.MajorGrid.Interval = 0
        ChartArea1.AxisX.MajorGrid.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.NotSet
        ChartArea1.AxisX.MajorGrid.LineWidth = 0
        ChartArea1.AxisX.MajorTickMark.Enabled = False
        ChartArea1.AxisX.MajorTickMark.LineWidth = 0
        ChartArea1.AxisX.TitleFont = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        ChartArea1.AxisX2.TitleFont = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        ChartArea1.AxisY.IsLabelAutoFit = False
        ChartArea1.AxisY.LabelStyle.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        ChartArea1.AxisY.LabelStyle.Format = "N0"
        ChartArea1.AxisY.MajorGrid.Enabled = False
        ChartArea1.AxisY.TitleFont = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        ChartArea1.AxisY2.TitleFont = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        ChartArea1.BackColor = System.Drawing.Color.Transparent
        ChartArea1.IsSameFontSizeForAllAxes = True
        ChartArea1.Name = "ChartArea1"
        Me.SalarySumParameterChart.ChartAreas.Add(ChartArea1)
        Me.SalarySumParameterChart.Cursor = System.Windows.Forms.Cursors.Default
        Me.SalarySumParameterChart.DataSource = Me.SalarySumParameterChartBindingSource
        Legend1.Alignment = System.Drawing.StringAlignment.Far
        Legend1.AutoFitMinFontSize = 5
        Legend1.BackColor = System.Drawing.Color.Transparent
        Legend1.DockedToChartArea = "ChartArea1"
        Legend1.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Top
        Legend1.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Legend1.HeaderSeparator = System.Windows.Forms.DataVisualization.Charting.LegendSeparatorStyle.Line
        Legend1.IsDockedInsideChartArea = False
        Legend1.IsTextAutoFit = False
        Legend1.ItemColumnSeparator = System.Windows.Forms.DataVisualization.Charting.LegendSeparatorStyle.Line
        Legend1.LegendStyle = System.Windows.Forms.DataVisualization.Charting.LegendStyle.Column
        Legend1.MaximumAutoSize = 10.0!
        Legend1.Name = "Legend1"
        Legend1.TableStyle = System.Windows.Forms.DataVisualization.Charting.LegendTableStyle.Wide
        Legend1.Title = "پرسنل"
        Legend1.TitleBackColor = System.Drawing.Color.Transparent
        Legend1.TitleFont = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Legend1.TitleSeparator = System.Windows.Forms.DataVisualization.Charting.LegendSeparatorStyle.ThickGradientLine
        Legend1.TitleSeparatorColor = System.Drawing.Color.Maroon
        Me.SalarySumParameterChart.Legends.Add(Legend1)
        Me.SalarySumParameterChart.Name = "SalarySumParameterChart"
        Me.SalarySumParameterChart.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.None
        Me.SalarySumParameterChart.PaletteCustomColors = New System.Drawing.Color() {System.Drawing.Color.SteelBlue, System.Drawing.Color.Gray, System.Drawing.Color.Tan, System.Drawing.Color.DarkMagenta, System.Drawing.Color.SaddleBrown, System.Drawing.Color.Snow}
        Series1.BackImageAlignment = System.Windows.Forms.DataVisualization.Charting.ChartImageAlignmentStyle.Center
        Series1.BackImageWrapMode = System.Windows.Forms.DataVisualization.Charting.ChartImageWrapMode.Scaled
        Series1.BorderColor = System.Drawing.Color.Transparent
        Series1.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.NotSet
        Series1.ChartArea = "ChartArea1"
        Series1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Series1.IsValueShownAsLabel = True
        Series1.IsXValueIndexed = True
        Series1.LabelAngle = 1
        Series1.LabelFormat = "N0"
        Series1.LabelToolTip = "#VALX"
        Series1.Legend = "Legend1"
        Series1.LegendToolTip = "#VALX"
        Series1.MarkerBorderColor = System.Drawing.Color.Black
        Series1.MarkerBorderWidth = 10
        Series1.MarkerColor = System.Drawing.Color.Black
        Series1.MarkerStep = 10
        Series1.Name = "عنوان حقوق"
        Series1.ShadowColor = System.Drawing.Color.Silver
        Series1.XValueMember = "SeriesName"
        Series1.YValueMembers = "PayKhales"
        Me.SalarySumParameterChart.Series.Add(Series1)
        Me.SalarySumParameterChart.TextAntiAliasingQuality = System.Windows.Forms.DataVisualization.Charting.TextAntiAliasingQuality.Normal
        '
        'SalarySumParameterChartBindingSource
        '
        Me.SalarySumParameterChartBindingSource.DataMember = "SalarySumParameterChart"
        Me.SalarySumParameterChartBindingSource.DataSource = Me.DatasetSalaryChartBindingSource
        '
        'DatasetSalaryChartBindingSource
        '
        Me.DatasetSalaryChartBindingSource.DataSource = Me.DatasetSalaryChart
        Me.DatasetSalaryChartBindingSource.Position = 0
        '
        'DatasetSalaryChart
        '
        Me.DatasetSalaryChart.DataSetName = "DatasetSalaryChart"
        Me.DatasetSalaryChart.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'SalaryParameterChart
        '
        resources.ApplyResources(Me.SalaryParameterChart, "SalaryParameterChart")
        Me.SalaryParameterChart.BackColor = System.Drawing.Color.Transparent
        ChartArea2.Area3DStyle.Enable3D = True
        ChartArea2.Area3DStyle.Inclination = 40
        ChartArea2.AxisX.IsStartedFromZero = False
        ChartArea2.BackColor = System.Drawing.Color.Transparent
        ChartArea2.Name = "ChartArea1"
        Me.SalaryParameterChart.ChartAreas.Add(ChartArea2)
        Me.SalaryParameterChart.DataSource = Me.SalaryParameterChartBindingSource
        Legend2.BackColor = System.Drawing.Color.Transparent
        Legend2.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Legend2.IsTextAutoFit = False
        Legend2.Name = "Legend1"
        Me.SalaryParameterChart.Legends.Add(Legend2)
        Me.SalaryParameterChart.Name = "SalaryParameterChart"
        Me.SalaryParameterChart.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.None
        Me.SalaryParameterChart.PaletteCustomColors = New System.Drawing.Color() {System.Drawing.Color.SteelBlue, System.Drawing.Color.Gray, System.Drawing.Color.Tan, System.Drawing.Color.DarkMagenta, System.Drawing.Color.SaddleBrown, System.Drawing.Color.Snow}
        Series2.ChartArea = "ChartArea1"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Doughnut
        Series2.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Series2.IsValueShownAsLabel = True
        Series2.LabelFormat = "N0"
        Series2.LabelToolTip = "#VALX"
        Series2.Legend = "Legend1"
        Series2.Name = "Series1"
        Series2.XValueMember = "SeriesName"
        Series2.YValueMembers = "PayKhales"
        Me.SalaryParameterChart.Series.Add(Series2)
        '
        'SalaryParameterChartBindingSource
        '
        Me.SalaryParameterChartBindingSource.DataMember = "SalaryParameterChart"
        Me.SalaryParameterChartBindingSource.DataSource = Me.DatasetSalaryChart
        '
        'SalaryMonthChart
        '
        resources.ApplyResources(Me.SalaryMonthChart, "SalaryMonthChart")
        Me.SalaryMonthChart.BackColor = System.Drawing.Color.Transparent
        Me.SalaryMonthChart.BackSecondaryColor = System.Drawing.Color.Transparent
        Me.SalaryMonthChart.BorderlineColor = System.Drawing.Color.Transparent
        Me.SalaryMonthChart.BorderSkin.BackColor = System.Drawing.Color.Transparent
        Me.SalaryMonthChart.BorderSkin.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.LeftRight
        Me.SalaryMonthChart.BorderSkin.BackHatchStyle = System.Windows.Forms.DataVisualization.Charting.ChartHatchStyle.Cross
        Me.SalaryMonthChart.BorderSkin.BackImageAlignment = System.Windows.Forms.DataVisualization.Charting.ChartImageAlignmentStyle.Center
        Me.SalaryMonthChart.BorderSkin.BackImageTransparentColor = System.Drawing.Color.Transparent
        Me.SalaryMonthChart.BorderSkin.BackImageWrapMode = System.Windows.Forms.DataVisualization.Charting.ChartImageWrapMode.Unscaled
        Me.SalaryMonthChart.BorderSkin.BackSecondaryColor = System.Drawing.Color.Transparent
        Me.SalaryMonthChart.BorderSkin.BorderColor = System.Drawing.Color.Transparent
        Me.SalaryMonthChart.BorderSkin.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        Me.SalaryMonthChart.BorderSkin.PageColor = System.Drawing.Color.Transparent
        ChartArea3.Area3DStyle.Inclination = 40
        ChartArea3.Area3DStyle.IsRightAngleAxes = False
        ChartArea3.Area3DStyle.LightStyle = System.Windows.Forms.DataVisualization.Charting.LightStyle.None
        ChartArea3.Area3DStyle.PointDepth = 150
        ChartArea3.Area3DStyle.PointGapDepth = 150
        ChartArea3.Area3DStyle.WallWidth = 8
        ChartArea3.AxisX.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[True]
        ChartArea3.AxisX.LabelAutoFitStyle = CType((((((System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont) _
            Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.StaggeredLabels) _
            Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.LabelsAngleStep30) _
            Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.LabelsAngleStep45) _
            Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.WordWrap), System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles)
        ChartArea3.AxisX.LabelStyle.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        ChartArea3.AxisX.LabelStyle.Format = "N0"
        ChartArea3.AxisX.LineWidth = 0
        ChartArea3.AxisX.LogarithmBase = 3
        ChartArea3.AxisX.MajorGrid.Enabled = False
        ChartArea3.AxisX.MajorGrid.LineWidth = 2
        ChartArea3.AxisX.MajorTickMark.LineWidth = 2
        ChartArea3.AxisX.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.InsideArea
        ChartArea3.AxisX.MinorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.None
        ChartArea3.AxisX.ScaleBreakStyle.LineWidth = 3
        ChartArea3.AxisX.ScaleBreakStyle.Spacing = 2
        ChartArea3.AxisX.ScaleBreakStyle.StartFromZero = System.Windows.Forms.DataVisualization.Charting.StartFromZero.Yes
        ChartArea3.AxisX.ScaleView.SmallScrollMinSize = 0R
        ChartArea3.AxisX.ScaleView.Zoomable = False
        ChartArea3.AxisX.ScrollBar.IsPositionedInside = False
        ChartArea3.AxisX.ScrollBar.LineColor = System.Drawing.Color.Maroon
        ChartArea3.AxisX.TitleAlignment = System.Drawing.StringAlignment.Near
        ChartArea3.AxisX.TitleFont = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        ChartArea3.AxisX2.ArrowStyle = System.Windows.Forms.DataVisualization.Charting.AxisArrowStyle.SharpTriangle
        ChartArea3.AxisX2.IsInterlaced = True
        ChartArea3.AxisX2.LineColor = System.Drawing.Color.Transparent
        ChartArea3.AxisX2.LineWidth = 0
        ChartArea3.AxisX2.MajorGrid.Enabled = False
        ChartArea3.AxisX2.MajorTickMark.Enabled = False
        ChartArea3.AxisX2.ScaleBreakStyle.LineColor = System.Drawing.Color.Transparent
        ChartArea3.AxisX2.TitleFont = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        ChartArea3.AxisY.Crossing = -1.7976931348623157E+308R
        ChartArea3.AxisY.IntervalOffsetType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea3.AxisY.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea3.AxisY.LabelAutoFitStyle = CType((((((System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.IncreaseFont Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.DecreaseFont) _
            Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.StaggeredLabels) _
            Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.LabelsAngleStep30) _
            Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.LabelsAngleStep45) _
            Or System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles.WordWrap), System.Windows.Forms.DataVisualization.Charting.LabelAutoFitStyles)
        ChartArea3.AxisY.LabelStyle.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        ChartArea3.AxisY.LabelStyle.Format = "N0"
        ChartArea3.AxisY.LineColor = System.Drawing.Color.Transparent
        ChartArea3.AxisY.LineWidth = 0
        ChartArea3.AxisY.MajorGrid.Enabled = False
        ChartArea3.AxisY.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.None
        ChartArea3.AxisY.ScaleBreakStyle.LineColor = System.Drawing.Color.Transparent
        ChartArea3.AxisY.ScaleView.SmallScrollMinSizeType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea3.AxisY.TitleFont = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        ChartArea3.AxisY2.InterlacedColor = System.Drawing.Color.Transparent
        ChartArea3.AxisY2.IsMarginVisible = False
        ChartArea3.AxisY2.IsStartedFromZero = False
        ChartArea3.AxisY2.LineWidth = 0
        ChartArea3.AxisY2.MajorGrid.Enabled = False
        ChartArea3.AxisY2.MajorTickMark.Enabled = False
        ChartArea3.AxisY2.ScaleBreakStyle.BreakLineStyle = System.Windows.Forms.DataVisualization.Charting.BreakLineStyle.None
        ChartArea3.AxisY2.ScaleBreakStyle.LineColor = System.Drawing.Color.Transparent
        ChartArea3.AxisY2.ScaleBreakStyle.LineWidth = 3
        ChartArea3.AxisY2.ScaleBreakStyle.MaxNumberOfBreaks = 1
        ChartArea3.AxisY2.ScaleBreakStyle.StartFromZero = System.Windows.Forms.DataVisualization.Charting.StartFromZero.Yes
        ChartArea3.AxisY2.Title = "پرداختی"
        ChartArea3.AxisY2.TitleAlignment = System.Drawing.StringAlignment.Near
        ChartArea3.AxisY2.TitleFont = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold)
        ChartArea3.BackColor = System.Drawing.Color.Transparent
        ChartArea3.CursorX.IsUserEnabled = True
        ChartArea3.CursorY.IsUserEnabled = True
        ChartArea3.CursorY.SelectionColor = System.Drawing.Color.Maroon
        ChartArea3.Name = "ChartArea1"
        Me.SalaryMonthChart.ChartAreas.Add(ChartArea3)
        Me.SalaryMonthChart.DataSource = Me.SalaryMonthChartBindingSource
        Legend3.Alignment = System.Drawing.StringAlignment.Far
        Legend3.BackColor = System.Drawing.Color.Transparent
        Legend3.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Top
        Legend3.Font = New System.Drawing.Font("B Traffic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Legend3.HeaderSeparatorColor = System.Drawing.Color.Transparent
        Legend3.IsTextAutoFit = False
        Legend3.ItemColumnSeparator = System.Windows.Forms.DataVisualization.Charting.LegendSeparatorStyle.GradientLine
        Legend3.Name = "Legend1"
        Legend3.TitleAlignment = System.Drawing.StringAlignment.Far
        Legend3.TitleFont = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Legend3.TitleSeparator = System.Windows.Forms.DataVisualization.Charting.LegendSeparatorStyle.ThickLine
        Me.SalaryMonthChart.Legends.Add(Legend3)
        Me.SalaryMonthChart.Name = "SalaryMonthChart"
        Me.SalaryMonthChart.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.None
        Me.SalaryMonthChart.PaletteCustomColors = New System.Drawing.Color() {System.Drawing.Color.Gray, System.Drawing.Color.SteelBlue, System.Drawing.Color.Tan, System.Drawing.Color.DarkMagenta, System.Drawing.Color.SaddleBrown, System.Drawing.Color.Snow}
        Series3.ChartArea = "ChartArea1"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series3.CustomProperties = "IsXAxisQuantitative=True, LabelStyle=Top"
        Series3.EmptyPointStyle.BorderWidth = 0
        Series3.EmptyPointStyle.IsValueShownAsLabel = True
        Series3.EmptyPointStyle.IsVisibleInLegend = False
        Series3.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Series3.IsValueShownAsLabel = True
        Series3.IsXValueIndexed = True
        Series3.LabelAngle = 4
        Series3.LabelBorderWidth = 4
        Series3.LabelFormat = "N0"
        Series3.Legend = "Legend1"
        Series3.MarkerBorderColor = System.Drawing.Color.LightSlateGray
        Series3.MarkerBorderWidth = 3
        Series3.MarkerColor = System.Drawing.Color.DodgerBlue
        Series3.MarkerSize = 10
        Series3.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series3.Name = "پرداختی خالص"
        Series3.SmartLabelStyle.AllowOutsidePlotArea = System.Windows.Forms.DataVisualization.Charting.LabelOutsidePlotAreaStyle.Yes
        Series3.SmartLabelStyle.CalloutBackColor = System.Drawing.Color.Black
        Series3.SmartLabelStyle.CalloutStyle = System.Windows.Forms.DataVisualization.Charting.LabelCalloutStyle.None
        Series3.XValueMember = "SeriesName"
        Series3.YValueMembers = "PayKhales"
        Me.SalaryMonthChart.Series.Add(Series3)
        Me.SalaryMonthChart.SuppressExceptions = True
        '
        'SalaryMonthChartBindingSource
        '
        Me.SalaryMonthChartBindingSource.DataMember = "SalaryMonthChart"
        Me.SalaryMonthChartBindingSource.DataSource = Me.DatasetSalaryChartBindingSource
        '
        'SalaryGroupChart
        '
        resources.ApplyResources(Me.SalaryGroupChart, "SalaryGroupChart")
        Me.SalaryGroupChart.BackColor = System.Drawing.Color.Transparent
        Me.SalaryGroupChart.BackSecondaryColor = System.Drawing.Color.Transparent
        Me.SalaryGroupChart.BorderlineColor = System.Drawing.Color.Transparent
        ChartArea4.Area3DStyle.Inclination = 50
        ChartArea4.Area3DStyle.IsClustered = True
        ChartArea4.BackColor = System.Drawing.Color.Transparent
        ChartArea4.BackSecondaryColor = System.Drawing.Color.Transparent
        ChartArea4.BorderWidth = 0
        ChartArea4.Name = "ChartArea1"
        Me.SalaryGroupChart.ChartAreas.Add(ChartArea4)
        Me.SalaryGroupChart.DataSource = Me.SalaryGroupChartBindingSource
        Legend4.BackColor = System.Drawing.Color.Transparent
        Legend4.BackImageTransparentColor = System.Drawing.Color.Transparent
        LegendCell1.Name = "Cell1"
        LegendItem1.Cells.Add(LegendCell1)
        LegendItem1.Name = "SeriesName"
        Legend4.CustomItems.Add(LegendItem1)
        Legend4.Font = New System.Drawing.Font("B Traffic", 8.0!, System.Drawing.FontStyle.Bold)
        Legend4.IsTextAutoFit = False
        Legend4.Name = "Legend1"
        Legend4.Title = "گروه شغلی"
        Legend4.TitleAlignment = System.Drawing.StringAlignment.Near
        Legend4.TitleFont = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Legend4.TitleSeparator = System.Windows.Forms.DataVisualization.Charting.LegendSeparatorStyle.ThickGradientLine
        Legend4.TitleSeparatorColor = System.Drawing.Color.Maroon
        Me.SalaryGroupChart.Legends.Add(Legend4)
        Me.SalaryGroupChart.Name = "SalaryGroupChart"
        Me.SalaryGroupChart.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.None
        Me.SalaryGroupChart.PaletteCustomColors = New System.Drawing.Color() {System.Drawing.Color.Gray, System.Drawing.Color.SteelBlue, System.Drawing.Color.Tan, System.Drawing.Color.DarkMagenta, System.Drawing.Color.SaddleBrown, System.Drawing.Color.Snow}
        Series4.ChartArea = "ChartArea1"
        Series4.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Pie
        Series4.Color = System.Drawing.Color.Transparent
        Series4.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Series4.IsValueShownAsLabel = True
        Series4.Label = "(#PERCENT{P0})  #VAL{N0}  "
        Series4.LabelFormat = "N0"
        Series4.Legend = "Legend1"
        Series4.LegendText = "#VALX "
        Series4.MarkerBorderWidth = 3
        Series4.MarkerColor = System.Drawing.SystemColors.ActiveCaptionText
        Series4.MarkerStep = 2
        Series4.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Diamond
        Series4.Name = "Series1"
        Series4.ShadowColor = System.Drawing.Color.Gray
        Series4.SmartLabelStyle.AllowOutsidePlotArea = System.Windows.Forms.DataVisualization.Charting.LabelOutsidePlotAreaStyle.Yes
        Series4.SmartLabelStyle.IsMarkerOverlappingAllowed = True
        Series4.XValueMember = "SeriesName"
        Series4.YValueMembers = "PayKhales"
        Me.SalaryGroupChart.Series.Add(Series4)
        '
        'SalaryGroupChartBindingSource
        '
        Me.SalaryGroupChartBindingSource.DataMember = "SalaryGroupChart"
        Me.SalaryGroupChartBindingSource.DataSource = Me.DatasetSalaryChart
        '
        'SalaryPayChart
        '
        Me.SalaryPayChart.BackColor = System.Drawing.Color.Transparent
        ChartArea5.Area3DStyle.Enable3D = True
        ChartArea5.Area3DStyle.Inclination = 60
        ChartArea5.Area3DStyle.IsClustered = True
        ChartArea5.Area3DStyle.WallWidth = 2
        ChartArea5.AxisX.IsStartedFromZero = False
        ChartArea5.BackColor = System.Drawing.Color.Transparent
        ChartArea5.Name = "ChartArea1"
        Me.SalaryPayChart.ChartAreas.Add(ChartArea5)
        Me.SalaryPayChart.DataSource = Me.SalaryPayChartBindingSource
        Legend5.BackColor = System.Drawing.Color.Transparent
        Legend5.Font = New System.Drawing.Font("B Traffic", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Legend5.IsTextAutoFit = False
        Legend5.Name = "Legend1"
        Me.SalaryPayChart.Legends.Add(Legend5)
        resources.ApplyResources(Me.SalaryPayChart, "SalaryPayChart")
        Me.SalaryPayChart.Name = "SalaryPayChart"
        Me.SalaryPayChart.Palette = System.Windows.Forms.DataVisualization.Charting.ChartColorPalette.None
        Me.SalaryPayChart.PaletteCustomColors = New System.Drawing.Color() {System.Drawing.Color.SteelBlue, System.Drawing.Color.Gray}
        Series5.ChartArea = "ChartArea1"
        Series5.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Doughnut
        Series5.EmptyPointStyle.MarkerBorderWidth = 20
        Series5.EmptyPointStyle.MarkerSize = 10
        Series5.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Series5.IsValueShownAsLabel = True
        Series5.LabelFormat = "N0"
        Series5.LabelToolTip = "#VALX"
        Series5.Legend = "Legend1"
        Series5.MarkerSize = 1
        Series5.Name = "Series1"
        Series5.XValueMember = "SeriesName"
        Series5.YValueMembers = "SalaryPay"
        Me.SalaryPayChart.Series.Add(Series5)
        '
        'SalaryPayChartBindingSource
        '
        Me.SalaryPayChartBindingSource.DataMember = "SalaryPayChart"
        Me.SalaryPayChartBindingSource.DataSource = Me.DatasetSalaryChartBindingSource
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.ForeColor = System.Drawing.Color.Maroon
        Me.Label9.Name = "Label9"
        '
        'SalaryChart
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.SalaryPayChart)
        Me.Controls.Add(Me.SalaryGroupChart)
        Me.Controls.Add(Me.SalaryMonthChart)
        Me.Controls.Add(Me.SalaryParameterChart)
        Me.Controls.Add(Me.SalarySumParameterChart)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "SalaryChart"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.SalarySumParameterChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SalarySumParameterChartBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DatasetSalaryChartBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DatasetSalaryChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SalaryParameterChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SalaryParameterChartBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SalaryMonthChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SalaryMonthChartBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SalaryGroupChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SalaryGroupChartBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SalaryPayChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SalaryPayChartBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SalaryParameterChart As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents SalaryMonthChart As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents SalaryGroupChart As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents SalaryGroupChartBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DatasetSalaryChart As CYVOVO.DatasetSalaryChart
    Friend WithEvents SalaryParameterChartBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SalarySumParameterChartBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DatasetSalaryChartBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SalaryMonthChartBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SalarySumParameterChart As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents SalaryPayChart As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents SalaryPayChartBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
