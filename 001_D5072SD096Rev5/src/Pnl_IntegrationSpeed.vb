''' <summary>
''' Mirrors a combo box as a UShort setting: assigning the property selects that item index and
''' stores it, while a selection change writes the new index back through the same property unless
''' GlobalVars.SkipAllEvents is set. Only selections the user commits raise OnAnyChange, so
''' programmatic assignments stay silent.
''' </summary>
Public Class Pnl_IntegrationSpeed
    Private IntegrationSpeed As UShort = 0

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Property _IntegrationSpeed() As UShort
        Get
            Return Me.IntegrationSpeed
        End Get
        Set(ByVal value As UShort)
            Me.CB_IntegrationSpeed.SelectedIndex = value
            Me.IntegrationSpeed = value
        End Set
    End Property

    Private Sub CB_IntegrationSpeed_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CB_IntegrationSpeed.SelectedIndexChanged
        If (GlobalVars.SkipAllEvents = True) Then Exit Sub
        Me._IntegrationSpeed = CB_IntegrationSpeed.SelectedIndex
    End Sub

    Public Event OnAnyChange(ByVal sender As Object, ByVal e As System.EventArgs)
    Sub Pnl_OnAnyChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_IntegrationSpeed.SelectionChangeCommitted
        RaiseEvent OnAnyChange(sender, e)
    End Sub
End Class
