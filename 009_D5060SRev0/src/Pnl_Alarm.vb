''' <summary>
''' Edits one alarm's settings: type, contact position, behaviour on fault, low and high thresholds
''' with hysteresis, and on and off delays. Each value is kept twice, in a private string or enum
''' field and in its text box or combo box, and the underscore properties write both. Lost-focus and
''' selection-committed handlers check the input, copy the trimmed text back into the fields and
''' re-raise OnAnyChange to the host. Choosing a type runs Alr_Configuration, which enables the
''' matching inputs and clears values for types that use no thresholds. AlamrConfiguration reads the
''' controls back as display strings, and Check enforces low set not above high set for Window
''' alarms.
''' </summary>
Public Class Pnl_Alarm


    Enum Structures
        InputRanges
        HystRanges
        Delay
    End Enum

    ''' <summary>
    ''' Backing fields for the underscore properties. They start as caption-like text or "0.0" until
    ''' Initialization, InitializeValues or the setters replace them.
    ''' </summary>
    Private AlarmId As String = "AlarmId"
    Private UnitOfMeasure As String = "Unit"
    Private LowThreshold As String = "Low Set"
    Private LowHysteresis As String = "Low Hysteresis"
    Private HighThreshold As String = "High Set"
    Private HighHysteresis As String = "High Hysteresis"
    Private DelayOn As String = "0.0"
    Private DelayOff As String = "0.0"
    Private LowThr As String = "0.0"
    Private HighThr As String = "0.0"
    Private LowHyst As String = "0.0"
    Private HighHyst As String = "0.0"
    Private SensType As String = "sensType"
    Private HeadId As String = "1"
    Private Old_Out_funct As String = "Old"

    ''' <summary>
    ''' The numeric order must match the item order in CB_Type, because the property writes Alr_Type
    ''' straight into SelectedIndex and the commit handler turns SelectedIndex back into the enum.
    ''' </summary>
    Enum AlarmType
        None
        Low
        High
        Window
        FaultRepeater
    End Enum

    ''' <summary>
    ''' Order must match the items of CB_Condition, since the value and SelectedIndex are assigned
    ''' to each other directly.
    ''' </summary>
    Enum AlarmContact
        Open
        Closed
    End Enum

    ''' <summary>
    ''' Order must match the items of CB_InCaseOfFault, for the same index-to-enum mapping.
    ''' </summary>
    Enum AlarmFault
        Ignore
        LockStatus
        GoOn
        GoOff
    End Enum

    Enum AlarmMask
        Inactive
        Active
    End Enum

    Enum AlarmAck
        Ignore
        GoOn
        GoOff
    End Enum

    Enum AlarmLock
        Inactive
        Active
    End Enum

    Private Alr_Type As AlarmType
    Private Alr_Contact As AlarmContact
    Private Alr_Fault As AlarmFault
    Private Alr_Flt_Mask As AlarmMask
    Private Alr_Ack As AlarmAck
    Private Alr_lock As AlarmLock
    Private Alr_funct As String
    ''' <summary>
    ''' Only tested for Nothing here: while it is Nothing, TXT_Limits skips validation of the
    ''' threshold and hysteresis boxes.
    ''' </summary>
    Private Parent_pnl As Object = Nothing
    Private SourceType As SourceTypeEnum
    Private ExtraSensRng As Boolean = False

    ''' <summary>
    ''' The control that changed is passed as sender. The new value is not passed, so listeners read
    ''' it from the properties.
    ''' </summary>
    Public Event OnAnyChange As OnAnyChangeEventHandler
    Public Delegate Sub OnAnyChangeEventHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.


    End Sub

    Private Sub Pnl_Alarm_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' Defaults go through the properties so the controls update as well. Setting the type to None
    ''' last runs Alr_Configuration, which disables every input and resets thresholds, delays, fault
    ''' and contact again. Integer zeros become the string "0" by implicit conversion. The
    ''' micro-sign unit is later replaced by GetSensorUnit in InitializeValues.
    ''' </summary>
    Public Sub Initialization()
        _AlarmContactPosition = AlarmContact.Open
        _AlarmFault = AlarmFault.Ignore
        _AlarmId = "Alarm"
        _AlarmType = AlarmType.None
        _DelayOff = 0
        _DelayOn = 0
        _HighHyst = 0
        _LowHyst = 0
        _UnitOfMeasure = "[" & ChrW(&HB5) & "A]"
    End Sub

    ''' <summary>
    ''' Only SelectionChangeCommitted and LostFocus are listened to. SelectionChangeCommitted fires
    ''' for user choices only, so values set in code, such as the resets in Alr_Configuration, do
    ''' not notify the host.
    ''' </summary>
    Public Sub Pnl_OnAnyChange(sender As Object, e As EventArgs) Handles CB_Condition.SelectionChangeCommitted, _
                                                                          CB_InCaseOfFault.SelectionChangeCommitted, _
                                                                          TXT_DelayON.LostFocus, _
                                                                          TXT_DelayOFF.LostFocus, _
                                                                          TXT_HighHysteresis.LostFocus, _
                                                                          TXT_HighThreshold.LostFocus, _
                                                                          TXT_LowHysteresis.LostFocus, _
                                                                          TXT_LowThreshold.LostFocus, _
                                                                          CB_Type.SelectionChangeCommitted
        RaiseEvent OnAnyChange(sender, e)
    End Sub

    ''' <summary>
    ''' TXT_Limits needs this to be set before it validates anything.
    ''' </summary>
    Property _Parent As Object
        Get
            Return Parent_pnl
        End Get
        Set(value As Object)
            Parent_pnl = value
            Me.Refresh()
        End Set
    End Property

    Property _AlarmId As String
        Get
            Return AlarmId
        End Get
        Set(value As String)
            AlarmId = value
            GB_Alarm.Text = AlarmId
            Me.Refresh()
        End Set
    End Property

    Property _UnitOfMeasure As String
        Get
            Return UnitOfMeasure
        End Get
        Set(value As String)
            UnitOfMeasure = value
            Me.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Assigning SelectedIndex can fire SelectedIndexChanged, which already runs Alr_Configuration.
    ''' The explicit call also covers an unchanged index. Both runs depend only on Alr_Type, so a
    ''' second run gives the same state.
    ''' </summary>
    Property _AlarmType As AlarmType
        Get
            Return Alr_Type
        End Get
        Set(value As AlarmType)
            Alr_Type = value
            CB_Type.SelectedIndex = Alr_Type
            Alr_Configuration()
        End Set
    End Property
    Property _AlarmContactPosition As AlarmContact
        Get
            Return Alr_Contact
        End Get
        Set(value As AlarmContact)
            Alr_Contact = value
            CB_Condition.SelectedIndex = Alr_Contact
            Me.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' The field keeps the raw value, while the box shows the text returned by
    ''' ToStringFormatNoSens.
    ''' </summary>
    Property _DelayOn As String
        Get
            Return DelayOn
        End Get
        Set(value As String)
            DelayOn = value
            TXT_DelayON.Text = ToStringFormatNoSens(value, 0, 3)
            Me.Refresh()
        End Set
    End Property

    Property _DelayOff As String
        Get
            Return DelayOff
        End Get
        Set(value As String)
            DelayOff = value
            TXT_DelayOFF.Text = ToStringFormatNoSens(value, 0, 3)
            Me.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Writes the box before the field and does not refresh. Low_Thr calls this with the box's own
    ''' trimmed text, so the box ends up trimmed too. The other three threshold and hysteresis
    ''' properties follow the same pattern.
    ''' </summary>
    Property _LowThr As String
        Get
            Return LowThr
        End Get
        Set(value As String)
            TXT_LowThreshold.Text = value
            LowThr = value
        End Set
    End Property

    Property _HighThr As String
        Get
            Return HighThr
        End Get
        Set(value As String)
            TXT_HighThreshold.Text = value
            HighThr = value
        End Set
    End Property

    Property _HighHyst As String
        Get
            Return HighHyst
        End Get
        Set(value As String)
            TXT_HighHysteresis.Text = value
            HighHyst = value
        End Set
    End Property

    Property _LowHyst As String
        Get
            Return LowHyst
        End Get
        Set(value As String)
            TXT_LowHysteresis.Text = value
            LowHyst = value
        End Set
    End Property

    Property _AlarmFault As AlarmFault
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
    ''' Takes the unit from the sensor. It then runs the parent-dependent parser on the four boxes
    ''' without messages. Only after that does it copy each box's trimmed text into its field, so
    ''' the fields receive whatever text the parser left.
    ''' </summary>
    Public Sub InitializeValues()


        Dim Ext_Limit As String = ""

        _UnitOfMeasure = GetSensorUnit()
        TXT_Limits(TXT_LowThreshold, False, VarTypeEnum.AlarmVar)
        TXT_Limits(TXT_HighThreshold, False, VarTypeEnum.AlarmVar)
        TXT_Limits(TXT_LowHysteresis, False, VarTypeEnum.AlarmVar)
        TXT_Limits(TXT_HighHysteresis, False, VarTypeEnum.AlarmVar)


        Low_Thr()
        Low_Hyst()
        High_Thr()
        High_hyst()

    End Sub

    Private Sub LB_Update()

        _UnitOfMeasure = GetSensorUnit()

        LB_Unit_1.Text = "[" & _UnitOfMeasure & "]"
        LB_Unit_2.Text = "[" & _UnitOfMeasure & "]"
        LB_Unit_3.Text = "[" & _UnitOfMeasure & "]"
        LB_Unit_4.Text = "[" & _UnitOfMeasure & "]"


    End Sub

    Private Sub Extract_Ranges(ByRef Lower As Double, ByRef Upper As Double)

        Upper = 0
        Lower = 10000


    End Sub

    Private Function Limits_check(ByRef value As Object, _
                                  ByVal Lower_limit As Object, _
                                  ByVal Upper_limit As Object, _
                                  MsgSwitch As Boolean) As Boolean

        If value < Lower_limit Or _
           value > Upper_limit Then

            If value < Lower_limit Then
                value = Lower_limit
            End If

            If value > Upper_limit Then
                value = Upper_limit
            End If

            If MsgSwitch Then MsgBox("Value out of range.", MsgBoxStyle.Information, "Wrong value")

            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Every member is display text, such as combo item captions, not enum indices or numbers.
    ''' </summary>
    Structure Alarm_config_Stru
        Dim Type As String
        Dim ContactPosition As String
        Dim LowSet As String
        Dim HighSet As String
        Dim LowHyst As String
        Dim HighHyst As String
        Dim OnDelaly As String
        Dim OffDelay As String
        Dim AlrmFlt As String
    End Structure
    ''' <summary>
    ''' Fills the implicit return variable field by field. SelectedItem is an Object, so Trim is
    ''' late-bound: the items must be strings, and an empty selection makes the call throw
    ''' NullReferenceException.
    ''' </summary>
    Public Function AlamrConfiguration() As Alarm_config_Stru

        AlamrConfiguration.Type = CB_Type.SelectedItem.Trim()
        AlamrConfiguration.LowSet = TXT_LowThreshold.Text.Trim()
        AlamrConfiguration.LowHyst = TXT_LowHysteresis.Text.Trim()
        AlamrConfiguration.HighSet = TXT_HighThreshold.Text.Trim()
        AlamrConfiguration.HighHyst = TXT_HighHysteresis.Text.Trim()
        AlamrConfiguration.OnDelaly = TXT_DelayON.Text.Trim()
        AlamrConfiguration.OffDelay = TXT_DelayOFF.Text.Trim()
        AlamrConfiguration.ContactPosition = CB_Condition.SelectedItem.Trim()
        AlamrConfiguration.AlrmFlt = CB_InCaseOfFault.SelectedItem.Trim()
    End Function


    ''' <summary>
    ''' Runs on LostFocus despite its name. The text is copied into _LowThr before the cross-check
    ''' because LowHigh_set_check parses the stored fields, not the boxes. The result of the check
    ''' is ignored here beyond its message box.
    ''' </summary>
    Private Sub TXT_LowThreshold_TextChanged(sender As Object, e As EventArgs) Handles TXT_LowThreshold.LostFocus

        TXT_Limits(TXT_LowThreshold, True, VarTypeEnum.AlarmVar)
        Low_Thr()
        LowHigh_set_check()

    End Sub

    ''' <summary>
    ''' Hysteresis is stored without any comparison against the thresholds.
    ''' </summary>
    Private Sub TXT_LowHysteresis_TextChanged(sender As Object, e As EventArgs) Handles TXT_LowHysteresis.LostFocus

        TXT_Limits(TXT_LowHysteresis, True, VarTypeEnum.AlarmVar)
        Low_Hyst()

    End Sub


    ''' <summary>
    ''' Same order as the low threshold handler: validate with a message, store, then compare low
    ''' against high.
    ''' </summary>
    Private Sub TXT_HighThreshold_TextChanged(sender As Object, e As EventArgs) Handles TXT_HighThreshold.LostFocus

        TXT_Limits(TXT_HighThreshold, True, VarTypeEnum.AlarmVar)
        High_Thr()
        LowHigh_set_check()

    End Sub


    Private Sub TXT_HighHysteresis_TextChanged(sender As Object, e As EventArgs) Handles TXT_HighHysteresis.LostFocus


        TXT_Limits(TXT_HighHysteresis, True, VarTypeEnum.AlarmVar)
        High_hyst()

    End Sub

    Private Sub Low_Thr()
        _LowThr = TXT_LowThreshold.Text.Trim()
    End Sub

    Private Sub Low_Hyst()
        _LowHyst = TXT_LowHysteresis.Text.Trim()
    End Sub

    Private Sub High_Thr()
        _HighThr = TXT_HighThreshold.Text.Trim()
    End Sub

    Private Sub High_hyst()
        _HighHyst = TXT_HighHysteresis.Text.Trim()
    End Sub

    ''' <summary>
    ''' The field is only updated when Txt_Box_Parser accepts the text. Writing through _DelayOn
    ''' also reformats the box with ToStringFormatNoSens.
    ''' </summary>
    Private Sub TXT_DelayON_TextChanged(sender As Object, e As EventArgs) Handles TXT_DelayON.LostFocus
        If Txt_Box_Parser(TXT_DelayON, True, VarTypeEnum.Delay) Then
            _DelayOn = TXT_DelayON.Text
        End If
    End Sub

    Private Sub TXT_DelayOFF_TextChanged(sender As Object, e As EventArgs) Handles TXT_DelayOFF.LostFocus
        If Txt_Box_Parser(TXT_DelayOFF, True, VarTypeEnum.Delay) Then
            _DelayOff = TXT_DelayOFF.Text
        End If
    End Sub

    ''' <summary>
    ''' SelectedIndex converts implicitly to the enum. Assigning the property runs
    ''' Alr_Configuration, which can clear values (see below).
    ''' </summary>
    Private Sub CB_Type_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CB_Type.SelectionChangeCommitted

        _AlarmType = CB_Type.SelectedIndex

    End Sub
    Private Sub CB_Condition_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CB_Condition.SelectionChangeCommitted
        _AlarmContactPosition = CB_Condition.SelectedIndex
    End Sub
    Private Sub CB_InCaseOfFault_SelectionChangeCommittedd(sender As Object, e As EventArgs) Handles CB_InCaseOfFault.SelectionChangeCommitted

        _AlarmFault = CB_InCaseOfFault.SelectedIndex
    End Sub

    ''' <summary>
    ''' Each case passes one enable flag per input group, in the order low threshold, low
    ''' hysteresis, high threshold, high hysteresis, on delay, off delay, then the two combo boxes.
    ''' For example, High enables only the high pair, both delays and the combos. None and
    ''' FaultRepeater also reset fault, contact, thresholds and delays to zero, while Low, High and
    ''' Window keep the values already entered.
    ''' </summary>
    Public Sub Alr_Configuration()

        Select Case _AlarmType

            Case AlarmType.None
                Objects_enabled(False, False, False, False, False, False, False, False)
                _AlarmFault = AlarmFault.Ignore
                _AlarmContactPosition = AlarmContact.Open
                _HighThr = 0
                _LowThr = 0
                _HighHyst = 0
                _LowHyst = 0
                _DelayOff = 0
                _DelayOn = 0

            Case AlarmType.Low
                Objects_enabled(True, True, False, False, True, True, True, True)

            Case AlarmType.High
                Objects_enabled(False, False, True, True, True, True, True, True)

            Case AlarmType.Window
                Objects_enabled(True, True, True, True, True, True, True, True)

            ' Leaves the delay boxes enabled but the combos disabled, even though the delays are
            ' zeroed just after.
            Case AlarmType.FaultRepeater
                Objects_enabled(False, False, False, False, True, True, False, True)
                _AlarmFault = AlarmFault.Ignore
                _AlarmContactPosition = AlarmContact.Open
                _HighThr = 0
                _LowThr = 0
                _HighHyst = 0
                _LowHyst = 0
                _DelayOff = 0
                _DelayOn = 0
        End Select

    End Sub

    ''' <summary>
    ''' Each flag enables a text box together with its label. CB_Enabled covers both combo boxes and
    ''' both of their labels.
    ''' </summary>
    Private Sub Objects_enabled(ByVal LowThr As Boolean, _
                                ByVal LowHyst As Boolean, _
                                ByVal HighThr As Boolean, _
                                ByVal HighHyst As Boolean, _
                                ByVal DelayOn As Boolean, _
                                ByVal DelayOff As Boolean, _
                                ByVal CB_Enabled As Boolean, _
                                ByVal Output2 As Boolean)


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

        CB_Condition.Enabled = CB_Enabled
        LB_Condition.Enabled = CB_Enabled
        LBL_InCaseOfFault.Enabled = CB_Enabled
        CB_InCaseOfFault.Enabled = CB_Enabled

        If IsNothing(Parent_pnl) Then

        End If

    End Sub


    ''' <summary>
    ''' Nothing is shown for a read-only box. In_Extract_Ranges fills Lower_limit and Upper_limit
    ''' each time, so the tooltip follows the current range.
    ''' </summary>
    Private Sub TXT_LowThreshold_MouseEnter(sender As Object, e As EventArgs) Handles TXT_LowThreshold.MouseEnter
        If TXT_LowThreshold.ReadOnly Then Exit Sub

        Alarm_ToolTip.ToolTipTitle = "Allowed Values"
        In_Extract_Ranges(Lower_limit, Upper_limit)

        Alarm_ToolTip.SetToolTip(TXT_LowThreshold, Lower_limit & " ÷ " & Upper_limit & " Div")

    End Sub

    ''' <summary>
    ''' Hysteresis tooltips show 0 as the lower bound instead of Lower_limit.
    ''' </summary>
    Private Sub TXT_LowHysteresis_MouseEnter(sender As Object, e As EventArgs) Handles TXT_LowHysteresis.MouseEnter

        If TXT_LowHysteresis.ReadOnly Then Exit Sub

        Alarm_ToolTip.ToolTipTitle = "Allowed Values"

        In_Extract_Ranges(Lower_limit, Upper_limit)
        Alarm_ToolTip.SetToolTip(TXT_LowHysteresis, 0 & " ÷ " & Upper_limit & " Div")

    End Sub

    Private Sub TXT_HighThreshold_MouseEnter(sender As Object, e As EventArgs) Handles TXT_HighThreshold.MouseEnter

        If TXT_HighThreshold.ReadOnly Then Exit Sub

        Alarm_ToolTip.ToolTipTitle = "Allowed Values"

        In_Extract_Ranges(Lower_limit, Upper_limit)
        Alarm_ToolTip.SetToolTip(TXT_HighThreshold, Lower_limit & " ÷ " & Upper_limit & " Div")


    End Sub

    Private Sub TXT_HighHysteresis_MouseEnter(sender As Object, e As EventArgs) Handles TXT_HighHysteresis.MouseEnter

        If TXT_HighHysteresis.ReadOnly Then Exit Sub

        Alarm_ToolTip.ToolTipTitle = "Allowed Values"

        In_Extract_Ranges(Lower_limit, Upper_limit)
        Alarm_ToolTip.SetToolTip(TXT_HighHysteresis, 0 & " ÷ " & Upper_limit & " Div")

    End Sub

    ''' <summary>
    ''' Fixed text, not computed from any range.
    ''' </summary>
    Private Sub TXT_DelayON_MouseEnter(sender As Object, e As EventArgs) Handles TXT_DelayON.MouseEnter
        Alarm_ToolTip.SetToolTip(TXT_DelayON, "0" & " ÷ " & 1000 & " [s]")

    End Sub

    Private Sub TXT_DelayOFF_MouseEnter(sender As Object, e As EventArgs) Handles TXT_DelayOFF.MouseEnter
        Alarm_ToolTip.SetToolTip(TXT_DelayOFF, "0" & " ÷ " & 1000 & " [s]")
    End Sub

    Private Sub TXT_LowThreshold_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TXT_LowThreshold.KeyPress
        TextCheck(e)
    End Sub

    ''' <summary>
    ''' The hysteresis boxes call TXT_Positive_Numbers directly and again through TextCheck, while
    ''' the other boxes use only TextCheck.
    ''' </summary>
    Private Sub TXT_LowHysteresis_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TXT_LowHysteresis.KeyPress
        TXT_Positive_Numbers(e)
        TextCheck(e)

    End Sub

    Private Sub TXT_HighThreshold_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TXT_HighThreshold.KeyPress
        TextCheck(e)
    End Sub

    Private Sub TXT_HighHysteresis_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TXT_HighHysteresis.KeyPress
        TXT_Positive_Numbers(e)
        TextCheck(e)
    End Sub

    Private Sub TXT_DelayON_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TXT_DelayON.KeyPress
        TextCheck(e)
    End Sub

    Private Sub TXT_DelayOFF_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TXT_DelayOFF.KeyPress
        TextCheck(e)
    End Sub


    ''' <summary>
    ''' All key filtering goes through this one place, which now only calls TXT_Positive_Numbers.
    ''' </summary>
    Private Sub TextCheck(ByVal e As KeyPressEventArgs)
        TXT_Positive_Numbers(e)
    End Sub


    ''' <summary>
    ''' Public entry for the host before it accepts the configuration. A False result has already
    ''' shown a message box.
    ''' </summary>
    Public Function Check() As Boolean

        Return LowHigh_set_check()

    End Function

    ''' <summary>
    ''' Parses the stored strings with en-US culture, so "." is the decimal separator whatever the
    ''' system locale. Empty or non-numeric text makes Double.Parse throw FormatException. Only
    ''' Window compares the two values: low 5.0 and high 3.0 shows the message and returns False,
    ''' while the same values under Low or High return True.
    ''' </summary>
    Private Function LowHigh_set_check() As Boolean

        Dim LowSet As Double = Double.Parse(_LowThr, New System.Globalization.CultureInfo("en-US"))
        Dim HighSet As Double = Double.Parse(_HighThr, New System.Globalization.CultureInfo("en-US"))


        Select Case _AlarmType

            Case AlarmType.Window

                If LowSet > HighSet Then
                    MsgBox("High set must be greater than low set" & ControlChars.NewLine & "Please verify inserted values on alarm configuration tab and retry.", MsgBoxStyle.Critical, "Low and high set values")
                    Return False
                End If

        End Select

        Return True

    End Function
    ''' <summary>
    ''' Fires on both user and programmatic index changes, so the enabled state follows CB_Type.
    ''' Alr_Configuration reads _AlarmType, which the commit handler or the property updates.
    ''' </summary>
    Private Sub CB_Type_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_Type.SelectedIndexChanged


        Alr_Configuration()

    End Sub

    ''' <summary>
    ''' The Boolean result of Txt_Box_Parser is dropped, so callers go on to copy the box text into
    ''' the fields even when the parser rejects it.
    ''' </summary>
    Private Sub TXT_Limits(ByRef txt As TextBox, _
                           ByVal Msg As Boolean, _
                           ByVal Vtype As GlobalVars.VarTypeEnum)

        If IsNothing(Parent_pnl) Then
            ' This should never happen
            Exit Sub
        End If

        Txt_Box_Parser(txt, Msg, Vtype)

    End Sub

End Class
