' Provides a user control that edits one alarm's configuration: type, contact position, fault
' masking and fault behaviour, acknowledge, lock, on/off delays, and low/high thresholds with
' hystereses held as text. Each public property stores its backing field and mirrors the value
' into its control, so an owner can load settings by assigning properties. User edits come back
' through Leave, CheckedChanged and SelectionChangeCommitted handlers into the same properties,
' and OnAnyChange relays them to the owner. Threshold and hysteresis text is range-checked through
' Global_module against the parent's Input_type, so _Parent must be set before those boxes are
' left or hovered, or before Parameters_check is called. Setting _AlarmType enables or disables
' fields through Alr_Configuration, and Check enforces low ≤ high for window alarms.
Imports System.Windows.Forms.TextBox

Public Class Pnl_Alarm

    ''' <summary>
    ''' Values double as CBox_AlrLock.CheckState values: Unchecked is 0 and Checked is 1.
    ''' </summary>
    Public Enum AlarmLock
        Inactive = 0
        Active = 1
    End Enum
    ''' <summary>
    ''' Values are used directly as CB_Type.SelectedIndex in both directions, so the combo's item
    ''' order must follow this enum's order.
    ''' </summary>
    Public Enum AlarmType
        None = 0
        Low = 1
        High = 2
        Window = 3
        FaultRepeater = 4
    End Enum

    ''' <summary>
    ''' Used as CB_Condition.SelectedIndex, so item order must match.
    ''' </summary>
    Public Enum AlarmContact
        Open = 0
        Closed = 1
    End Enum

    ''' <summary>
    ''' Used as CB_InCaseOfFault.SelectedIndex, so item order must match.
    ''' </summary>
    Public Enum AlarmFault
        Ignore = 0
        LockStatus = 1
        GoOn = 2
        GoOff = 3
    End Enum
    ''' <summary>
    ''' Converted to and from CBOX_OutOfRange: 0 maps to unchecked and 1 to checked.
    ''' </summary>
    Public Enum AlarmMask
        Inactive = 0
        Active = 1
    End Enum

    ''' <summary>
    ''' Used as CB_ALR_ACK.SelectedIndex, so item order must match.
    ''' </summary>
    Public Enum AlarmAck
        Ignore = 0
        GoOn = 1
        GoOff = 2
    End Enum

    Private AlarmId As String
    Private UnitOfMeasure As String

    ''' <summary>
    ''' Caption prefixes; UpdatingFields appends the unit of measure to each.
    ''' </summary>
    Dim LowThreshold As String = "Low Set"
    Dim LowHysteresis As String = "Low Hysteresis"
    Dim HighThreshold As String = "High Set"
    Dim HighHysteresis As String = "High Hysteresis"

    Private Alr_Type As AlarmType
    Private Alr_Contact As AlarmContact
    Private Alr_Fault As AlarmFault
    Private Alr_Flt_Mask As AlarmMask
    Private Alr_Ack As AlarmAck
    Private Alr_lock As AlarmLock

    ''' <summary>
    ''' Kept as the text typed or assigned; Check parses the thresholds with en-US rules.
    ''' </summary>
    Private DelayOn As String
    Private DelayOff As String
    Private LowThr As String
    Private HighThr As String
    Private LowHyst As String
    Private HighHyst As String
    ''' <summary>
    ''' Accessed late-bound for its Input_type member, which selects the valid ranges for thresholds
    ''' and hysteresis.
    ''' </summary>
    Private Parent_pnl As Object = Nothing

    ''' <summary>
    ''' Resets to defaults. The numeric zeros become the string "0" through the String properties,
    ''' and setting _AlarmType to None also disables the fields and clears the lock and out-of-range
    ''' box. Thresholds and acknowledge are not touched here.
    ''' </summary>
    Sub Initialization()
        _AlarmContactPosition = Pnl_Alarm.AlarmContact.Open
        _AlarmFault = Pnl_Alarm.AlarmFault.Ignore
        _AlarmFaultMask = Pnl_Alarm.AlarmMask.Inactive
        _AlarmId = "Alarm"
        _AlarmType = Pnl_Alarm.AlarmType.None
        _DelayOff = 0
        _DelayOn = 0
        _HighHyst = 0
        _LowHyst = 0
        _UnitOfMeasure = "[µA]"
    End Sub

    Event OnAnyChange(sender As Object, e As System.EventArgs)

    ''' <summary>
    ''' Text boxes report on Validated, check boxes on Click and combos on SelectionChangeCommitted,
    ''' so programmatic property sets never raise OnAnyChange.
    ''' </summary>
    Public Sub Pnl_OnAnyChange(sender As Object, e As System.EventArgs) Handles CB_ALR_ACK.SelectionChangeCommitted, TXT_DelayON.Validated, TXT_DelayOFF.Validated, CBOX_OutOfRange.Click, CBox_AlrLock.Click, CB_InCaseOfFault.SelectionChangeCommitted, CB_Condition.SelectionChangeCommitted, CB_Type.SelectionChangeCommitted, TXT_LowThreshold.Validated, TXT_LowHysteresis.Validated, TXT_HighThreshold.Validated, TXT_HighHysteresis.Validated
        ' Forwards the original control as sender, so a handler can tell which input changed.
        RaiseEvent OnAnyChange(sender, e)
    End Sub

    ''' <summary>
    ''' Pass the parent object for the panel
    ''' </summary>
    Public Property _Parent As Object
        Get
            Return Parent_pnl
        End Get
        Set(value As Object)
            ' Stored without checks; the range validators and the tooltips dereference it later.
            Parent_pnl = value
            Me.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Type in alarm ID for the panel
    ''' </summary>
    Public Property _AlarmId As String
        Get
            Return AlarmId
        End Get
        Set(value As String)
            AlarmId = value
            ' The group box caption shows the alarm ID.
            GB_Alarm.Text = AlarmId
            Me.Refresh()
        End Set
    End Property
    ''' <summary>
    ''' Change Unit of measure for the panel Alias
    ''' </summary>
    Public Property _UnitOfMeasure As String
        Get
            Return UnitOfMeasure
        End Get
        Set(value As String)
            UnitOfMeasure = value
            ' Rebuilds the four captions with the new unit. Tooltips read _UnitOfMeasure at hover
            ' time, so they follow the new unit without further work.
            UpdatingFields()
            Me.Refresh()
        End Set
    End Property
    ''' <summary>
    ''' Set current alarm Type monitored
    ''' </summary>
    Public Property _AlarmType As AlarmType
        Get
            Return Alr_Type
        End Get
        Set(value As AlarmType)
            Alr_Type = value
            ' A programmatic SelectedIndex set does not raise SelectionChangeCommitted, so there
            ' is no loop back into this setter. The field is stored first because
            ' Alr_Configuration reads _AlarmType.
            CB_Type.SelectedIndex = Alr_Type
            Alr_Configuration()
        End Set
    End Property
    Public Property _AlarmLock As AlarmLock
        Get
            Return Alr_lock
        End Get
        Set(value As AlarmLock)
            Alr_lock = value
            ' If the state changes, CheckedChanged fires and sets this property again with the
            ' same value. That second assignment leaves CheckState unchanged, so the echo stops
            ' there.
            CBox_AlrLock.CheckState = value
        End Set
    End Property
    ''' <summary>
    ''' Set current Alarm contact
    ''' </summary>
    Public Property _AlarmContactPosition As AlarmContact
        Get
            Return Alr_Contact
        End Get
        Set(value As AlarmContact)
            Alr_Contact = value
            ' Programmatic index changes do not raise OnAnyChange, because only
            ' SelectionChangeCommitted is wired to it.
            CB_Condition.SelectedIndex = Alr_Contact
            Me.Refresh()
        End Set
    End Property
    ''' <summary>
    ''' Set current Alarm Fault vs Behaviour
    ''' </summary>
    Public Property _AlarmFault As AlarmFault
        Get
            Return Alr_Fault
        End Get
        Set(value As AlarmFault)
            Alr_Fault = value
            CB_InCaseOfFault.SelectedIndex = Alr_Fault
            Me.Refresh()
        End Set
    End Property
    ''' <summary>
    ''' Set current Alarm Fault Masking
    ''' </summary>
    Public Property _AlarmFaultMask As AlarmMask
        Get
            Return Alr_Flt_Mask
        End Get
        Set(value As AlarmMask)
            Alr_Flt_Mask = value
            ' Changing Checked fires CBOX_OutOfRange_CheckedChanged, which re-enters this setter
            ' once with the same value. Checked then no longer changes, so the recursion ends.
            CBOX_OutOfRange.Checked = Alr_Flt_Mask

            Select Case value
                Case Pnl_Alarm.AlarmMask.Inactive
                    ' With masking off, the fault behaviour is forced to Ignore and its combo is
                    ' locked. Objects_enabled applies the same rule.
                    _AlarmFault = Pnl_Alarm.AlarmFault.Ignore
                    CB_InCaseOfFault.Enabled = False
                Case Pnl_Alarm.AlarmMask.Active
                    ' Only re-enables the combo; the fault choice stays as it was, which is Ignore
                    ' after a prior deactivation.
                    CB_InCaseOfFault.Enabled = True
            End Select
            Me.Refresh()
        End Set
    End Property
    ''' <summary>
    ''' Set current Alarm Acknowledge
    ''' </summary>
    Public Property _Alr_Ack As AlarmAck
        Get
            Return Alr_Ack
        End Get
        Set(value As AlarmAck)
            Alr_Ack = value
            CB_ALR_ACK.SelectedIndex = Alr_Ack
            Me.Refresh()
        End Set
    End Property
    ''' <summary>
    ''' Set current Delay On [s]
    ''' </summary>
    Public Property _DelayOn As String
        Get
            Return DelayOn
        End Get
        Set(value As String)
            DelayOn = value
            ' Values set through this and the other text properties are not range-checked here;
            ' the parsers run only on Leave or Parameters_check.
            TXT_DelayON.Text = DelayOn
            Me.Refresh()
        End Set
    End Property
    ''' <summary>
    ''' Set current Delay Off [s]
    ''' </summary>
    Public Property _DelayOff As String
        Get
            Return DelayOff
        End Get
        Set(value As String)
            DelayOff = value
            TXT_DelayOFF.Text = DelayOff
            Me.Refresh()
        End Set
    End Property
    ''' <summary>
    ''' Set current Low Threshold [?]
    ''' </summary>
    Public Property _LowThr As String
        Get
            Return LowThr
        End Get
        Set(value As String)
            LowThr = value
            TXT_LowThreshold.Text = LowThr
            Me.Refresh()
        End Set
    End Property
    ''' <summary>
    ''' Set current High Threshold [?]
    ''' </summary>
    Public Property _HighThr As String
        Get
            Return HighThr
        End Get
        Set(value As String)
            HighThr = value
            TXT_HighThreshold.Text = HighThr
            Me.Refresh()
        End Set
    End Property
    ''' <summary>
    ''' Set current High Hysteresis [?]
    ''' </summary>
    Public Property _HighHyst As String
        Get
            Return HighHyst
        End Get
        Set(value As String)
            HighHyst = value
            TXT_HighHysteresis.Text = HighHyst
            Me.Refresh()
        End Set
    End Property
    ''' <summary>
    ''' Set current Low Hysteresis [?]
    ''' </summary>
    Public Property _LowHyst As String
        Get
            Return LowHyst
        End Get
        Set(value As String)
            LowHyst = value
            TXT_LowHysteresis.Text = LowHyst
            Me.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Example: with unit "[µA]", the first caption becomes "Low Set [µA]".
    ''' </summary>
    Private Sub UpdatingFields()
        LB_LowThreshold.Text = LowThreshold & " " & _UnitOfMeasure
        LB_LowHysteresis.Text = LowHysteresis & " " & _UnitOfMeasure
        LB_HighThreshold.Text = HighThreshold & " " & _UnitOfMeasure
        LB_HighHysteresis.Text = HighHysteresis & " " & _UnitOfMeasure

    End Sub

    ''' <summary>
    ''' Wired to Leave, not TextChanged, so parsing runs once when focus leaves. Leave precedes
    ''' Validated, so the owner's OnAnyChange sees the parsed value. The window ordering is then
    ''' rechecked against the current high threshold.
    ''' </summary>
    Private Sub TXT_LowThreshold_TextChanged(sender As Object, e As EventArgs) Handles TXT_LowThreshold.Leave
        Low_Thr(True)
        LowHigh_set_check()
    End Sub

    ''' <summary>
    ''' Hysteresis has no ordering rule, so only the range parse runs.
    ''' </summary>
    Private Sub TXT_LowHysteresis_TextChanged(sender As Object, e As EventArgs) Handles TXT_LowHysteresis.Leave
        Low_Hyst(True)
    End Sub

    ''' <summary>
    ''' Same as the low side; the ordering check uses the updated _HighThr.
    ''' </summary>
    Private Sub TXT_HighThreshold_TextChanged(sender As Object, e As EventArgs) Handles TXT_HighThreshold.Leave
        High_Thr(True)
        LowHigh_set_check()
    End Sub

    Private Sub TXT_HighHysteresis_TextChanged(sender As Object, e As EventArgs) Handles TXT_HighHysteresis.Leave
        High_hyst(True)
    End Sub

    ''' <summary>
    ''' The box's CheckState is cast to the mask. The setter then applies the fault-combo enabling
    ''' and the forced Ignore.
    ''' </summary>
    Private Sub CBOX_OutOfRange_CheckedChanged(sender As Object, e As EventArgs) Handles CBOX_OutOfRange.CheckedChanged
        Alr_Flt_Mask = CBOX_OutOfRange.CheckState
        _AlarmFaultMask = Alr_Flt_Mask
    End Sub

    Private Sub CBox_AlrLock_CheckedChanged(sender As Object, e As EventArgs) Handles CBox_AlrLock.CheckedChanged
        ' Unchecked maps to Inactive and Checked maps to Active.
        _AlarmLock = CBox_AlrLock.CheckState
    End Sub

    ''' <summary>
    ''' Check field according to the allowed ranges and set relevant default values.
    ''' </summary>
    ''' <param name="Msg">If true MsgBox will be displayed if fields are set out of range and set to default</param>
    Private Sub Low_Thr(ByVal Msg As Boolean)

        If Global_module.Txt_Box_Parser(TXT_LowThreshold, Msg, Parent_pnl.Input_type, Global_module.Structures.InputRanges) Then
            _LowThr = TXT_LowThreshold.Text
        End If

    End Sub

    ''' <summary>
    ''' Hysteresis uses the HystRanges table, not InputRanges.
    ''' </summary>
    Private Sub Low_Hyst(ByVal Msg As Boolean)

        If Global_module.Txt_Box_Parser(TXT_LowHysteresis, Msg, Parent_pnl.Input_type, Global_module.Structures.HystRanges) Then
            _LowHyst = TXT_LowHysteresis.Text
        End If
    End Sub

    Private Sub High_Thr(ByVal Msg As Boolean)

        If Global_module.Txt_Box_Parser(TXT_HighThreshold, Msg, Parent_pnl.Input_type, Global_module.Structures.InputRanges) Then
            _HighThr = TXT_HighThreshold.Text
        End If

    End Sub

    Private Sub High_hyst(ByVal Msg As Boolean)

        If Global_module.Txt_Box_Parser(TXT_HighHysteresis, Msg, Parent_pnl.Input_type, Global_module.Structures.HystRanges) Then
            _HighHyst = TXT_HighHysteresis.Text
        End If

    End Sub

    Private Sub TXT_DelayON_TextChanged(sender As Object, e As EventArgs) Handles TXT_DelayON.Leave
        ' Delays use the fixed AlrDelay selector rather than the parent's input type, and always
        ' show messages.
        If Global_module.Txt_Box_Parser(TXT_DelayON, True, Global_module.Delay.AlrDelay, Global_module.Structures.Delay) Then
            _DelayOn = TXT_DelayON.Text
        End If
    End Sub

    Private Sub TXT_DelayOFF_TextChanged(sender As Object, e As EventArgs) Handles TXT_DelayOFF.Leave
        If Global_module.Txt_Box_Parser(TXT_DelayOFF, True, Global_module.Delay.AlrDelay, Global_module.Structures.Delay) Then
            _DelayOff = TXT_DelayOFF.Text
        End If
    End Sub

    Private Sub CB_InCaseOfFault_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CB_InCaseOfFault.SelectionChangeCommitted
        ' The committed index is cast straight to the enum, so it relies on the combo order
        ' matching AlarmFault.
        _AlarmFault = CB_InCaseOfFault.SelectedIndex
    End Sub
    Private Sub CB_ALR_ACK_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CB_ALR_ACK.SelectionChangeCommitted
        _Alr_Ack = CB_ALR_ACK.SelectedIndex
    End Sub

    Private Sub CB_Type_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CB_Type.SelectionChangeCommitted
        ' Goes through the setter, so the field enabling is recomputed for the new type.
        _AlarmType = CB_Type.SelectedIndex
    End Sub

    Private Sub CB_Condition_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CB_Condition.SelectionChangeCommitted
        _AlarmContactPosition = CB_Condition.SelectedIndex
    End Sub

    ''' <summary>
    ''' Silently revalidates the four threshold and hysteresis boxes against the current parent
    ''' input type. Delays and the low/high ordering are not checked here; Check covers the
    ''' ordering.
    ''' </summary>
    Sub Parameters_check()
        Low_Thr(False)
        High_Thr(False)
        Low_Hyst(False)
        High_hyst(False)
    End Sub

    ''' <summary>
    ''' Low and High keep the lock setting; None, Window and FaultRepeater clear it. FaultRepeater
    ''' enables only the delays and the common combos.
    ''' </summary>
    Private Sub Alr_Configuration()
        Select Case _AlarmType
            Case Pnl_Alarm.AlarmType.None
                Objects_enabled(False, False, False, False, False, False, False, False)
                ' Unchecking fires CheckedChanged if the box was checked, which sets the mask
                ' Inactive and the fault behaviour to Ignore.
                CBOX_OutOfRange.Checked = False
                _AlarmLock = Pnl_Alarm.AlarmLock.Inactive
            Case Pnl_Alarm.AlarmType.Low

                Objects_enabled(True, True, False, False, True, True, True, True)
            Case Pnl_Alarm.AlarmType.High
                Objects_enabled(False, False, True, True, True, True, True, True)
            Case Pnl_Alarm.AlarmType.Window

                Objects_enabled(True, True, True, True, True, True, False, True)
                _AlarmLock = Pnl_Alarm.AlarmLock.Inactive
            Case Pnl_Alarm.AlarmType.FaultRepeater
                Objects_enabled(False, False, False, False, True, True, False, True)
                _AlarmLock = Pnl_Alarm.AlarmLock.Inactive
        End Select
    End Sub

    ''' <summary>
    ''' Each flag enables a field together with its label. CB_Enabled covers the condition, fault
    ''' mask, fault behaviour and acknowledge controls.
    ''' </summary>
    Private Sub Objects_enabled(ByVal LowThr As Boolean, ByVal LowHyst As Boolean, ByVal HighThr As Boolean, ByVal HighHyst As Boolean, ByVal DelayOn As Boolean, ByVal DelayOff As Boolean, ByVal Lock As Boolean, ByVal CB_Enabled As Boolean)
        TXT_LowThreshold.Enabled = LowThr
        LB_LowThreshold.Enabled = LowThr
        TXT_LowHysteresis.Enabled = LowHyst
        LB_LowHysteresis.Enabled = LowHyst
        TXT_HighThreshold.Enabled = HighThr
        LB_HighThreshold.Enabled = HighThr
        TXT_HighHysteresis.Enabled = HighHyst
        LB_HighHysteresis.Enabled = HighHyst
        TXT_DelayON.Enabled = DelayOn
        LB_DelayON.Enabled = DelayOn
        TXT_DelayOFF.Enabled = DelayOff
        LB_DelayOFF.Enabled = DelayOff
        LB_AlrLock.Enabled = Lock
        CBox_AlrLock.Enabled = Lock
        CB_Condition.Enabled = CB_Enabled
        LB_Condition.Enabled = CB_Enabled
        CBOX_OutOfRange.Enabled = CB_Enabled
        LB_Faults.Enabled = CB_Enabled
        ' The fault-behaviour combo also needs masking active, matching the rule in the
        ' _AlarmFaultMask setter.
        CB_InCaseOfFault.Enabled = CB_Enabled And Alr_Flt_Mask = Pnl_Alarm.AlarmMask.Active
        LB_InCaseOfFault.Enabled = CB_Enabled
        CB_ALR_ACK.Enabled = CB_Enabled
        LB_ALR_ACK.Enabled = CB_Enabled
    End Sub

    Private Sub TXT_LowThreshold_MouseEnter(sender As Object, e As EventArgs) Handles TXT_LowThreshold.MouseEnter
        Dim value As PointF
        ' The range is recomputed on each hover from the parent's current Input_type. For example,
        ' a range of (0, 20) shows "0 ÷ 20 [µA]".
        value = Global_module._GetRange(Parent_pnl.Input_type, Global_module.Structures.InputRanges)
        Alr_ToolTip.SetToolTip(TXT_LowThreshold, value.X & " ÷ " & value.Y & " " & _UnitOfMeasure)
    End Sub

    Private Sub TXT_LowHysteresis_MouseEnter(sender As Object, e As EventArgs) Handles TXT_LowHysteresis.MouseEnter
        Dim value As PointF
        value = Global_module._GetRange(Parent_pnl.Input_type, Global_module.Structures.HystRanges)
        Alr_ToolTip.SetToolTip(TXT_LowHysteresis, value.X & " ÷ " & value.Y & " " & _UnitOfMeasure)
    End Sub

    Private Sub TXT_HighThreshold_MouseEnter(sender As Object, e As EventArgs) Handles TXT_HighThreshold.MouseEnter
        Dim value As PointF
        value = Global_module._GetRange(Parent_pnl.Input_type, Global_module.Structures.InputRanges)
        Alr_ToolTip.SetToolTip(TXT_HighThreshold, value.X & " ÷ " & value.Y & " " & _UnitOfMeasure)
    End Sub

    Private Sub TXT_HighHysteresis_MouseEnter(sender As Object, e As EventArgs) Handles TXT_HighHysteresis.MouseEnter
        Dim value As PointF
        value = Global_module._GetRange(Parent_pnl.Input_type, Global_module.Structures.HystRanges)
        Alr_ToolTip.SetToolTip(TXT_HighHysteresis, value.X & " ÷ " & value.Y & " " & _UnitOfMeasure)
    End Sub

    Private Sub TXT_DelayON_MouseEnter(sender As Object, e As EventArgs) Handles TXT_DelayON.MouseEnter
        ' Fixed text, independent of the parent's input type.
        Alr_ToolTip.SetToolTip(TXT_DelayON, "0 ÷ 1000 [s]")
    End Sub

    Private Sub TXT_DelayOFF_MouseEnter(sender As Object, e As EventArgs) Handles TXT_DelayOFF.MouseEnter
        Alr_ToolTip.SetToolTip(TXT_DelayOFF, "0 ÷ 1000 [s]")
    End Sub

    ''' <summary>
    ''' Public entry for the owner; it returns False only when a window alarm has low above high,
    ''' after showing a message.
    ''' </summary>
    Public Function Check() As Boolean
        Return LowHigh_set_check()
    End Function

    Private Function LowHigh_set_check() As Boolean
        Dim s_LowThr As Double
        Dim s_HighThr As Double

        ' The en-US culture makes '.' the decimal separator whatever the machine culture. Both
        ' values are parsed before the type is examined, so both properties must hold parsable
        ' numbers even when the type is None.
        s_LowThr = Double.Parse(_LowThr, New System.Globalization.CultureInfo("en-US"))
        s_HighThr = Double.Parse(_HighThr, New System.Globalization.CultureInfo("en-US"))

        Select Case _AlarmType
            ' None, Low, High and FaultRepeater have no ordering rule and reach Return True.
            Case Pnl_Alarm.AlarmType.None

            Case Pnl_Alarm.AlarmType.Window
                ' Strict comparison: low 10 with high 5 fails, while low 5 with high 5 passes.
                If s_LowThr > s_HighThr Then
                    MsgBox("High set must be greater than low set" & vbCrLf & "Please verify inserted values on alarm configuration tab and retry.", MsgBoxStyle.Critical, "Low and high set values")
                    Return False
                End If

        End Select
        Return True

    End Function

End Class
