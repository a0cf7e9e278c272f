''' <summary>
''' Keeps a 16-bit fault mask in step with six fault check boxes for one output: bit 0 is a shared
''' internal-fault bit, and each other fault owns a pair of bits, the even one for channel 1 and the
''' odd one for channel 2 (2/3, 4/5, 6/7, 8/9, 10/11). The owner sets _FaultMask, _OutputId,
''' _OutputFunction and _Parent, then calls CheckBoxes_settings. That call draws the boxes from the
''' mask, then enables or clears boxes by the sensor family and connection read from the parent's
''' input panels. Clicking a box runs its Click handler, which sets or clears the bits chosen by
''' _OutputFunction, and the MouseClick that follows is re-raised as OnAnyChange.
''' </summary>
Public Class Pnl_Faults
    ''' <summary>
    ''' Held as Short; each handler converts its UShort mask with CShort, and the masks reach no
    ''' higher than bit 11, so every value fits.
    ''' </summary>
    Private FaultMask As Short
    Private OutputId As String
    Private OutputFunction As ChannelEnum
    ''' <summary>
    ''' When True, every Click handler below returns before touching the mask, and that includes the
    ''' direct calls made by the family rules.
    ''' </summary>
    Private SkipEvents As Boolean = False
    ''' <summary>
    ''' Held as Object so members such as Pnl_Input1._SensorFamily are resolved at run time; Nothing
    ''' makes CheckBoxes_settings do nothing.
    ''' </summary>
    Private Parent_pnl As Object = Nothing
    Enum ChannelEnum
        Ch1
        Ch2
        Both
    End Enum
    Event OnAnyChange(ByVal sender As Object, ByVal e As EventArgs)
    ''' <summary>
    ''' Click is raised before MouseClick, so listeners of OnAnyChange see _FaultMask already
    ''' updated by the box's Click handler.
    ''' </summary>
    Sub Pnl_OnAnyChange(ByVal sender As Object, ByVal e As EventArgs) Handles CBOX_BurnoOut.MouseClick, CBOX_CableRes.MouseClick, CBOX_CJunction.MouseClick, CBOX_InOutOfSpec.MouseClick, CBOX_IntFault.MouseClick, CBOX_OutSaturation.MouseClick
        RaiseEvent OnAnyChange(sender, e)
    End Sub
    Public Property _SkipEvents() As Boolean
        Set(value As Boolean)
            SkipEvents = value
        End Set
        Get
            Return SkipEvents
        End Get
    End Property
    Public Property _FaultMask() As Short
        Set(value As Short)
            FaultMask = value
        End Set
        Get
            Return FaultMask
        End Get
    End Property
    Public Property _Parent() As Object
        Set(value As Object)
            Parent_pnl = value
        End Set
        Get
            Return Parent_pnl
        End Get
    End Property

    Public Property _OutputId() As String
        Set(value As String)
            ' Keeps only the last character of the value and prefixes it with Ch, so "Output2"
            ' becomes "Ch2"; Nothing leaves the stored id unchanged.
            If Not IsNothing(value) Then
                OutputId = "Ch" & (value.Remove(0, value.Length - 1))
            End If
        End Set
        Get
            Return OutputId
        End Get
    End Property

    Public Property _OutputFunction() As ChannelEnum
        Set(value As ChannelEnum)
            OutputFunction = value
        End Set
        Get
            Return OutputFunction
        End Get
    End Property


    ''' <summary>
    ''' Unticks every direct child control whose runtime type name is exactly CheckBox, leaving
    ''' FaultMask untouched; SkipEvents is always False afterwards, even if it was True before the
    ''' call.
    ''' </summary>
    Friend Sub ObjEvents()
        Dim ctl As Object
        SkipEvents = True
        For Each ctl In Controls
            If ctl.GetType().Name = "CheckBox" Then
                If ctl.CheckState = CheckState.Checked Then
                    ctl.CheckState = CheckState.Unchecked
                End If
            End If
        Next
        SkipEvents = False
    End Sub


    ''' <summary>
    ''' CBox_Ch picks bits by _OutputId while the handlers pick them by _OutputFunction, so the two
    ''' are expected to name the same channel. Returns without change when _Parent is Nothing or
    ''' _OutputFunction holds none of the three values.
    ''' </summary>
    Friend Sub CheckBoxes_settings()
        Dim family As GlobalVars.FamilyEnum
        Select Case _OutputFunction
            Case ChannelEnum.Ch1

                If Not IsNothing(_Parent) Then
                    family = _Parent.Pnl_Input1._SensorFamily
                    CBox_Ch()
                    In_Sens_Family(family, _Parent.Pnl_Input1._SensorConnection)
                End If
            Case ChannelEnum.Ch2
                If Not IsNothing(_Parent) Then
                    family = _Parent.Pnl_Input2._SensorFamily
                    CBox_Ch()
                    In_Sens_Family(family, _Parent.Pnl_Input2._SensorConnection)
                End If
            Case ChannelEnum.Both
                If Not IsNothing(_Parent) Then
                    CBox_Both()
                    In1_In2_Sens_Family(_Parent.Pnl_Input1._SensorFamily, _Parent.Pnl_Input2._SensorFamily, _Parent.Pnl_Input1._SensorConnection, _Parent.Pnl_Input2._SensorConnection)
                End If

        End Select
    End Sub


    ''' <summary>
    ''' Each box is ticked when its channel's bit is set, since a Short result of 1 converts to True
    ''' and 0 to False. Example for Ch2 with mask &amp;H0A: (&amp;H0A &gt;&gt; 3) And 1 = 1 ticks
    ''' burnout, and (&amp;H0A &gt;&gt; 5) And 1 = 0 leaves cold junction clear. Any other id leaves
    ''' the boxes as they were.
    ''' </summary>
    Private Sub CBox_Ch()
        Select Case _OutputId
            Case "Ch1"
                CBOX_IntFault.Checked = ((_FaultMask >> 0) And &H1S)
                CBOX_BurnoOut.Checked = ((_FaultMask >> 2) And &H1S)
                CBOX_CJunction.Checked = ((_FaultMask >> 4) And &H1S)
                CBOX_CableRes.Checked = ((_FaultMask >> 6) And &H1S)
                CBOX_InOutOfSpec.Checked = ((_FaultMask >> 8) And &H1S)
                CBOX_OutSaturation.Checked = ((_FaultMask >> 10) And &H1S)
            Case "Ch2"
                CBOX_IntFault.Checked = ((_FaultMask >> 0) And &H1S)
                CBOX_BurnoOut.Checked = ((_FaultMask >> 3) And &H1S)
                CBOX_CJunction.Checked = ((_FaultMask >> 5) And &H1S)
                CBOX_CableRes.Checked = ((_FaultMask >> 7) And &H1S)
                CBOX_InOutOfSpec.Checked = ((_FaultMask >> 9) And &H1S)
                CBOX_OutSaturation.Checked = ((_FaultMask >> 11) And &H1S)
            Case Else

        End Select
    End Sub

    ''' <summary>
    ''' A box is ticked only when both of its channel bits are set. Example: mask &amp;H0C gives 3
    ''' And 1 And 1 = 1, so burnout is ticked; mask &amp;H04 gives 1 And 0 And 1 = 0, so burnout is
    ''' clear.
    ''' </summary>
    Private Sub CBox_Both()
        CBOX_IntFault.Checked = ((_FaultMask >> 0) And &H1S)
        CBOX_BurnoOut.Checked = ((_FaultMask >> 2) And (_FaultMask >> 3) And &H1S)
        CBOX_CJunction.Checked = ((_FaultMask >> 4) And (_FaultMask >> 5) And &H1S)
        CBOX_CableRes.Checked = ((_FaultMask >> 6) And (_FaultMask >> 7) And &H1S)
        CBOX_InOutOfSpec.Checked = ((_FaultMask >> 8) And (_FaultMask >> 9) And &H1S)
        CBOX_OutSaturation.Checked = ((_FaultMask >> 10) And (_FaultMask >> 11) And &H1S)
    End Sub

    ''' <summary>
    ''' Enables boxes by sensor family for one channel. TC keeps cold junction, and RTD and RES keep
    ''' cable resistance only when the connection value is 1. Any other family loses both. Each box
    ''' disabled here is also unticked, and its handler is called so its bits leave the mask as
    ''' well.
    ''' </summary>
    Private Sub In_Sens_Family(Family As GlobalVars.FamilyEnum, sensConn As UShort)

        Select Case Family
            Case GlobalVars.FamilyEnum.TC
                CBOX_CJunction.Enabled = True
                CBOX_CableRes.Enabled = False
                ' Setting Checked in code raises no Click, so the Click handler is called to take
                ' the bits out of the mask. CheckBoxes_settings shows the mask before this runs.
                CBOX_CableRes.Checked = False
                CBOX_Ch1_CableRes_CheckedChanged(CBOX_CableRes, EventArgs.Empty)
            Case GlobalVars.FamilyEnum.RTD, GlobalVars.FamilyEnum.RES
                If sensConn = 1 Then
                    CBOX_CableRes.Enabled = True
                Else
                    CBOX_CableRes.Enabled = False
                    CBOX_CableRes.Checked = False
                    CBOX_Ch1_CableRes_CheckedChanged(CBOX_CableRes, EventArgs.Empty)
                End If
                CBOX_CJunction.Enabled = False
                CBOX_CJunction.Checked = False
                CBOX_Ch1_CJunction_CheckedChanged(CBOX_CJunction, EventArgs.Empty)
            Case Else
                CBOX_CableRes.Enabled = False
                CBOX_CJunction.Enabled = False
                CBOX_CableRes.Checked = False
                CBOX_Ch1_CableRes_CheckedChanged(CBOX_CableRes, EventArgs.Empty)
                CBOX_CJunction.Checked = False
                CBOX_Ch1_CJunction_CheckedChanged(CBOX_CJunction, EventArgs.Empty)
        End Select

        ' Runs apart from the first Select; a POT family also went through the Case Else above, so
        ' it ends with cold junction, cable resistance and in/out of spec all disabled.
        Select Case Family
            Case GlobalVars.FamilyEnum.POT
                CBOX_InOutOfSpec.Enabled = False
                CBOX_InOutOfSpec.Checked = False
                CBOX_Ch1_InOutOfSpec_CheckedChanged(CBOX_InOutOfSpec, EventArgs.Empty)
            Case Else
                CBOX_InOutOfSpec.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' Decides by the sum of the two family values rather than by each one. Sums 0, 1, 3 and 4 are
    ''' handled below; any other sum keeps both boxes disabled as set by the first two lines.
    ''' </summary>
    Private Sub In1_In2_Sens_Family(In1 As GlobalVars.FamilyEnum, In2 As GlobalVars.FamilyEnum, SensConnIn1 As UShort, SensConnIn2 As UShort)
        CBOX_CJunction.Enabled = False
        CBOX_CableRes.Enabled = False

        If (In1 + In2 = 0) Then
            CBOX_CJunction.Enabled = True
            CBOX_CableRes.Enabled = False
            CBOX_CableRes.Checked = False
            CBOX_Ch1_CableRes_CheckedChanged(CBOX_CableRes, EventArgs.Empty)

        End If
        If (In1 + In2 = 1) Then
            CBOX_CJunction.Enabled = True
            CBOX_CableRes.Enabled = True
        End If
        If (In1 + In2 = 3) Then
            CBOX_CJunction.Enabled = True
            CBOX_CableRes.Enabled = True
        End If
        If (In1 + In2 = 4) Then
            CBOX_CJunction.Enabled = False
            CBOX_CableRes.Enabled = True
            CBOX_CJunction.Checked = False
            CBOX_Ch1_CJunction_CheckedChanged(CBOX_CJunction, EventArgs.Empty)
        End If

        ' Cable resistance stays enabled only if at least one input has connection value 1;
        ' otherwise it is disabled, unticked and its bits cleared. Example: sum 1 with connections
        ' 0 and 1 keeps it enabled, but with 0 and 0 it is cleared.
        If CBOX_CableRes.Enabled = True Then
            If SensConnIn1 = 1 Or SensConnIn2 = 1 Then
            Else
                CBOX_CableRes.Enabled = False
                CBOX_CableRes.Checked = False
                CBOX_Ch1_CableRes_CheckedChanged(CBOX_CableRes, EventArgs.Empty)
            End If
        End If

    End Sub

    ''' <summary>
    ''' A user click has already toggled CheckState when Click is raised, so the handler reads the
    ''' new state. Internal fault uses bit 0 for all three output functions, because that bit is
    ''' shared.
    ''' </summary>
    Private Sub CBOX_Ch1_IntFault_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBOX_IntFault.Click
        If SkipEvents = True Then Exit Sub
        Dim mask As UShort = &H0S
        Select Case _OutputFunction
            Case ChannelEnum.Ch1
                mask = &H1S
            Case ChannelEnum.Ch2
                mask = &H1S
            Case ChannelEnum.Both
                mask = &H1S
        End Select
        Select Case CBOX_IntFault.CheckState
            Case CheckState.Checked
                ' Setting or clearing bit 0 leaves the other bits of the mask untouched.
                _FaultMask = _FaultMask Or CShort(mask)
            Case CheckState.Unchecked
                _FaultMask = _FaultMask And Not CShort(mask)
        End Select
    End Sub

    ''' <summary>
    ''' Ch1 uses bit 2, Ch2 uses bit 3, and Both sets or clears the two together. If _OutputFunction
    ''' holds no listed value, the mask stays 0 and Or/And Not leave _FaultMask unchanged; an
    ''' Indeterminate state also changes nothing.
    ''' </summary>
    Private Sub CBOX_Ch1_BurnoOut_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBOX_BurnoOut.Click
        If SkipEvents = True Then Exit Sub
        Dim mask As UShort = &H0S
        Select Case _OutputFunction
            Case ChannelEnum.Ch1
                mask = &H4S
            Case ChannelEnum.Ch2
                mask = &H8S
            Case ChannelEnum.Both
                mask = &HCS
        End Select
        Select Case CBOX_BurnoOut.CheckState
            Case CheckState.Checked
                _FaultMask = _FaultMask Or CShort(mask)
            Case CheckState.Unchecked
                _FaultMask = _FaultMask And Not CShort(mask)
        End Select
    End Sub

    ''' <summary>
    ''' Same scheme as burnout, on bits 4 and 5. The family rules call this directly after unticking
    ''' the box, and that clears the bits only while SkipEvents is False.
    ''' </summary>
    Private Sub CBOX_Ch1_CJunction_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBOX_CJunction.Click
        If SkipEvents = True Then Exit Sub
        Dim mask As UShort = &H0S
        Select Case _OutputFunction
            Case ChannelEnum.Ch1
                mask = &H10S
            Case ChannelEnum.Ch2
                mask = &H20S
            Case ChannelEnum.Both
                mask = &H30S
        End Select
        Select Case CBOX_CJunction.CheckState
            Case CheckState.Checked
                _FaultMask = _FaultMask Or CShort(mask)
            Case CheckState.Unchecked
                _FaultMask = _FaultMask And Not CShort(mask)
        End Select
    End Sub

    ''' <summary>
    ''' Bits 6 and 7. Example with Both: ticking on mask &amp;H01 gives &amp;H01 Or &amp;HC0 =
    ''' &amp;HC1, and unticking then gives &amp;HC1 And Not &amp;HC0 = &amp;H01.
    ''' </summary>
    Private Sub CBOX_Ch1_CableRes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBOX_CableRes.Click
        If SkipEvents = True Then Exit Sub
        Dim mask As UShort = &H0S
        Select Case _OutputFunction
            Case ChannelEnum.Ch1
                mask = &H40S
            Case ChannelEnum.Ch2
                mask = &H80S
            Case ChannelEnum.Both
                mask = &HC0S
        End Select
        Select Case CBOX_CableRes.CheckState
            Case CheckState.Checked
                _FaultMask = _FaultMask Or CShort(mask)
            Case CheckState.Unchecked
                _FaultMask = _FaultMask And Not CShort(mask)
        End Select
    End Sub

    ''' <summary>
    ''' Bits 8 and 9; In_Sens_Family clears them through this handler for a POT family.
    ''' </summary>
    Private Sub CBOX_Ch1_InOutOfSpec_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBOX_InOutOfSpec.Click
        If SkipEvents = True Then Exit Sub
        Dim mask As UShort = &H0S
        Select Case _OutputFunction
            Case ChannelEnum.Ch1
                mask = &H100S
            Case ChannelEnum.Ch2
                mask = &H200S
            Case ChannelEnum.Both
                mask = &H300S
        End Select
        Select Case CBOX_InOutOfSpec.CheckState
            Case CheckState.Checked
                _FaultMask = _FaultMask Or CShort(mask)
            Case CheckState.Unchecked
                _FaultMask = _FaultMask And Not CShort(mask)
        End Select
    End Sub

    ''' <summary>
    ''' Bits 10 and 11 are the highest used; &amp;HC00 is below the Short sign bit, so CShort and
    ''' Not work without overflow. Bit 1 and bits 12 to 15 keep whatever value they had, since no
    ''' handler's mask includes them.
    ''' </summary>
    Private Sub CBOX_Ch1_OutSaturation_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBOX_OutSaturation.Click
        If SkipEvents = True Then Exit Sub
        Dim mask As UShort = &H0S
        Select Case _OutputFunction
            Case ChannelEnum.Ch1
                mask = &H400S
            Case ChannelEnum.Ch2
                mask = &H800S
            Case ChannelEnum.Both
                mask = &HC00S
        End Select
        Select Case CBOX_OutSaturation.CheckState
            Case CheckState.Checked
                _FaultMask = _FaultMask Or CShort(mask)
            Case CheckState.Unchecked
                _FaultMask = _FaultMask And Not CShort(mask)
        End Select
    End Sub

End Class
