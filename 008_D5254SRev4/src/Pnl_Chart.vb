' Plots one integer signal as a red line chart whose axis settings are stored both in private
' fields and on the chart's first chart area. Init picks Y limits and grid steps from fixed
' presets, chosen by the monitored value and the parent's input type, or reuses the stored values
' when custom settings are on. ChartConfiguration then applies them through the property setters,
' each of which writes the chart as it stores. Acquiring_data keeps one point per ScanRate calls,
' counts kept points in NSamples and moves the X window forward every Chart_Interval samples. The
' parent object, reached late-bound, supplies the input type and is asked to redraw through
' ChartUpdating.
Imports CommonDll

Public Class Pnl_Chart
#Region "Declarations"
    ''' <summary>
    ''' Number of Acquiring_data calls per plotted point: with 2, every second call adds a point and
    ''' the others are dropped.
    ''' </summary>
    Private ScanRate As UInt16 = 2
    ''' <summary>
    ''' Counts calls since the last plotted point; it goes back to 0 each time it reaches ScanRate.
    ''' </summary>
    Private TimerTick As UInt16 = 0
    ''' <summary>
    ''' Number of points plotted since the series last restarted; while it is 0, every
    ''' Acquiring_data call restarts the series.
    ''' </summary>
    Private NSamples As UInt64 = 0
    ''' <summary>
    ''' Width of the visible X window in samples; the window starts at 0 to 180 and moves forward by
    ''' 180 each time NSamples reaches a multiple of 180.
    ''' </summary>
    Private Chart_Interval As UInt32 = 180
    ''' <summary>
    ''' Several Y and X settings are stored as text formatted with FormatNumber and are turned back
    ''' into Double by the property getters, so reads return the value rounded to Ndec2Display
    ''' decimals.
    ''' </summary>
    Private Y_Axis_Upper As String
    Private Y_Axis_Lower As String
    Private Y_Axis_MajorGrid As String
    Private Y_Axis_MinorGrid As String
    Private Y_Axis_Interval As String
    Private Y_Axis_Label As String
    Private X_Axis_Upper As String
    Private X_Axis_Lower As String
    Private X_Axis_MajorGrid As String
    Private X_Axis_MinorGrid As Double
    Private X_Axis_Interval As Double
    Private X_Axis_Label As String

    ''' <summary>
    ''' The one series shown on the chart; Series_initialization replaces it, and Acquiring_data
    ''' appends points to it.
    ''' </summary>
    Private Serie As DataVisualization.Charting.Series
    Private Title As String
    Private Serie_Name As String
    Private MaxValue As Integer = Integer.MinValue
    Private MinValue As Integer = Integer.MaxValue

    Public Enum Monitored_Value
        Input
        Output
    End Enum

    Private MonitoredValue As Monitored_Value
    ''' <summary>
    ''' Late-bound parent; Init reads Pnl_Input._InputType from it and other methods call its
    ''' ChartUpdating, so it must expose both.
    ''' </summary>
    Private Parent_pnl As Object = Nothing

    ''' <summary>
    ''' When True, Init keeps the stored Y limits and grid steps instead of loading the presets.
    ''' </summary>
    Private CustomSettings As Boolean = False

    Public Event MonitoringChange(ByVal sender As Object, ByVal e As EventArgs)

#End Region


    ''' <summary>
    ''' The parent is normally still unset at load, so Series_initialization exits before calling
    ''' ChartUpdating or resetting NSamples.
    ''' </summary>
    Private Sub Pnl_Chart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' dummy init 
       
        Series_initialization(0)
    End Sub

    ''' <summary>
    ''' This passes the radio button that became checked, by mouse or keyboard, to the listener.
    ''' </summary>
    Public Sub Pnl_OnAnyChange(ByVal sender As Object, ByVal e As EventArgs) Handles RB_Input.CheckedChanged, RB_Output.CheckedChanged
        ' CheckedChanged fires for both the button being cleared and the one being set, so the
        ' test lets only the newly checked button through.
        If CType(sender, RadioButton).Checked Then RaiseEvent MonitoringChange(sender, e)
    End Sub

