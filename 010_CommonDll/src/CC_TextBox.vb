''' <summary>
''' Pairs a color box and a caption label with an editable text box. On losing focus, the text box
''' rewrites its content as a fixed-point number with _Decimals digits after the point. ControlPaint
''' colors the box from _BoxColors at _BoxColorIndex. ControlResize gives the caption the span up to
''' 65% of the client width and gives the text box the rest, centered vertically. Every text change,
''' whether typed or produced by the reformat, is forwarded as AnyChange with the inner text box as
''' sender.
''' </summary>
Public Class CC_TextBox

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
            ControlPaint()
        End Set
    End Property
    Private __BoxColorIndex As Integer

    
    ' ----------------------------------------------------------------------------------
    '   Public Property Color Visibility
    ' ----------------------------------------------------------------------------------
    Public Property _ColorVisible() As Boolean
        Get
            Return LB_Color.Visible
        End Get
        Set(ByVal value As Boolean)
            LB_Color.Visible = value
            __ColorVisible = value
            ' Relayout runs before paint: hiding the box moves the caption to 0 and widens the
            ' text box by 10 pixels.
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
            Return TX_Text.Text
        End Get
        Set(ByVal value As String)
            TX_Text.Text = value
        End Set
    End Property

    ' ----------------------------------------------------------------------------------
    '   Public Property Text Alignment
    ' ----------------------------------------------------------------------------------
    Public Property _TextAlign() As HorizontalAlignment
        Get
            Return TX_Text.TextAlign
        End Get
        Set(ByVal value As HorizontalAlignment)
            TX_Text.TextAlign = value
        End Set
    End Property

    Public Property _Multiplier() As Integer
        Get
            Return __multiplier
        End Get
        Set(ByVal value As Integer)
            __multiplier = value
        End Set
    End Property
    Private __multiplier As Integer = 1

    Public Property _Decimals() As Integer
        Get
            Return __decimals
        End Get
        Set(ByVal value As Integer)
            __decimals = value
        End Set
    End Property
    Private __decimals As Integer = 0

#End Region

#Region " Internal Function"

    ' ----------------------------------------------------------------------------------
    '   Control Paint
    ' ----------------------------------------------------------------------------------
    Private Sub ControlPaint()
        If Not IsNothing(__BoxColors) Then
            If __BoxColorIndex >= 0 And __BoxColorIndex < __BoxColors.Length() Then
                Me.LB_Color.BackColor = __BoxColors(__BoxColorIndex)
            End If
        End If
    End Sub


#End Region

#Region " Event"

    Public Event AnyChange(ByVal Sender As Object)


#End Region

#Region " Private"

    ' ----------------------------------------------------------------------------------
    '   Control Resize
    '       - fixed width label color
    '       - the label up to 65% of the width
    '       - the remaning a TextBox
    ' ----------------------------------------------------------------------------------
    Private Sub ControlResize()
        '' Label Color
        Me.LB_Color.Left = 0
        Me.LB_Color.Top = 0
        Me.LB_Color.Width = 10  ' Fixed of 10
        Me.LB_Color.Height = Me.ClientSize.Height

        '' Label Left
        If __ColorVisible Then
            Me.LB_Label.Left = Me.LB_Color.Right
        Else
            Me.LB_Label.Left = 0
        End If
        Me.LB_Label.Top = 0
        ' LB_Color.Right is always 10, even when the box is hidden. For a 300-pixel width the
        ' caption is therefore 185 wide, ending at 195 with the box shown or at 185 without it.
        Me.LB_Label.Width = CInt(Me.ClientSize.Width * 65 / 100 - LB_Color.Right)
        Me.LB_Label.Height = Me.ClientSize.Height

        ''    ----------------------------------------------------------------------------
        '' TextBox
        Me.TX_Text.Left = Me.LB_Label.Right
        ' Centers the box using its own height; CInt rounds halves to even, so a 30-pixel client
        ' and a 21-pixel box give 4.5, placed at 4.
        Me.TX_Text.Top = CInt((Me.ClientSize.Height - TX_Text.Height) / 2)
        ' The text box takes everything right of the caption: in the 300-pixel example, 105 pixels
        ' with the box shown and 115 with it hidden.
        Me.TX_Text.Width = Me.ClientSize.Width - TX_Text.Left

    End Sub

#End Region

#Region " Public"

    Public Sub ShowIdle()
        ' Setting _Text raises TextChanged and therefore AnyChange; the white is applied to the
        ' control itself, not to the inner text box.
        _TextAlign = HorizontalAlignment.Center
        _Text = "---"
        Me.BackColor = Color.White

    End Sub

#End Region

#Region " Handles"
    Private Sub OnControlResize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ControlResize()
    End Sub

    Private Sub OnControlLostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TX_Text.LostFocus
        '' format to 00.00
        Dim s As String
        Dim ss() As String

        '' check for italian number format
        s = Replace(TX_Text.Text, ",", ".")

        ' Commas were turned into points so both separators are accepted; only the first two
        ' pieces of the split are used, so "1.2.3" is read as 1.2.
        ss = Split(s, ".")

        If ss(0) = "" Then
            ss(0) = "0"
        End If
        If ss.Length > 1 Then
            ' Ten zeros of padding let a short fraction fill up to _Decimals digits, and Mid cuts
            ' longer fractions without rounding: with 2 decimals, "3,5" gives "50" and "3.456"
            ' gives "45".
            ss(1) &= "0000000000"
            ss(1) = Mid(ss(1), 1, __decimals)

            ' The point is dropped here, so s holds only digits; "3,5" becomes "350".
            s = ss(0) & ss(1)

        Else
            ' A whole number gets _Decimals zeros appended, so "12" with 2 decimals becomes
            ' "1200".
            s = ss(0) & Mid("00000000000", 1, __decimals)
        End If


        '' insert floating point
        If __decimals > 0 Then
            ' The last _Decimals characters are split off behind a new point, so "350" becomes
            ' "3.50", "1200" becomes "12.00", and an empty box ends as "0.00".
            s = Mid(s, 1, s.Length() - __decimals) & "." & Mid(s, s.Length() - __decimals + 1, __decimals)
        End If

        TX_Text.Text = s
    End Sub

    Private Sub TX_Text_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TX_Text.TextChanged
        RaiseEvent AnyChange(sender)
    End Sub

#End Region

End Class
