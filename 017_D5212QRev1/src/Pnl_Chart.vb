' Shows one sampled signal as a red line chart whose X window moves forward in fixed steps, with
' radio buttons that pick which of eight inputs or outputs is watched. Init sets the axis limits
' and grids through the property setters, and each setter writes straight into
' Chart.ChartAreas(0). Acquiring_data is then called once per reading: it keeps one point for
' every ScanRate calls, counts kept points in NSamples, and shifts the X range each time that
' count reaches a multiple of Chart_Interval. A parent held as a plain Object is asked to run
' ChartUpdating after a series reset and after the settings dialog closes.
Imports CommonDll

Public Class Pnl_Chart

    ''' <summary>
    ''' Number of Acquiring_data calls per plotted point; with 2, every second reading is kept.
    ''' </summary>
    Private ScanRate As UInt16 = 2
    Private TimerTick As UInt16 = 0
    ''' <summary>
    ''' Count of points plotted since the last series reset; it also serves as the X position that
    ''' drives the window shift.
    ''' </summary>
    Private NSamples As UInt64 = 0
    ''' <summary>
    ''' Width of the visible X window in samples; the string "180" is converted to the number 180
    ''' when the field is set.
    ''' </summary>
    Private Chart_Interval As UInt32 = "180"
    Private Y_Axis_Upper As String = "100"
    Private Y_Axis_Lower As String = "0"
    Private Y_Axis_MajorGrid As String = "10"
    Private Y_Axis_MinorGrid As String = "5"
    Private Y_Axis_Interval As String = "5"
    Private Y_Axis_Label As String = "Y label"
    Private X_Axis_Upper As String = "180"
    Private X_Axis_Lower As String = "0"
    Private X_Axis_MajorGrid As String = "10"
    Private X_Axis_MinorGrid As Double = "5"
    Private X_Axis_Interval As Double = "5"
    Private X_Axis_Label As String = "X label"
    Private Serie As System.Windows.Forms.DataVisualization.Charting.Series
    Private Title As String = "D5212Q"
    Private Serie_Name As String = "Current"
    Private MaxValue As Int32 = Integer.MinValue
    Private MinValue As Int32 = Integer.MaxValue
    Public Enum Monitored_Value
        Input1 = 0
        Input2 = 1
        Input3 = 2
        Input4 = 3
        Output1 = 4
        Output2 = 5
        Output3 = 6
        Output4 = 7
    End Enum
    ''' <summary>
    ''' Set only by the enum type; the selection that is read back comes from the radio buttons
    ''' through _MonitoredValue.
    ''' </summary>
    Private MonitoredValue As Monitored_Value
    ''' <summary>
    ''' Typed as Object so that ChartUpdating is called late-bound on whatever panel owns this
    ''' chart.
    ''' </summary>
    Private Parent_pnl As Object = Nothing
    Private CustomSettings As Boolean = False
    Public Event MonitoringChange(ByVal sender As Object, ByVal e As System.EventArgs)
    Private Sub Pnl_Chart_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Series_initialization(0)
    End Sub
    ''' <summary>
    ''' This is raised once when a button becomes checked, whether by mouse or keyboard.
    ''' </summary>
    Public Sub Pnl_OnAnyChange(sender As Object, e As EventArgs) Handles RB_IN4.CheckedChanged, RB_IN3.CheckedChanged, RB_IN2.CheckedChanged, RB_IN1.CheckedChanged, RB_OUT1.CheckedChanged, RB_OUT2.CheckedChanged, RB_OUT3.CheckedChanged, RB_OUT4.CheckedChanged
        ' CheckedChanged fires for the button being cleared as well as the one being set, so the
        ' Checked test keeps the event to the newly selected input or output.
        If CType(sender, RadioButton).Checked Then RaiseEvent MonitoringChange(sender, e)
    End Sub

