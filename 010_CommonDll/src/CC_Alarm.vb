''' <summary>
''' An alarm lamp: the colour box of CC_Label on its own. Its colour is _BoxColors at
''' _BoxColorIndex, shown while _ColorVisible is set.
''' </summary>
Public Class CC_Alarm
    Inherits Label

    ''' <summary>
    ''' Stays Nothing until _BoxColors is set, and while it is Nothing ControlPaint leaves BackColor
    ''' unchanged for a visible lamp.
    ''' </summary>
    Private __BoxColors As Color()
    Private __BoxColorIndex As Integer
    Private __ColorVisible As Boolean = True

    Public Sub New()
        BorderStyle = BorderStyle.Fixed3D
    End Sub

    Public Property _BoxColors() As Color()
        Get
            Return __BoxColors
        End Get
        Set(ByVal value As Color())
            __BoxColors = value
            ControlPaint()
        End Set
    End Property

    Public Property _BoxColorIndex() As Integer
        Get
            Return __BoxColorIndex
        End Get
        Set(ByVal value As Integer)
            __BoxColorIndex = value
            ControlPaint()
        End Set
    End Property

    Public Property _ColorVisible() As Boolean
        Get
            Return __ColorVisible
        End Get
        Set(ByVal value As Boolean)
            __ColorVisible = value
            ControlPaint()
        End Set
    End Property

    ''' <summary>
    ''' Hiding takes precedence over any colour. A visible lamp takes a colour only for an index
    ''' inside the array: index 2 with three colours paints the third colour, while index 3 keeps
    ''' the previous BackColor. Each setter calls this, so the array and the index may be set in
    ''' either order.
    ''' </summary>
    Private Sub ControlPaint()
        If Not __ColorVisible Then
            BackColor = SystemColors.Control
        ElseIf __BoxColors IsNot Nothing AndAlso __BoxColorIndex >= 0 AndAlso __BoxColorIndex < __BoxColors.Length Then
            BackColor = __BoxColors(__BoxColorIndex)
        End If
    End Sub
End Class
