' Edits one alarm output: its type, contact position, fault handling, lock, function, thresholds,
' hysteresis and on/off delays. Thresholds and hysteresis are held as strings of whole numbers in
' internal units, for example "253" for 25.3 on a TC or RTD channel, while the text boxes show
' them formatted, and converted to Fahrenheit when the global scale says so. ToStringFormat and
' FromStringFormat convert between the two forms using ChSensorFamily. The item chosen in
' CB_Function decides HeadId, the channel whose sensor family, unit, limits and faults apply.
' Pnl_Faults is re-enabled or has its mask cleared whenever type, fault handling or channel
' changes, and OnAnyChange relays committed edits to the host.
Imports CommonDll
Imports System.Globalization

Public Class Pnl_Alarm

#Region "Declarations"

    Private Sub Pnl_Alarm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Pairs an alarm function name with its numeric code; AlrmFunction holds the full table used
    ''' by Get_Alrm_Function and Set_Alrm_Function.
    ''' </summary>
    Public Structure AlrmFunctionStruct
        Public type As String
        Public value As UInt16
        Public Sub New(_type As String, _value As UInt16)
            type = _type
            value = _value
        End Sub
    End Structure

    Public Enum Structures
        InputRanges
        HystRanges
        Delay
    End Enum

    Public Enum TemperatureEnum
        Celsius = 0
        Fahrenheit = 1
    End Enum

    ''' <summary>
    ''' The numeric values match the item order of CB_Type, because the setter and handler below
    ''' convert between them by SelectedIndex.
    ''' </summary>
    Public Enum AlarmType
        None = 0
        Low = 1
        High = 2
        Window = 3
        FaultRepeater = 4
    End Enum

    ''' <summary>
    ''' The values match the item order of CB_Condition, which is read and written by SelectedIndex.
    ''' </summary>
    Public Enum AlarmContact
        Open = 0
        Closed = 1
    End Enum

    ''' <summary>
    ''' The values match the item order of CB_InCaseOfFault; index 0 (Ignore) is what keeps
    ''' Pnl_Faults disabled.
    ''' </summary>
    Public Enum AlarmFault
        Ignore = 0
        LockStatus = 1
        GoOn = 2
        GoOff = 3
    End Enum

    Public Enum AlarmMask
        Inactive = 0
        Active = 1
    End Enum

    Public Enum AlarmLock
        Inactive = 0
        Active = 1
    End Enum

    Public Enum AlarmAck
        Ignore = 0
        GoOn = 1
        GoOff = 2
    End Enum

    ''' <summary>
    ''' Snapshot returned by AlamrConfiguration; the set points, hysteresis and delays are the
    ''' text-box strings as displayed, not the internal integers.
    ''' </summary>
    Public Structure Alarm_config_Stru
        Dim Type As String
        Dim AlrmFunction As String
        Dim Lock As AlarmLock
        Dim ContactPosition As String
        Dim LowSet As String
        Dim HighSet As String
        Dim LowHyst As String
        Dim HighHyst As String
        Dim OnDelaly As String
        Dim OffDelay As String
        Dim FltMask As Int16
        Dim AlrmFlt As String
    End Structure

    Private AlarmId As String = "AlarmId"
    Private UnitOfMeasure As String = "Unit"
    Private LowThreshold As String = "Low Set"
    Private LowHysteresis As String = "Low Hysteresis"
    Private HighThreshold As String = "High Set"
    Private HighHysteresis As String = "High Hysteresis"
    ''' <summary>
    ''' Delays start as text; _DelayOn and _DelayOff replace them with the reformatted text-box
    ''' value.
    ''' </summary>
    Private DelayOn As String = "0.0"
    Private DelayOff As String = "0.0"
    ''' <summary>
    ''' These four hold internal-unit whole numbers as strings once their setters have run;
    ''' LowHigh_set_check parses them with en-US rules, and "0.0" also parses.
    ''' </summary>
    Private LowThr As String = "0.0"
    Private HighThr As String = "0.0"
    Private LowHyst As String = "0.0"
    Private HighHyst As String = "0.0"
    Private SensType As String = "sensType"
    ''' <summary>
    ''' Kept as a String but compared with the integers 1 and 2 throughout, relying on Visual
    ''' Basic's implicit conversion; Alarm_Functions can set it to the last character of the alarm
    ''' id.
    ''' </summary>
    Private HeadId As String = "1"
    ''' <summary>
    ''' Starts as "Old", which matches no function name, so the first HeadSensorChanged call falls
    ''' through to its default choice of function.
    ''' </summary>
    Private Old_Out_funct As String = "Old"

    Private Alr_Type As AlarmType
    Private Alr_Contact As AlarmContact
    Private Alr_Fault As AlarmFault
    Private Alr_Flt_Mask As AlarmMask
    Private Alr_Ack As AlarmAck
    Private Alr_lock As AlarmLock
    Private Alr_funct As String
    ''' <summary>
    ''' Late-bound parent panel; Objects_enabled and TXT_Limits reach its members by name at run
    ''' time and do nothing while it is Nothing.
    ''' </summary>
    Private Parent_pnl As Object = Nothing

    Private ChSensorFamily As GlobalVars.FamilyEnum
    ''' <summary>
    ''' True while the function uses both channels; ToolTipCfg then shows the combined range from
    ''' GlobalVars.ExtraSens instead of the single-sensor one.
    ''' </summary>
    Private ExtraSensRng As Boolean = False

    ''' <summary>
    ''' Name-to-code table for alarm functions; the codes are the array positions 0 to 9.
    ''' </summary>
    Public AlrmFunction() As AlrmFunctionStruct = {
        New AlrmFunctionStruct("Temp1", 0),
        New AlrmFunctionStruct("Temp2", 1),
        New AlrmFunctionStruct("TempMean", 2),
        New AlrmFunctionStruct("Temp1-Temp2", 3),
        New AlrmFunctionStruct("Temp2-Temp1", 4),
        New AlrmFunctionStruct("Maximum", 5),
        New AlrmFunctionStruct("Minimum", 6),
        New AlrmFunctionStruct("Redundancy", 7),
        New AlrmFunctionStruct("Value1", 8),
        New AlrmFunctionStruct("Value2", 9)
        }

#End Region

#Region "Methods and Events"

    ''' <summary>
    ''' Resets the panel to defaults through the property setters, so each assignment also updates
    ''' its control; CB_Function_Initialization then rebuilds the function list for the current
    ''' model.
    ''' </summary>
    Public Sub Initialization()
        _AlarmContactPosition = AlarmContact.Open
        _AlarmFault = AlarmFault.Ignore
        _AlarmFaultMask = AlarmMask.Inactive
        _AlarmId = "Alarm"
        _AlarmType = AlarmType.None
        ' Integer 0 becomes the string "0" here; the delay setters reformat it for display.
        _DelayOff = 0
        _DelayOn = 0
        _HighHyst = 0
        _LowHyst = 0
        _UnitOfMeasure = "[µA]"

        CB_Function_Initialization()

        If CB_Function.Items.Count <> 0 Then
            CB_Function.SelectedIndex = 0
        End If
    End Sub

#End Region

#Region "Property"

#Region "Property Invoke Event"
    ''' <summary>
    ''' Raised for each LostFocus of the six numeric boxes and each committed selection in the four
    ''' combo boxes, so the host can react to any user edit.
    ''' </summary>
    Public Event OnAnyChange(sender As Object, e As EventArgs)
    Public Sub Pnl_OnAnyChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT_DelayON.LostFocus, TXT_DelayOFF.LostFocus, TXT_HighHysteresis.LostFocus, TXT_HighThreshold.LostFocus, TXT_LowHysteresis.LostFocus, TXT_LowThreshold.LostFocus, CB_InCaseOfFault.SelectionChangeCommitted, CB_Condition.SelectionChangeCommitted, CB_Type.SelectionChangeCommitted, CB_Function.SelectionChangeCommitted
        RaiseEvent OnAnyChange(sender, e)
    End Sub
#End Region

#Region "Parent Pnl"
    ''' <summary>
    ''' Late-bound parent; assigning it lets Objects_enabled and TXT_Limits reach the parent's
    ''' controls.
    ''' </summary>
    Property _Parent() As Object
        Get
            Return Parent_pnl
        End Get
        Set(value As Object)
            Parent_pnl = value
            Me.Refresh()
        End Set
    End Property
#End Region

