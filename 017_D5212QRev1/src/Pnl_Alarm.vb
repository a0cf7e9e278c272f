' Holds and edits one alarm's configuration: alarm type, contact position, fault handling, lock,
' input and operation choice, delays, and low/high thresholds with hysteresis. Each setting lives
' in a private field. Its public property setter copies the value into the matching control,
' applies any dependent rules and repaints. Control event handlers write user edits back through
' those same properties, so field and control stay in step. Threshold, hysteresis and delay text
' is stored only after Txt_Box_Parser accepts it, and each committed user edit also raises
' OnAnyChange for the host.
Imports System.Globalization
Public Class Pnl_Alarm
    ''' <summary>
    ''' Caption shown in the group box, and the base texts that UpdatingFields joins with the unit
    ''' to label the four threshold fields.
    ''' </summary>
    Dim AlarmId As String = "Alarm 1"
    Dim UnitOfMeasure As String = "[µA]"
    Dim LowThreshold As String = "Low Set"
    Dim LowHysteresis As String = "Low Hysteresis"
    Dim HighThreshold As String = "High Set"
    Dim HighHysteresis As String = "High Hysteresis"

    ''' <summary>
    ''' Each field below is the stored state behind one property and mirrors one control. The enum
    ''' values are used directly as combo box indexes.
    ''' </summary>
    Private Alr_Type As AlarmType = AlarmType.None
    Private Alr_Contact As AlarmContact = AlarmContact.Open
    Private Alr_Fault As AlarmFault = AlarmFault.Ignore
    Private Alr_Flt_Mask As AlarmMask = AlarmMask.Inactive
    Private Alr_lock As AlarmLock = AlarmLock.Inactive
    Private Alr_IN_A_Selector As InputSelector = InputSelector.Input_1
    Private Alr_IN_B_Selector As InputSelector = InputSelector.Input_1
    Private Operation_Type As Operations = Operations.None
    ''' <summary>
    ''' Numeric values are kept as text in en-US form ("0.0"). This lets LowHigh_set_check parse
    ''' them even before the user has edited anything.
    ''' </summary>
    Dim DelayOn As String = "0.0"
    Dim DelayOff As String = "0.0"
    Dim LowThr As String = "0.0"
    Dim HighThr As String = "0.0"
    Dim LowHyst As String = "0.0"
    Dim HighHyst As String = "0.0"
    Dim Parent_pnl As Object = Nothing

    Public Sub delme()
    End Sub
    ''' <summary>
    ''' Resets the alarm through the property setters rather than the fields, so the controls,
    ''' enabled states and B list are rebuilt as well. Numeric zeros become the text "0" through the
    ''' String properties. With A on Input_1, the B list drops Input 1, so the B assignment that
    ''' follows leaves B on Input 2.
    ''' </summary>
    Public Sub Initialization(ByVal Id As String)
        _AlarmContactPosition = AlarmContact.Open
        _AlarmFault = AlarmFault.Ignore
        _AlarmFaultMask = AlarmMask.Inactive
        _AlarmId = Id
        _AlarmType = AlarmType.None
        _DelayOff = 0
        _DelayOn = 0
        _HighHyst = 0
        _LowHyst = 0
        _AlarmLock = AlarmLock.Inactive
        _UnitOfMeasure = "[µA]"
        _Alr_IN_A_Selector = InputSelector.Input_1
        _Alr_IN_B_Selector = InputSelector.Input_1
        _Operation_Type = Operations.None
    End Sub

    Public Enum AlarmType
        None
        Low
        High
        Window
        FaultRepeater
    End Enum

    Public Enum AlarmContact
        Open
        Closed
    End Enum

    Public Enum AlarmFault
        Ignore
        LockStatus
        GoOn
        GoOff
    End Enum

    Public Enum AlarmMask
        Inactive
        Active
    End Enum

    Public Enum AlarmLock
        Inactive
        Active
    End Enum

    Public Enum InputSelector
        Input_1
        Input_2
        Input_3
        Input_4
        None
    End Enum

    Public Enum Operations
        None
        Sum
        Subtraction
        Maximum
        Minimum
    End Enum

    Public Event OnAnyChange(ByVal sender As Object, ByVal e As System.EventArgs)
    ''' <summary>
    ''' Public and wired to every user-facing edit, so the host hears of any change through a single
    ''' event with the original control as sender. On focus loss, Leave runs before Validated. The
    ''' Leave handlers below have therefore stored the value before OnAnyChange is raised.
    ''' </summary>
    Public Sub Pnl_OnAnyChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_DelayOFF.Validated, TXT_DelayON.Validated, TXT_HighHysteresis.Validated, TXT_HighThreshold.Validated, TXT_LowHysteresis.Validated, TXT_LowThreshold.Validated, CB_InCaseOfFault.SelectionChangeCommitted, CB_Type.SelectionChangeCommitted, CB_Condition.SelectionChangeCommitted, CB_Input_selector.SelectionChangeCommitted, CB_OperationsSelector.SelectionChangeCommitted, CB_Input_B_selector.SelectionChangeCommitted, CBOX_OutOfRange.Click, CBox_AlrLock.Click
        RaiseEvent OnAnyChange(sender, e)
    End Sub

    Public Property _Parent As Object
        Get
            Return Parent_pnl
        End Get
        Set(ByVal value As Object)
            Parent_pnl = value
            Refresh()
        End Set
    End Property

    Public Property _AlarmId() As String
        Get
            Return AlarmId
        End Get
        Set(ByVal value As String)
            AlarmId = value
            GB_Alarm.Text = AlarmId
            Refresh()
        End Set
    End Property
    Public Property _UnitOfMeasure() As String
        Get
            Return UnitOfMeasure
        End Get
        Set(ByVal value As String)
            UnitOfMeasure = value
            UpdatingFields()
            Refresh()
        End Set
    End Property

    Public Property _AlarmType() As AlarmType
        Get
            Return Alr_Type
        End Get
        Set(ByVal value As AlarmType)
            Alr_Type = value
            CB_Type.SelectedIndex = Alr_Type
            Alr_Configuration()
        End Set
    End Property
    Public Property _AlarmLock() As AlarmLock
        Get
            Return Alr_lock
        End Get
        Set(ByVal value As AlarmLock)
            Alr_lock = value
            CBox_AlrLock.CheckState = value
        End Set
    End Property
    Public Property _Alr_IN_A_Selector() As InputSelector
        Get
            Return Alr_IN_A_Selector
        End Get
        Set(ByVal value As InputSelector)
            Alr_IN_A_Selector = value
            ' The B list is rebuilt with all four inputs and then the one chosen for A is removed,
            ' so B can never offer the same input as A. For example, A = Input_3 leaves Input 1,
            ' Input 2 and Input 4, and index 0 then shows Input 1, which B then holds.
            CB_Arl_IN_B_selector_init()
            CB_Input_selector.SelectedIndex = Alr_IN_A_Selector

            Select Case Alr_IN_A_Selector
                Case InputSelector.Input_1
                    CB_Input_B_selector.Items.RemoveAt(0)
                Case InputSelector.Input_2
                    CB_Input_B_selector.Items.RemoveAt(1)
                Case InputSelector.Input_3
                    CB_Input_B_selector.Items.RemoveAt(2)
                Case InputSelector.Input_4
                    CB_Input_B_selector.Items.RemoveAt(3)
            End Select
            CB_Input_B_selector.SelectedIndex = 0
            ' Setting SelectedIndex in code does not raise SelectionChangeCommitted, so the
            ' handler is called directly to copy the shown text into _Alr_IN_B_Selector. If A is
            ' None, no item is removed and B takes Input 1.
            CB_Input_B_selector_SelectionChangeCommitted(CB_Input_B_selector, EventArgs.Empty)
            Refresh()
        End Set

    End Property
    Public Property _Alr_IN_B_Selector() As InputSelector
        Get
            Return Alr_IN_B_Selector
        End Get
        Set(ByVal value As InputSelector)
            Alr_IN_B_Selector = value
            ' After the removal above, list positions no longer equal enum values, so the item is
            ' found by text: Input_3 becomes "Input 3". An input the list lacks (the one A holds)
            ' leaves the item shown, and B holds that item.
            CB_Input_B_selector.Text = Alr_IN_B_Selector.ToString.Replace("_", " ")
            Alr_IN_B_Selector = [Enum].Parse(GetType(InputSelector), CB_Input_B_selector.Text.Replace(" ", "_"))
            Refresh()
        End Set
    End Property
    Public Property _Operation_Type() As Operations
        Get
            Return Operation_Type
        End Get
        Set(ByVal value As Operations)
            Operation_Type = value
            CB_OperationsSelector.SelectedIndex = Operation_Type
            Select Case Operation_Type
                Case Operations.None
                    Operation_events()
                    Refresh()
                Case Operations.Sum
                    Operation_events()
                    Refresh()
                Case Operations.Subtraction
                    Operation_events()
                    Refresh()
                Case Operations.Maximum
                    Operation_events()
                    Refresh()
                Case Operations.Minimum
                    Operation_events()
                    Refresh()
            End Select

        End Set
    End Property

    Public Property _AlarmContactPosition() As AlarmContact
        Get
            Return Alr_Contact
        End Get
        Set(ByVal value As AlarmContact)
            Alr_Contact = value
            CB_Condition.SelectedIndex = Alr_Contact
            Refresh()
        End Set
    End Property

    Public Property _AlarmFault() As AlarmFault
        Get
            Return Alr_Fault
        End Get
        Set(ByVal value As AlarmFault)
            Alr_Fault = value
            CB_InCaseOfFault.SelectedIndex = Alr_Fault
            Refresh()
        End Set
    End Property
    Public Property _AlarmFaultMask() As AlarmMask
        Get
            Return Alr_Flt_Mask
        End Get
        Set(ByVal value As AlarmMask)
            Alr_Flt_Mask = value
            ' The enum converts to Boolean, so Active checks the box. If this changes the box,
            ' CheckedChanged re-enters this setter once with the same value. A second pass makes
            ' no further change, so the re-entry stops there.
            CBOX_OutOfRange.Checked = Alr_Flt_Mask
            Select Case value
                Case AlarmMask.Inactive
                    _AlarmFault = AlarmFault.Ignore
                    CB_InCaseOfFault.Enabled = False
                Case AlarmMask.Active
                    CB_InCaseOfFault.Enabled = True
            End Select
            Refresh()
        End Set
    End Property

    Public Property _DelayOn() As String
        Get
            Return DelayOn
        End Get
        Set(ByVal value As String)
            DelayOn = value
            TXT_DelayON.Text = DelayOn
            Refresh()
        End Set
    End Property
    Public Property _DelayOff() As String
        Get
            Return DelayOff
        End Get
        Set(ByVal value As String)
            DelayOff = value
            TXT_DelayOFF.Text = DelayOff
            Refresh()
        End Set
    End Property
    Public Property _LowThr() As String
        Get
            Return LowThr
        End Get
        Set(ByVal value As String)
            LowThr = value
            TXT_LowThreshold.Text = LowThr

            Refresh()
        End Set
    End Property
    Public Property _HighThr() As String
        Get
            Return HighThr
        End Get
        Set(ByVal value As String)
            HighThr = value
            TXT_HighThreshold.Text = HighThr
            Refresh()
        End Set
    End Property
    Public Property _HighHyst() As String
        Get
            Return HighHyst
        End Get
        Set(ByVal value As String)
            HighHyst = value
            TXT_HighHysteresis.Text = HighHyst
            Refresh()
        End Set
    End Property
    Public Property _LowHyst() As String
        Get
            Return LowHyst
        End Get
        Set(ByVal value As String)
            LowHyst = value
            TXT_LowHysteresis.Text = LowHyst
            Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Fires on Leave even though the name says TextChanged. A value is stored only if it parses,
    ''' and then the Window order check runs against the stored low and high values.
    ''' </summary>
    Private Sub TXT_LowThreshold_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_LowThreshold.Leave

        Low_Thr(True)
        LowHigh_set_check()
    End Sub

    Private Sub TXT_LowHysteresis_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_LowHysteresis.Leave
        Low_Hyst(True)
    End Sub
    ''' <summary>
    ''' Same path as the low threshold: store if valid, then compare low against high for Window
    ''' alarms.
    ''' </summary>
    Private Sub TXT_HighThreshold_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_HighThreshold.Leave

        High_Thr(True)

        LowHigh_set_check()

    End Sub
    Private Sub TXT_HighHysteresis_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_HighHysteresis.Leave

        High_hyst(True)

    End Sub
    Private Sub CBOX_OutOfRange_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBOX_OutOfRange.CheckedChanged
        ' CheckState maps onto AlarmMask: Unchecked is Inactive and Checked is Active.
        Alr_Flt_Mask = CBOX_OutOfRange.CheckState

        _AlarmFaultMask = Alr_Flt_Mask

    End Sub
    Private Sub CBox_AlrLock_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBox_AlrLock.CheckedChanged
        ' CheckState converts to AlarmLock, and the property stores it and reflects it back onto
        ' the box, which raises no second event because the state is unchanged.
        _AlarmLock = CBox_AlrLock.CheckState

    End Sub
    ''' <summary>
    ''' Msg is passed on to Txt_Box_Parser. It is True when the user leaves the field and False from
    ''' Parameters_check. Text that fails the parser leaves the stored value unchanged.
    ''' </summary>
    Private Sub Low_Thr(ByVal Msg As Boolean)
        If Txt_Box_Parser(TXT_LowThreshold, Msg, InputType.Current_0_20_mA, Structures.InputRanges) = True Then
            _LowThr = TXT_LowThreshold.Text
        End If
    End Sub
    ''' <summary>
    ''' Hysteresis is checked against the hysteresis range table, and thresholds against the input
    ''' range table, both for the 0-20 mA input type.
    ''' </summary>
    Private Sub Low_Hyst(ByVal Msg As Boolean)
        If Txt_Box_Parser(TXT_LowHysteresis, Msg, InputType.Current_0_20_mA, Structures.HystRanges) = True Then
            _LowHyst = TXT_LowHysteresis.Text
        End If
    End Sub
    Private Sub High_Thr(ByVal Msg As Boolean)
        If Txt_Box_Parser(TXT_HighThreshold, Msg, InputType.Current_0_20_mA, Structures.InputRanges) = True Then
            _HighThr = TXT_HighThreshold.Text
        End If
    End Sub

    Private Sub High_hyst(ByVal Msg As Boolean)
        If Txt_Box_Parser(TXT_HighHysteresis, Msg, InputType.Current_0_20_mA, Structures.HystRanges) = True Then
            _HighHyst = TXT_HighHysteresis.Text
        End If

    End Sub
    ''' <summary>
    ''' Delays use the alarm delay table instead of the input ranges. The tooltip below gives the
    ''' range as fixed text.
    ''' </summary>
    Private Sub TXT_DelayON_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_DelayON.Leave
        If (Txt_Box_Parser(TXT_DelayON, True, Delay.AlrDelay, Structures.Delay)) = True Then
            _DelayOn = TXT_DelayON.Text
        End If

    End Sub
    Private Sub TXT_DelayOFF_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_DelayOFF.Leave
        If (Txt_Box_Parser(TXT_DelayOFF, True, Delay.AlrDelay, Structures.Delay)) = True Then
            _DelayOff = TXT_DelayOFF.Text
        End If
    End Sub

    ''' <summary>
    ''' The combo index is the AlarmFault value directly, so the item order must match the enum:
    ''' Ignore, LockStatus, GoOn, GoOff.
    ''' </summary>
    Private Sub CB_InCaseOfFault_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_InCaseOfFault.SelectionChangeCommitted

        _AlarmFault = CB_InCaseOfFault.SelectedIndex
    End Sub

    ''' <summary>
    ''' Index to AlarmType, so the items must follow None, Low, High, Window, FaultRepeater. The
    ''' setter then reapplies the enabled states.
    ''' </summary>
    Private Sub CB_Type_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Type.SelectionChangeCommitted

        _AlarmType = CB_Type.SelectedIndex
    End Sub

    Private Sub CB_Condition_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Condition.SelectionChangeCommitted

        _AlarmContactPosition = CB_Condition.SelectedIndex


    End Sub
    ''' <summary>
    ''' Choosing input A rebuilds the B list without A and resets B to the first remaining input.
    ''' </summary>
    Private Sub CB_Input_selector_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Input_selector.SelectionChangeCommitted
        _Alr_IN_A_Selector = CB_Input_selector.SelectedIndex


    End Sub
    Private Sub CB_OperationsSelector_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_OperationsSelector.SelectionChangeCommitted

        ' Input B is shown only for a two-input operation. None hides it, and any other choice
        ' shows it.
        Select Case CB_OperationsSelector.SelectedIndex
            Case Operations.None
                Object_Input_B_selector(False)
            Case Else
                Object_Input_B_selector(True)
        End Select
        _Operation_Type = CB_OperationsSelector.SelectedIndex
    End Sub
    Private Sub CB_Input_B_selector_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Input_B_selector.SelectionChangeCommitted
        ' B's list has had A's input removed, so positions no longer match enum values. The item
        ' is therefore matched by its text. Any other text, such as an empty box, leaves B
        ' unchanged.
        Select Case CB_Input_B_selector.Text.ToString
            Case "Input 1"
                _Alr_IN_B_Selector = InputSelector.Input_1
            Case "Input 2"
                _Alr_IN_B_Selector = InputSelector.Input_2
            Case "Input 3"
                _Alr_IN_B_Selector = InputSelector.Input_3
            Case "Input 4"
                _Alr_IN_B_Selector = InputSelector.Input_4
            Case Else

        End Select
    End Sub
    ''' <summary>
    ''' Lets the host re-run the four threshold and hysteresis parsers. Msg is passed as False here,
    ''' and values that pass are stored while those that fail keep their old stored value.
    ''' </summary>
    Public Sub Parameters_check()

        Low_Thr(False)
        High_Thr(False)
        Low_Hyst(False)
        High_hyst(False)

    End Sub

    ''' <summary>
    ''' Low uses only the low fields and High only the high ones. Window uses both but has no lock.
    ''' FaultRepeater uses only the delays. The lock is enabled only for Low and High, and is forced
    ''' Inactive for the other types. None also unchecks the out-of-range box, which through
    ''' CheckedChanged sets the mask Inactive and the fault action to Ignore.
    ''' </summary>
    Private Sub Alr_Configuration()
        Select Case _AlarmType()
            Case AlarmType.None
                Objects_enabled(False, False, False, False, False, False, False, False)

                CBOX_OutOfRange.Checked = False
                _AlarmLock = AlarmLock.Inactive
            Case AlarmType.Low

                Objects_enabled(True, True, False, False, True, True, True, True)
            Case AlarmType.High

                Objects_enabled(False, False, True, True, True, True, True, True)
            Case AlarmType.Window
                Objects_enabled(True, True, True, True, True, True, False, True)
                _AlarmLock = AlarmLock.Inactive
            Case AlarmType.FaultRepeater

                Objects_enabled(False, False, False, False, True, True, False, True)
                _AlarmLock = AlarmLock.Inactive
        End Select

    End Sub
    ''' <summary>
    ''' Each Boolean enables a field together with its label. CB_Enabled covers the input,
    ''' operation, contact and fault controls as one group.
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

        CB_Input_selector.Enabled = CB_Enabled
        LB_Input_A_selector.Enabled = CB_Enabled
        CB_OperationsSelector.Enabled = CB_Enabled
        LB_Operations.Enabled = CB_Enabled
        CB_Input_B_selector.Enabled = CB_Enabled
        LB_Input_B_selector.Enabled = CB_Enabled
        CB_Condition.Enabled = CB_Enabled
        LB_Condition.Enabled = CB_Enabled

        CBOX_OutOfRange.Enabled = CB_Enabled
        LB_Faults.Enabled = CB_Enabled
        ' The fault combo also needs the mask Active, which matches the rule in _AlarmFaultMask.
        ' Its label follows CB_Enabled alone.
        CB_InCaseOfFault.Enabled = CB_Enabled And Alr_Flt_Mask = AlarmMask.Active
        LB_InCaseOfFault.Enabled = CB_Enabled

    End Sub
    Private Sub TXT_LowThreshold_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_LowThreshold.MouseEnter
        Dim aux_point As PointF
        ' _GetRange returns the range as a point, and X and Y are shown as its two ends. For
        ' example, a point of (0, 20) with the default unit reads "0 ÷ 20 [µA]".
        aux_point = _GetRange(InputType.Current_0_20_mA, Structures.InputRanges)
        Alr_ToolTip.SetToolTip(TXT_LowThreshold, aux_point.X & " ÷ " & aux_point.Y & " " & _UnitOfMeasure)
    End Sub
    Private Sub TXT_LowHysteresis_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_LowHysteresis.MouseEnter
        Dim aux_point As PointF
        ' Same tooltip form as above, built from the hysteresis range instead of the input range.
        aux_point = _GetRange(InputType.Current_0_20_mA, Structures.HystRanges)
        Alr_ToolTip.SetToolTip(TXT_LowHysteresis, aux_point.X & " ÷ " & aux_point.Y & " " & _UnitOfMeasure)
    End Sub
    Private Sub TXT_HighThreshold_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_HighThreshold.MouseEnter
        Dim aux_point As PointF
        aux_point = _GetRange(InputType.Current_0_20_mA, Structures.InputRanges)
        Alr_ToolTip.SetToolTip(TXT_HighThreshold, aux_point.X & " ÷ " & aux_point.Y & " " & _UnitOfMeasure)
    End Sub
    Private Sub TXT_HighHysteresis_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_HighHysteresis.MouseEnter
        Dim aux_point As PointF
        aux_point = _GetRange(InputType.Current_0_20_mA, Structures.HystRanges)
        Alr_ToolTip.SetToolTip(TXT_HighHysteresis, aux_point.X & " ÷ " & aux_point.Y & " " & _UnitOfMeasure)
    End Sub
    Private Sub TXT_DelayON_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_DelayON.MouseEnter
        Alr_ToolTip.SetToolTip(TXT_DelayON, "0 ÷ 1000 [s]")
    End Sub

    Private Sub TXT_DelayOFF_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_DelayOFF.MouseEnter
        Alr_ToolTip.SetToolTip(TXT_DelayOFF, "0 ÷ 1000 [s]")
    End Sub

    ''' <summary>
    ''' Public entry point for the host to check the low/high order before using the settings. The
    ''' result is False only for a Window alarm whose low set exceeds its high set.
    ''' </summary>
    Public Function Check() As Boolean
        Return LowHigh_set_check()
    End Function

    ''' <summary>
    ''' Rebuilds the full list in enum order, so index equals InputSelector value until the
    ''' _Alr_IN_A_Selector setter removes A's entry.
    ''' </summary>
    Private Sub CB_Arl_IN_B_selector_init()
        CB_Input_B_selector.Items.Clear()
        CB_Input_B_selector.Items.Add("Input 1")
        CB_Input_B_selector.Items.Add("Input 2")
        CB_Input_B_selector.Items.Add("Input 3")
        CB_Input_B_selector.Items.Add("Input 4")
    End Sub

    Private Function LowHigh_set_check() As Boolean

        Dim L_Thr, H_Thr As Double
        ' The en-US culture makes "." the decimal separator whatever the system locale is. The
        ' stored text must be in that form, or Double.Parse throws.
        L_Thr = Double.Parse(_LowThr, New CultureInfo("en-US"))
        H_Thr = Double.Parse(_HighThr, New CultureInfo("en-US"))
        ' Only Window alarms use both thresholds, so only they are compared. For example, low 12.5
        ' and high 4.0 shows the error and returns False. Equal values pass.
        Select Case _AlarmType
            Case AlarmType.Window
                If L_Thr > H_Thr Then
                    MsgBox("High set must be greater than low set" & vbNewLine & "Please verify inserted values on alarm configuration tab and retry.", MsgBoxStyle.Critical, "Low and high set values")
                    Return False
                End If
        End Select
        Return True
    End Function
    Private Sub UpdatingFields()
        ' For example, with the default unit the first label reads "Low Set [µA]".
        LB_LowThreshold.Text = LowThreshold & " " & _UnitOfMeasure
        LB_LowHysteresis.Text = LowHysteresis & " " & _UnitOfMeasure
        LB_HighThreshold.Text = HighThreshold & " " & _UnitOfMeasure
        LB_HighHysteresis.Text = HighHysteresis & " " & _UnitOfMeasure
    End Sub

    ''' <summary>
    ''' Input A is labelled plain "Input selector" when only one input is used, and "Input A
    ''' selector" once a second input takes part.
    ''' </summary>
    Private Sub Operation_events()

        Select Case _Operation_Type
            Case Operations.None
                LB_Input_A_selector.Text = "Input selector"
                Object_Input_B_selector(False)

            Case Else
                LB_Input_A_selector.Text = "Input A selector"
                Object_Input_B_selector(True)
        End Select

    End Sub

    ''' <summary>
    ''' Changes visibility only. The B combo's enabled state is set separately by Objects_enabled.
    ''' </summary>
    Private Sub Object_Input_B_selector(ByVal Visible As Boolean)
        LB_Input_B_selector.Visible = Visible
        CB_Input_B_selector.Visible = Visible
    End Sub

End Class
