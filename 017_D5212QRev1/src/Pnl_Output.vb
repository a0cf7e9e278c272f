''' <summary>
''' A WinForms user control that edits one output channel's settings: which of four inputs feed it,
''' how two inputs are combined, the input and output scaling, the under- and over-range limits and
''' the fault output value. Values live in private string fields behind underscore-prefixed
''' properties, and each setter writes the value back into its text box, check box or radio button,
''' so fields and controls stay in step. User edits flow the other way: a Leave handler parses the
''' box, assigns it through the property only when parsing passes, then runs a pairwise check that
''' shows a message box on failure. Initialization loads the defaults and derives the input from the
''' Id, and Check runs all scale validations in sequence. Input-scale changes are pushed to the
''' _Parent object through ChartUpdating, and many user actions raise OnAnyChange.
''' </summary>
Public Class Pnl_Output

    Dim OutputId As String
    Dim UnitOfMeasure As String
    ''' <summary>
    ''' Prefix shown before the unit of measure on the input labels; UpdatingFields builds e.g. "IN
    ''' [µA]" from it.
    ''' </summary>
    Dim InLow As String = "IN"
    Dim InHigh As String = "IN"
    ''' <summary>
    ''' Scale values are held as text and parsed with en-US culture by the check functions, so they
    ''' must use a dot as decimal separator; 4000 and 20000 match the 4–20 range of Source_4_20 in
    ''' the µA unit that Initialization puts on the labels.
    ''' </summary>
    Dim In_down As String = "4000"
    Dim In_up As String = "20000"
    Dim Out_down As String = "4000"
    Dim Out_up As String = "20000"
    ''' <summary>
    ''' Default under- and over-range limits sit outside the 4000–20000 scale, which is what
    ''' Output_under_range_check and Output_Over_range_check require.
    ''' </summary>
    Dim Out_URange As String = "3600"
    Dim Out_ORange As String = "20800"
    Dim Out_Flt_Value As String = "22000"
    ''' <summary>
    ''' Stored as the enum, but mirrored to the check box by assigning it to Checked, so Active (1)
    ''' means checked and Incative (0) unchecked.
    ''' </summary>
    Dim Out_Flt As OutputFault = OutputFault.Active
    Dim Input_A_Selector As InSelector = InSelector.Input1
    ''' <summary>
    ''' None means no second input is picked; the B setter has no case for it, so the B check boxes
    ''' are left as they are.
    ''' </summary>
    Dim Input_B_Selector As InSelector = InSelector.None
    Dim Out_Type As OutputType = OutputType.Source_4_20
    Dim Operation_Type As Operations = Operations.None
    ''' <summary>
    ''' Late-bound owner object; when it is set, any change of the input scale calls its
    ''' ChartUpdating method, so whatever is assigned here must expose that method.
    ''' </summary>
    Dim Parent_pnl As Object = Nothing