#Region "Alarm Id"
    Property _AlarmId() As String
        Get
            Return AlarmId
        End Get
        Set(value As String)
            AlarmId = value
            ' The group box caption mirrors the id; Alarm_Functions also reads its last character
            ' as a channel number for two-channel functions.
            Me.GB_Alarm.Text = AlarmId
            Me.Refresh()
        End Set
    End Property
#End Region

#Region "Unit of measure"
    Property _UnitOfMeasure() As String
        Get
            Return UnitOfMeasure
        End Get
        Set(value As String)
            UnitOfMeasure = value
            Me.Refresh()
        End Set
    End Property
#End Region

#Region "Alarm Status"
    ''' <summary>
    ''' Setting the type moves CB_Type to the same index and rebuilds which controls are enabled;
    ''' when the index actually changes, CB_Type_SelectedIndexChanged runs Alr_Configuration a
    ''' second time.
    ''' </summary>
    Property _AlarmType() As Pnl_Alarm.AlarmType
        Get
            Return Alr_Type
        End Get
        Set(value As Pnl_Alarm.AlarmType)
            Alr_Type = value
            Me.CB_Type.SelectedIndex = Alr_Type
            Alr_Configuration()
        End Set
    End Property
#End Region

#Region "Alarm Lock"
    Property _AlarmLock() As Pnl_Alarm.AlarmLock
        Get
            Return Alr_lock
        End Get
        Set(value As Pnl_Alarm.AlarmLock)
            Alr_lock = value
            ' The enum values 0 and 1 are used directly as the check box's CheckState, Unchecked
            ' and Checked.
            Me.CBox_AlrLock.CheckState = value
        End Set
    End Property
#End Region

#Region "Alarm Contact Position"
    Property _AlarmContactPosition() As Pnl_Alarm.AlarmContact
        Get
            Return Alr_Contact
        End Get
        Set(value As Pnl_Alarm.AlarmContact)
            Alr_Contact = value
            Me.CB_Condition.SelectedIndex = Alr_Contact
            Me.Refresh()
        End Set
    End Property
#End Region

#Region "Alarm fault"
    Property _AlarmFault() As Pnl_Alarm.AlarmFault
        Get
            Return Alr_Fault
        End Get
        Set(value As Pnl_Alarm.AlarmFault)
            Alr_Fault = value
            ' Choosing Ignore also disables Pnl_Faults, clears its mask and lets it refresh its
            ' own controls; any other choice just re-enables it.
            Me.CB_InCaseOfFault.SelectedIndex = Alr_Fault

            If value = Pnl_Alarm.AlarmFault.Ignore Then
                Me.Pnl_Faults.Enabled = False
                Me.Pnl_Faults._FaultMask = 0
                Me.Pnl_Faults.ObjEvents()
            Else
                Me.Pnl_Faults.Enabled = True
            End If

            Me.Refresh()
        End Set
    End Property
#End Region

#Region "Alarm fault mask"
    Property _AlarmFaultMask() As Pnl_Alarm.AlarmMask
        Get
            Return Alr_Flt_Mask
        End Get
        Set(value As Pnl_Alarm.AlarmMask)
            Alr_Flt_Mask = value
            ' Only Inactive has an effect: it forces fault handling to Ignore, which in turn
            ' disables and clears Pnl_Faults. Active leaves the fault setting as it is.
            Select Case value
                Case Pnl_Alarm.AlarmMask.Inactive
                    _AlarmFault = Pnl_Alarm.AlarmFault.Ignore
                Case Pnl_Alarm.AlarmMask.Active
            End Select
            Me.Refresh()
        End Set
    End Property
#End Region

#Region "Alarm Delay"

    Property _DelayOn() As String
        Get
            Return DelayOn
        End Get
        Set(value As String)
            DelayOn = value
            ' The stored value is kept as given, while the box shows it through
            ' ToStringFormatNoSens with the same arguments the delay parser uses.
            TXT_DelayON.Text = GlobalVars.ToStringFormatNoSens(value, 1, 0)
            Me.Refresh()
        End Set
    End Property

    Property _DelayOff() As String
        Get
            Return DelayOff
        End Get
        Set(value As String)
            DelayOff = value
            TXT_DelayOFF.Text = GlobalVars.ToStringFormatNoSens(value, 1, 0)
            Me.Refresh()
        End Set
    End Property

#End Region

#Region "Thresholds & Hysteresis"
    ''' <summary>
    ''' The setter takes display-formatted text, stores the internal integer from FromStringFormat
    ''' and rewrites the box from that integer. Example on an RTD channel in Celsius: "25.3" is
    ''' stored as "253" and shown again as "25.3". In Fahrenheit the stored integer goes through
    ''' CelsiusToFahrenheit before formatting.
    ''' </summary>
    Property _LowThr() As String
        Get
            Return LowThr
        End Get
        Set(value As String)

            ' The box first receives the raw text, then is overwritten below once the value is
            ' parsed and formatted.
            TXT_LowThreshold.Text = value

            LowThr = FromStringFormat(value)

            ' The family is taken from the global channel setting chosen by HeadId, while
            ' FromStringFormat and ToStringFormat use the ChSensorFamily field; the two can differ
            ' until Alarm_Functions or HeadSensorChanged refreshes the field. If HeadId is neither
            ' 1 nor 2, ch keeps its default value.
            Dim ch As GlobalVars.FamilyEnum
            If HeadId = 1 Then ch = GlobalVars.Ch1SensFamiliy
            If HeadId = 2 Then ch = GlobalVars.Ch2SensFamiliy

            Select Case ch
                Case GlobalVars.FamilyEnum.TC, GlobalVars.FamilyEnum.RTD
                    If GlobalVars.TemperatureScale = GlobalVars.TemperatureEnum.Celsius Then
                        TXT_LowThreshold.Text = ToStringFormat(Convert.ToDouble(LowThr))
                    ElseIf GlobalVars.TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit Then
                        TXT_LowThreshold.Text = ToStringFormat(GlobalVars.CelsiusToFahrenheit(Convert.ToDouble(LowThr)))
                    End If
                Case Else
                    TXT_LowThreshold.Text = ToStringFormat(Convert.ToDouble(LowThr))
            End Select


        End Set
    End Property

    ''' <summary>
    ''' Same flow as _LowThr: parse to the internal integer, store it, then redisplay in the current
    ''' scale.
    ''' </summary>
    Property _HighThr() As String
        Get
            Return HighThr
        End Get
        Set(value As String)

            TXT_HighThreshold.Text = value

            HighThr = FromStringFormat(value)

            Dim ch As GlobalVars.FamilyEnum
            If HeadId = 1 Then ch = GlobalVars.Ch1SensFamiliy
            If HeadId = 2 Then ch = GlobalVars.Ch2SensFamiliy

            Select Case ch
                Case GlobalVars.FamilyEnum.TC, GlobalVars.FamilyEnum.RTD
                    If GlobalVars.TemperatureScale = GlobalVars.TemperatureEnum.Celsius Then
                        TXT_HighThreshold.Text = ToStringFormat(Convert.ToDouble(HighThr))
                    ElseIf GlobalVars.TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit Then
                        TXT_HighThreshold.Text = ToStringFormat(GlobalVars.CelsiusToFahrenheit(Convert.ToDouble(HighThr)))
                    End If
                Case Else
                    TXT_HighThreshold.Text = ToStringFormat(Convert.ToDouble(HighThr))
            End Select


        End Set
    End Property

    ''' <summary>
    ''' Same flow as _LowThr, applied to the high hysteresis box.
    ''' </summary>
    Property _HighHyst() As String
        Get
            Return HighHyst
        End Get
        Set(value As String)
            TXT_HighHysteresis.Text = value

            HighHyst = FromStringFormat(value)

            Dim ch As GlobalVars.FamilyEnum
            If HeadId = 1 Then ch = GlobalVars.Ch1SensFamiliy
            If HeadId = 2 Then ch = GlobalVars.Ch2SensFamiliy

            Select Case ch
                Case GlobalVars.FamilyEnum.TC, GlobalVars.FamilyEnum.RTD
                    If GlobalVars.TemperatureScale = GlobalVars.TemperatureEnum.Celsius Then
                        TXT_HighHysteresis.Text = ToStringFormat(Convert.ToDouble(HighHyst))
                    ElseIf GlobalVars.TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit Then
                        TXT_HighHysteresis.Text = ToStringFormat(GlobalVars.CelsiusToFahrenheit(Convert.ToDouble(HighHyst)))
                    End If
                Case Else
                    TXT_HighHysteresis.Text = ToStringFormat(Convert.ToDouble(HighHyst))
            End Select


        End Set
    End Property

    ''' <summary>
    ''' Same flow as _LowThr, applied to the low hysteresis box.
    ''' </summary>
    Property _LowHyst() As String
        Get
            Return LowHyst
        End Get
        Set(value As String)

            TXT_LowHysteresis.Text = value

            LowHyst = FromStringFormat(value)

            Dim ch As GlobalVars.FamilyEnum
            If HeadId = 1 Then ch = GlobalVars.Ch1SensFamiliy
            If HeadId = 2 Then ch = GlobalVars.Ch2SensFamiliy

            Select Case ch
                Case GlobalVars.FamilyEnum.TC, GlobalVars.FamilyEnum.RTD
                    If GlobalVars.TemperatureScale = GlobalVars.TemperatureEnum.Celsius Then
                        TXT_LowHysteresis.Text = ToStringFormat(Convert.ToDouble(LowHyst))
                    ElseIf GlobalVars.TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit Then
                        TXT_LowHysteresis.Text = ToStringFormat(GlobalVars.CelsiusToFahrenheit(Convert.ToDouble(LowHyst)))
                    End If
                Case Else
                    TXT_LowHysteresis.Text = ToStringFormat(Convert.ToDouble(LowHyst))
            End Select

        End Set
    End Property

#End Region

#Region "Temperature Scale"
    ''' <summary>
    ''' Writes the panel enum into the global scale by numeric value (0 Celsius, 1 Fahrenheit).
    ''' ChangeTemperatureScale is raised only while LB_Update runs, which makes the threshold
    ''' helpers treat the box text as Celsius and convert it to the new display scale; it is lowered
    ''' again afterwards.
    ''' </summary>
    Property _TemperatureScale() As Pnl_Alarm.TemperatureEnum
        Get
            Return GlobalVars.TemperatureScale
        End Get
        Set(value As Pnl_Alarm.TemperatureEnum)
            GlobalVars.TemperatureScale = value
            General.ChangeTemperatureScale = True
            LB_Update()
            General.ChangeTemperatureScale = False
        End Set
    End Property
#End Region

#Region "HeadID"

    ''' <summary>
    ''' Selects the named function only if the list contains it (or the value is Nothing); otherwise
    ''' the selection stays. _Old_Out_funct then records what is actually selected, and
    ''' Alarm_Functions recomputes HeadId, faults and display from it.
    ''' </summary>
    Property _Alr_funct() As String
        Get
            Return Alr_funct
        End Get
        Set(value As String)
            Alr_funct = value
            If Alr_funct Is Nothing OrElse CB_Function.Items.Contains(Alr_funct) Then CB_Function.SelectedItem = Alr_funct
            _Old_Out_funct = CB_Function.SelectedItem

            Alarm_Functions()
        End Set
    End Property

    Property _Old_Out_funct() As String
        Get
            Return Old_Out_funct
        End Get
        Set(value As String)
            Old_Out_funct = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Order matters: Alarm_Functions fixes HeadId from the current function, then the unit is read
    ''' for that channel, then each box is checked against the channel's limits and reformatted by
    ''' Low_Thr and the others, which expect the checked value.
    ''' </summary>
    Public Sub InitializeValues()
        Dim ChSensorType As String = ""

        Alarm_Functions()

        Me._UnitOfMeasure = GlobalVars.GetSensorUnit(HeadId, ChSensorFamily)

        Dim txt As System.Windows.Forms.TextBox

        If HeadId = 1 Then ChSensorType = GlobalVars.Ch1Sens
        If HeadId = 2 Then ChSensorType = GlobalVars.Ch2Sens

        ' TXT_Limits takes the box ByRef, so it is passed through a local variable and assigned
        ' back.
        txt = TXT_LowThreshold
        TXT_Limits(txt, False)
        TXT_LowThreshold = txt

        txt = TXT_HighThreshold
        TXT_Limits(txt, False)
        TXT_HighThreshold = txt

        txt = TXT_LowHysteresis
        TXT_Limits(txt, False)
        TXT_LowHysteresis = txt

        txt = TXT_HighHysteresis
        TXT_Limits(txt, False)
        TXT_HighHysteresis = txt

        Low_Thr()
        Low_Hyst()
        High_Thr()
        High_hyst()

    End Sub

#Region "Head sensor modified"
    ''' <summary>
    ''' Called when a channel's sensor changes. The previous function is restored if the rebuilt
    ''' list still holds it; otherwise a default is picked from the channel's family (TempN for
    ''' TC/RTD, ValueN otherwise) and the fault mask is cleared, since the old fault choice no
    ''' longer applies.
    ''' </summary>
    Friend Sub HeadSensorChanged()
        If HeadId = 1 Then
            ChSensorFamily = GlobalVars.Ch1SensFamiliy
        End If
        If HeadId = 2 Then
            ChSensorFamily = GlobalVars.Ch2SensFamiliy
        End If

        ' Verifica se old possibile coerente, se non ci va cerca temp coerente tra le disponibili
        If CB_Function.Items.Contains(_Old_Out_funct) Then
            _Alr_funct = _Old_Out_funct
        Else
            Select Case ChSensorFamily
                Case GlobalVars.FamilyEnum.RTD, GlobalVars.FamilyEnum.TC
                    If HeadId = 1 Then
                        _Alr_funct = "Temp1"
                    End If
                    If HeadId = 2 Then
                        _Alr_funct = "Temp2"
                    End If

                Case Else
                    If HeadId = 1 Then
                        _Alr_funct = "Value1"
                    End If
                    If HeadId = 2 Then
                        _Alr_funct = "Value2"
                    End If
            End Select
            Me.Pnl_Faults._FaultMask = 0
            Me.Pnl_Faults.ObjEvents()
        End If

    End Sub

#End Region

#Region "Output Function modified"

    ''' <summary>
    ''' Clears the fault mask unless the function stays on the same channel. The new selection and
    ''' _Old_Out_funct are both matched by substring.
    ''' </summary>
    Friend Sub OutputFunctionChanged()

        ' Convert.ToString turns an empty selection into an empty string, which contains neither
        ' "1" nor "2".
        Dim newFunct As String = Convert.ToString(Me.CB_Function.SelectedItem)

        ' Examples: "Temp1" to "Value1" both contain "1" and keep the mask; "Maximum" to "Minimum"
        ' contain no digit and fall into the empty branch, also keeping it; "Temp1" to "Maximum"
        ' clears it. "Temp1-Temp2" contains both digits, so it matches either channel.
        If (newFunct.Contains("1") And _Old_Out_funct.Contains("1")) Then
            Exit Sub
        ElseIf newFunct.Contains("2") And Me._Old_Out_funct.Contains("2") Then
            Exit Sub
        ElseIf Not newFunct.Contains("1") And Not Me._Old_Out_funct.Contains("1") And Not newFunct.Contains("2") And Not Me._Old_Out_funct.Contains("2") Then
        Else
            ' changed function
            Me.Pnl_Faults._FaultMask = 0
            Me.Pnl_Faults.ObjEvents()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Returns the code for a function name, or 0 for an unknown name, the same code as "Temp1".
    ''' </summary>
    Friend Function Get_Alrm_Function(ByVal _type As String) As UInt16
        Dim tmp As AlrmFunctionStruct

        For Each tmp In AlrmFunction
            If tmp.type = _type Then
                Return tmp.value
            End If
        Next

        Return 0

    End Function

    ''' <summary>
    ''' Reverse lookup of Get_Alrm_Function; returns Nothing when no entry has that code.
    ''' </summary>
    Friend Function Set_Alrm_Function(ByVal value As UInt16) As String
        Dim tmp As AlrmFunctionStruct

        For Each tmp In AlrmFunction
            If tmp.value = value Then
                Return tmp.type
            End If
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' Refreshes the unit labels and re-runs the four threshold setters so the boxes show the
    ''' stored values in the current scale. It uses ChSensorFamily as it stands on entry, because
    ''' Alarm_Functions updates that field only after calling here.
    ''' </summary>
    Private Sub LB_Update()
        Dim HighThrold As Object
        Dim LowThrhold As Object
        Dim HighHysteresis As Object
        Dim LowHysteresis As Object

        _UnitOfMeasure = GlobalVars.GetSensorUnit(HeadId, ChSensorFamily)

        Me.LB_Unit_1.Text = "[" & _UnitOfMeasure & "]"
        Me.LB_Unit_2.Text = "[" & _UnitOfMeasure & "]"
        Me.LB_Unit_3.Text = "[" & _UnitOfMeasure & "]"
        Me.LB_Unit_4.Text = "[" & _UnitOfMeasure & "]"

        Dim ch As GlobalVars.FamilyEnum
        If HeadId = 1 Then ch = GlobalVars.Ch1SensFamiliy
        If HeadId = 2 Then ch = GlobalVars.Ch2SensFamiliy

        Select Case ch
            Case GlobalVars.FamilyEnum.TC, GlobalVars.FamilyEnum.RTD
                If GlobalVars.TemperatureScale = GlobalVars.TemperatureEnum.Celsius Then
                    ' Celsius path: format the internal integer and pass it back to the setter, a
                    ' round trip; for example "253" becomes "25.3" and is stored again as "253".
                    _HighThr = ToStringFormat(HighThr)
                    _LowThr = ToStringFormat(LowThr)
                    _HighHyst = ToStringFormat(HighHyst)
                    _LowHyst = ToStringFormat(LowHyst)

                ElseIf GlobalVars.TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit And CommonDll.General.ChangeTemperatureScale = True Then
                    ' Used during a scale change: the box still holds the Celsius text, which is
                    ' converted to Fahrenheit and back so the setter receives the Celsius value
                    ' and then displays it in Fahrenheit.
                    HighThrold = GlobalVars.CelsiusToFahrenheit(Convert.ToDouble(FromStringFormat(TXT_HighThreshold.Text.Trim())))
                    _HighThr = ToStringFormat(GlobalVars.FahrenheitToCelsius(Convert.ToDouble(HighThrold)))

                    LowThrhold = GlobalVars.CelsiusToFahrenheit(Convert.ToDouble(FromStringFormat(TXT_LowThreshold.Text.Trim())))
                    _LowThr = ToStringFormat(GlobalVars.FahrenheitToCelsius(Convert.ToDouble(LowThrhold)))

                    HighHysteresis = GlobalVars.CelsiusToFahrenheit(Convert.ToDouble(FromStringFormat(TXT_HighHysteresis.Text.Trim())))
                    _HighHyst = ToStringFormat(GlobalVars.FahrenheitToCelsius(Convert.ToDouble(HighHysteresis)))

                    LowHysteresis = GlobalVars.CelsiusToFahrenheit(Convert.ToDouble(FromStringFormat(TXT_LowHysteresis.Text.Trim())))
                    _LowHyst = ToStringFormat(GlobalVars.FahrenheitToCelsius(Convert.ToDouble(LowHysteresis)))

                ElseIf GlobalVars.TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit And General.ChangeTemperatureScale = False Then
                    ' Scale already Fahrenheit: the box text is read as Fahrenheit and converted
                    ' to Celsius before being handed to the setter.
                    _HighThr = ToStringFormat(GlobalVars.FahrenheitToCelsius(Convert.ToDouble(FromStringFormat(TXT_HighThreshold.Text.Trim()))))
                    _LowThr = ToStringFormat(GlobalVars.FahrenheitToCelsius(Convert.ToDouble(FromStringFormat(TXT_LowThreshold.Text.Trim()))))
                    _HighHyst = ToStringFormat(GlobalVars.FahrenheitToCelsius(Convert.ToDouble(FromStringFormat(TXT_HighHysteresis.Text.Trim()))))
                    _LowHyst = ToStringFormat(GlobalVars.FahrenheitToCelsius(Convert.ToDouble(FromStringFormat(TXT_LowHysteresis.Text.Trim()))))
                End If
            Case Else
                _HighThr = ToStringFormat(HighThr)
                _LowThr = ToStringFormat(LowThr)
                _HighHyst = ToStringFormat(HighHyst)
                _LowHyst = ToStringFormat(LowHyst)
        End Select

    End Sub
    ''' <summary>
    ''' Validates one box in place. Non-numeric text becomes "0" and returns False, with a message
    ''' only when MsgSwitch is set. Boxes whose name contains "Delay" use a fixed 0 to 10000 range
    ''' and the sensor-independent parser; the others use Extract_Ranges and FromStringFormat. A
    ''' comma is accepted as the decimal separator.
    ''' </summary>
    Private Function Txt_Box_Parser(ByRef TextBox As TextBox, MsgSwitch As Boolean) As Boolean
        Dim InLimitsUp As Double
        Dim InLimitsDw As Double
        Dim value As Double = 0
        Dim tmp As Object = Nothing

        If General.IsNumber(TextBox.Text.ToString) = False Then
            If MsgSwitch = True Then
                MsgBox("Only numeric values are permitted", MsgBoxStyle.Information, "Wrong value")
            End If
            TextBox.Text = value
            Return False
        Else
            If TextBox.Name.ToString.Contains("Delay") Then
                InLimitsDw = 0
                InLimitsUp = 10000
                tmp = GlobalVars.FromStringFormatNoSens(TextBox.Text.Replace(",", ".").Trim, 1, 0)
            Else
                Extract_Ranges(InLimitsDw, InLimitsUp)

                tmp = FromStringFormat(TextBox.Text.Replace(",", ".").Trim)
            End If


            ' The result of Limits_check is not used: the box gets the clamped value and the
            ' function returns True either way.
            Limits_check(tmp, InLimitsDw, InLimitsUp, MsgSwitch)
            TextBox.Text = tmp
            Return True
        End If
    End Function

    Private Sub Extract_Ranges(ByRef Lower As Double, ByRef Upper As Double)
        Upper = 0
        Lower = 10000

    End Sub

    ''' <summary>
    ''' Clamps value ByRef into the given range and returns False when it had to clamp. The
    ''' comparisons are late bound on Object, so numbers and numeric strings both work.
    ''' </summary>
    Private Function Limits_check(ByRef value As Object, Lower_limit As Object, Upper_limit As Object, MsgSwitch As Boolean) As Boolean

        If value < Lower_limit Or value > Upper_limit Then

            If value < Lower_limit Then
                value = Lower_limit
            End If
            If value > Upper_limit Then
                value = Upper_limit
            End If

            If MsgSwitch Then
                MsgBox("Value out of range.", MsgBoxStyle.Information, "Wrong value")
            End If
            Return False
        Else
            Return True
        End If

    End Function


    ''' <summary>
    ''' Each of the four combo boxes must have a selected item, because SelectedItem.Trim is called
    ''' on each one late bound.
    ''' </summary>
    Public Function AlamrConfiguration() As Alarm_config_Stru
        Dim tmp As Alarm_config_Stru

        tmp.AlrmFunction = CB_Function.SelectedItem.Trim
        tmp.Type = CB_Type.SelectedItem.Trim
        tmp.Lock = _AlarmLock
        tmp.LowSet = TXT_LowThreshold.Text.Trim
        tmp.LowHyst = TXT_LowHysteresis.Text.Trim
        tmp.HighSet = TXT_HighThreshold.Text.Trim
        tmp.HighHyst = TXT_HighHysteresis.Text.Trim
        tmp.OnDelaly = TXT_DelayON.Text.Trim
        tmp.OffDelay = TXT_DelayOFF.Text.Trim
        tmp.FltMask = Me.Pnl_Faults._FaultMask
        tmp.ContactPosition = CB_Condition.SelectedItem.Trim
        tmp.AlrmFlt = CB_InCaseOfFault.SelectedItem.Trim


        Return tmp
    End Function

