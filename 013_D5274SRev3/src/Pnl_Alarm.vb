' Implements a user control for editing one alarm's settings: type, contact position, sensor-fault
' behaviour, lock, low and high thresholds with hysteresis, and on and off delays. Thresholds and
' hysteresis are kept in private string fields as scaled integers produced by FromStringFormat,
' while the text boxes show decimal text built by ToStringFormat, and both scalings depend on the
' shared SensFamily. When focus leaves a value box, the box is range-checked (through the parent
' panel, if one is set). Low_Thr, High_Thr and their hysteresis twins then move the text into the
' stored fields, and OnAnyChange is raised. Choosing an alarm type runs Alr_Configuration, which
' enables only the fields that type uses. For TC and RTD families the fields hold Celsius, and the
' boxes follow the shared TemperatureScale.
Imports System.Globalization

Public Class Pnl_Alarm
    'Alarm parameters
    Enum AlarmType
        None = 0
        Low = 1
        High = 2
        Window = 3
        BuronutRepeater = 4
    End Enum

    ''' <summary>
    ''' Values line up by position with the items of CB_Condition, in both directions.
    ''' </summary>
    Enum AlarmContact
        Open = 0
        Closed = 1
    End Enum
    ''' <summary>
    ''' Values line up by position with the items of CB_InCaseOfFault. Alr_Configuration forces
    ''' Ignore for the None and BuronutRepeater types.
    ''' </summary>
    Enum AlarmFault
        Ignore = 0
        LockStatus = 1
        GoOn = 2
        GoOff = 3
    End Enum
    Enum AlarmAck
        Ignore = 0
        GoOn = 1
        GoOff = 2
    End Enum
    ''' <summary>
    ''' Values 0 and 1 match CheckState Unchecked and Checked, which lets _AlarmLock and
    ''' CBox_AlrLock assign to each other without conversion.
    ''' </summary>
    Enum AlarmLock
        Inactive = 0
        Active = 1
    End Enum
    Enum AlarmMask
        Inactive = 0
        Active = 1
    End Enum

    ''' <summary>
    ''' Placeholder texts. AlarmId becomes the group box caption through the _AlarmId setter.
    ''' </summary>
    Private AlarmId As String = "AlarmId"
    Private UnitOfMeasure As String = "Unit"
    Private LowThreshold As String = "Low Set"
    Private LowHysteresis As String = "Low Hysteresis"
    Private HighThreshold As String = "High Set"
    Private HighHysteresis As String = "High Hysteresis"

    ''' <summary>
    ''' The four threshold and hysteresis fields hold the scaled integer text from FromStringFormat,
    ''' not the decimal shown on screen (for example 2550 for 25.50 on a thermocouple). The start
    ''' value 0.0 still parses in LowHigh_set_check.
    ''' </summary>
    Private DelayOn As String = "0.0"
    Private DelayOff As String = "0.0"
    Private LowThr As String = "0.0"
    Private HighThr As String = "0.0"
    Private LowHyst As String = "0.0"
    Private HighHyst As String = "0.0"
    Private SensType As String = "sensType"
    Private Old_Out_funct As String = "Old"


    ''' <summary>
    ''' Enum backing fields. Each matching property setter also pushes the value into its control.
    ''' </summary>
    Private Alr_Type As AlarmType
    Private Alr_Contact As AlarmContact
    Private Alr_Fault As AlarmFault
    Private Alr_Ack As AlarmAck
    Private Alr_lock As AlarmLock
    Private Alr_funct As String

    ''' <summary>
    ''' Untyped, so calls on it are late bound. When set, it must expose Pnl_Input1 with a
    ''' Txt_Box_Parser method. While it is Nothing, TXT_Limits does no range check and the Low_Thr
    ''' family leaves the typed text unformatted.
    ''' </summary>
    Private Parent_pnl = Nothing
    ''' <summary>
    ''' Lets a host react to edits. It is raised by Pnl_OnAnyChange after focus leaves any value box
    ''' or after a type or fault selection is committed.
    ''' </summary>
    Public Event OnAnyChange(ByVal sender As Object, ByVal e As EventArgs)
    Private ExtraSensRng As Boolean = False
    ''' <summary>
    ''' Text snapshot of the alarm, filled by AlamrConfiguration from the controls rather than from
    ''' the backing fields. Values therefore appear exactly as displayed, in the display temperature
    ''' scale.
    ''' </summary>
    Structure Alarm_config_Stru
        ''' <summary>
        ''' Type of allarm
        ''' </summary>
        Dim Type As String
        ''' <summary>
        ''' alarm lock latched
        ''' </summary>
        Dim Lock As AlarmLock
        ''' <summary>
        ''' Open or Closed
        ''' </summary>
        Dim ContactPosition As String
        Dim LowSet As String
        Dim HighSet As String
        Dim LowHyst As String
        Dim HighHyst As String
        Dim OnDelaly As String
        Dim OffDelay As String
        Dim AlrmFlt As String
    End Structure

    Enum TemperatureEnum
        Celsius = 0
        Fahrenheit = 1
    End Enum
    Enum Structures
        InputRanges = 0
        HystRanges = 1
        Delay = 2
    End Enum
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    Private Sub Pnl_Alarm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
    ''' <summary>
    ''' Resets id, contact, type and delays through the setters, so the controls follow. Setting
    ''' _AlarmType to None also runs Alr_Configuration, which disables every field and zeroes
    ''' thresholds and hysteresis. The unit set here is replaced by GetSensorUnit the next time
    ''' LB_Update runs.
    ''' </summary>
    Public Sub Initialization()
        _AlarmContactPosition = AlarmContact.Open
        _AlarmId = "Alarm"
        _AlarmType = AlarmType.None
        _DelayOff = 0
        _DelayOn = 0
        _HighHyst = 0
        _LowHyst = 0
        _UnitOfMeasure = "[µA]"
    End Sub
    ''' <summary>
    ''' Relaised ddue to focus chek on textbox
    ''' </summary>
    Public Sub Pnl_OnAnyChange(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_DelayON.LostFocus, TXT_DelayOFF.LostFocus, TXT_HighHysteresis.LostFocus, TXT_HighThreshold.LostFocus, TXT_LowHysteresis.LostFocus, TXT_LowThreshold.LostFocus, CB_Type.SelectionChangeCommitted, CB_InCaseOfFault.SelectionChangeCommitted
        ' Bound to the same LostFocus events as the per-box handlers, so listeners hear about
        ' every value edit. CB_Condition is not in the list, so changing the contact position
        ' raises no event.
        RaiseEvent OnAnyChange(sender, e)
    End Sub

#Region "Properties"
    ''' <summary>
    ''' Setting a parent switches on range checking in TXT_Limits and the decimal reformatting at
    ''' the top of Low_Thr, Low_Hyst, High_Thr and High_hyst.
    ''' </summary>
    Public Property _Parent() As Object
        Get
            Return Parent_pnl
        End Get
        Set(value As Object)
            Parent_pnl = value
            Me.Refresh()
        End Set
    End Property
    Public Property _AlarmId() As String
        Get
            Return AlarmId

        End Get
        Set(ByVal value As String)
            AlarmId = value
            GB_Alarm.Text = AlarmId
            Me.Refresh()
        End Set

    End Property
    ''' <summary>
    ''' Stored without brackets. LB_Update adds them when it writes the four unit labels.
    ''' </summary>
    Public Property _UnitOfMeasure() As String
        Get
            Return UnitOfMeasure
        End Get
        Set(ByVal value As String)
            UnitOfMeasure = value

            Me.Refresh()
        End Set
    End Property
    Public Property _AlarmType() As AlarmType
        Get
            Return Alr_Type
        End Get
        Set(ByVal value As AlarmType)
            Alr_Type = value
            ' Assigning the index fires CB_Type.SelectedIndexChanged only when the index actually
            ' changes, and that handler also runs Alr_Configuration. The explicit call below
            ' covers the unchanged case, so configuration can run twice; it reads the already
            ' updated Alr_Type both times.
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
            ' Changing CheckState raises CheckedChanged, which writes the same value back through
            ' this setter. On that second pass CheckState is already equal, so no further event
            ' fires and there is no loop.
            CBox_AlrLock.CheckState = value
        End Set
    End Property
    Public Property _AlarmContactPosition() As AlarmContact
        Get
            Return Alr_Contact
        End Get
        Set(ByVal value As AlarmContact)
            Alr_Contact = value
            CB_Condition.SelectedIndex = Alr_Contact
            Me.Refresh()
        End Set
    End Property

    Public Property _InBurnout() As AlarmFault
        Get
            Return Alr_Fault
        End Get
        Set(ByVal value As AlarmFault)
            Alr_Fault = value
            CB_InCaseOfFault.SelectedIndex = Alr_Fault
            Me.Refresh()
            
        End Set
    End Property
#Region "String props"
    Public Property _DelayOn() As String
        Get
            Return DelayOn
        End Get
        Set(ByVal value As String)
            DelayOn = value
            ' The raw value is stored, and the box shows it formatted by ToStringFormatNoSens with
            ' arguments 1 and 0. Those are the same arguments Txt_Box_Parser uses when it parses
            ' delay text.
            TXT_DelayON.Text = ToStringFormatNoSens(value, 1, 0)
            Me.Refresh()
        End Set
    End Property
    Public Property _DelayOff() As String
        Get
            Return DelayOff
        End Get
        Set(ByVal value As String)
            DelayOff = value
            TXT_DelayOFF.Text = ToStringFormatNoSens(value, 1, 0)
            Me.Refresh()
        End Set
    End Property
    ''' <summary>
    ''' °C scale temperature
    ''' </summary>
    Public Property _LowThr() As String
        Get
            Return LowThr
        End Get
        Set(ByVal value As String)
            ' Shown at once, then overwritten below by the formatted form. If the scale matches
            ' neither branch, the raw text stays in the box.
            TXT_LowThreshold.Text = value

            ' Example: with SensFamily TC, 25.5 becomes 2550; with POT, 1.2 becomes 12000.
            LowThr = FromStringFormat(value)
            Select Case SensFamily
                Case GlobalVars.FamilyEnum.TC, FamilyEnum.RTD
                    If (TemperatureScale = GlobalVars.TemperatureEnum.Celsius) Then
                        TXT_LowThreshold.Text = ToStringFormat(CDbl(LowThr))
                    ElseIf (TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit) Then
                        TXT_LowThreshold.Text = ToStringFormat(CelsiusToFahrenheit(CDbl(LowThr)))
                    End If
                Case Else
                    TXT_LowThreshold.Text = ToStringFormat(CDbl(LowThr))
            End Select
        End Set
    End Property
    ''' <summary>
    ''' °C scale temperature
    ''' </summary>
    Public Property _HighThr() As String
        Get
            Return HighThr
        End Get
        Set(ByVal value As String)
            TXT_HighThreshold.Text = value
            HighThr = FromStringFormat(value)
            Select Case SensFamily
                Case GlobalVars.FamilyEnum.TC, FamilyEnum.RTD
                    If (TemperatureScale = GlobalVars.TemperatureEnum.Celsius) Then
                        TXT_HighThreshold.Text = ToStringFormat(CDbl(HighThr))
                    ElseIf (TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit) Then
                        TXT_HighThreshold.Text = ToStringFormat(CelsiusToFahrenheit(CDbl(HighThr)))
                    End If
                Case Else
                    TXT_HighThreshold.Text = ToStringFormat(CDbl(HighThr))
            End Select
        End Set
    End Property
    ''' <summary>
    ''' °C scale temperature
    ''' </summary>
    Public Property _HighHyst() As String
        Get
            Return HighHyst
        End Get
        Set(ByVal value As String)
            TXT_HighHysteresis.Text = value
            HighHyst = FromStringFormat(value)
            Select Case SensFamily
                Case GlobalVars.FamilyEnum.TC, FamilyEnum.RTD
                    If (TemperatureScale = GlobalVars.TemperatureEnum.Celsius) Then
                        TXT_HighHysteresis.Text = ToStringFormat(CDbl(HighHyst))
                    ElseIf (TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit) Then
                        TXT_HighHysteresis.Text = ToStringFormat(CelsiusToFahrenheit(CDbl(HighHyst)))
                    End If
                Case Else
                    TXT_HighHysteresis.Text = ToStringFormat(CDbl(HighHyst))
            End Select
        End Set
    End Property
    ''' <summary>
    ''' °C scale temperature
    ''' </summary>
    Public Property _LowHyst() As String
        Get
            Return LowHyst
        End Get
        Set(ByVal value As String)
            TXT_LowHysteresis.Text = value
            LowHyst = FromStringFormat(value)
            Select Case SensFamily
                Case GlobalVars.FamilyEnum.TC, FamilyEnum.RTD
                    If (TemperatureScale = GlobalVars.TemperatureEnum.Celsius) Then
                        TXT_LowHysteresis.Text = ToStringFormat(CDbl(LowHyst))
                    ElseIf (TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit) Then
                        TXT_LowHysteresis.Text = ToStringFormat(CelsiusToFahrenheit(CDbl(LowHyst)))
                    End If
                Case Else
                    TXT_LowHysteresis.Text = ToStringFormat(CDbl(LowHyst))
            End Select
        End Set
    End Property
    'per cambiare l'unità di misura della Temperatura (Celsius Fahrenheit)

    Public Property _TemperatureScale() As TemperatureEnum
        Get
            Return TemperatureScale
        End Get
        Set(ByVal value As TemperatureEnum)
            TemperatureScale = value
            CommonDll.General.ChangeTemperatureScale = True
            'funzione Format la temperatura
            LB_Update()
            CommonDll.General.ChangeTemperatureScale = False
        End Set
    End Property
#End Region '----------------------------------------
#End Region 'Properities

#Region "Functions"
    ''' <summary>
    ''' Full refresh for the current sensor. LB_Update rebuilds the labels and re-applies the stored
    ''' values. TXT_Limits then range-checks each box without messages. Finally Low_Thr, Low_Hyst,
    ''' High_Thr and High_hyst store the checked text. The checks must come before the stores, so
    ''' whatever the parent's parser writes into a box is what gets saved.
    ''' </summary>
    Public Sub InitializeValues()
        Dim sens As String = ""
        LB_Update()
        _UnitOfMeasure = GetSensorUnit()
        sens = Ch1Sens
        TXT_Limits(TXT_LowThreshold, False)
        TXT_Limits(TXT_HighThreshold, False)
        TXT_Limits(TXT_LowHysteresis, False)
        TXT_Limits(TXT_HighHysteresis, False)
        Low_Thr()
        Low_Hyst()
        High_Thr()
        High_hyst()
    End Sub
    ''' <summary>
    ''' Writes the unit into the four unit labels, then re-runs every threshold and hysteresis
    ''' setter so the boxes match the current family and scale.
    ''' </summary>
    Private Sub LB_Update()
        _UnitOfMeasure = GetSensorUnit()
        LB_Unit_1.Text = "[" + _UnitOfMeasure + "]"
        LB_Unit_2.Text = "[" + _UnitOfMeasure + "]"
        LB_Unit_3.Text = "[" + _UnitOfMeasure + "]"
        LB_Unit_4.Text = "[" + _UnitOfMeasure + "]"
        Select Case SensFamily
            Case GlobalVars.FamilyEnum.TC, FamilyEnum.RTD

                If (TemperatureScale = GlobalVars.TemperatureEnum.Celsius) Then
                    ' The stored integer is formatted to decimal and fed back through the setter,
                    ' which reparses it to the same integer and redraws the box. Example for TC:
                    ' 2550 becomes 25.50, then 2550 again.
                    _HighThr = ToStringFormat(HighThr)
                    _LowThr = ToStringFormat(LowThr)
                    _HighHyst = ToStringFormat(HighHyst)
                    _LowHyst = ToStringFormat(LowHyst)
                ElseIf (TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit And CommonDll.General.ChangeTemperatureScale = True) Then
                    Dim Fahv As Double
                    Fahv = CelsiusToFahrenheit(CDbl(FromStringFormat(TXT_HighThreshold.Text.Trim)))
                    _HighThr = ToStringFormat(FahrenheitToCelsius(CDbl(Fahv)))

                    Fahv = CelsiusToFahrenheit(CDbl(FromStringFormat(TXT_LowThreshold.Text.Trim)))
                    _LowThr = ToStringFormat(FahrenheitToCelsius(CDbl(Fahv)))


                    Fahv = CelsiusToFahrenheit(CDbl(FromStringFormat(TXT_HighHysteresis.Text.Trim)))

                    _HighHyst = ToStringFormat(FahrenheitToCelsius(CDbl(Fahv)))

                    Fahv = CelsiusToFahrenheit(CDbl(FromStringFormat(TXT_LowHysteresis.Text.Trim)))
                    _LowHyst = ToStringFormat(FahrenheitToCelsius(CDbl(Fahv)))
                ElseIf (TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit And CommonDll.General.ChangeTemperatureScale = False) Then
                    _HighThr = ToStringFormat(FahrenheitToCelsius(FromStringFormat(TXT_HighThreshold.Text.Trim)))
                    _LowThr = ToStringFormat(FahrenheitToCelsius(FromStringFormat(TXT_LowThreshold.Text.Trim)))
                    _HighHyst = ToStringFormat(FahrenheitToCelsius(FromStringFormat(TXT_HighHysteresis.Text.Trim)))
                    _LowHyst = ToStringFormat(FahrenheitToCelsius(FromStringFormat(TXT_LowHysteresis.Text.Trim)))
                End If
            Case Else
                _HighThr = ToStringFormat(HighThr)
                _LowThr = ToStringFormat(LowThr)
                _HighHyst = ToStringFormat(HighHyst)
                _LowHyst = ToStringFormat(LowHyst)
        End Select
    End Sub
    ''' <summary>
    ''' Validates one box. Non-numeric text shows an optional message, the box is reset to 0, and
    ''' the function returns False. Otherwise, boxes with Delay in the control name are parsed by
    ''' FromStringFormatNoSens with bounds 0 to 10000. Other boxes are parsed by FromStringFormat
    ''' with bounds from Extract_Ranges. The parsed value is clamped by Limits_check and written
    ''' into the box, and the result is True even when clamping happened.
    ''' </summary>
    Private Function Txt_Box_Parser(ByRef TextBox As TextBox, MsgSwitch As Boolean) As Boolean
        Dim High_Limit As Double
        Dim Low_limit As Double
        Dim Past_Value As Double = 0.0
        Dim Param As Object = Nothing

        If (CommonDll.General.IsNumber(TextBox.Text.ToString)) = False Then
            If MsgSwitch Then MsgBox("Only numeric values are permitted", MsgBoxStyle.Information, "Wrong value")

            ' The box is reset to 0, not restored to its earlier content.
            TextBox.Text = Past_Value
            Return False
        End If
        If TextBox.Name.ToString.Contains("Delay") Then
            Low_limit = 0
            High_Limit = 10000
            ' Commas become dots first, so either decimal separator is accepted.
            Param = FromStringFormatNoSens(TextBox.Text.Replace(",", ".").Trim, 1, 0)
        Else
            Extract_Ranges(Low_limit, High_Limit)
            Param = FromStringFormat(TextBox.Text.Replace(",", ".").Trim)
        End If
        ' Param is passed ByRef and replaced by the violated bound. For example, 12000 with bounds
        ' 0 to 10000 becomes 10000.
        Limits_check(Param, Low_limit, High_Limit, MsgSwitch)
        
        ' The box now holds the parsed number, not the typed text. The delay handlers then pass it
        ' through the _DelayOn and _DelayOff setters, which reformat it.
        TextBox.Text = Param

        Return True
    End Function
    Private Sub Extract_Ranges(ByRef Lower As Double, ByRef Upper As Double)
        Upper = 0
        Lower = 10000
    End Sub
    ''' <summary>
    ''' Return true if no correction need (range are equal or greater then upper limit)
    ''' </summary>
    Private Function Limits_check(ByRef value As Object, ByVal Lower_limit As Object, ByVal Upper_limit As Object, ByVal MsgSwitch As Boolean) As Boolean
        If (value < Lower_limit) Or (value > Upper_limit) Then
            If value < Lower_limit Then
                value = Lower_limit
            End If
            If value > Upper_limit Then
                value = Upper_limit
            End If
            If MsgSwitch Then MsgBox("Value out of range.", MsgBoxStyle.Information, "Wrong value")
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Reads the combo items and box texts as currently displayed. Each combo must have a
    ''' selection, because its SelectedItem is trimmed directly. For TC and RTD in Fahrenheit, the
    ''' threshold texts carry Fahrenheit figures, while _LowThr and _HighThr hold scaled Celsius.
    ''' </summary>
    Public Function AlamrConfiguration() As Alarm_config_Stru

        Dim Config_Stru As New Alarm_config_Stru
        Config_Stru.Type = CB_Type.SelectedItem.Trim
        Config_Stru.Lock = _AlarmLock
        Config_Stru.LowSet = TXT_LowThreshold.Text.Trim
        Config_Stru.LowHyst = TXT_LowHysteresis.Text.Trim
        Config_Stru.HighSet = TXT_HighThreshold.Text.Trim
        Config_Stru.HighHyst = TXT_HighHysteresis.Text.Trim
        Config_Stru.OnDelaly = TXT_DelayON.Text.Trim
        Config_Stru.OffDelay = TXT_DelayOFF.Text.Trim
        Config_Stru.ContactPosition = CB_Condition.SelectedItem.Trim
        Config_Stru.AlrmFlt = CB_InCaseOfFault.SelectedItem.Trim
        Return Config_Stru

    End Function
#End Region

    ''' <summary>
    ''' Runs on focus loss despite its name. Order matters: the parent range check may rewrite the
    ''' box, Low_Thr then stores it, and only after that does LowHigh_set_check compare the stored
    ''' low and high values.
    ''' </summary>
    Private Sub TXT_LowThreshold_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_LowThreshold.LostFocus
        TXT_Limits(TXT_LowThreshold, True)
        Low_Thr()

        LowHigh_set_check()
    End Sub

    ''' <summary>
    ''' Hysteresis is range-checked and stored, but not compared with the thresholds.
    ''' </summary>
    Private Sub TXT_LowHysteresis_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_LowHysteresis.LostFocus
        TXT_Limits(TXT_LowHysteresis, True)
        Low_Hyst()
    End Sub

    ''' <summary>
    ''' Same three-step sequence as the low threshold handler, ending with the low/high comparison.
    ''' </summary>
    Private Sub TXT_HighThreshold_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_HighThreshold.LostFocus
        TXT_Limits(TXT_HighThreshold, True)
        High_Thr()
        LowHigh_set_check()
    End Sub

    Private Sub TXT_HighHysteresis_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_HighHysteresis.LostFocus
        TXT_Limits(TXT_HighHysteresis, True)
        High_hyst()
    End Sub


    Private Sub CBox_AlrLock_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBox_AlrLock.CheckedChanged
        _AlarmLock = CBox_AlrLock.CheckState
    End Sub
    Private Sub TXT_LowThreshold_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_LowThreshold.KeyPress
        TextCheck(e)
    End Sub

    Private Sub TXT_LowHysteresis_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_LowHysteresis.KeyPress
        ' The positive-only filter runs first, then the family filter on the same key event; both
        ' act on the shared event arguments.
        TXT_Positive_Numbers(e)
        TextCheck(e)
    End Sub

    Private Sub TXT_HighThreshold_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_HighThreshold.KeyPress
        TextCheck(e)
    End Sub

    Private Sub TXT_HighHysteresis_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_HighHysteresis.KeyPress
        TXT_Positive_Numbers(e)
        TextCheck(e)
    End Sub

    Private Sub TXT_DelayON_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_DelayON.KeyPress
        TextCheck(e)
    End Sub

    Private Sub TXT_DelayOFF_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT_DelayOFF.KeyPress
        TextCheck(e)
    End Sub

    ''' <summary>
    ''' TC, RTD and VLT values may be negative, so their filter accepts a sign; all other families
    ''' get the positive-only filter. The delay boxes use this routine too, so their key filter
    ''' depends on the sensor family.
    ''' </summary>
    Private Sub TextCheck(ByVal e As KeyPressEventArgs)
        Select Case SensFamily
            Case FamilyEnum.TC, FamilyEnum.RTD, FamilyEnum.VLT
                TXT_Positive_Negative_Numbers(e)


            Case Else
                TXT_Positive_Numbers(e)
        End Select
    End Sub
    ''' <summary>
    ''' Moves the low threshold text into the stored field, choosing the conversion by family and
    ''' scale. The focus handler calls it after TXT_Limits, so range handling has already touched
    ''' the text.
    ''' </summary>
    Private Sub Low_Thr()
        ' With a parent, the box text is read as a scaled integer and rewritten as decimal by
        ' ToStringFormat. Without one, the typed text is used unchanged.
        If Not IsNothing(Parent_pnl) Then TXT_LowThreshold.Text = ToStringFormat(TXT_LowThreshold.Text)
        Select Case SensFamily
            Case GlobalVars.FamilyEnum.TC, FamilyEnum.RTD

                If (TemperatureScale = GlobalVars.TemperatureEnum.Celsius) Then
                    ' Celsius text goes straight to the setter, which does the scaling.
                    _LowThr = TXT_LowThreshold.Text.Trim
                ElseIf (TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit And CommonDll.General.ChangeTemperatureScale = True) Then
                    Dim Fahv As Double
                    Fahv = CelsiusToFahrenheit(CDbl(FromStringFormat(TXT_LowThreshold.Text.Trim)))
                    _LowThr = ToStringFormat(FahrenheitToCelsius(CDbl(Fahv)))
                ElseIf (TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit And CommonDll.General.ChangeTemperatureScale = False) Then
                    ' Otherwise the text is read as Fahrenheit and converted with
                    ' FahrenheitToCelsius, keeping the field in Celsius.
                    _LowThr = ToStringFormat(FahrenheitToCelsius(FromStringFormat(TXT_LowThreshold.Text.Trim)))
                End If

            Case Else
                ' Non-temperature families store the text with no scale conversion.
                _LowThr = TXT_LowThreshold.Text.Trim

        End Select
    End Sub

    ''' <summary>
    ''' Same steps as Low_Thr, for the low hysteresis box and field.
    ''' </summary>
    Private Sub Low_Hyst()
        If Not IsNothing(Parent_pnl) Then TXT_LowHysteresis.Text = ToStringFormat(TXT_LowHysteresis.Text)
        Select Case SensFamily
            Case GlobalVars.FamilyEnum.TC, FamilyEnum.RTD

                If (TemperatureScale = GlobalVars.TemperatureEnum.Celsius) Then
                    _LowHyst = TXT_LowHysteresis.Text.Trim
                ElseIf (TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit And CommonDll.General.ChangeTemperatureScale = True) Then
                    Dim Fahv As Double
                    Fahv = CelsiusToFahrenheit(CDbl(FromStringFormat(TXT_LowHysteresis.Text.Trim)))
                    _LowHyst = ToStringFormat(FahrenheitToCelsius(CDbl(Fahv)))
                ElseIf (TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit And CommonDll.General.ChangeTemperatureScale = False) Then
                    _LowHyst = ToStringFormat(FahrenheitToCelsius(FromStringFormat(TXT_LowHysteresis.Text.Trim)))
                End If

            Case Else
                _LowHyst = TXT_LowHysteresis.Text.Trim

        End Select
    End Sub
    ''' <summary>
    ''' Same steps as Low_Thr, for the high threshold box and field.
    ''' </summary>
    Private Sub High_Thr()
        If Not IsNothing(Parent_pnl) Then TXT_HighThreshold.Text = ToStringFormat(TXT_HighThreshold.Text)
        Select Case SensFamily
            Case GlobalVars.FamilyEnum.TC, FamilyEnum.RTD
                If (TemperatureScale = GlobalVars.TemperatureEnum.Celsius) Then
                    _HighThr = TXT_HighThreshold.Text.Trim
                ElseIf (TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit And CommonDll.General.ChangeTemperatureScale = True) Then 'Modify to avoid direct conversion
                    Dim Fahv As Double
                    Fahv = CelsiusToFahrenheit(CDbl(FromStringFormat(TXT_HighThreshold.Text.Trim)))
                    _HighThr = ToStringFormat(FahrenheitToCelsius(CDbl(Fahv)))

                ElseIf (TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit And CommonDll.General.ChangeTemperatureScale = False) Then
                    _HighThr = ToStringFormat(FahrenheitToCelsius(FromStringFormat(TXT_HighThreshold.Text.Trim)))
                End If

            Case Else
                _HighThr = TXT_HighThreshold.Text.Trim

        End Select
    End Sub

    ''' <summary>
    ''' Same steps as Low_Thr, for the high hysteresis box and field.
    ''' </summary>
    Private Sub High_hyst()
        If Not IsNothing(Parent_pnl) Then TXT_HighHysteresis.Text = ToStringFormat(TXT_HighHysteresis.Text)
        Select Case SensFamily
            Case GlobalVars.FamilyEnum.TC, FamilyEnum.RTD
                If (TemperatureScale = GlobalVars.TemperatureEnum.Celsius) Then
                    _HighHyst = TXT_HighHysteresis.Text.Trim
                ElseIf (TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit And CommonDll.General.ChangeTemperatureScale = True) Then
                    Dim Fahv As Double

                    Fahv = CelsiusToFahrenheit(CDbl(FromStringFormat(TXT_HighHysteresis.Text.Trim)))
                    _HighHyst = ToStringFormat(FahrenheitToCelsius(CDbl(Fahv)))

                ElseIf (TemperatureScale = GlobalVars.TemperatureEnum.Fahrenheit And CommonDll.General.ChangeTemperatureScale = False) Then
                    _HighHyst = ToStringFormat(FahrenheitToCelsius(FromStringFormat(TXT_HighHysteresis.Text.Trim)))

                End If

            Case Else
                _HighHyst = TXT_HighHysteresis.Text.Trim

        End Select
    End Sub

    ''' <summary>
    ''' Stores the delay only when the text parsed as a number. A rejected entry leaves _DelayOn
    ''' unchanged while the box shows 0.
    ''' </summary>
    Private Sub TXT_DelayON_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_DelayON.LostFocus
        Dim DelayEn As Boolean = Txt_Box_Parser(TXT_DelayON, True)
        If DelayEn = True Then
            _DelayOn = TXT_DelayON.Text
        End If

    End Sub

    ''' <summary>
    ''' Same handling as the on-delay box, applied to the off delay.
    ''' </summary>
    Private Sub TXT_DelayOFF_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_DelayOFF.LostFocus
        Dim DelayEn As Boolean = Txt_Box_Parser(TXT_DelayOFF, True)
        If DelayEn = True Then
            _DelayOff = TXT_DelayOFF.Text
        End If
    End Sub
    Private Sub CB_Type_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) Handles CB_Type.SelectionChangeCommitted
        ' The selected index is taken as the AlarmType value. The setter then reapplies field
        ' enablement through Alr_Configuration.
        _AlarmType = CB_Type.SelectedIndex
    End Sub
    Private Sub CB_InCaseOfFault_SelectionChangeCommittedd(ByVal sender As Object, ByVal e As EventArgs) Handles CB_InCaseOfFault.SelectionChangeCommitted
        _InBurnout = CB_InCaseOfFault.SelectedIndex
        

    End Sub
    Private Sub CB_Condition_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) Handles CB_Condition.SelectionChangeCommitted
        ' The index maps to AlarmContact by position; no OnAnyChange follows.
        _AlarmContactPosition = CB_Condition.SelectedIndex
    End Sub
    ''' <summary>
    ''' This sub configure objects in the form acording to the alarm type.
    ''' </summary>
    Sub Alr_Configuration()

        Select Case _AlarmType
            ' Everything is disabled, and every value is reset through its setter so the boxes
            ' show zero. Each setter formats that zero for the family, for example 0.00 for TC.
            Case AlarmType.None
                Objects_enabled(False, False, False, False, False, False, False, False)
                _AlarmLock = AlarmLock.Inactive
                _InBurnout = AlarmFault.Ignore
                _AlarmContactPosition = AlarmContact.Open
                _HighThr = 0
                _LowThr = 0
                _HighHyst = 0
                _LowHyst = 0
                _DelayOff = 0
                _DelayOn = 0
            Case AlarmType.Low
                ' Low threshold and hysteresis, delays, lock and the condition and fault combos
                ' are enabled; the high fields are not.
                Objects_enabled(True, True, False, False, True, True, True, True)

                If CB_InCaseOfFault.SelectedIndex <> AlarmFault.Ignore Then
                End If
            Case AlarmType.High
                ' Mirror of the Low case, with the high fields enabled and the low ones disabled.
                Objects_enabled(False, False, True, True, True, True, True, True)
            Case AlarmType.Window
                'All available
                Objects_enabled(True, True, True, True, True, True, True, True)
            ' Only the delays stay editable; the lock and the fault behaviour are also forced to
            ' fixed values.
            Case AlarmType.BuronutRepeater
                Objects_enabled(False, False, False, False, True, True, False, False)
                'Disabled lock, In sensor fault =ignore
                _AlarmLock = AlarmLock.Inactive
                _InBurnout = AlarmFault.Ignore
        End Select
    End Sub

    ''' <summary>
    ''' Each flag enables a box together with its label. CB_Enabled covers both the contact and
    ''' fault combos and their labels.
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
        LBL_InCaseOfFault.Enabled = CB_Enabled
        CB_InCaseOfFault.Enabled = CB_Enabled
        LB_Condition.Enabled = CB_Enabled


        If IsNothing(Parent_pnl) Then
        End If
    End Sub

    

    Private Sub TXT_LowThreshold_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_LowThreshold.MouseEnter
        ' The title is set before ToolTipCfg assigns the text, so it appears with the range.
        Alr_ToolTip.ToolTipTitle = "Allowed Values"
        ToolTipCfg(TXT_LowThreshold)
    End Sub

    Private Sub TXT_LowHysteresis_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_LowHysteresis.MouseEnter
        Alr_ToolTip.ToolTipTitle = "Allowed Values"
        ToolTipHystCfg(TXT_LowHysteresis)


    End Sub

    Private Sub TXT_HighThreshold_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_HighThreshold.MouseEnter
        Alr_ToolTip.ToolTipTitle = "Allowed Values"
        ToolTipCfg(TXT_HighThreshold)


    End Sub

    Private Sub TXT_HighHysteresis_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_HighHysteresis.MouseEnter
        Alr_ToolTip.ToolTipTitle = "Allowed Values"
        ToolTipHystCfg(TXT_HighHysteresis)
    End Sub

    Private Sub TXT_DelayON_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_DelayON.MouseEnter
        Alr_ToolTip.SetToolTip(TXT_DelayON, "0 ÷ 1000 [s]")
    End Sub

    Private Sub TXT_DelayOFF_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_DelayOFF.MouseEnter
        Alr_ToolTip.SetToolTip(TXT_DelayOFF, "0 ÷ 1000 [s]")
    End Sub
#Region "Checks"
    ''' <summary>
    ''' If Upper limita is less then low limit a messagebox is displayed to the customer. Return true if are OK, false if are wrong.
    ''' </summary>
    Public Function Check() As Boolean
        ' Only Window alarms are checked here; every other type passes.
        Return LowHigh_set_check()
    End Function
    ''' <summary>
    ''' If Upper limita is less then low limit a messagebox is displayed to the customer. Return true if are OK, false if are wrong.
    ''' </summary>
    Private Function LowHigh_set_check() As Boolean
        ' Parsed with en-US so the dot separator works whatever the machine locale. Both values
        ' are the stored scaled integers. They compare in the same order as the displayed
        ' decimals, because both use the same scaling: 2550 against 2000 fails, just as 25.50
        ' against 20.00 would.
        Dim LowVal As Double = Double.Parse(_LowThr, New CultureInfo("en-US"))
        Dim High_Val As Double = Double.Parse(_HighThr, New CultureInfo("en-US"))
        Select Case _AlarmType
            Case AlarmType.Window
                ' Equal low and high values pass.
                If LowVal > High_Val Then
                    MsgBox("High set must be greater than low set" + vbNewLine + "Please verify inserted values on alarm configuration tab and retry.", MsgBoxStyle.Critical, "Low and high set values")
                    Return False
                End If
            Case Else

        End Select
        Return True
    End Function
    ''' <summary>
    ''' Fill correct ToolTip text and show the ToolTips control to the user in Low_thr, High_thr
    ''' </summary>
    Private Sub ToolTipCfg(ByVal TXT As TextBox)
        Dim Sens As String = Ch1Sens
        If SensFamily = FamilyEnum.VLT Then
            Alr_ToolTip.SetToolTip(TXT, "-500.00 to 500.00")
        ElseIf SensFamily = FamilyEnum.RES Then
            Alr_ToolTip.SetToolTip(TXT, "0 to 5000")
        ElseIf SensFamily = FamilyEnum.POT Then
            Alr_ToolTip.SetToolTip(TXT, "0 to 100")
        Else
            For Each Sn As SensorStruct In Sensors
                If (Sn.name = Sens.Trim) Then
                    Select Case SensFamily
                        Case GlobalVars.FamilyEnum.TC, FamilyEnum.RTD
                            Alr_ToolTip.SetToolTip(TXT, CStr(Sn.Tmin) + " to " + CStr(Sn.Tmax))
                        Case Else
                            Alr_ToolTip.SetToolTip(TXT, CStr(Sn.tMinC) + " to " + CStr(Sn.tMaxC))
                    End Select
                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Fill correct ToolTip text and show the ToolTips control to the user in Low_Hyst, High_Hyst
    ''' </summary>
    Private Sub ToolTipHystCfg(ByVal TXT As TextBox)
        Dim Sens As String = Ch1Sens
        If SensFamily = FamilyEnum.VLT Then
            Alr_ToolTip.SetToolTip(TXT, "0.00 to 500.00")
        ElseIf SensFamily = FamilyEnum.RES Then
            Alr_ToolTip.SetToolTip(TXT, "0 to 5000")
        ElseIf SensFamily = FamilyEnum.POT Then
            Alr_ToolTip.SetToolTip(TXT, "0 to 100")
        Else
            For Each Sn As SensorStruct In Sensors
                If (Sn.name = Sens.Trim) Then
                    Select Case SensFamily
                        Case GlobalVars.FamilyEnum.TC, FamilyEnum.RTD
                            Alr_ToolTip.SetToolTip(TXT, "0 to " + CStr(Sn.Tmax))
                        Case Else
                            Alr_ToolTip.SetToolTip(TXT, "0 to " + CStr(Sn.tMaxC))
                    End Select
                End If
            Next
        End If
    End Sub


#End Region
    ''' <summary>
    ''' Runs on every index change, including those made in code by the _AlarmType setter.
    ''' </summary>
    Private Sub CB_Type_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CB_Type.SelectedIndexChanged
        Alr_Configuration()
    End Sub

#Region "Pass Value Limits"
    ''' <summary>
    ''' Hands range checking to the parent's input panel; ByRef lets that parser rewrite the box
    ''' text. Without a parent, nothing is checked.
    ''' </summary>
    Private Sub TXT_Limits(ByRef txt As TextBox, ByVal Msg As Boolean)
        If (IsNothing(Parent_pnl)) Then
            'It's a library!!!!!! the parent is the calling form!!!!!!!!!!
            Exit Sub
        End If
        Parent_pnl.Pnl_Input1.Txt_Box_Parser(txt, Msg)
    End Sub
#End Region
    ''' <summary>
    ''' Turns a scaled integer into decimal text. It divides by 10^integerDigit, then puts a dot
    ''' before the last decimalDigit digits, padding with leading zeros. For POT, 12345 / 1000 =
    ''' 12.345, kept in a Long as 12, gives 1.2. For TC, 2550 gives 25.50 and -5 gives -0.05. String
    ''' arguments are converted to Long implicitly.
    ''' </summary>
    Public Function ToStringFormat(ByVal value As Long) As String

        Dim integerDigit As UInt16
        Dim decimalDigit As UInt16

        Select Case SensFamily
            Case GlobalVars.FamilyEnum.TC
                integerDigit = 0
                decimalDigit = 2
            Case GlobalVars.FamilyEnum.RTD
                integerDigit = 0
                decimalDigit = 2
            Case GlobalVars.FamilyEnum.POT
                integerDigit = 3
                decimalDigit = 1
            Case GlobalVars.FamilyEnum.VLT
                integerDigit = 2
                decimalDigit = 2
            Case GlobalVars.FamilyEnum.RES
                integerDigit = 1
                decimalDigit = 2
            ' With any other family both digit counts stay 0, so the number is shown as a plain
            ' integer.
            Case Else
                'INPUT OFF
        End Select
        ' Assigning the quotient back to a Long rounds to a whole number, dropping finer digits.
        value = value / (10 ^ integerDigit)
        Dim ValSign As Long = Math.Sign(value)
        ' The sign is handled apart, so the padding below works on the magnitude.
        Dim ValAbs As Long = Math.Abs(value)
        Dim s As String = Convert.ToString(ValAbs)

        If decimalDigit > 0 Then
            ' Pads to at least one integer digit: 5 with two decimals becomes 005, then 0.05.
            While (s.Length < decimalDigit + 1)
                s = "0" + s
            End While
            s = Strings.Left(s, s.Length - decimalDigit) + "." + Mid(s, s.Length - decimalDigit + 1, decimalDigit)
        End If

        If ValSign < 0 Then
            s = "-" + s
        End If
        Return s
    End Function

    ''' <summary>
    ''' Reverse of ToStringFormat. It keeps exactly decimalDigit fractional digits, padding or
    ''' truncating as needed, joins them to the integer part, then multiplies by 10^integerDigit.
    ''' For example, TC 25.5 gives 2550, POT 1.2 gives 12000, and any other family turns 3.7 into 3.
    ''' The result is limited to the Int32 range but returned as a boxed Int64.
    ''' </summary>
    Public Function FromStringFormat(ByVal s As String) As Object

        Dim integerDigit As UInt16 'le cifre prima della virg
        Dim decimalDigit As UInt16   'le cifre dopo la virgola

        Select Case SensFamily
            Case GlobalVars.FamilyEnum.TC
                integerDigit = 0
                decimalDigit = 2
            Case GlobalVars.FamilyEnum.RTD
                integerDigit = 0
                decimalDigit = 2
            Case GlobalVars.FamilyEnum.POT
                integerDigit = 3
                decimalDigit = 1
            Case GlobalVars.FamilyEnum.VLT
                integerDigit = 2
                decimalDigit = 2
            Case GlobalVars.FamilyEnum.RES
                integerDigit = 1
                decimalDigit = 2
            Case Else
                'INPUT OFF
        End Select

        Dim r As Int64
        Try
            s = s.Replace(",", ".")
            ' Only the first two pieces are used, so 1.2.3 keeps 1 and 2.
            Dim sa() As String = s.Split(".")
            ' A leading dot such as .5 gets an integer part of 0.
            If sa(0) = "" Then
                sa(0) = "0"

            End If
            If sa.Length > 1 Then
                ' Zeros are appended, then the piece is cut to decimalDigit characters. With two
                ' decimals, 5 becomes 50 and 567 becomes 56, truncated rather than rounded.
                sa(1) += "000000000000"

                sa(1) = Mid(sa(1), 1, decimalDigit)
                s = sa(0) + sa(1)
            Else
                s = sa(0)
                For i As Integer = 0 To decimalDigit - 1
                    s += "0"
                Next
            End If

            ' A minus sign in the integer part carries through: -0.5 gives -050, which converts to
            ' -50.
            r = Convert.ToInt64(s)
            r = r * 10 ^ integerDigit

        Catch ex As Exception
            ' Any conversion failure, such as letters, gives 0 instead of an exception.
            r = 0
        End Try
        ' Limits the result to the Int32 range before returning.
        If r > 2147483647 Then r = 2147483647
        If r < -2147483648 Then r = -2147483648
        Return r
    End Function
End Class
