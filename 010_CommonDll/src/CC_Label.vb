''' <summary>
''' Shows a three-part row: a narrow color box, a caption label and a value label, placed side by
''' side. Every property setter stores its value and then calls ControlPaint. ControlPaint uses
''' _BoxColorIndex to pick from _BoxColors for the box, and uses _LabelIndex to pick both the value
''' label's back color from _TextColors and its text from _TextTexts. ControlResize runs on each
''' Resize and whenever _ColorVisible changes; it lays the children out at fixed widths and
''' stretches them to the client height.
''' </summary>
Public Class CC_Label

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
            ' No range check here: an index outside _BoxColors is stored anyway, ControlPaint
            ' skips it, and the box keeps its previous color.
            __BoxColorIndex = value
            ControlPaint()
        End Set
    End Property
    Private __BoxColorIndex As Integer

    ' ----------------------------------------------------------------------------------
    '   Public Property Color Visibility
    ' ----------------------------------------------------------------------------------
    Public Property _ColorVisible() As Boolean
        Get
            ' Reads the child's own Visible, which WinForms reports as False while this control or
            ' a parent is hidden, so layout relies on __ColorVisible instead of this getter.
            Return LB_Color.Visible
        End Get
        Set(ByVal value As Boolean)
            LB_Color.Visible = value
            __ColorVisible = value
            ' Resize runs before paint so the caption and value labels shift left by the box's 10
            ' pixels when it is hidden, or back right when it is shown.
            ControlResize()
            ControlPaint()
        End Set
    End Property
    Private __ColorVisible As Boolean = True

    '' ----------------------------------------------------------------------------------
    ''   Public Property Text Color Array
    '' ----------------------------------------------------------------------------------
    Public Property _TextColors() As Color()
        Get
            Return __TextColors
        End Get
        Set(ByVal value As Color())
            __TextColors = value
            ControlPaint()
        End Set
    End Property
    Private __TextColors As Color()

    ' ----------------------------------------------------------------------------------
    '   Public Text Array
    '       - the Index property talking both Arrays (Color and Text)
    ' ----------------------------------------------------------------------------------
    Public Property _TextTexts() As String()
        Get
            Return __TextTexts
        End Get
        Set(ByVal value As String())
            ' Once this array is set it overrides _Text: each ControlPaint with a valid
            ' _LabelIndex writes the matching entry back to the value label.
            __TextTexts = value
            ControlPaint()
        End Set
    End Property
    Private __TextTexts As String()

    ' ----------------------------------------------------------------------------------
    '   Public Property Text Color Array Index
    ' ----------------------------------------------------------------------------------
    Public Property _LabelIndex() As Integer
        Get
            Return __TextIndex
        End Get
        Set(ByVal value As Integer)
            ' One index drives both text arrays, each range-checked on its own; for example, index
            ' 2 with three colors but only two texts sets the back color from entry 2 and leaves
            ' the text unchanged.
            __TextIndex = value
            ControlPaint()
        End Set
    End Property
    Private __TextIndex As Integer

    ' ----------------------------------------------------------------------------------
    '   Public Property Text
    ' ----------------------------------------------------------------------------------
    Public Property _LabelText() As String
        Get
            Return LB_Label.Text
        End Get
        Set(ByVal value As String)
            LB_Label.Text = value
            ControlPaint()
        End Set
    End Property

    ' ----------------------------------------------------------------------------------
    '   Public Property Text
    '       --- The Visible Text Property
    ' ----------------------------------------------------------------------------------
    Public Property _Text() As String
        Get
            Return LB_Text.Text
        End Get
        Set(ByVal value As String)
            ' Text written here stays only while _TextTexts is Nothing or _LabelIndex lies outside
            ' it; otherwise the ControlPaint call replaces it at once.
            LB_Text.Text = value
            ControlPaint()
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
            ControlPaint()
        End Set
    End Property

#End Region

#Region " Internal Function"

    ' ----------------------------------------------------------------------------------
    '   Control Paint
    ' ----------------------------------------------------------------------------------
    Private Sub ControlPaint()
        ' Each array is checked for Nothing before its Length is read; And evaluates both
        ' comparisons, but only inside this check, so a missing array is never indexed.
        If Not IsNothing(__BoxColors) Then
            If __BoxColorIndex >= 0 And __BoxColorIndex < __BoxColors.Length() Then
                Me.LB_Color.BackColor = __BoxColors(__BoxColorIndex)
            End If
        End If

        '' do text
        If Not IsNothing(__TextColors) Then
            If __TextIndex >= 0 And __TextIndex < __TextColors.Length() Then
                LB_Text.BackColor = __TextColors(__TextIndex)
            End If
        End If

        If Not IsNothing(__TextTexts) Then
            If __TextIndex >= 0 And __TextIndex < __TextTexts.Length() Then
                LB_Text.Text = __TextTexts(__TextIndex)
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
        ' Heights follow the client height while widths stay fixed, so the right edge is 10 + 150
        ' + 88 = 248 while the color box is shown.
        Me.LB_Color.Width = 10  ' Fixed of 10
        Me.LB_Color.Height = Me.ClientSize.Height

        '' Label Left
        Me.LB_Label.Left = If(__ColorVisible, Me.LB_Color.Width, 0)
        ' The caption starts at 10 when the box is visible and at 0 when hidden, so the value
        ' label that follows begins at 160 or 150.
        Me.LB_Label.Top = 0
        Me.LB_Label.Width = 150  ' Fixed of 150
        Me.LB_Label.Height = Me.ClientSize.Height

        ''    ----------------------------------------------------------------------------
        '' Label Text
        Me.LB_Text.Left = Me.LB_Label.Left + Me.LB_Label.Width
        Me.LB_Text.Top = 0
        Me.LB_Text.Width = 88 ' Fixed of 88
        Me.LB_Text.Height = Me.ClientSize.Height

    End Sub
#End Region

#Region " Public Function"

    ''' <summary>
    ''' Alignment goes through the property and so repaints; the placeholder and white back color
    ''' are then written straight onto the value label, so a later ControlPaint with a valid text
    ''' index will overwrite them.
    ''' </summary>
    Public Sub ShowIdle()
        Me._TextAlign = ContentAlignment.MiddleCenter
        LB_Text.Text = "---"
        LB_Text.BackColor = Color.White

    End Sub

#End Region

#Region " Handles"

    ''' <summary>
    ''' Runs on every size change of this control; the widths stay fixed, so a wider control only
    ''' leaves empty space to the right of the value label.
    ''' </summary>
    Private Sub OnControlResize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ControlResize()
    End Sub


#End Region

End Class