#Region "Textboxes check and update"
    ''' <summary>
    ''' Handles LostFocus, not TextChanged: first the parent's input panel checks the box against
    ''' the channel limits, then Low_Thr stores it, then the window-order check runs.
    ''' </summary>
    Private Sub TXT_LowThreshold_TextChanged(sender As Object, e As EventArgs) Handles TXT_LowThreshold.LostFocus
        ' Read limits considering actual sensor
        TXT_Limits(TXT_LowThreshold, True)
        Low_Thr()
        LowHigh_set_check()
    End Sub
    Private Sub TXT_LowHysteresis_TextChanged(sender As Object, e As EventArgs) Handles TXT_LowHysteresis.LostFocus
        ' Read limits considering actual sensor
        TXT_Limits(TXT_LowHysteresis, True)
        Low_Hyst()

    End Sub
    Private Sub TXT_HighThreshold_TextChanged(sender As Object, e As EventArgs) Handles TXT_HighThreshold.LostFocus
        ' Read limits considering actual sensor
        TXT_Limits(TXT_HighThreshold, True)
        High_Thr()
        LowHigh_set_check()
    End Sub
    Private Sub TXT_HighHysteresis_TextChanged(sender As Object, e As EventArgs) Handles TXT_HighHysteresis.LostFocus
        ' Read limits considering actual sensor
        TXT_Limits(TXT_HighHysteresis, True)
        High_hyst()
    End Sub
