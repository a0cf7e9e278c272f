''' <summary>
''' Shows a read-only row of a color box, a caption label and a value label, laid out at fixed
''' widths of 10, 150 and 88 pixels. Only the box color is data driven: setting _BoxColors or
''' _BoxColorIndex repaints it from the array. The text, alignment and back color properties pass
''' straight through to the value label without a repaint. ControlResize runs on each Resize and
''' whenever _ColorVisible changes, stretching every child to the client height.
''' </summary>
Public Class CC_TextBoxRO

#Region " Enums"

#End Region

#Region " Public Properties"

    ' ----------------------------------------------------------------------------------
    '   Public Property Box Color Array
    '       - label is readOnly
    ' ----------------------------------------------------------------------------------
    Public Property _BoxColors() As Color()
        Get
            Return __BoxColors
        End Get
        Set(ByVal value As Color())
            __BoxColors = value
            ControlPaint()
        End Set
    End Property
    Private __BoxColors As Color()

    ' ----------------------------------------------------------------------------------
    '   Public Property Box Color Array Index
    ' ----------------------------------------------------------------------------------
    Public Property _BoxColorIndex() As Integer
        Get
            Return __BoxColorIndex
        End Get
        Set(ByVal value As Integer)
            __BoxColorIndex = value
            ' Out-of-range values are stored but ignored by ControlPaint, so the box keeps
            ' whichever color was last applied.
            ControlPaint()
        End Set
    End Property
    Private __BoxColorIndex As Integer

    ' ----------------------------------------------------------------------------------
    '   Public Property Color Visibility
    ' ----------------------------------------------------------------------------------
    Public Property _ColorVisible() As Boolean
        Get
            ' Reports the child's Visible, which reads False while the control itself is hidden;
            ' layout uses __ColorVisible so that it follows the requested state.
            Return LB_Color.Visible
        End Get
        Set(ByVal value As Boolean)
            LB_Color.Visible = value
            __ColorVisible = value
            ControlResize()
            ControlPaint()
        End Set
    End Property
    Private __ColorVisible As Boolean = True

    ' ----------------------------------------------------------------------------------
    '   Public Property Text
    ' ----------------------------------------------------------------------------------
    Public Property _LabelText() As String
        Get
            Return LB_Label.Text
        End Get
        Set(ByVal value As String)
            LB_Label.Text = value
        End Set
    End Property

    ' ----------------------------------------------------------------------------------
    '   Public Property Text
    ' ----------------------------------------------------------------------------------
    Public Property _Text() As String
        Get
            Return LB_Text.Text
        End Get
        Set(ByVal value As String)
            ' No repaint follows here, so text written through this property stays until another
            ' setter or ShowIdle replaces it.
            LB_Text.Text = value
        End Set
    End Property

    ' ----------------------------------------------------------------------------------
    '   Public Property Text Alignment
    ' ----------------------------------------------------------------------------------
    Public Property _TextAlign() As ContentAlignment
        Get
            Return LB_Text.TextAlign
        End Get
        Set(ByVal value As ContentAlignment)
            LB_Text.TextAlign = value
        End Set
    End Property

    ' ----------------------------------------------------------------------------------
    '   Public Property Text Back Color
    ' ----------------------------------------------------------------------------------
    Public Property _TextBackColor() As Color
        Get
            Return LB_Text.BackColor
        End Get
        Set(ByVal value As Color)
            ' Lets ShowIdle and callers color the value label directly; no index or color array
            ' applies to it.
            LB_Text.BackColor = value
        End Set
    End Property


#End Region

#Region " Internal Function"

    ' ----------------------------------------------------------------------------------
    '   Control Paint
    ' ----------------------------------------------------------------------------------
    Private Sub ControlPaint()
        If Not IsNothing(__BoxColors) Then
            ' Valid indexes are 0 to Length - 1; with a Nothing array the Length check is never
            ' reached.
            If __BoxColorIndex >= 0 And __BoxColorIndex < __BoxColors.Length() Then
                Me.LB_Color.BackColor = __BoxColors(__BoxColorIndex)
            End If
        End If
    End Sub

    ' ----------------------------------------------------------------------------------
    '   Control Resize
    '       - fixed width label color
    '       - fixed width label
    '       - fixed width text label
    ' ----------------------------------------------------------------------------------
    Private Sub ControlResize()
        '' Label Color
        Me.LB_Color.Left = 0
        Me.LB_Color.Top = 0
        Me.LB_Color.Width = 10  ' Fixed of 10
        Me.LB_Color.Height = Me.ClientSize.Height

        '' Label Left
        If __ColorVisible Then
            ' LB_Color.Right is 10, so the caption spans 10 to 160 with the box shown and 0 to 150
            ' when it is hidden.
            Me.LB_Label.Left = Me.LB_Color.Right
        Else
            Me.LB_Label.Left = 0
        End If
        Me.LB_Label.Top = 0
        Me.LB_Label.Width = 150  ' Fixed of 150
        Me.LB_Label.Height = Me.ClientSize.Height


        ''    ----------------------------------------------------------------------------
        '' Label Text
        Me.LB_Text.Left = Me.LB_Label.Right
        ' The value label follows the caption and ends at 248 or 238 pixels; any extra control
        ' width stays empty.
        Me.LB_Text.Top = 0
        Me.LB_Text.Width = 88 ' Fixed of 88
        Me.LB_Text.Height = Me.ClientSize.Height

    End Sub
#End Region

#Region " Public Function"

    Public Sub ShowIdle()
        _TextAlign = ContentAlignment.MiddleCenter
        _Text = "---"
        ' Goes through the properties, which here only forward to the value label, so no repaint
        ' follows.
        _TextBackColor = Color.White

    End Sub

#End Region

#Region " Handles"

    Private Sub OnControlResize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Recomputes the layout whenever the control's size changes, keeping every child's height
        ' equal to the client height.
        ControlResize()
    End Sub


#End Region

End Class
