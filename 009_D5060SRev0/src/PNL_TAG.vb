''' <summary>
''' User control for Tag.
''' </summary>
''' <remarks>User control for Tag.</remarks>
Public Class PNL_TAG

    Private Parent_pnl As Object = Nothing
    Private TagValue As String

    Public Event OnAnyChange(ByVal sender As Object, ByVal e As System.EventArgs)

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Fires on every LostFocus of TXT_Tag, even when the text is unchanged. The sender passed on
    ''' is TXT_Tag, not this panel.
    ''' </summary>
    Public Sub Pnl_OnAnyChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_Tag.LostFocus

        _Text = TXT_Tag.Text.Trim()
        RaiseEvent OnAnyChange(sender, e)

    End Sub

    Public Sub Initialization()

    End Sub

    Public Property _Parent As Object

        Get
            Return Parent_pnl
        End Get

        Set(ByVal value As Object)
            Parent_pnl = value
        End Set

    End Property

    Public Property _Text As String

        Get
            ' Stays Nothing until _Text is set or TXT_Tag first loses focus; the designer's
            ' "Channel1" is not copied here.
            Return TagValue
        End Get

        Set(ByVal Value As String)
            TagValue = Value
            ' MaxLength only limits typing, so a longer value set here is kept whole.
            Me.TXT_Tag.Text = TagValue
            Me.Refresh()

        End Set

    End Property

    Private Sub TXT_Tag_LostFocus(sender As Object, e As EventArgs) Handles TXT_Tag.LostFocus
        _Text = TXT_Tag.Text.Trim()
    End Sub

    Private Sub TXT_Tag_MouseEnter(sender As Object, e As EventArgs) Handles TXT_Tag.MouseEnter

        ToolTip.ToolTipTitle = "Allowed Values"
        ToolTip.SetToolTip(TXT_Tag, "Maximum numbers of characters = 16")

    End Sub


End Class

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '"OnAnyChange" is a custom event. It is essentially telling the calling form
    'that a change has occurred, so the calling form can pick up on the change.
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