#Region "Properties"

    ''' <summary>
    ''' Setting it repaints the control; the value is used late-bound, so an object missing
    ''' ChartUpdating or Pnl_Input fails only when those members are called.
    ''' </summary>
    Public Property _Parent
        Get
            Return (Parent_pnl)
        End Get

        Set(ByVal value)
            Parent_pnl = value
            Me.Refresh()
        End Set
    End Property

    Public Property _CustomSettings As Boolean
        Get
            Return (CustomSettings)
        End Get

        Set(ByVal TF As Boolean)
            CustomSettings = TF
            Me.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Also renames Chart.Series(0), so a series must already be on the chart; the Load handler
    ''' adds one.
    ''' </summary>
    Public Property _Serie_name As String
        Get
            Return (Serie_Name)
        End Get

        Set(ByVal value As String)
            Serie_Name = value
            Chart.Series(0).Name = value
            Me.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Expects the chart to already hold a title at index 0.
    ''' </summary>
    Public Property _Title As String
        Get
            Return (Title)
        End Get

        Set(ByVal value As String)
            Title = value
            Chart.Titles(0).Alignment = ContentAlignment.TopCenter
            Chart.Titles(0).Text = value
        End Set
    End Property


    Public Property _Y_Axis_label As String
        Get
            Return (Y_Axis_Label)
        End Get

        Set(ByVal value As String)
            Y_Axis_Label = value
            Chart.ChartAreas(0).AxisY.TitleAlignment = StringAlignment.Center
            Chart.ChartAreas(0).AxisY.Title = value

        End Set
    End Property

    ''' <summary>
    ''' Stores the value as formatted text and writes the unrounded value to the chart's Y maximum;
    ''' the getter converts the text back to Double.
    ''' </summary>
    Public Property _Y_Axis_UpperLimit As Double
        Get
            Return (Y_Axis_Upper)
        End Get

        Set(ByVal value As Double)
            Y_Axis_Upper = FormatNumber(value, Ndec2Display)
            Chart.ChartAreas(0).AxisY.Maximum = value
        End Set
    End Property

    Public Property _Y_Axis_LowerLimit As Double
        Get
            Return (Y_Axis_Lower)
        End Get

        Set(ByVal value As Double)
            Y_Axis_Lower = FormatNumber(value, Ndec2Display)
            Chart.ChartAreas(0).AxisY.Minimum = value
        End Set
    End Property


    ''' <summary>
    ''' Besides the interval, this forces the Y major grid on as a solid light gray line one pixel
    ''' wide, so calling it always makes the grid visible.
    ''' </summary>
    Public Property _Y_Axis_MajorGrid As Double
        Get
            Return (Y_Axis_MajorGrid)
        End Get

        Set(ByVal value As Double)
            Y_Axis_MajorGrid = FormatNumber(value, Ndec2Display)
            Chart.ChartAreas(0).AxisY.MajorGrid.Interval = value
            Chart.ChartAreas(0).AxisY.MajorGrid.LineColor = Color.LightGray
            Chart.ChartAreas(0).AxisY.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Solid
            Chart.ChartAreas(0).AxisY.MajorGrid.Enabled = True
            Chart.ChartAreas(0).AxisY.MajorGrid.LineWidth = 1
        End Set
    End Property

    ''' <summary>
    ''' IntervalType Number makes the axis treat the interval as a plain number, not as a date unit.
    ''' </summary>
    Public Property _Y_Axis_Interval As Double
        Get
            Return (Y_Axis_Interval)
        End Get

        Set(ByVal value As Double)
            Y_Axis_Interval = FormatNumber(value, Ndec2Display)
            Chart.ChartAreas(0).AxisY.Interval = value
            Chart.ChartAreas(0).AxisY.IntervalType = DataVisualization.Charting.DateTimeIntervalType.Number
        End Set
    End Property

    Public Property _X_Axis_label As String
        Get
            Return (X_Axis_Label)
        End Get

        Set(ByVal value As String)
            X_Axis_Label = value
            Chart.ChartAreas(0).AxisX.TitleAlignment = StringAlignment.Center
            Chart.ChartAreas(0).AxisX.Title = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the Y limits, the X limits are stored without FormatNumber.
    ''' </summary>
    Public Property _X_Axis_UpperLimit As Double
        Get
            Return (X_Axis_Upper)
        End Get

        Set(ByVal value As Double)
            X_Axis_Upper = value
            Chart.ChartAreas(0).AxisX.Maximum = value
        End Set
    End Property

    Public Property _X_Axis_LowerLimit As Double
        Get
            Return (X_Axis_Lower)
        End Get

        Set(ByVal value As Double)
            X_Axis_Lower = value
            Chart.ChartAreas(0).AxisX.Minimum = value
        End Set
    End Property

    Public Property _X_Axis_MajorGrid As Double
        Get
            Return (X_Axis_MajorGrid)
        End Get

        Set(ByVal value As Double)
            X_Axis_MajorGrid = FormatNumber(value, Ndec2Display)
            Chart.ChartAreas(0).AxisX.MajorGrid.Interval = value
            Chart.ChartAreas(0).AxisX.MajorGrid.LineColor = Color.LightGray
            Chart.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Solid
            Chart.ChartAreas(0).AxisX.MajorGrid.Enabled = True
            Chart.ChartAreas(0).AxisX.MajorGrid.LineWidth = 1
        End Set
    End Property

    ''' <summary>
    ''' The Double field holds the FormatNumber result converted back, so it keeps only Ndec2Display
    ''' decimals, while the chart gets the exact value.
    ''' </summary>
    Public Property _X_Axis_MinorGrid As Double
        Get
            Return (X_Axis_MinorGrid)
        End Get

        Set(ByVal value As Double)
            X_Axis_MinorGrid = FormatNumber(value, Ndec2Display)
            Chart.ChartAreas(0).AxisX.MinorGrid.Interval = value
            Chart.ChartAreas(0).AxisX.MinorGrid.LineColor = Color.LightGray
            Chart.ChartAreas(0).AxisX.MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dot
            Chart.ChartAreas(0).AxisX.MinorGrid.Enabled = True
            Chart.ChartAreas(0).AxisX.MinorGrid.LineWidth = 1
            Me.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Stored without FormatNumber, unlike the X minor grid.
    ''' </summary>
    Public Property _Y_Axis_MinorGrid As Double
        Get
            Return (Y_Axis_MinorGrid)
        End Get

        Set(ByVal value As Double)
            Y_Axis_MinorGrid = value
            Chart.ChartAreas(0).AxisY.MinorGrid.Interval = value
            Chart.ChartAreas(0).AxisY.MinorGrid.LineColor = Color.LightGray
            Chart.ChartAreas(0).AxisY.MinorGrid.LineDashStyle = DataVisualization.Charting.ChartDashStyle.Dot
            Chart.ChartAreas(0).AxisY.MinorGrid.Enabled = True
            Chart.ChartAreas(0).AxisY.MinorGrid.LineWidth = 1
        End Set
    End Property


    Public Property _X_Axis_Interval As Double
        Get
            Return (X_Axis_Interval)
        End Get

        Set(ByVal value As Double)
            X_Axis_Interval = value
            Chart.ChartAreas(0).AxisX.Interval = value
            Chart.ChartAreas(0).AxisX.IntervalType = DataVisualization.Charting.DateTimeIntervalType.Number
        End Set
    End Property


    ''' <summary>
    ''' Only stores the count; the axis window moves in Update_X_Axis_limits, not here.
    ''' </summary>
    Public Property _NSamples As UInt64
        Get
            Return (NSamples)
        End Get

        Set(ByVal value As UInt64)
            NSamples = value
        End Set
    End Property

    ''' <summary>
    ''' Read from the radio buttons, not from the MonitoredValue field; Input is returned when
    ''' neither button is checked.
    ''' </summary>
    Public ReadOnly Property _MonitoredValue As Monitored_Value
        Get
            If RB_Input.Checked Then
                Return (Monitored_Value.Input)
            ElseIf RB_Output.Checked Then
                Return (Monitored_Value.Output)
            Else
                Return (Monitored_Value.Input)
            End If

        End Get

    End Property


#End Region

#Region "Functions"

    ''' <summary>
    ''' Applies every setting through the property setters. The major grid steps reuse the axis
    ''' label intervals, and the X limits always go back to 0 through Chart_Interval, so each call
    ''' restarts the visible window at sample 0.
    ''' </summary>
    Private Sub ChartConfiguration(ByVal Title As String, ByVal serie As String, ByVal X_Label As String, ByVal Y_Label As String, _
                                   ByVal YLimits As PointF, ByVal MinorGrid_step As PointF, ByVal AxesInterval As PointF)

        '' Chart Title
        _Title = Title
        ''  Serie Name
        _Serie_name = serie
        '' X axis label
        _X_Axis_label = X_Label
        '' Y axis label
        _Y_Axis_label = Y_Label

        '' X axis interval
        _X_Axis_Interval = AxesInterval.X
        '' Y axis interval
        _Y_Axis_Interval = AxesInterval.Y


        ''  Y axis lower limit
        _Y_Axis_LowerLimit = YLimits.X
        ''  Y axis upper limit
        _Y_Axis_UpperLimit = YLimits.Y


        '' X axis minor grid 
        _X_Axis_MinorGrid = MinorGrid_step.X
        '' Y axis minor grid
        _Y_Axis_MinorGrid = MinorGrid_step.Y

        ''X Axis major grid
        _X_Axis_MajorGrid = AxesInterval.X
        '' Y axis major grid
        _Y_Axis_MajorGrid = AxesInterval.Y

        '' X axis lower limit
        _X_Axis_LowerLimit = 0
        '' X axis upper limit
        _X_Axis_UpperLimit = Chart_Interval

    End Sub

    ''' <summary>
    ''' With custom settings off, Output always uses 0 to 24500 with 4000 major and 500 minor steps.
    ''' Input depends on the parent's input type. The X label step is always 30 and the X minor step
    ''' 10.
    ''' </summary>
    Public Sub Init(ByVal Title As String, ByVal serie As String, ByVal X_Label As String, ByVal Y_Label As String, ByVal MonitoredValue As Monitored_Value)

        Dim YLimits As PointF = New PointF(0, 0)
        Dim MinorGrid_step As PointF = New PointF(0, 0)
        Dim AxesInterval As PointF = New PointF(0, 0)

        If (Not (_CustomSettings)) Then
            Select Case MonitoredValue
                Case Monitored_Value.Input
                    ' For an input type other than CURRENT or VOLT, all three points stay at 0,
                    ' giving the Y axis a 0 to 0 range.
                    Select Case (_Parent.Pnl_Input._InputType)
                        Case Pnl_Input.InType.CURRENT
                            YLimits = New PointF(0, 24500)
                            AxesInterval = New PointF(30, 2000)
                            MinorGrid_step = New PointF(10, 500)
                        Case Pnl_Input.InType.VOLT
                            YLimits = New PointF(-12, 12)
                            AxesInterval = New PointF(30, 2)
                            MinorGrid_step = New PointF(10, 1)
                    End Select
                Case Monitored_Value.Output
                    YLimits = New PointF(0, 24500)
                    AxesInterval = New PointF(30, 4000)
                    MinorGrid_step = New PointF(10, 500)

            End Select
        Else
            ' Rebuilds the Y settings from the stored values, such as those left by an earlier
            ' Init or written by the settings dialog, so they pass unchanged into
            ' ChartConfiguration.
            YLimits = New PointF(_Y_Axis_LowerLimit, Y_Axis_Upper)
            AxesInterval = New PointF(30, _Y_Axis_MajorGrid)
            MinorGrid_step = New PointF(10, _Y_Axis_MinorGrid)

        End If

        ChartConfiguration(Title, serie, X_Label, Y_Label, YLimits, MinorGrid_step, AxesInterval)
      
    End Sub


    ''' <summary>
    ''' Feeds one new reading to the chart. Example with ScanRate 2: the first call restarts the
    ''' series and sets TimerTick to 1, and the second call restarts it again, plots the value and
    ''' sets NSamples to 1.
    ''' </summary>
    Public Sub Acquiring_data(ByVal Y_Data As Integer)
        If _NSamples = 0 Then
            Series_initialization(Y_Data)
        End If
        TimerTick += 1
        If (TimerTick = ScanRate) Then
            ' The same series object is taken off the chart and added back right after each new
            ' point.
            Serie.Points.AddY(Y_Data)
            Chart.Series.Clear()
            Chart.Series.Add(Serie)
            TimerTick = 0
            _NSamples += 1
            ' Runs after the increment, so the window shifts as soon as the count reaches a
            ' multiple of Chart_Interval.
            Update_X_Axis_limits()
        End If
    End Sub


    ''' <summary>
    ''' Replaces the series with a fresh red line holding one point, Y_Data at X 0. The series name
    ''' comes from the stored field, so it may be empty before _Serie_name is set.
    ''' </summary>
    Public Sub Series_initialization(ByVal Y_Data As Integer)
        Chart.Series.Clear()
        Serie = New DataVisualization.Charting.Series
        Serie.Name = Serie_Name
        Chart.Series.Add(Serie)
        Serie.Color = Color.Red
        Serie.BorderWidth = 1
        Serie.ChartType = DataVisualization.Charting.SeriesChartType.Line
        Serie.Points.AddXY(0, Y_Data)
        ' Without a parent, the method returns before ChartUpdating and before resetting NSamples,
        ' so the sample count is left as it was.
        If (IsNothing(_Parent)) Then
            Exit Sub
        End If
        _Parent.ChartUpdating()
       
        _NSamples = 0
    End Sub

    Private Sub Update_X_Axis_limits()
        ' Example: at NSamples 180, 180 Mod 180 is 0, so the window becomes 180 to 360; at 181 the
        ' remainder is 1 and the limits stay the same.
        Dim Ident = _NSamples Mod CULng(Chart_Interval)
        If Ident = 0 Then
            _X_Axis_LowerLimit = _NSamples
            _X_Axis_UpperLimit = _NSamples + Chart_Interval
        End If
    End Sub


#End Region

#Region "Event Handlers"

    ''' <summary>
    ''' Opens the settings dialog modally with this panel as its parent, so the dialog can read and
    ''' write these properties before it closes.
    ''' </summary>
    Private Sub BT_ChartCfg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_ChartCfg.Click
        Dim Dialog As New Chart_settings
        Dialog._Parent = Me
        Dialog.ShowDialog()
        ' Runs after the dialog closes, so the parent redraws with any changed settings; this
        ' needs _Parent to be set.
        _Parent.ChartUpdating()

    End Sub

    Private Sub Pnl_OnAnyChange(ByVal sender As Object, ByVal e As MouseEventArgs) Handles RB_Input.MouseClick, RB_Output.MouseClick

    End Sub

#End Region

#Region "UserDefinedEvents"


#End Region

End Class
