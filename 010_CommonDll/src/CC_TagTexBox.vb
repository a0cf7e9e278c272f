''' <summary>
''' Wraps a single text box and forwards every text change as AnyChange, with the inner box as
''' sender. When the box loses focus, its contents are padded or cut to exactly 16 characters.
''' </summary>
Public Class CC_TagTexBox

    ' ===========================================================================================
    '   Property
    ' ===========================================================================================
    Public Property _Text() As String
        Get
            Return TX_Tag.Text
        End Get
        Set(ByVal value As String)
            TX_Tag.Text = value
        End Set
    End Property

    ' ===========================================================================================
    '   Event
    ' ===========================================================================================
    Event AnyChange(ByVal Sender As Object)

    ' ===========================================================================================
    '   Handles
    ' ===========================================================================================

    ' ---------------------------------------------------------------------------------
    '   OnControlResize
    '       reset measures
    '       can not resize height
    ' ---------------------------------------------------------------------------------
    Private Sub OnControlResize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Me.Height = TX_Tag.Height

        '' text
        TX_Tag.Left = 0
        TX_Tag.Top = 0
        TX_Tag.Width = Me.Width
    End Sub

    ''' <summary>
    ''' Pads with 20 spaces and then keeps characters 1 to 16, so "ABC" becomes "ABC" plus 13 spaces
    ''' and a 20-character entry loses its last 4 characters.
    ''' </summary>
    Private Sub OnControlLostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TX_Tag.LostFocus

        '' limit string length to 16 character
        TX_Tag.Text = Mid(TX_Tag.Text & Space(20), 1, 16)

    End Sub

    Private Sub TX_Tag_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TX_Tag.TextChanged
        ' Raised both for typing and for the focus-loss rewrite whenever that rewrite changes the
        ' text.
        RaiseEvent AnyChange(sender)
    End Sub
End Class
