' Stand-in for System.Windows.Forms.DataVisualization.Charting, whose Mono build throws
' NotImplementedException from Chart.BeginInit, ChartAreas.Add and Points.AddY; no served package
' holds it for net48. Only what the Pnl_Chart panels of 003, 008 and 017 use: the chart draws its
' first title and its series as lines over the first chart area's axis limits.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

''' <summary>
''' Any add or clear repaints; painting uses only the first title, the first chart area and each
''' series' points, colour and width, and keeps but never draws the legends, grids and axis titles
''' the library chart draws.
''' </summary>
Public Enum SeriesChartType
    Line
End Enum

Public Enum ChartDashStyle
    Solid
    Dot
End Enum

Public Enum DateTimeIntervalType
    Number
End Enum

''' <summary>A chart's list of areas, series, legends or titles: any change repaints the chart.</summary>
Public Class ChartNamedElementCollection(Of T)
    Inherits Collection(Of T)
    Private ReadOnly Owner As Control

    Friend Sub New(ByVal owner As Control)
        Me.Owner = owner
    End Sub

    Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As T)
        MyBase.InsertItem(index, item)
        Owner.Invalidate()
    End Sub

    Protected Overrides Sub ClearItems()
        MyBase.ClearItems()
        Owner.Invalidate()
    End Sub
End Class

Public Class Grid
    Public Property Enabled As Boolean
    Public Property Interval As Double
    Public Property LineColor As Color
    Public Property LineDashStyle As ChartDashStyle
    Public Property LineWidth As Integer
End Class

Public Class Axis
    Public Property Title As String
    Public Property TitleAlignment As StringAlignment
    Public Property Minimum As Double
    Public Property Maximum As Double
    Public Property Interval As Double
    Public Property IntervalType As DateTimeIntervalType
    Public ReadOnly Property MajorGrid As New Grid
    Public ReadOnly Property MinorGrid As New Grid

    ''' <summary>Where value falls between Minimum (0) and Maximum (1).</summary>
    Friend Function Fraction(ByVal value As Double) As Double
        ' Minimum and Maximum start at 0 here and never follow the data, so until Maximum is set
        ' above Minimum every point lands on the left or bottom edge; the library axis scales
        ' itself from the points when they are left unset.
        Return If(Maximum > Minimum, (value - Minimum) / (Maximum - Minimum), 0)
    End Function
End Class

Public Class ChartArea
    Public Property Name As String
    Public ReadOnly Property AxisX As New Axis
    Public ReadOnly Property AxisY As New Axis
End Class

Public Class ElementPosition
    Public Property Auto As Boolean = True
    Public Property X As Single
    Public Property Y As Single
    Public Property Width As Single
    Public Property Height As Single
End Class

Public Class Legend
    Public Property Name As String
    Public Property Font As Font
    Public Property IsTextAutoFit As Boolean
    Public ReadOnly Property Position As New ElementPosition
End Class

Public Class Title
    Public Property Name As String
    Public Property Font As Font
    Public Property Text As String
    Public Property Alignment As ContentAlignment
End Class

''' <summary>The points of a series; a point added by AddY takes the next index as its X.</summary>
Public Class DataPointCollection
    Inherits List(Of PointF)

    Public Sub AddXY(ByVal x As Double, ByVal y As Double)
        Add(New PointF(CSng(x), CSng(y)))
    End Sub

    Public Sub AddY(ByVal y As Double)
        AddXY(Count, y)
    End Sub
End Class

Public Class Series
    Public Property Name As String
    Public Property ChartArea As String
    Public Property Legend As String
    Public Property ChartType As SeriesChartType
    Public Property Color As Color = Color.Blue
    Public Property BorderWidth As Integer = 1
    Public ReadOnly Property Points As New DataPointCollection
End Class

Public Class Chart
    Inherits Control
    Implements ISupportInitialize

    Public ReadOnly Property ChartAreas As ChartNamedElementCollection(Of ChartArea)
    Public ReadOnly Property Legends As ChartNamedElementCollection(Of Legend)
    Public ReadOnly Property Series As ChartNamedElementCollection(Of Series)
    Public ReadOnly Property Titles As ChartNamedElementCollection(Of Title)

    Public Sub New()
        ChartAreas = New ChartNamedElementCollection(Of ChartArea)(Me)
        Legends = New ChartNamedElementCollection(Of Legend)(Me)
        Series = New ChartNamedElementCollection(Of Series)(Me)
        Titles = New ChartNamedElementCollection(Of Title)(Me)
        SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        If Titles.Count > 0 Then
            TextRenderer.DrawText(e.Graphics, Titles(0).Text, If(Titles(0).Font, Font), New Rectangle(0, 4, Width, 24), ForeColor, TextFormatFlags.HorizontalCenter)
        End If
        If ChartAreas.Count = 0 Then Return
        Dim area As New Rectangle(50, 30, Width - 70, Height - 60)
        e.Graphics.DrawRectangle(Pens.Gray, area)
        e.Graphics.SetClip(area)
        For Each s As Series In Series
            If s.Points.Count < 2 Then Continue For
            Dim pts = s.Points.Select(Function(p) New PointF(CSng(area.Left + area.Width * ChartAreas(0).AxisX.Fraction(p.X)),
                                                           CSng(area.Bottom - area.Height * ChartAreas(0).AxisY.Fraction(p.Y)))).ToArray()
            Using pen As New Pen(s.Color, s.BorderWidth)
                e.Graphics.DrawLines(pen, pts)
            End Using
        Next
    End Sub
End Class