#End Region


    Private Sub CBox_AlrLock_CheckedChanged(sender As Object, e As EventArgs) Handles CBox_AlrLock.CheckedChanged
        ' The check box state is cast straight to AlarmLock (Unchecked 0, Checked 1); an
        ' Indeterminate state would give a value outside the enum.
        _AlarmLock = CBox_AlrLock.CheckState
    End Sub

#Region "Thresholds & Hysteresis"
    ''' <summary>
    ''' Reads the box as a whole number in internal units, since ToStringFormat takes a Long,
    ''' formats it, then stores it through _LowThr in Celsius. Every caller runs TXT_Limits on the
    ''' box first. With ChangeTemperatureScale set, the text is treated as Celsius; without it, as
    ''' Fahrenheit when that scale is active.
    ''' </summary>
    Private Sub Low_Thr()

        TXT_LowThreshold.Text = ToStringFormat(TXT_LowThreshold.Text)

        Dim ch As GlobalVars.FamilyEnum
        If HeadId = 1 Then ch = GlobalVars.Ch1SensFamiliy
        If HeadId = 2 Then ch = GlobalVars.Ch2SensFamiliy

        Dim tString As Object
        Select Case ch
            Case GlobalVars.FamilyEnum.TC, GlobalVars.FamilyEnum.RTD
                If GlobalVars.TemperatureScale = GlobalVars.TemperatureEnum.Celsius Then
                    _LowThr = TXT_LowThreshold.Text.Trim
                ElseIf GlobalVars.TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit And CommonDll.General.ChangeTemperatureScale = True Then
                    tString = GlobalVars.CelsiusToFahrenheit(Convert.ToDouble(FromStringFormat(TXT_LowThreshold.Text.Trim)))
                    _LowThr = ToStringFormat(GlobalVars.FahrenheitToCelsius(Convert.ToDouble(tString)))
                ElseIf GlobalVars.TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit And General.ChangeTemperatureScale = False Then
                    _LowThr = ToStringFormat(GlobalVars.FahrenheitToCelsius(Convert.ToDouble(FromStringFormat(TXT_LowThreshold.Text.Trim))))
                End If
            Case Else
                _LowThr = TXT_LowThreshold.Text.Trim
        End Select

    End Sub

    ''' <summary>
    ''' Same steps as Low_Thr for the low hysteresis box.
    ''' </summary>
    Private Sub Low_Hyst()

        TXT_LowHysteresis.Text = ToStringFormat(TXT_LowHysteresis.Text)

        Dim ch As GlobalVars.FamilyEnum
        If HeadId = 1 Then ch = GlobalVars.Ch1SensFamiliy
        If HeadId = 2 Then ch = GlobalVars.Ch2SensFamiliy

        Dim tString As Object
        Select Case ch
            Case GlobalVars.FamilyEnum.TC, GlobalVars.FamilyEnum.RTD
                If GlobalVars.TemperatureScale = GlobalVars.TemperatureEnum.Celsius Then
                    _LowHyst = TXT_LowHysteresis.Text.Trim
                ElseIf GlobalVars.TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit And CommonDll.General.ChangeTemperatureScale = True Then
                    tString = GlobalVars.CelsiusToFahrenheit(Convert.ToDouble(FromStringFormat(TXT_LowHysteresis.Text.Trim)))
                    _LowHyst = ToStringFormat(GlobalVars.FahrenheitToCelsius(Convert.ToDouble(tString)))
                ElseIf GlobalVars.TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit And General.ChangeTemperatureScale = False Then
                    _LowHyst = ToStringFormat(GlobalVars.FahrenheitToCelsius(Convert.ToDouble(FromStringFormat(TXT_LowHysteresis.Text.Trim))))
                End If
            Case Else
                _LowHyst = TXT_LowHysteresis.Text.Trim
        End Select

    End Sub

    ''' <summary>
    ''' Same steps as Low_Thr for the high threshold box.
    ''' </summary>
    Private Sub High_Thr()

        TXT_HighThreshold.Text = ToStringFormat(TXT_HighThreshold.Text)
        Dim ch As GlobalVars.FamilyEnum
        If HeadId = 1 Then ch = GlobalVars.Ch1SensFamiliy
        If HeadId = 2 Then ch = GlobalVars.Ch2SensFamiliy

        Dim tmp As Object
        Select Case ch
            Case GlobalVars.FamilyEnum.TC, GlobalVars.FamilyEnum.RTD
                If GlobalVars.TemperatureScale = GlobalVars.TemperatureEnum.Celsius Then
                    _HighThr = TXT_HighThreshold.Text.Trim
                ElseIf GlobalVars.TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit And CommonDll.General.ChangeTemperatureScale = True Then
                    tmp = GlobalVars.CelsiusToFahrenheit(Convert.ToDouble(FromStringFormat(TXT_HighThreshold.Text.Trim)))
                    _HighThr = ToStringFormat(GlobalVars.FahrenheitToCelsius(Convert.ToDouble(tmp)))
                ElseIf GlobalVars.TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit And General.ChangeTemperatureScale = False Then
                    _HighThr = ToStringFormat(GlobalVars.FahrenheitToCelsius(Convert.ToDouble(FromStringFormat(TXT_HighThreshold.Text.Trim))))
                End If
            Case Else
                _HighThr = TXT_HighThreshold.Text.Trim
        End Select
    End Sub
    ''' <summary>
    ''' Same steps as Low_Thr for the high hysteresis box.
    ''' </summary>
    Private Sub High_hyst()

        TXT_HighHysteresis.Text = ToStringFormat(TXT_HighHysteresis.Text)
        Dim ch As GlobalVars.FamilyEnum
        If HeadId = 1 Then ch = GlobalVars.Ch1SensFamiliy
        If HeadId = 2 Then ch = GlobalVars.Ch2SensFamiliy

        Dim tString As Object
        Select Case ch
            Case GlobalVars.FamilyEnum.TC, GlobalVars.FamilyEnum.RTD
                If GlobalVars.TemperatureScale = GlobalVars.TemperatureEnum.Celsius Then
                    _HighHyst = TXT_HighHysteresis.Text.Trim
                ElseIf GlobalVars.TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit And CommonDll.General.ChangeTemperatureScale = True Then
                    tString = GlobalVars.CelsiusToFahrenheit(Convert.ToDouble(FromStringFormat(TXT_HighHysteresis.Text.Trim)))
                    _HighHyst = ToStringFormat(GlobalVars.FahrenheitToCelsius(Convert.ToDouble(tString)))
                ElseIf GlobalVars.TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit And General.ChangeTemperatureScale = False Then
                    _HighHyst = ToStringFormat(GlobalVars.FahrenheitToCelsius(Convert.ToDouble(FromStringFormat(TXT_HighHysteresis.Text.Trim))))
                End If
            Case Else
                _HighHyst = TXT_HighHysteresis.Text.Trim
        End Select

    End Sub
#End Region
#Region "Delay"

    Private Sub TXT_DelayON_TextChanged(sender As Object, e As EventArgs) Handles TXT_DelayON.LostFocus
        ' Only a numeric entry is stored; non-numeric input leaves the box at "0" and _DelayOn
        ' unchanged.
        If Txt_Box_Parser(TXT_DelayON, True) = True Then
            _DelayOn = TXT_DelayON.Text
        End If
    End Sub
    Private Sub TXT_DelayOFF_TextChanged(sender As Object, e As EventArgs) Handles TXT_DelayOFF.LostFocus
        If Txt_Box_Parser(TXT_DelayOFF, True) = True Then
            _DelayOff = TXT_DelayOFF.Text
        End If
    End Sub
#End Region


#Region "Combobox check and modify"
    Private Sub CB_Type_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CB_Type.SelectionChangeCommitted
        ' The index is converted to AlarmType by value, so the CB_Type item order must follow the
        ' enum.
        _AlarmType = (CB_Type.SelectedIndex)
    End Sub

    Private Sub CB_Condition_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CB_Condition.SelectionChangeCommitted
        _AlarmContactPosition = CB_Condition.SelectedIndex
    End Sub

    Private Sub CB_InCaseOfFault_SelectionChangeCommittedd(sender As Object, e As EventArgs) Handles CB_InCaseOfFault.SelectionChangeCommitted
        _AlarmFault = CB_InCaseOfFault.SelectedIndex
    End Sub
#End Region

    ''' <summary>
    ''' Enables the inputs that each alarm type uses and resets related state. Pnl_Faults starts
    ''' disabled and is re-enabled only when a fault action other than Ignore (index 0) is selected.
    ''' Every type clears the fault mask; None also forces Ignore, and None, Window and
    ''' FaultRepeater force the lock off.
    ''' </summary>
    Sub Alr_Configuration()

        Me.Pnl_Faults.Enabled = False

        Select Case _AlarmType
            Case AlarmType.None
                ' Argument order: low threshold, low hysteresis, high threshold, high hysteresis,
                ' delay on, delay off, lock, combo boxes, Output2.
                Objects_enabled(False, False, False, False, False, False, False, False, False)
                _AlarmLock = AlarmLock.Inactive

                Me.Pnl_Faults._FaultMask = 0
                Me.Pnl_Faults.ObjEvents()
                _AlarmFault = AlarmFault.Ignore


            Case AlarmType.Low
                Objects_enabled(True, True, False, False, True, True, True, True, True)

                If (Me.CB_InCaseOfFault.SelectedIndex <> 0) Then
                    Me.Pnl_Faults.Enabled = True
                End If

                Me.Pnl_Faults._FaultMask = 0
                Me.Pnl_Faults.ObjEvents()

            Case AlarmType.High
                Objects_enabled(False, False, True, True, True, True, True, True, True)

                If (Me.CB_InCaseOfFault.SelectedIndex <> 0) Then
                    Me.Pnl_Faults.Enabled = True
                End If

                Me.Pnl_Faults._FaultMask = 0
                Me.Pnl_Faults.ObjEvents()
            Case AlarmType.Window
                Objects_enabled(True, True, True, True, True, True, True, True, True)
                _AlarmLock = AlarmLock.Inactive

                If CB_InCaseOfFault.SelectedIndex <> 0 Then
                    Me.Pnl_Faults.Enabled = True
                End If

                Me.Pnl_Faults._FaultMask = 0
                Me.Pnl_Faults.ObjEvents()

            Case AlarmType.FaultRepeater
                ' A fault repeater uses no thresholds and no lock, only the delays and the combo
                ' boxes.
                Objects_enabled(False, False, False, False, True, True, False, True, True)
                _AlarmLock = AlarmLock.Inactive
                If (CB_InCaseOfFault.SelectedIndex <> 0) Then
                    Me.Pnl_Faults.Enabled = True
                End If

                Me.Pnl_Faults._FaultMask = 0
                Me.Pnl_Faults.ObjEvents()
        End Select
    End Sub

    ''' <summary>
    ''' Besides the panel's own controls, on model index 4 the Output2 flag shows the parent's
    ''' output message and note and disables its Pnl_Output2; on index 3 the message is always
    ''' hidden. Output2 is False only for AlarmType.None.
    ''' </summary>
    Private Sub Objects_enabled(ByVal LowThr As Boolean, ByVal LowHyst As Boolean, _
                               ByVal HighThr As Boolean, ByVal HighHyst As Boolean, _
                               ByVal DelayOn As Boolean, ByVal DelayOff As Boolean, _
                               ByVal Lock As Boolean, ByVal CB_Enabled As Boolean, ByVal Output2 As Boolean)

        Me.TXT_LowThreshold.Enabled = LowThr
        Me.LB_LowThreshold.Enabled = LowThr
        Me.TXT_LowHysteresis.Enabled = LowHyst
        Me.LB_LowHysteresis.Enabled = LowHyst
        Me.TXT_HighThreshold.Enabled = HighThr
        Me.LB_HighThreshold.Enabled = HighThr
        Me.TXT_HighHysteresis.Enabled = HighHyst
        Me.LB_HighHysteresis.Enabled = HighHyst
        Me.TXT_DelayON.Enabled = DelayOn
        Me.LB_DelayON.Enabled = DelayOn
        Me.TXT_DelayOFF.Enabled = DelayOff
        Me.LB_DelayOFF.Enabled = DelayOff
        Me.LB_AlrLock.Enabled = Lock
        Me.CBox_AlrLock.Enabled = Lock
        Me.CB_Condition.Enabled = CB_Enabled
        Me.LB_Condition.Enabled = CB_Enabled
        Me.LBL_InCaseOfFault.Enabled = CB_Enabled
        Me.CB_InCaseOfFault.Enabled = CB_Enabled
        Me.LB_Function.Enabled = CB_Enabled
        Me.CB_Function.Enabled = CB_Enabled

        If IsNothing(Parent_pnl) Then Exit Sub

        Select Case CommonDll.General.D5000ModelIndex
            Case 3
                Parent_pnl.LBL_Output_message.Visible = False
            Case 4
                Parent_pnl.LBL_Output_message.Visible = Output2

                Parent_pnl.Pnl_Output2.Enabled = Not Output2
                Parent_pnl.LBL_Note.Visible = Output2
            Case Else

        End Select

    End Sub