#Region "Properties"
    Public Property _Parent() As Object
        Get
            Return Parent_pnl
        End Get
        Set(ByVal Value As Object)
            Parent_pnl = Value
            Refresh()
        End Set
    End Property
    Public Property _CustomSettings() As Boolean
        Get
            Return CustomSettings
        End Get
        Set(ByVal Value As Boolean)
            CustomSettings = Value
            Refresh()
        End Set
    End Property
    ' Serie_Name
    Public Property _Serie_name() As String
        Get
            Return Serie_Name
        End Get
        Set(ByVal Value As String)
            Serie_Name = Value
            ' This renames the series present now. Series_initialization creates a new series
            ' and gives this name to it.
            Chart.Series(0).Name = Value
            ' Needs Chart.Series to hold at least one series, which the Load handler supplies by
            ' calling Series_initialization.
            Refresh()
        End Set
    End Property
    ' Chart's Title
    Public Property _Title() As String
        Get
            Return Title
        End Get
        Set(ByVal Value As String)
            Title = Value
            Chart.Titles(0).Alignment = ContentAlignment.TopCenter
            Chart.Titles(0).Text = Value
        End Set
    End Property
    Public Property _Y_Axis_label() As String
        Get
            Return Y_Axis_Label
        End Get
        Set(ByVal Value As String)
            Y_Axis_Label = Value
            Chart.ChartAreas(0).AxisY.TitleAlignment = StringAlignment.Center
            Chart.ChartAreas(0).AxisY.Title = Value
        End Set
    End Property
    Public Property _Y_Axis_UpperLimit() As Double
        Get
            ' The field holds text, so the getter converts it back to Double; since setters round
            ' with FormatNumber, setting 2.7 reads back as 3.
            Return Y_Axis_Upper
        End Get
        Set(ByVal Value As Double)
            ' Only the stored copy is rounded to a whole number; the axis itself gets the
            ' unrounded Value.
            Y_Axis_Upper = FormatNumber(Value, 0)
            Chart.ChartAreas(0).AxisY.Maximum = Value
        End Set
    End Property
    Public Property _Y_Axis_LowerLimit() As Double
        Get
            Return Y_Axis_Lower
        End Get
        Set(ByVal Value As Double)
            Y_Axis_Lower = FormatNumber(Value, 0)
            Chart.ChartAreas(0).AxisY.Minimum = Value
        End Set
    End Property
    Public Property _Y_Axis_MajorGrid() As Double
        Get
            Return Y_Axis_MajorGrid
        End Get
        Set(ByVal Value As Double)
            Y_Axis_MajorGrid = FormatNumber(Value, 0)
            Chart.ChartAreas(0).AxisY.MajorGrid.Interval = Value
            Chart.ChartAreas(0).AxisY.MajorGrid.LineColor = Color.LightGray
            Chart.ChartAreas(0).AxisY.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Solid
            Chart.ChartAreas(0).AxisY.MajorGrid.Enabled = True
            Chart.ChartAreas(0).AxisY.MajorGrid.LineWidth = 1
        End Set
    End Property
    Public Property _Y_Axis_Interval() As Double
        Get
            Return Y_Axis_Interval
        End Get
        Set(ByVal Value As Double)
            Y_Axis_Interval = FormatNumber(Value, 0)
            Chart.ChartAreas(0).AxisY.Interval = Value
            Chart.ChartAreas(0).AxisY.IntervalType = DataVisualization.Charting.DateTimeIntervalType.Number
        End Set
    End Property
    Public Property _X_Axis_label() As String
        Get
            Return X_Axis_Label
        End Get
        Set(ByVal Value As String)
            X_Axis_Label = Value
            Chart.ChartAreas(0).AxisX.TitleAlignment = StringAlignment.Center
            Chart.ChartAreas(0).AxisX.Title = Value
        End Set
    End Property
    Public Property _X_Axis_UpperLimit() As Double
        Get
            Return X_Axis_Upper
        End Get
        Set(ByVal Value As Double)
            X_Axis_Upper = Value
            Chart.ChartAreas(0).AxisX.Maximum = Value
        End Set
    End Property
    Public Property _X_Axis_LowerLimit() As Double
        Get
            Return X_Axis_Lower
        End Get
        Set(ByVal Value As Double)
            X_Axis_Lower = Value
            Chart.ChartAreas(0).AxisX.Minimum = Value
        End Set
    End Property
    Public Property _X_Axis_MajorGrid() As Double
        Get
            Return X_Axis_MajorGrid
        End Get
        Set(ByVal Value As Double)
            X_Axis_MajorGrid = FormatNumber(Value, 0)
            Chart.ChartAreas(0).AxisX.MajorGrid.Interval = Value
            Chart.ChartAreas(0).AxisX.MajorGrid.LineColor = Color.LightGray
            Chart.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Solid
            Chart.ChartAreas(0).AxisX.MajorGrid.Enabled = True
            Chart.ChartAreas(0).AxisX.MajorGrid.LineWidth = 1
        End Set
    End Property
    Public Property _X_Axis_MinorGrid() As Double
        Get
            Return X_Axis_MinorGrid
        End Get
        Set(ByVal Value As Double)
            ' Unlike the Y minor grid setter, this one rounds the stored value and repaints the
            ' control afterwards.
            X_Axis_MinorGrid = FormatNumber(Value, 0)
            Chart.ChartAreas(0).AxisX.MinorGrid.Interval = Value
            Chart.ChartAreas(0).AxisX.MinorGrid.LineColor = Color.LightGray
            Chart.ChartAreas(0).AxisX.MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dot
            Chart.ChartAreas(0).AxisX.MinorGrid.Enabled = True
            Chart.ChartAreas(0).AxisX.MinorGrid.LineWidth = 1
            Refresh()
        End Set
    End Property
    Public Property _Y_Axis_MinorGrid() As Double
        Get
            Return Y_Axis_MinorGrid
        End Get
        Set(ByVal Value As Double)
            Y_Axis_MinorGrid = Value
            Chart.ChartAreas(0).AxisY.MinorGrid.Interval = Value
            Chart.ChartAreas(0).AxisY.MinorGrid.LineColor = Color.LightGray
            Chart.ChartAreas(0).AxisY.MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dot
            Chart.ChartAreas(0).AxisY.MinorGrid.Enabled = True
            Chart.ChartAreas(0).AxisY.MinorGrid.LineWidth = 1
        End Set
    End Property
    Public Property _X_Axis_Interval() As Double
        Get
            Return X_Axis_Interval
        End Get
        Set(ByVal Value As Double)
            X_Axis_Interval = Value
            Chart.ChartAreas(0).AxisX.Interval = Value
            Chart.ChartAreas(0).AxisX.IntervalType = DataVisualization.Charting.DateTimeIntervalType.Number
        End Set
    End Property
    Public Property _NSamples() As UInt64
        Get
            Return NSamples
        End Get
        Set(ByVal value As UInt64)
            NSamples = value
        End Set
    End Property
    Public ReadOnly Property _MonitoredValue As Monitored_Value
        Get
            ' The buttons are checked in a fixed order and the first one that is checked wins; if
            ' none is checked, Input1 is returned.
            If RB_IN1.Checked Then
                Return Monitored_Value.Input1
            ElseIf RB_IN2.Checked Then
                Return Monitored_Value.Input2
            ElseIf RB_IN3.Checked Then
                Return Monitored_Value.Input3
            ElseIf RB_IN4.Checked Then
                Return Monitored_Value.Input4
            ElseIf RB_OUT1.Checked Then
                Return Monitored_Value.Output1
            ElseIf RB_OUT2.Checked Then
                Return Monitored_Value.Output2
            ElseIf RB_OUT3.Checked Then
                Return Monitored_Value.Output3
            ElseIf RB_OUT4.Checked Then
                Return Monitored_Value.Output4
            End If
            Return Monitored_Value.Input1
        End Get
    End Property
