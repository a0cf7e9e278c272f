''' <summary>
''' Panel that holds the input frequency-range index and the input-filter on/off flag, keeping each
''' in step with its combo box or radio pair. The properties push a value into the controls and
''' fields, while the handlers feed user changes back through the same properties unless
''' GlobalVars.SkipAllEvents is set. Every combo commit or radio change is also passed to listeners
''' as OnAnyChange. Setting the frequency range also updates GlobalVars.InFreqHz and, once _Parent
''' is assigned, refreshes the owner's Pnl_Output1 scales.
''' </summary>
Public Class PNL_Input

    ' -----Start----- Declare Events reflecting actions by this panel and their parameters -----Start-----
    Public Event OnAnyChange(ByVal sender As Object, ByVal e As System.EventArgs)
    Sub Pnl_OnAnyChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_IN_FREQ_RANGE.SelectionChangeCommitted, RB_INFLT_ON.CheckedChanged, RB_INFLT_OFF.CheckedChanged
        RaiseEvent OnAnyChange(sender, e)
    End Sub
    ' -----End----- Declare Events reflecting actions by this panel and their parameters -----End-----
    Private Parent_pnl As Object = Nothing
    Private InputFreqRange As UInt16
    Private InputFltEnable As UInt16
    Public Sub Initialization()

    End Sub
    Public Property _Parent() As Object
        Get
            Return (Parent_pnl)
        End Get
        Set(ByVal value As Object)
            Parent_pnl = value
        End Set
    End Property
    Public Property _InFreqRange() As UInt16
        Get
            Return (InputFreqRange)
        End Get
        Set(ByVal value As UInt16)
            ' An index outside the combo's item range throws here, before any field changes.
            ' Setting SelectedIndex from code does not raise SelectionChangeCommitted, so this
            ' does not re-enter.
            CB_IN_FREQ_RANGE.SelectedIndex = value
            InputFreqRange = value
            GlobalVars.InFreqHz = value
            If IsNothing(Parent_pnl) Then Exit Property
            _Parent.Pnl_Output1.Update_InDscale(False)
            _Parent.Pnl_Output1.Update_InUscale(False)

        End Set
    End Property
    Public Property _InFltEnable() As UInt16
        Get
            Return (InputFltEnable)
        End Get
        Set(ByVal value As UInt16)
            ' Only 0 and 1 move the radios; other values are stored but leave the controls
            ' unchanged. Checking a radio raises CheckedChanged, which re-enters this setter with
            ' the same value unless SkipAllEvents is set.
            If value = 1 Then
                RB_INFLT_ON.Checked = True
            End If
            If value = 0 Then
                RB_INFLT_OFF.Checked = True
            End If
            InputFltEnable = value
            If IsNothing(Parent_pnl) Then Exit Property

        End Set
    End Property
    Private Sub CB_IN_FREQ_RANGE_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_IN_FREQ_RANGE.SelectionChangeCommitted
        If GlobalVars.SkipAllEvents Then Exit Sub
        _InFreqRange = CB_IN_FREQ_RANGE.SelectedIndex
    End Sub
    Private Sub RB_INFLT_ON_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_INFLT_ON.CheckedChanged
        If GlobalVars.SkipAllEvents Then Exit Sub
        If RB_INFLT_ON.Checked = True Then
            _InFltEnable = 1
        Else
            _InFltEnable = 0
        End If
    End Sub
    ''' <summary>
    ''' A toggle fires both radio handlers; each maps its own radio's state to the same flag, so the
    ''' two results agree.
    ''' </summary>
    Private Sub RB_INFLT_OFF_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RB_INFLT_OFF.CheckedChanged
        If GlobalVars.SkipAllEvents Then Exit Sub
        If RB_INFLT_OFF.Checked = True Then
            _InFltEnable = 0
        Else
            _InFltEnable = 1
        End If
    End Sub
End Class
