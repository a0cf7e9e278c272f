' Implements a chart panel that plots a stream of integer samples as a red line and pages the X
' axis forward in fixed windows of samples. The public properties store each axis setting in a
' field and push it to the first chart area at once. Init chooses Y limits and grid steps, either
' preset by monitored value and input range or taken from the stored custom fields, and hands them
' to ChartConfiguration. Acquiring_data keeps every second call as a point and shifts the X window
' as the count grows. Series_initialization and the settings dialog both notify the late-bound
' parent through ChartUpdating.
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports System.Windows.Forms.DataVisualization.Charting

Public Class Pnl_Chart

    ''' <summary>
    ''' TimerTick starts at 1, one below ScanRate, so the very first Acquiring_data call already
    ''' plots a point; after that TimerTick restarts at 0 and one call in every ScanRate (here two)
    ''' is kept.
    ''' </summary>
    Private ScanRate As UShort = 2
    Private TimerTick As UShort = 1
    ''' <summary>
    ''' Count of points plotted since the series was last reset; it sets the X window and, at zero,
    ''' makes Acquiring_data rebuild the series.
    ''' </summary>
    Private NSamples As ULong = 0
    ''' <summary>
    ''' Width of the visible X window in samples; the window starts at 0..180 and moves by this
    ''' amount.
    ''' </summary>
    Private Chart_Interval As UInteger = 180
    ''' <summary>
    ''' These axis settings are Strings holding numbers; the setters assign them to the chart's
    ''' Double properties through implicit conversion, so a non-numeric string throws when set.
    ''' </summary>
    Private Y_Axis_Upper As String = 180
    Private Y_Axis_Lower As String = 0
    Private Y_Axis_MajorGrid As String = 10
    Private Y_Axis_MinorGrid As String = 5
    Private Y_Axis_Interval As String = 5
    Private Y_Axis_Label As String = "Y label"

    Private X_Axis_Upper As String = 180
    Private X_Axis_Lower As String = 0
    Private X_Axis_MajorGrid As String = 10
    Private X_Axis_MinorGrid As Double = 5
    Private X_Axis_Interval As Double = 5
    Private X_Axis_Label As String = "X label"

    ''' <summary>
    ''' When True, Init builds the Y axis from the stored fields instead of the presets.
    ''' </summary>
    Private CustomSettings As Boolean = False


    Private Serie As Series
    Private Title As String = "D5264S"
    Private Serie_Name As String = "Input"

    Private MaxValue As Integer = Integer.MinValue
    Private MinValue As Integer = Integer.MaxValue
    Dim MonitoredValue As Monitored_Value
    ''' <summary>
    ''' Untyped, so ChartUpdating is resolved by late binding at run time.
    ''' </summary>
    Private Parent_pnl = Nothing
    '*********** User control to manage chart ******************
    Private Sub Pnl_Chart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Creating the series here gives the chart a series at index 0, which the _Serie_name
        ' setter and so Init and ChartConfiguration need.
        Series_initialization(0)

    End Sub
    Public Event MonitoringChange(ByVal sender As Object, ByVal e As EventArgs)
    ''' <summary>
    ''' This is raised once when a button becomes checked, whether by mouse or keyboard.
    ''' </summary>
    Public Sub Pnl_OnAnyChange(ByVal sender As Object, ByVal e As EventArgs) Handles RB_Input.CheckedChanged, RB_Output.CheckedChanged
        ' The button that loses its check also raises CheckedChanged; testing Checked keeps it to
        ' one MonitoringChange per switch.
        If CType(sender, RadioButton).Checked Then
            RaiseEvent MonitoringChange(sender, e)
        End If
    End Sub

    Public Property _Parent() As Object
        Get
            Return Parent_pnl
        End Get
        Set(ByVal value As Object)
            Parent_pnl = value
            Me.Refresh()
        End Set
    End Property
    Public Property _CustomSettings() As Boolean
        Get
            Return CustomSettings
        End Get
        Set(ByVal value As Boolean)
            CustomSettings = value
            Me.Refresh()
        End Set
    End Property
    Public Property _Serie_name() As String
        Get
            Return Serie_Name
        End Get
        Set(ByVal value As String)
            Serie_Name = value
            ' Renames the chart's first series too, so it throws if the chart has no series yet.
            Chart.Series(0).Name = value
            Me.Refresh()

        End Set
    End Property
    Public Property _Title() As String
        Get
            Return Title
        End Get
        Set(ByVal value As String)
            Title = value
            ' Assumes the chart already holds a title at index 0; the same goes for ChartAreas(0)
            ' in the axis setters.
            Chart.Titles(0).Alignment = ContentAlignment.TopCenter
            Chart.Titles(0).Text = value
        End Set
    End Property
    Public Property _Y_Axis_label() As String
        Get
            Return Y_Axis_Label
        End Get
        Set(ByVal value As String)
            Y_Axis_Label = value
            Chart.ChartAreas(0).AxisY.TitleAlignment = StringAlignment.Center
            Chart.ChartAreas(0).AxisY.Title = value
        End Set
    End Property
    Public Property _Y_Axis_UpperLimit() As String
        Get
            Return Y_Axis_Upper
        End Get
        Set(ByVal value As String)
            Y_Axis_Upper = value
            Chart.ChartAreas(0).AxisY.Maximum = value

        End Set
    End Property
    Public Property _Y_Axis_LowerLimit() As String
        Get
            Return Y_Axis_Lower
        End Get
        Set(ByVal value As String)
            Y_Axis_Lower = value
            Chart.ChartAreas(0).AxisY.Minimum = value
        End Set
    End Property
    Public Property _Y_Axis_MajorGrid() As String
        Get
            Return Y_Axis_MajorGrid
        End Get
        Set(ByVal value As String)
            Y_Axis_MajorGrid = value
            ' The major grid spacing is set apart from the label interval; ChartConfiguration
            ' gives both the same value.
            Chart.ChartAreas(0).AxisY.MajorGrid.Interval = value
            Chart.ChartAreas(0).AxisY.MajorGrid.LineColor = Color.LightGray
            Chart.ChartAreas(0).AxisY.MajorGrid.LineDashStyle = ChartDashStyle.Solid
            Chart.ChartAreas(0).AxisY.MajorGrid.Enabled = True
            Chart.ChartAreas(0).AxisY.MajorGrid.LineWidth = 1
        End Set
    End Property
    Public Property _Y_Axis_Interval() As String
        Get
            Return Y_Axis_Interval
        End Get
        Set(ByVal value As String)
            Y_Axis_Interval = value
            Chart.ChartAreas(0).AxisY.Interval = value
            Chart.ChartAreas(0).AxisY.IntervalType = DateTimeIntervalType.Number

        End Set
    End Property
    'datetimeinteralyype.number para que lo trate como un double y no como un datetimeformat
    Public Property _X_Axis_label() As String
        Get
            Return X_Axis_Label
        End Get
        Set(ByVal value As String)
            X_Axis_Label = value
            Chart.ChartAreas(0).AxisX.TitleAlignment = StringAlignment.Center
            Chart.ChartAreas(0).AxisX.Title = value

        End Set
    End Property
    Public Property _X_Axis_UpperLimit() As String
        Get
            Return X_Axis_Upper
        End Get
        Set(ByVal value As String)
            X_Axis_Upper = value
            Chart.ChartAreas(0).AxisX.Maximum = value

        End Set
    End Property
    Public Property _X_Axis_LowerLimit() As String
        Get
            Return X_Axis_Lower
        End Get
        Set(ByVal value As String)
            X_Axis_Lower = value
            Chart.ChartAreas(0).AxisX.Minimum = value
        End Set
    End Property
    Public Property _X_Axis_MajorGrid() As String
        Get
            Return X_Axis_MajorGrid
        End Get
        Set(ByVal value As String)
            X_Axis_MajorGrid = value
            Chart.ChartAreas(0).AxisX.MajorGrid.Interval = value
            Chart.ChartAreas(0).AxisX.MajorGrid.LineColor = Color.LightGray
            Chart.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = ChartDashStyle.Solid
            Chart.ChartAreas(0).AxisX.MajorGrid.Enabled = True
            Chart.ChartAreas(0).AxisX.MajorGrid.LineWidth = 1
        End Set
    End Property
    Public Property _X_Axis_MinorGrid() As Double
        Get
            Return X_Axis_MinorGrid
        End Get
        Set(ByVal value As Double)
            X_Axis_MinorGrid = value
            Chart.ChartAreas(0).AxisX.MinorGrid.Interval = value
            Chart.ChartAreas(0).AxisX.MinorGrid.LineColor = Color.LightGray
            Chart.ChartAreas(0).AxisX.MinorGrid.LineDashStyle = ChartDashStyle.Dot
            Chart.ChartAreas(0).AxisX.MinorGrid.Enabled = True
            Chart.ChartAreas(0).AxisX.MinorGrid.LineWidth = 1
            Me.Refresh()

        End Set
    End Property
    Public Property _Y_Axis_MinorGrid() As Double
        Get
            Return Y_Axis_MinorGrid
        End Get
        Set(ByVal value As Double)
            Y_Axis_MinorGrid = value
            Chart.ChartAreas(0).AxisY.MinorGrid.Interval = value
            Chart.ChartAreas(0).AxisY.MinorGrid.LineColor = Color.LightGray
            Chart.ChartAreas(0).AxisY.MinorGrid.LineDashStyle = ChartDashStyle.Dot
            Chart.ChartAreas(0).AxisY.MinorGrid.Enabled = True
            Chart.ChartAreas(0).AxisY.MinorGrid.LineWidth = 1

        End Set
    End Property

    Public Property _X_Axis_Interval() As Double
        Get
            Return X_Axis_Interval
        End Get
        Set(ByVal value As Double)
            X_Axis_Interval = value
            Chart.ChartAreas(0).AxisX.Interval = value
            Chart.ChartAreas(0).AxisX.IntervalType = DateTimeIntervalType.Number

        End Set
    End Property
    Public Property _NSamples() As ULong
        Get
            Return NSamples
        End Get
        Set(ByVal value As ULong)
            NSamples = value
        End Set
    End Property

    Public ReadOnly Property _MonitoredValue() As Monitored_Value
        Get
            ' With neither button checked the property falls back to Input, the same as when Input
            ' is checked.
            If (RB_Input.Checked = True) Then
                Return Monitored_Value.Input
            ElseIf (RB_Output.Checked = True) Then
                Return Monitored_Value.Output
            Else
                Return Monitored_Value.Input

            End If
        End Get
    End Property

    Public Enum Monitored_Value
        Input = 0
        Output = 1


    End Enum

    ''' <summary>
    ''' Each PointF carries an X-axis value in X and a Y-axis value in Y, except YLimits, which
    ''' carries the Y minimum in X and the Y maximum in Y.
    ''' </summary>
    Private Sub ChartConfiguration(ByVal Title As String, ByVal serie As String, ByVal X_Label As String, ByVal Y_Label As String, ByVal YLimits As System.Drawing.PointF, ByVal MinorGrid_step As System.Drawing.PointF, ByVal AxesInterval As System.Drawing.PointF)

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

        ' Major gridlines reuse the label interval, so each labelled tick gets a solid line.
        _X_Axis_MajorGrid = AxesInterval.X
        _Y_Axis_MajorGrid = AxesInterval.Y

        ' Whatever the caller passes, the X window restarts at 0..Chart_Interval, matching the
        ' sample count reset in Series_initialization.
        _X_Axis_LowerLimit = 0
        _X_Axis_UpperLimit = Chart_Interval
    End Sub

    Public Sub Init(ByVal Title As String, ByVal serie As String, ByVal X_Label As String, ByVal Y_Label As String, ByVal MonitoredValue As Monitored_Value)
        Dim YLimits As System.Drawing.PointF = New System.Drawing.PointF(0, 0)
        Dim MinorGrid_step As System.Drawing.PointF = New System.Drawing.PointF(0, 0)
        Dim AxesInterval As System.Drawing.PointF = New System.Drawing.PointF(0, 0)

        ' Presets, for example an "Unpiolar" input range: Y from 0 to 100000, a label and major
        ' line every 5000, a dotted line every 2500; X labelled every 30 samples with dots every
        ' 10. A value of Params.InRange matched by neither case leaves all three points at (0, 0).
        If Me._CustomSettings = False Then

            Select Case MonitoredValue

                Case Monitored_Value.Input
                    Select Case Params.InRange

                        Case Parameters.InputRange.Unpiolar

                            YLimits = New System.Drawing.PointF(0, 100000)
                            AxesInterval = New System.Drawing.PointF(30, 5000)
                            MinorGrid_step = New System.Drawing.PointF(10, 2500)

                        Case Parameters.InputRange.Bipolar
                            YLimits = New System.Drawing.PointF(-100000, 100000)
                            AxesInterval = New System.Drawing.PointF(30, 10000)
                            MinorGrid_step = New System.Drawing.PointF(10, 5000)

                    End Select
                Case Monitored_Value.Output
                    YLimits = New System.Drawing.PointF(0, 24500)
                    AxesInterval = New System.Drawing.PointF(30, 4000)
                    MinorGrid_step = New System.Drawing.PointF(10, 500)
            End Select
        Else

            ' Only the Y values come from the stored custom fields, converted from String to
            ' Single; the X interval and minor step stay fixed at 30 and 10.
            YLimits = New System.Drawing.PointF(_Y_Axis_LowerLimit, Y_Axis_Upper)
            AxesInterval = New System.Drawing.PointF(30, _Y_Axis_MajorGrid)
            MinorGrid_step = New System.Drawing.PointF(10, _Y_Axis_MinorGrid)


        End If


        ChartConfiguration(Title, serie, X_Label, Y_Label, YLimits, MinorGrid_step, AxesInterval)


    End Sub


    Public Sub Acquiring_data(ByVal Y_Data As Integer)

        ' A zero count means a fresh trace: the series is rebuilt and this sample becomes its
        ' first point at X = 0.
        If _NSamples = 0 Then
            Series_initialization(Y_Data)
        End If

        ' Trace with ScanRate 2: first call TimerTick 1→2, plot; next call 0→1, skip; next 1→2,
        ' plot, and so on.
        TimerTick += 1
        If TimerTick = ScanRate Then

            Serie.Points.AddY(Y_Data)
            ' Removes the series from the chart and adds it back after every new point.
            Chart.Series.Clear()
            Chart.Series.Add(Serie)

            TimerTick = 0
            _NSamples += 1
            Update_X_Axis_limits()

        End If


    End Sub
    ''' <summary>
    ''' Replaces any existing series with a new red line named Serie_Name, seeded with one point at
    ''' (0, Y_Data).
    ''' </summary>
    Public Sub Series_initialization(ByVal Y_Data As Integer)

        Chart.Series.Clear()
        Serie = New Series With {.Name = Serie_Name}
        Chart.Series.Add(Serie)
        Serie.Color = Color.Red
        Serie.BorderWidth = 1
        Serie.ChartType = SeriesChartType.Line
        Serie.Points.AddXY(0, Y_Data)

        ' With a parent assigned, its ChartUpdating runs first and the sample count then resets to
        ' 0; without one the count is left as it is.
        If Not (IsNothing(_Parent)) Then
            _Parent.ChartUpdating()
            _NSamples = 0
        End If


    End Sub
    Private Sub Update_X_Axis_limits()

        ' The window moves only when the count reaches a multiple of Chart_Interval: at 180
        ' samples it becomes 180..360, at 360 it becomes 360..540, so the axis pages rather than
        ' scrolls.
        If (_NSamples Mod Chart_Interval = 0) Then
            _X_Axis_LowerLimit = _NSamples
            _X_Axis_UpperLimit = _NSamples + Chart_Interval
        End If
    End Sub

    ''' <summary>
    ''' Opens the settings dialog modally with this panel as its parent, then calls the parent's
    ''' ChartUpdating late-bound once the dialog closes, so _Parent must already be set.
    ''' </summary>
    Private Sub BT_ChartCfg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_ChartCfg.Click
        Dim frm As Chart_settings = New Chart_settings
        frm._Parent = Me
        frm.ShowDialog()
        _Parent.ChartUpdating()

    End Sub

End Class