#End Region
    ''' <summary>
    ''' Order matters: the minor grids are set before the major grids, and the X limits are set
    ''' last, so the visible window always starts at 0 and spans Chart_Interval samples whatever was
    ''' shown before.
    ''' </summary>
    Private Sub ChartConfiguration(ByVal Title As String, ByVal serie As String, ByVal X_Label As String, ByVal Y_Label As String, ByVal YLimits As PointF, ByVal MinorGrid_step As PointF, ByVal AxesInterval As PointF)

        _Title = Title
        _Serie_name = serie
        _X_Axis_label = X_Label
        _Y_Axis_label = Y_Label

        _X_Axis_Interval = AxesInterval.X
        _Y_Axis_Interval = AxesInterval.Y
        _Y_Axis_LowerLimit = YLimits.X
        _Y_Axis_UpperLimit = YLimits.Y

        _X_Axis_MinorGrid = MinorGrid_step.X
        _Y_Axis_MinorGrid = MinorGrid_step.Y

        _X_Axis_MajorGrid = AxesInterval.X
        _Y_Axis_MajorGrid = AxesInterval.Y

        ' X_Axis is mobile.
        _X_Axis_LowerLimit = 0
        _X_Axis_UpperLimit = Chart_Interval

    End Sub
    Public Sub Init(ByVal Title As String, ByVal serie As String, ByVal X_Label As String, ByVal Y_Label As String, ByVal MonitoredValue As Monitored_Value)
        Dim YLimits As PointF = New PointF(0, 0)
        Dim MinorGrid_step As PointF = New PointF(0, 0)
        Dim AxesInterval As PointF = New PointF(0, 0)

        ' Default mode fixes Y at 0 to 24500 with major lines every 2000 and minor lines every
        ' 500. Custom mode takes the Y values already stored through the properties. In both modes
        ' X keeps a major step of 30 and a minor step of 10.
        If Not _CustomSettings Then
            YLimits = New PointF(0, 24500)
            AxesInterval = New PointF(30, 2000)
            MinorGrid_step = New PointF(10, 500)
        Else
            ' Y_Axis_Upper is the stored text field, so it is converted to a number here.
            YLimits = New PointF(_Y_Axis_LowerLimit, Y_Axis_Upper)
            AxesInterval = New PointF(30, _Y_Axis_MajorGrid)
            MinorGrid_step = New PointF(10, _Y_Axis_MinorGrid)
        End If

        ChartConfiguration(Title, serie, X_Label, Y_Label, YLimits, MinorGrid_step, AxesInterval)
    End Sub

    ''' <summary>
    ''' Call once for each new reading. TimerTick counts calls, and only the call that brings it to
    ''' ScanRate adds a point. Trace with ScanRate 2: the first call resets the series because
    ''' NSamples is 0 and sets TimerTick to 1. The second call also finds NSamples still 0, so it
    ''' resets the series again, then adds its reading and sets NSamples to 1.
    ''' </summary>
    Public Sub Acquiring_data(ByVal Y_Data As Integer)

        If _NSamples = Decimal.Zero Then

            ' Starts a fresh series whose first point is this reading, so a new run does not begin
            ' from an empty line.
            Series_initialization(Y_Data)

        End If
        TimerTick += 1


        If TimerTick = ScanRate Then
            Serie.Points.AddY(Y_Data)

            ' The series is removed and added again after each new point, so the chart shows the
            ' updated Serie.
            Chart.Series.Clear()
            Chart.Series.Add(Serie)

            ' Resetting the tick counter makes the next point wait another ScanRate calls.
            TimerTick = 0

            _NSamples += Decimal.One

            Update_X_Axis_limits()
        End If
    End Sub
    ''' <summary>
    ''' Replaces any series on the chart with a new red line series named Serie_Name, whose first
    ''' point is (0, Y_Data). With no parent set, the method returns before NSamples is cleared, so
    ''' the sample count is reset only when a parent exists.
    ''' </summary>
    Public Sub Series_initialization(ByVal Y_Data As Integer)
        Chart.Series.Clear()
        Serie = New System.Windows.Forms.DataVisualization.Charting.Series
        Serie.Name = Serie_Name
        Chart.Series.Add(Serie)
        Serie.Color = Color.Red
        Serie.BorderWidth = 1
        Serie.ChartType = DataVisualization.Charting.SeriesChartType.Line
        Serie.Points.AddXY(0, Y_Data)
        If IsNothing(_Parent) Then
            Exit Sub
        Else
            ' Late-bound call, resolved at run time on the parent object.
            _Parent.ChartUpdating()
        End If
        _NSamples = 0

    End Sub

    Private Sub Update_X_Axis_limits()
        ' The window jumps by a whole page instead of scrolling one sample at a time. For example,
        ' when NSamples reaches 180 the X range becomes 180 to 360, and it stays there until
        ' NSamples reaches 360.
        If _NSamples Mod Chart_Interval = Decimal.Zero Then
            _X_Axis_LowerLimit = _NSamples
            _X_Axis_UpperLimit = _NSamples + Chart_Interval
        End If
    End Sub

    Private Sub BT_ChartCfg_Click(sender As System.Object, e As System.EventArgs) Handles BT_ChartCfg.Click
        ' The settings form is shown modally with this panel as its parent, so it can change the
        ' properties above before the parent is asked to refresh.
        Dim frm As New Chart_settings
        frm._Parent = Me
        frm.ShowDialog()
        _Parent.ChartUpdating()
    End Sub

End Class