#Region "ToolTip Visibility"
    ''' <summary>
    ''' The tooltip text is built on each hover by ToolTipCfg, because the range depends on the
    ''' current channel and function.
    ''' </summary>
    Private Sub TXT_LowThreshold_MouseEnter(sender As Object, e As EventArgs) Handles TXT_LowThreshold.MouseEnter
        Alr_ToolTip.ToolTipTitle = "Allowed Values"
        ToolTipCfg(TXT_LowThreshold)
    End Sub

    Private Sub TXT_LowHysteresis_MouseEnter(sender As Object, e As EventArgs) Handles TXT_LowHysteresis.MouseEnter
        Alr_ToolTip.ToolTipTitle = "Allowed Values"
        ToolTipCfg(TXT_LowHysteresis)
    End Sub

    Private Sub TXT_HighThreshold_MouseEnter(sender As Object, e As EventArgs) Handles TXT_HighThreshold.MouseEnter
        Alr_ToolTip.ToolTipTitle = "Allowed Values"
        ToolTipCfg(TXT_HighThreshold)
    End Sub

    Private Sub TXT_HighHysteresis_MouseEnter(sender As Object, e As EventArgs) Handles TXT_HighHysteresis.MouseEnter
        Alr_ToolTip.ToolTipTitle = "Allowed Values"
        ToolTipCfg(TXT_HighHysteresis)
    End Sub

    Private Sub TXT_DelayON_MouseEnter(sender As Object, e As EventArgs) Handles TXT_DelayON.MouseEnter
        Alr_ToolTip.SetToolTip(TXT_DelayON, "0 ÷ 1000 [s]")
    End Sub
    Private Sub TXT_DelayOFF_MouseEnter(sender As Object, e As EventArgs) Handles TXT_DelayOFF.MouseEnter
        Alr_ToolTip.SetToolTip(TXT_DelayOFF, "0 ÷ 1000 [s]")
    End Sub
