' Stand-in for Microsoft.VisualBasic.PowerPacks, which no served package holds: only what the
' designers of 007's OutputCtrl and of the Pnl_Debug panels of 008 and 017 use. A ShapeContainer
' is a transparent control that draws its LineShapes (X1, Y1 to X2, Y2) in its fore colour.

''' <summary>What a ShapeContainer draws.</summary>
Public MustInherit Class Shape
    Public Property Name As String

    Friend MustOverride Sub Draw(ByVal g As Graphics, ByVal pen As Pen)
End Class

''' <summary>A straight line from (X1, Y1) to (X2, Y2) in its container's coordinates.</summary>
Public Class LineShape
    Inherits Shape

    Public Property X1 As Integer
    Public Property Y1 As Integer
    Public Property X2 As Integer
    Public Property Y2 As Integer

    Friend Overrides Sub Draw(ByVal g As Graphics, ByVal pen As Pen)
        g.DrawLine(pen, X1, Y1, X2, Y2)
    End Sub
End Class

''' <summary>The control that holds and draws the shapes.</summary>
Public Class ShapeContainer
    Inherits Control

    Public ReadOnly Property Shapes As New List(Of Shape)

    Public Sub New()
        SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer, True)
        BackColor = Color.Transparent
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Using pen As New Pen(ForeColor)
            For Each s As Shape In Shapes
                s.Draw(e.Graphics, pen)
            Next
        End Using
    End Sub
End Class
