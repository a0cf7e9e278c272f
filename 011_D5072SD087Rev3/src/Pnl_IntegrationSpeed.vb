''' <summary>
''' Keeps an integration-speed value equal to a combo box's selected index, writing it back on every
''' index change unless GlobalVars.SkipAllEvents is set, and raises OnAnyChange only when the user
''' commits a selection.
''' </summary>
Public Class Pnl_IntegrationSpeed

    Private IntegrationSpeed As UInt16 = 0

    Public Event OnAnyChange(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' SelectionChangeCommitted fires for user picks, not code-set indexes, so setting the property
    ''' raises no OnAnyChange.
    ''' </summary>
    Public Sub Pnl_OnAnyChange(ByVal sender As Object, ByVal e As EventArgs) Handles CB_IntegrationSpeed.SelectionChangeCommitted
        RaiseEvent OnAnyChange(sender, e)
    End Sub

    Public Property _IntegrationSpeed() As UInt16
        Get
            Return (IntegrationSpeed)
        End Get
        Set(ByVal value As UInt16)
            ' An index outside the combo's items throws here, leaving the stored value unchanged.
            CB_IntegrationSpeed.SelectedIndex = value
            IntegrationSpeed = value
        End Set
    End Property

    Private Sub CB_IntegrationSpeed_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_IntegrationSpeed.SelectedIndexChanged
        If GlobalVars.SkipAllEvents = True Then Exit Sub
        _IntegrationSpeed = CB_IntegrationSpeed.SelectedIndex
    End Sub
End Class