#End Region

#Region "Check"
    ''' <summary>
    ''' Public entry for validation before saving; it runs the same low/high check as the threshold
    ''' LostFocus handlers.
    ''' </summary>
    Function Check() As Boolean

        Check = LowHigh_set_check()

    End Function

#Region "High Low Check"

    ''' <summary>
    ''' Compares the stored internal integers, so it does not depend on the display scale. Only the
    ''' Window type is checked, and equal values pass. Example: low "300" with high "250" shows the
    ''' message and returns False.
    ''' </summary>
    Private Function LowHigh_set_check() As Boolean

        Dim CthreshL As Double
        Dim CthreshH As Double

        CthreshL = Double.Parse(Me._LowThr, New CultureInfo("en-US"))
        CthreshH = Double.Parse(Me._HighThr, New CultureInfo("en-US"))

        Select Case _AlarmType

            Case AlarmType.Window

                If (CthreshL > CthreshH) Then
                    MsgBox("High set must be greater than low set" & vbCrLf & "Please verify inserted values on alarm configuration tab and retry.", MsgBoxStyle.Critical, "Low and high set values")
                    Return False
                End If

        End Select

        Return True

    End Function

    ''' <summary>
    ''' With a two-channel function the combined range is shown. Otherwise the sensor named for the
    ''' channel is looked up in GlobalVars.Sensors; TC and RTD use Tmin/Tmax and other families use
    ''' tMinC/tMaxC. If no name matches, the tooltip is left unchanged.
    ''' </summary>
    Private Sub ToolTipCfg(TXT As TextBox)
        Dim ChSensorType As String = ""

        If HeadId = 1 Then ChSensorType = GlobalVars.Ch1Sens
        If HeadId = 2 Then ChSensorType = GlobalVars.Ch2Sens

        If ExtraSensRng = True Then
            Alr_ToolTip.SetToolTip(TXT, GlobalVars.ExtraSens.tMinC & " to " & GlobalVars.ExtraSens.tMaxC)
        Else
            'Per tooltip stampo le unità di misura corrette
            Dim req_str As GlobalVars.SensorStruct

            For Each req_str In GlobalVars.Sensors
                If req_str.name = ChSensorType.Trim Then
                    Select Case ChSensorFamily
                        Case GlobalVars.FamilyEnum.TC, GlobalVars.FamilyEnum.RTD
                            Alr_ToolTip.SetToolTip(TXT, req_str.Tmin & " to " & req_str.Tmax)
                        Case Else
                            Alr_ToolTip.SetToolTip(TXT, req_str.tMinC & " to " & req_str.tMaxC)
                    End Select

                End If
            Next
        End If
    End Sub

    Private Sub CB_Type_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_Type.SelectedIndexChanged
        Alr_Configuration()
    End Sub