#Region "Constructors"
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    Public Sub Delme()

    End Sub

    Private Sub Me_Load(sender As Object, e As System.EventArgs) Handles Me.Load


    End Sub
    ''' <summary>
    ''' Loads the 4–20 preset into every field through the property setters, so the text boxes are
    ''' filled as a side effect. The Id must end in a digit from 1 to 4: an empty Id or a non-digit
    ''' last character throws, and any other digit gives an index the Select Case statements do not
    ''' handle.
    ''' </summary>
    Public Sub Initialization(Id As String)
        _OutputId = Id
        ' Assigned before the scale values, but the _OutputType setter decides the type from the
        ' fields and the read-only state at that moment, not from the value given here.
        _OutputType = OutputType.Source_4_20
        _InputDownScale = 4000
        _InputUpScale = 20000
        _OutputDownScale = 4000
        _OutputUpScale = 20000
        _OutputFaultValue = 22000
        _OutputUnderRange = 3600
        _OutputOverRange = 20800
        _OutputFault = OutputFault.Active
        _UnitOfMeasure = "[µA]"
        ' Last character of the Id, minus one, is the input index; e.g. Id "Output3" gives 3 - 1 =
        ' 2, which is InSelector.Input3, so that box is checked on the A side.
        _Input_A_Selector = Convert.ToUInt16(Id(Id.Length - 1).ToString()) - 1
        ' Same index disables the matching B check box, so input B can never be set to the
        ' channel's own input.
        RB_Settings(Convert.ToUInt16(Id(Id.Length - 1).ToString()) - 1)
        ' Passing True makes the four output boxes read-only with a silver background, matching
        ' the preset just loaded.
        Object_enabled_disabled(True, Color.Silver)
        _Operation_Type = Operations.None


    End Sub

    ''' <summary>
    ''' Disables one B check box by index 0–3; values outside that range change nothing.
    ''' </summary>
    Private Sub RB_Settings(Id As UInt16)
        Select Case Id
            Case 0
                CBOX_Input1B.Enabled = False
            Case 1
                CBOX_Input2B.Enabled = False
            Case 2
                CBOX_Input3B.Enabled = False
            Case 3
                CBOX_Input4B.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Runs the checks in a fixed order and stops at the first failure, so the user sees at most
    ''' one message box per call. It reads the stored fields, not the text boxes, so a value still
    ''' being typed is not checked.
    ''' </summary>
    Public Function [Check]() As Boolean
        If Not Input_upscale_check() Then Return False
        If Not Input_downscale_check() Then Return False
        If Not Output_upscale_downscale_check() Then Return False
        If Not Output_under_range_check() Then Return False
        If Not Output_Over_range_check() Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Writes all four A boxes at once so exactly one is checked, making the check boxes act like
    ''' radio buttons; assigning Checked in code does not raise MouseClick, so the click handlers
    ''' are not re-entered.
    ''' </summary>
    Private Sub CBox_Input_A_CheckState(In1 As Boolean, In2 As Boolean, In3 As Boolean, In4 As Boolean)
        CBOX_Input1.Checked = In1
        CBOX_Input2.Checked = In2
        CBOX_Input3.Checked = In3
        CBOX_Input4.Checked = In4
    End Sub
    Private Sub CBox_Input_B_CheckState(In1 As Boolean, In2 As Boolean, In3 As Boolean, In4 As Boolean)
        CBOX_Input1B.Checked = In1
        CBOX_Input2B.Checked = In2
        CBOX_Input3B.Checked = In3
        CBOX_Input4B.Checked = In4
    End Sub

    ''' <summary>
    ''' With no operation only one input is meaningful, so the label drops the "A" and the B
    ''' selector is hidden; any combining operation shows it.
    ''' </summary>
    Private Sub Operation_events()
        Select Case _Operation_Type
            Case Operations.None
                LB_InputA_Selector.Text = "Input selector"
                Object_Input_B_selector(False)
            Case Else
                LB_InputA_Selector.Text = "Input A selector"
                Object_Input_B_selector(True)
        End Select
    End Sub
    ''' <summary>
    ''' Toggles only visibility; a B selection made earlier stays stored in Input_B_Selector while
    ''' hidden.
    ''' </summary>
    Private Sub Object_Input_B_selector(Visible As Boolean)
        LB_InputB_Selector.Visible = Visible
        CBOX_Input1B.Visible = Visible
        CBOX_Input2B.Visible = Visible
        CBOX_Input3B.Visible = Visible
        CBOX_Input4B.Visible = Visible
    End Sub

#End Region

#Region "Events"
    ''' <summary>
    ''' Members are compared with the zero-based index computed from the Id in Initialization, so
    ''' their order must stay Input1 to Input4.
    ''' </summary>
    Public Enum InSelector
        Input1
        Input2
        Input3
        Input4
        None
    End Enum
    ''' <summary>
    ''' The setter of _OutputType assigns the value as the combo box index, so the order must match
    ''' the first three combo items.
    ''' </summary>
    Public Enum OutputType
        Source_4_20
        Source_0_20
        SourceCustom
    End Enum
    Public Enum Operations
        None
        Sum
        Subtraction
        Maximum
        Minimum
    End Enum
    ''' <summary>
    ''' Values line up with CheckState Unchecked (0) and Checked (1), which
    ''' CBOX_OutOfRange_CheckedChanged relies on when assigning the check state directly.
    ''' </summary>
    Public Enum OutputFault
        Incative
        Active
    End Enum
    Public Event OnAnyChange(ByVal sender As Object, ByVal e As System.EventArgs)
    ''' <summary>
    ''' Expose the event declared at the form-level.
    ''' </summary>
    Public Sub Pnl_OnAnyChange(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_InputLow.LostFocus, _
                                                                                    TXT_InputHigh.LostFocus, _
                                                                                    TXT_UnderRange.LostFocus, _
                                                                                    TXT_OverRange.LostFocus, _
                                                                                    TXT_FaultOutputValue.LostFocus, _
                                                                                    TXT_OutputHigh.LostFocus, _
                                                                                    TXT_OutputLow.LostFocus, _
                                                                                    CBOX_OutOfRange.MouseClick, _
                                                                                    CB_Output_Type.SelectionChangeCommitted, _
                                                                                    RB_Max.MouseClick, _
                                                                                    RB_Min.MouseClick, _
                                                                                    RB_None.MouseClick, _
                                                                                    RB_Addition.MouseClick, _
                                                                                    RB_Subtraction.MouseClick, _
                                                                                    BT_Adv_settings.MouseClick
        ' Forwards the sender and arguments unchanged, so a listener can tell which control
        ' changed; check-box input selections are not in the handled list and do not raise this
        ' event.
        RaiseEvent OnAnyChange(sender, e)
    End Sub

#End Region

#Region "Property"

    ''' <summary>
    ''' Typed as Object so ChartUpdating is resolved at run time; a parent without that method fails
    ''' only when an input scale is set.
    ''' </summary>
    Public Property _Parent() As Object
        Get
            Return Parent_pnl
        End Get
        Set(ByVal Value As Object)
            Parent_pnl = Value
        End Set

    End Property
    ''' <summary>
    ''' Setting the Id also becomes the group box caption.
    ''' </summary>
    Public Property _OutputId() As String
        Get
            Return OutputId
        End Get
        Set(ByVal Value As String)
            OutputId = Value
            GB_Output.Text = OutputId
        End Set
    End Property
    ''' <summary>
    ''' Every assignment rebuilds both input labels, so the unit shown there follows this value.
    ''' </summary>
    Public Property _UnitOfMeasure() As String
        Get
            Return UnitOfMeasure
        End Get
        Set(ByVal Value As String)
            UnitOfMeasure = Value
            UpdatingFields()
        End Set
    End Property
    ''' <summary>
    ''' Writing the box and then notifying the parent keeps the chart in step with the input scale;
    ''' the parent is skipped while it is Nothing.
    ''' </summary>
    Public Property _InputDownScale() As String
        Get
            Return In_down
        End Get
        Set(ByVal Value As String)
            In_down = Value
            TXT_InputLow.Text = In_down
            If Not IsNothing(_Parent) Then
                _Parent.ChartUpdating()
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same write-through and chart notification as the downscale property.
    ''' </summary>
    Public Property _InputUpScale() As String
        Get
            Return In_up
        End Get
        Set(ByVal Value As String)
            In_up = Value
            TXT_InputHigh.Text = In_up
            If Not IsNothing(_Parent) Then
                _Parent.ChartUpdating()
            End If

        End Set
    End Property
    ''' <summary>
    ''' Output values only update their text box; unlike the input scale, they do not notify the
    ''' parent.
    ''' </summary>
    Public Property _OutputDownScale() As String
        Get
            Return Out_down
        End Get
        Set(ByVal Value As String)
            Out_down = Value
            TXT_OutputLow.Text = Out_down
        End Set
    End Property
    Public Property _OutputUpScale() As String
        Get
            Return Out_up
        End Get
        Set(ByVal Value As String)
            Out_up = Value
            TXT_OutputHigh.Text = Out_up
        End Set
    End Property
    Public Property _OutputUnderRange() As String
        Get
            Return Out_URange
        End Get
        Set(ByVal Value As String)
            Out_URange = Value
            TXT_UnderRange.Text = Out_URange
        End Set
    End Property
    Public Property _OutputOverRange() As String
        Get
            Return Out_ORange
        End Get
        Set(ByVal Value As String)
            Out_ORange = Value
            TXT_OverRange.Text = Out_ORange
        End Set
    End Property
    Public Property _OutputFaultValue() As String
        Get
            Return Out_Flt_Value
        End Get
        Set(ByVal Value As String)
            Out_Flt_Value = Value
            TXT_FaultOutputValue.Text = Out_Flt_Value
        End Set
    End Property
    ''' <summary>
    ''' The setter assigns the enum to Checked, which raises CheckedChanged only on a real change,
    ''' so the round trip through CBOX_OutOfRange_CheckedChanged ends after one pass.
    ''' </summary>
    Public Property _OutputFault() As OutputFault
        Get
            Return Out_Flt
        End Get
        Set(ByVal Value As OutputFault)
            Out_Flt = Value
            CBOX_OutOfRange.Checked = Out_Flt
        End Set
    End Property
    ''' <summary>
    ''' Maps the chosen input to one checked A box and repaints; values without a case, such as
    ''' None, store the value but leave the boxes untouched.
    ''' </summary>
    Public Property _Input_A_Selector() As InSelector
        Get
            Return Input_A_Selector
        End Get
        Set(ByVal Value As InSelector)
            Input_A_Selector = Value
            Select Case Input_A_Selector
                Case InSelector.Input1
                    CBox_Input_A_CheckState(True, False, False, False)
                    Me.Refresh()
                Case InSelector.Input2
                    CBox_Input_A_CheckState(False, True, False, False)
                    Me.Refresh()
                Case InSelector.Input3
                    CBox_Input_A_CheckState(False, False, True, False)
                    Me.Refresh()
                Case InSelector.Input4
                    CBox_Input_A_CheckState(False, False, False, True)
                    Me.Refresh()
            End Select
        End Set
    End Property
    ''' <summary>
    ''' Same mapping as the A selector, applied to the B boxes; the disabled box from RB_Settings
    ''' can still be checked through this setter.
    ''' </summary>
    Public Property _Input_B_Selector() As InSelector
        Get
            Return Input_B_Selector
        End Get
        Set(ByVal Value As InSelector)
            Input_B_Selector = Value
            Select Case Input_B_Selector
                Case InSelector.Input1
                    CBox_Input_B_CheckState(True, False, False, False)
                    Me.Refresh()
                Case InSelector.Input2
                    CBox_Input_B_CheckState(False, True, False, False)
                    Me.Refresh()
                Case InSelector.Input3
                    CBox_Input_B_CheckState(False, False, True, False)
                    Me.Refresh()
                Case InSelector.Input4
                    CBox_Input_B_CheckState(False, False, False, True)
                    Me.Refresh()
            End Select
        End Set
    End Property
    ''' <summary>
    ''' Each case first updates the B selector's visibility, then checks the matching radio button;
    ''' radio buttons in the same container clear each other, so only one stays selected.
    ''' </summary>
    Public Property _Operation_Type() As Operations
        Get
            Return Operation_Type
        End Get
        Set(ByVal Value As Operations)
            Operation_Type = Value
            Select Case Operation_Type
                Case Operations.None
                    Operation_events()
                    RB_None.Checked = True
                    Me.Refresh()
                Case Operations.Sum
                    Operation_events()
                    RB_Addition.Checked = True
                    Me.Refresh()
                Case Operations.Subtraction
                    Operation_events()
                    RB_Subtraction.Checked = True
                    Me.Refresh()
                Case Operations.Maximum
                    Operation_events()
                    RB_Max.Checked = True
                    Me.Refresh()
                Case Operations.Minimum
                    Operation_events()
                    RB_Min.Checked = True
                    Me.Refresh()
            End Select
        End Set
    End Property

    ''' <summary>
    ''' The assigned Value is ignored: the type is derived from the current output fields and the
    ''' read-only state. E.g. down 0, up 20000, over 20800, under 0 with read-only boxes gives
    ''' Source_0_20; any edit that leaves the boxes editable falls to SourceCustom.
    ''' </summary>
    Public Property _OutputType() As OutputType
        Get
            Return Out_Type
        End Get
        Set(ByVal Value As OutputType)
            ' String fields are compared with numbers through late-bound conversion, so "4000"
            ' equals 4000 here; the ReadOnly test keeps a custom setup that happens to hold preset
            ' numbers classed as custom.
            If _OutputDownScale = 0 And _OutputUpScale = 20000 And _OutputOverRange = 20800 And _
                    _OutputUnderRange = 0 And TXT_OutputLow.ReadOnly = True Then
                Out_Type = OutputType.Source_0_20
                Object_enabled_disabled(True, Color.Silver)
            ElseIf _OutputDownScale = 4000 And _OutputUpScale = 20000 And _OutputOverRange = 20800 And _
                    _OutputUnderRange = 3600 And TXT_OutputLow.ReadOnly = True Then
                Out_Type = OutputType.Source_4_20
                Object_enabled_disabled(True, Color.Silver)
            Else
                Out_Type = OutputType.SourceCustom
                Object_enabled_disabled(False, Color.White)
            End If
            ' Enum value is used as the combo index; when it differs from the current one,
            ' SelectedIndexChanged fires and re-applies the preset before calling this setter
            ' again, which then finds the same index and stops.
            CB_Output_Type.SelectedIndex = Out_Type
            Me.Refresh()
        End Set
    End Property

#End Region

#Region "events"

#Region "Objects events"
    Private Sub BT_Adv_settings_Click(sender As System.Object, e As System.EventArgs) Handles BT_Adv_settings.Click
        ' The advanced panel is shown over the main controls and hidden again by BTN_Back.
        PNL_More.Visible = True
    End Sub

    Private Sub BTN_Back_Click(sender As System.Object, e As System.EventArgs) Handles BTN_Back.Click
        PNL_More.Visible = False
    End Sub
    Private Sub CBOX_OutOfRange_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CBOX_OutOfRange.CheckedChanged
        ' CheckState converts directly to OutputFault by value: Unchecked gives Incative and
        ' Checked gives Active.
        _OutputFault = CBOX_OutOfRange.CheckState
    End Sub
    ''' <summary>
    ''' Handles MouseClick rather than CheckedChanged, so only a user click sets the selector, and
    ''' the setter then unchecks the other three A boxes.
    ''' </summary>
    Private Sub CBOX_Input1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CBOX_Input1.MouseClick
        _Input_A_Selector = InSelector.Input1
    End Sub
    Private Sub CBOX_Input2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CBOX_Input2.MouseClick
        _Input_A_Selector = InSelector.Input2
    End Sub
    Private Sub CBOX_Input3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CBOX_Input3.MouseClick
        _Input_A_Selector = InSelector.Input3
    End Sub
    Private Sub CBOX_Input4_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CBOX_Input4.MouseClick
        _Input_A_Selector = InSelector.Input4
    End Sub
    ''' <summary>
    ''' B side works the same way; these boxes are visible only while an operation other than None
    ''' is selected.
    ''' </summary>
    Private Sub CBOX_Input1B_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CBOX_Input1B.MouseClick
        _Input_B_Selector = InSelector.Input1
    End Sub
    Private Sub CBOX_Input2B_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CBOX_Input2B.MouseClick
        _Input_B_Selector = InSelector.Input2
    End Sub
    Private Sub CBOX_Input3B_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CBOX_Input3B.MouseClick
        _Input_B_Selector = InSelector.Input3
    End Sub
    Private Sub CBOX_Input4B_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CBOX_Input4B.MouseClick
        _Input_B_Selector = InSelector.Input4
    End Sub
    ''' <summary>
    ''' Radio buttons also react to MouseClick only, so selecting one with the keyboard does not
    ''' change _Operation_Type.
    ''' </summary>
    Private Sub RB_None_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RB_None.MouseClick
        _Operation_Type = Operations.None
    End Sub
    Private Sub RB_Subtraction_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RB_Subtraction.MouseClick
        _Operation_Type = Operations.Subtraction
    End Sub
    Private Sub RB_Addition_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RB_Addition.MouseClick
        _Operation_Type = Operations.Sum
    End Sub
    Private Sub RB_Max_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RB_Max.MouseClick
        _Operation_Type = Operations.Maximum
    End Sub
    Private Sub RB_Min_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RB_Min.MouseClick
        _Operation_Type = Operations.Minimum
    End Sub
    ''' <summary>
    ''' Msg is passed on to Txt_Box_Parser; only when it returns True is the trimmed text stored,
    ''' which also rewrites the box and updates the chart.
    ''' </summary>
    Private Sub InputLow(Msg As Boolean)
        If Txt_Box_Parser(TXT_InputLow, Msg, InputType.Current_0_20_mA, Structures.InputRanges) Then
            _InputDownScale = TXT_InputLow.Text.Trim()
        End If
    End Sub
    ''' <summary>
    ''' Parses first, then compares against the stored upscale; a rejected entry leaves the old
    ''' value in the field, so the check sees the last accepted pair.
    ''' </summary>
    Private Sub TXT_InputLow_LostFocus(sender As Object, e As System.EventArgs) Handles TXT_InputLow.Leave
        InputLow(True)
        Input_downscale_check()
    End Sub
    ''' <summary>
    ''' The upscale check compares the same two fields as the downscale check; only the message box
    ''' caption differs.
    ''' </summary>
    Private Sub TXT_InputHigh_LostFocus(sender As Object, e As System.EventArgs) Handles TXT_InputHigh.Leave
        InputHigh(True)
        Input_upscale_check()
    End Sub
    ''' <summary>
    ''' Output edits re-check that downscale and upscale differ, but the range limits are only
    ''' checked when those boxes are left or through Check.
    ''' </summary>
    Private Sub TXT_OutputLow_LostFocus(sender As Object, e As System.EventArgs) Handles TXT_OutputLow.Leave
        Output_low(True)
        Output_upscale_downscale_check()
    End Sub
    Private Sub TXT_OutputHigh_Leave(sender As Object, e As System.EventArgs) Handles TXT_OutputHigh.Leave
        Output_high(True)
        Output_upscale_downscale_check()
    End Sub
    Private Sub TXT_UnderRange_Leave(sender As Object, e As System.EventArgs) Handles TXT_UnderRange.Leave
        URange(True)
        Output_under_range_check()
    End Sub
    Private Sub TXT_OverRange_Leave(sender As Object, e As System.EventArgs) Handles TXT_OverRange.Leave
        ORange(True)
        Output_Over_range_check()
    End Sub
    ''' <summary>
    ''' The fault value is parsed and stored but has no pairwise check against the other values.
    ''' </summary>
    Private Sub TXT_FaultOutputValue_Leave(sender As Object, e As System.EventArgs) Handles TXT_FaultOutputValue.Leave
        Flt_out(True)
    End Sub
    Private Sub InputHigh(Msg As Boolean)
        If Txt_Box_Parser(TXT_InputHigh, Msg, InputType.Current_0_20_mA, Structures.InputRanges) Then
            _InputUpScale = TXT_InputHigh.Text.Trim()
        End If
    End Sub

    ''' <summary>
    ''' Output fields are parsed against Output_current_values using the Value member for their
    ''' role, so each box may have its own allowed range.
    ''' </summary>
    Private Sub Output_low(Msg As Boolean)
        If Txt_Box_Parser(TXT_OutputLow, Msg, Value.Downscale, Structures.Output_current_values) Then
            _OutputDownScale = TXT_OutputLow.Text.Trim()
        End If
    End Sub
    Private Sub Output_high(Msg As Boolean)
        If Txt_Box_Parser(TXT_OutputHigh, Msg, Value.Upscale, Structures.Output_current_values) Then
            _OutputUpScale = TXT_OutputHigh.Text.Trim()
        End If
    End Sub
    Private Sub URange(Msg As Boolean)
        If Txt_Box_Parser(TXT_UnderRange, Msg, Value.Underrange, Structures.Output_current_values) Then
            _OutputUnderRange = TXT_UnderRange.Text.Trim()
        End If
    End Sub
    Private Sub ORange(Msg As Boolean)
        If Txt_Box_Parser(TXT_OverRange, Msg, Value.Overrange, Structures.Output_current_values) Then
            _OutputOverRange = TXT_OverRange.Text.Trim()
        End If
    End Sub
    Private Sub Flt_out(Msg As Boolean)
        If Txt_Box_Parser(TXT_FaultOutputValue, Msg, Value.Flt_Value, Structures.Output_current_values) Then
            _OutputFaultValue = TXT_FaultOutputValue.Text.Trim()
        End If
    End Sub

    ''' <summary>
    ''' The first Select applies presets: indexes 1 and 4 load the 0–20 values, 0 and 3 load the
    ''' 4–20 values, and 2 and 5 unlock the output boxes without changing them.
    ''' </summary>
    Private Sub CB_Output_Type_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CB_Output_Type.SelectedIndexChanged
        Select Case CB_Output_Type.SelectedIndex
            ' Locking comes before the values are written, so the ReadOnly test in the _OutputType
            ' setter sees the preset as locked.
            Case 1, 4
                Object_enabled_disabled(True, Color.Silver)
                _OutputDownScale = 0
                _OutputUpScale = 20000
                _OutputOverRange = 20800
                _OutputUnderRange = 0
            Case 0, 3
                Object_enabled_disabled(True, Color.Silver)
                _OutputDownScale = 4000
                _OutputUpScale = 20000
                _OutputOverRange = 20800
                _OutputUnderRange = 3600
            ' Custom keeps the current numbers and only makes the boxes editable with a white
            ' background.
            Case 2, 5
                Object_enabled_disabled(False, Color.White)
        End Select
        ' Value passed to _OutputType does not matter, because the setter derives the type; this
        ' assignment only triggers that derivation and the combo index sync.
        Select Case CB_Output_Type.SelectedIndex
            Case Is < 0
                _OutputType = OutputType.Source_4_20
            Case Else
                _OutputType = OutputType.Source_0_20
        End Select
    End Sub

#End Region

#End Region

#Region "Parameters check"
    ''' <summary>
    ''' Re-parses every text box with messages off and stores each value that passes; values that
    ''' fail keep their last accepted state. No pairwise check runs here, so Check is still needed
    ''' afterwards.
    ''' </summary>
    Sub Parameters_check()
        InputLow(False)
        InputHigh(False)
        Output_low(False)
        Output_high(False)
        URange(False)
        ORange(False)
        Flt_out(False)
    End Sub

#Region "Objects changes"

    ''' <summary>
    ''' Argument goes straight to ReadOnly, so True locks the four output range boxes and False
    ''' opens them for editing.
    ''' </summary>
    Private Sub Object_enabled_disabled(_enabled As Boolean, BColor As Color)
        TXT_OutputLow.ReadOnly = _enabled
        TXT_OutputHigh.ReadOnly = _enabled
        TXT_UnderRange.ReadOnly = _enabled
        TXT_OverRange.ReadOnly = _enabled
        TXT_OutputLow.BackColor = BColor
        TXT_OutputHigh.BackColor = BColor
        TXT_UnderRange.BackColor = BColor
        TXT_OverRange.BackColor = BColor
    End Sub
    ''' <summary>
    ''' Rebuilds both input labels from the fixed prefix and the current unit; called whenever
    ''' _UnitOfMeasure is set.
    ''' </summary>
    Private Sub UpdatingFields()
        LB_InputLow.Text = ""
        LB_InputHigh.Text = ""
        LB_InputLow.Text = InLow & " " & _UnitOfMeasure
        LB_InputHigh.Text = InHigh & " " & _UnitOfMeasure

    End Sub
    'Events to show range when mouse enter in txtBox

    Private Sub TXT_InputLow_MouseEnter(sender As System.Object, e As System.EventArgs) Handles TXT_InputLow.MouseEnter
        Dim rslt As PointF
        rslt = _GetRange(InputType.Current_0_20_mA, Structures.InputRanges)
        ' Tooltip shows the X and Y of the PointF from _GetRange as "X ÷ Y" followed by the unit,
        ' e.g. "a ÷ b [µA]".
        Output_ToolTip.SetToolTip(TXT_InputLow, rslt.X & " ÷ " & rslt.Y & " " & _UnitOfMeasure)
    End Sub
    Private Sub TXT_InputHigh_MouseEnter(sender As System.Object, e As System.EventArgs) Handles TXT_InputHigh.MouseEnter
        Dim rslt As PointF
        rslt = _GetRange(InputType.Current_0_20_mA, Structures.InputRanges)
        Output_ToolTip.SetToolTip(TXT_InputHigh, rslt.X & " ÷ " & rslt.Y & " " & _UnitOfMeasure)
    End Sub
    Private Sub TXT_OutputLow_MouseEnter(sender As System.Object, e As System.EventArgs) Handles TXT_OutputLow.MouseEnter
        ' Read-only boxes hold preset values, so no range tooltip is set for them; the hint is
        ' only refreshed while the output type is custom.
        If TXT_OutputLow.ReadOnly Then Exit Sub
        Dim rslt As PointF
        rslt = _GetRange(Value.Downscale, Structures.Output_current_values)
        Output_ToolTip.SetToolTip(TXT_OutputLow, rslt.X & " ÷ " & rslt.Y & " " & _UnitOfMeasure)
    End Sub
    Private Sub TXT_OutputHigh_MouseEnter(sender As System.Object, e As System.EventArgs) Handles TXT_OutputHigh.MouseEnter
        If TXT_OutputHigh.ReadOnly Then Exit Sub
        Dim rslt As PointF
        rslt = _GetRange(Value.Upscale, Structures.Output_current_values)
        Output_ToolTip.SetToolTip(TXT_OutputHigh, rslt.X & " ÷ " & rslt.Y & " " & _UnitOfMeasure)
    End Sub
    Private Sub TXT_UnderRange_MouseEnter(sender As System.Object, e As System.EventArgs) Handles TXT_UnderRange.MouseEnter
        If TXT_UnderRange.ReadOnly Then Exit Sub
        Dim rslt As PointF
        rslt = _GetRange(Value.Underrange, Structures.Output_current_values)
        Output_ToolTip.SetToolTip(TXT_UnderRange, rslt.X & " ÷ " & rslt.Y & " " & _UnitOfMeasure)
    End Sub
    Private Sub TXT_OverRange_MouseEnter(sender As System.Object, e As System.EventArgs) Handles TXT_OverRange.MouseEnter
        If TXT_OverRange.ReadOnly Then Exit Sub
        Dim rslt As PointF
        rslt = _GetRange(Value.Overrange, Structures.Output_current_values)
        Output_ToolTip.SetToolTip(TXT_OverRange, rslt.X & " ÷ " & rslt.Y & " " & _UnitOfMeasure)
    End Sub
    ''' <summary>
    ''' Fault value box has no read-only test because Object_enabled_disabled never locks it.
    ''' </summary>
    Private Sub TXT_FaultOutputValue_MouseEnter(sender As System.Object, e As System.EventArgs) Handles TXT_FaultOutputValue.MouseEnter
        Dim rslt As PointF
        rslt = _GetRange(Value.Flt_Value, Structures.Output_current_values)
        Output_ToolTip.SetToolTip(TXT_FaultOutputValue, rslt.X & " ÷ " & rslt.Y & " " & _UnitOfMeasure)
    End Sub

    ''' <summary>
    ''' Parses both input scale fields with en-US culture so a dot is the decimal separator on any
    ''' system; a field that is not a number makes Double.Parse throw. Equal ends are rejected, e.g.
    ''' 4000 and 4000, since they give a zero span.
    ''' </summary>
    Private Function [Input_upscale_check]() As Boolean
        Dim dwn_current, up_current As Double
        dwn_current = Double.Parse(_InputDownScale, New System.Globalization.CultureInfo("en-US"))
        up_current = Double.Parse(_InputUpScale, New System.Globalization.CultureInfo("en-US"))
        If dwn_current = up_current Then
            MsgBox("Downscale and upscale values mustn't be equal. " & vbCrLf & _
                   "Please verify inserted values on output configuration tab and retry. ", MsgBoxStyle.Critical, "Upscale value")
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Same comparison as the upscale check, with only the message box caption changed; both are
    ''' called from Check, so equal values stop at the first one.
    ''' </summary>
    Private Function [Input_downscale_check]() As Boolean
        Dim dwn_current, up_current As Double
        dwn_current = Double.Parse(_InputDownScale, New System.Globalization.CultureInfo("en-US"))
        up_current = Double.Parse(_InputUpScale, New System.Globalization.CultureInfo("en-US"))
        If dwn_current = up_current Then
            MsgBox("Downscale and upscale values mustn't be equal. " & vbCrLf & _
                   "Please verify inserted values on output configuration tab and retry.", MsgBoxStyle.Critical, "Downscale value")
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Output scale may run in either direction, e.g. 20000 down to 4000; only equal ends are
    ''' rejected.
    ''' </summary>
    Private Function [Output_upscale_downscale_check]() As Boolean
        Dim dwn_current, up_current As Double
        dwn_current = Double.Parse(_OutputDownScale, New System.Globalization.CultureInfo("en-US"))
        up_current = Double.Parse(_OutputUpScale, New System.Globalization.CultureInfo("en-US"))
        If dwn_current = up_current Then
            MsgBox("Downscale and upscale values mustn't be equal. " & vbCrLf & _
                   "Please verify inserted values on output configuration tab and retry.", MsgBoxStyle.Critical, "Output upscale\downscale")
            Return False
        Else
            Return True
        End If
    End Function

    Private Function [Output_under_range_check]() As Boolean
        Dim dwn_current, up_current, under_range As Double
        dwn_current = Double.Parse(_OutputDownScale, New System.Globalization.CultureInfo("en-US"))
        up_current = Double.Parse(_OutputUpScale, New System.Globalization.CultureInfo("en-US"))
        under_range = Double.Parse(_OutputUnderRange, New System.Globalization.CultureInfo("en-US"))
        ' Limit must not exceed the lower of the two scale ends, whatever their order: with 4000
        ' and 20000, under range 3600 passes and 4100 fails; a value equal to the lower end is
        ' accepted.
        If under_range > Math.Min(dwn_current, up_current) Then
            MsgBox("Under range must be equal or lower than upscale and downascale values. " & vbCrLf & _
                   "Please verify inserted values on output configuration tab and retry.", MsgBoxStyle.Critical, "Under range value")
            Return False
        Else
            Return True
        End If
    End Function
    Private Function [Output_Over_range_check]() As Boolean
        Dim dwn_current, up_current, over_range As Double
        dwn_current = Double.Parse(_OutputDownScale, New System.Globalization.CultureInfo("en-US"))
        up_current = Double.Parse(_OutputUpScale, New System.Globalization.CultureInfo("en-US"))
        over_range = Double.Parse(_OutputOverRange, New System.Globalization.CultureInfo("en-US"))
        ' Limit must be at least the higher scale end: with 4000 and 20000, over range 20800
        ' passes and 19000 fails; using Math.Max keeps this right for a reversed scale.
        If over_range < Math.Max(dwn_current, up_current) Then
            MsgBox("Over range must be equal or greater than upscale and downascale values. " & vbCrLf & _
                   "Please verify inserted values on output configuration tab and retry.", MsgBoxStyle.Critical, "Over range value")
            Return False
        Else
            Return True
        End If
    End Function

#End Region

#End Region
End Class
