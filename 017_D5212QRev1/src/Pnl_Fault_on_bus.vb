''' <summary>
''' Keeps a bit mask of which of four inputs feed the fault bus, in step with four check boxes. A
''' mouse click on a box adds or subtracts that box's bit through the _FltBusSelector property. The
''' property's setter then re-checks every box from the mask, repaints the panel and raises
''' OnAnyChange. The handlers are wired to MouseClick, so setting Checked from code during that
''' re-check does not call them again.
''' </summary>
Public Class Pnl_Fault_on_bus
    ''' <summary>
    ''' Input values 1, 2, 4 and 8 are single bits, so any mix of inputs is their sum; the
    ''' EmptyField names only give the other sums 0, 3, 5, 6 and 7 a name, e.g. Input1 plus Input2
    ''' is 3.
    ''' </summary>
    Enum FltSelector
        EmptyField_1 = 0
        Input1 = 1
        Input2 = 2
        EmptyField_2 = 3
        Input3 = 4
        EmptyField_3 = 5
        EmptyField_4 = 6
        EmptyField_5 = 7
        Input4 = 8
    End Enum

    Event OnAnyChange(sender As Object, e As EventArgs)

    ''' <summary>
    ''' A new panel starts with only the first input selected.
    ''' </summary>
    Private FltBusSelector As FltSelector = FltSelector.Input1
    Private Parent_pnl As Object = Nothing


    Sub New()
        InitializeComponent()
    End Sub

    Public Property _Parent As Object
        Get
            Return Parent_pnl
        End Get
        Set(ByVal value As Object)
            Parent_pnl = value
        End Set
    End Property

    Property _FltBusSelector() As FltSelector
        Get
            Return FltBusSelector
        End Get
        Set(ByVal newValue As FltSelector)
            FltBusSelector = newValue
            CBox_CheckState()
            Me.Refresh()
            RaiseEvent OnAnyChange(Me, EventArgs.Empty)
        End Set
    End Property


    Private Sub CBox_CheckState()

        ' Each And keeps one bit, and a nonzero result converts to True, e.g. mask 9 And Input4
        ' gives 8, so box 4 is checked.
        CBOX_Input1.Checked = (FltBusSelector And FltSelector.Input1)
        CBOX_Input2.Checked = (FltBusSelector And FltSelector.Input2)
        CBOX_Input3.Checked = (FltBusSelector And FltSelector.Input3)
        CBOX_Input4.Checked = (FltBusSelector And FltSelector.Input4)

    End Sub

    Private Sub CBOX_Input1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CBOX_Input1.MouseClick

        ' On MouseClick the box has already toggled, so CheckState holds the new state.
        Select Case CBOX_Input1.CheckState
            Case CheckState.Checked
                ' Ticking box 1 on mask 4 gives 4 + 1 = 5, i.e. Input1 and Input3.
                _FltBusSelector += FltSelector.Input1

            Case CheckState.Unchecked
                ' Unticking takes the same bit off again, 5 back to 4.
                _FltBusSelector -= FltSelector.Input1

            Case CheckState.Indeterminate
                ' Do nothing.

        End Select

    End Sub

    Private Sub CBOX_Input2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CBOX_Input2.MouseClick

        Select Case CBOX_Input2.CheckState
            Case CheckState.Checked
                _FltBusSelector += FltSelector.Input2

            Case CheckState.Unchecked
                _FltBusSelector -= FltSelector.Input2

            Case CheckState.Indeterminate
                ' Do nothing.

        End Select
    End Sub


    Private Sub CBOX_Input3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CBOX_Input3.MouseClick

        Select Case CBOX_Input3.CheckState
            Case CheckState.Checked
                _FltBusSelector += FltSelector.Input3

            Case CheckState.Unchecked
                _FltBusSelector -= FltSelector.Input3

            Case CheckState.Indeterminate
                ' Do nothing.

        End Select

    End Sub

    Private Sub CBOX_Input4_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CBOX_Input4.MouseClick

        ' Same pattern as the other boxes, using bit 8.
        Select Case CBOX_Input4.CheckState
            Case CheckState.Checked
                _FltBusSelector += FltSelector.Input4

            Case CheckState.Unchecked
                _FltBusSelector -= FltSelector.Input4

            Case CheckState.Indeterminate
                ' Do nothing.

        End Select

    End Sub
End Class