#End Region

#Region "Function ComboBox"
    ''' <summary>
    ''' Rebuilds the function list for the model index (3, 4 or 5; any other leaves it empty).
    ''' Because _Old_Out_funct starts as "Old" and is reassigned from the selection, it is normally
    ''' not Nothing, so HeadSensorChanged picks the selection.
    ''' </summary>
    Public Sub CB_Function_Initialization()

        Me.CB_Function.Items.Clear()
        Select Case CommonDll.General.D5000ModelIndex
            Case 3
                D5072S()
            Case 4
                D5072D()
            Case 5
                D5273S()
        End Select

        If Not IsNothing(_Old_Out_funct) Then
            HeadSensorChanged()
        Else
            If Me.CB_Function.Items.Count <> 0 Then
                Me.CB_Function.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the list for channel 1's family, then drops every entry that needs a second channel,
    ''' leaving single-channel functions only.
    ''' </summary>
    Private Sub D5072S()
        Select Case GlobalVars.Ch1SensFamiliy
            Case GlobalVars.FamilyEnum.TC, GlobalVars.FamilyEnum.RTD
                For Each v As String In GlobalVars.TC_RTD_Funct
                    Me.CB_Function.Items.Add(v)
                Next
            Case Else
                For Each v As String In GlobalVars.VLT_RES_POT_Funct
                    Me.CB_Function.Items.Add(v)
                Next


        End Select


        ' Alarm functions not compatible with D5072S
        If CB_Function.Items.Contains("Value2") Then
            CB_Function.Items.Remove("Value2")
        End If

        If CB_Function.Items.Contains("Temp2") Then
            CB_Function.Items.Remove("Temp2")
        End If

        If CB_Function.Items.Contains("TempMean") Then
            CB_Function.Items.Remove("TempMean")
        End If

        If CB_Function.Items.Contains("Temp1-Temp2") Then
            CB_Function.Items.Remove("Temp1-Temp2")
        End If

        If CB_Function.Items.Contains("Temp2-Temp1") Then
            CB_Function.Items.Remove("Temp2-Temp1")
        End If

        If CB_Function.Items.Contains("Maximum") Then
            CB_Function.Items.Remove("Maximum")
        End If

        If CB_Function.Items.Contains("Minimum") Then
            CB_Function.Items.Remove("Minimum")
        End If

        If CB_Function.Items.Contains("Redundancy") Then
            CB_Function.Items.Remove("Redundancy")
        End If
    End Sub

    Private Sub D5072D()

        ' And binds tighter than Or, so this reads as (TC and RTD) or (RTD and TC): a thermocouple
        ' and an RTD on the two channels share the temperature function list.
        If (GlobalVars.Ch1SensFamiliy = GlobalVars.FamilyEnum.TC And GlobalVars.Ch2SensFamiliy = GlobalVars.FamilyEnum.RTD Or _
           GlobalVars.Ch1SensFamiliy = GlobalVars.FamilyEnum.RTD And GlobalVars.Ch2SensFamiliy = GlobalVars.FamilyEnum.TC) Then
            For Each v As String In GlobalVars.TC_RTD_Funct
                Me.CB_Function.Items.Add(v)
            Next
        ElseIf (Not GlobalVars.Ch1SensFamiliy = GlobalVars.Ch2SensFamiliy) Then
            For Each v As String In GlobalVars.MixedSensor
                Me.CB_Function.Items.Add(v)
            Next
            ' For mixed families the code treats family values below 2 as temperature: such a
            ' channel keeps TempN and loses ValueN, and values of 2 and above do the reverse.
            If (GlobalVars.Ch1SensFamiliy > 1) Then
                Me.CB_Function.Items.Remove("Temp1")
            End If

            If (GlobalVars.Ch2SensFamiliy > 1) Then
                Me.CB_Function.Items.Remove("Temp2")
            End If

            If (GlobalVars.Ch1SensFamiliy < 2) Then
                Me.CB_Function.Items.Remove("Value1")
            End If

            If (GlobalVars.Ch2SensFamiliy < 2) Then
                Me.CB_Function.Items.Remove("Value2")
            End If


        ElseIf (GlobalVars.Ch1SensFamiliy = GlobalVars.Ch2SensFamiliy) Then
            Select Case GlobalVars.Ch1SensFamiliy
                Case GlobalVars.FamilyEnum.TC, GlobalVars.FamilyEnum.RTD
                    For Each v As String In GlobalVars.TC_RTD_Funct
                        Me.CB_Function.Items.Add(v)
                    Next
                Case Else
                    For Each v As String In GlobalVars.VLT_RES_POT_Funct
                        Me.CB_Function.Items.Add(v)
                    Next
            End Select

        End If
    End Sub
    Private Sub D5273S()
        Me.CB_Function.Items.Add("Temp1")
        Me.CB_Function.Items.Add("Value1")
    End Sub

    ''' <summary>
    ''' Maps the selected function to a channel. Single-channel names set HeadId directly. Combined
    ''' names take HeadId from the last character of the alarm id, for example "Alarm2" gives "2".
    ''' Maximum, Minimum and Redundancy then use HeadId minus 1 as the Pnl_Faults channel, so "2"
    ''' gives value 1. An unmatched or empty selection leaves HeadId as it was.
    ''' </summary>
    Private Sub Alarm_Functions()

        If (Me.CB_Function.SelectedItem = "Temp1") Then

            HeadId = 1
            Me.Pnl_Faults._OutputFunction = Pnl_Faults.ChannelEnum.Ch1

        ElseIf (Me.CB_Function.SelectedItem = "Temp2") Then

            Me.Pnl_Faults._OutputFunction = Pnl_Faults.ChannelEnum.Ch2
            HeadId = 2

        ElseIf (Me.CB_Function.SelectedItem = "TempMean") Then

            HeadId = _AlarmId.Remove(0, _AlarmId.Length - 1)
            Me.Pnl_Faults._OutputFunction = Pnl_Faults.ChannelEnum.Both

        ElseIf (Me.CB_Function.SelectedItem = "Temp1-Temp2") Then

            HeadId = _AlarmId.Remove(0, _AlarmId.Length - 1)
            Me.Pnl_Faults._OutputFunction = Pnl_Faults.ChannelEnum.Both

        ElseIf (Me.CB_Function.SelectedItem = "Temp2-Temp1") Then

            HeadId = _AlarmId.Remove(0, _AlarmId.Length - 1)
            Me.Pnl_Faults._OutputFunction = Pnl_Faults.ChannelEnum.Both

        ElseIf (Me.CB_Function.SelectedItem = "Maximum") Then

            HeadId = _AlarmId.Remove(0, _AlarmId.Length - 1)
            Me.Pnl_Faults._OutputFunction = CType(System.Convert.ToUInt16(HeadId) - 1, Pnl_Faults.ChannelEnum)

        ElseIf (Me.CB_Function.SelectedItem = "Minimum") Then

            HeadId = _AlarmId.Remove(0, _AlarmId.Length - 1)
            Me.Pnl_Faults._OutputFunction = CType(System.Convert.ToUInt16(HeadId) - 1, Pnl_Faults.ChannelEnum)

        ElseIf (Me.CB_Function.SelectedItem = "Redundancy") Then

            HeadId = _AlarmId.Remove(0, _AlarmId.Length - 1)
            Me.Pnl_Faults._OutputFunction = CType(System.Convert.ToUInt16(HeadId) - 1, Pnl_Faults.ChannelEnum)

        ElseIf (Me.CB_Function.SelectedItem = "Value1") Then

            HeadId = 1
            Me.Pnl_Faults._OutputFunction = Pnl_Faults.ChannelEnum.Ch1

        ElseIf (Me.CB_Function.SelectedItem = "Value2") Then

            HeadId = 2
            Me.Pnl_Faults._OutputFunction = Pnl_Faults.ChannelEnum.Ch2

        End If


        ' LB_Update runs before ChSensorFamily is updated below, so its formatting uses the family
        ' set on the previous pass.
        Call LB_Update()

        If HeadId = 1 Then ChSensorFamily = GlobalVars.Ch1SensFamiliy
        If HeadId = 2 Then ChSensorFamily = GlobalVars.Ch2SensFamiliy

        ' Pnl_Faults receives the channel id and rebuilds its check boxes for the new output
        ' function.
        Me.Pnl_Faults._OutputId = HeadId
        Me.Pnl_Faults.CheckBoxes_settings()

        ' A function on both channels loads the combined sensor range into GlobalVars.ExtraSens
        ' for ToolTipCfg.
        If (Me.Pnl_Faults._OutputFunction = Pnl_Faults.ChannelEnum.Both) Then
            GlobalVars.SetExtraSens()
            ExtraSensRng = True
        Else
            ExtraSensRng = False
        End If

    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only for user choices; SkipAllEvents lets programmatic
    ''' updates pass without clearing faults or reformatting.
    ''' </summary>
    Private Sub CB_Function_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_Function.SelectionChangeCommitted

        ' Function changed internally (initialization)
        If (GlobalVars.SkipAllEvents = True) Then
            Exit Sub
        End If

        ' This must run before _Alr_funct below, because that setter overwrites _Old_Out_funct
        ' with the new selection, which OutputFunctionChanged compares against.
        Call OutputFunctionChanged()

        _Alr_funct = CB_Function.SelectedItem

        Dim txtbox As System.Windows.Forms.TextBox

        ' After the channel may have changed, each box is re-checked against the new channel's
        ' limits and restored into internal units.
        txtbox = TXT_LowThreshold
        Call TXT_Limits(txtbox, False)
        TXT_LowThreshold = txtbox

        txtbox = TXT_HighThreshold
        Call TXT_Limits(txtbox, False)
        TXT_HighThreshold = txtbox

        txtbox = TXT_LowHysteresis
        Call TXT_Limits(txtbox, False)
        TXT_LowHysteresis = txtbox

        txtbox = TXT_HighHysteresis
        Call TXT_Limits(txtbox, False)
        TXT_HighHysteresis = txtbox

        Low_Thr()
        Low_Hyst()

        High_Thr()
        High_hyst()

        Alarm_Functions()

    End Sub
#End Region

    ''' <summary>
    ''' Delegates the check to the parent's first or second input panel according to HeadId; with no
    ''' parent, or HeadId other than 1 or 2, the box is left as it is.
    ''' </summary>
    Private Sub TXT_Limits(ByRef txt As TextBox, Msg As Boolean)

        If IsNothing(Parent_pnl) Then Exit Sub

        Select Case HeadId

            Case 1
                Parent_pnl.Pnl_Input1.Txt_Box_Parser(txt, Msg)

            Case 2
                Parent_pnl.Pnl_Input2.Txt_Box_Parser(txt, Msg)
        End Select

    End Sub
#End Region
#End Region

#Region "Value formatting"

    ''' <summary>
    ''' Turns an internal integer into display text using the family's scale. TC/RTD: no division,
    ''' one decimal, so 253 gives "25.3" and -5 gives "-0.5". POT: divide by 1000 and round, one
    ''' decimal, so 12345 gives 12 and "1.2". VLT/RES: divide by 10, two decimals. Strings or
    ''' doubles passed in are converted to Long on entry. An unlisted family gives no scaling and no
    ''' decimal point.
    ''' </summary>
    Function ToStringFormat(ByVal value As Long) As String
        Dim convFactor As UInt16
        Dim DecimalDigits As UInt16
        Select Case ChSensorFamily
            Case GlobalVars.FamilyEnum.TC
                convFactor = 0
                DecimalDigits = 1
            Case GlobalVars.FamilyEnum.RTD
                convFactor = 0
                DecimalDigits = 1
            Case GlobalVars.FamilyEnum.POT
                convFactor = 3
                DecimalDigits = 1
            Case GlobalVars.FamilyEnum.VLT
                convFactor = 1
                DecimalDigits = 2
            Case GlobalVars.FamilyEnum.RES
                convFactor = 1
                DecimalDigits = 2
        End Select

        Dim mysign As Long
        Dim absVal As Long
        Dim myString As String
        value = Math.Round(value / (10 ^ convFactor))
        mysign = Math.Sign(value)
        absVal = Math.Abs(value)
        myString = Convert.ToString(absVal)
        If DecimalDigits > 0 Then
            ' Left-pads with zeros so there is at least one digit before the point, for example
            ' "5" becomes "05" and then "0.5".
            Do While myString.Length < (DecimalDigits + 1)
                myString = "0" & myString
            Loop
            myString = Microsoft.VisualBasic.Left$(myString, myString.Length - DecimalDigits) & "." & Mid$(myString, myString.Length - DecimalDigits + 1, DecimalDigits)
        End If
        If mysign < 0 Then
            myString = "-" & myString
        End If

        Return myString

    End Function

    ''' <summary>
    ''' Parses display text into an internal integer, the inverse of ToStringFormat. The fraction is
    ''' padded or cut to the family's decimal places and joined to the integer part, then multiplied
    ''' by 10 to the convFactor. Examples: RTD "25.3" gives 253; POT "12.5" gives 125 times 1000,
    ''' 125000; "-0.5" gives "-05", -5. Unparseable text gives 0, and the result is clamped to the
    ''' Int32 range.
    ''' </summary>
    Function FromStringFormat(ByVal s As String) As Object
        Dim convFactor As UInt16
        Dim DecimalDigits As UInt16
        Select Case ChSensorFamily
            Case GlobalVars.FamilyEnum.TC
                convFactor = 0
                DecimalDigits = 1
            Case GlobalVars.FamilyEnum.RTD
                convFactor = 0
                DecimalDigits = 1
            Case GlobalVars.FamilyEnum.POT
                convFactor = 3
                DecimalDigits = 1
            Case GlobalVars.FamilyEnum.VLT
                convFactor = 1
                DecimalDigits = 2
            Case GlobalVars.FamilyEnum.RES
                convFactor = 1
                DecimalDigits = 2
        End Select

        Dim tmp As Long
        Dim sParts() As String

        Try
            s = s.Replace(",", ".")
            sParts = s.Split(".")
            ' An empty integer part, as in ".5", is treated as "0"; any parts after a second dot
            ' are ignored.
            If sParts(0) = "" Then sParts(0) = "0"
            If sParts.Length > 1 Then
                sParts(1) = sParts(1) & "000000000000"
                sParts(1) = Mid$(sParts(1), 1, DecimalDigits)
                s = sParts(0) & sParts(1)
            Else
                s = sParts(0)
                ' With no fraction, zeros are appended for each decimal place, so "25" becomes
                ' "250" on a one-decimal family.
                For i As Integer = 0 To DecimalDigits - 1
                    s = s & "0"
                Next
            End If
            tmp = Convert.ToInt64(s)
            tmp = tmp * (10 ^ convFactor)
        Catch ex As Exception
            tmp = 0
        End Try

        If (tmp > Int32.MaxValue) Then
            tmp = Int32.MaxValue
        End If
        If (tmp < Int32.MinValue) Then
            tmp = Int32.MinValue
        End If
        Return tmp
    End Function
#End Region

End Class
